' Reads rows of the DatiUSP table through a SqlDatabaseProvider and turns them into Aerotermo
' objects or grid structures. It also routes single-record save, update and delete calls to each
' Aerotermo's own AeroManager, passing itself as the caller. The three BindingSource loaders only
' build a SELECT string and share LoadAerotermi. LoadAllUnitaSbInProgetto and LoadUnitaSbData join
' DatiZone and DatiPiani to add zone and floor data. Each loader returns True whenever the query
' yields a table, even an empty one, and logs the exception and returns False when anything
' throws.
Namespace Managers
    <Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> Public Class AerotermiManager

        ''' <summary>
        ''' Table name concatenated into the filtered and unfiltered SELECTs and both DELETEs.
        ''' LoadAllAerotermiSorted, LoadUnitaSbData and the column references in
        ''' LoadAllUnitaSbInProgetto name [DatiUSP] directly, so changing this value alone does not
        ''' redirect them.
        ''' </summary>
        Private mTableName As String = "DatiUSP"

        Public Sub New()

        End Sub

        Public ReadOnly Property TableName As String
            Get
                Return mTableName
            End Get
        End Property

        ''' <summary>
        ''' IDZona is an Integer, so it always lands as a numeric literal; IDZona = 3 gives "SELECT
        ''' * FROM DatiUSP WHERE IDZona = 3 ORDER BY IDAero".
        ''' </summary>
        Public Function LoadAerotermiInZona(IDZona As Integer, databaseProvider As Services.SqlDatabaseProvider, ByRef bsAerotermi As BindingSource) As Boolean
            Dim sqlQuery As String = "SELECT * FROM " & mTableName & " WHERE " & "IDZona" & " = " & IDZona & " ORDER BY IDAero"
            Return LoadAerotermi(sqlQuery, databaseProvider, bsAerotermi)
        End Function

        Public Function LoadAllAerotermi(databaseProvider As Services.SqlDatabaseProvider, ByRef bsAerotermi As BindingSource) As Boolean
            Dim sqlQuery As String = "SELECT * FROM " & mTableName & " ORDER BY IDAero"
            Return LoadAerotermi(sqlQuery, databaseProvider, bsAerotermi)
        End Function

        ''' <summary>
        ''' SELECT * over the join means each row handed to Aerotermo.LoadData also carries the
        ''' DatiZone columns; units come out grouped by zone name rather than by IDAero.
        ''' </summary>
        Public Function LoadAllAerotermiSorted(databaseProvider As Services.SqlDatabaseProvider, ByRef bsAerotermi As BindingSource) As Boolean
            Dim sqlQuery As String = "SELECT * FROM [DatiUSP]INNER JOIN [DatiZone] ON [DatiUSP].IDZona = [DatiZone].ID  ORDER BY [DatiZone].[Zona]"
            Return LoadAerotermi(sqlQuery, databaseProvider, bsAerotermi)
        End Function

        ''' <summary>
        ''' Shared by the three public loaders. bsAerotermi is set to Nothing before the query and a
        ''' BindingSource is created only when there is at least one row, so True with Nothing means
        ''' the query ran but matched nothing. Each row becomes a new Aerotermo filled by LoadData
        ''' and is added in query order.
        ''' </summary>
        Private Function LoadAerotermi(ByVal sqlQuery As String, databaseProvider As Services.SqlDatabaseProvider, ByRef bsAerotermi As BindingSource) As Boolean
            Dim result = False
            bsAerotermi = Nothing
            Try
                Dim dt = databaseProvider.GetDataTable(sqlQuery)
                If dt IsNot Nothing Then
                    result = True
                    If dt.Rows.Count > 0 Then
                        bsAerotermi = New BindingSource
                        For Each row As DataRow In dt.Rows
                            Dim aerotermo As New Classes.Aerotermo
                            aerotermo.LoadData(row)
                            bsAerotermi.Add(aerotermo)
                        Next
                        result = True
                    End If
                End If
            Catch ex As Exception
                result = False
                ' Cleared again so a caller never receives a BindingSource that is only partly
                ' filled.
                bsAerotermi = Nothing
                Common.LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType.Name, Reflection.MethodInfo.GetCurrentMethod(), Me.mTableName), ex)
            End Try
            Return result
        End Function

        ''' <summary>
        ''' unitaSb must already exist: Clear runs before the Try, so a Nothing list throws out of
        ''' the method instead of being logged. Units come back ordered by floor height
        ''' (QuotaPiano), then zone name, then unit number. Each one is a gridElementData typed as
        ''' USP with an undefined network.
        ''' </summary>
        Public Function LoadAllUnitaSbInProgetto(ByRef unitaSb As ArrayList, databaseProvider As Services.SqlDatabaseProvider) As Boolean
            Dim result = False
            unitaSb.Clear()
            Dim sqlQuery = "SELECT [DatiUSP].IDAero, [DatiUSP].DBCID, [DatiUSP].Piano FROM " &
                TableName &
                " INNER JOIN [DatiZone] ON [DatiUSP].[IDZona] = [DatiZone].[ID]" &
                " INNER JOIN [DatiPiani] ON [DatiPiani].NumeroPiano = [DatiUSP].Piano" &
                " ORDER BY [DatiPiani].[QuotaPiano], [DatiZone].[Zona], [DatiUSP].[Numero]"
            Try
                Dim dt As DataTable = databaseProvider.GetDataTable(sqlQuery)
                If dt IsNot Nothing Then
                    result = True
                    If dt.Rows.Count > 0 Then
                        For Each row As DataRow In dt.Rows
                            Dim uspData As New mdStrutture.gridElementData
                            uspData.ID = row("IDAero")
                            uspData.IDUnivoco = row("DBCID")
                            uspData.Piano = row("Piano")
                            uspData.NTTType = Modules.SbConstants.eNttType.USP
                            uspData.NTTRete = Modules.SbConstants.eNttRete.NTT_RETE_UNDEFINED
                            unitaSb.Add(uspData)
                        Next
                    End If
                End If
            Catch ex As Exception
                ' Emptied on failure so the caller never sees a partial list alongside False.
                unitaSb.Clear()
                result = False
                Common.LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType.Name, Reflection.MethodInfo.GetCurrentMethod(), Me.TableName), ex)
            End Try
            Return result
        End Function

        ''' <summary>
        ''' unitaSbData is always replaced by a new instance. When IDUsp matches no row, the caller
        ''' gets that default instance together with True. Only the first row of the result is read.
        ''' The zone description and floor name come through the DescrZona and DescrPiano aliases.
        ''' </summary>
        Public Function LoadUnitaSbData(IDUsp As Integer, databaseProvider As Services.SqlDatabaseProvider, ByRef unitaSbData As mdStrutture.gridUnitaSbData) As Boolean
            Dim result = False
            unitaSbData = New mdStrutture.gridUnitaSbData
            Dim sqlQuery = "SELECT [DatiUSP].*, [DatiZone].[Descrizione] AS DescrZona, ([DatiPiani].NomePiano) AS DescrPiano FROM [DatiUSP] INNER JOIN [DatiZone]" &
                " ON [DatiUSP].[IDZona] = [DatiZone].[ID]" &
                " INNER JOIN [DatiPiani]" &
                " ON [DatiPiani].NumeroPiano = [DatiUSP].Piano" &
                " WHERE [DatiUSP].[IDAero] = " & IDUsp.ToString
            Try
                Dim dt As DataTable = databaseProvider.GetDataTable(sqlQuery)
                If dt IsNot Nothing Then
                    result = True
                    If dt.Rows.Count > 0 Then
                        unitaSbData = New mdStrutture.gridUnitaSbData
                        unitaSbData.ID = dt.Rows(0)("IDAero")
                        unitaSbData.IDUnivoco = dt.Rows(0)("DBCID")
                        unitaSbData.Piano = dt.Rows(0)("Piano")
                        unitaSbData.NTTType = Modules.SbConstants.eNttType.USP
                        unitaSbData.NTTRete = Modules.SbConstants.eNttRete.NTT_RETE_UNDEFINED
                        unitaSbData.Zona = dt.Rows(0)("DescrZona")
                        unitaSbData.DescrPiano = dt.Rows(0)("DescrPiano")
                        unitaSbData.Progressivo = dt.Rows(0)("Numero")
                        unitaSbData.Modello = dt.Rows(0)("Modello")
                        ' Poli and Batteria go through CInt before the enum cast. A DBNull there
                        ' throws, which the Catch turns into a fresh default structure and False.
                        unitaSbData.Polarita = CType(CInt(dt.Rows(0)("Poli")), Modules.SbConstants.eNumeroPoliMotoreUSP)
                        unitaSbData.TubiBatteria = CType(CInt(dt.Rows(0)("Batteria")), Modules.SbConstants.eTipoTubiBatteriaUSP)
                    End If
                End If
            Catch ex As Exception
                unitaSbData = New mdStrutture.gridUnitaSbData
                result = False
                Common.LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType.Name, Reflection.MethodInfo.GetCurrentMethod(), Me.TableName), ex)
            End Try
            Return result
        End Function

        Public Function SaveAerotermo(srcAero As Classes.Aerotermo, ByRef databaseProvider As Services.SqlDatabaseProvider) As Boolean
            ' The Aerotermo's AeroManager checks that the caller is exactly an AerotermiManager,
            ' so Me must be passed here.
            Return srcAero.AeroManager.Save(databaseProvider, Me)
        End Function

        Public Function UpdateAerotermo(ByRef srcAero As Classes.Aerotermo, ByRef databaseProvider As Services.SqlDatabaseProvider) As Boolean
            Return srcAero.AeroManager.Update(databaseProvider, Me)
        End Function

        Public Function DeleteAerotermiInZona(IDZona As Integer, ByRef databaseProvider As Services.SqlDatabaseProvider) As Boolean
            ' The condition string includes its own leading " WHERE ", which Delete receives as
            ' given.
            Return databaseProvider.Delete(mTableName, " WHERE IDZona = " & IDZona)
        End Function

        Public Function DeleteAerotermo(srcAero As Classes.Aerotermo, ByRef databaseProvider As Services.SqlDatabaseProvider) As Boolean
            Return srcAero.AeroManager.Delete(databaseProvider, Me)
        End Function

        Public Function DeleteAllAerotermi(ByRef databaseProvider As Services.SqlDatabaseProvider) As Boolean
            ' Passes an empty condition, unlike DeleteAerotermiInZona, which supplies a WHERE
            ' clause.
            Return databaseProvider.Delete(mTableName, "")
        End Function

    End Class
End Namespace
