' Loads, saves, updates and deletes Duck Strip lines kept in the LunghezzaStriscie table, mapping
' query rows into LineaDuckStrip objects or into lightweight grid data records. The read methods
' build SQL text, run it through the SqlDatabaseProvider's GetDataTable and map the returned rows.
' The write methods hand the work to each line's own LineaDSManager, passing this manager along.
' Loading by calculation goes from the public overload, which builds the query, to the private
' worker. The List overload repackages that BindingSource result. The Boolean read methods return
' True whenever a table comes back, even an empty one, and return False after logging any
' exception.
Imports System.Windows.Forms
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Models

Imports System.Reflection


Imports CALDATO.Termostrisce.UI.Services

Namespace Managers


    ''' <summary>
    ''' Manager delle linee facenti parte della Duck Strip
    ''' </summary>
    ''' <remarks></remarks>
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
    Public Class LineeDuckStripManager

        ''' <summary>
        ''' Set once in the constructor and used in the queries and in exception log messages.
        ''' LoadLineaDuckStripData and the join conditions of LoadAllStrisceInProgetto spell out
        ''' [LunghezzaStriscie] directly, so they do not follow this field.
        ''' </summary>
        Private tableName As String


        Public Sub New()

            tableName = "LunghezzaStriscie"

        End Sub

        ''' <summary>
        ''' Carica tutte le linee facenti parte della DuckStrip
        ''' </summary>
        ''' <param name="IDCalcolo"></param>
        ''' <param name="databaseProvider"></param>
        ''' <param name="bsLineeDuckStrip"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function LoadLineeDuckStripInCalcolo( _
                ByVal IDCalcolo As Integer, _
                ByVal databaseProvider As SqlDatabaseProvider, _
                ByRef bsLineeDuckStrip As BindingSource) As Boolean

            ' Cleared up front so that a value the caller passed in is not left in place; the
            ' worker resets it again before querying.
            bsLineeDuckStrip = Nothing

            ' The numeric ID is concatenated into the text, so IDCalcolo = 7 yields "SELECT * FROM
            ' LunghezzaStriscie WHERE IDCalc = 7 ORDER BY IDLinea".
            Dim SQL As String = "SELECT * " & _
                                "FROM " & tableName & _
                                " WHERE IDCalc = " & IDCalcolo & _
                                " ORDER BY IDLinea"

            ' The String first argument makes this call resolve to the private worker overload
            ' rather than back to this method.
            Return LoadLineeDuckStripInCalcolo(SQL, databaseProvider, bsLineeDuckStrip)


        End Function

        ''' <summary>
        ''' Carica tutte le linee facenti parte della DuckStrip
        ''' </summary>
        ''' <param name="IDCalcolo"></param>
        ''' <param name="databaseProvider"></param>
        ''' <param name="lstLineeDuckStrip"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function LoadLineeDuckStripInCalcolo( _
                ByVal IDCalcolo As Integer, _
                ByVal databaseProvider As SqlDatabaseProvider, _
                ByRef lstLineeDuckStrip As List(Of Classes.LineaDuckStrip)) As Boolean

            ' Stays Nothing both on failure and when the calculation has no lines, so callers must
            ' check the list as well as the returned flag.
            lstLineeDuckStrip = Nothing

            Dim bsLineeDS As BindingSource = Nothing
            Dim res As Boolean = LoadLineeDuckStripInCalcolo(IDCalcolo, databaseProvider, bsLineeDS)
            ' With zero rows the worker returns True and a Nothing BindingSource, so this returns
            ' True with lstLineeDuckStrip still Nothing.
            If res AndAlso Not bsLineeDS Is Nothing AndAlso bsLineeDS.Count > 0 Then
                lstLineeDuckStrip = New List(Of Classes.LineaDuckStrip)

                ' The cast holds because the worker only ever adds LineaDuckStrip instances to the
                ' BindingSource.
                For Each lineaDS As Classes.LineaDuckStrip In bsLineeDS
                    lstLineeDuckStrip.Add(lineaDS)
                Next
            End If

            Return res
        End Function


        ''' <summary>
        ''' Returns Nothing when the line's manager reports a failed load; otherwise it returns a
        ''' new object filled by that manager, which receives this manager as its last argument.
        ''' </summary>
        Public Function LoadLineaDuckStrip(ByVal IDLinea As Integer, ByRef databaseProvider As SqlDatabaseProvider) As Classes.LineaDuckStrip
            Dim linea As Classes.LineaDuckStrip = New Classes.LineaDuckStrip()

            If Not linea.LineaDSManager.Load(IDLinea, databaseProvider, Me) Then linea = Nothing

            Return linea
        End Function


        ''' <summary>
        ''' Legge i dati della Linea (leggibile anche nella gridstriscie) dal database.
        ''' </summary>
        ''' <param name="IDLinea">ID della linea da estrarre</param>
        ''' <param name="lineaDSData">Oggetto in cui memorizzare i dati letti</param>
        ''' <remarks>
        ''' La query utilizzata ha la forma:
        ''' <code>
        ''' SELECT [LunghezzaStriscie].*, [DatiZone].[Descrizione] AS DescrZona 
        ''' FROM [LunghezzaStriscie] INNER JOIN [DatiTermostrisce] ON [LunghezzaStriscie].[IDCalc] = [DatiTermostrisce].[IDCalc] INNER JOIN [DatiZone] ON [DatiTermostrisce].[IDZona] = [DatiZone].[ID]  
        ''' WHERE [LunghezzaStriscie].[IDLinea] = 15
        ''' </code>
        ''' </remarks>
        Public Function LoadLineaDuckStripData( _
                ByVal IDLinea As Integer, _
                ByVal databaseProvider As SqlDatabaseProvider, _
                ByRef lineaDSData As mdStrutture.gridStrisciaData) As Boolean

            Dim res As Boolean = False

            lineaDSData = Nothing

            ' The inner joins chain each line to its calculation, the calculation to its zone, and
            ' the zone to its floor by NumeroPiano. A line missing any of these rows produces no
            ' result, which leaves lineaDSData Nothing while the method still returns True.
            Dim sqlQuery As String = "SELECT [LunghezzaStriscie].*, [DatiZone].[Descrizione] AS DescrZona, [DatiTermostrisce].[Modello] AS ModelloStriscia, ([DatiPiani].NomePiano) AS DescrPiano " & _
                                     "FROM [LunghezzaStriscie] INNER JOIN [DatiTermostrisce] ON [LunghezzaStriscie].[IDCalc] = [DatiTermostrisce].[IDCalc] " & _
                                                             "INNER JOIN [DatiZone] ON [DatiTermostrisce].[IDZona] = [DatiZone].[ID] " & _
                                                             "INNER JOIN [DatiPiani] ON [DatiPiani].NumeroPiano = [DatiZone].NumeroPiano " & _
                                     "WHERE [LunghezzaStriscie].[IDLinea] = " & IDLinea.ToString()

            Try
                Dim myTable As DataTable = databaseProvider.GetDataTable(sqlQuery, Nothing)

                If Not myTable Is Nothing Then
                    res = True

                    ' Only the first row is read, since the IDLinea filter is expected to match a
                    ' single line.
                    If myTable.Rows.Count > 0 Then
                        lineaDSData = New mdStrutture.gridStrisciaData()

                        ' CInt/CStr/CDbl on a DBNull column throw InvalidCastException. The Catch
                        ' below turns that into a logged failure with a Nothing result.
                        lineaDSData.ID = CInt(myTable.Rows(0)("IDLinea"))
                        lineaDSData.IDUnivoco = CStr(myTable.Rows(0)("DBCID"))
                        lineaDSData.Piano = CInt(myTable.Rows(0)("Piano"))

                        ' Fixed tags marking the record as a Duck Strip line in the Duck Strip
                        ' network; they are not read from the database.
                        lineaDSData.NTTType = eNTTType.NTTDS_LINEA
                        lineaDSData.NTTRete = eNTTRete.NTTR_DS

                        lineaDSData.Zona = CStr(myTable.Rows(0)("DescrZona"))
                        lineaDSData.DescrPiano = CStr(myTable.Rows(0)("DescrPiano"))
                        lineaDSData.Progressivo = CStr(myTable.Rows(0)("Numero"))

                        lineaDSData.Modello = CStr(myTable.Rows(0)("ModelloStriscia"))

                        ' The stored integer is converted straight to eTipoPosAttTermostriscia
                        ' without checking that it is a defined member.
                        lineaDSData.TipoAR = CType(myTable.Rows(0)("TipoAndataRitorno"), eTipoPosAttTermostriscia)
                        lineaDSData.Lunghezza = CDbl(myTable.Rows(0)("Lunghezza"))
                        lineaDSData.ResaTot = CDbl(myTable.Rows(0)("ResaStriscia"))
                        lineaDSData.Portata = CDbl(myTable.Rows(0)("PortataStriscia"))
                        lineaDSData.Dp = CDbl(myTable.Rows(0)("DPStriscia"))
                        lineaDSData.ContH2O = CDbl(myTable.Rows(0)("ContH2OStriscia"))
                    End If
                End If

            Catch exc As Exception
                ' Drops any partly filled record so that a failure never returns half-populated
                ' data.
                lineaDSData = Nothing
                res = False

                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), exc)

            End Try

            Return res
        End Function


        ''' <summary>
        ''' Legge i dati di tutte le Striscie facenti parte della Duck Strip
        ''' </summary>
        ''' <param name="strisce">Oggetto in cui memorizzare i dati letti</param>
        ''' <remarks>
        ''' La query utilizzata ha la forma:
        ''' <code>
        ''' SELECT IDLinea, DBCID, Piano 
        ''' FROM [LunghezzaStriscie] INNER JOIN [DatiTermostrisce] ON [LunghezzaStriscie].[IDCalc] = [DatiTermostrisce].[IDCalc] 
        '''                          INNER JOIN [DatiZone] ON [DatiTermostrisce].[IDZona] = [DatiZone].[ID] 
        '''                          INNER JOIN [DatiPiani] ON [DatiPiani].NumeroPiano = [DatiZone].NumeroPiano 
        ''' ORDER BY [DatiPiani].[QuotaPiano], [DatiZone].[Zona], [LunghezzaStriscie].[Numero]
        ''' </code>
        ''' </remarks>
        Public Function LoadAllStrisceInProgetto(ByRef strisce As ArrayList, _
                                      ByVal databaseProvider As SqlDatabaseProvider) As Boolean

            Dim res As Boolean = False

            ' The caller owns and must supply the list. A Nothing argument throws here, outside
            ' the Try, and the exception is not logged.
            strisce.Clear()

            ' Only the three identifying columns are read. The ordering by QuotaPiano, then Zona,
            ' then Numero decides the order in which strips appear in the list.
            Dim sqlQuery As String = "SELECT IDLinea, DBCID, Piano " & _
                                     "FROM " & tableName & " INNER JOIN [DatiTermostrisce] ON [LunghezzaStriscie].[IDCalc] = [DatiTermostrisce].[IDCalc] " & _
                                                            "INNER JOIN [DatiZone] ON [DatiTermostrisce].[IDZona] = [DatiZone].[ID] " & _
                                                            "INNER JOIN [DatiPiani] ON [DatiPiani].NumeroPiano = [DatiZone].NumeroPiano " & _
                                     "ORDER BY [DatiPiani].[QuotaPiano], [DatiZone].[Zona], [LunghezzaStriscie].[Numero]"

            Try
                Dim myTable As DataTable = databaseProvider.GetDataTable(sqlQuery, Nothing)

                If Not myTable Is Nothing Then
                    res = True

                    If myTable.Rows.Count > 0 Then
                        For Each row As DataRow In myTable.Rows
                            ' A new gridElementData is created for each row, carrying only ID,
                            ' unique ID, floor and the fixed type tags.
                            Dim lineaDSData As New mdStrutture.gridElementData()

                            lineaDSData.ID = CInt(row("IDLinea"))
                            lineaDSData.IDUnivoco = CStr(row("DBCID"))
                            lineaDSData.Piano = CInt(row("Piano"))

                            lineaDSData.NTTType = eNTTType.NTTDS_LINEA
                            lineaDSData.NTTRete = eNTTRete.NTTR_DS

                            strisce.Add(lineaDSData)
                        Next
                    End If
                End If

            Catch exc As Exception
                ' Removes entries added before the failing row, so on False the list is empty
                ' rather than partial.
                strisce.Clear()
                res = False

                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), exc)

            End Try

            Return res
        End Function

        Public Function SaveLineaDuckStrip(ByVal lineaDS As Classes.LineaDuckStrip, _
                             ByRef databaseProvider As SqlDatabaseProvider) As Boolean

            ' Persistence is done by the line's own manager, which is given this manager as
            ' context.
            Return lineaDS.LineaDSManager.Save(databaseProvider, Me)
        End Function


        Public Function UpdateLineaDuckStrip(ByRef lineaDS As Classes.LineaDuckStrip, _
                               ByRef databaseProvider As SqlDatabaseProvider) As Boolean

            Return lineaDS.LineaDSManager.Update(databaseProvider, Me)
        End Function


        Public Function UpdateLineeDuckStrip(ByRef lineeDS As List(Of Classes.LineaDuckStrip), _
                               ByRef databaseProvider As SqlDatabaseProvider) As Boolean

            ' Stays False for a Nothing or empty list, so "nothing to update" reports the same as
            ' a failure.
            Dim res As Boolean = False

            If Not lineeDS Is Nothing AndAlso lineeDS.Count > 0 Then
                For Each lineaDS As Classes.LineaDuckStrip In lineeDS
                    res = lineaDS.LineaDSManager.Update(databaseProvider, Me)

                    ' Stops at the first failure, and earlier updates are not rolled back. For
                    ' example, with three lines where the second fails, the first is saved, the
                    ' third is never attempted, and False is returned.
                    If Not res Then Exit For
                Next
            End If

            Return res
        End Function

        Public Function DeleteLineaDuckStrip(ByRef lineaDS As Classes.LineaDuckStrip, _
                               ByRef databaseProvider As SqlDatabaseProvider) As Boolean

            Return lineaDS.LineaDSManager.Delete(databaseProvider, Me)
        End Function


        ''' <summary>
        ''' Shared worker that runs any line query and wraps each row in a LineaDuckStrip inside a
        ''' new BindingSource. The BindingSource stays Nothing when there are no rows or when an
        ''' error occurs.
        ''' </summary>
        Private Function LoadLineeDuckStripInCalcolo( _
                ByVal sqlQuery As String, _
                ByVal databaseProvider As SqlDatabaseProvider, _
                ByRef bsLineeDuckStrip As BindingSource) As Boolean

            Dim res As Boolean = False

            bsLineeDuckStrip = Nothing

            Try
                Dim dtLinee As DataTable = databaseProvider.GetDataTable(sqlQuery, Nothing)

                If Not dtLinee Is Nothing Then
                    res = True

                    If dtLinee.Rows.Count > 0 Then
                        bsLineeDuckStrip = New BindingSource()

                        For Each row As DataRow In dtLinee.Rows
                            Dim lineaDS As Classes.LineaDuckStrip = New Classes.LineaDuckStrip()

                            ' The result of LoadData is not checked, so every row is added
                            ' whatever LoadData reports.
                            lineaDS.LoadData(row)

                            bsLineeDuckStrip.Add(lineaDS)
                        Next
                    End If
                End If
            Catch exc As Exception
                bsLineeDuckStrip = Nothing
                res = False
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), exc)
            End Try

            Return res
        End Function

    End Class

End Namespace
