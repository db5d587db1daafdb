Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZona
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZona))
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnSuc = New System.Windows.Forms.Button()
        Me.btnPrec = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumero = New Valvano.uecText()
        Me.txtDesc = New Valvano.uecText()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSupPianta = New Valvano.uecText()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbAltezza = New System.Windows.Forms.ComboBox()
        Me.gbTipoCalcolo = New System.Windows.Forms.GroupBox()
        Me.pnlCalcPerc = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtPerc_SumPerc = New Valvano.uecText()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPerc_Zona = New Valvano.uecText()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFabTot = New Valvano.uecText()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblCalcPerc = New System.Windows.Forms.Label()
        Me.txtFabZona = New Valvano.uecText()
        Me.lblCalcVol = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblCalcQ = New System.Windows.Forms.Label()
        Me.pnlCalcVol = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtVol_SumVol = New Valvano.uecText()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtVol_Zona = New Valvano.uecText()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLung = New Valvano.uecText()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLarg = New Valvano.uecText()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbTempAmb = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtVol = New Valvano.uecText()
        Me.pnlCommands.SuspendLayout()
        Me.gbTipoCalcolo.SuspendLayout()
        Me.pnlCalcPerc.SuspendLayout()
        Me.pnlCalcVol.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.Caption = ""
        Me.pnlCommands.Controls.Add(Me.btnSuc)
        Me.pnlCommands.Controls.Add(Me.btnPrec)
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
        'btnSuc
        '
        resources.ApplyResources(Me.btnSuc, "btnSuc")
        Me.btnSuc.Image = My.Resources.arrow_next
        Me.btnSuc.Name = "btnSuc"
        Me.btnSuc.UseVisualStyleBackColor = True
        '
        'btnPrec
        '
        resources.ApplyResources(Me.btnPrec, "btnPrec")
        Me.btnPrec.Image = My.Resources.arrow_prev
        Me.btnPrec.Name = "btnPrec"
        Me.btnPrec.UseVisualStyleBackColor = True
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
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
        Me.txtNumero.ControlType = Valvano.uecText.eTxtType.Numerico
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
        Me.txtNumero.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtNumero.TabStop = False
        Me.txtNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNumero.TextD = 0R
        Me.txtNumero.TextFormat = "0"
        Me.txtNumero.TextL = CType(0, Long)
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
        Me.txtDesc.ReadOnly = False
        Me.txtDesc.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDesc.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc.ReadWrite = True
        Me.txtDesc.SelectedIndex = -1
        Me.txtDesc.SelectedValue = Nothing
        Me.txtDesc.SelectionStart = 0
        Me.txtDesc.SubstCR = Valvano.uecText.eSubstCR.Blanck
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
        'txtSupPianta
        '
        resources.ApplyResources(Me.txtSupPianta, "txtSupPianta")
        Me.txtSupPianta.Alarm = False
        Me.txtSupPianta.AutoSizeMode = False
        Me.txtSupPianta.BackColor = System.Drawing.SystemColors.Window
        Me.txtSupPianta.BorderColor = System.Drawing.Color.Black
        Me.txtSupPianta.ComboSql = Nothing
        Me.txtSupPianta.CommandType = Valvano.uecText.eCmdType.None
        Me.txtSupPianta.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtSupPianta.CustomComboCtrl = Nothing
        Me.txtSupPianta.DisplayValue = Nothing
        Me.txtSupPianta.DroppedDown = False
        Me.txtSupPianta.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtSupPianta.Image = Nothing
        Me.txtSupPianta.MaxDropDownItems = 1
        Me.txtSupPianta.MaxLength = 255
        Me.txtSupPianta.MaxValue = 0!
        Me.txtSupPianta.MinValue = 0!
        Me.txtSupPianta.Name = "txtSupPianta"
        Me.txtSupPianta.ReadOnly = True
        Me.txtSupPianta.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSupPianta.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSupPianta.ReadWrite = False
        Me.txtSupPianta.SelectedIndex = -1
        Me.txtSupPianta.SelectedValue = Nothing
        Me.txtSupPianta.SelectionStart = 0
        Me.txtSupPianta.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtSupPianta.TabStop = False
        Me.txtSupPianta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSupPianta.TextD = 0R
        Me.txtSupPianta.TextFormat = "0"
        Me.txtSupPianta.TextL = CType(0, Long)
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbAltezza
        '
        resources.ApplyResources(Me.cmbAltezza, "cmbAltezza")
        Me.cmbAltezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAltezza.FormattingEnabled = True
        Me.cmbAltezza.Items.AddRange(New Object() {resources.GetString("cmbAltezza.Items"), resources.GetString("cmbAltezza.Items1"), resources.GetString("cmbAltezza.Items2"), resources.GetString("cmbAltezza.Items3"), resources.GetString("cmbAltezza.Items4"), resources.GetString("cmbAltezza.Items5"), resources.GetString("cmbAltezza.Items6"), resources.GetString("cmbAltezza.Items7"), resources.GetString("cmbAltezza.Items8"), resources.GetString("cmbAltezza.Items9"), resources.GetString("cmbAltezza.Items10"), resources.GetString("cmbAltezza.Items11"), resources.GetString("cmbAltezza.Items12"), resources.GetString("cmbAltezza.Items13"), resources.GetString("cmbAltezza.Items14"), resources.GetString("cmbAltezza.Items15"), resources.GetString("cmbAltezza.Items16"), resources.GetString("cmbAltezza.Items17"), resources.GetString("cmbAltezza.Items18"), resources.GetString("cmbAltezza.Items19"), resources.GetString("cmbAltezza.Items20"), resources.GetString("cmbAltezza.Items21"), resources.GetString("cmbAltezza.Items22"), resources.GetString("cmbAltezza.Items23"), resources.GetString("cmbAltezza.Items24"), resources.GetString("cmbAltezza.Items25"), resources.GetString("cmbAltezza.Items26"), resources.GetString("cmbAltezza.Items27")})
        Me.cmbAltezza.Name = "cmbAltezza"
        '
        'gbTipoCalcolo
        '
        resources.ApplyResources(Me.gbTipoCalcolo, "gbTipoCalcolo")
        Me.gbTipoCalcolo.Controls.Add(Me.pnlCalcPerc)
        Me.gbTipoCalcolo.Controls.Add(Me.Label18)
        Me.gbTipoCalcolo.Controls.Add(Me.Label16)
        Me.gbTipoCalcolo.Controls.Add(Me.txtFabTot)
        Me.gbTipoCalcolo.Controls.Add(Me.Label19)
        Me.gbTipoCalcolo.Controls.Add(Me.lblCalcPerc)
        Me.gbTipoCalcolo.Controls.Add(Me.txtFabZona)
        Me.gbTipoCalcolo.Controls.Add(Me.lblCalcVol)
        Me.gbTipoCalcolo.Controls.Add(Me.Label17)
        Me.gbTipoCalcolo.Controls.Add(Me.lblCalcQ)
        Me.gbTipoCalcolo.Controls.Add(Me.pnlCalcVol)
        Me.gbTipoCalcolo.Name = "gbTipoCalcolo"
        Me.gbTipoCalcolo.TabStop = False
        '
        'pnlCalcPerc
        '
        resources.ApplyResources(Me.pnlCalcPerc, "pnlCalcPerc")
        Me.pnlCalcPerc.Controls.Add(Me.Label26)
        Me.pnlCalcPerc.Controls.Add(Me.txtPerc_SumPerc)
        Me.pnlCalcPerc.Controls.Add(Me.Label27)
        Me.pnlCalcPerc.Controls.Add(Me.Label28)
        Me.pnlCalcPerc.Controls.Add(Me.txtPerc_Zona)
        Me.pnlCalcPerc.Controls.Add(Me.Label29)
        Me.pnlCalcPerc.Name = "pnlCalcPerc"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'txtPerc_SumPerc
        '
        resources.ApplyResources(Me.txtPerc_SumPerc, "txtPerc_SumPerc")
        Me.txtPerc_SumPerc.Alarm = False
        Me.txtPerc_SumPerc.AutoSizeMode = False
        Me.txtPerc_SumPerc.BackColor = System.Drawing.SystemColors.Window
        Me.txtPerc_SumPerc.BorderColor = System.Drawing.Color.Black
        Me.txtPerc_SumPerc.ComboSql = Nothing
        Me.txtPerc_SumPerc.CommandType = Valvano.uecText.eCmdType.None
        Me.txtPerc_SumPerc.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtPerc_SumPerc.CustomComboCtrl = Nothing
        Me.txtPerc_SumPerc.DisplayValue = Nothing
        Me.txtPerc_SumPerc.DroppedDown = False
        Me.txtPerc_SumPerc.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtPerc_SumPerc.Image = Nothing
        Me.txtPerc_SumPerc.MaxDropDownItems = 1
        Me.txtPerc_SumPerc.MaxLength = 255
        Me.txtPerc_SumPerc.MaxValue = 0!
        Me.txtPerc_SumPerc.MinValue = 0!
        Me.txtPerc_SumPerc.Name = "txtPerc_SumPerc"
        Me.txtPerc_SumPerc.ReadOnly = True
        Me.txtPerc_SumPerc.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPerc_SumPerc.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPerc_SumPerc.ReadWrite = False
        Me.txtPerc_SumPerc.SelectedIndex = -1
        Me.txtPerc_SumPerc.SelectedValue = Nothing
        Me.txtPerc_SumPerc.SelectionStart = 0
        Me.txtPerc_SumPerc.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtPerc_SumPerc.TabStop = False
        Me.txtPerc_SumPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPerc_SumPerc.TextD = 0R
        Me.txtPerc_SumPerc.TextFormat = "0"
        Me.txtPerc_SumPerc.TextL = CType(0, Long)
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'txtPerc_Zona
        '
        resources.ApplyResources(Me.txtPerc_Zona, "txtPerc_Zona")
        Me.txtPerc_Zona.Alarm = False
        Me.txtPerc_Zona.AutoSizeMode = False
        Me.txtPerc_Zona.BackColor = System.Drawing.SystemColors.Window
        Me.txtPerc_Zona.BorderColor = System.Drawing.Color.Black
        Me.txtPerc_Zona.ComboSql = Nothing
        Me.txtPerc_Zona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtPerc_Zona.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtPerc_Zona.CustomComboCtrl = Nothing
        Me.txtPerc_Zona.DisplayValue = Nothing
        Me.txtPerc_Zona.DroppedDown = False
        Me.txtPerc_Zona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtPerc_Zona.Image = Nothing
        Me.txtPerc_Zona.MaxDropDownItems = 1
        Me.txtPerc_Zona.MaxLength = 255
        Me.txtPerc_Zona.MaxValue = 0!
        Me.txtPerc_Zona.MinValue = 0!
        Me.txtPerc_Zona.Name = "txtPerc_Zona"
        Me.txtPerc_Zona.ReadOnly = False
        Me.txtPerc_Zona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPerc_Zona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPerc_Zona.ReadWrite = True
        Me.txtPerc_Zona.SelectedIndex = -1
        Me.txtPerc_Zona.SelectedValue = Nothing
        Me.txtPerc_Zona.SelectionStart = 0
        Me.txtPerc_Zona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtPerc_Zona.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPerc_Zona.TextD = 0R
        Me.txtPerc_Zona.TextFormat = "0"
        Me.txtPerc_Zona.TextL = CType(0, Long)
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'txtFabTot
        '
        resources.ApplyResources(Me.txtFabTot, "txtFabTot")
        Me.txtFabTot.Alarm = False
        Me.txtFabTot.AutoSizeMode = False
        Me.txtFabTot.BackColor = System.Drawing.SystemColors.Window
        Me.txtFabTot.BorderColor = System.Drawing.Color.Black
        Me.txtFabTot.ComboSql = Nothing
        Me.txtFabTot.CommandType = Valvano.uecText.eCmdType.None
        Me.txtFabTot.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtFabTot.CustomComboCtrl = Nothing
        Me.txtFabTot.DisplayValue = Nothing
        Me.txtFabTot.DroppedDown = False
        Me.txtFabTot.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtFabTot.Image = Nothing
        Me.txtFabTot.MaxDropDownItems = 1
        Me.txtFabTot.MaxLength = 255
        Me.txtFabTot.MaxValue = 0!
        Me.txtFabTot.MinValue = 0!
        Me.txtFabTot.Name = "txtFabTot"
        Me.txtFabTot.ReadOnly = True
        Me.txtFabTot.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFabTot.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFabTot.ReadWrite = False
        Me.txtFabTot.SelectedIndex = -1
        Me.txtFabTot.SelectedValue = Nothing
        Me.txtFabTot.SelectionStart = 0
        Me.txtFabTot.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtFabTot.TabStop = False
        Me.txtFabTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFabTot.TextD = 0R
        Me.txtFabTot.TextFormat = "0"
        Me.txtFabTot.TextL = CType(0, Long)
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'lblCalcPerc
        '
        resources.ApplyResources(Me.lblCalcPerc, "lblCalcPerc")
        Me.lblCalcPerc.Name = "lblCalcPerc"
        '
        'txtFabZona
        '
        resources.ApplyResources(Me.txtFabZona, "txtFabZona")
        Me.txtFabZona.Alarm = False
        Me.txtFabZona.AutoSizeMode = False
        Me.txtFabZona.BackColor = System.Drawing.SystemColors.Window
        Me.txtFabZona.BorderColor = System.Drawing.Color.Black
        Me.txtFabZona.ComboSql = Nothing
        Me.txtFabZona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtFabZona.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtFabZona.CustomComboCtrl = Nothing
        Me.txtFabZona.DisplayValue = Nothing
        Me.txtFabZona.DroppedDown = False
        Me.txtFabZona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtFabZona.Image = Nothing
        Me.txtFabZona.MaxDropDownItems = 1
        Me.txtFabZona.MaxLength = 255
        Me.txtFabZona.MaxValue = 0!
        Me.txtFabZona.MinValue = 0!
        Me.txtFabZona.Name = "txtFabZona"
        Me.txtFabZona.ReadOnly = False
        Me.txtFabZona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFabZona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFabZona.ReadWrite = True
        Me.txtFabZona.SelectedIndex = -1
        Me.txtFabZona.SelectedValue = Nothing
        Me.txtFabZona.SelectionStart = 0
        Me.txtFabZona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtFabZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFabZona.TextD = 0R
        Me.txtFabZona.TextFormat = "0"
        Me.txtFabZona.TextL = CType(0, Long)
        '
        'lblCalcVol
        '
        resources.ApplyResources(Me.lblCalcVol, "lblCalcVol")
        Me.lblCalcVol.Name = "lblCalcVol"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'lblCalcQ
        '
        resources.ApplyResources(Me.lblCalcQ, "lblCalcQ")
        Me.lblCalcQ.Name = "lblCalcQ"
        '
        'pnlCalcVol
        '
        resources.ApplyResources(Me.pnlCalcVol, "pnlCalcVol")
        Me.pnlCalcVol.Controls.Add(Me.Label22)
        Me.pnlCalcVol.Controls.Add(Me.txtVol_SumVol)
        Me.pnlCalcVol.Controls.Add(Me.Label23)
        Me.pnlCalcVol.Controls.Add(Me.Label20)
        Me.pnlCalcVol.Controls.Add(Me.txtVol_Zona)
        Me.pnlCalcVol.Controls.Add(Me.Label21)
        Me.pnlCalcVol.Name = "pnlCalcVol"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtVol_SumVol
        '
        resources.ApplyResources(Me.txtVol_SumVol, "txtVol_SumVol")
        Me.txtVol_SumVol.Alarm = False
        Me.txtVol_SumVol.AutoSizeMode = False
        Me.txtVol_SumVol.BackColor = System.Drawing.SystemColors.Window
        Me.txtVol_SumVol.BorderColor = System.Drawing.Color.Black
        Me.txtVol_SumVol.ComboSql = Nothing
        Me.txtVol_SumVol.CommandType = Valvano.uecText.eCmdType.None
        Me.txtVol_SumVol.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtVol_SumVol.CustomComboCtrl = Nothing
        Me.txtVol_SumVol.DisplayValue = Nothing
        Me.txtVol_SumVol.DroppedDown = False
        Me.txtVol_SumVol.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtVol_SumVol.Image = Nothing
        Me.txtVol_SumVol.MaxDropDownItems = 1
        Me.txtVol_SumVol.MaxLength = 255
        Me.txtVol_SumVol.MaxValue = 0!
        Me.txtVol_SumVol.MinValue = 0!
        Me.txtVol_SumVol.Name = "txtVol_SumVol"
        Me.txtVol_SumVol.ReadOnly = True
        Me.txtVol_SumVol.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtVol_SumVol.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol_SumVol.ReadWrite = False
        Me.txtVol_SumVol.SelectedIndex = -1
        Me.txtVol_SumVol.SelectedValue = Nothing
        Me.txtVol_SumVol.SelectionStart = 0
        Me.txtVol_SumVol.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtVol_SumVol.TabStop = False
        Me.txtVol_SumVol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVol_SumVol.TextD = 0R
        Me.txtVol_SumVol.TextFormat = "0"
        Me.txtVol_SumVol.TextL = CType(0, Long)
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtVol_Zona
        '
        resources.ApplyResources(Me.txtVol_Zona, "txtVol_Zona")
        Me.txtVol_Zona.Alarm = False
        Me.txtVol_Zona.AutoSizeMode = False
        Me.txtVol_Zona.BackColor = System.Drawing.SystemColors.Window
        Me.txtVol_Zona.BorderColor = System.Drawing.Color.Black
        Me.txtVol_Zona.ComboSql = Nothing
        Me.txtVol_Zona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtVol_Zona.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtVol_Zona.CustomComboCtrl = Nothing
        Me.txtVol_Zona.DisplayValue = Nothing
        Me.txtVol_Zona.DroppedDown = False
        Me.txtVol_Zona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtVol_Zona.Image = Nothing
        Me.txtVol_Zona.MaxDropDownItems = 1
        Me.txtVol_Zona.MaxLength = 255
        Me.txtVol_Zona.MaxValue = 0!
        Me.txtVol_Zona.MinValue = 0!
        Me.txtVol_Zona.Name = "txtVol_Zona"
        Me.txtVol_Zona.ReadOnly = True
        Me.txtVol_Zona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtVol_Zona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol_Zona.ReadWrite = False
        Me.txtVol_Zona.SelectedIndex = -1
        Me.txtVol_Zona.SelectedValue = Nothing
        Me.txtVol_Zona.SelectionStart = 0
        Me.txtVol_Zona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtVol_Zona.TabStop = False
        Me.txtVol_Zona.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVol_Zona.TextD = 0R
        Me.txtVol_Zona.TextFormat = "0"
        Me.txtVol_Zona.TextL = CType(0, Long)
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtLung
        '
        resources.ApplyResources(Me.txtLung, "txtLung")
        Me.txtLung.Alarm = False
        Me.txtLung.AutoSizeMode = False
        Me.txtLung.BackColor = System.Drawing.SystemColors.Window
        Me.txtLung.BorderColor = System.Drawing.Color.Black
        Me.txtLung.ComboSql = Nothing
        Me.txtLung.CommandType = Valvano.uecText.eCmdType.None
        Me.txtLung.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtLung.CustomComboCtrl = Nothing
        Me.txtLung.DisplayValue = Nothing
        Me.txtLung.DroppedDown = False
        Me.txtLung.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtLung.Image = Nothing
        Me.txtLung.MaxDropDownItems = 1
        Me.txtLung.MaxLength = 255
        Me.txtLung.MaxValue = 0!
        Me.txtLung.MinValue = 0!
        Me.txtLung.Name = "txtLung"
        Me.txtLung.ReadOnly = False
        Me.txtLung.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtLung.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLung.ReadWrite = True
        Me.txtLung.SelectedIndex = -1
        Me.txtLung.SelectedValue = Nothing
        Me.txtLung.SelectionStart = 0
        Me.txtLung.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtLung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLung.TextD = 0R
        Me.txtLung.TextFormat = "0"
        Me.txtLung.TextL = CType(0, Long)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtLarg
        '
        resources.ApplyResources(Me.txtLarg, "txtLarg")
        Me.txtLarg.Alarm = False
        Me.txtLarg.AutoSizeMode = False
        Me.txtLarg.BackColor = System.Drawing.SystemColors.Window
        Me.txtLarg.BorderColor = System.Drawing.Color.Black
        Me.txtLarg.ComboSql = Nothing
        Me.txtLarg.CommandType = Valvano.uecText.eCmdType.None
        Me.txtLarg.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtLarg.CustomComboCtrl = Nothing
        Me.txtLarg.DisplayValue = Nothing
        Me.txtLarg.DroppedDown = False
        Me.txtLarg.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtLarg.Image = Nothing
        Me.txtLarg.MaxDropDownItems = 1
        Me.txtLarg.MaxLength = 255
        Me.txtLarg.MaxValue = 0!
        Me.txtLarg.MinValue = 0!
        Me.txtLarg.Name = "txtLarg"
        Me.txtLarg.ReadOnly = False
        Me.txtLarg.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtLarg.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLarg.ReadWrite = True
        Me.txtLarg.SelectedIndex = -1
        Me.txtLarg.SelectedValue = Nothing
        Me.txtLarg.SelectionStart = 0
        Me.txtLarg.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtLarg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLarg.TextD = 0R
        Me.txtLarg.TextFormat = "0"
        Me.txtLarg.TextL = CType(0, Long)
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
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
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'cmbTempAmb
        '
        resources.ApplyResources(Me.cmbTempAmb, "cmbTempAmb")
        Me.cmbTempAmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempAmb.FormattingEnabled = True
        Me.cmbTempAmb.Items.AddRange(New Object() {resources.GetString("cmbTempAmb.Items"), resources.GetString("cmbTempAmb.Items1"), resources.GetString("cmbTempAmb.Items2"), resources.GetString("cmbTempAmb.Items3"), resources.GetString("cmbTempAmb.Items4"), resources.GetString("cmbTempAmb.Items5")})
        Me.cmbTempAmb.Name = "cmbTempAmb"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'txtVol
        '
        resources.ApplyResources(Me.txtVol, "txtVol")
        Me.txtVol.Alarm = False
        Me.txtVol.AutoSizeMode = False
        Me.txtVol.BackColor = System.Drawing.SystemColors.Window
        Me.txtVol.BorderColor = System.Drawing.Color.Black
        Me.txtVol.ComboSql = Nothing
        Me.txtVol.CommandType = Valvano.uecText.eCmdType.None
        Me.txtVol.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtVol.CustomComboCtrl = Nothing
        Me.txtVol.DisplayValue = Nothing
        Me.txtVol.DroppedDown = False
        Me.txtVol.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtVol.Image = Nothing
        Me.txtVol.MaxDropDownItems = 1
        Me.txtVol.MaxLength = 255
        Me.txtVol.MaxValue = 0!
        Me.txtVol.MinValue = 0!
        Me.txtVol.Name = "txtVol"
        Me.txtVol.ReadOnly = True
        Me.txtVol.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtVol.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.ReadWrite = False
        Me.txtVol.SelectedIndex = -1
        Me.txtVol.SelectedValue = Nothing
        Me.txtVol.SelectionStart = 0
        Me.txtVol.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtVol.TabStop = False
        Me.txtVol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVol.TextD = 0R
        Me.txtVol.TextFormat = "0"
        Me.txtVol.TextL = CType(0, Long)
        '
        'frmZona
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.txtVol)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbTempAmb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLarg)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLung)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.gbTipoCalcolo)
        Me.Controls.Add(Me.cmbAltezza)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSupPianta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmZona"
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.gbTipoCalcolo.ResumeLayout(False)
        Me.gbTipoCalcolo.PerformLayout()
        Me.pnlCalcPerc.ResumeLayout(False)
        Me.pnlCalcPerc.PerformLayout()
        Me.pnlCalcVol.ResumeLayout(False)
        Me.pnlCalcVol.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumero As Valvano.uecText
    Friend WithEvents txtDesc As Valvano.uecText
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSupPianta As Valvano.uecText
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbAltezza As System.Windows.Forms.ComboBox
    Friend WithEvents gbTipoCalcolo As System.Windows.Forms.GroupBox
    Friend WithEvents pnlCalcPerc As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtPerc_SumPerc As Valvano.uecText
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtPerc_Zona As Valvano.uecText
    Friend WithEvents txtVolume As Valvano.uecText
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents pnlCalcVol As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtFabTot As Valvano.uecText
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtVol_SumVol As Valvano.uecText
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtVol_Zona As Valvano.uecText
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFabZona As Valvano.uecText
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLung As Valvano.uecText
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLarg As Valvano.uecText
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbTempAmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnSuc As System.Windows.Forms.Button
    Friend WithEvents btnPrec As System.Windows.Forms.Button
    Friend WithEvents lblCalcPerc As System.Windows.Forms.Label
    Friend WithEvents lblCalcVol As System.Windows.Forms.Label
    Friend WithEvents lblCalcQ As System.Windows.Forms.Label
    Friend WithEvents txtVol As Valvano.uecText
End Class
End Namespace
