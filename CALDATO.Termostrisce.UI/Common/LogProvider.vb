Imports log4net

Namespace Global.CALDATO.Termostrisce.Common

    ''' <summary>
    ''' The program's log, written through log4net. The appenders come from log4net.config beside
    ''' the exe, read at start-up; until then the calls write nothing. Logging never throws.
    ''' </summary>
    Public NotInheritable Class LogProvider

        Private Shared ReadOnly Log As ILog = LogManager.GetLogger(GetType(LogProvider))

        Private Sub New()
        End Sub

        Public Shared Sub LogException(ByVal source As String, ByVal ex As Exception)
            Log.Error(source, ex)
        End Sub

        Public Shared Sub LogDebug(ByVal source As String, ByVal message As String)
            Log.Debug(source & " - " & message)
        End Sub

        Public Shared Sub LogDebug(ByVal sender As Object, ByVal message As String)
            LogDebug(If(sender Is Nothing, "", sender.GetType().Name), message)
        End Sub

    End Class

End Namespace
