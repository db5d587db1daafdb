' Imports links between accessories and products into the LinkAccProd SQLite table, and renumbers
' the item or accessory ids held in existing links. updateLinkAccProd opens a connection, reads
' the table's columns and then walks the data rows inside one transaction. For each row, GetValue
' and FindColumn pick out item_id and accessory_id by header name, and FindIDLinkAccProd skips
' links that already exist. The product and accessory managers confirm that both ends exist, and
' InsertNewLinkAccProd writes only the columns found in both the header and the table. A failed
' insert rolls back the whole batch, while updateLinkProd and updateLinkAcc each run a single
' UPDATE on a connection the caller passes in.
Imports System.Data.SQLite
Imports CALDATO.Termostrisce.Common.LogProvider
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services

Namespace Managers
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class ArchivioLinkAccProdManager

        ''' <summary>
        ''' Used as the target of Insert and of GetColumns; the SQL strings in this class name
        ''' LinkAccProd directly.
        ''' </summary>
        Private table As String

        Public Sub New()
            table = "LinkAccProd"
        End Sub

        ''' <summary>
        ''' Changes item_id from the old id to the new one in every matching link, on the caller's
        ''' connection. Both ids are put into the SQL text as written, so they must be numeric
        ''' literals. The result is True even when no row matched, and False when an argument is
        ''' empty or the command throws (the exception is logged).
        ''' </summary>
        Public Function updateLinkProd(ByVal databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, strOldID As String, strNewID As String) As Boolean
            Dim success As Boolean = False

            ' An empty id skips the update and returns False; a Nothing argument throws here,
            ' outside the Try.
            If strOldID.Length > 0 AndAlso strNewID.Length > 0 Then
                Dim cmdQuery As String = "UPDATE LinkAccProd SET [item_id]=" & strNewID & " WHERE [item_id]=" & strOldID
                Try
                    databaseProvider.ExecuteNonQuery(cmdQuery, cnn)
                    success = True
                Catch ex As Exception
                    success = False
                    LogException($"{Me.GetType.Name}.{System.Reflection.MethodInfo.GetCurrentMethod()}", ex)
                End Try
            End If

            Return success
        End Function

        ''' <summary>
        ''' Same as updateLinkProd, applied to the accessory_id column.
        ''' </summary>
        Public Function updateLinkAcc(ByVal databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, strOldID As String, strNewID As String) As Boolean
            Dim success As Boolean = False

            If strOldID.Length > 0 AndAlso strNewID.Length > 0 Then
                Dim cmdQuery As String = "UPDATE LinkAccProd SET [accessory_id]=" & strNewID & " WHERE [accessory_id]=" & strOldID
                Try
                    databaseProvider.ExecuteNonQuery(cmdQuery, cnn)
                    success = True
                Catch ex As Exception
                    success = False
                    LogException($"{Me.GetType.Name}.{System.Reflection.MethodInfo.GetCurrentMethod()}", ex)
                End Try
            End If

            Return success
        End Function

        ''' <summary>
        ''' linkAccProd(0) must be a String array of header names, and each later element is a row
        ''' of values aligned with the header by index. Returns the number of links inserted, which
        ''' is 0 when nothing qualified or the transaction was rolled back.
        ''' </summary>
        Public Function updateLinkAccProd(ByRef databaseProvider As SqlDatabaseProvider, linkAccProd() As Object) As Integer

            Dim deltaNewLink As Integer = 0

            ' A header plus at least one data row is required; UBound 0 means a header alone, and
            ' nothing is done.
            If UBound(linkAccProd) >= 1 Then

                Dim cnn As SQLiteConnection = databaseProvider.CreateConnection()
                Dim DBAccColumns() As String = Nothing

                databaseProvider.GetColumns(table, DBAccColumns, cnn)
                ' When the table's column list comes back empty, nothing is imported, but the
                ' connection is still closed below.
                If Not IsNothing(DBAccColumns) AndAlso UBound(DBAccColumns) >= 0 Then

                    Dim item_id As String = ""
                    Dim accessory_id As String = ""
                    Dim itemKey As String = ""
                    Dim accessoryKey As String = ""

                    Try
                        ' commit holds both the transaction state and the outcome: if
                        ' BeginTransaction fails, the loop is skipped and EndTransaction receives
                        ' False.
                        Dim commit As Boolean = databaseProvider.BeginTransaction(cnn)
                        If commit Then
                            Dim archPrd As New ArchivioProdottiManager
                            Dim archAcc As New ArchivioAccessoriManager
                            Dim CsvColumns() As String = linkAccProd(0)
                            Dim where As String

                            For i As Integer = 1 To UBound(linkAccProd)
                                ' GetValue returns an empty string for a column missing from the
                                ' header, so such rows fail the Len checks and are skipped.
                                item_id = GetValue("item_id", CsvColumns, linkAccProd(i))
                                accessory_id = GetValue("accessory_id", CsvColumns, linkAccProd(i))
                                ' Both ids must parse as whole numbers; ToIntegerLiteral rewrites
                                ' them in invariant form, so " 42 " becomes 42 in the SQL, while
                                ' "4.5" or text skips the row.
                                If (Len(item_id) > 0) AndAlso (Len(accessory_id) > 0) AndAlso
                                   ToIntegerLiteral(item_id, itemKey) AndAlso ToIntegerLiteral(accessory_id, accessoryKey) Then                 REM esiste
                                    REM cerca record
                                    where = "WHERE (([item_id]=" & itemKey & ") AND ([accessory_id]=" & accessoryKey & "))"
                                    ' A result of 0 means either no link was found or the lookup
                                    ' failed, and both cases go on toward an insert; an existing
                                    ' pair is skipped, so re-importing the same data adds no
                                    ' duplicates.
                                    If FindIDLinkAccProd(databaseProvider, cnn, where) <= 0 Then
                                        REM non trovato riga
                                        where = "id=" & accessoryKey
                                        ' A row whose accessory or product is not in the archive
                                        ' is skipped silently: it is neither counted nor treated
                                        ' as a failure.
                                        If archAcc.FindIDAccessorio(databaseProvider, cnn, where) > 0 Then
                                            REM trovato accessorio
                                            where = "id=" & itemKey
                                            If archPrd.FindIDProdotto(databaseProvider, cnn, where) > 0 Then
                                                REM trovato prodotto
                                                commit = InsertNewLinkAccProd(databaseProvider, cnn, DBAccColumns, CsvColumns, linkAccProd(i))
                                                ' The first failed insert stops the loop with commit
                                                ' False, and the whole batch is then rolled back.
                                                If Not commit Then Exit For
                                                deltaNewLink = deltaNewLink + 1
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' The loop's outcome flag is passed on to decide how the transaction ends.
                        databaseProvider.EndTransaction(cnn, commit)
                        ' A rolled-back import stored no link.
                        If Not commit Then deltaNewLink = 0
                    Catch ex As Exception
                        ' Errors here are shown to the user in a message box rather than logged.
                        MessageBox.Show(ex.Message, "Errore")
                    End Try
                End If

                If Not IsNothing(cnn) Then databaseProvider.CloseConnection(cnn)

            End If
            Return deltaNewLink

        End Function

        ''' <summary>
        ''' whereClause is appended as given, so it must start with WHERE. Returns the IDLink of the
        ''' row the scalar query yields, or 0 when the result is empty or the query fails.
        ''' </summary>
        Public Function FindIDLinkAccProd(databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, ByVal whereClause As String) As Integer

            Dim idLink As Integer = 0

            Dim cmdQuery As String = "SELECT IDLink FROM LinkAccProd " & whereClause
            Try
                Dim id As String = databaseProvider.ExecuteScalar(cmdQuery, cnn)
                ' An empty result means no match; a value that CInt cannot convert throws and is
                ' turned into 0 by the Catch.
                If id.Length > 0 Then idLink = CInt(id)
            Catch ex As Exception
                idLink = 0
                LogException($"{Me.GetType.Name}.{System.Reflection.MethodInfo.GetCurrentMethod()}", ex)
            End Try

            Return idLink

        End Function

        ''' <summary>
        ''' Builds a column-to-value map for the header columns that also exist in the table,
        ''' matched case-insensitively, taking each value from the same index in LinkData. For
        ''' example, header item_id, accessory_id, note against a table without note gives two
        ''' entries. Keys are the trimmed header names; two header names that trim to the same text
        ''' make Dictionary.Add throw.
        ''' </summary>
        Public Function InsertNewLinkAccProd(ByRef databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, ByVal DBColumns() As String, ByVal CSVColumns() As String, ByVal LinkData() As Object) As Boolean

            Dim success As Boolean = False

            Dim data As New System.Collections.Generic.Dictionary(Of String, Object)
            For i As Integer = LBound(CSVColumns) To UBound(CSVColumns)
                If ExistsColumn(CSVColumns(i), DBColumns) Then
                    data.Add(Trim(CSVColumns(i)), LinkData(i))
                End If
            Next

            ' With no shared column, False is returned without touching the database, which aborts
            ' the import loop.
            If data.Count > 0 Then success = databaseProvider.Insert(table, data, cnn)

            Return success

        End Function

        ''' <summary>
        ''' Returns "" when the header lacks the column; if LinkData is shorter than the header, the
        ''' indexing throws.
        ''' </summary>
        Public Function GetValue(ByVal columnName As String, ByVal CSVColumns() As String, ByVal LinkData() As Object) As String

            Dim result As String = ""

            Dim index As Integer = FindColumn(columnName, CSVColumns)
            If index >= 0 Then
                result = LinkData(index)
            End If

            Return result

        End Function

        ''' <summary>
        ''' Compares with UCase and without trimming, returning the first matching index, or -1 for
        ''' a missing name, a Nothing array or an empty array.
        ''' </summary>
        Public Function FindColumn(ByVal columnName As String, ByVal DBColumns() As String) As Integer

            Dim result As Integer = -1

            If DBColumns IsNot Nothing AndAlso UBound(DBColumns) >= 0 Then
                columnName = UCase(columnName)
                For i As Integer = LBound(DBColumns) To UBound(DBColumns)
                    If UCase(DBColumns(i)) = columnName Then
                        result = i
                        Exit For
                    End If
                Next
            End If

            Return result

        End Function

        Public Function ExistsColumn(ByVal columnName As String, ByVal DBColumns() As String) As Boolean
            Return FindColumn(columnName, DBColumns) >= 0
        End Function

        ''' <summary>
        ''' Accepts a trimmed value with an optional sign and writes it back in canonical invariant
        ''' digits, e.g. "+007" becomes "7". On failure it returns False and leaves literal
        ''' unchanged.
        ''' </summary>
        Private Function ToIntegerLiteral(ByVal value As String, ByRef literal As String) As Boolean
            Dim number As Long
            If Long.TryParse(Trim(value), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, number) Then
                literal = number.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Return True
            End If
            Return False
        End Function

    End Class
End Namespace
