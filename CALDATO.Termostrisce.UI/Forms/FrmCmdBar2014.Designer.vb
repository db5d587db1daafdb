Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCmdBar2014
    Inherits ECTemplate.ECMDIChild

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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCmdBar2014))
        Me.cmdUpDown = New System.Windows.Forms.ToolStripButton()
        Me.cmdSize = New System.Windows.Forms.ToolStripButton()
        Me.cmdStep1 = New System.Windows.Forms.ToolStripButton()
        Me.cmdInputGrafico = New System.Windows.Forms.ToolStripButton()
        Me.cmdCalcoliTubi = New System.Windows.Forms.ToolStripButton()
        Me.pnlCommands = New System.Windows.Forms.ToolStrip()
        Me.cmdConfigTabellare = New System.Windows.Forms.ToolStripButton()
        Me.cmdRiepilogo = New System.Windows.Forms.ToolStripButton()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdUpDown
        '
        resources.ApplyResources(Me.cmdUpDown, "cmdUpDown")
        Me.cmdUpDown.BackColor = System.Drawing.Color.White
        Me.cmdUpDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdUpDown.Name = "cmdUpDown"
        '
        'cmdSize
        '
        resources.ApplyResources(Me.cmdSize, "cmdSize")
        Me.cmdSize.AutoToolTip = False
        Me.cmdSize.BackColor = System.Drawing.Color.White
        Me.cmdSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSize.Name = "cmdSize"
        '
        'cmdStep1
        '
        resources.ApplyResources(Me.cmdStep1, "cmdStep1")
        Me.cmdStep1.BackColor = System.Drawing.Color.White
        Me.cmdStep1.Name = "cmdStep1"
        Me.cmdStep1.Tag = "1"
        '
        'cmdInputGrafico
        '
        resources.ApplyResources(Me.cmdInputGrafico, "cmdInputGrafico")
        Me.cmdInputGrafico.BackColor = System.Drawing.Color.White
        Me.cmdInputGrafico.Name = "cmdInputGrafico"
        Me.cmdInputGrafico.Tag = "300"
        '
        'cmdCalcoliTubi
        '
        resources.ApplyResources(Me.cmdCalcoliTubi, "cmdCalcoliTubi")
        Me.cmdCalcoliTubi.BackColor = System.Drawing.Color.White
        Me.cmdCalcoliTubi.Name = "cmdCalcoliTubi"
        Me.cmdCalcoliTubi.Tag = "5"
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BackColor = System.Drawing.Color.White
        Me.pnlCommands.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.pnlCommands.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.pnlCommands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdUpDown, Me.cmdSize, Me.cmdStep1, Me.cmdInputGrafico, Me.cmdConfigTabellare, Me.cmdCalcoliTubi, Me.cmdRiepilogo})
        Me.pnlCommands.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdConfigTabellare
        '
        resources.ApplyResources(Me.cmdConfigTabellare, "cmdConfigTabellare")
        Me.cmdConfigTabellare.Image = My.Resources.Resources.dati_studio
        Me.cmdConfigTabellare.Name = "cmdConfigTabellare"
        Me.cmdConfigTabellare.Tag = "400"
        '
        'cmdRiepilogo
        '
        resources.ApplyResources(Me.cmdRiepilogo, "cmdRiepilogo")
        Me.cmdRiepilogo.Image = My.Resources.Resources.altri_dati
        Me.cmdRiepilogo.Name = "cmdRiepilogo"
        Me.cmdRiepilogo.Tag = "8"
        '
        'FrmCmdBar2014
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoHidePortion = 200.0R
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CloseButton = False
        Me.Controls.Add(Me.pnlCommands)
        Me.DockAreas = CType(((ECDocking.DockAreas.DockRight Or ECDocking.DockAreas.DockLeft) _
            Or ECDocking.DockAreas.Float), ECDocking.DockAreas)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCmdBar2014"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdUpDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSize As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdStep1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdInputGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCalcoliTubi As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlCommands As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdConfigTabellare As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRiepilogo As System.Windows.Forms.ToolStripButton
End Class
End Namespace
