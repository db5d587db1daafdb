Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZonaIGA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZonaIGA))
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.txtVol = New Valvano.uecText()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbTempAmb = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbAltezza = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSupPianta = New Valvano.uecText()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDesc = New Valvano.uecText()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFabbisogno = New Valvano.uecText()
        Me.lblFabbisogno = New System.Windows.Forms.Label()
        Me.lblFabbisognoUM = New System.Windows.Forms.Label()
        Me.pnlDatiGeom = New System.Windows.Forms.Panel()
        Me.lblTotZone = New System.Windows.Forms.Label()
        Me.lblTotZoneUM = New System.Windows.Forms.Label()
        Me.txtTotZone = New Valvano.uecText()
        Me.pnlFabbisDaPercent = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFabbisDaPercent = New Valvano.uecText()
        Me.imgWarFabbisogno = New System.Windows.Forms.PictureBox()
        Me.txtNumZona = New Valvano.uecText()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlCommands.SuspendLayout()
        Me.pnlDatiGeom.SuspendLayout()
        Me.pnlFabbisDaPercent.SuspendLayout()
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
        Me.txtVol.MaxDropDownItems = CType(1, Short)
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
        Me.txtVol.TextFormat = "0.0"
        Me.txtVol.TextL = CType(0, Long)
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
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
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
        'cmbAltezza
        '
        resources.ApplyResources(Me.cmbAltezza, "cmbAltezza")
        Me.cmbAltezza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAltezza.FormattingEnabled = True
        Me.cmbAltezza.Items.AddRange(New Object() {resources.GetString("cmbAltezza.Items"), resources.GetString("cmbAltezza.Items1"), resources.GetString("cmbAltezza.Items2"), resources.GetString("cmbAltezza.Items3"), resources.GetString("cmbAltezza.Items4"), resources.GetString("cmbAltezza.Items5"), resources.GetString("cmbAltezza.Items6"), resources.GetString("cmbAltezza.Items7"), resources.GetString("cmbAltezza.Items8"), resources.GetString("cmbAltezza.Items9"), resources.GetString("cmbAltezza.Items10"), resources.GetString("cmbAltezza.Items11"), resources.GetString("cmbAltezza.Items12"), resources.GetString("cmbAltezza.Items13"), resources.GetString("cmbAltezza.Items14"), resources.GetString("cmbAltezza.Items15"), resources.GetString("cmbAltezza.Items16"), resources.GetString("cmbAltezza.Items17"), resources.GetString("cmbAltezza.Items18"), resources.GetString("cmbAltezza.Items19"), resources.GetString("cmbAltezza.Items20"), resources.GetString("cmbAltezza.Items21"), resources.GetString("cmbAltezza.Items22"), resources.GetString("cmbAltezza.Items23"), resources.GetString("cmbAltezza.Items24"), resources.GetString("cmbAltezza.Items25"), resources.GetString("cmbAltezza.Items26"), resources.GetString("cmbAltezza.Items27")})
        Me.cmbAltezza.Name = "cmbAltezza"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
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
        Me.txtSupPianta.MaxDropDownItems = CType(1, Short)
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
        Me.txtSupPianta.TextFormat = "0.0"
        Me.txtSupPianta.TextL = CType(0, Long)
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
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
        Me.txtDesc.MaxDropDownItems = CType(1, Short)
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtFabbisogno
        '
        resources.ApplyResources(Me.txtFabbisogno, "txtFabbisogno")
        Me.txtFabbisogno.Alarm = False
        Me.txtFabbisogno.AutoSizeMode = False
        Me.txtFabbisogno.BackColor = System.Drawing.SystemColors.Window
        Me.txtFabbisogno.BorderColor = System.Drawing.Color.Black
        Me.txtFabbisogno.ComboSql = Nothing
        Me.txtFabbisogno.CommandType = Valvano.uecText.eCmdType.None
        Me.txtFabbisogno.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtFabbisogno.CustomComboCtrl = Nothing
        Me.txtFabbisogno.DisplayValue = Nothing
        Me.txtFabbisogno.DroppedDown = False
        Me.txtFabbisogno.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtFabbisogno.Image = Nothing
        Me.txtFabbisogno.MaxDropDownItems = CType(1, Short)
        Me.txtFabbisogno.MaxLength = 255
        Me.txtFabbisogno.MaxValue = 0!
        Me.txtFabbisogno.MinValue = 0!
        Me.txtFabbisogno.Name = "txtFabbisogno"
        Me.txtFabbisogno.ReadOnly = False
        Me.txtFabbisogno.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFabbisogno.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFabbisogno.ReadWrite = True
        Me.txtFabbisogno.SelectedIndex = -1
        Me.txtFabbisogno.SelectedValue = Nothing
        Me.txtFabbisogno.SelectionStart = 0
        Me.txtFabbisogno.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtFabbisogno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFabbisogno.TextD = 0R
        Me.txtFabbisogno.TextFormat = "0.0"
        Me.txtFabbisogno.TextL = CType(0, Long)
        '
        'lblFabbisogno
        '
        resources.ApplyResources(Me.lblFabbisogno, "lblFabbisogno")
        Me.lblFabbisogno.Name = "lblFabbisogno"
        '
        'lblFabbisognoUM
        '
        resources.ApplyResources(Me.lblFabbisognoUM, "lblFabbisognoUM")
        Me.lblFabbisognoUM.Name = "lblFabbisognoUM"
        '
        'pnlDatiGeom
        '
        resources.ApplyResources(Me.pnlDatiGeom, "pnlDatiGeom")
        Me.pnlDatiGeom.Controls.Add(Me.Label3)
        Me.pnlDatiGeom.Controls.Add(Me.txtSupPianta)
        Me.pnlDatiGeom.Controls.Add(Me.Label10)
        Me.pnlDatiGeom.Controls.Add(Me.Label9)
        Me.pnlDatiGeom.Controls.Add(Me.Label1)
        Me.pnlDatiGeom.Controls.Add(Me.txtVol)
        Me.pnlDatiGeom.Name = "pnlDatiGeom"
        '
        'lblTotZone
        '
        resources.ApplyResources(Me.lblTotZone, "lblTotZone")
        Me.lblTotZone.Name = "lblTotZone"
        '
        'lblTotZoneUM
        '
        resources.ApplyResources(Me.lblTotZoneUM, "lblTotZoneUM")
        Me.lblTotZoneUM.Name = "lblTotZoneUM"
        '
        'txtTotZone
        '
        resources.ApplyResources(Me.txtTotZone, "txtTotZone")
        Me.txtTotZone.Alarm = False
        Me.txtTotZone.AutoSizeMode = False
        Me.txtTotZone.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotZone.BorderColor = System.Drawing.Color.Black
        Me.txtTotZone.ComboSql = Nothing
        Me.txtTotZone.CommandType = Valvano.uecText.eCmdType.None
        Me.txtTotZone.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtTotZone.CustomComboCtrl = Nothing
        Me.txtTotZone.DisplayValue = Nothing
        Me.txtTotZone.DroppedDown = False
        Me.txtTotZone.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtTotZone.Image = Nothing
        Me.txtTotZone.MaxDropDownItems = CType(1, Short)
        Me.txtTotZone.MaxLength = 255
        Me.txtTotZone.MaxValue = 0!
        Me.txtTotZone.MinValue = 0!
        Me.txtTotZone.Name = "txtTotZone"
        Me.txtTotZone.ReadOnly = True
        Me.txtTotZone.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTotZone.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTotZone.ReadWrite = False
        Me.txtTotZone.SelectedIndex = -1
        Me.txtTotZone.SelectedValue = Nothing
        Me.txtTotZone.SelectionStart = 0
        Me.txtTotZone.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtTotZone.TabStop = False
        Me.txtTotZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotZone.TextD = 0R
        Me.txtTotZone.TextFormat = "0.0"
        Me.txtTotZone.TextL = CType(0, Long)
        '
        'pnlFabbisDaPercent
        '
        resources.ApplyResources(Me.pnlFabbisDaPercent, "pnlFabbisDaPercent")
        Me.pnlFabbisDaPercent.Controls.Add(Me.Label6)
        Me.pnlFabbisDaPercent.Controls.Add(Me.Label4)
        Me.pnlFabbisDaPercent.Controls.Add(Me.txtFabbisDaPercent)
        Me.pnlFabbisDaPercent.Name = "pnlFabbisDaPercent"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtFabbisDaPercent
        '
        resources.ApplyResources(Me.txtFabbisDaPercent, "txtFabbisDaPercent")
        Me.txtFabbisDaPercent.Alarm = False
        Me.txtFabbisDaPercent.AutoSizeMode = False
        Me.txtFabbisDaPercent.BackColor = System.Drawing.SystemColors.Window
        Me.txtFabbisDaPercent.BorderColor = System.Drawing.Color.Black
        Me.txtFabbisDaPercent.ComboSql = Nothing
        Me.txtFabbisDaPercent.CommandType = Valvano.uecText.eCmdType.None
        Me.txtFabbisDaPercent.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtFabbisDaPercent.CustomComboCtrl = Nothing
        Me.txtFabbisDaPercent.DisplayValue = Nothing
        Me.txtFabbisDaPercent.DroppedDown = False
        Me.txtFabbisDaPercent.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtFabbisDaPercent.Image = Nothing
        Me.txtFabbisDaPercent.MaxDropDownItems = CType(1, Short)
        Me.txtFabbisDaPercent.MaxLength = 255
        Me.txtFabbisDaPercent.MaxValue = 0!
        Me.txtFabbisDaPercent.MinValue = 0!
        Me.txtFabbisDaPercent.Name = "txtFabbisDaPercent"
        Me.txtFabbisDaPercent.ReadOnly = True
        Me.txtFabbisDaPercent.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFabbisDaPercent.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFabbisDaPercent.ReadWrite = False
        Me.txtFabbisDaPercent.SelectedIndex = -1
        Me.txtFabbisDaPercent.SelectedValue = Nothing
        Me.txtFabbisDaPercent.SelectionStart = 0
        Me.txtFabbisDaPercent.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtFabbisDaPercent.TabStop = False
        Me.txtFabbisDaPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFabbisDaPercent.TextD = 0R
        Me.txtFabbisDaPercent.TextFormat = "0.0"
        Me.txtFabbisDaPercent.TextL = CType(0, Long)
        '
        'imgWarFabbisogno
        '
        resources.ApplyResources(Me.imgWarFabbisogno, "imgWarFabbisogno")
        Me.imgWarFabbisogno.Name = "imgWarFabbisogno"
        Me.imgWarFabbisogno.TabStop = False
        '
        'txtNumZona
        '
        resources.ApplyResources(Me.txtNumZona, "txtNumZona")
        Me.txtNumZona.Alarm = False
        Me.txtNumZona.AutoSizeMode = False
        Me.txtNumZona.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumZona.BorderColor = System.Drawing.Color.Black
        Me.txtNumZona.ComboSql = Nothing
        Me.txtNumZona.CommandType = Valvano.uecText.eCmdType.None
        Me.txtNumZona.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtNumZona.CustomComboCtrl = Nothing
        Me.txtNumZona.DisplayValue = Nothing
        Me.txtNumZona.DroppedDown = False
        Me.txtNumZona.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtNumZona.Image = Nothing
        Me.txtNumZona.MaxDropDownItems = CType(1, Short)
        Me.txtNumZona.MaxLength = 255
        Me.txtNumZona.MaxValue = 0!
        Me.txtNumZona.MinValue = 0!
        Me.txtNumZona.Name = "txtNumZona"
        Me.txtNumZona.ReadOnly = False
        Me.txtNumZona.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNumZona.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumZona.ReadWrite = True
        Me.txtNumZona.SelectedIndex = -1
        Me.txtNumZona.SelectedValue = Nothing
        Me.txtNumZona.SelectionStart = 0
        Me.txtNumZona.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtNumZona.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNumZona.TextD = 0R
        Me.txtNumZona.TextFormat = "0"
        Me.txtNumZona.TextL = CType(0, Long)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'frmZonaIGA
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtNumZona)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.imgWarFabbisogno)
        Me.Controls.Add(Me.pnlFabbisDaPercent)
        Me.Controls.Add(Me.lblTotZone)
        Me.Controls.Add(Me.lblTotZoneUM)
        Me.Controls.Add(Me.txtTotZone)
        Me.Controls.Add(Me.pnlDatiGeom)
        Me.Controls.Add(Me.lblFabbisognoUM)
        Me.Controls.Add(Me.txtFabbisogno)
        Me.Controls.Add(Me.lblFabbisogno)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbTempAmb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbAltezza)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZonaIGA"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlDatiGeom.ResumeLayout(False)
        Me.pnlFabbisDaPercent.ResumeLayout(False)
        CType(Me.imgWarFabbisogno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtVol As Valvano.uecText
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbTempAmb As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbAltezza As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSupPianta As Valvano.uecText
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As Valvano.uecText
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFabbisogno As Valvano.uecText
    Friend WithEvents lblFabbisogno As System.Windows.Forms.Label
    Friend WithEvents lblFabbisognoUM As System.Windows.Forms.Label
    Friend WithEvents pnlDatiGeom As System.Windows.Forms.Panel
    Friend WithEvents lblTotZone As System.Windows.Forms.Label
    Friend WithEvents lblTotZoneUM As System.Windows.Forms.Label
    Friend WithEvents txtTotZone As Valvano.uecText
    Friend WithEvents pnlFabbisDaPercent As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFabbisDaPercent As Valvano.uecText
    Friend WithEvents imgWarFabbisogno As System.Windows.Forms.PictureBox
    Friend WithEvents txtNumZona As Valvano.uecText
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
End Namespace
