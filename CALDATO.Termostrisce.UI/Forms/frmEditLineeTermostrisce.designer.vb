Imports Valvano

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditLineeTermostrisce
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditLineeTermostrisce))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.grdLinee = New Valvano.ECGrid.UecDataGridView()
        Me.lblElencoLinee = New System.Windows.Forms.Label()
        Me.pnlElencoLinee = New System.Windows.Forms.Panel()
        Me.pnlSottozone = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdSottozone = New Valvano.ECGrid.UecDataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpDatiZona = New System.Windows.Forms.GroupBox()
        Me.pnlDatiZona = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescZona = New Valvano.uecText()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNumeroZona = New Valvano.uecText()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLargZona = New Valvano.uecText()
        Me.txtLungZona = New Valvano.uecText()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpDatiCalcolo = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.imgWarFabbisogno = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDPMax = New Valvano.uecText()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtContH2O = New Valvano.uecText()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtResaTot = New Valvano.uecText()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.colNumStr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colContH2O = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCommands.SuspendLayout()
        CType(Me.grdLinee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlElencoLinee.SuspendLayout()
        Me.pnlSottozone.SuspendLayout()
        CType(Me.grdSottozone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDatiZona.SuspendLayout()
        Me.pnlDatiZona.SuspendLayout()
        Me.grpDatiCalcolo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.imgWarFabbisogno, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'grdLinee
        '
        resources.ApplyResources(Me.grdLinee, "grdLinee")
        Me.grdLinee.AllowDrag = False
        Me.grdLinee.AllowReorder = False
        Me.grdLinee.AllowUserToAddRows = False
        Me.grdLinee.AllowUserToDeleteRows = False
        Me.grdLinee.AutoEdit = False
        Me.grdLinee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLinee.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNumStr, Me.colLung, Me.colDp, Me.colResa, Me.colContH2O, Me.colTipo, Me.colOrient})
        Me.grdLinee.GrayOnDisable = True
        Me.grdLinee.IniName = ""
        Me.grdLinee.IniSection = ""
        Me.grdLinee.MultiSelect = False
        Me.grdLinee.Name = "grdLinee"
        Me.grdLinee.PaintOnlySelected = True
        Me.grdLinee.RowHeadersVisible = False
        Me.grdLinee.RowsHeaderColumn = CType(resources.GetObject("grdLinee.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.grdLinee.RowsHeaderColumnImage = CType(resources.GetObject("grdLinee.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.grdLinee.RowsHeaderColumnTip = CType(resources.GetObject("grdLinee.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.grdLinee.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdLinee.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdLinee.SaveColumnsWidth = False
        Me.grdLinee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'lblElencoLinee
        '
        resources.ApplyResources(Me.lblElencoLinee, "lblElencoLinee")
        Me.lblElencoLinee.Name = "lblElencoLinee"
        '
        'pnlElencoLinee
        '
        resources.ApplyResources(Me.pnlElencoLinee, "pnlElencoLinee")
        Me.pnlElencoLinee.Controls.Add(Me.lblElencoLinee)
        Me.pnlElencoLinee.Controls.Add(Me.grdLinee)
        Me.pnlElencoLinee.Name = "pnlElencoLinee"
        '
        'pnlSottozone
        '
        resources.ApplyResources(Me.pnlSottozone, "pnlSottozone")
        Me.pnlSottozone.Controls.Add(Me.Label1)
        Me.pnlSottozone.Controls.Add(Me.grdSottozone)
        Me.pnlSottozone.Name = "pnlSottozone"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'grdSottozone
        '
        resources.ApplyResources(Me.grdSottozone, "grdSottozone")
        Me.grdSottozone.AllowDrag = False
        Me.grdSottozone.AllowReorder = False
        Me.grdSottozone.AllowUserToAddRows = False
        Me.grdSottozone.AllowUserToDeleteRows = False
        Me.grdSottozone.AutoEdit = False
        Me.grdSottozone.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSottozone.ColumnHeadersVisible = False
        Me.grdSottozone.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.grdSottozone.GrayOnDisable = True
        Me.grdSottozone.IniName = ""
        Me.grdSottozone.IniSection = ""
        Me.grdSottozone.MultiSelect = False
        Me.grdSottozone.Name = "grdSottozone"
        Me.grdSottozone.PaintOnlySelected = True
        Me.grdSottozone.RowHeadersVisible = False
        Me.grdSottozone.RowsHeaderColumn = CType(resources.GetObject("grdSottozone.RowsHeaderColumn"), System.Collections.Generic.List(Of String))
        Me.grdSottozone.RowsHeaderColumnImage = CType(resources.GetObject("grdSottozone.RowsHeaderColumnImage"), System.Collections.Generic.List(Of System.Drawing.Image))
        Me.grdSottozone.RowsHeaderColumnTip = CType(resources.GetObject("grdSottozone.RowsHeaderColumnTip"), System.Collections.Generic.List(Of String))
        Me.grdSottozone.RowsHeaderImageAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdSottozone.RowsHeaderTextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdSottozone.SaveColumnsWidth = False
        Me.grdSottozone.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Description"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LemonChiffon
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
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
        Me.pnlDatiZona.Controls.Add(Me.Label13)
        Me.pnlDatiZona.Controls.Add(Me.txtDescZona)
        Me.pnlDatiZona.Controls.Add(Me.Label2)
        Me.pnlDatiZona.Controls.Add(Me.Label30)
        Me.pnlDatiZona.Controls.Add(Me.Label8)
        Me.pnlDatiZona.Controls.Add(Me.txtNumeroZona)
        Me.pnlDatiZona.Controls.Add(Me.Label3)
        Me.pnlDatiZona.Controls.Add(Me.txtLargZona)
        Me.pnlDatiZona.Controls.Add(Me.txtLungZona)
        Me.pnlDatiZona.Controls.Add(Me.Label7)
        Me.pnlDatiZona.Name = "pnlDatiZona"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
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
        Me.txtDescZona.TextD = 0R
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
        Me.txtNumeroZona.TextD = 0R
        Me.txtNumeroZona.TextFormat = ""
        Me.txtNumeroZona.TextL = CType(0, Long)
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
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
        Me.txtLargZona.ControlType = Valvano.uecText.eTxtType.Numerico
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
        Me.txtLargZona.TextD = 0R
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
        Me.txtLungZona.ControlType = Valvano.uecText.eTxtType.Numerico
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
        Me.txtLungZona.TextD = 0R
        Me.txtLungZona.TextFormat = "0"
        Me.txtLungZona.TextL = CType(0, Long)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'grpDatiCalcolo
        '
        resources.ApplyResources(Me.grpDatiCalcolo, "grpDatiCalcolo")
        Me.grpDatiCalcolo.Controls.Add(Me.Panel1)
        Me.grpDatiCalcolo.Name = "grpDatiCalcolo"
        Me.grpDatiCalcolo.TabStop = False
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.imgWarFabbisogno)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtDPMax)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtContH2O)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtResaTot)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Name = "Panel1"
        '
        'imgWarFabbisogno
        '
        resources.ApplyResources(Me.imgWarFabbisogno, "imgWarFabbisogno")
        Me.imgWarFabbisogno.Name = "imgWarFabbisogno"
        Me.imgWarFabbisogno.TabStop = False
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtDPMax
        '
        resources.ApplyResources(Me.txtDPMax, "txtDPMax")
        Me.txtDPMax.Alarm = False
        Me.txtDPMax.AutoSizeMode = False
        Me.txtDPMax.BackColor = System.Drawing.SystemColors.Window
        Me.txtDPMax.BorderColor = System.Drawing.Color.Black
        Me.txtDPMax.ComboSql = Nothing
        Me.txtDPMax.CommandType = Valvano.uecText.eCmdType.None
        Me.txtDPMax.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtDPMax.CustomComboCtrl = Nothing
        Me.txtDPMax.DisplayValue = Nothing
        Me.txtDPMax.DroppedDown = False
        Me.txtDPMax.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtDPMax.Image = Nothing
        Me.txtDPMax.MaxDropDownItems = 1
        Me.txtDPMax.MaxLength = 255
        Me.txtDPMax.MaxValue = 0!
        Me.txtDPMax.MinValue = 0!
        Me.txtDPMax.Name = "txtDPMax"
        Me.txtDPMax.ReadOnly = True
        Me.txtDPMax.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPMax.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDPMax.ReadWrite = False
        Me.txtDPMax.SelectedIndex = -1
        Me.txtDPMax.SelectedValue = Nothing
        Me.txtDPMax.SelectionStart = 0
        Me.txtDPMax.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtDPMax.TabStop = False
        Me.txtDPMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDPMax.TextD = 0R
        Me.txtDPMax.TextFormat = "0.00"
        Me.txtDPMax.TextL = CType(0, Long)
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtContH2O
        '
        resources.ApplyResources(Me.txtContH2O, "txtContH2O")
        Me.txtContH2O.Alarm = False
        Me.txtContH2O.AutoSizeMode = False
        Me.txtContH2O.BackColor = System.Drawing.SystemColors.Window
        Me.txtContH2O.BorderColor = System.Drawing.Color.Black
        Me.txtContH2O.ComboSql = Nothing
        Me.txtContH2O.CommandType = Valvano.uecText.eCmdType.None
        Me.txtContH2O.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtContH2O.CustomComboCtrl = Nothing
        Me.txtContH2O.DisplayValue = Nothing
        Me.txtContH2O.DroppedDown = False
        Me.txtContH2O.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtContH2O.Image = Nothing
        Me.txtContH2O.MaxDropDownItems = 1
        Me.txtContH2O.MaxLength = 255
        Me.txtContH2O.MaxValue = 0!
        Me.txtContH2O.MinValue = 0!
        Me.txtContH2O.Name = "txtContH2O"
        Me.txtContH2O.ReadOnly = True
        Me.txtContH2O.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtContH2O.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtContH2O.ReadWrite = False
        Me.txtContH2O.SelectedIndex = -1
        Me.txtContH2O.SelectedValue = Nothing
        Me.txtContH2O.SelectionStart = 0
        Me.txtContH2O.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtContH2O.TabStop = False
        Me.txtContH2O.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtContH2O.TextD = 0R
        Me.txtContH2O.TextFormat = "0.00"
        Me.txtContH2O.TextL = CType(0, Long)
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtResaTot
        '
        resources.ApplyResources(Me.txtResaTot, "txtResaTot")
        Me.txtResaTot.Alarm = False
        Me.txtResaTot.AutoSizeMode = False
        Me.txtResaTot.BackColor = System.Drawing.SystemColors.Window
        Me.txtResaTot.BorderColor = System.Drawing.Color.Black
        Me.txtResaTot.ComboSql = Nothing
        Me.txtResaTot.CommandType = Valvano.uecText.eCmdType.None
        Me.txtResaTot.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtResaTot.CustomComboCtrl = Nothing
        Me.txtResaTot.DisplayValue = Nothing
        Me.txtResaTot.DroppedDown = False
        Me.txtResaTot.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtResaTot.Image = Nothing
        Me.txtResaTot.MaxDropDownItems = 1
        Me.txtResaTot.MaxLength = 255
        Me.txtResaTot.MaxValue = 0!
        Me.txtResaTot.MinValue = 0!
        Me.txtResaTot.Name = "txtResaTot"
        Me.txtResaTot.ReadOnly = True
        Me.txtResaTot.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtResaTot.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResaTot.ReadWrite = False
        Me.txtResaTot.SelectedIndex = -1
        Me.txtResaTot.SelectedValue = Nothing
        Me.txtResaTot.SelectionStart = 0
        Me.txtResaTot.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtResaTot.TabStop = False
        Me.txtResaTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtResaTot.TextD = 0R
        Me.txtResaTot.TextFormat = "0.00"
        Me.txtResaTot.TextL = CType(0, Long)
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'colNumStr
        '
        Me.colNumStr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNumStr.DataPropertyName = "Progressivo"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LemonChiffon
        Me.colNumStr.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.colNumStr, "colNumStr")
        Me.colNumStr.Name = "colNumStr"
        Me.colNumStr.ReadOnly = True
        Me.colNumStr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colLung
        '
        Me.colLung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLung.DataPropertyName = "Lunghezza"
        resources.ApplyResources(Me.colLung, "colLung")
        Me.colLung.Name = "colLung"
        Me.colLung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDp
        '
        Me.colDp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDp.DataPropertyName = "DpStrisciaStr"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LemonChiffon
        Me.colDp.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.colDp, "colDp")
        Me.colDp.Name = "colDp"
        Me.colDp.ReadOnly = True
        Me.colDp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colResa
        '
        Me.colResa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colResa.DataPropertyName = "ResaStrisciaStr"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LemonChiffon
        Me.colResa.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.colResa, "colResa")
        Me.colResa.Name = "colResa"
        Me.colResa.ReadOnly = True
        Me.colResa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colContH2O
        '
        Me.colContH2O.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colContH2O.DataPropertyName = "ContH2OStrisciaStr"
        resources.ApplyResources(Me.colContH2O, "colContH2O")
        Me.colContH2O.Name = "colContH2O"
        Me.colContH2O.ReadOnly = True
        '
        'colTipo
        '
        Me.colTipo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTipo.DataPropertyName = "TipoAndataRitornoStr"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LemonChiffon
        Me.colTipo.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.colTipo, "colTipo")
        Me.colTipo.Name = "colTipo"
        Me.colTipo.ReadOnly = True
        Me.colTipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colOrient
        '
        Me.colOrient.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colOrient.DataPropertyName = "OrientamentoStr"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LemonChiffon
        Me.colOrient.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.colOrient, "colOrient")
        Me.colOrient.Name = "colOrient"
        Me.colOrient.ReadOnly = True
        Me.colOrient.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'frmEditLineeTermostrisce
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.grpDatiCalcolo)
        Me.Controls.Add(Me.grpDatiZona)
        Me.Controls.Add(Me.pnlSottozone)
        Me.Controls.Add(Me.pnlElencoLinee)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmEditLineeTermostrisce"
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        CType(Me.grdLinee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlElencoLinee.ResumeLayout(False)
        Me.pnlElencoLinee.PerformLayout()
        Me.pnlSottozone.ResumeLayout(False)
        Me.pnlSottozone.PerformLayout()
        CType(Me.grdSottozone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDatiZona.ResumeLayout(False)
        Me.pnlDatiZona.ResumeLayout(False)
        Me.grpDatiCalcolo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.imgWarFabbisogno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAnnulla As Button
    Friend WithEvents grdLinee As ECGrid.UecDataGridView
    Friend WithEvents lblElencoLinee As Label
    Friend WithEvents pnlElencoLinee As Panel
    Friend WithEvents pnlSottozone As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents grdSottozone As ECGrid.UecDataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents grpDatiZona As GroupBox
    Friend WithEvents pnlDatiZona As Panel
    Friend WithEvents txtDescZona As uecText
    Friend WithEvents Label2 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtNumeroZona As uecText
    Friend WithEvents Label3 As Label
    Friend WithEvents txtLargZona As uecText
    Friend WithEvents txtLungZona As uecText
    Friend WithEvents Label7 As Label
    Friend WithEvents grpDatiCalcolo As GroupBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents txtContH2O As uecText
    Friend WithEvents Label4 As Label
    Friend WithEvents txtResaTot As uecText
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtDPMax As uecText
    Friend WithEvents Label12 As Label
    Friend WithEvents imgWarFabbisogno As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents colNumStr As DataGridViewTextBoxColumn
    Friend WithEvents colLung As DataGridViewTextBoxColumn
    Friend WithEvents colDp As DataGridViewTextBoxColumn
    Friend WithEvents colResa As DataGridViewTextBoxColumn
    Friend WithEvents colContH2O As DataGridViewTextBoxColumn
    Friend WithEvents colTipo As DataGridViewTextBoxColumn
    Friend WithEvents colOrient As DataGridViewTextBoxColumn
End Class
End Namespace
