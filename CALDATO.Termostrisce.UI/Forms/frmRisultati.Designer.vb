Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRisultati
    Inherits ECTemplate.ECMDIChild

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRisultati))
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.IGAView = New AxObriMex.AxEcIGA()
        Me.EcDockRete = New ECTemplate.ECDockPanel()
        Me.PanelContainer = New System.Windows.Forms.Panel()
        Me.LoadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.mnContextViste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnVistaSO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnVistaSE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnVistaNE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnVistaNO = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerCancelSelection = New System.Windows.Forms.Timer(Me.components)
        Me.mnuZoom = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuZoomIN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZoomOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZoomAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZoomWin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZoomUndo = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.IGAView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelContainer.SuspendLayout()
        Me.mnContextViste.SuspendLayout()
        Me.mnuZoom.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        resources.ApplyResources(Me.SplitContainer, "SplitContainer")
        Me.SplitContainer.Name = "SplitContainer"
        '
        'SplitContainer.Panel1
        '
        resources.ApplyResources(Me.SplitContainer.Panel1, "SplitContainer.Panel1")
        Me.SplitContainer.Panel1.Controls.Add(Me.IGAView)
        '
        'SplitContainer.Panel2
        '
        resources.ApplyResources(Me.SplitContainer.Panel2, "SplitContainer.Panel2")
        Me.SplitContainer.Panel2.Controls.Add(Me.EcDockRete)
        '
        'IGAView
        '
        resources.ApplyResources(Me.IGAView, "IGAView")
        Me.IGAView.Name = "IGAView"
        Me.IGAView.OcxState = CType(resources.GetObject("IGAView.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'EcDockRete
        '
        resources.ApplyResources(Me.EcDockRete, "EcDockRete")
        Me.EcDockRete.ActiveAutoHideContent = Nothing
        Me.EcDockRete.AllowEndUserDocking = False
        Me.EcDockRete.AllowEndUserNestedDocking = False
        Me.EcDockRete.DefaultFloatWindowSize = New System.Drawing.Size(300, 300)
        Me.EcDockRete.DocumentLogo = Nothing
        Me.EcDockRete.DocumentStyle = ECDocking.DocumentStyle.DockingWindow
        Me.EcDockRete.FormLayout = ECTemplate.ECMDIParent.eFormLayout.None
        Me.EcDockRete.Name = "EcDockRete"
        Me.EcDockRete.SplitterBackColor = System.Drawing.SystemColors.Control
        Me.EcDockRete.TabBackgroundColor = System.Drawing.SystemColors.Control
        Me.EcDockRete.TabBackgroundOpacity = CType(255, Short)
        Me.EcDockRete.TabStripBackColor = System.Drawing.SystemColors.ControlLight
        Me.EcDockRete.TabStripTextColor = System.Drawing.SystemColors.ControlDarkDark
        '
        'PanelContainer
        '
        resources.ApplyResources(Me.PanelContainer, "PanelContainer")
        Me.PanelContainer.Controls.Add(Me.SplitContainer)
        Me.PanelContainer.Name = "PanelContainer"
        '
        'LoadTimer
        '
        '
        'mnContextViste
        '
        resources.ApplyResources(Me.mnContextViste, "mnContextViste")
        Me.mnContextViste.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.mnContextViste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnVistaSO, Me.mnVistaSE, Me.mnVistaNE, Me.mnVistaNO})
        Me.mnContextViste.Name = "mnContextViste"
        Me.mnContextViste.ShowCheckMargin = True
        '
        'mnVistaSO
        '
        resources.ApplyResources(Me.mnVistaSO, "mnVistaSO")
        Me.mnVistaSO.Image = My.Resources.VistaSO
        Me.mnVistaSO.Name = "mnVistaSO"
        '
        'mnVistaSE
        '
        resources.ApplyResources(Me.mnVistaSE, "mnVistaSE")
        Me.mnVistaSE.Image = My.Resources.VistaSE
        Me.mnVistaSE.Name = "mnVistaSE"
        '
        'mnVistaNE
        '
        resources.ApplyResources(Me.mnVistaNE, "mnVistaNE")
        Me.mnVistaNE.Image = My.Resources.VistaNE
        Me.mnVistaNE.Name = "mnVistaNE"
        '
        'mnVistaNO
        '
        resources.ApplyResources(Me.mnVistaNO, "mnVistaNO")
        Me.mnVistaNO.Image = My.Resources.VistaNO
        Me.mnVistaNO.Name = "mnVistaNO"
        '
        'TimerCancelSelection
        '
        Me.TimerCancelSelection.Interval = 10
        '
        'mnuZoom
        '
        resources.ApplyResources(Me.mnuZoom, "mnuZoom")
        Me.mnuZoom.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.mnuZoom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZoomIN, Me.mnuZoomOut, Me.mnuZoomAll, Me.mnuZoomWin, Me.mnuZoomUndo})
        Me.mnuZoom.Name = "mnuZoom"
        Me.mnuZoom.ShowCheckMargin = True
        '
        'mnuZoomIN
        '
        resources.ApplyResources(Me.mnuZoomIN, "mnuZoomIN")
        Me.mnuZoomIN.Image = My.Resources.ZoomIn
        Me.mnuZoomIN.Name = "mnuZoomIN"
        '
        'mnuZoomOut
        '
        resources.ApplyResources(Me.mnuZoomOut, "mnuZoomOut")
        Me.mnuZoomOut.Image = My.Resources.ZoomOut
        Me.mnuZoomOut.Name = "mnuZoomOut"
        '
        'mnuZoomAll
        '
        resources.ApplyResources(Me.mnuZoomAll, "mnuZoomAll")
        Me.mnuZoomAll.Image = My.Resources.ZoomAll
        Me.mnuZoomAll.Name = "mnuZoomAll"
        '
        'mnuZoomWin
        '
        resources.ApplyResources(Me.mnuZoomWin, "mnuZoomWin")
        Me.mnuZoomWin.Image = My.Resources.ZoomW
        Me.mnuZoomWin.Name = "mnuZoomWin"
        '
        'mnuZoomUndo
        '
        resources.ApplyResources(Me.mnuZoomUndo, "mnuZoomUndo")
        Me.mnuZoomUndo.Image = My.Resources.zoomUndo
        Me.mnuZoomUndo.Name = "mnuZoomUndo"
        '
        'frmRisultati
        '
        resources.ApplyResources(Me, "$this")
        Me.AllowEndUserDocking = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CloseButton = False
        Me.Controls.Add(Me.PanelContainer)
        Me.DockAreas = CType(((((ECDocking.DockAreas.DockLeft Or ECDocking.DockAreas.DockRight) _
            Or ECDocking.DockAreas.DockTop) _
            Or ECDocking.DockAreas.DockBottom) _
            Or ECDocking.DockAreas.Document), ECDocking.DockAreas)
        Me.HelpTopic = "PAR57"
        Me.Name = "frmRisultati"
        Me.ShowButtons = False
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.IGAView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelContainer.ResumeLayout(False)
        Me.mnContextViste.ResumeLayout(False)
        Me.mnuZoom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelContainer As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents IGAView As AxObriMex.AxEcIGA
    Friend WithEvents LoadTimer As Timer
    Friend WithEvents EcDockRete As ECTemplate.ECDockPanel
    Private WithEvents mnContextViste As ContextMenuStrip
    Private WithEvents mnVistaSO As ToolStripMenuItem
    Private WithEvents mnVistaSE As ToolStripMenuItem
    Private WithEvents mnVistaNE As ToolStripMenuItem
    Private WithEvents mnVistaNO As ToolStripMenuItem
    Friend WithEvents TimerCancelSelection As System.Windows.Forms.Timer
    Private WithEvents mnuZoom As ContextMenuStrip
    Private WithEvents mnuZoomIN As ToolStripMenuItem
    Private WithEvents mnuZoomOut As ToolStripMenuItem
    Private WithEvents mnuZoomAll As ToolStripMenuItem
    Private WithEvents mnuZoomWin As ToolStripMenuItem
    Friend WithEvents mnuZoomUndo As ToolStripMenuItem
End Class
End Namespace
