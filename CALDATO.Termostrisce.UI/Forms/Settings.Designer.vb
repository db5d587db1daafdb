Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optBkColorWhite = New System.Windows.Forms.RadioButton()
        Me.optBkColorBlack = New System.Windows.Forms.RadioButton()
        Me.RibbonPanel1 = New EcRibbonStyle.RibbonPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpCalcoli = New System.Windows.Forms.GroupBox()
        Me.pnlcalcoli = New System.Windows.Forms.Panel()
        Me.txtIncrFabb = New Valvano.uecText()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDPLin = New Valvano.uecText()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.cmbListino = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        Me.grpCalcoli.SuspendLayout()
        Me.pnlcalcoli.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.optBkColorWhite)
        Me.GroupBox1.Controls.Add(Me.optBkColorBlack)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'optBkColorWhite
        '
        resources.ApplyResources(Me.optBkColorWhite, "optBkColorWhite")
        Me.optBkColorWhite.Name = "optBkColorWhite"
        Me.optBkColorWhite.TabStop = True
        Me.optBkColorWhite.UseVisualStyleBackColor = True
        '
        'optBkColorBlack
        '
        resources.ApplyResources(Me.optBkColorBlack, "optBkColorBlack")
        Me.optBkColorBlack.Name = "optBkColorBlack"
        Me.optBkColorBlack.TabStop = True
        Me.optBkColorBlack.UseVisualStyleBackColor = True
        '
        'RibbonPanel1
        '
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        Me.RibbonPanel1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.RibbonPanel1.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.RibbonPanel1.Caption = ""
        Me.RibbonPanel1.Controls.Add(Me.btnOK)
        Me.RibbonPanel1.Controls.Add(Me.btnCancel)
        Me.RibbonPanel1.ExternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RibbonPanel1.InternalEllipsedColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.RibbonPanel1.LowerBottomColor = System.Drawing.Color.Empty
        Me.RibbonPanel1.LowerTopColor = System.Drawing.Color.Empty
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Opacity = 255
        Me.RibbonPanel1.ShowEllipsed = True
        Me.RibbonPanel1.Speed = 8
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpCalcoli
        '
        resources.ApplyResources(Me.grpCalcoli, "grpCalcoli")
        Me.grpCalcoli.Controls.Add(Me.pnlcalcoli)
        Me.grpCalcoli.Name = "grpCalcoli"
        Me.grpCalcoli.TabStop = False
        '
        'pnlcalcoli
        '
        resources.ApplyResources(Me.pnlcalcoli, "pnlcalcoli")
        Me.pnlcalcoli.Controls.Add(Me.txtIncrFabb)
        Me.pnlcalcoli.Controls.Add(Me.Label4)
        Me.pnlcalcoli.Controls.Add(Me.Label5)
        Me.pnlcalcoli.Controls.Add(Me.txtDPLin)
        Me.pnlcalcoli.Controls.Add(Me.Label2)
        Me.pnlcalcoli.Controls.Add(Me.Label1)
        Me.pnlcalcoli.Name = "pnlcalcoli"
        '
        'txtIncrFabb
        '
        resources.ApplyResources(Me.txtIncrFabb, "txtIncrFabb")
        Me.txtIncrFabb.Alarm = False
        Me.txtIncrFabb.AutoSizeMode = False
        Me.txtIncrFabb.BackColor = System.Drawing.SystemColors.Window
        Me.txtIncrFabb.BorderColor = System.Drawing.Color.Black
        Me.txtIncrFabb.ComboSql = Nothing
        Me.txtIncrFabb.CommandType = Valvano.uecText.eCmdType.None
        Me.txtIncrFabb.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtIncrFabb.CustomComboCtrl = Nothing
        Me.txtIncrFabb.DisplayValue = Nothing
        Me.txtIncrFabb.DroppedDown = False
        Me.txtIncrFabb.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtIncrFabb.Image = Nothing
        Me.txtIncrFabb.MaxDropDownItems = 1
        Me.txtIncrFabb.MaxLength = 255
        Me.txtIncrFabb.MaxValue = 0!
        Me.txtIncrFabb.MinValue = 0!
        Me.txtIncrFabb.Name = "txtIncrFabb"
        Me.txtIncrFabb.ReadOnly = False
        Me.txtIncrFabb.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtIncrFabb.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIncrFabb.ReadWrite = True
        Me.txtIncrFabb.SelectedIndex = -1
        Me.txtIncrFabb.SelectedValue = Nothing
        Me.txtIncrFabb.SelectionStart = 0
        Me.txtIncrFabb.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtIncrFabb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIncrFabb.TextD = 0R
        Me.txtIncrFabb.TextFormat = "0.0"
        Me.txtIncrFabb.TextL = CType(0, Long)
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
        'txtDPLin
        '
        resources.ApplyResources(Me.txtDPLin, "txtDPLin")
        Me.txtDPLin.Alarm = False
        Me.txtDPLin.AutoSizeMode = False
        Me.txtDPLin.BackColor = System.Drawing.SystemColors.Window
        Me.txtDPLin.BorderColor = System.Drawing.Color.Black
        Me.txtDPLin.ComboSql = Nothing
        Me.txtDPLin.CommandType = Valvano.uecText.eCmdType.None
        Me.txtDPLin.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.txtDPLin.CustomComboCtrl = Nothing
        Me.txtDPLin.DisplayValue = Nothing
        Me.txtDPLin.DroppedDown = False
        Me.txtDPLin.HighLightedBorderColor = System.Drawing.Color.Black
        Me.txtDPLin.Image = Nothing
        Me.txtDPLin.MaxDropDownItems = 1
        Me.txtDPLin.MaxLength = 255
        Me.txtDPLin.MaxValue = 0!
        Me.txtDPLin.MinValue = 0!
        Me.txtDPLin.Name = "txtDPLin"
        Me.txtDPLin.ReadOnly = False
        Me.txtDPLin.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDPLin.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDPLin.ReadWrite = True
        Me.txtDPLin.SelectedIndex = -1
        Me.txtDPLin.SelectedValue = Nothing
        Me.txtDPLin.SelectionStart = 0
        Me.txtDPLin.SubstCR = Valvano.uecText.eSubstCR.None
        Me.txtDPLin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDPLin.TextD = 0R
        Me.txtDPLin.TextFormat = "0.0"
        Me.txtDPLin.TextL = CType(0, Long)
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
        'lblLanguage
        '
        resources.ApplyResources(Me.lblLanguage, "lblLanguage")
        Me.lblLanguage.Name = "lblLanguage"
        '
        'cmbLanguage
        '
        resources.ApplyResources(Me.cmbLanguage, "cmbLanguage")
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Name = "cmbLanguage"
        '
        'cmbListino
        '
        resources.ApplyResources(Me.cmbListino, "cmbListino")
        Me.cmbListino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListino.FormattingEnabled = True
        Me.cmbListino.Name = "cmbListino"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Settings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbListino)
        Me.Controls.Add(Me.cmbLanguage)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.grpCalcoli)
        Me.Controls.Add(Me.RibbonPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.RibbonPanel1.ResumeLayout(False)
        Me.grpCalcoli.ResumeLayout(False)
        Me.pnlcalcoli.ResumeLayout(False)
        Me.pnlcalcoli.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optBkColorWhite As System.Windows.Forms.RadioButton
    Friend WithEvents optBkColorBlack As System.Windows.Forms.RadioButton
    Friend WithEvents RibbonPanel1 As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpCalcoli As System.Windows.Forms.GroupBox
    Friend WithEvents pnlcalcoli As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDPLin As Valvano.uecText
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cmbListino As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIncrFabb As Valvano.uecText
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
End Namespace
