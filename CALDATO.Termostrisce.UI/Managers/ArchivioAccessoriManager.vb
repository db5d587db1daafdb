' Imports accessory records into the Accessori table from a header-plus-rows array, matching each
' row by its code column. All statements run on one SQLite connection inside one transaction. A
' known code updates the existing record and, when its id changes, moves product links through
' ArchivioLinkAccProdManager; an unknown code inserts a new record. Only CSV columns that also
' exist in the table, compared case-insensitively, are written. The first failing row stops the
' loop and the transaction is ended with that failure flag.
Namespace Managers
    <Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> Public Class ArchivioAccessoriManager

        Private table As String = "Accessori"

        Public Sub New()

        End Sub

        ''' <summary>
        ''' newAccessori(0) must be a String() of column names, and each later element is a row of
        ''' values in the same order. Returns how many rows were handled, rows without a code
        ''' included, or 0 when a failed row rolls the import back.
        ''' </summary>
        Public Function updateAccessori(ByRef databaseProvider As Services.SqlDatabaseProvider, newAccessori As Object()) As Integer
            Dim nAccessoriAggiornati As Integer = 0
            ' Needs the header plus at least one data row. With only the header, no connection is
            ' opened and 0 is returned.
            If UBound(newAccessori) >= 1 Then
                'Open connection for faster access...
                Dim cnn = databaseProvider.CreateConnection()
                'get Accessori table columns 
                Dim DBColumns() As String = Nothing
                ' DBColumns is filled by reference. If it stays Nothing or empty, nothing is
                ' imported, but the connection is still closed below.
                databaseProvider.GetColumns(table, DBColumns, cnn)
                If IsNothing(DBColumns) = False Then
                    If UBound(DBColumns) >= 0 Then
                        Dim code As String = ""
                        Dim IDAcc As Integer = 0
                        Dim plManager As New ArchivioLinkAccProdManager
                        Try
                            Dim result As Boolean = databaseProvider.BeginTransaction(cnn)
                            If result Then
                                ' Element 0 must be a String(); any other type throws inside the
                                ' Try and ends in the message box.
                                Dim CSVColumns As String() = newAccessori(0)
                                For idRow As Integer = 1 To UBound(newAccessori)
                                    ' A row with no code, or no code column at all, skips the
                                    ' database and keeps the previous result, so it still counts.
                                    code = GetValue("code", CSVColumns, newAccessori(idRow))
                                    If Len(code) > 0 Then
                                        ' Single quotes are doubled, so a code O'X becomes
                                        ' ([code]='O''X').
                                        Dim whereCondition As String = "([code]='" & code.Replace("'", "''") & "')"
                                        IDAcc = FindIDAccessorio(databaseProvider, cnn, whereCondition)
                                        If IDAcc > 0 Then
                                            'update ArchivioAccessori
                                            whereCondition = "([IDAcc]=" & IDAcc.ToString & ")"
                                            ' The id is read before and after the update because
                                            ' the CSV row may carry a new id. If it goes from "A1"
                                            ' to "A2", links move with updateLinkAcc(…, "A1",
                                            ' "A2"); the call is made even when both values are
                                            ' equal.
                                            Dim itemAccId As String = FindItemAccValue(databaseProvider, cnn, "id", whereCondition)
                                            result = UpdateAccessorio(databaseProvider, cnn, DBColumns, CSVColumns, newAccessori(idRow), whereCondition)
                                            If result = True Then
                                                'Aggiorna link acc-prodotto
                                                Dim itemAccIdNew As String = FindItemAccValue(databaseProvider, cnn, "id", whereCondition)
                                                If itemAccId.Length > 0 AndAlso itemAccIdNew.Length > 0 Then
                                                    'update link acc-prodotto
                                                    result = plManager.updateLinkAcc(databaseProvider, cnn, itemAccId, itemAccIdNew)
                                                End If
                                            End If
                                        Else
                                            result = InsertNewAccessorio(databaseProvider, cnn, DBColumns, CSVColumns, newAccessori(idRow))
                                        End If
                                    End If
                                    ' result holds the outcome of the last database step, so one
                                    ' failed update, relink or insert stops the import.
                                    If result = False Then
                                        Exit For
                                    End If
                                    ' Counts every processed row. With three data rows where the
                                    ' second has no code, the count is 3.
                                    nAccessoriAggiornati += 1
                                Next
                            End If
                            databaseProvider.EndTransaction(cnn, result)
                            ' Also reached when BeginTransaction fails, since result is then
                            ' False.
                            If Not result Then nAccessoriAggiornati = 0
                        Catch ex As Exception
                            ' Errors are shown to the user rather than logged; the connection is
                            ' still closed afterwards.
                            MessageBox.Show(ex.Message, "Errore")
                        End Try
                    End If
                End If
                If Not IsNothing(cnn) Then
                    databaseProvider.CloseConnection(cnn)
                End If
            End If
            Return nAccessoriAggiornati
        End Function
        ''' <summary>
        ''' fieldName and whereClause are inserted verbatim into the SELECT. Any exception yields
        ''' "".
        ''' </summary>
        Public Function FindItemAccValue(ByVal databaseProvider As Services.SqlDatabaseProvider, ByRef cnn As Data.SQLite.SQLiteConnection, fieldName As String, whereClause As String) As String
            Dim result As String = ""
            Dim sqlQuery As String = "SELECT " & fieldName & " FROM Accessori WHERE " & whereClause
            Try
                result = databaseProvider.ExecuteScalar(sqlQuery, cnn)
            Catch ex As Exception
                result = ""
                Common.LogProvider.LogException(String.Format("{0}.{1}", Me.GetType.Name, Reflection.MethodInfo.GetCurrentMethod()), ex)
            End Try
            Return result
        End Function
        ''' <summary>
        ''' An empty scalar gives 0, which updateAccessori treats as "no such code". A non-numeric
        ''' value fails the implicit String-to-Integer conversion and is logged, also giving 0.
        ''' </summary>
        Public Function FindIDAccessorio(ByVal databaseProvider As Services.SqlDatabaseProvider, ByRef cnn As Data.SQLite.SQLiteConnection, whereClause As String) As Integer
            Dim result As Integer = 0
            Dim sqlQuery As String = "SELECT IDAcc FROM Accessori WHERE " & whereClause
            Try
                Dim idValue As String = databaseProvider.ExecuteScalar(sqlQuery, cnn)
                If idValue.Length > 0 Then
                    result = idValue
                End If
            Catch ex As Exception
                result = 0
                Common.LogProvider.LogException(String.Format("{0}.{1}", Me.GetType.Name, Reflection.MethodInfo.GetCurrentMethod()), ex)
            End Try
            Return result
        End Function
        ''' <summary>
        ''' Values are taken from ModelData by the same index as their CSV column. The description
        ''' filter compares exact, untrimmed names, so "Description_IT" would pass it. Two CSV names
        ''' equal after Trim make Dictionary.Add throw. Returns False when no column matches, which
        ''' stops the import.
        ''' </summary>
        Public Function UpdateAccessorio(ByRef databaseProvider As Services.SqlDatabaseProvider, ByRef cnn As Data.SQLite.SQLiteConnection, DBColumns() As String, CSVColumns() As String, ModelData() As Object, whereCondition As String) As Boolean
            Dim result As Boolean = False
            'Prepare update statement
            Dim updateParams As New Dictionary(Of String, Object)
            For I = LBound(CSVColumns) To UBound(CSVColumns)
                'La descrizione è inserita manualmente dall'utente
                If CSVColumns(I) <> "description_it" AndAlso CSVColumns(I) <> "description_en" AndAlso CSVColumns(I) <> "description_fr" Then
                    ' The match uses the untrimmed CSV name while the dictionary key below is
                    ' trimmed.
                    If ExistsColumn(CSVColumns(I), DBColumns) Then
                        updateParams.Add(Trim(CSVColumns(I)), ModelData(I))
                    End If
                End If
            Next
            If updateParams.Count > 0 Then
                result = databaseProvider.Update(table, updateParams, whereCondition, cnn)
            End If

            Return result
        End Function
        ''' <summary>
        ''' Unlike UpdateAccessorio, this writes the description columns too, so new records receive
        ''' the CSV descriptions.
        ''' </summary>
        Public Function InsertNewAccessorio(ByRef databaseProvider As Services.SqlDatabaseProvider, ByRef cnn As Data.SQLite.SQLiteConnection, DBColumns() As String, CSVColumns() As String, ModelData() As Object) As Boolean
            Dim result As Boolean = False
            Dim updateParams As New Dictionary(Of String, Object)
            For I = LBound(CSVColumns) To UBound(CSVColumns)
                If ExistsColumn(CSVColumns(I), DBColumns) Then
                    updateParams.Add(Trim(CSVColumns(I)), ModelData(I))
                End If
            Next
            If updateParams.Count > 0 Then
                result = databaseProvider.Insert(table, updateParams, cnn)
            End If

            Return result
        End Function
        ''' <summary>
        ''' Returns "" when the column is absent. A data row shorter than the header throws when the
        ''' column index falls past its end.
        ''' </summary>
        Public Function GetValue(columnName As String, CSVColumns As String(), ModelData As Object()) As String
            Dim fieldValue As String = ""
            Dim pos As Integer = Me.FindColumn(columnName, CSVColumns)
            If pos >= 0 Then
                fieldValue = ModelData(pos)
            End If
            Return fieldValue
        End Function
        ''' <summary>
        ''' Case-insensitive via UCase and returns the first match. Gives -1 for a Nothing or empty
        ''' list or a missing name, so "CODE" finds "code" at its index.
        ''' </summary>
        Public Function FindColumn(columnName As String, DBColumns() As String) As Integer
            Dim result As Integer = -1
            If DBColumns IsNot Nothing AndAlso UBound(DBColumns) >= 0 Then
                columnName = UCase(columnName)
                For i = LBound(DBColumns) To UBound(DBColumns)
                    If UCase(DBColumns(i)) = columnName Then
                        result = i
                        Exit For
                    End If
                Next
            End If
            Return result
        End Function
        'Checks if a column exists in the database
        Public Function ExistsColumn(columnName As String, DBColumns() As String) As Boolean
            Return Me.FindColumn(columnName, DBColumns) >= 0
        End Function

    End Class
End Namespace
