' ZonaManager binds one Zona to the "DatiZone" table, keyed by column ID, and loads, inserts,
' updates and deletes it through the inherited row helpers. Each of those four operations runs
' only when the obj passed in is exactly a ZoneManager. Otherwise it writes a console message and
' returns False. LoadZona fills the zona from the row it reads; the other three use the zona's own
' ID. IsExisting takes any id and skips the caller check.
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Modules.mdlDBUtil
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Services.CommonHelpers
Imports CALDATO.Termostrisce.Common

Namespace Managers
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class ZonaManager
    Inherits TableScriptBaseProvider

    ''' <summary>
    ''' This is the Zona that every call either fills (LoadZona) or reads its ID and data from
    ''' (SaveZona, UpdateZona, DeleteZona).
    ''' </summary>
    Private mZona As Classes.Zona

    Public Sub New(ByRef zona As Classes.Zona)
        MyBase.New("DatiZone")
        mRowID = "ID"
        mZona = zona
    End Sub

    ''' <summary>
    ''' Carica una sola zona con l'indice specificato
    ''' </summary>
    ''' <param name="IDZona">Indice specificato</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LoadZona(ByVal IDZona As Integer,
                             ByRef databaseProvider As SqlDatabaseProvider,
                             ByRef obj As Object) As Boolean

        Dim bRet As Boolean = False
        Dim dr As DataRow

        ' This is an exact type match: only a ZoneManager instance passes, not a subclass.
        If obj.[GetType]() Is GetType(ZoneManager) Then

            Try

                ' If no row is returned, bRet stays False and the zona is left unchanged.
                ' Otherwise the result is whatever LoadData reports. An exception from LoadRow or
                ' LoadData is logged and yields False.
                dr = LoadRow(IDZona, databaseProvider)
                If (dr IsNot Nothing) Then
                    bRet = mZona.LoadData(dr)
                End If

            Catch ex As Exception
                LogProvider.LogException($"{[GetType]().Name}.{System.Reflection.MethodBase.GetCurrentMethod()}", ex)
            End Try
        Else

            Console.WriteLine("ERROR- ZonaManager.LoadZona: Non e' possibile leggere da db una singola zona al di fuori del AllZoneManager" & vbCrLf & vbCrLf)

        End If

        Return bRet
    End Function
    ''' <summary>
    ''' Metodo per salvare record come primo inserimento
    ''' </summary>
    ''' <returns>True se salvataggio OK</returns>
    ''' <remarks></remarks>
    Public Function SaveZona(ByRef databaseProvider As SqlDatabaseProvider,
                             ByRef obj As Object) As Boolean

        Dim bRet As Boolean = False

        If obj.[GetType]() Is GetType(ZoneManager) Then

            ' InsertRow is for the first save of a record; an existing record goes through
            ' UpdateZona. Unlike LoadZona, no exception is caught in this method.
            bRet = InsertRow(mZona.ID, mZona.GetData(), databaseProvider)

        Else

            Console.WriteLine("ERROR- ZonaManager.save: Non e' possibile salvare in db una singola zona al di fuori del AllZoneManager" & vbCrLf & vbCrLf)

        End If

        Return bRet
    End Function

    Public Function UpdateZona(ByRef databaseProvider As SqlDatabaseProvider,
                               ByRef obj As Object) As Boolean

        Dim bRet As Boolean = False

        If obj.[GetType]() Is GetType(ZoneManager) Then

            bRet = UpdateRow(mZona.ID, mZona.GetData(), databaseProvider)

        Else

            Console.WriteLine("ERROR- ZonaManager.save: Non e' possibile aggiornare in db una singola zona al di fuori del AllZoneManager" & vbCrLf & vbCrLf)

        End If

        Return bRet
    End Function

    Public Function DeleteZona(ByRef databaseProvider As SqlDatabaseProvider,
                               ByRef obj As Object) As Boolean

        Dim bRet As Boolean = False

        If obj.[GetType]() Is GetType(ZoneManager) Then

            ' The row is chosen by mZona.ID, so the zona must already carry the ID under which it
            ' was saved.
            bRet = DeleteRow(mZona.ID, databaseProvider)

        Else

            Console.WriteLine("ERROR- ZonaManager.delete: Non e' possibile eliminare dal db una singola zona al di fuori del AllZoneManager" & vbCrLf & vbCrLf)

        End If

        Return bRet
    End Function

    Public Function IsExisting(ByVal IDZona As Integer,
                               ByRef databaseProvider As SqlDatabaseProvider) As Boolean
        ' Unlike the other methods, this one has no caller check and works with any id, not just
        ' the bound zona's.
        Return RowExists(IDZona, databaseProvider)

    End Function
End Class
End Namespace
