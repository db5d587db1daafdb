Imports System.Windows.Forms
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Classes

Imports System.Reflection


Imports CALDATO.Termostrisce.UI.Services

Namespace Managers


    ''' <summary>
    ''' Manager dedicato alla gestione dei Calcoli della Duck Strip
    ''' </summary>
    ''' <remarks></remarks>
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
    Public Class CalcoliDuckStripManager

        Private tableName As String

        Public Sub New()

            tableName = "DatiTermostrisce"

        End Sub


        ''' <summary>
        ''' Carica tutti i dati di calcolo presenti in una Zona
        ''' </summary>
        ''' <param name="IDZona">ID della zona di cui caricare i dati di calcolo</param>
        ''' <param name="databaseProvider"></param>
        ''' <param name="CalcoloDS">Oggetto CalcoloDS su cui memorizzare i dati letti</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function LoadCalcoloDSInZona(ByVal IDZona As Integer, _
                                            ByVal databaseProvider As SqlDatabaseProvider, _
                                            ByRef CalcoloDS As Classes.CalcoloDuckStrip) As Boolean
            CalcoloDS = Nothing

            ' IDZona is an Integer, so only digits are concatenated into the query.
            Dim SQL As String = "SELECT * FROM " & tableName & " WHERE IDZona = " & IDZona & " ORDER BY IDCalc"

            Dim bsTemp As BindingSource = Nothing

            Dim res As Boolean = LoadCalcoliDS(SQL, databaseProvider, bsTemp)

            ' A calculation is returned only when the zone has exactly one. With none or several,
            ' CalcoloDS stays Nothing even though the result can still be True.
            If res AndAlso Not bsTemp Is Nothing AndAlso bsTemp.Count = 1 Then
                CalcoloDS = CType(bsTemp(0), Classes.CalcoloDuckStrip)
            End If

            Return res

        End Function


        ''' <summary>
        ''' Carica dal database tutti i calcoli di Duck Strip presenti
        ''' </summary>
        ''' <param name="databaseProvider"></param>
        ''' <param name="bsCalcoliDS">Binding Source in cui inserire i dati letti dal DB</param>
        ''' <returns>True se la lettura è avvenuta con successo. False altrimenti (se c'è stato un errore)</returns>
        ''' <remarks>La query utilizzata ha la forma
        ''' <code>
        ''' SELECT * 
        ''' FROM DatiTermostrisce
        ''' ORDER BY IDCalc
        ''' </code></remarks>
        Public Function LoadCalcoliDS(ByVal databaseProvider As SqlDatabaseProvider, _
                                      ByRef bsCalcoliDS As BindingSource) As Boolean
            bsCalcoliDS = Nothing

            ' Ordered by IDCalc, so the result order follows the calculation IDs.
            Dim SQL As String = "SELECT * FROM " & tableName & " ORDER BY IDCalc"

            Return LoadCalcoliDS(SQL, databaseProvider, bsCalcoliDS)

        End Function

        ''' <summary>
        ''' Carica dal database tutti i calcoli di Duck Strip presenti
        ''' </summary>
        ''' <param name="databaseProvider"></param>
        ''' <param name="bsCalcoliDS">Binding Source in cui inserire i dati letti dal DB</param>
        ''' <returns>True se la lettura è avvenuta con successo. False altrimenti (se c'è stato un errore)</returns>
        ''' <remarks>La query utilizzata ha la forma
        ''' <code>
        ''' SELECT * 
        ''' FROM DatiTermostrisce
        ''' INNER JOIN DatiZone ON DatiTermostrisce.IDZona = DatiZone.ID
        ''' ORDER BY DatiZone.Zona
        ''' </code></remarks>
        Public Function LoadCalcoliDSSorted(ByVal databaseProvider As SqlDatabaseProvider, _
                                      ByRef bsCalcoliDS As BindingSource) As Boolean
            bsCalcoliDS = Nothing

            ' Unlike LoadCalcoliDS, rows are ordered by zone. The join also leaves out
            ' calculations whose zone row is missing.
            Dim SQL As String = "SELECT * FROM [DatiTermostrisce]" & _
                "INNER JOIN [DatiZone] ON [DatiTermostrisce].IDZona = [DatiZone].ID" & _
                "  ORDER BY [DatiZone].[Zona]"

            Return LoadCalcoliDS(SQL, databaseProvider, bsCalcoliDS)

        End Function


        ''' <summary>
        ''' Salva nel database un oggetto di calcolo di Duck Strip
        ''' </summary>
        ''' <param name="calcoloDS">Oggetto CalcoloDS da aggiungere nel database</param>
        ''' <param name="databaseProvider"></param>
        ''' <returns></returns>
        ''' <remarks>Uno stesso oggetto CalcoloDS non può essere salvato più volte, quindi se è già presente,
        ''' viene rimosso dal DB e quindi viene aggiunto</remarks>
        Public Function SaveCalcoloDS(ByVal calcoloDS As Classes.CalcoloDuckStrip, _
                                    ByVal databaseProvider As SqlDatabaseProvider) As Boolean

            Dim res As Boolean = True

            ' Se è già salvato (IDzona<>0), lo rimuove dal database
            If calcoloDS.IDZona > 0 Then
                ' A calculation that already has a zone is removed first, so the same calculation
                ' never ends up stored twice.
                res = calcoloDS.CalcoloManager.DeleteCalcoloDS(databaseProvider, Me)
            End If

            ' Se la cancellazione è avvenuta con successo, aggiunge il calcolo
            If res Then
                ' Runs when no delete is needed or the delete above succeeds. If the delete fails, no save is
                ' attempted and False is returned.
                res = calcoloDS.CalcoloManager.SaveCalcoloDS(databaseProvider, Me)
            End If

            Return res
        End Function

        ''' <summary>
        ''' Aggiorna nel database un oggetto di calcolo di Duck Strip già esistente
        ''' </summary>
        ''' <param name="calcoloDS">Oggetto CalcoloDS da aggiornare nel database</param>
        ''' <param name="databaseProvider"></param>
        ''' <returns></returns>
        Public Function UpdateCalcoloDS(ByVal calcoloDS As Classes.CalcoloDuckStrip, _
                                    ByVal databaseProvider As SqlDatabaseProvider) As Boolean

            Return calcoloDS.CalcoloManager.UpdateCalcoloDS(databaseProvider, Me)
        End Function


        ''' <summary>
        ''' Cancella dal database l'oggetto di calcolo specificato
        ''' </summary>
        ''' <param name="calcoloDS">Oggetto CalcoloDS da cancellare dal database</param>
        ''' <param name="databaseProvider"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function DeleteCalcoloDS(ByVal calcoloDS As Classes.CalcoloDuckStrip, _
                                      ByVal databaseProvider As SqlDatabaseProvider) As Boolean

            Dim res As Boolean = False

            ' IDCalc takes precedence. Without it, the zone's calculation is looked up and
            ' removed. If neither ID is above zero, nothing is deleted and False is returned.
            If calcoloDS.IDCalc > 0 Then
                res = calcoloDS.CalcoloManager.DeleteCalcoloDS(databaseProvider, Me)
            ElseIf calcoloDS.IDZona > 0 Then
                res = DeleteCalcoloDSInZona(calcoloDS.IDZona, databaseProvider)
            End If

            Return res

        End Function


        ''' <summary>
        ''' Cancella dal database il calcolo relativo alla zona specificata
        ''' </summary>
        ''' <param name="IDZona"></param>
        ''' <param name="databaseProvider"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function DeleteCalcoloDSInZona(ByVal IDZona As Integer, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
            Dim calcoloDS As Classes.CalcoloDuckStrip = Nothing

            ' If the zone has no calculation, the read still succeeds. The method then returns
            ' True without deleting anything.
            Dim res As Boolean = LoadCalcoloDSInZona(IDZona, databaseProvider, calcoloDS)

            If res AndAlso Not calcoloDS Is Nothing Then
                res = calcoloDS.CalcoloManager.DeleteCalcoloDS(databaseProvider, Me)
            End If

            Return res
        End Function


        ''' <summary>
        ''' Cancella dal database tutti i calcoli di Duck Strip
        ''' </summary>
        ''' <param name="databaseProvider"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function DeleteCalcoliDS(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
            Return databaseProvider.Delete(tableName, "", Nothing)
        End Function

        ''' <summary>
        ''' Shared by the public loaders, which build the query. Returns True with bsCalcoli Nothing
        ''' when the query succeeds but finds no rows.
        ''' </summary>
        Private Function LoadCalcoliDS(ByVal query As String, _
                                      ByVal databaseProvider As SqlDatabaseProvider, _
                                      ByRef bsCalcoli As BindingSource) As Boolean

            Dim res As Boolean = False

            bsCalcoli = Nothing

            Try
                Dim dtCalcoli As DataTable = databaseProvider.GetDataTable(query, Nothing)

                If Not dtCalcoli Is Nothing Then
                    res = True

                    If dtCalcoli.Rows.Count > 0 Then
                        bsCalcoli = New BindingSource()

                        ' Per ogni calcolo da caricare
                        For Each row As DataRow In dtCalcoli.Rows
                            Dim calcolo As Classes.CalcoloDuckStrip = New Classes.CalcoloDuckStrip()

                            ' The first row that fails LoadData discards every calculation loaded
                            ' so far and makes the method return False, so no partial list is
                            ' handed back.
                            res = calcolo.LoadData(row)

                            If res Then
                                bsCalcoli.Add(calcolo)
                            Else
                                bsCalcoli = Nothing
                                Exit For
                            End If
                        Next
                    End If
                End If

            Catch exc As Exception
                ' On an exception the binding source is dropped, so callers never receive
                ' calculations read before the error.
                bsCalcoli = Nothing
                res = False
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), exc)

            End Try

            Return res
        End Function

    End Class


End Namespace
