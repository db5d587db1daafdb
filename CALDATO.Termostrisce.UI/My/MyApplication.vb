Imports log4net.Config
Imports System.IO

Namespace My
 Partial Class MyApplication
    ''' <summary>
    ''' Runs in the instance already open when the application is launched again. Only the first
    ''' argument of the new launch is passed on, and any others are dropped.
    ''' </summary>
    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

        'NB: MainForm === Application.OpenForms.Item(0) === Forms.frmMain
        Dim CmdLine As String = ""
        ' With no arguments, NextInstance receives an empty string.
        If e.CommandLine.Count > 0 Then
            CmdLine = e.CommandLine.Item(0)
        End If
        ' The cast expects the main form to be frmMain. A main form of any other type makes it
        ' throw.
        CType(MainForm, Global.CALDATO.Termostrisce.UI.Forms.frmMain).NextInstance(CmdLine)

    End Sub

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        ' Log4net reads log4net.config from the application's own folder, whatever the current
        ' directory is.
        XmlConfigurator.Configure(New FileInfo(Path.Combine(My.Application.Info.DirectoryPath, "log4net.config")))
    End Sub
 End Class
End Namespace
