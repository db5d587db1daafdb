Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatiGenerali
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatiGenerali))
        Me.pnlScroll = New System.Windows.Forms.Panel()
        Me.EcDockDatiGenerali = New ECTemplate.ECDockPanel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UecText1 = New Valvano.uecText()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.UecText2 = New Valvano.uecText()
        Me.UecText3 = New Valvano.uecText()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pnlScroll.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlScroll
        '
        resources.ApplyResources(Me.pnlScroll, "pnlScroll")
        Me.pnlScroll.Controls.Add(Me.EcDockDatiGenerali)
        Me.pnlScroll.Name = "pnlScroll"
        '
        'EcDockDatiGenerali
        '
        resources.ApplyResources(Me.EcDockDatiGenerali, "EcDockDatiGenerali")
        Me.EcDockDatiGenerali.ActiveAutoHideContent = Nothing
        Me.EcDockDatiGenerali.AllowEndUserDocking = False
        Me.EcDockDatiGenerali.AllowEndUserNestedDocking = False
        Me.EcDockDatiGenerali.DefaultFloatWindowSize = New System.Drawing.Size(300, 300)
        Me.EcDockDatiGenerali.DocumentLogo = Nothing
        Me.EcDockDatiGenerali.DocumentStyle = ECDocking.DocumentStyle.DockingWindow
        Me.EcDockDatiGenerali.FormLayout = ECTemplate.ECMDIParent.eFormLayout.Normal
        Me.EcDockDatiGenerali.Name = "EcDockDatiGenerali"
        Me.EcDockDatiGenerali.SplitterBackColor = System.Drawing.SystemColors.Control
        Me.EcDockDatiGenerali.TabBackgroundColor = System.Drawing.SystemColors.Control
        Me.EcDockDatiGenerali.TabBackgroundOpacity = 255
        Me.EcDockDatiGenerali.TabStripBackColor = System.Drawing.SystemColors.ControlLight
        Me.EcDockDatiGenerali.TabStripTextColor = System.Drawing.SystemColors.ControlDarkDark
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.UecText1)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.UecText2)
        Me.Panel2.Controls.Add(Me.UecText3)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Name = "Panel2"
        '
        'UecText1
        '
        resources.ApplyResources(Me.UecText1, "UecText1")
        Me.UecText1.Alarm = False
        Me.UecText1.AutoSizeMode = False
        Me.UecText1.BackColor = System.Drawing.SystemColors.Window
        Me.UecText1.BorderColor = System.Drawing.Color.Black
        Me.UecText1.ComboSql = Nothing
        Me.UecText1.CommandType = Valvano.uecText.eCmdType.None
        Me.UecText1.ControlType = Valvano.uecText.eTxtType.TextL
        Me.UecText1.CustomComboCtrl = Nothing
        Me.UecText1.DisplayValue = Nothing
        Me.UecText1.DroppedDown = False
        Me.UecText1.HighLightedBorderColor = System.Drawing.Color.Black
        Me.UecText1.Image = Nothing
        Me.UecText1.MaxDropDownItems = 1
        Me.UecText1.MaxLength = 255
        Me.UecText1.MaxValue = 0!
        Me.UecText1.MinValue = 0!
        Me.UecText1.Name = "UecText1"
        Me.UecText1.ReadOnly = False
        Me.UecText1.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.UecText1.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.UecText1.ReadWrite = True
        Me.UecText1.SelectedIndex = -1
        Me.UecText1.SelectedValue = Nothing
        Me.UecText1.SelectionStart = 0
        Me.UecText1.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.UecText1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.UecText1.TextD = 0.0R
        Me.UecText1.TextFormat = "0"
        Me.UecText1.TextL = CType(0, Long)
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UecText2
        '
        resources.ApplyResources(Me.UecText2, "UecText2")
        Me.UecText2.Alarm = False
        Me.UecText2.AutoSizeMode = False
        Me.UecText2.BackColor = System.Drawing.SystemColors.Window
        Me.UecText2.BorderColor = System.Drawing.Color.Black
        Me.UecText2.ComboSql = Nothing
        Me.UecText2.CommandType = Valvano.uecText.eCmdType.None
        Me.UecText2.ControlType = Valvano.uecText.eTxtType.Text
        Me.UecText2.CustomComboCtrl = Nothing
        Me.UecText2.DisplayValue = Nothing
        Me.UecText2.DroppedDown = False
        Me.UecText2.HighLightedBorderColor = System.Drawing.Color.Black
        Me.UecText2.Image = Nothing
        Me.UecText2.MaxDropDownItems = 1
        Me.UecText2.MaxLength = 255
        Me.UecText2.MaxValue = 0!
        Me.UecText2.MinValue = 0!
        Me.UecText2.Name = "UecText2"
        Me.UecText2.ReadOnly = False
        Me.UecText2.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.UecText2.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.UecText2.ReadWrite = True
        Me.UecText2.SelectedIndex = -1
        Me.UecText2.SelectedValue = Nothing
        Me.UecText2.SelectionStart = 0
        Me.UecText2.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.UecText2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.UecText2.TextD = 0.0R
        Me.UecText2.TextFormat = ""
        Me.UecText2.TextL = CType(0, Long)
        '
        'UecText3
        '
        resources.ApplyResources(Me.UecText3, "UecText3")
        Me.UecText3.Alarm = False
        Me.UecText3.AutoSizeMode = False
        Me.UecText3.BackColor = System.Drawing.SystemColors.Window
        Me.UecText3.BorderColor = System.Drawing.Color.Black
        Me.UecText3.ComboSql = Nothing
        Me.UecText3.CommandType = Valvano.uecText.eCmdType.None
        Me.UecText3.ControlType = Valvano.uecText.eTxtType.Text
        Me.UecText3.CustomComboCtrl = Nothing
        Me.UecText3.DisplayValue = Nothing
        Me.UecText3.DroppedDown = False
        Me.UecText3.HighLightedBorderColor = System.Drawing.Color.Black
        Me.UecText3.Image = Nothing
        Me.UecText3.MaxDropDownItems = 1
        Me.UecText3.MaxLength = 255
        Me.UecText3.MaxValue = 0!
        Me.UecText3.MinValue = 0!
        Me.UecText3.Name = "UecText3"
        Me.UecText3.ReadOnly = False
        Me.UecText3.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.UecText3.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.UecText3.ReadWrite = True
        Me.UecText3.SelectedIndex = -1
        Me.UecText3.SelectedValue = Nothing
        Me.UecText3.SelectionStart = 0
        Me.UecText3.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.UecText3.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.UecText3.TextD = 0.0R
        Me.UecText3.TextFormat = ""
        Me.UecText3.TextL = CType(0, Long)
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'frmDatiGenerali
        '
        resources.ApplyResources(Me, "$this")
        Me.AllowEndUserDocking = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CloseButton = False
        Me.Controls.Add(Me.pnlScroll)
        Me.DockAreas = CType(((((ECDocking.DockAreas.DockLeft Or ECDocking.DockAreas.DockRight) _
            Or ECDocking.DockAreas.DockTop) _
            Or ECDocking.DockAreas.DockBottom) _
            Or ECDocking.DockAreas.Document), ECDocking.DockAreas)
        Me.HelpTopic = "PAR53"
        Me.Name = "frmDatiGenerali"
        Me.ShowButtons = False
        Me.ShowInTaskbar = False
        Me.pnlScroll.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlScroll As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents UecText1 As Valvano.uecText
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents UecText2 As Valvano.uecText
    Friend WithEvents UecText3 As Valvano.uecText
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents EcDockDatiGenerali As ECTemplate.ECDockPanel
End Class
End Namespace
