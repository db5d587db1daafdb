Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services

Namespace Managers
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class LineaDuckStripManager
        Inherits TableScriptBaseProvider

        ''' <summary>
        ''' The line object that Load fills through LoadData and whose IDLinea and GetData feed
        ''' Save, Update and Delete. It is set only by the constructor, so every call works on that
        ''' one line.
        ''' </summary>
        Private mLineaDS As LineaDuckStrip

        Public Sub New(ByVal lineaDS As LineaDuckStrip)
            ' Hands the base class the LunghezzaStriscie name, and the next line sets mRowID to
            ' IDLinea before any base row method is called.
            MyBase.New("LunghezzaStriscie")
            MyBase.mRowID = "IDLinea"
            Me.mLineaDS = lineaDS
        End Sub

        ''' <summary>
        ''' obj must not be Nothing, because GetType is called outside the Try.
        ''' </summary>
        Public Function Load(ByVal IDLinea As Integer, ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim success As Boolean = False
            ' Is compares the exact runtime type, so a subclass of LineeDuckStripManager fails
            ' this gate. A failed gate prints a message, runs no query and returns False.
            If obj.GetType Is GetType(LineeDuckStripManager) Then
                Try
                    Dim rsLine As DataRow = Me.LoadRow(IDLinea, databaseProvider)
                    ' False when no row has this IDLinea.
                    If Not rsLine Is Nothing Then success = mLineaDS.LoadData(rsLine)
                Catch ex As Exception
                    ' An exception is only written to the console and success stays False, so the
                    ' caller sees the same result as for a missing row.
                    Console.WriteLine("ERROR- DuckStripManager.load: " + ex.Message + vbCrLf + vbCrLf)
                End Try
            Else
                Console.WriteLine("ERROR- DuckStripManager.load: Non e' possibile leggere da db una singola linea di termostrisce al di fuori del LineeDuckStripManager" + vbCrLf + vbCrLf)
            End If
            Return success
        End Function

        Public Function Save(ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim success As Boolean = False
            ' Save, Update and Delete repeat the gate used by Load. A caller of any other type
            ' gets False and the database is not touched.
            If obj.GetType Is GetType(LineeDuckStripManager) Then
                ' The key comes from mLineaDS.IDLinea, not from a parameter.
                success = MyBase.InsertRow(mLineaDS.IDLinea, mLineaDS.GetData, databaseProvider)
            Else
                Console.WriteLine("ERROR- DuckStripManager.save: Non e' possibile salvare in db una singola linea di termostrisce al di fuori del AllTermostrisceManager" + vbCrLf + vbCrLf)
            End If
            Return success
        End Function

        Public Function Update(ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim success As Boolean = False
            If obj.GetType Is GetType(LineeDuckStripManager) Then
                ' Uses the same key and GetData values as Save, but calls UpdateRow instead of
                ' InsertRow.
                success = MyBase.UpdateRow(mLineaDS.IDLinea, mLineaDS.GetData, databaseProvider)
            Else
                Console.WriteLine("ERROR- DuckStripManager.update: Non e' possibile aggiornare in db una singola linea di termostrisce al di fuori del AllTermostrisceManager" + vbCrLf + vbCrLf)
            End If
            Return success
        End Function

        Public Function Delete(ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim success As Boolean = False
            If obj.GetType Is GetType(LineeDuckStripManager) Then
                ' Only the key is passed, so the other values held in mLineaDS play no part in the
                ' delete.
                success = MyBase.DeleteRow(mLineaDS.IDLinea, databaseProvider)
            Else
                Console.WriteLine("ERROR- DuckStripManager.delete: Non e' possibile eliminare dal db una singola linea di termostrisce al di fuori del AllTermostrisceManager" + vbCrLf + vbCrLf)
            End If
            Return success
        End Function

        ''' <summary>
        ''' Unlike the other members, this needs no caller object.
        ''' </summary>
        Public Function IsExisting(ByVal IDLinea As Integer, ByRef databaseProvider As SqlDatabaseProvider) As Boolean
            ' The ID comes from the parameter rather than from mLineaDS, so a line other than the
            ' bound one can be checked.
            Return MyBase.RowExists(IDLinea, databaseProvider)
        End Function

    End Class
End Namespace
