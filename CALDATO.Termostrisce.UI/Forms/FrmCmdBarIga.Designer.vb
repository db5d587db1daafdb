Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCmdBarIga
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
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCmdBarIga))
        Me.cmdBar = New AxObriMex.AxEcCmdBar
        Me.pnlContainer = New System.Windows.Forms.Panel
        Me.cmsCollegamenti = New System.Windows.Forms.ContextMenuStrip(components)
        Me.CollegamentoAutomaticoBAbbinatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAutoDSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAutoBSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAutoBAbb = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnManuDSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.mnManuBSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.mnManuBAbb = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsMandata = New System.Windows.Forms.ContextMenuStrip(components)
        Me.mnMandataAuto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMandataManu = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsRitorno = New System.Windows.Forms.ContextMenuStrip(components)
        Me.mnRitornoAuto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRitornoManu = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.cmdBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContainer.SuspendLayout()
        Me.cmsCollegamenti.SuspendLayout()
        Me.cmsMandata.SuspendLayout()
        Me.cmsRitorno.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBar
        '
        resources.ApplyResources(Me.cmdBar, "cmdBar")
        Me.cmdBar.Name = "cmdBar"
        Me.cmdBar.OcxState = CType(resources.GetObject("cmdBar.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'pnlContainer
        '
        resources.ApplyResources(Me.pnlContainer, "pnlContainer")
        Me.pnlContainer.Controls.Add(Me.cmdBar)
        Me.pnlContainer.Name = "pnlContainer"
        '
        'cmsCollegamenti
        '
        resources.ApplyResources(Me.cmsCollegamenti, "cmsCollegamenti")
        Me.cmsCollegamenti.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CollegamentoAutomaticoBAbbinatiToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.cmsCollegamenti.Name = "cmsCollegamenti"
        '
        'CollegamentoAutomaticoBAbbinatiToolStripMenuItem
        '
        resources.ApplyResources(Me.CollegamentoAutomaticoBAbbinatiToolStripMenuItem, "CollegamentoAutomaticoBAbbinatiToolStripMenuItem")
        Me.CollegamentoAutomaticoBAbbinatiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnAutoDSerie, Me.mnAutoBSerie, Me.mnAutoBAbb})
        Me.CollegamentoAutomaticoBAbbinatiToolStripMenuItem.Name = "CollegamentoAutomaticoBAbbinatiToolStripMenuItem"
        '
        'mnAutoDSerie
        '
        resources.ApplyResources(Me.mnAutoDSerie, "mnAutoDSerie")
        Me.mnAutoDSerie.Name = "mnAutoDSerie"
        '
        'mnAutoBSerie
        '
        resources.ApplyResources(Me.mnAutoBSerie, "mnAutoBSerie")
        Me.mnAutoBSerie.Name = "mnAutoBSerie"
        '
        'mnAutoBAbb
        '
        resources.ApplyResources(Me.mnAutoBAbb, "mnAutoBAbb")
        Me.mnAutoBAbb.Name = "mnAutoBAbb"
        '
        'ToolStripMenuItem1
        '
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem2
        '
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnManuDSerie, Me.mnManuBSerie, Me.mnManuBAbb})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'mnManuDSerie
        '
        resources.ApplyResources(Me.mnManuDSerie, "mnManuDSerie")
        Me.mnManuDSerie.Name = "mnManuDSerie"
        '
        'mnManuBSerie
        '
        resources.ApplyResources(Me.mnManuBSerie, "mnManuBSerie")
        Me.mnManuBSerie.Name = "mnManuBSerie"
        '
        'mnManuBAbb
        '
        resources.ApplyResources(Me.mnManuBAbb, "mnManuBAbb")
        Me.mnManuBAbb.Name = "mnManuBAbb"
        '
        'cmsMandata
        '
        resources.ApplyResources(Me.cmsMandata, "cmsMandata")
        Me.cmsMandata.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnMandataAuto, Me.mnMandataManu})
        Me.cmsMandata.Name = "cmsMandata"
        '
        'mnMandataAuto
        '
        resources.ApplyResources(Me.mnMandataAuto, "mnMandataAuto")
        Me.mnMandataAuto.Name = "mnMandataAuto"
        '
        'mnMandataManu
        '
        resources.ApplyResources(Me.mnMandataManu, "mnMandataManu")
        Me.mnMandataManu.Name = "mnMandataManu"
        '
        'cmsRitorno
        '
        resources.ApplyResources(Me.cmsRitorno, "cmsRitorno")
        Me.cmsRitorno.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnRitornoAuto, Me.mnRitornoManu})
        Me.cmsRitorno.Name = "cmsRitorno"
        '
        'mnRitornoAuto
        '
        resources.ApplyResources(Me.mnRitornoAuto, "mnRitornoAuto")
        Me.mnRitornoAuto.Name = "mnRitornoAuto"
        '
        'mnRitornoManu
        '
        resources.ApplyResources(Me.mnRitornoManu, "mnRitornoManu")
        Me.mnRitornoManu.Name = "mnRitornoManu"
        '
        'FrmCmdBarIga
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CloseButton = False
        Me.Controls.Add(Me.pnlContainer)
        Me.DockAreas = CType(((ECDocking.DockAreas.DockLeft Or ECDocking.DockAreas.DockRight) _
                    Or ECDocking.DockAreas.Float), ECDocking.DockAreas)
        Me.Name = "FrmCmdBarIga"
        CType(Me.cmdBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContainer.ResumeLayout(False)
        Me.cmsCollegamenti.ResumeLayout(False)
        Me.cmsMandata.ResumeLayout(False)
        Me.cmsRitorno.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdBar As AxObriMex.AxEcCmdBar
    Friend WithEvents pnlContainer As System.Windows.Forms.Panel
    Friend WithEvents cmsCollegamenti As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CollegamentoAutomaticoBAbbinatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAutoDSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAutoBSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAutoBAbb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnManuDSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnManuBSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnManuBAbb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsMandata As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnMandataAuto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnMandataManu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsRitorno As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnRitornoAuto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRitornoManu As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
