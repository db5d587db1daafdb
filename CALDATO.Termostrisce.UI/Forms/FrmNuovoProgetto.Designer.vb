Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNuovoProgetto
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNuovoProgetto))
        Me.grpboxDatiGenerali = New System.Windows.Forms.GroupBox()
        Me.txtNote = New Valvano.uecText()
        Me.txtIndirizzo = New Valvano.uecText()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblIndirizzoCliente = New System.Windows.Forms.Label()
        Me.txtEdificio = New Valvano.uecText()
        Me.lblNomeClinete = New System.Windows.Forms.Label()
        Me.txtProgettista = New Valvano.uecText()
        Me.dtpData = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbInputTabellare = New System.Windows.Forms.RadioButton()
        Me.rdbInputGrafico = New System.Windows.Forms.RadioButton()
        Me.grpboxDatiGenerali.SuspendLayout()
        Me.pnlCommands.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpboxDatiGenerali
        '
        resources.ApplyResources(Me.grpboxDatiGenerali, "grpboxDatiGenerali")
        Me.grpboxDatiGenerali.Controls.Add(Me.txtNote)
        Me.grpboxDatiGenerali.Controls.Add(Me.txtIndirizzo)
        Me.grpboxDatiGenerali.Controls.Add(Me.Label7)
        Me.grpboxDatiGenerali.Controls.Add(Me.Label5)
        Me.grpboxDatiGenerali.Controls.Add(Me.lblIndirizzoCliente)
        Me.grpboxDatiGenerali.Controls.Add(Me.txtEdificio)
        Me.grpboxDatiGenerali.Controls.Add(Me.lblNomeClinete)
        Me.grpboxDatiGenerali.Controls.Add(Me.txtProgettista)
        Me.grpboxDatiGenerali.Controls.Add(Me.dtpData)
        Me.grpboxDatiGenerali.Controls.Add(Me.Label6)
        Me.grpboxDatiGenerali.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpboxDatiGenerali.Name = "grpboxDatiGenerali"
        Me.grpboxDatiGenerali.TabStop = False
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
        Me.txtNote.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNote.TextD = 0R
        Me.txtNote.TextFormat = ""
        Me.txtNote.TextL = 0L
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
        Me.txtIndirizzo.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtIndirizzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtIndirizzo.TextD = 0R
        Me.txtIndirizzo.TextFormat = ""
        Me.txtIndirizzo.TextL = 0L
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
        Me.txtEdificio.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtEdificio.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtEdificio.TextD = 0R
        Me.txtEdificio.TextFormat = ""
        Me.txtEdificio.TextL = 0L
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
        Me.txtProgettista.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtProgettista.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtProgettista.TextD = 0R
        Me.txtProgettista.TextFormat = ""
        Me.txtProgettista.TextL = 0L
        '
        'dtpData
        '
        resources.ApplyResources(Me.dtpData, "dtpData")
        Me.dtpData.Name = "dtpData"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.Caption = ""
        Me.pnlCommands.Controls.Add(Me.btnAnnulla)
        Me.pnlCommands.Controls.Add(Me.btnOK)
        Me.pnlCommands.ExternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.pnlCommands.InternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnlCommands.LowerBottomColor = System.Drawing.Color.Empty
        Me.pnlCommands.LowerTopColor = System.Drawing.Color.Empty
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Opacity = 255
        Me.pnlCommands.ShowEllipsed = True
        Me.pnlCommands.Speed = 8
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.rdbInputTabellare)
        Me.GroupBox1.Controls.Add(Me.rdbInputGrafico)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rdbInputTabellare
        '
        resources.ApplyResources(Me.rdbInputTabellare, "rdbInputTabellare")
        Me.rdbInputTabellare.Name = "rdbInputTabellare"
        Me.rdbInputTabellare.UseVisualStyleBackColor = True
        '
        'rdbInputGrafico
        '
        resources.ApplyResources(Me.rdbInputGrafico, "rdbInputGrafico")
        Me.rdbInputGrafico.Checked = True
        Me.rdbInputGrafico.Name = "rdbInputGrafico"
        Me.rdbInputGrafico.TabStop = True
        Me.rdbInputGrafico.UseVisualStyleBackColor = True
        '
        'FrmNuovoProgetto
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.grpboxDatiGenerali)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNuovoProgetto"
        Me.ShowInTaskbar = False
        Me.grpboxDatiGenerali.ResumeLayout(False)
        Me.grpboxDatiGenerali.PerformLayout()
        Me.pnlCommands.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpboxDatiGenerali As System.Windows.Forms.GroupBox
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNote As Valvano.uecText
    Friend WithEvents txtIndirizzo As Valvano.uecText
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzoCliente As System.Windows.Forms.Label
    Friend WithEvents txtEdificio As Valvano.uecText
    Friend WithEvents lblNomeClinete As System.Windows.Forms.Label
    Friend WithEvents txtProgettista As Valvano.uecText
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbInputTabellare As System.Windows.Forms.RadioButton
    Friend WithEvents rdbInputGrafico As System.Windows.Forms.RadioButton

End Class
End Namespace
