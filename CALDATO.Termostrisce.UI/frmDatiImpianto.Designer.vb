<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatiImpianto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatiImpianto))
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPotTotale = New Valvano.uecText()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPortTotale = New Valvano.uecText()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtContH2OTotale = New Valvano.uecText()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPrevTotale = New Valvano.uecText()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlCommands.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.Caption = ""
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
        'txtPotTotale
        '
        resources.ApplyResources(Me.txtPotTotale, "txtPotTotale")
        Me.txtPotTotale.Alarm = False
        Me.txtPotTotale.AutoSizeMode = False
        Me.txtPotTotale.BackColor = System.Drawing.SystemColors.Window
        Me.txtPotTotale.BorderColor = System.Drawing.Color.Black
        Me.txtPotTotale.ComboSql = Nothing
        Me.txtPotTotale.CommandType = Valvano.uecText.eCmdType.None
        Me.txtPotTotale.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtPotTotale.CustomComboCtrl = Nothing
        Me.txtPotTotale.DisplayValue = Nothing
        Me.txtPotTotale.DroppedDown = False
        Me.txtPotTotale.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtPotTotale.Image = Nothing
        Me.txtPotTotale.MaxDropDownItems = 1
        Me.txtPotTotale.MaxLength = 255
        Me.txtPotTotale.MaxValue = 0.0!
        Me.txtPotTotale.MinValue = 0.0!
        Me.txtPotTotale.Name = "txtPotTotale"
        Me.txtPotTotale.ReadOnly = True
        Me.txtPotTotale.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPotTotale.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPotTotale.ReadWrite = False
        Me.txtPotTotale.SelectedIndex = -1
        Me.txtPotTotale.SelectedValue = Nothing
        Me.txtPotTotale.SelectionStart = 0
        Me.txtPotTotale.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtPotTotale.TabStop = False
        Me.txtPotTotale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPotTotale.TextD = 0R
        Me.txtPotTotale.TextFormat = "0.0"
        Me.txtPotTotale.TextL = CType(0, Long)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtPortTotale
        '
        resources.ApplyResources(Me.txtPortTotale, "txtPortTotale")
        Me.txtPortTotale.Alarm = False
        Me.txtPortTotale.AutoSizeMode = False
        Me.txtPortTotale.BackColor = System.Drawing.SystemColors.Window
        Me.txtPortTotale.BorderColor = System.Drawing.Color.Black
        Me.txtPortTotale.ComboSql = Nothing
        Me.txtPortTotale.CommandType = Valvano.uecText.eCmdType.None
        Me.txtPortTotale.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtPortTotale.CustomComboCtrl = Nothing
        Me.txtPortTotale.DisplayValue = Nothing
        Me.txtPortTotale.DroppedDown = False
        Me.txtPortTotale.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtPortTotale.Image = Nothing
        Me.txtPortTotale.MaxDropDownItems = 1
        Me.txtPortTotale.MaxLength = 255
        Me.txtPortTotale.MaxValue = 0.0!
        Me.txtPortTotale.MinValue = 0.0!
        Me.txtPortTotale.Name = "txtPortTotale"
        Me.txtPortTotale.ReadOnly = True
        Me.txtPortTotale.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPortTotale.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPortTotale.ReadWrite = False
        Me.txtPortTotale.SelectedIndex = -1
        Me.txtPortTotale.SelectedValue = Nothing
        Me.txtPortTotale.SelectionStart = 0
        Me.txtPortTotale.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtPortTotale.TabStop = False
        Me.txtPortTotale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPortTotale.TextD = 0R
        Me.txtPortTotale.TextFormat = "0.0"
        Me.txtPortTotale.TextL = CType(0, Long)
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
        'txtContH2OTotale
        '
        resources.ApplyResources(Me.txtContH2OTotale, "txtContH2OTotale")
        Me.txtContH2OTotale.Alarm = False
        Me.txtContH2OTotale.AutoSizeMode = False
        Me.txtContH2OTotale.BackColor = System.Drawing.SystemColors.Window
        Me.txtContH2OTotale.BorderColor = System.Drawing.Color.Black
        Me.txtContH2OTotale.ComboSql = Nothing
        Me.txtContH2OTotale.CommandType = Valvano.uecText.eCmdType.None
        Me.txtContH2OTotale.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtContH2OTotale.CustomComboCtrl = Nothing
        Me.txtContH2OTotale.DisplayValue = Nothing
        Me.txtContH2OTotale.DroppedDown = False
        Me.txtContH2OTotale.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtContH2OTotale.Image = Nothing
        Me.txtContH2OTotale.MaxDropDownItems = 1
        Me.txtContH2OTotale.MaxLength = 255
        Me.txtContH2OTotale.MaxValue = 0.0!
        Me.txtContH2OTotale.MinValue = 0.0!
        Me.txtContH2OTotale.Name = "txtContH2OTotale"
        Me.txtContH2OTotale.ReadOnly = True
        Me.txtContH2OTotale.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtContH2OTotale.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtContH2OTotale.ReadWrite = False
        Me.txtContH2OTotale.SelectedIndex = -1
        Me.txtContH2OTotale.SelectedValue = Nothing
        Me.txtContH2OTotale.SelectionStart = 0
        Me.txtContH2OTotale.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtContH2OTotale.TabStop = False
        Me.txtContH2OTotale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtContH2OTotale.TextD = 0R
        Me.txtContH2OTotale.TextFormat = "0.0"
        Me.txtContH2OTotale.TextL = CType(0, Long)
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtPrevTotale
        '
        resources.ApplyResources(Me.txtPrevTotale, "txtPrevTotale")
        Me.txtPrevTotale.Alarm = False
        Me.txtPrevTotale.AutoSizeMode = False
        Me.txtPrevTotale.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevTotale.BorderColor = System.Drawing.Color.Black
        Me.txtPrevTotale.ComboSql = Nothing
        Me.txtPrevTotale.CommandType = Valvano.uecText.eCmdType.None
        Me.txtPrevTotale.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtPrevTotale.CustomComboCtrl = Nothing
        Me.txtPrevTotale.DisplayValue = Nothing
        Me.txtPrevTotale.DroppedDown = False
        Me.txtPrevTotale.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtPrevTotale.Image = Nothing
        Me.txtPrevTotale.MaxDropDownItems = 1
        Me.txtPrevTotale.MaxLength = 255
        Me.txtPrevTotale.MaxValue = 0.0!
        Me.txtPrevTotale.MinValue = 0.0!
        Me.txtPrevTotale.Name = "txtPrevTotale"
        Me.txtPrevTotale.ReadOnly = True
        Me.txtPrevTotale.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPrevTotale.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevTotale.ReadWrite = False
        Me.txtPrevTotale.SelectedIndex = -1
        Me.txtPrevTotale.SelectedValue = Nothing
        Me.txtPrevTotale.SelectionStart = 0
        Me.txtPrevTotale.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtPrevTotale.TabStop = False
        Me.txtPrevTotale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPrevTotale.TextD = 0R
        Me.txtPrevTotale.TextFormat = "0.0"
        Me.txtPrevTotale.TextL = CType(0, Long)
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'frmDatiImpianto
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPrevTotale)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtContH2OTotale)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPortTotale)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPotTotale)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatiImpianto"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPotTotale As Valvano.uecText
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPortTotale As Valvano.uecText
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtContH2OTotale As Valvano.uecText
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPrevTotale As Valvano.uecText
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
