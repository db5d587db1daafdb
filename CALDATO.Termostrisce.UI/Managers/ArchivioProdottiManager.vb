' Manages the Prodotti product table in two ways: it imports spreadsheet rows into the table, and
' it loads product models with their technical data for two product families. updateModelli runs
' the import in one transaction. FindColumn and GetValue read key fields by header name, and
' FindIDProdotto decides between UpdateModello and InsertNewModello. An ArchivioLinkAccProdManager
' carries links over when a product's id value changes. On the loading side, each listed model is
' filled from the DatiTecniciDS or DatiTecniciAero table through LoadDatiTecniciDuckStrip or
' LoadDatiTecniciAerotermo. The lookup and loading methods log failures and return False, 0, an
' empty string or Nothing, while updateModelli shows a message box instead.
Imports System.Data.SQLite

Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.Common

Namespace Managers
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class ArchivioProdottiManager
    ''' <summary>
    ''' The constructor sets this to Prodotti, and the insert, update and model-listing queries use
    ''' it; FindIDProdotto and FindItemProdValue name Prodotti directly instead.
    ''' </summary>
    Private table As String

    Sub New()
        'initializza la tabella
        Me.table = "Prodotti"
    End Sub

    '####################################################################################
    'Prodotti
    '####################################################################################

    Function updateModelli(ByRef databaseProvider As SqlDatabaseProvider, ByVal newModelli() As Object) As Integer
        ' Imports spreadsheet rows into Prodotti inside one transaction. Element 0 of newModelli
        ' is the header array of column names. Each later element is a data row whose values line
        ' up with that header by index. Returns the number of rows handled, including rows
        ' skipped for missing keys, or 0 when a failing row rolls the import back.
        Dim result As Integer = 0
        ' A header at index 0 plus at least one data row is required; a header-only array returns
        ' 0 without opening a connection.
        If UBound(newModelli) >= 1 Then
            Dim cnn As SQLiteConnection = databaseProvider.CreateConnection

            Dim columns() As String = Nothing
            ' The table's own column names are fetched so that header entries with no matching
            ' database column are left out when writing.
            databaseProvider.GetColumns(Me.table, columns, cnn)
            ' When no database columns are known, nothing is imported and 0 is returned, though
            ' the connection is still closed below.
            If Not (IsNothing(columns)) AndAlso UBound(columns) >= 0 Then
                Dim modelName As String = ""
                Dim modelVersion As String = ""
                Dim tubeNumber As String = ""
                Dim modelID As Integer = 0
                ' One link manager serves every row and is handed the same connection the import
                ' uses.
                Dim linkAccProdMng As New ArchivioLinkAccProdManager()

                Try
                    Dim res As Boolean = databaseProvider.BeginTransaction(cnn)
                    If (res) Then
                        ' The header is read once, and every data row is indexed by the positions
                        ' found in it.
                        Dim columnNames() As String = newModelli(0)
                        For i As Integer = 1 To UBound(newModelli)
                            modelName = GetValue("model", columnNames, newModelli(i))
                            modelVersion = GetValue("version", columnNames, newModelli(i))
                            tubeNumber = GetValue("tube_number", columnNames, newModelli(i))
                            ' model and tube_number must be non-empty, while version is optional
                            ' and is matched exactly as given, even when blank.
                            If Len(modelName) > 0 AndAlso Len(tubeNumber) > 0 Then
                                ' The three key fields together identify an existing product; each
                                ' value passes through Text2SQL before being quoted into the
                                ' clause.
                                Dim whereClause As String = "(([model]='" & Text2SQL(modelName) & "') AND " & _
                                                                "([version]='" & Text2SQL(modelVersion) & "') AND " & _
                                                                "([tube_number]='" & Text2SQL(tubeNumber) & "'))"
                                ' A result of 0 means either no match or a failed lookup, and both
                                ' lead to an insert.
                                modelID = Me.FindIDProdotto(databaseProvider, cnn, whereClause)
                                If (modelID > 0) Then
                                    whereClause = "([IDProd]=" & modelID.ToString & ")"
                                    ' The id is read before the update because UpdateModello
                                    ' writes every header column the table has, which can include
                                    ' id; the value read afterwards lets the accessory links
                                    ' follow the product.
                                    Dim itemProdId As String = Me.FindItemProdValue(databaseProvider, cnn, "id", whereClause)
                                    res = UpdateModello(databaseProvider, cnn, columns, columnNames, newModelli(i), whereClause)
                                    If (res) Then
                                        Dim itemProdIdNew As String = Me.FindItemProdValue(databaseProvider, cnn, "id", whereClause)
                                        ' Links are remapped only when both lookups returned text;
                                        ' if either is empty, the links are left alone and res
                                        ' keeps the outcome of the update.
                                        If (itemProdId.Length > 0) AndAlso (itemProdIdNew.Length > 0) Then
                                            res = linkAccProdMng.updateLinkProd(databaseProvider, cnn, itemProdId, itemProdIdNew)
                                        End If
                                    End If
                                Else
                                    res = InsertNewModello(databaseProvider, cnn, columns, columnNames, newModelli(i))
                                End If
                            End If
                            ' The first failing update, insert or link remap stops the loop, so
                            ' later rows are not processed.
                            If (Not res) Then Exit For
                            result += 1
                        Next
                    End If
                    ' The transaction ends according to res, including when BeginTransaction
                    ' itself returned False, so one failed row ends the whole batch with the count
                    ' reset to 0.
                    databaseProvider.EndTransaction(cnn, res)
                    If Not res Then result = 0

                Catch ex As Exception
                    ' Exceptions end up here, for example a header naming the same column twice,
                    ' which the values dictionary rejects. In that case result still holds the
                    ' rows counted before the failure.
                    MessageBox.Show(ex.Message, "Errore")
                End Try
            End If
            If Not (IsNothing(cnn)) Then
                databaseProvider.CloseConnection(cnn)
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns the scalar value of fieldName for the Prodotti rows matching whereClause, as text.
    ''' Any failure is logged and gives an empty string, which updateModelli treats as having no id.
    ''' </summary>
    Function FindItemProdValue(databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, fieldName As String, whereClause As String) As String
        Dim result As String = ""
        Dim queryText As String = "SELECT " & fieldName & " FROM Prodotti WHERE " & whereClause
        Try
            result = databaseProvider.ExecuteScalar(queryText, cnn)
        Catch ex As Exception
            result = ""
            LogProvider.LogException(
                String.Format("{0}.{1}",
                              Me.GetType().Name,
                              System.Reflection.MethodBase.GetCurrentMethod()), ex)

        End Try

        Return result
    End Function

    ''' <summary>
    ''' Looks up IDProd for the matching product and converts the scalar text with CInt; a
    ''' non-numeric value throws, is logged and yields 0, the same result as no match.
    ''' </summary>
    Function FindIDProdotto(databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, whereClause As String) As Integer
        Dim result As Integer = 0
        Dim queryText As String = "SELECT IDProd FROM Prodotti WHERE " & whereClause
        Try
            Dim val As String = databaseProvider.ExecuteScalar(queryText, cnn)
            ' An empty scalar string means no row matched.
            If (val.Length > 0) Then
                result = CInt(val)
            End If
        Catch ex As Exception
            result = 0
            LogProvider.LogException(
                String.Format("{0}.{1}",
                              Me.GetType().Name,
                              System.Reflection.MethodBase.GetCurrentMethod()), ex)

        End Try

        Return result
    End Function

    ''' <summary>
    ''' Builds a column-to-value map from the header positions that exist in DBColumns and updates
    ''' the rows matching whereCondition. Returns False when no header column exists in the table,
    ''' which stops the import.
    ''' </summary>
    Function UpdateModello(ByRef databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, ByVal DBColumns() As String,
                           ByVal CSVColumns() As String, ModelData() As Object, whereCondition As String) As Boolean

        Dim res As Boolean = False
        Dim values As New Dictionary(Of String, Object)

        ' Header index i selects the value at index i of ModelData, so a row shorter than its
        ' header throws IndexOutOfRangeException.
        For i As Integer = LBound(CSVColumns) To UBound(CSVColumns)
            If (ExistsColumn(CSVColumns(i), DBColumns)) Then
                ' ExistsColumn compares the untrimmed header text while the stored key is trimmed,
                ' so a header entry with surrounding spaces does not match a column named without
                ' them.
                values.Add(Trim(CSVColumns(i)), ModelData(i))
            End If
        Next
        If (values.Count > 0) Then res = databaseProvider.Update(table, values, whereCondition, cnn)
        Return res
    End Function

    ''' <summary>
    ''' Uses the same mapping as UpdateModello but inserts a new row; a row whose header shares no
    ''' column with the table is not inserted and returns False.
    ''' </summary>
    Function InsertNewModello(ByRef databaseProvider As SqlDatabaseProvider, ByRef cnn As SQLiteConnection, ByVal DBColumns() As String,
                         ByVal CSVColumns() As String, ModelData() As Object) As Boolean
        Dim res As Boolean = False
        Dim values As New Dictionary(Of String, Object)

        For i As Integer = LBound(CSVColumns) To UBound(CSVColumns)
            If (ExistsColumn(CSVColumns(i), DBColumns)) Then
                values.Add(Trim(CSVColumns(i)), ModelData(i))
            End If
        Next
        If (values.Count > 0) Then res = databaseProvider.Insert(table, values, cnn)
        Return res
    End Function
    '####################################################################################
    'Gestione database
    '####################################################################################

    Function ExistsColumn(ByVal columnName As String, ByVal DBColumns() As String) As Boolean
        Return FindColumn(columnName, DBColumns) >= 0
    End Function

    ''' <summary>
    ''' Searches case-insensitively through UCase and returns the first matching index, or -1 when
    ''' the array is Nothing, empty or has no match; for example, "Tube_Number" against
    ''' {"model","tube_number"} gives 1.
    ''' </summary>
    Function FindColumn(ByVal columnName As String, ByVal DBColumns() As String) As Integer
        Dim result As Integer = -1
        If Not (DBColumns Is Nothing) AndAlso UBound(DBColumns) >= 0 Then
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

    ''' <summary>
    ''' Reads the cell under the named header, case-insensitively, and returns an empty string when
    ''' the header is absent; for example, header {"model","version"} with row {"A","2"} gives "2"
    ''' for "VERSION".
    ''' </summary>
    Function GetValue(ByVal columnName As String, ByVal CSVColumns() As String, ByVal ModelData() As Object) As String
        Dim value As String = ""
        Dim index As Integer = FindColumn(columnName, CSVColumns)
        If (index >= 0) Then
            value = ModelData(index)
        End If
        Return value
    End Function

    ''' <summary>
    ''' Loads technical data by IDDatiArch when it is set. Otherwise it finds the product by a
    ''' substring match on Model, copies that row's stored Model and GruppoDatiTecnici into the
    ''' argument, and loads by group. Returns False when neither key is present.
    ''' </summary>
    Public Function LoadModelloDuckStrip(ByRef DatiTecniciDS As DatiTecniciDuckStrip,
                                         databaseProvider As SqlDatabaseProvider) As Boolean
        Dim result As Boolean = False
        Try
            If (DatiTecniciDS.IDDatiArch > 0) Then
                result = LoadDatiTecniciDuckStrip(DatiTecniciDS, databaseProvider)

            ElseIf (DatiTecniciDS.Model.Length > 0) Then
                ' Because of LIKE '%...%', a partial name can match several models, and only the
                ' first returned row is used.
                Dim qryLoad As String = "SELECT Model, GruppoDatiTecnici FROM " & table & " WHERE Model LIKE '%" & Text2SQL(DatiTecniciDS.Model) & "%'"
                Dim dt As DataTable = databaseProvider.GetDataTable(qryLoad)
                If (dt.Rows.Count > 0) Then
                    DatiTecniciDS.Model = dt.Rows(0)("Model")
                    DatiTecniciDS.GruppoDatiTecnici = dt.Rows(0)("GruppoDatiTecnici")
                    result = LoadDatiTecniciDuckStrip(DatiTecniciDS, databaseProvider)
                End If
            End If
        Catch ex As Exception
            result = False
            ' On error the caller's reference is cleared, because the parameter is ByRef.
            DatiTecniciDS = Nothing
            LogProvider.LogException(
                String.Format("{0}.{1}",
                              Me.GetType().Name,
                              System.Reflection.MethodBase.GetCurrentMethod()), ex)
        End Try
        Return result
    End Function

    ''' <summary>
    '''Carica l'elenco dei modelli in base al diametro dei tubi e al tipo di esecuzione
    ''' </summary>
    ''' <param name="databaseProvider"></param>
    ''' <param name="DiamTubo"></param>
    ''' <param name="Esecuzione"></param>
    ''' <returns></returns>
    Public Function LoadModelliDuckStrip(ByVal databaseProvider As SqlDatabaseProvider,
                                         ByVal DiamTubo As Integer,
                                         ByVal Esecuzione As SbConstants.eTipoEsecuzione) As BindingSource
        Dim bind As BindingSource = Nothing
        Try
            ' Lists each distinct Model and GruppoDatiTecnici pair of category PR with a non-zero
            ' group, ordered by model.
            Dim querytext As String = "SELECT Model, GruppoDatiTecnici FROM " & table & " " &
                                         "WHERE ((Category = 'PR') AND (GruppoDatiTecnici <> 0)) " &
                                         "GROUP BY Model, GruppoDatiTecnici ORDER BY Model"
            Dim dt As DataTable = databaseProvider.GetDataTable(querytext)
            ' When there are no rows the method returns Nothing rather than an empty
            ' BindingSource, the same as on an error.
            If (dt.Rows.Count > 0) Then
                bind = New BindingSource

                For Each r As DataRow In dt.Rows()
                    Dim DatiDS As New DatiTecniciDuckStrip

                    DatiDS.Model = r.Item("Model")
                    DatiDS.GruppoDatiTecnici = r.Item("GruppoDatiTecnici")
                    DatiDS.DiamTubi = DiamTubo
                    DatiDS.Esecuzione = Esecuzione

                    Dim res As Boolean = True
                    ' With an unknown execution type every model is added without technical data;
                    ' otherwise a model is kept only if a DatiTecniciDS row matches its group,
                    ' execution type and tube diameter.
                    If (DatiDS.Esecuzione <> SbConstants.eTipoEsecuzione.eUnknown) Then
                        res = LoadDatiTecniciDuckStrip(DatiDS, databaseProvider)
                    End If
                    If (res) Then
                        bind.Add(DatiDS)
                    End If
                Next
            End If
        Catch ex As Exception
            bind = Nothing
            LogProvider.LogException(
                String.Format("{0}.{1}",
                              Me.GetType().Name,
                              System.Reflection.MethodBase.GetCurrentMethod()), ex)
        End Try
        Return bind
    End Function

    Public Function LoadModelliAerotermi(ByVal databaseProvider As SqlDatabaseProvider,
                                         TipoBatteria As Integer, NumeroPoli As Integer,
                                         Optional TMediaAcqua As Double = -1) As BindingSource
        Dim bind As BindingSource = Nothing
        Try
            Dim tableName As String = Me.table
            ' Lists category BA models whose group has at least one DatiTecniciAero row; the join
            ' repeats a model once per technical row, so GROUP BY reduces it to one entry.
            Dim querytext As String = "SELECT " & tableName & ".Model, " & tableName & ".GruppoDatiTecnici " &
                                      "FROM " & tableName & " INNER JOIN DatiTecniciAero " &
                                      "ON " & tableName & ".GruppoDatiTecnici = DatiTecniciAero.GruppoDatiTecnici " &
                                      "WHERE ((" & tableName & ".Category = 'BA') AND (" & tableName & ".GruppoDatiTecnici <> 0)"

            ' The default of -1 adds no filter. From 0 to below 100 only groups with positive
            ' ResaAcqua are kept, and from 100 up only those with positive ResaVapore; for
            ' example, 80 filters on ResaAcqua and 120 on ResaVapore.
            If (TMediaAcqua >= 0) Then
                If (TMediaAcqua >= 100) Then
                    querytext &= " AND (ResaVapore > 0)"
                Else
                    querytext &= " AND (ResaAcqua > 0)"
                End If
            End If

            ' Closes the parenthesis opened in the WHERE clause once the optional filter has been
            ' appended.
            querytext &= ") GROUP BY " & tableName & ".Model, " & tableName & ".GruppoDatiTecnici ORDER BY " & tableName & ".Model"
            Dim dt As DataTable = databaseProvider.GetDataTable(querytext)
            If (dt.Rows.Count > 0) Then
                bind = New BindingSource

                For Each r As DataRow In dt.Rows()
                    Dim DatiAero As New DatiTecniciAerotermo()

                    DatiAero.Model = r.Item("Model")
                    DatiAero.GruppoDatiTecnici = r.Item("GruppoDatiTecnici")
                    DatiAero.TipoBatteria = TipoBatteria
                    DatiAero.NumeroPoli = NumeroPoli

                    Dim res As Boolean = True
                    ' Technical data are loaded only when both battery type and pole count are
                    ' known; otherwise the model is added with just its name and group.
                    If (DatiAero.TipoBatteria <> SbConstants.eTipoTubiBatteriaUSP.eSconosciuto AndAlso DatiAero.NumeroPoli <> SbConstants.eNumeroPoliMotoreUSP.eSconosciuto) Then
                        res = LoadDatiTecniciAerotermo(DatiAero, databaseProvider)
                    End If
                    If (res) Then
                        bind.Add(DatiAero)
                    End If
                Next
            End If
        Catch ex As Exception
            bind = Nothing
            LogProvider.LogException(
                String.Format("{0}.{1}",
                              Me.GetType().Name,
                              System.Reflection.MethodBase.GetCurrentMethod()), ex)
        End Try
        Return bind
    End Function

    ''' <summary>
    ''' Fills the object from one DatiTecniciAero row, chosen by IDDatiArch when it is positive, or
    ''' else by group, battery and poles, which must all be positive. With neither key no query runs
    ''' and the result is False.
    ''' </summary>
    Public Function LoadDatiTecniciAerotermo(ByRef DatiTecniciAero As DatiTecniciAerotermo, databaseProvider As SqlDatabaseProvider) As Boolean
        Dim result As Boolean = False
        Try
            Dim queryText As String = ""
            If (DatiTecniciAero.IDDatiArch > 0) Then
                queryText = "SELECT * FROM DatiTecniciAero WHERE IDDatiArch = " & DatiTecniciAero.IDDatiArch.ToString()

            ElseIf (DatiTecniciAero.GruppoDatiTecnici > 0) AndAlso (DatiTecniciAero.TipoBatteria > 0) _
                AndAlso (DatiTecniciAero.NumeroPoli > 0) Then
                ' The enum values are written as their integer codes to compare with the Batteria
                ' and Poli columns.
                queryText = "SELECT * FROM DatiTecniciAero WHERE " _
                                            & "((GruppoDatiTecnici = " & DatiTecniciAero.GruppoDatiTecnici.ToString & ")" _
                                            & " And (Batteria = " & CInt(DatiTecniciAero.TipoBatteria).ToString & ")" _
                                            & " And (Poli = " & CInt(DatiTecniciAero.NumeroPoli).ToString & "))"
            End If
            If (queryText.Length > 0) Then
                Dim row As DataRow = databaseProvider.GetRowTable(queryText)
                If Not (row Is Nothing) Then
                    result = DatiTecniciAero.LoadDatiTecnici(row)
                End If
            End If
        Catch ex As Exception
            LogProvider.LogException(
               String.Format("{0}.{1}",
                             Me.GetType().Name,
                             System.Reflection.MethodBase.GetCurrentMethod()), ex)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Follows the same pattern against DatiTecniciDS, except that the archive id is compared with
    ''' that table's ID column.
    ''' </summary>
    Public Function LoadDatiTecniciDuckStrip(ByRef DatiTecniciDS As DatiTecniciDuckStrip,
                                             databaseProvider As SqlDatabaseProvider) As Boolean
        Dim result As Boolean = False
        Try
            Dim queryText As String = ""
            If (DatiTecniciDS.IDDatiArch > 0) Then
                queryText = "SELECT * FROM DatiTecniciDS WHERE ID = " & DatiTecniciDS.IDDatiArch.ToString()

            ElseIf (DatiTecniciDS.GruppoDatiTecnici > 0) Then
                ' The execution and tube-diameter filters are appended only when set; for example,
                ' group 5, Esecuzione 0 and DiamTubi 40 give ((GruppoDatiTecnici = 5) AND
                ' (DiamTubi = 40)).
                queryText = "SELECT * FROM DatiTecniciDS WHERE " _
                                            & "((GruppoDatiTecnici = " & DatiTecniciDS.GruppoDatiTecnici.ToString & ")" _
                                            & IIf(DatiTecniciDS.Esecuzione <> 0,
                                                  " AND (Esecuzione = " & CInt(DatiTecniciDS.Esecuzione).ToString & ")", "") _
                                            & IIf(DatiTecniciDS.DiamTubi > 0, " AND (DiamTubi = " & DatiTecniciDS.DiamTubi.ToString & ")", "") _
                                           & ")"
            End If
            If (queryText.Length > 0) Then
                Dim row As DataRow = databaseProvider.GetRowTable(queryText)
                If Not (row Is Nothing) Then
                    result = DatiTecniciDS.LoadData(row)
                End If
            End If
        Catch ex As Exception
            LogProvider.LogException(
               String.Format("{0}.{1}",
                             Me.GetType().Name,
                             System.Reflection.MethodBase.GetCurrentMethod()), ex)
        End Try
        Return result
    End Function


End Class
End Namespace
