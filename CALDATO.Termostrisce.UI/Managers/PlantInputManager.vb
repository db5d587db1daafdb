Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.Common

Namespace Managers
''' <summary>
''' Keeps the plant input in the DatiInputTabellare table, keyed by ID and treated as holding a
''' single record.
''' </summary>
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class PlantInputManager
    Inherits TableScriptBaseProvider

    Private ReadOnly _mTabularInput As PlantInput

    Sub New(ByRef plantInput As PlantInput)
        MyBase.New("DatiInputTabellare")
        MyBase.mRowID = "ID"
        _mTabularInput = plantInput
    End Sub

    ''' <summary>
    ''' Carica i dati Input della Termostriscia dal Database di archiviazione
    ''' </summary>
    ''' <returns>Restituisce True/False in base al successo dell'operazione di caricamento dati
    ''' </returns>
    Function Load(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        ' Reads the first row the query returns, whatever its ID. With no row the defaults are
        ' applied and True is still returned. False comes only from an exception.
        Dim result As Boolean = False
        Try
            Dim query As String = "SELECT * FROM " & TableName & ";"
            Dim row As DataRow = databaseProvider.GetRowTable(query)

            If row IsNot Nothing Then
                ' lettura dati da database
                _mTabularInput.ID = CInt(row("ID"))
                _mTabularInput.TipoCalcZona = CType(row("TipoCalcZona"), SbConstants.eTipoCalcoloZona)
                _mTabularInput.FabTotCalore = CInt(row("FabTotCalore"))
            Else
                ' nessuna riga in Archivio, valori Default
                _mTabularInput.ID = -1
                _mTabularInput.TipoCalcZona = SbConstants.eTipoCalcoloZona.eQZona
                _mTabularInput.FabTotCalore = 0
            End If

            result = True

        Catch ex As Exception
            LogProvider.LogException(
                String.Format("{0}.{1}",
                              Me.GetType().Name,
                              System.Reflection.MethodBase.GetCurrentMethod()), ex)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Salva i dati Input della Termostriscia dal Database di archiviazione
    ''' </summary>
    ''' <returns>Restituisce True/False in base al successo dell'operazione di salvataggio dati
    ''' </returns>
    Function Save(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        Dim result As Boolean = False
        Try
            ' The choice between update and insert depends on whether the table holds any row at
            ' all, not on a row with this ID. A failing count check reads as no row and leads to
            ' an insert.
            If IsExisting(databaseProvider) Then
                ' esiste riga, effettua aggiornamento
                result = UpdateRow(_mTabularInput.ID, _mTabularInput.GetData(), databaseProvider)
            Else
                ' non esiste riga, effettua inserimento
                result = InsertRow(_mTabularInput.ID, _mTabularInput.GetData(), databaseProvider)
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
    ''' Salva i dati Input della Termostriscia dal Database di archiviazione
    ''' </summary>
    ''' <returns>Restituisce True/False in base al successo dell'operazione di salvataggio dati
    ''' </returns>
    Function Update(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        ' Updates without checking that the row exists.
        Return UpdateRow(_mTabularInput.ID, _mTabularInput.GetData(), databaseProvider)
    End Function

    ''' <summary>
    ''' Verifica se a database esiste già il record, in base ai classificatori
    ''' </summary>
    ''' <returns>Restituisce True/False in base ad esiste/non esiste il progetto della termostriscia</returns>
    Private Function IsExisting(ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        ' An empty result or a count of 0 gives False, and so does any error, which is logged.
        Dim result As Boolean = False
        Dim dbResult As String = ""
        Try
            ' verifica se esiste almeno un record con il classificatore
            Dim query As String = "SELECT COUNT(*) FROM " & TableName & ";"
            dbResult = databaseProvider.ExecuteScalar(query)

            If Not dbResult.Equals("") AndAlso CInt(dbResult) > 0 Then result = True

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
