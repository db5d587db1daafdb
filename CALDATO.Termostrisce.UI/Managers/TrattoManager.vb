' TrattoManager holds one Tratto and writes it to the "Tratti" table through the inherited table
' provider. SetPassato builds an UPDATE statement from the flag and the tratto's IDTratto and runs
' it. It returns False on any exception and logs the query in every case. UpdateDatiCalcolo writes
' all of the tratto's getData values through UpdateRow, but only when the caller passes a
' TrattoManager as obj.
Option Strict Off
Option Explicit On
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Services.CommonHelpers
Imports CALDATO.Termostrisce.Common

Namespace Managers
Public Class TrattoManager
    Inherits TableScriptBaseProvider

    Private table As String = "Tratti"
    Private mTratto As Tratto

    Public Sub New(ByRef tratto As Tratto)
        MyBase.New("Tratti")
        ' The key column is IDTratto, the same column that SetPassato's WHERE clause filters on.
        mRowID = "IDTratto"
        mTratto = tratto
    End Sub

    Public Function SetPassato(bPassato As Boolean,
                               databaseProvider As SqlDatabaseProvider) As Boolean
        Dim Query As String
        Dim bRet As Boolean = False
        ' For example, bPassato True and IDTratto 7 give "UPDATE Tratti SET Passato = 1 WHERE
        ' (IDTratto = 7)".
        Query = ("UPDATE Tratti SET Passato = " & CStr(IIf(bPassato = True, "1", "0")) & " WHERE (IDTratto = " & CStr(mTratto.IDTratto) & ")")
        Try

            databaseProvider.ExecuteNonQuery(Query)

            bRet = True

        Catch ex As Exception
            LogProvider.LogException($"{[GetType]().Name}.{System.Reflection.MethodBase.GetCurrentMethod()}", ex)
            bRet = False
        Finally
            ' This runs in Finally, so the query is logged after both a success and a failure.
            LogProvider.LogDebug($"{[GetType]().Name}.{System.Reflection.MethodBase.GetCurrentMethod()}", $"Query: {Query}")
        End Try
        Return bRet
    End Function

    Public Function UpdateDatiCalcolo(ByVal databaseProvider As SqlDatabaseProvider,
                                      ByRef obj As Object) As Boolean
        Dim bRet As Boolean = False

        ' This compares the exact runtime type, so a subclass of TrattoManager fails the check. On
        ' failure only a console message is written and False is returned.
        If obj.[GetType]() Is GetType(TrattoManager) Then

            bRet = UpdateRow(mTratto.IDTratto, mTratto.getData(), databaseProvider)

        Else

            Console.WriteLine("ERROR- TrattoManager.update: Non e' possibile aggiornare in db un tratto al di fuori del TrattoManager" & vbCrLf & vbCrLf)

        End If

        Return bRet
    End Function

End Class
End Namespace
