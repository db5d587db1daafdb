Imports System.Data.SQLite

''' <summary>A project database made from the shipped SQL text, in a folder of its own.</summary>
Public Class ProjectDb
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "termo_test_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly File As String

    Public Sub New()
        Directory.CreateDirectory(Folder)
        File = Path.Combine(Folder, "DbSbTermostrisce.sqlite")
        Execute(IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", "DbSbTermostrisce.sql")))
    End Sub

    Public Sub Execute(sql As String)
        Using cnn As New SQLiteConnection("Data Source=" & File & ";Version=3")
            cnn.Open()
            Using cmd As New SQLiteCommand(sql, cnn)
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
