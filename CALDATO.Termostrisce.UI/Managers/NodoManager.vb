' Loads one node record from the Nodi table into a Nodo instance supplied by the caller, and
' checks whether a node id exists. LoadNodo reads the row through the base LoadRow, and
' LoadNodoData copies six columns onto the shared Nodo, so callers see the data on their own
' object. NodoExists passes the check to the base RowExists.
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.Common

Namespace Managers
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class NodoManager
    Inherits TableScriptBaseProvider

    Private _table As String = "Nodi"

    ' istanza della classe che effettua il collegamento ai vari archivi
    Private _mNodo As Nodo

    ''' <summary>
    ''' The base provider is bound to the Nodi table, and loads write into the Nodo passed here.
    ''' </summary>
    Sub New(ByRef nodo As Nodo)
        MyBase.New("Nodi")
        _mNodo = nodo
    End Sub

    '''''' <summary>
    '''''' Inizializza l'istanza di nodo con tutti i dati del nodo specificato 
    '''''' </summary>
    '''''' <param name="IDNodo">ID del nodo da inizializzare
    '''''' </param>
    '''''' <returns>Restituisce true se l'operazione ha avuto successo
    '''''' </returns>
    Function LoadNodo(IDNodo As Integer, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        Dim result As Boolean = False
        Try
            Dim ndData As DataRow = LoadRow(IDNodo, databaseProvider)
            ' The result of LoadNodoData is ignored: if ndData is Nothing the Nodo is left
            ' unchanged and LoadNodo still returns True, and only an exception gives False.
            LoadNodoData(ndData)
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
    ''' Conversion errors from these column reads are not caught here and reach the catch in
    ''' LoadNodo.
    ''' </summary>
    Private Function LoadNodoData(ByRef ndData As DataRow) As Boolean
        Dim result As Boolean = False
        If (Not (ndData Is Nothing)) Then
            _mNodo.IDNodo = ndData.Item("IDNodo")
            _mNodo.DBCID = ndData.Item("DBCID")
            _mNodo.Piano = ndData.Item("Piano")
            _mNodo.NumNodo = ndData.Item("NumNodo")
            _mNodo.TipoNodo = ndData.Item("TipoNodo")
            _mNodo.IDTerminale = ndData.Item("IDTerminale")
            result = True
        End If
        Return result
    End Function

    Function NodoExists(IDNodo As Integer, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        Return MyBase.RowExists(IDNodo, databaseProvider)
    End Function
End Class
End Namespace
