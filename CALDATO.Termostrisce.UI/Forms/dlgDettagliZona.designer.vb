Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDettagliZona
  Inherits System.Windows.Forms.Form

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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDettagliZona))
    Me.RibbonPanel1 = New EcRibbonStyle.RibbonPanel()
    Me.btnAvanti = New System.Windows.Forms.Button()
    Me.btnIndietro = New System.Windows.Forms.Button()
    Me.btnOK = New System.Windows.Forms.Button()
    Me.txtDesc = New Valvano.uecText()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtNumero = New Valvano.uecText()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtStrisce = New Valvano.uecText()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.grpAccessori = New System.Windows.Forms.GroupBox()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.chkApplyToAllZone = New System.Windows.Forms.CheckBox()
    Me.grdDatiAccessori = New Valvano.ECGrid.UecDataGridView()
    Me.RibbonPanel1.SuspendLayout()
    Me.grpAccessori.SuspendLayout()
    Me.Panel1.SuspendLayout()
    CType(Me.grdDatiAccessori, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'RibbonPanel1
    '
    resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
    Me.RibbonPanel1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
    Me.RibbonPanel1.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
    Me.RibbonPanel1.Caption = ""
    Me.RibbonPanel1.Controls.Add(Me.btnAvanti)
    Me.RibbonPanel1.Controls.Add(Me.btnIndietro)
    Me.RibbonPanel1.Controls.Add(Me.btnOK)
    Me.RibbonPanel1.ExternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
    Me.RibbonPanel1.InternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(245, Byte), Integer))
    Me.RibbonPanel1.LowerBottomColor = System.Drawing.Color.Empty
    Me.RibbonPanel1.LowerTopColor = System.Drawing.Color.Empty
    Me.RibbonPanel1.Name = "RibbonPanel1"
    Me.RibbonPanel1.Opacity = 255
    Me.RibbonPanel1.ShowEllipsed = True
    Me.RibbonPanel1.Speed = 8
    '
    'btnAvanti
    '
    resources.ApplyResources(Me.btnAvanti, "btnAvanti")
    Me.btnAvanti.Name = "btnAvanti"
    Me.btnAvanti.UseVisualStyleBackColor = True
    '
    'btnIndietro
    '
    resources.ApplyResources(Me.btnIndietro, "btnIndietro")
    Me.btnIndietro.Name = "btnIndietro"
    Me.btnIndietro.UseVisualStyleBackColor = True
    '
    'btnOK
    '
    resources.ApplyResources(Me.btnOK, "btnOK")
    Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnOK.Name = "btnOK"
    Me.btnOK.UseVisualStyleBackColor = True
    '
    'txtDesc
    '
    resources.ApplyResources(Me.txtDesc, "txtDesc")
    Me.txtDesc.Alarm = False
    Me.txtDesc.AutoSizeMode = False
    Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
    Me.txtDesc.BorderColor = System.Drawing.Color.Black
    Me.txtDesc.ComboSql = Nothing
    Me.txtDesc.CommandType = Valvano.uecText.eCmdType.None
    Me.txtDesc.ControlType = Valvano.uecText.eTxtType.Text
    Me.txtDesc.CustomComboCtrl = Nothing
    Me.txtDesc.DisplayValue = Nothing
    Me.txtDesc.DroppedDown = False
    Me.txtDesc.HighLightedBorderColor = System.Drawing.Color.Black
    Me.txtDesc.Image = Nothing
    Me.txtDesc.MaxDropDownItems = 1
    Me.txtDesc.MaxLength = 255
    Me.txtDesc.MaxValue = 0!
    Me.txtDesc.MinValue = 0!
    Me.txtDesc.Name = "txtDesc"
    Me.txtDesc.ReadOnly = True
    Me.txtDesc.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
    Me.txtDesc.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
    Me.txtDesc.ReadWrite = False
    Me.txtDesc.SelectedIndex = -1
    Me.txtDesc.SelectedValue = Nothing
    Me.txtDesc.SelectionStart = 0
    Me.txtDesc.SubstCR = Valvano.uecText.eSubstCR.None
    Me.txtDesc.TabStop = False
    Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
    Me.txtDesc.TextD = 0R
    Me.txtDesc.TextFormat = ""
    Me.txtDesc.TextL = CType(0, Long)
    '
    'Label2
    '
    resources.ApplyResources(Me.Label2, "Label2")
    Me.Label2.Name = "Label2"
    '
    'txtNumero
    '
    resources.ApplyResources(Me.txtNumero, "txtNumero")
    Me.txtNumero.Alarm = False
    Me.txtNumero.AutoSizeMode = False
    Me.txtNumero.BackColor = System.Drawing.SystemColors.Window
    Me.txtNumero.BorderColor = System.Drawing.Color.Black
    Me.txtNumero.ComboSql = Nothing
    Me.txtNumero.CommandType = Valvano.uecText.eCmdType.None
    Me.txtNumero.ControlType = Valvano.uecText.eTxtType.TextL
    Me.txtNumero.CustomComboCtrl = Nothing
    Me.txtNumero.DisplayValue = Nothing
    Me.txtNumero.DroppedDown = False
    Me.txtNumero.HighLightedBorderColor = System.Drawing.Color.Black
    Me.txtNumero.Image = Nothing
    Me.txtNumero.MaxDropDownItems = 1
    Me.txtNumero.MaxLength = 255
    Me.txtNumero.MaxValue = 0!
    Me.txtNumero.MinValue = 0!
    Me.txtNumero.Name = "txtNumero"
    Me.txtNumero.ReadOnly = True
    Me.txtNumero.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
    Me.txtNumero.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
    Me.txtNumero.ReadWrite = False
    Me.txtNumero.SelectedIndex = -1
    Me.txtNumero.SelectedValue = Nothing
    Me.txtNumero.SelectionStart = 0
    Me.txtNumero.SubstCR = Valvano.uecText.eSubstCR.None
    Me.txtNumero.TabStop = False
    Me.txtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.txtNumero.TextD = 0R
    Me.txtNumero.TextFormat = "0"
    Me.txtNumero.TextL = CType(0, Long)
    '
    'Label1
    '
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.Name = "Label1"
    '
    'txtStrisce
    '
    resources.ApplyResources(Me.txtStrisce, "txtStrisce")
    Me.txtStrisce.Alarm = False
    Me.txtStrisce.AutoSizeMode = False
    Me.txtStrisce.BackColor = System.Drawing.SystemColors.Window
    Me.txtStrisce.BorderColor = System.Drawing.Color.Black
    Me.txtStrisce.ComboSql = Nothing
    Me.txtStrisce.CommandType = Valvano.uecText.eCmdType.None
    Me.txtStrisce.ControlType = Valvano.uecText.eTxtType.Text
    Me.txtStrisce.CustomComboCtrl = Nothing
    Me.txtStrisce.DisplayValue = Nothing
    Me.txtStrisce.DroppedDown = False
    Me.txtStrisce.HighLightedBorderColor = System.Drawing.Color.Black
    Me.txtStrisce.Image = Nothing
    Me.txtStrisce.MaxDropDownItems = 1
    Me.txtStrisce.MaxLength = 255
    Me.txtStrisce.MaxValue = 0!
    Me.txtStrisce.MinValue = 0!
    Me.txtStrisce.Name = "txtStrisce"
    Me.txtStrisce.ReadOnly = True
    Me.txtStrisce.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
    Me.txtStrisce.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
    Me.txtStrisce.ReadWrite = False
    Me.txtStrisce.SelectedIndex = -1
    Me.txtStrisce.SelectedValue = Nothing
    Me.txtStrisce.SelectionStart = 0
    Me.txtStrisce.SubstCR = Valvano.uecText.eSubstCR.None
    Me.txtStrisce.TabStop = False
    Me.txtStrisce.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
    Me.txtStrisce.TextD = 0R
    Me.txtStrisce.TextFormat = ""
    Me.txtStrisce.TextL = CType(0, Long)
    '
    'Label3
    '
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.Name = "Label3"
    '
    'grpAccessori
    '
    resources.ApplyResources(Me.grpAccessori, "grpAccessori")
    Me.grpAccessori.Controls.Add(Me.Panel1)
    Me.grpAccessori.Name = "grpAccessori"
    Me.grpAccessori.TabStop = False
    '
    'Panel1
    '
    resources.ApplyResources(Me.Panel1, "Panel1")
    Me.Panel1.Controls.Add(Me.chkApplyToAllZone)
    Me.Panel1.Controls.Add(Me.grdDatiAccessori)
    Me.Panel1.Name = "Panel1"
    '
    'chkApplyToAllZone
    '
    resources.ApplyResources(Me.chkApplyToAllZone, "chkApplyToAllZone")
    Me.chkApplyToAllZone.Name = "chkApplyToAllZone"
    Me.chkApplyToAllZone.UseVisualStyleBackColor = True
    '
    'grdDatiAccessori
    '
    resources.ApplyResources(Me.grdDatiAccessori, "grdDatiAccessori")
    Me.grdDatiAccessori.AllowDrag = False
    Me.grdDatiAccessori.AllowReorder = False
    Me.grdDatiAccessori.AllowUserToAddRows = False
    Me.grdDatiAccessori.AllowUserToDeleteRows = False
    Me.grdDatiAccessori.AllowUserToResizeRows = False
    Me.grdDatiAccessori.AutoEdit = False
    Me.grdDatiAccessori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.grdDatiAccessori.GrayOnDisable = True
    Me.grdDatiAccessori.IniName = ""
    Me.grdDatiAccessori.IniSection = ""
    Me.grdDatiAccessori.MultiSelect = False
    Me.grdDatiAccessori.Name = "grdDatiAccessori"
    Me.grdDatiAccessori.PaintOnlySelected = True
    Me.grdDatiAccessori.RowHeadersVisible = False
    Me.grdDatiAccessori.RowsHeaderColumn = CType(resources.GetObject("grdDatiAccessori.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
    Me.grdDatiAccessori.RowsHeaderColumnImage = CType(resources.GetObject("grdDatiAccessori.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
    Me.grdDatiAccessori.RowsHeaderColumnTip = CType(resources.GetObject("grdDatiAccessori.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
    Me.grdDatiAccessori.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.grdDatiAccessori.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    Me.grdDatiAccessori.SaveColumnsWidth = False
    Me.grdDatiAccessori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    '
    'dlgDettagliZona
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.grpAccessori)
    Me.Controls.Add(Me.txtStrisce)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.txtDesc)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.txtNumero)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.RibbonPanel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "dlgDettagliZona"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.RibbonPanel1.ResumeLayout(False)
    Me.grpAccessori.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    CType(Me.grdDatiAccessori, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents RibbonPanel1 As EcRibbonStyle.RibbonPanel
  Friend WithEvents btnAvanti As System.Windows.Forms.Button
  Friend WithEvents btnIndietro As System.Windows.Forms.Button
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents txtDesc As Valvano.uecText
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtNumero As Valvano.uecText
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtStrisce As Valvano.uecText
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents grpAccessori As System.Windows.Forms.GroupBox
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents grdDatiAccessori As Valvano.ECGrid.UecDataGridView
  Friend WithEvents chkApplyToAllZone As System.Windows.Forms.CheckBox
End Class
End Namespace
