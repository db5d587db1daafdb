Imports System.Data.SQLite

''' <summary>A database made from one of the shipped SQL texts (the project database unless named), in a folder of its own.</summary>
Public Class ProjectDb
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "termo_test_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly File As String

    Public Sub New(Optional name As String = "DbSbTermostrisce")
        Directory.CreateDirectory(Folder)
        File = Path.Combine(Folder, name & ".sqlite")
        Execute(IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", name & ".sql")))
    End Sub

    ''' <summary>Runs the SQL with its values bound to @p0, @p1, ...</summary>
    Public Sub Execute(sql As String, ParamArray values() As Object)
        Using cnn As New SQLiteConnection("Data Source=" & File & ";Version=3")
            cnn.Open()
            Using cmd As New SQLiteCommand(sql, cnn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SQLiteConnection.ClearAllPools()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(Folder, True)
    End Sub
End Class
