Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestSottozone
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

    'NOTA: la procedura che segue è richiesta per la Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestSottozone))
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.grdDatiSottozone = New Valvano.ECGrid.UecDataGridView
        Me.grpDatiZona = New System.Windows.Forms.GroupBox
        Me.pnlDatiZona = New System.Windows.Forms.Panel
        Me.txtDescZona = New Valvano.uecText
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNumeroZona = New Valvano.uecText
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLargZona = New Valvano.uecText
        Me.txtLungZona = New Valvano.uecText
        Me.Label7 = New System.Windows.Forms.Label
        Me.grpDatiSottozone = New System.Windows.Forms.GroupBox
        Me.pnlDatiSottozone = New System.Windows.Forms.Panel
        Me.btnDaGrafica = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.colProgr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLungSzona = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLungStriscia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlCommands.SuspendLayout()
        CType(Me.grdDatiSottozone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDatiZona.SuspendLayout()
        Me.pnlDatiZona.SuspendLayout()
        Me.grpDatiSottozone.SuspendLayout()
        Me.pnlDatiSottozone.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.Caption = ""
        Me.pnlCommands.Controls.Add(Me.btnOK)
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
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'grdDatiSottozone
        '
        resources.ApplyResources(Me.grdDatiSottozone, "grdDatiSottozone")
        Me.grdDatiSottozone.AllowDrag = False
        Me.grdDatiSottozone.AllowReorder = False
        Me.grdDatiSottozone.AllowUserToAddRows = False
        Me.grdDatiSottozone.AllowUserToDeleteRows = False
        Me.grdDatiSottozone.AllowUserToResizeRows = False
        Me.grdDatiSottozone.AutoEdit = False
        Me.grdDatiSottozone.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDatiSottozone.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProgr, Me.colLungSzona, Me.colLungStriscia})
        Me.grdDatiSottozone.GrayOnDisable = True
        Me.grdDatiSottozone.IniName = ""
        Me.grdDatiSottozone.IniSection = ""
        Me.grdDatiSottozone.MultiSelect = False
        Me.grdDatiSottozone.Name = "grdDatiSottozone"
        Me.grdDatiSottozone.PaintOnlySelected = True
        Me.grdDatiSottozone.RowHeadersVisible = False
        Me.grdDatiSottozone.RowsHeaderColumn = CType(resources.GetObject("grdDatiSottozone.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.grdDatiSottozone.RowsHeaderColumnImage = CType(resources.GetObject("grdDatiSottozone.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.grdDatiSottozone.RowsHeaderColumnTip = CType(resources.GetObject("grdDatiSottozone.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.grdDatiSottozone.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdDatiSottozone.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdDatiSottozone.SaveColumnsWidth = False
        Me.grdDatiSottozone.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'grpDatiZona
        '
        resources.ApplyResources(Me.grpDatiZona, "grpDatiZona")
        Me.grpDatiZona.Controls.Add(Me.pnlDatiZona)
        Me.grpDatiZona.Name = "grpDatiZona"
        Me.grpDatiZona.TabStop = False
        '
        'pnlDatiZona
        '
        resources.ApplyResources(Me.pnlDatiZona, "pnlDatiZona")
        Me.pnlDatiZona.Controls.Add(Me.txtDescZona)
        Me.pnlDatiZona.Controls.Add(Me.Label2)
        Me.pnlDatiZona.Controls.Add(Me.Label30)
        Me.pnlDatiZona.Controls.Add(Me.Label8)
        Me.pnlDatiZona.Controls.Add(Me.txtNumeroZona)
        Me.pnlDatiZona.Controls.Add(Me.Label6)
        Me.pnlDatiZona.Controls.Add(Me.Label1)
        Me.pnlDatiZona.Controls.Add(Me.txtLargZona)
        Me.pnlDatiZona.Controls.Add(Me.txtLungZona)
        Me.pnlDatiZona.Controls.Add(Me.Label7)
        Me.pnlDatiZona.Name = "pnlDatiZona"
        '
        'txtDescZona
        '
        resources.ApplyResources(Me.txtDescZona, "txtDescZona")
        Me.txtDescZona.Alarm = False
        Me.txtDescZona.AutoSizeMode = False
        Me.txtDescZona.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescZona.BorderColor = System.Drawing.Color.Black
        Me.txtDescZona.ComboSql = Nothing
        Me.txtDescZona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtDescZona.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtDescZona.CustomComboCtrl = Nothing
        Me.txtDescZona.DisplayValue = Nothing
        Me.txtDescZona.DroppedDown = False
        Me.txtDescZona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtDescZona.Image = Nothing
        Me.txtDescZona.MaxDropDownItems = 1
        Me.txtDescZona.MaxLength = 255
        Me.txtDescZona.MaxValue = 0!
        Me.txtDescZona.MinValue = 0!
        Me.txtDescZona.Name = "txtDescZona"
        Me.txtDescZona.ReadOnly = True
        Me.txtDescZona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDescZona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescZona.ReadWrite = False
        Me.txtDescZona.SelectedIndex = -1
        Me.txtDescZona.SelectedValue = Nothing
        Me.txtDescZona.SelectionStart = 0
        Me.txtDescZona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtDescZona.TabStop = False
        Me.txtDescZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDescZona.TextD = 0
        Me.txtDescZona.TextFormat = ""
        Me.txtDescZona.TextL = CType(0, Long)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtNumeroZona
        '
        resources.ApplyResources(Me.txtNumeroZona, "txtNumeroZona")
        Me.txtNumeroZona.Alarm = False
        Me.txtNumeroZona.AutoSizeMode = False
        Me.txtNumeroZona.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumeroZona.BorderColor = System.Drawing.Color.Black
        Me.txtNumeroZona.ComboSql = Nothing
        Me.txtNumeroZona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtNumeroZona.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtNumeroZona.CustomComboCtrl = Nothing
        Me.txtNumeroZona.DisplayValue = Nothing
        Me.txtNumeroZona.DroppedDown = False
        Me.txtNumeroZona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtNumeroZona.Image = Nothing
        Me.txtNumeroZona.MaxDropDownItems = 1
        Me.txtNumeroZona.MaxLength = 255
        Me.txtNumeroZona.MaxValue = 0!
        Me.txtNumeroZona.MinValue = 0!
        Me.txtNumeroZona.Name = "txtNumeroZona"
        Me.txtNumeroZona.ReadOnly = True
        Me.txtNumeroZona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNumeroZona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumeroZona.ReadWrite = False
        Me.txtNumeroZona.SelectedIndex = -1
        Me.txtNumeroZona.SelectedValue = Nothing
        Me.txtNumeroZona.SelectionStart = 0
        Me.txtNumeroZona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtNumeroZona.TabStop = False
        Me.txtNumeroZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNumeroZona.TextD = 0
        Me.txtNumeroZona.TextFormat = ""
        Me.txtNumeroZona.TextL = CType(0, Long)
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtLargZona
        '
        resources.ApplyResources(Me.txtLargZona, "txtLargZona")
        Me.txtLargZona.Alarm = False
        Me.txtLargZona.AutoSizeMode = False
        Me.txtLargZona.BackColor = System.Drawing.SystemColors.Window
        Me.txtLargZona.BorderColor = System.Drawing.Color.Black
        Me.txtLargZona.ComboSql = Nothing
        Me.txtLargZona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtLargZona.ControlType = Valvano.uecText.eTxtType.TextLongPositive
        Me.txtLargZona.CustomComboCtrl = Nothing
        Me.txtLargZona.DisplayValue = Nothing
        Me.txtLargZona.DroppedDown = False
        Me.txtLargZona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtLargZona.Image = Nothing
        Me.txtLargZona.MaxDropDownItems = 1
        Me.txtLargZona.MaxLength = 255
        Me.txtLargZona.MaxValue = 0!
        Me.txtLargZona.MinValue = 0!
        Me.txtLargZona.Name = "txtLargZona"
        Me.txtLargZona.ReadOnly = True
        Me.txtLargZona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtLargZona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLargZona.ReadWrite = False
        Me.txtLargZona.SelectedIndex = -1
        Me.txtLargZona.SelectedValue = Nothing
        Me.txtLargZona.SelectionStart = 0
        Me.txtLargZona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtLargZona.TabStop = False
        Me.txtLargZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLargZona.TextD = 0
        Me.txtLargZona.TextFormat = "0"
        Me.txtLargZona.TextL = CType(0, Long)
        '
        'txtLungZona
        '
        resources.ApplyResources(Me.txtLungZona, "txtLungZona")
        Me.txtLungZona.Alarm = False
        Me.txtLungZona.AutoSizeMode = False
        Me.txtLungZona.BackColor = System.Drawing.SystemColors.Window
        Me.txtLungZona.BorderColor = System.Drawing.Color.Black
        Me.txtLungZona.ComboSql = Nothing
        Me.txtLungZona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtLungZona.ControlType = Valvano.uecText.eTxtType.TextLongPositive
        Me.txtLungZona.CustomComboCtrl = Nothing
        Me.txtLungZona.DisplayValue = Nothing
        Me.txtLungZona.DroppedDown = False
        Me.txtLungZona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtLungZona.Image = Nothing
        Me.txtLungZona.MaxDropDownItems = 1
        Me.txtLungZona.MaxLength = 255
        Me.txtLungZona.MaxValue = 0!
        Me.txtLungZona.MinValue = 0!
        Me.txtLungZona.Name = "txtLungZona"
        Me.txtLungZona.ReadOnly = True
        Me.txtLungZona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtLungZona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLungZona.ReadWrite = False
        Me.txtLungZona.SelectedIndex = -1
        Me.txtLungZona.SelectedValue = Nothing
        Me.txtLungZona.SelectionStart = 0
        Me.txtLungZona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtLungZona.TabStop = False
        Me.txtLungZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLungZona.TextD = 0
        Me.txtLungZona.TextFormat = "0"
        Me.txtLungZona.TextL = CType(0, Long)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'grpDatiSottozone
        '
        resources.ApplyResources(Me.grpDatiSottozone, "grpDatiSottozone")
        Me.grpDatiSottozone.Controls.Add(Me.pnlDatiSottozone)
        Me.grpDatiSottozone.Name = "grpDatiSottozone"
        Me.grpDatiSottozone.TabStop = False
        '
        'pnlDatiSottozone
        '
        resources.ApplyResources(Me.pnlDatiSottozone, "pnlDatiSottozone")
        Me.pnlDatiSottozone.Controls.Add(Me.btnDaGrafica)
        Me.pnlDatiSottozone.Controls.Add(Me.btnDel)
        Me.pnlDatiSottozone.Controls.Add(Me.btnAdd)
        Me.pnlDatiSottozone.Controls.Add(Me.grdDatiSottozone)
        Me.pnlDatiSottozone.Name = "pnlDatiSottozone"
        '
        'btnDaGrafica
        '
        resources.ApplyResources(Me.btnDaGrafica, "btnDaGrafica")
        Me.btnDaGrafica.Image = My.Resources.Resources.Misura16
        Me.btnDaGrafica.Name = "btnDaGrafica"
        Me.btnDaGrafica.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        resources.ApplyResources(Me.btnDel, "btnDel")
        Me.btnDel.Image = My.Resources.Resources.Del16
        Me.btnDel.Name = "btnDel"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Image = My.Resources.Resources.Add16
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'colProgr
        '
        Me.colProgr.DataPropertyName = "Progressivo"
        resources.ApplyResources(Me.colProgr, "colProgr")
        Me.colProgr.Name = "colProgr"
        '
        'colLungSzona
        '
        Me.colLungSzona.DataPropertyName = "LunghSZonaFormatted"
        resources.ApplyResources(Me.colLungSzona, "colLungSzona")
        Me.colLungSzona.Name = "colLungSzona"
        '
        'colLungStriscia
        '
        Me.colLungStriscia.DataPropertyName = "LunghTermo"
        resources.ApplyResources(Me.colLungStriscia, "colLungStriscia")
        Me.colLungStriscia.Name = "colLungStriscia"
        '
        'frmGestSottozone
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpDatiSottozone)
        Me.Controls.Add(Me.grpDatiZona)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestSottozone"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        CType(Me.grdDatiSottozone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDatiZona.ResumeLayout(False)
        Me.pnlDatiZona.ResumeLayout(False)
        Me.grpDatiSottozone.ResumeLayout(False)
        Me.pnlDatiSottozone.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents grdDatiSottozone As Valvano.ECGrid.UecDataGridView
    Friend WithEvents grpDatiZona As System.Windows.Forms.GroupBox
    Friend WithEvents pnlDatiZona As System.Windows.Forms.Panel
    Friend WithEvents grpDatiSottozone As System.Windows.Forms.GroupBox
    Friend WithEvents pnlDatiSottozone As System.Windows.Forms.Panel
    Friend WithEvents txtDescZona As Valvano.uecText
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroZona As Valvano.uecText
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLargZona As Valvano.uecText
    Friend WithEvents txtLungZona As Valvano.uecText
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnDaGrafica As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents colProgr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLungSzona As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLungStriscia As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
