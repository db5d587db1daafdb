Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTermostriscia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTermostriscia))
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnCalcola = New System.Windows.Forms.Button()
        Me.txtNumeroZona = New Valvano.uecText()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAltezzaTerms = New Valvano.uecText()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.imgWarInterasse = New System.Windows.Forms.PictureBox()
        Me.imgWarPortata = New System.Windows.Forms.PictureBox()
        Me.imgWarFabbisogno = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtContH2O = New Valvano.uecText()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtPortata = New Valvano.uecText()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtInterasse = New Valvano.uecText()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDp = New Valvano.uecText()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtResaTot = New Valvano.uecText()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtResaM = New Valvano.uecText()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtFabZona = New Valvano.uecText()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblDoppie = New System.Windows.Forms.Label()
        Me.txtModello = New Valvano.uecText()
        Me.txtNumLinee = New Valvano.uecText()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbModello = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rbCalcDaNumMod = New System.Windows.Forms.RadioButton()
        Me.rbCalcDaMod = New System.Windows.Forms.RadioButton()
        Me.rbCalcDaNum = New System.Windows.Forms.RadioButton()
        Me.rbSceltaAuto = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLargZona = New Valvano.uecText()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLungZona = New Valvano.uecText()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDescZona = New Valvano.uecText()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtZone = New Valvano.uecText()
        Me.pnlLunghLinee = New System.Windows.Forms.Panel()
        Me.txtLungLinee = New Valvano.uecText()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMaxLungLinee = New Valvano.uecText()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbD = New System.Windows.Forms.RadioButton()
        Me.rbDSerie = New System.Windows.Forms.RadioButton()
        Me.rbB = New System.Windows.Forms.RadioButton()
        Me.rbBAbb = New System.Windows.Forms.RadioButton()
        Me.rbBSerie = New System.Windows.Forms.RadioButton()
        Me.pbTipoCollegamento = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmbOrientamentoTermos = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlCommands.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.imgWarInterasse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarPortata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarFabbisogno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlLunghLinee.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbTipoCollegamento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'btnCalcola
        '
        resources.ApplyResources(Me.btnCalcola, "btnCalcola")
        Me.btnCalcola.Name = "btnCalcola"
        Me.btnCalcola.UseVisualStyleBackColor = True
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtAltezzaTerms
        '
        resources.ApplyResources(Me.txtAltezzaTerms, "txtAltezzaTerms")
        Me.txtAltezzaTerms.Alarm = False
        Me.txtAltezzaTerms.AutoSizeMode = False
        Me.txtAltezzaTerms.BackColor = System.Drawing.SystemColors.Window
        Me.txtAltezzaTerms.BorderColor = System.Drawing.Color.Black
        Me.txtAltezzaTerms.ComboSql = Nothing
        Me.txtAltezzaTerms.CommandType = Valvano.uecText.eCmdType.None
        Me.txtAltezzaTerms.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtAltezzaTerms.CustomComboCtrl = Nothing
        Me.txtAltezzaTerms.DisplayValue = Nothing
        Me.txtAltezzaTerms.DroppedDown = False
        Me.txtAltezzaTerms.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtAltezzaTerms.Image = Nothing
        Me.txtAltezzaTerms.MaxDropDownItems = 1
        Me.txtAltezzaTerms.MaxLength = 255
        Me.txtAltezzaTerms.MaxValue = 0!
        Me.txtAltezzaTerms.MinValue = 0!
        Me.txtAltezzaTerms.Name = "txtAltezzaTerms"
        Me.txtAltezzaTerms.ReadOnly = False
        Me.txtAltezzaTerms.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtAltezzaTerms.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAltezzaTerms.ReadWrite = True
        Me.txtAltezzaTerms.SelectedIndex = -1
        Me.txtAltezzaTerms.SelectedValue = Nothing
        Me.txtAltezzaTerms.SelectionStart = 0
        Me.txtAltezzaTerms.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtAltezzaTerms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAltezzaTerms.TextD = 0R
        Me.txtAltezzaTerms.TextFormat = "0"
        Me.txtAltezzaTerms.TextL = CType(0, Long)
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
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.imgWarInterasse)
        Me.GroupBox2.Controls.Add(Me.imgWarPortata)
        Me.GroupBox2.Controls.Add(Me.imgWarFabbisogno)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.txtContH2O)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtPortata)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtInterasse)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtDp)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtResaTot)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtResaM)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'imgWarInterasse
        '
        resources.ApplyResources(Me.imgWarInterasse, "imgWarInterasse")
        Me.imgWarInterasse.Name = "imgWarInterasse"
        Me.imgWarInterasse.TabStop = False
        '
        'imgWarPortata
        '
        resources.ApplyResources(Me.imgWarPortata, "imgWarPortata")
        Me.imgWarPortata.Name = "imgWarPortata"
        Me.imgWarPortata.TabStop = False
        '
        'imgWarFabbisogno
        '
        resources.ApplyResources(Me.imgWarFabbisogno, "imgWarFabbisogno")
        Me.imgWarFabbisogno.Name = "imgWarFabbisogno"
        Me.imgWarFabbisogno.TabStop = False
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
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
        Me.txtContH2O.TextFormat = "0.0"
        Me.txtContH2O.TextL = CType(0, Long)
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'txtPortata
        '
        resources.ApplyResources(Me.txtPortata, "txtPortata")
        Me.txtPortata.Alarm = False
        Me.txtPortata.AutoSizeMode = False
        Me.txtPortata.BackColor = System.Drawing.SystemColors.Window
        Me.txtPortata.BorderColor = System.Drawing.Color.Black
        Me.txtPortata.ComboSql = Nothing
        Me.txtPortata.CommandType = Valvano.uecText.eCmdType.None
        Me.txtPortata.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtPortata.CustomComboCtrl = Nothing
        Me.txtPortata.DisplayValue = Nothing
        Me.txtPortata.DroppedDown = False
        Me.txtPortata.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtPortata.Image = Nothing
        Me.txtPortata.MaxDropDownItems = 1
        Me.txtPortata.MaxLength = 255
        Me.txtPortata.MaxValue = 0!
        Me.txtPortata.MinValue = 0!
        Me.txtPortata.Name = "txtPortata"
        Me.txtPortata.ReadOnly = True
        Me.txtPortata.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPortata.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPortata.ReadWrite = False
        Me.txtPortata.SelectedIndex = -1
        Me.txtPortata.SelectedValue = Nothing
        Me.txtPortata.SelectionStart = 0
        Me.txtPortata.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtPortata.TabStop = False
        Me.txtPortata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPortata.TextD = 0R
        Me.txtPortata.TextFormat = "0.00"
        Me.txtPortata.TextL = CType(0, Long)
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'txtInterasse
        '
        resources.ApplyResources(Me.txtInterasse, "txtInterasse")
        Me.txtInterasse.Alarm = False
        Me.txtInterasse.AutoSizeMode = False
        Me.txtInterasse.BackColor = System.Drawing.SystemColors.Window
        Me.txtInterasse.BorderColor = System.Drawing.Color.Black
        Me.txtInterasse.ComboSql = Nothing
        Me.txtInterasse.CommandType = Valvano.uecText.eCmdType.None
        Me.txtInterasse.ControlType = Valvano.uecText.eTxtType.DoubleFloatPositiveNotNull
        Me.txtInterasse.CustomComboCtrl = Nothing
        Me.txtInterasse.DisplayValue = Nothing
        Me.txtInterasse.DroppedDown = False
        Me.txtInterasse.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtInterasse.Image = Nothing
        Me.txtInterasse.MaxDropDownItems = 1
        Me.txtInterasse.MaxLength = 255
        Me.txtInterasse.MaxValue = 0!
        Me.txtInterasse.MinValue = 0!
        Me.txtInterasse.Name = "txtInterasse"
        Me.txtInterasse.ReadOnly = True
        Me.txtInterasse.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtInterasse.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInterasse.ReadWrite = False
        Me.txtInterasse.SelectedIndex = -1
        Me.txtInterasse.SelectedValue = Nothing
        Me.txtInterasse.SelectionStart = 0
        Me.txtInterasse.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtInterasse.TabStop = False
        Me.txtInterasse.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInterasse.TextD = 0R
        Me.txtInterasse.TextFormat = "0.00"
        Me.txtInterasse.TextL = CType(0, Long)
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtDp
        '
        resources.ApplyResources(Me.txtDp, "txtDp")
        Me.txtDp.Alarm = False
        Me.txtDp.AutoSizeMode = False
        Me.txtDp.BackColor = System.Drawing.SystemColors.Window
        Me.txtDp.BorderColor = System.Drawing.Color.Black
        Me.txtDp.ComboSql = Nothing
        Me.txtDp.CommandType = Valvano.uecText.eCmdType.None
        Me.txtDp.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtDp.CustomComboCtrl = Nothing
        Me.txtDp.DisplayValue = Nothing
        Me.txtDp.DroppedDown = False
        Me.txtDp.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtDp.Image = Nothing
        Me.txtDp.MaxDropDownItems = 1
        Me.txtDp.MaxLength = 255
        Me.txtDp.MaxValue = 0!
        Me.txtDp.MinValue = 0!
        Me.txtDp.Name = "txtDp"
        Me.txtDp.ReadOnly = True
        Me.txtDp.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDp.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDp.ReadWrite = False
        Me.txtDp.SelectedIndex = -1
        Me.txtDp.SelectedValue = Nothing
        Me.txtDp.SelectionStart = 0
        Me.txtDp.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtDp.TabStop = False
        Me.txtDp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDp.TextD = 0R
        Me.txtDp.TextFormat = "0"
        Me.txtDp.TextL = CType(0, Long)
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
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
        Me.txtResaTot.TextFormat = "0"
        Me.txtResaTot.TextL = CType(0, Long)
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
        'txtResaM
        '
        resources.ApplyResources(Me.txtResaM, "txtResaM")
        Me.txtResaM.Alarm = False
        Me.txtResaM.AutoSizeMode = False
        Me.txtResaM.BackColor = System.Drawing.SystemColors.Window
        Me.txtResaM.BorderColor = System.Drawing.Color.Black
        Me.txtResaM.ComboSql = Nothing
        Me.txtResaM.CommandType = Valvano.uecText.eCmdType.None
        Me.txtResaM.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtResaM.CustomComboCtrl = Nothing
        Me.txtResaM.DisplayValue = Nothing
        Me.txtResaM.DroppedDown = False
        Me.txtResaM.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtResaM.Image = Nothing
        Me.txtResaM.MaxDropDownItems = 1
        Me.txtResaM.MaxLength = 255
        Me.txtResaM.MaxValue = 0!
        Me.txtResaM.MinValue = 0!
        Me.txtResaM.Name = "txtResaM"
        Me.txtResaM.ReadOnly = True
        Me.txtResaM.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtResaM.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResaM.ReadWrite = False
        Me.txtResaM.SelectedIndex = -1
        Me.txtResaM.SelectedValue = Nothing
        Me.txtResaM.SelectionStart = 0
        Me.txtResaM.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtResaM.TabStop = False
        Me.txtResaM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtResaM.TextD = 0R
        Me.txtResaM.TextFormat = "0.0"
        Me.txtResaM.TextL = CType(0, Long)
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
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
        Me.txtFabZona.ReadOnly = True
        Me.txtFabZona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFabZona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFabZona.ReadWrite = False
        Me.txtFabZona.SelectedIndex = -1
        Me.txtFabZona.SelectedValue = Nothing
        Me.txtFabZona.SelectionStart = 0
        Me.txtFabZona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtFabZona.TabStop = False
        Me.txtFabZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFabZona.TextD = 0R
        Me.txtFabZona.TextFormat = "0"
        Me.txtFabZona.TextL = CType(0, Long)
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lblDoppie)
        Me.GroupBox1.Controls.Add(Me.txtModello)
        Me.GroupBox1.Controls.Add(Me.txtNumLinee)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmbModello)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.rbCalcDaNumMod)
        Me.GroupBox1.Controls.Add(Me.rbCalcDaMod)
        Me.GroupBox1.Controls.Add(Me.rbCalcDaNum)
        Me.GroupBox1.Controls.Add(Me.rbSceltaAuto)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblDoppie
        '
        resources.ApplyResources(Me.lblDoppie, "lblDoppie")
        Me.lblDoppie.Name = "lblDoppie"
        '
        'txtModello
        '
        resources.ApplyResources(Me.txtModello, "txtModello")
        Me.txtModello.Alarm = False
        Me.txtModello.AutoSizeMode = False
        Me.txtModello.BackColor = System.Drawing.SystemColors.Window
        Me.txtModello.BorderColor = System.Drawing.Color.Black
        Me.txtModello.ComboSql = Nothing
        Me.txtModello.CommandType = Valvano.uecText.eCmdType.None
        Me.txtModello.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtModello.CustomComboCtrl = Nothing
        Me.txtModello.DisplayValue = Nothing
        Me.txtModello.DroppedDown = False
        Me.txtModello.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtModello.Image = Nothing
        Me.txtModello.MaxDropDownItems = 1
        Me.txtModello.MaxLength = 255
        Me.txtModello.MaxValue = 0!
        Me.txtModello.MinValue = 0!
        Me.txtModello.Name = "txtModello"
        Me.txtModello.ReadOnly = True
        Me.txtModello.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtModello.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModello.ReadWrite = False
        Me.txtModello.SelectedIndex = -1
        Me.txtModello.SelectedValue = Nothing
        Me.txtModello.SelectionStart = 0
        Me.txtModello.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtModello.TabStop = False
        Me.txtModello.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtModello.TextD = 0R
        Me.txtModello.TextFormat = ""
        Me.txtModello.TextL = CType(0, Long)
        '
        'txtNumLinee
        '
        resources.ApplyResources(Me.txtNumLinee, "txtNumLinee")
        Me.txtNumLinee.Alarm = False
        Me.txtNumLinee.AutoSizeMode = False
        Me.txtNumLinee.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumLinee.BorderColor = System.Drawing.Color.Black
        Me.txtNumLinee.ComboSql = Nothing
        Me.txtNumLinee.CommandType = Valvano.uecText.eCmdType.None
        Me.txtNumLinee.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtNumLinee.CustomComboCtrl = Nothing
        Me.txtNumLinee.DisplayValue = Nothing
        Me.txtNumLinee.DroppedDown = False
        Me.txtNumLinee.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtNumLinee.Image = Nothing
        Me.txtNumLinee.MaxDropDownItems = 1
        Me.txtNumLinee.MaxLength = 255
        Me.txtNumLinee.MaxValue = 0!
        Me.txtNumLinee.MinValue = 0!
        Me.txtNumLinee.Name = "txtNumLinee"
        Me.txtNumLinee.ReadOnly = False
        Me.txtNumLinee.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNumLinee.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumLinee.ReadWrite = True
        Me.txtNumLinee.SelectedIndex = -1
        Me.txtNumLinee.SelectedValue = Nothing
        Me.txtNumLinee.SelectionStart = 0
        Me.txtNumLinee.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtNumLinee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNumLinee.TextD = 0R
        Me.txtNumLinee.TextFormat = "0"
        Me.txtNumLinee.TextL = CType(0, Long)
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'cmbModello
        '
        resources.ApplyResources(Me.cmbModello, "cmbModello")
        Me.cmbModello.AutoCompleteCustomSource.AddRange(New String() {resources.GetString("cmbModello.AutoCompleteCustomSource"), resources.GetString("cmbModello.AutoCompleteCustomSource1"), resources.GetString("cmbModello.AutoCompleteCustomSource2"), resources.GetString("cmbModello.AutoCompleteCustomSource3")})
        Me.cmbModello.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModello.FormattingEnabled = True
        Me.cmbModello.Name = "cmbModello"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'rbCalcDaNumMod
        '
        resources.ApplyResources(Me.rbCalcDaNumMod, "rbCalcDaNumMod")
        Me.rbCalcDaNumMod.Name = "rbCalcDaNumMod"
        Me.rbCalcDaNumMod.TabStop = True
        Me.rbCalcDaNumMod.UseVisualStyleBackColor = True
        '
        'rbCalcDaMod
        '
        resources.ApplyResources(Me.rbCalcDaMod, "rbCalcDaMod")
        Me.rbCalcDaMod.Name = "rbCalcDaMod"
        Me.rbCalcDaMod.TabStop = True
        Me.rbCalcDaMod.UseVisualStyleBackColor = True
        '
        'rbCalcDaNum
        '
        resources.ApplyResources(Me.rbCalcDaNum, "rbCalcDaNum")
        Me.rbCalcDaNum.Name = "rbCalcDaNum"
        Me.rbCalcDaNum.TabStop = True
        Me.rbCalcDaNum.UseVisualStyleBackColor = True
        '
        'rbSceltaAuto
        '
        resources.ApplyResources(Me.rbSceltaAuto, "rbSceltaAuto")
        Me.rbSceltaAuto.Name = "rbSceltaAuto"
        Me.rbSceltaAuto.TabStop = True
        Me.rbSceltaAuto.UseVisualStyleBackColor = True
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
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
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
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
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
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.txtZone)
        Me.GroupBox3.Controls.Add(Me.pnlLunghLinee)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.cmbOrientamentoTermos)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtAltezzaTerms)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'txtZone
        '
        resources.ApplyResources(Me.txtZone, "txtZone")
        Me.txtZone.Alarm = False
        Me.txtZone.AutoSizeMode = False
        Me.txtZone.BackColor = System.Drawing.SystemColors.Window
        Me.txtZone.BorderColor = System.Drawing.Color.Black
        Me.txtZone.ComboSql = Nothing
        Me.txtZone.CommandType = Valvano.uecText.eCmdType.Dialog
        Me.txtZone.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtZone.CustomComboCtrl = Nothing
        Me.txtZone.DisplayValue = Nothing
        Me.txtZone.DroppedDown = False
        Me.txtZone.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtZone.Image = Nothing
        Me.txtZone.MaxDropDownItems = 1
        Me.txtZone.MaxLength = 255
        Me.txtZone.MaxValue = 0!
        Me.txtZone.MinValue = 0!
        Me.txtZone.Name = "txtZone"
        Me.txtZone.ReadOnly = True
        Me.txtZone.ReadOnlyBackColor = System.Drawing.Color.Red
        Me.txtZone.ReadOnlyForeColor = System.Drawing.Color.White
        Me.txtZone.ReadWrite = False
        Me.txtZone.SelectedIndex = -1
        Me.txtZone.SelectedValue = Nothing
        Me.txtZone.SelectionStart = 0
        Me.txtZone.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtZone.TabStop = False
        Me.txtZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtZone.TextD = 0R
        Me.txtZone.TextFormat = ""
        Me.txtZone.TextL = CType(0, Long)
        Me.txtZone.TextS = "No subzones identified"
        '
        'pnlLunghLinee
        '
        resources.ApplyResources(Me.pnlLunghLinee, "pnlLunghLinee")
        Me.pnlLunghLinee.Controls.Add(Me.txtLungLinee)
        Me.pnlLunghLinee.Controls.Add(Me.Label14)
        Me.pnlLunghLinee.Controls.Add(Me.txtMaxLungLinee)
        Me.pnlLunghLinee.Controls.Add(Me.Label11)
        Me.pnlLunghLinee.Controls.Add(Me.Label12)
        Me.pnlLunghLinee.Name = "pnlLunghLinee"
        '
        'txtLungLinee
        '
        resources.ApplyResources(Me.txtLungLinee, "txtLungLinee")
        Me.txtLungLinee.Alarm = False
        Me.txtLungLinee.AutoSizeMode = False
        Me.txtLungLinee.BackColor = System.Drawing.SystemColors.Window
        Me.txtLungLinee.BorderColor = System.Drawing.Color.Black
        Me.txtLungLinee.ComboSql = Nothing
        Me.txtLungLinee.CommandType = Valvano.uecText.eCmdType.None
        Me.txtLungLinee.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtLungLinee.CustomComboCtrl = Nothing
        Me.txtLungLinee.DisplayValue = Nothing
        Me.txtLungLinee.DroppedDown = False
        Me.txtLungLinee.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtLungLinee.Image = Nothing
        Me.txtLungLinee.MaxDropDownItems = 1
        Me.txtLungLinee.MaxLength = 255
        Me.txtLungLinee.MaxValue = 0!
        Me.txtLungLinee.MinValue = 0!
        Me.txtLungLinee.Name = "txtLungLinee"
        Me.txtLungLinee.ReadOnly = False
        Me.txtLungLinee.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtLungLinee.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLungLinee.ReadWrite = True
        Me.txtLungLinee.SelectedIndex = -1
        Me.txtLungLinee.SelectedValue = Nothing
        Me.txtLungLinee.SelectionStart = 0
        Me.txtLungLinee.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtLungLinee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLungLinee.TextD = 0R
        Me.txtLungLinee.TextFormat = "0"
        Me.txtLungLinee.TextL = CType(0, Long)
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'txtMaxLungLinee
        '
        resources.ApplyResources(Me.txtMaxLungLinee, "txtMaxLungLinee")
        Me.txtMaxLungLinee.Alarm = False
        Me.txtMaxLungLinee.AutoSizeMode = False
        Me.txtMaxLungLinee.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxLungLinee.BorderColor = System.Drawing.Color.Black
        Me.txtMaxLungLinee.ComboSql = Nothing
        Me.txtMaxLungLinee.CommandType = Valvano.uecText.eCmdType.None
        Me.txtMaxLungLinee.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtMaxLungLinee.CustomComboCtrl = Nothing
        Me.txtMaxLungLinee.DisplayValue = Nothing
        Me.txtMaxLungLinee.DroppedDown = False
        Me.txtMaxLungLinee.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtMaxLungLinee.Image = Nothing
        Me.txtMaxLungLinee.MaxDropDownItems = 1
        Me.txtMaxLungLinee.MaxLength = 255
        Me.txtMaxLungLinee.MaxValue = 0!
        Me.txtMaxLungLinee.MinValue = 0!
        Me.txtMaxLungLinee.Name = "txtMaxLungLinee"
        Me.txtMaxLungLinee.ReadOnly = True
        Me.txtMaxLungLinee.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMaxLungLinee.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxLungLinee.ReadWrite = False
        Me.txtMaxLungLinee.SelectedIndex = -1
        Me.txtMaxLungLinee.SelectedValue = Nothing
        Me.txtMaxLungLinee.SelectionStart = 0
        Me.txtMaxLungLinee.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtMaxLungLinee.TabStop = False
        Me.txtMaxLungLinee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaxLungLinee.TextD = 0R
        Me.txtMaxLungLinee.TextFormat = "0"
        Me.txtMaxLungLinee.TextL = CType(0, Long)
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
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Controls.Add(Me.pbTipoCollegamento)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.rbD)
        Me.Panel1.Controls.Add(Me.rbDSerie)
        Me.Panel1.Controls.Add(Me.rbB)
        Me.Panel1.Controls.Add(Me.rbBAbb)
        Me.Panel1.Controls.Add(Me.rbBSerie)
        Me.Panel1.Name = "Panel1"
        '
        'rbD
        '
        resources.ApplyResources(Me.rbD, "rbD")
        Me.rbD.Name = "rbD"
        Me.rbD.TabStop = True
        Me.rbD.UseVisualStyleBackColor = True
        '
        'rbDSerie
        '
        resources.ApplyResources(Me.rbDSerie, "rbDSerie")
        Me.rbDSerie.Name = "rbDSerie"
        Me.rbDSerie.TabStop = True
        Me.rbDSerie.UseVisualStyleBackColor = True
        '
        'rbB
        '
        resources.ApplyResources(Me.rbB, "rbB")
        Me.rbB.Name = "rbB"
        Me.rbB.TabStop = True
        Me.rbB.UseVisualStyleBackColor = True
        '
        'rbBAbb
        '
        resources.ApplyResources(Me.rbBAbb, "rbBAbb")
        Me.rbBAbb.Name = "rbBAbb"
        Me.rbBAbb.TabStop = True
        Me.rbBAbb.UseVisualStyleBackColor = True
        '
        'rbBSerie
        '
        resources.ApplyResources(Me.rbBSerie, "rbBSerie")
        Me.rbBSerie.Name = "rbBSerie"
        Me.rbBSerie.TabStop = True
        Me.rbBSerie.UseVisualStyleBackColor = True
        '
        'pbTipoCollegamento
        '
        resources.ApplyResources(Me.pbTipoCollegamento, "pbTipoCollegamento")
        Me.pbTipoCollegamento.BackColor = System.Drawing.Color.White
        Me.pbTipoCollegamento.Image = My.Resources.Resources.D
        Me.pbTipoCollegamento.Name = "pbTipoCollegamento"
        Me.pbTipoCollegamento.TabStop = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'cmbOrientamentoTermos
        '
        resources.ApplyResources(Me.cmbOrientamentoTermos, "cmbOrientamentoTermos")
        Me.cmbOrientamentoTermos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrientamentoTermos.FormattingEnabled = True
        Me.cmbOrientamentoTermos.Name = "cmbOrientamentoTermos"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'frmTermostriscia
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCalcola)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtDescZona)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNumeroZona)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtFabZona)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtLargZona)
        Me.Controls.Add(Me.txtLungZona)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmTermostriscia"
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.imgWarInterasse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarPortata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarFabbisogno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.pnlLunghLinee.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pbTipoCollegamento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtNumeroZona As Valvano.uecText
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAltezzaTerms As Valvano.uecText
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLargZona As Valvano.uecText
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLungZona As Valvano.uecText
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDescZona As Valvano.uecText
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pbTipoCollegamento As System.Windows.Forms.PictureBox
    Friend WithEvents rbBSerie As System.Windows.Forms.RadioButton
    Friend WithEvents rbBAbb As System.Windows.Forms.RadioButton
    Friend WithEvents rbB As System.Windows.Forms.RadioButton
    Friend WithEvents rbDSerie As System.Windows.Forms.RadioButton
    Friend WithEvents rbD As System.Windows.Forms.RadioButton
    Friend WithEvents txtNumLinee As Valvano.uecText
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbModello As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rbCalcDaNumMod As System.Windows.Forms.RadioButton
    Friend WithEvents rbCalcDaMod As System.Windows.Forms.RadioButton
    Friend WithEvents rbCalcDaNum As System.Windows.Forms.RadioButton
    Friend WithEvents rbSceltaAuto As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMaxLungLinee As Valvano.uecText
    Friend WithEvents txtLungLinee As Valvano.uecText
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtContH2O As Valvano.uecText
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtPortata As Valvano.uecText
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtInterasse As Valvano.uecText
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDp As Valvano.uecText
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtFabZona As Valvano.uecText
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtResaTot As Valvano.uecText
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtResaM As Valvano.uecText
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbOrientamentoTermos As System.Windows.Forms.ComboBox
    Friend WithEvents btnCalcola As System.Windows.Forms.Button
    Friend WithEvents imgWarInterasse As System.Windows.Forms.PictureBox
    Friend WithEvents imgWarPortata As System.Windows.Forms.PictureBox
    Friend WithEvents imgWarFabbisogno As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtModello As Valvano.uecText
    Friend WithEvents txtZone As Valvano.uecText
    Friend WithEvents pnlLunghLinee As System.Windows.Forms.Panel
    Friend WithEvents lblDoppie As System.Windows.Forms.Label
End Class
End Namespace
