Imports System.Data.Common
Imports System.Data.SQLite
Imports CALDATO.Termostrisce.Models

Namespace Global.CALDATO.Termostrisce.Services

    ''' <summary>The project (work) database as the report reads it: the entity context and plain queries.</summary>
    Public Class TermostrisceDataProvider

        Public ReadOnly Property db As TermostrisceContext

        Public Sub New(targetFile As String)
            db = New TermostrisceContext(targetFile)
        End Sub

        ''' <summary>Runs a query on the project database; values go to the parameters @p0, @p1, ...</summary>
        Public Function Query(sql As String, ParamArray values() As Object) As DataTable
            Return CatalogoDataProvider.Fill(db.Database.Connection, sql, values)
        End Function

    End Class

    ''' <summary>The product catalogue (archive) database as the report reads it.</summary>
    Public Class CatalogoDataProvider

        Private ReadOnly _connectionString As String

        Public Sub New(targetFile As String)
            _connectionString = "Data Source=" & targetFile & ";Version=3;FailIfMissing=True"
        End Sub

        ''' <summary>Runs a query on the catalogue; values go to the parameters @p0, @p1, ...</summary>
        Public Function Query(sql As String, ParamArray values() As Object) As DataTable
            Using cnn As New SQLiteConnection(_connectionString)
                Return Fill(cnn, sql, values)
            End Using
        End Function

        Friend Shared Function Fill(cnn As DbConnection, sql As String, values() As Object) As DataTable
            Dim wasClosed = cnn.State <> ConnectionState.Open
            If wasClosed Then cnn.Open()
            Try
                Using cmd = cnn.CreateCommand()
                    cmd.CommandText = sql
                    For i = 0 To values.Length - 1
                        Dim p = cmd.CreateParameter()
                        p.ParameterName = "@p" & i
                        p.Value = values(i)
                        cmd.Parameters.Add(p)
                    Next
                    Dim table As New DataTable()
                    Using reader = cmd.ExecuteReader()
                        table.Load(reader)
                    End Using
                    Return table
                End Using
            Finally
                If wasClosed Then cnn.Close()
            End Try
        End Function

    End Class

End Namespace
