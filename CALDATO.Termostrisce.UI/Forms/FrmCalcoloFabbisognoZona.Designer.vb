Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCalcoloFabbisognoZona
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCalcoloFabbisognoZona))
        Me.lblVolPercUM = New System.Windows.Forms.Label()
        Me.txtVolPerc = New Valvano.uecText()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFabTot = New Valvano.uecText()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.rbInsertPerc = New System.Windows.Forms.RadioButton()
        Me.rbInsertVol = New System.Windows.Forms.RadioButton()
        Me.rbInsertQ = New System.Windows.Forms.RadioButton()
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlVolPerc = New System.Windows.Forms.Panel()
        Me.lblVolPercTot = New System.Windows.Forms.Label()
        Me.pnlCommands.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlVolPerc.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVolPercUM
        '
        resources.ApplyResources(Me.lblVolPercUM, "lblVolPercUM")
        Me.lblVolPercUM.Name = "lblVolPercUM"
        '
        'txtVolPerc
        '
        resources.ApplyResources(Me.txtVolPerc, "txtVolPerc")
        Me.txtVolPerc.Alarm = False
        Me.txtVolPerc.AutoSizeMode = False
        Me.txtVolPerc.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolPerc.BorderColor = System.Drawing.Color.Black
        Me.txtVolPerc.ComboSql = Nothing
        Me.txtVolPerc.CommandType = Valvano.uecText.eCmdType.None
        Me.txtVolPerc.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtVolPerc.CustomComboCtrl = Nothing
        Me.txtVolPerc.DisplayValue = Nothing
        Me.txtVolPerc.DroppedDown = False
        Me.txtVolPerc.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtVolPerc.Image = Nothing
        Me.txtVolPerc.MaxDropDownItems = 1
        Me.txtVolPerc.MaxLength = 255
        Me.txtVolPerc.MaxValue = 0!
        Me.txtVolPerc.MinValue = 0!
        Me.txtVolPerc.Name = "txtVolPerc"
        Me.txtVolPerc.ReadOnly = True
        Me.txtVolPerc.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtVolPerc.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVolPerc.ReadWrite = False
        Me.txtVolPerc.SelectedIndex = -1
        Me.txtVolPerc.SelectedValue = Nothing
        Me.txtVolPerc.SelectionStart = 0
        Me.txtVolPerc.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtVolPerc.TabStop = False
        Me.txtVolPerc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVolPerc.TextD = 0R
        Me.txtVolPerc.TextFormat = "0"
        Me.txtVolPerc.TextL = CType(0, Long)
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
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
        Me.txtFabTot.ReadOnly = False
        Me.txtFabTot.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFabTot.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFabTot.ReadWrite = True
        Me.txtFabTot.SelectedIndex = -1
        Me.txtFabTot.SelectedValue = Nothing
        Me.txtFabTot.SelectionStart = 0
        Me.txtFabTot.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.txtFabTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtFabTot.TextD = 0R
        Me.txtFabTot.TextFormat = "0"
        Me.txtFabTot.TextL = CType(0, Long)
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'rbInsertPerc
        '
        resources.ApplyResources(Me.rbInsertPerc, "rbInsertPerc")
        Me.rbInsertPerc.Name = "rbInsertPerc"
        Me.rbInsertPerc.TabStop = True
        Me.rbInsertPerc.UseVisualStyleBackColor = True
        '
        'rbInsertVol
        '
        resources.ApplyResources(Me.rbInsertVol, "rbInsertVol")
        Me.rbInsertVol.Name = "rbInsertVol"
        Me.rbInsertVol.TabStop = True
        Me.rbInsertVol.UseVisualStyleBackColor = True
        '
        'rbInsertQ
        '
        resources.ApplyResources(Me.rbInsertQ, "rbInsertQ")
        Me.rbInsertQ.Name = "rbInsertQ"
        Me.rbInsertQ.TabStop = True
        Me.rbInsertQ.UseVisualStyleBackColor = True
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
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.pnlVolPerc)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtFabTot)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'pnlVolPerc
        '
        resources.ApplyResources(Me.pnlVolPerc, "pnlVolPerc")
        Me.pnlVolPerc.Controls.Add(Me.lblVolPercTot)
        Me.pnlVolPerc.Controls.Add(Me.txtVolPerc)
        Me.pnlVolPerc.Controls.Add(Me.lblVolPercUM)
        Me.pnlVolPerc.Name = "pnlVolPerc"
        '
        'lblVolPercTot
        '
        resources.ApplyResources(Me.lblVolPercTot, "lblVolPercTot")
        Me.lblVolPercTot.Name = "lblVolPercTot"
        '
        'FrmCalcoloFabbisognoZona
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rbInsertQ)
        Me.Controls.Add(Me.rbInsertVol)
        Me.Controls.Add(Me.rbInsertPerc)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmCalcoloFabbisognoZona"
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlVolPerc.ResumeLayout(False)
        Me.pnlVolPerc.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVolPercUM As System.Windows.Forms.Label
    Friend WithEvents txtVolPerc As Valvano.uecText
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtFabTot As Valvano.uecText
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents rbInsertPerc As System.Windows.Forms.RadioButton
    Friend WithEvents rbInsertVol As System.Windows.Forms.RadioButton
    Friend WithEvents rbInsertQ As System.Windows.Forms.RadioButton
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblVolPercTot As System.Windows.Forms.Label
    Friend WithEvents pnlVolPerc As System.Windows.Forms.Panel
End Class
End Namespace
