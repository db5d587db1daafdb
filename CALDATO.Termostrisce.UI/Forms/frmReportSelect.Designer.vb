Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportSelect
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
    'Non modificarla nella finestra dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportSelect))
        Me.edtSconto2 = New Valvano.uecText()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.edtSconto3 = New Valvano.uecText()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.edtSconto1 = New Valvano.uecText()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.edtMaggiorazione = New Valvano.uecText()
        Me.pnlCommands = New EcRibbonStyle.RibbonPanel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.gbPrezzi = New System.Windows.Forms.GroupBox()
        Me.pnlSconti = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbPrezziNetti = New System.Windows.Forms.RadioButton()
        Me.rbPrezziListino = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnBrowsePDF = New System.Windows.Forms.Button()
        Me.lblPDFFilePath = New System.Windows.Forms.Label()
        Me.btnBrowseRTF = New System.Windows.Forms.Button()
        Me.lblRTFFilePath = New System.Windows.Forms.Label()
        Me.rbFilePDF = New System.Windows.Forms.RadioButton()
        Me.rbFileRTF = New System.Windows.Forms.RadioButton()
        Me.grpContents = New System.Windows.Forms.GroupBox()
        Me.pnlContents = New System.Windows.Forms.Panel()
        Me.chkComputi = New System.Windows.Forms.CheckBox()
        Me.chkDettaglioRete = New System.Windows.Forms.CheckBox()
        Me.chkDettaglioZone = New System.Windows.Forms.CheckBox()
        Me.chkDatiGenerali = New System.Windows.Forms.CheckBox()
        Me.pnlCommands.SuspendLayout()
        Me.gbPrezzi.SuspendLayout()
        Me.pnlSconti.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpContents.SuspendLayout()
        Me.pnlContents.SuspendLayout()
        Me.SuspendLayout()
        '
        'edtSconto2
        '
        resources.ApplyResources(Me.edtSconto2, "edtSconto2")
        Me.edtSconto2.Alarm = False
        Me.edtSconto2.AutoSizeMode = False
        Me.edtSconto2.BackColor = System.Drawing.SystemColors.Window
        Me.edtSconto2.BorderColor = System.Drawing.Color.Black
        Me.edtSconto2.ComboSql = Nothing
        Me.edtSconto2.CommandType = Valvano.uecText.eCmdType.None
        Me.edtSconto2.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.edtSconto2.CustomComboCtrl = Nothing
        Me.edtSconto2.DisplayValue = Nothing
        Me.edtSconto2.DroppedDown = False
        Me.edtSconto2.HighLightedBorderColor = System.Drawing.Color.Black
        Me.edtSconto2.Image = Nothing
        Me.edtSconto2.MaxDropDownItems = 1
        Me.edtSconto2.MaxLength = 255
        Me.edtSconto2.MaxValue = 100!
        Me.edtSconto2.MinValue = 0!
        Me.edtSconto2.Name = "edtSconto2"
        Me.edtSconto2.ReadOnly = False
        Me.edtSconto2.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.edtSconto2.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSconto2.ReadWrite = True
        Me.edtSconto2.SelectedIndex = -1
        Me.edtSconto2.SelectedValue = Nothing
        Me.edtSconto2.SelectionStart = 0
        Me.edtSconto2.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.edtSconto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.edtSconto2.TextD = 0.0R
        Me.edtSconto2.TextFormat = "0"
        Me.edtSconto2.TextL = CType(0, Long)
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'edtSconto3
        '
        resources.ApplyResources(Me.edtSconto3, "edtSconto3")
        Me.edtSconto3.Alarm = False
        Me.edtSconto3.AutoSizeMode = False
        Me.edtSconto3.BackColor = System.Drawing.SystemColors.Window
        Me.edtSconto3.BorderColor = System.Drawing.Color.Black
        Me.edtSconto3.ComboSql = Nothing
        Me.edtSconto3.CommandType = Valvano.uecText.eCmdType.None
        Me.edtSconto3.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.edtSconto3.CustomComboCtrl = Nothing
        Me.edtSconto3.DisplayValue = Nothing
        Me.edtSconto3.DroppedDown = False
        Me.edtSconto3.HighLightedBorderColor = System.Drawing.Color.Black
        Me.edtSconto3.Image = Nothing
        Me.edtSconto3.MaxDropDownItems = 1
        Me.edtSconto3.MaxLength = 255
        Me.edtSconto3.MaxValue = 100!
        Me.edtSconto3.MinValue = 0!
        Me.edtSconto3.Name = "edtSconto3"
        Me.edtSconto3.ReadOnly = False
        Me.edtSconto3.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.edtSconto3.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSconto3.ReadWrite = True
        Me.edtSconto3.SelectedIndex = -1
        Me.edtSconto3.SelectedValue = Nothing
        Me.edtSconto3.SelectionStart = 0
        Me.edtSconto3.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.edtSconto3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.edtSconto3.TextD = 0.0R
        Me.edtSconto3.TextFormat = "0"
        Me.edtSconto3.TextL = CType(0, Long)
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'edtSconto1
        '
        resources.ApplyResources(Me.edtSconto1, "edtSconto1")
        Me.edtSconto1.Alarm = False
        Me.edtSconto1.AutoSizeMode = False
        Me.edtSconto1.BackColor = System.Drawing.SystemColors.Window
        Me.edtSconto1.BorderColor = System.Drawing.Color.Black
        Me.edtSconto1.ComboSql = Nothing
        Me.edtSconto1.CommandType = Valvano.uecText.eCmdType.None
        Me.edtSconto1.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.edtSconto1.CustomComboCtrl = Nothing
        Me.edtSconto1.DisplayValue = Nothing
        Me.edtSconto1.DroppedDown = False
        Me.edtSconto1.HighLightedBorderColor = System.Drawing.Color.Black
        Me.edtSconto1.Image = Nothing
        Me.edtSconto1.MaxDropDownItems = 1
        Me.edtSconto1.MaxLength = 255
        Me.edtSconto1.MaxValue = 100!
        Me.edtSconto1.MinValue = 0!
        Me.edtSconto1.Name = "edtSconto1"
        Me.edtSconto1.ReadOnly = False
        Me.edtSconto1.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.edtSconto1.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSconto1.ReadWrite = True
        Me.edtSconto1.SelectedIndex = -1
        Me.edtSconto1.SelectedValue = Nothing
        Me.edtSconto1.SelectionStart = 0
        Me.edtSconto1.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.edtSconto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.edtSconto1.TextD = 0.0R
        Me.edtSconto1.TextFormat = "0"
        Me.edtSconto1.TextL = CType(0, Long)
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
        'edtMaggiorazione
        '
        resources.ApplyResources(Me.edtMaggiorazione, "edtMaggiorazione")
        Me.edtMaggiorazione.Alarm = False
        Me.edtMaggiorazione.AutoSizeMode = False
        Me.edtMaggiorazione.BackColor = System.Drawing.SystemColors.Window
        Me.edtMaggiorazione.BorderColor = System.Drawing.Color.Black
        Me.edtMaggiorazione.ComboSql = Nothing
        Me.edtMaggiorazione.CommandType = Valvano.uecText.eCmdType.None
        Me.edtMaggiorazione.ControlType = Valvano.uecText.eTxtType.Numerico
        Me.edtMaggiorazione.CustomComboCtrl = Nothing
        Me.edtMaggiorazione.DisplayValue = Nothing
        Me.edtMaggiorazione.DroppedDown = False
        Me.edtMaggiorazione.HighLightedBorderColor = System.Drawing.Color.Black
        Me.edtMaggiorazione.Image = Nothing
        Me.edtMaggiorazione.MaxDropDownItems = 1
        Me.edtMaggiorazione.MaxLength = 255
        Me.edtMaggiorazione.MaxValue = 0!
        Me.edtMaggiorazione.MinValue = 0!
        Me.edtMaggiorazione.Name = "edtMaggiorazione"
        Me.edtMaggiorazione.ReadOnly = False
        Me.edtMaggiorazione.ReadOnlyBackColor = System.Drawing.Color.LemonChiffon
        Me.edtMaggiorazione.ReadOnlyForeColor = System.Drawing.SystemColors.WindowText
        Me.edtMaggiorazione.ReadWrite = True
        Me.edtMaggiorazione.SelectedIndex = -1
        Me.edtMaggiorazione.SelectedValue = Nothing
        Me.edtMaggiorazione.SelectionStart = 0
        Me.edtMaggiorazione.SubstCR = Valvano.uecText.eSubstCR.Blanck
        Me.edtMaggiorazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.edtMaggiorazione.TextD = 0.0R
        Me.edtMaggiorazione.TextFormat = "0"
        Me.edtMaggiorazione.TextL = CType(0, Long)
        '
        'pnlCommands
        '
        resources.ApplyResources(Me.pnlCommands, "pnlCommands")
        Me.pnlCommands.BaseColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.BaseColorOn = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCommands.Caption = ""
        Me.pnlCommands.Controls.Add(Me.btnAnnulla)
        Me.pnlCommands.Controls.Add(Me.btnStampa)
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
        'btnStampa
        '
        resources.ApplyResources(Me.btnStampa, "btnStampa")
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'gbPrezzi
        '
        resources.ApplyResources(Me.gbPrezzi, "gbPrezzi")
        Me.gbPrezzi.Controls.Add(Me.pnlSconti)
        Me.gbPrezzi.Controls.Add(Me.rbPrezziNetti)
        Me.gbPrezzi.Controls.Add(Me.rbPrezziListino)
        Me.gbPrezzi.Name = "gbPrezzi"
        Me.gbPrezzi.TabStop = False
        '
        'pnlSconti
        '
        resources.ApplyResources(Me.pnlSconti, "pnlSconti")
        Me.pnlSconti.Controls.Add(Me.Label8)
        Me.pnlSconti.Controls.Add(Me.Label1)
        Me.pnlSconti.Controls.Add(Me.edtMaggiorazione)
        Me.pnlSconti.Controls.Add(Me.edtSconto2)
        Me.pnlSconti.Controls.Add(Me.Label12)
        Me.pnlSconti.Controls.Add(Me.Label14)
        Me.pnlSconti.Controls.Add(Me.Label10)
        Me.pnlSconti.Controls.Add(Me.edtSconto3)
        Me.pnlSconti.Controls.Add(Me.Label9)
        Me.pnlSconti.Controls.Add(Me.Label13)
        Me.pnlSconti.Controls.Add(Me.Label11)
        Me.pnlSconti.Controls.Add(Me.edtSconto1)
        Me.pnlSconti.Name = "pnlSconti"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'rbPrezziNetti
        '
        resources.ApplyResources(Me.rbPrezziNetti, "rbPrezziNetti")
        Me.rbPrezziNetti.Name = "rbPrezziNetti"
        Me.rbPrezziNetti.UseVisualStyleBackColor = True
        '
        'rbPrezziListino
        '
        resources.ApplyResources(Me.rbPrezziListino, "rbPrezziListino")
        Me.rbPrezziListino.Name = "rbPrezziListino"
        Me.rbPrezziListino.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btnBrowsePDF)
        Me.GroupBox1.Controls.Add(Me.lblPDFFilePath)
        Me.GroupBox1.Controls.Add(Me.btnBrowseRTF)
        Me.GroupBox1.Controls.Add(Me.lblRTFFilePath)
        Me.GroupBox1.Controls.Add(Me.rbFilePDF)
        Me.GroupBox1.Controls.Add(Me.rbFileRTF)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnBrowsePDF
        '
        resources.ApplyResources(Me.btnBrowsePDF, "btnBrowsePDF")
        Me.btnBrowsePDF.Name = "btnBrowsePDF"
        Me.btnBrowsePDF.UseVisualStyleBackColor = True
        '
        'lblPDFFilePath
        '
        resources.ApplyResources(Me.lblPDFFilePath, "lblPDFFilePath")
        Me.lblPDFFilePath.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblPDFFilePath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPDFFilePath.Name = "lblPDFFilePath"
        '
        'btnBrowseRTF
        '
        resources.ApplyResources(Me.btnBrowseRTF, "btnBrowseRTF")
        Me.btnBrowseRTF.Name = "btnBrowseRTF"
        Me.btnBrowseRTF.UseVisualStyleBackColor = True
        '
        'lblRTFFilePath
        '
        resources.ApplyResources(Me.lblRTFFilePath, "lblRTFFilePath")
        Me.lblRTFFilePath.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblRTFFilePath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRTFFilePath.Name = "lblRTFFilePath"
        '
        'rbFilePDF
        '
        resources.ApplyResources(Me.rbFilePDF, "rbFilePDF")
        Me.rbFilePDF.Name = "rbFilePDF"
        Me.rbFilePDF.UseVisualStyleBackColor = True
        '
        'rbFileRTF
        '
        resources.ApplyResources(Me.rbFileRTF, "rbFileRTF")
        Me.rbFileRTF.Name = "rbFileRTF"
        Me.rbFileRTF.UseVisualStyleBackColor = True
        '
        'grpContents
        '
        resources.ApplyResources(Me.grpContents, "grpContents")
        Me.grpContents.Controls.Add(Me.pnlContents)
        Me.grpContents.Name = "grpContents"
        Me.grpContents.TabStop = False
        '
        'pnlContents
        '
        resources.ApplyResources(Me.pnlContents, "pnlContents")
        Me.pnlContents.BackColor = System.Drawing.SystemColors.Control
        Me.pnlContents.Controls.Add(Me.chkComputi)
        Me.pnlContents.Controls.Add(Me.chkDettaglioRete)
        Me.pnlContents.Controls.Add(Me.chkDettaglioZone)
        Me.pnlContents.Controls.Add(Me.chkDatiGenerali)
        Me.pnlContents.Name = "pnlContents"
        '
        'chkComputi
        '
        resources.ApplyResources(Me.chkComputi, "chkComputi")
        Me.chkComputi.Name = "chkComputi"
        Me.chkComputi.UseVisualStyleBackColor = True
        '
        'chkDettaglioRete
        '
        resources.ApplyResources(Me.chkDettaglioRete, "chkDettaglioRete")
        Me.chkDettaglioRete.Name = "chkDettaglioRete"
        Me.chkDettaglioRete.UseVisualStyleBackColor = True
        '
        'chkDettaglioZone
        '
        resources.ApplyResources(Me.chkDettaglioZone, "chkDettaglioZone")
        Me.chkDettaglioZone.Name = "chkDettaglioZone"
        Me.chkDettaglioZone.UseVisualStyleBackColor = True
        '
        'chkDatiGenerali
        '
        resources.ApplyResources(Me.chkDatiGenerali, "chkDatiGenerali")
        Me.chkDatiGenerali.Name = "chkDatiGenerali"
        Me.chkDatiGenerali.UseVisualStyleBackColor = True
        '
        'frmReportSelect
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpContents)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.gbPrezzi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportSelect"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.pnlCommands.ResumeLayout(False)
        Me.gbPrezzi.ResumeLayout(False)
        Me.gbPrezzi.PerformLayout()
        Me.pnlSconti.ResumeLayout(False)
        Me.pnlSconti.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpContents.ResumeLayout(False)
        Me.pnlContents.ResumeLayout(False)
        Me.pnlContents.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCommands As EcRibbonStyle.RibbonPanel
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents edtMaggiorazione As Valvano.uecText
    Friend WithEvents edtSconto3 As Valvano.uecText
    Friend WithEvents edtSconto2 As Valvano.uecText
    Friend WithEvents edtSconto1 As Valvano.uecText
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents gbPrezzi As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSconti As System.Windows.Forms.Panel
    Friend WithEvents rbPrezziNetti As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrezziListino As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFilePDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbFileRTF As System.Windows.Forms.RadioButton
    Friend WithEvents grpContents As System.Windows.Forms.GroupBox
    Friend WithEvents pnlContents As System.Windows.Forms.Panel
    Friend WithEvents chkComputi As System.Windows.Forms.CheckBox
    Friend WithEvents chkDettaglioRete As System.Windows.Forms.CheckBox
    Friend WithEvents chkDettaglioZone As System.Windows.Forms.CheckBox
    Friend WithEvents chkDatiGenerali As System.Windows.Forms.CheckBox
    Friend WithEvents btnBrowsePDF As System.Windows.Forms.Button
    Friend WithEvents lblPDFFilePath As System.Windows.Forms.Label
    Friend WithEvents btnBrowseRTF As System.Windows.Forms.Button
    Friend WithEvents lblRTFFilePath As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As Label
End Class
End Namespace
