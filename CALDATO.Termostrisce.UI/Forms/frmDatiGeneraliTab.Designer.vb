Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDatiGeneraliTab
    Inherits ECTemplate.ECMDIChild

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatiGeneraliTab))
        Me.pnlScroll = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkTubi28 = New System.Windows.Forms.CheckBox()
        Me.chkTubi18 = New System.Windows.Forms.CheckBox()
        Me.rbTipoSpeciale = New System.Windows.Forms.RadioButton()
        Me.rbTipoStandard = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbSaltoTermico = New System.Windows.Forms.ComboBox()
        Me.cmbTempMand = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpboxDatiGenerali = New System.Windows.Forms.GroupBox()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.txtNote = New Valvano.uecText()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New Valvano.uecText()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblIndirizzoCliente = New System.Windows.Forms.Label()
        Me.txtEdificio = New Valvano.uecText()
        Me.lblNomeClinete = New System.Windows.Forms.Label()
        Me.txtProgettista = New Valvano.uecText()
        Me.pnlScroll.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpboxDatiGenerali.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlScroll
        '
        resources.ApplyResources(Me.pnlScroll, "pnlScroll")
        Me.pnlScroll.Controls.Add(Me.GroupBox1)
        Me.pnlScroll.Controls.Add(Me.GroupBox3)
        Me.pnlScroll.Controls.Add(Me.grpboxDatiGenerali)
        Me.pnlScroll.Name = "pnlScroll"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.chkTubi28)
        Me.GroupBox1.Controls.Add(Me.chkTubi18)
        Me.GroupBox1.Controls.Add(Me.rbTipoSpeciale)
        Me.GroupBox1.Controls.Add(Me.rbTipoStandard)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkTubi28
        '
        resources.ApplyResources(Me.chkTubi28, "chkTubi28")
        Me.chkTubi28.Name = "chkTubi28"
        Me.chkTubi28.UseVisualStyleBackColor = True
        '
        'chkTubi18
        '
        resources.ApplyResources(Me.chkTubi18, "chkTubi18")
        Me.chkTubi18.Name = "chkTubi18"
        Me.chkTubi18.UseVisualStyleBackColor = True
        '
        'rbTipoSpeciale
        '
        resources.ApplyResources(Me.rbTipoSpeciale, "rbTipoSpeciale")
        Me.rbTipoSpeciale.Name = "rbTipoSpeciale"
        Me.rbTipoSpeciale.TabStop = True
        Me.rbTipoSpeciale.Tag = "1"
        Me.rbTipoSpeciale.UseVisualStyleBackColor = True
        '
        'rbTipoStandard
        '
        resources.ApplyResources(Me.rbTipoStandard, "rbTipoStandard")
        Me.rbTipoStandard.Name = "rbTipoStandard"
        Me.rbTipoStandard.TabStop = True
        Me.rbTipoStandard.Tag = "0"
        Me.rbTipoStandard.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.cmbSaltoTermico)
        Me.GroupBox3.Controls.Add(Me.cmbTempMand)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'cmbSaltoTermico
        '
        resources.ApplyResources(Me.cmbSaltoTermico, "cmbSaltoTermico")
        Me.cmbSaltoTermico.FormattingEnabled = True
        Me.cmbSaltoTermico.Name = "cmbSaltoTermico"
        '
        'cmbTempMand
        '
        resources.ApplyResources(Me.cmbTempMand, "cmbTempMand")
        Me.cmbTempMand.FormattingEnabled = True
        Me.cmbTempMand.Name = "cmbTempMand"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'grpboxDatiGenerali
        '
        resources.ApplyResources(Me.grpboxDatiGenerali, "grpboxDatiGenerali")
        Me.grpboxDatiGenerali.Controls.Add(Me.dtpData)
        Me.grpboxDatiGenerali.Controls.Add(Me.txtNote)
        Me.grpboxDatiGenerali.Controls.Add(Me.Label6)
        Me.grpboxDatiGenerali.Controls.Add(Me.txtIndirizzo)
        Me.grpboxDatiGenerali.Controls.Add(Me.Label7)
        Me.grpboxDatiGenerali.Controls.Add(Me.Label5)
        Me.grpboxDatiGenerali.Controls.Add(Me.lblIndirizzoCliente)
        Me.grpboxDatiGenerali.Controls.Add(Me.txtEdificio)
        Me.grpboxDatiGenerali.Controls.Add(Me.lblNomeClinete)
        Me.grpboxDatiGenerali.Controls.Add(Me.txtProgettista)
        Me.grpboxDatiGenerali.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpboxDatiGenerali.Name = "grpboxDatiGenerali"
        Me.grpboxDatiGenerali.TabStop = False
        '
        'dtpData
        '
        resources.ApplyResources(Me.dtpData, "dtpData")
        Me.dtpData.Name = "dtpData"
        '
        'txtNote
        '
        resources.ApplyResources(Me.txtNote, "txtNote")
        Me.txtNote.Alarm = False
        Me.txtNote.AutoSizeMode = False
        Me.txtNote.BackColor = System.Drawing.SystemColors.Window
        Me.txtNote.BorderColor = System.Drawing.Color.Black
        Me.txtNote.ComboSql = Nothing
        Me.txtNote.CommandType = Valvano.uecText.eCmdType.None
        Me.txtNote.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtNote.CustomComboCtrl = Nothing
        Me.txtNote.DisplayValue = Nothing
        Me.txtNote.DroppedDown = False
        Me.txtNote.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtNote.Image = Nothing
        Me.txtNote.MaxDropDownItems = 1
        Me.txtNote.MaxLength = 255
        Me.txtNote.MaxValue = 0!
        Me.txtNote.MinValue = 0!
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ReadOnly = False
        Me.txtNote.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtNote.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNote.ReadWrite = True
        Me.txtNote.SelectedIndex = -1
        Me.txtNote.SelectedValue = Nothing
        Me.txtNote.SelectionStart = 0
        Me.txtNote.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNote.TextD = 0R
        Me.txtNote.TextFormat = ""
        Me.txtNote.TextL = CType(0, Long)
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Alarm = False
        Me.txtIndirizzo.AutoSizeMode = False
        Me.txtIndirizzo.BackColor = System.Drawing.SystemColors.Window
        Me.txtIndirizzo.BorderColor = System.Drawing.Color.Black
        Me.txtIndirizzo.ComboSql = Nothing
        Me.txtIndirizzo.CommandType = Valvano.uecText.eCmdType.None
        Me.txtIndirizzo.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtIndirizzo.CustomComboCtrl = Nothing
        Me.txtIndirizzo.DisplayValue = Nothing
        Me.txtIndirizzo.DroppedDown = False
        Me.txtIndirizzo.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtIndirizzo.Image = Nothing
        Me.txtIndirizzo.MaxDropDownItems = 1
        Me.txtIndirizzo.MaxLength = 255
        Me.txtIndirizzo.MaxValue = 0!
        Me.txtIndirizzo.MinValue = 0!
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.ReadOnly = False
        Me.txtIndirizzo.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtIndirizzo.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIndirizzo.ReadWrite = True
        Me.txtIndirizzo.SelectedIndex = -1
        Me.txtIndirizzo.SelectedValue = Nothing
        Me.txtIndirizzo.SelectionStart = 0
        Me.txtIndirizzo.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtIndirizzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtIndirizzo.TextD = 0R
        Me.txtIndirizzo.TextFormat = ""
        Me.txtIndirizzo.TextL = CType(0, Long)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblIndirizzoCliente
        '
        resources.ApplyResources(Me.lblIndirizzoCliente, "lblIndirizzoCliente")
        Me.lblIndirizzoCliente.Name = "lblIndirizzoCliente"
        '
        'txtEdificio
        '
        resources.ApplyResources(Me.txtEdificio, "txtEdificio")
        Me.txtEdificio.Alarm = False
        Me.txtEdificio.AutoSizeMode = False
        Me.txtEdificio.BackColor = System.Drawing.SystemColors.Window
        Me.txtEdificio.BorderColor = System.Drawing.Color.Black
        Me.txtEdificio.ComboSql = Nothing
        Me.txtEdificio.CommandType = Valvano.uecText.eCmdType.None
        Me.txtEdificio.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtEdificio.CustomComboCtrl = Nothing
        Me.txtEdificio.DisplayValue = Nothing
        Me.txtEdificio.DroppedDown = False
        Me.txtEdificio.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtEdificio.Image = Nothing
        Me.txtEdificio.MaxDropDownItems = 1
        Me.txtEdificio.MaxLength = 255
        Me.txtEdificio.MaxValue = 0!
        Me.txtEdificio.MinValue = 0!
        Me.txtEdificio.Name = "txtEdificio"
        Me.txtEdificio.ReadOnly = False
        Me.txtEdificio.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtEdificio.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEdificio.ReadWrite = True
        Me.txtEdificio.SelectedIndex = -1
        Me.txtEdificio.SelectedValue = Nothing
        Me.txtEdificio.SelectionStart = 0
        Me.txtEdificio.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtEdificio.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtEdificio.TextD = 0R
        Me.txtEdificio.TextFormat = ""
        Me.txtEdificio.TextL = CType(0, Long)
        '
        'lblNomeClinete
        '
        resources.ApplyResources(Me.lblNomeClinete, "lblNomeClinete")
        Me.lblNomeClinete.Name = "lblNomeClinete"
        '
        'txtProgettista
        '
        resources.ApplyResources(Me.txtProgettista, "txtProgettista")
        Me.txtProgettista.Alarm = False
        Me.txtProgettista.AutoSizeMode = False
        Me.txtProgettista.BackColor = System.Drawing.SystemColors.Window
        Me.txtProgettista.BorderColor = System.Drawing.Color.Black
        Me.txtProgettista.ComboSql = Nothing
        Me.txtProgettista.CommandType = Valvano.uecText.eCmdType.None
        Me.txtProgettista.ControlType = Valvano.uecText.eTxtType.Text
        Me.txtProgettista.CustomComboCtrl = Nothing
        Me.txtProgettista.DisplayValue = Nothing
        Me.txtProgettista.DroppedDown = False
        Me.txtProgettista.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtProgettista.Image = Nothing
        Me.txtProgettista.MaxDropDownItems = 1
        Me.txtProgettista.MaxLength = 255
        Me.txtProgettista.MaxValue = 0!
        Me.txtProgettista.MinValue = 0!
        Me.txtProgettista.Name = "txtProgettista"
        Me.txtProgettista.ReadOnly = False
        Me.txtProgettista.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtProgettista.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProgettista.ReadWrite = True
        Me.txtProgettista.SelectedIndex = -1
        Me.txtProgettista.SelectedValue = Nothing
        Me.txtProgettista.SelectionStart = 0
        Me.txtProgettista.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtProgettista.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtProgettista.TextD = 0R
        Me.txtProgettista.TextFormat = ""
        Me.txtProgettista.TextL = CType(0, Long)
        '
        'frmDatiGeneraliTab
        '
        resources.ApplyResources(Me, "$this")
        Me.AllowEndUserDocking = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CloseButton = False
        Me.Controls.Add(Me.pnlScroll)
        Me.DockAreas = CType(62, ECDocking.DockAreas)
        Me.HelpTopic = "PAR51"
        Me.Name = "frmDatiGeneraliTab"
        Me.ShowButtons = False
        Me.pnlScroll.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpboxDatiGenerali.ResumeLayout(False)
        Me.grpboxDatiGenerali.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlScroll As Panel
    Friend WithEvents grpboxDatiGenerali As GroupBox
    Friend WithEvents txtEdificio As Valvano.uecText
    Friend WithEvents lblIndirizzoCliente As Label
    Friend WithEvents lblNomeClinete As Label
    Friend WithEvents txtProgettista As Valvano.uecText
    Friend WithEvents Label7 As Label
    Friend WithEvents txtNote As Valvano.uecText
    Friend WithEvents Label6 As Label
    Friend WithEvents txtIndirizzo As Valvano.uecText
    Friend WithEvents Label5 As Label
    Friend WithEvents dtpData As DateTimePicker
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbTipoSpeciale As RadioButton
    Friend WithEvents rbTipoStandard As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbSaltoTermico As ComboBox
    Friend WithEvents cmbTempMand As ComboBox
    Friend WithEvents chkTubi18 As CheckBox
    Friend WithEvents chkTubi28 As CheckBox
End Class
End Namespace
