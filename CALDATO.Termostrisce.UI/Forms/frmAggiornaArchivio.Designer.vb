Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAggiornaArchivio
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAggiornaArchivio))
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.mnAggiorna = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaDaFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaAccessoriDaFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlCommands.SuspendLayout()
        Me.mnAggiorna.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.Caption = ""
        Me.pnlCommands.Controls.Add(Me.btnAnnulla)
        Me.pnlCommands.ExternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.pnlCommands.InternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnlCommands.LowerBottomColor = System.Drawing.Color.Empty
        Me.pnlCommands.LowerTopColor = System.Drawing.Color.Empty
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Opacity = 255
        Me.pnlCommands.ShowEllipsed = True
        Me.pnlCommands.Speed = 8
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'mnAggiorna
        '
        Me.mnAggiorna.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.mnAggiorna.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        resources.ApplyResources(Me.mnAggiorna, "mnAggiorna")
        Me.mnAggiorna.Name = "mnAggiorna"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiornaDaFileToolStripMenuItem, Me.AggiornaAccessoriDaFileToolStripMenuItem, Me.AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'AggiornaDaFileToolStripMenuItem
        '
        Me.AggiornaDaFileToolStripMenuItem.Name = "AggiornaDaFileToolStripMenuItem"
        resources.ApplyResources(Me.AggiornaDaFileToolStripMenuItem, "AggiornaDaFileToolStripMenuItem")
        '
        'AggiornaAccessoriDaFileToolStripMenuItem
        '
        Me.AggiornaAccessoriDaFileToolStripMenuItem.Name = "AggiornaAccessoriDaFileToolStripMenuItem"
        resources.ApplyResources(Me.AggiornaAccessoriDaFileToolStripMenuItem, "AggiornaAccessoriDaFileToolStripMenuItem")
        '
        'AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem
        '
        Me.AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem.Name = "AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem"
        resources.ApplyResources(Me.AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem, "AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Name = "Label1"
        '
        'frmAggiornaArchivio
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.mnAggiorna)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.mnAggiorna
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAggiornaArchivio"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.mnAggiorna.ResumeLayout(False)
        Me.mnAggiorna.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnAnnulla As Button
    Friend WithEvents mnAggiorna As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AggiornaDaFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AggiornaAccessoriDaFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
End Class
End Namespace
