' Loads, saves, updates and deletes Sottozona records of the DatiSottozone table. Reads run SQL
' here through the given SqlDatabaseProvider and turn each row into a Sottozona via LoadData,
' first into a BindingSource and then, for the list overload, copied into a List. Writes go to
' each Sottozona's own SottozonaManager with this instance passed in.
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Services
Imports System.Data.SQLite


Namespace Managers
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class SottozoneManager

  Private tableName As String = "DatiSottozone"

  'ritorna i dati delle sottosone per la zona data
  Public Function LoadSottozoneInZona(ByVal IDZona As Integer, ByVal databaseProvider As SqlDatabaseProvider, ByRef bsSottozone As BindingSource) As Boolean
    bsSottozone = Nothing
    ' IDZona is concatenated into the SQL, and rows come back sorted by Progressivo, which is the
    ' order the caller sees.
    Dim strSQLString As String = "SELECT * FROM " & tableName & " WHERE IDZona = " & IDZona & " ORDER BY Progressivo"
    ' A String as the first argument selects the private overload below.
    Return LoadSottozoneInZona(strSQLString, databaseProvider, bsSottozone)
  End Function

  'ritorna i dati delle sottosone per la zona data
  Public Function LoadSottozoneInZona(ByVal IDZona As Integer, ByVal databaseProvider As SqlDatabaseProvider, ByRef lstSottozone As List(Of Classes.Sottozona)) As Boolean
    lstSottozone = Nothing
    Dim bsSottozone As BindingSource = Nothing
    Dim retValue As Boolean = LoadSottozoneInZona(IDZona, databaseProvider, bsSottozone)
    ' A successful read with no rows returns True but leaves lstSottozone as Nothing, not an empty
    ' list.
    If retValue AndAlso bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0 Then
      lstSottozone = New List(Of Classes.Sottozona)
      For Each item In bsSottozone
        lstSottozone.Add(CType(item, Classes.Sottozona))
      Next
    End If
    Return retValue
  End Function

  'carica la sottozona data
  Public Function LoadSottozona(ByVal IDSZona As Integer, ByRef databaseProvider As SqlDatabaseProvider) As Classes.Sottozona
    Dim sZona As New Classes.Sottozona()
    ' On False the half-filled object is dropped, so the caller gets Nothing.
    If Not sZona.SottozonaManager.Load(IDSZona, databaseProvider, Me) Then
      sZona = Nothing
    End If
    Return sZona
  End Function

  'salva sulla tabella le sottozone
  Public Function SaveSottozona(ByVal sZona As Classes.Sottozona, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
    Return sZona.SottozonaManager.Save(databaseProvider, Me)
  End Function

  'salva sulla tabella le sottozone
  Public Function UpdateSottozona(ByRef sZona As Classes.Sottozona, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
    Return sZona.SottozonaManager.Update(databaseProvider, Me)
  End Function

  'salva sulla tabella le sottozone
  Public Function UpdateSottozone(ByRef sZone As List(Of Classes.Sottozona), ByRef databaseProvider As SqlDatabaseProvider) As Boolean
    Dim retValue As Boolean = False
    ' A Nothing or empty list returns False without touching the database.
    If sZone IsNot Nothing AndAlso sZone.Count > 0 Then
      For Each sottozona As Classes.Sottozona In sZone
        retValue = sottozona.SottozonaManager.Update(databaseProvider, Me)
        ' Stops at the first failed Update; the ones after it are not attempted, and the ones
        ' before it are not undone here.
        If Not retValue Then
          Exit For
        End If
      Next
    End If
    Return retValue
  End Function

  'Cancella la sottozona
  Public Function DeleteSottozona(ByRef sZona As Classes.Sottozona, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
    Return sZona.SottozonaManager.Delete(databaseProvider, Me)
  End Function

  'Ricerca record
  Private Function LoadSottozoneInZona(ByVal sqlQuery As String, ByVal databaseProvider As SqlDatabaseProvider, ByRef bsSottozone As BindingSource) As Boolean
    Dim retValue As Boolean = False
    bsSottozone = Nothing
    Try
      Dim dataTable As DataTable = databaseProvider.GetDataTable(sqlQuery, Nothing)
      ' A Nothing table leaves the result False; a table with zero rows returns True with
      ' bsSottozone still Nothing.
      If dataTable IsNot Nothing Then
        retValue = True
        If dataTable.Rows.Count > 0 Then
          bsSottozone = New BindingSource
          For Each dataRow As DataRow In dataTable.Rows
            Dim sZona As New Classes.Sottozona()
            sZona.LoadData(dataRow)
            bsSottozone.Add(sZona)
          Next
        End If
      End If
    Catch ex As Exception
      ' An exception, including one from LoadData, discards the partly filled BindingSource and
      ' logs type, method and table name.
      bsSottozone = Nothing
      LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), ex)
    End Try
    Return retValue
  End Function

End Class
End Namespace
