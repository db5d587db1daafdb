' Reads and writes zone data of the DatiZone table. LoadZone fills a BindingSource of Zona
' objects, while LoadAllZoneInProgetto and LoadZonaData read columns from joined queries straight
' into mdStrutture grid structures and set NTTType and NTTRete themselves. Saves, updates and
' single deletes go through each Zona's own Manager with this instance passed in, whereas
' DeleteZone calls the provider on the table directly.
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Services
Imports System.Data.SQLite


Namespace Managers
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class ZoneManager

  Private tableName As String = "DatiZone"

  'ritorna i dati delle zone in archivio
  Public Function LoadZone(ByVal databaseProvider As SqlDatabaseProvider, ByRef bsZone As BindingSource) As Boolean
    ' Sorted by the Zona column, so the BindingSource follows that order.
    Dim strSQLString As String = "SELECT * FROM " & tableName & " ORDER BY Zona"
    Return LoadZone(strSQLString, databaseProvider, bsZone)
  End Function

  Public Function LoadAllZoneInProgetto(ByRef zone As ArrayList, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
    Dim retValue As Boolean = False
    ' The caller's ArrayList is cleared before the Try, so it must already exist; a Nothing
    ' argument throws out of this method.
    zone.Clear()
    ' The inner join drops any zone whose NumeroPiano has no DatiPiani row; results are sorted by
    ' the floor's QuotaPiano, then by Zona within a floor.
    Dim strSQLString As String = "SELECT [DatiZone].ID, [DatiZone].IDUnivoco, [DatiZone].NumeroPiano FROM " & tableName & " INNER JOIN [DatiPiani] ON [DatiPiani].NumeroPiano = [DatiZone].NumeroPiano ORDER BY [DatiPiani].[QuotaPiano], [DatiZone].[Zona]"
    Try
      Dim dtTable As DataTable = databaseProvider.GetDataTable(strSQLString, Nothing)
      If dtTable IsNot Nothing Then
        retValue = True
        If dtTable.Rows.Count > 0 Then
          For Each row As DataRow In dtTable.Rows
            Dim zona As New mdStrutture.gridElementData
            zona.ID = row.Item("ID")
            zona.IDUnivoco = row.Item("IDUnivoco")
            zona.Piano = row.Item("NumeroPiano")
            ' Every element gets this same NTTType and an undefined NTTRete, matching what
            ' LoadZonaData sets.
            zona.NTTType = 3
            zona.NTTRete = Modules.SbConstants.eNttRete.NTT_RETE_UNDEFINED
            zone.Add(zona)
          Next
        End If
      End If
    Catch ex As Exception
      ' On failure the list is emptied rather than left partly filled, and False is returned.
      zone.Clear()
      retValue = False
      LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), ex)
    End Try
    Return retValue
  End Function

  Public Function LoadZonaData(ByVal IDZona As Integer, ByVal databaseProvider As SqlDatabaseProvider, ByRef zonaData As mdStrutture.gridZonaData) As Boolean
    Dim retValue As Boolean = False
    ' zonaData is never Nothing on return: with no matching row or after an exception the caller
    ' gets a freshly created default structure.
    zonaData = New mdStrutture.gridZonaData
    ' Both inner joins must match, so a zone with no DatiTermostrisce or DatiPiani row returns
    ' True with default data.
    Dim strSQLString As String = "SELECT [DatiZone].*, ([DatiPiani].NomePiano) AS DescrPiano, [DatiTermostrisce].ResaTot " &
                                 "FROM [DatiZone] " &
                                 "INNER JOIN [DatiTermostrisce] ON [DatiTermostrisce].IDZona = [DatiZone].ID " &
                                 "INNER JOIN [DatiPiani] ON [DatiPiani].NumeroPiano = [DatiZone].NumeroPiano " &
                                 "WHERE [DatiZone].[ID] = " & IDZona.ToString
    Try
      Dim datatable As DataTable = databaseProvider.GetDataTable(strSQLString, Nothing)
      If datatable IsNot Nothing Then
        retValue = True
        If datatable.Rows.Count > 0 Then
          zonaData = New mdStrutture.gridZonaData
          ' Only the first row is read; if several DatiTermostrisce rows share this IDZona, the
          ' ResaTot of whichever comes first is used.
          zonaData.ID = datatable.Rows(0).Item("ID")
          zonaData.IDUnivoco = datatable.Rows(0).Item("IDUnivoco")
          zonaData.Piano = datatable.Rows(0).Item("NumeroPiano")
          zonaData.NTTType = 3
          zonaData.NTTRete = Modules.SbConstants.eNttRete.NTT_RETE_UNDEFINED
          ' Field and column names differ here: Zona takes Descrizione, Progressivo takes the Zona
          ' column, and PotStrisce below takes ResaTot.
          zonaData.Zona = datatable.Rows(0).Item("Descrizione")
          zonaData.DescrPiano = datatable.Rows(0).Item("DescrPiano")
          zonaData.Progressivo = datatable.Rows(0).Item("Zona")
          zonaData.Superficie = datatable.Rows(0).Item("SupPianta")
          zonaData.Altezza = datatable.Rows(0).Item("Altezza")
          zonaData.Temperatura = datatable.Rows(0).Item("Temperatura")
          zonaData.Lunghezza = datatable.Rows(0).Item("Lunghezza")
          zonaData.Larghezza = datatable.Rows(0).Item("Larghezza")
          zonaData.Fabbisogno = datatable.Rows(0).Item("Fabbisogno")
          zonaData.PotStrisce = datatable.Rows(0).Item("ResaTot")
        End If
      End If
    Catch ex As Exception
      ' Any exception while reading or converting a column resets zonaData, so no partly filled
      ' data is handed back.
      zonaData = New mdStrutture.gridZonaData
      retValue = False
      LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), ex)
    End Try
    Return retValue
  End Function

  'salva sulla tabella le zone
  Public Sub SaveZone(ByRef lstZone As List(Of Classes.Zona), ByVal databaseProvider As SqlDatabaseProvider)
    ' Each SaveZona result is ignored, so a failed zone neither stops the loop nor reaches the
    ' caller.
    For Each zona As Classes.Zona In lstZone
      zona.Manager.SaveZona(databaseProvider, Me)
    Next
  End Sub

  'salva sulla tabella le zone
  Public Function SaveZona(ByRef zona As Classes.Zona, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
    Return zona.Manager.SaveZona(databaseProvider, Me)
  End Function

  'salva sulla tabella le zone
  Public Function UpdateZona(ByRef zona As Classes.Zona, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
    Return zona.Manager.UpdateZona(databaseProvider, Me)
  End Function

  'Cancella la zona
  Public Function DeleteZona(ByRef zona As Classes.Zona, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
    Return zona.Manager.DeleteZona(databaseProvider, Me)
  End Function

  'Cancella tutte le zone
  Public Function DeleteZone(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
    ' Works on the table through the provider alone, without going through any Zona object or its
    ' Manager.
    Return databaseProvider.Delete(tableName, "", Nothing)
  End Function

  'Ricerca record
  Private Function LoadZone(ByVal query As String, ByVal databaseProvider As SqlDatabaseProvider, ByRef bsZone As BindingSource) As Boolean
    Dim retValue As Boolean = False
    bsZone = Nothing
    Try
      Dim dataTable As DataTable = databaseProvider.GetDataTable(query, Nothing)
      If dataTable IsNot Nothing Then
        retValue = True
        ' Unlike the sottozone loader, a query with no rows still yields an empty BindingSource
        ' rather than Nothing.
        bsZone = New BindingSource
        For Each dataRow As DataRow In dataTable.Rows
          Dim zona As New Classes.Zona()
          ' retValue now tracks each row: the first row LoadData rejects ends the loop, and the
          ' method returns False with bsZone set to Nothing.
          retValue = zona.LoadData(dataRow)
          If retValue Then
            bsZone.Add(zona)
          Else
            bsZone = Nothing
            Exit For
          End If
        Next
      End If
    Catch ex As Exception
      retValue = False
      bsZone = Nothing
      LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), ex)
    End Try
    Return retValue
  End Function

End Class
End Namespace
