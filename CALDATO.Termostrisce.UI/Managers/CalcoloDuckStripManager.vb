Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.Common

Namespace Managers
''' <summary>
''' Stores one duck strip calculation in DatiTermostrisce, keyed by IDCalc. Each operation acts only
''' when obj is exactly a CalcoliDuckStripManager, since a derived type fails the Is test. Otherwise
''' it writes to the console and returns False.
''' </summary>
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class CalcoloDuckStripManager
    Inherits TableScriptBaseProvider

    Private mCalcoloDS As CalcoloDuckStrip

    Sub New(calcoloDS As CalcoloDuckStrip)
        MyBase.New("DatiTermostrisce")
        MyBase.mRowID = "IDCalc"
        mCalcoloDS = calcoloDS
    End Sub

    ''' <summary>
    ''' Carica i dati della lista di termostrisce dal Database di archiviazione
    ''' </summary>
    ''' <returns>Restituisce True/False in base al successo dell'operazione di caricamento dati
    ''' </returns>
    Function LoadCalcoloDS(IDCalc As Integer, ByVal databaseProvider As SqlDatabaseProvider, ByVal obj As Object) As Boolean
        Dim result As Boolean = False
        ' obj must not be Nothing, because GetType is called outside the Try. Returns False when
        ' LoadRow gives Nothing.
        If (obj.GetType() Is GetType(CalcoliDuckStripManager)) Then
            Try
                Dim row As DataRow = LoadRow(IDCalc, databaseProvider)

                If row IsNot Nothing Then
                    ' lettura dati da database
                    result = mCalcoloDS.LoadData(row)
                End If

            Catch ex As Exception
                LogProvider.LogException(
                    String.Format("{0}.{1}",
                                  Me.GetType().Name,
                                  System.Reflection.MethodBase.GetCurrentMethod()), ex)
            End Try
        Else
            Console.WriteLine("ERROR- CalcoloDuckStripManager.load: Non e' possibile leggere da db una singola termostriscia al di fuori" &
                              " del AllTermostrisceManager" & vbCrLf & vbCrLf)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Salva i dati della termostriscia nel Database di archiviazione
    ''' </summary>
    ''' <returns>Restituisce True/False in base al successo dell'operazione di salvataggio dati
    ''' </returns>
    Function SaveCalcoloDS(ByVal databaseProvider As SqlDatabaseProvider, ByVal obj As Object) As Boolean
        Dim result As Boolean = False
        If (obj.GetType() Is GetType(CalcoliDuckStripManager)) Then
            ' Always inserts with the current IDCalc. Rows that already exist go through
            ' UpdateCalcoloDS.
            result = InsertRow(mCalcoloDS.IDCalc, mCalcoloDS.GetData(), databaseProvider)
        Else
            Console.WriteLine("ERROR- CalcoloDuckStripManager.save: Non e' possibile salvare in db una singola termostriscia al di fuori" &
                              " del AllTermostrisceManager" & vbCrLf & vbCrLf)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Aggiorna i dati della termostriscia nel Database di archiviazione
    ''' </summary>
    ''' <returns>Restituisce True/False in base al successo dell'operazione di salvataggio dati
    ''' </returns>
    Function UpdateCalcoloDS(ByVal databaseProvider As SqlDatabaseProvider, ByVal obj As Object) As Boolean
        Dim result As Boolean = False
        If (obj.GetType() Is GetType(CalcoliDuckStripManager)) Then
            result = UpdateRow(mCalcoloDS.IDCalc, mCalcoloDS.GetData(), databaseProvider)
        Else
            Console.WriteLine("ERROR- CalcoloDuckStripManager.save: Non e' possibile aggiornare in db una singola termostriscia al di fuori" &
                              " del AllTermostrisceManager" & vbCrLf & vbCrLf)
        End If
        Return result
    End Function


    ''' <summary>
    ''' Cancella a database del calcolo duckstrip
    ''' </summary>

    Function DeleteCalcoloDS(ByVal databaseProvider As SqlDatabaseProvider, ByVal obj As Object) As Boolean
        ' The strip lines are loaded and deleted before the parent row, and a failure there keeps
        ' the row. With IDCalc 0 or less the lines are not touched, but DeleteRow is still called.
        Dim res As Boolean = True

        If (obj.GetType() Is GetType(CalcoliDuckStripManager)) Then
            If (mCalcoloDS.IDCalc > 0) Then
                res = mCalcoloDS.LoadLineeDuckStrip(databaseProvider)
                If (res) AndAlso (Not IsNothing(mCalcoloDS.LineeDuckStrip)) AndAlso (mCalcoloDS.LineeDuckStrip.Count > 0) Then
                    res = mCalcoloDS.DeleteLineeDuckStrip(databaseProvider)
                End If
            End If

            If (res) Then
                res = DeleteRow(mCalcoloDS.IDCalc, databaseProvider)
            End If

        Else
            res = False
            Console.WriteLine("ERROR- CalcoloDuckStripManager.delete: Non e' possibile eliminare dal db una singola termostriscia al di fuori" &
                              " del AllTermostrisceManager" & vbCrLf & vbCrLf)
        End If

        Return res
    End Function

    ''' <summary>
    ''' Verifica se a database esiste già il record, in base ai classificatori
    ''' </summary>
    ''' <returns>Restituisce True/False in base ad esiste/non esiste il progetto della termostriscia</returns>
    Public Function IsExisting(IDCalc As Integer, ByVal databaseProvider As SqlDatabaseProvider) As Boolean
        Return RowExists(IDCalc, databaseProvider)
    End Function
End Class
End Namespace
