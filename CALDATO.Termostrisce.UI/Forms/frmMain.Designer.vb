Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits ECTemplate.ECAppManager

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.SuspendLayout()
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ECAppDesc = "Garrerel Termostrisce"
        Me.ECAppExt = "TERMO"
        Me.ECAppMajor = 3
        Me.ECAppName = "Duck Strip 4.1"
        Me.ECFolderName = "SBTermostrisce"
        Me.ECIniName = "SBTermostrisce.ini"
        Me.ECLanguage = "it"
        Me.ECTempFolderName = "SBTermostrisce"
        Me.Name = "frmMain"
        Me.PathArchiviUT = "F:\VALVANO\Sviluppo\NewTemplate\TEST\VBTestMDI\VBTestMDI\bin\Release\ARCHIV" & _
    "I\SBTermostrisce\"
        Me.PathInstallazione = "F:\VALVANO\Sviluppo\NewTemplate\TEST\VBTestMDI\VBTestMDI\bin\Release\SBTermo" & _
    "strisce\"
        Me.SplashLayout = ECTemplate.ECAppManager.eSplashLayout.SplashLayoutDecorative
        Me.SplashMaxTime = CType(4, Short)
        Me.SplashMinTime = CType(2, Short)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
