' A modal dialog where the user chooses which report sections to export, whether prices are list
' prices or net prices derived from up to three chained percentage discounts, and the output file
' path. The caller sets the write-only inputs and the option properties before showing it. Load
' copies the fields into the controls. The print button validates the controls, copies them back
' into the fields and sets DialogResult to OK only when every check passes, so the caller reads
' the properties afterwards. The change handlers keep dependent controls consistent: discount 2 is
' editable only when discount 1 is positive, and discount 3 only when discount 2 is.
Namespace Forms
Public Class frmReportSelect

#Region "Private Variabele"
    '************************************************************************
    'Private Variabele
    '************************************************************************
    Private _frmMdiParent As FrmMdi2014
    Private _ManagerForm As ECTemplate.ECAppManager              'Manager corrente, passatomi da frmMain
    Private _nomeFileInUso As String = ""
    ''' <summary>
    ''' When False, Load disables the network-detail checkbox and leaves it unchecked, whatever
    ''' _bDettaglioRete holds.
    ''' </summary>
    Private _bReteDisegnata As Boolean = False
    Private _bDatiGenerali As Boolean = True
    Private _bDettaglioZone As Boolean = True
    Private _bDettaglioRete As Boolean = True
    Private _bComputo As Boolean = True
    Private _bPrezziListino As Boolean = True
    Private _lSconto1 As Integer = 0                             'Sconto passato e riletto
    Private _lSconto2 As Integer = 0
    Private _lSconto3 As Integer = 0
    Private _lMaggiorazione As Integer = 0
    ''' <summary>
    ''' Multiplier for list prices, set only in btnStampa_Click: 1 for list prices, otherwise the
    ''' product of (100 - discount) / 100 for the three discounts. It stays 0 until that path runs.
    ''' </summary>
    Private _dPrezziNetti As Double = 0
    Private _bFileRTF As Boolean = True
    Private _sFilePath As String = ""
#End Region

#Region "Public Property"
    '**************************************************
    'Public Property
    '**************************************************
    Public WriteOnly Property FrmMDIParent() As FrmMdi2014               'frmMDI2005
        Set(ByVal Value As FrmMdi2014)
            _frmMdiParent = Value
        End Set
    End Property

    Public WriteOnly Property ManagerForm() As ECTemplate.ECAppManager              'Property per impostare il nuovo Manager corrente
        Set(ByVal Value As ECTemplate.ECAppManager)
            _ManagerForm = Value
        End Set
    End Property

    Public WriteOnly Property NomeFileInUso() As String
        Set(ByVal Value As String)
            _nomeFileInUso = Value
        End Set
    End Property

    Public WriteOnly Property ReteDisegnata() As Boolean
        Set(ByVal Value As Boolean)
            _bReteDisegnata = Value
        End Set
    End Property

    Public Property ExportDatiGenerali() As Boolean
        Get
            Return _bDatiGenerali
        End Get
        Set(ByVal Value As Boolean)
            _bDatiGenerali = Value
        End Set
    End Property

    Public Property ExportDettaglioZone() As Boolean
        Get
            Return _bDettaglioZone
        End Get
        Set(ByVal Value As Boolean)
            _bDettaglioZone = Value
        End Set
    End Property

    Public Property ExportDettaglioRete() As Boolean
        Get
            Return _bDettaglioRete
        End Get
        Set(ByVal Value As Boolean)
            _bDettaglioRete = Value
        End Set
    End Property

    Public Property ExportComputo() As Boolean
        Get
            Return _bComputo
        End Get
        Set(ByVal Value As Boolean)
            _bComputo = Value
        End Set
    End Property

    Public Property UsePrezziListino() As Boolean
        Get
            Return _bPrezziListino
        End Get
        Set(ByVal Value As Boolean)
            _bPrezziListino = Value
        End Set
    End Property

    Public Property Sconto1() As Integer
        Get
            Return _lSconto1
        End Get
        Set(ByVal Value As Integer)
            _lSconto1 = Value
        End Set
    End Property

    Public Property Sconto2() As Integer
        Get
            Return _lSconto2
        End Get
        Set(ByVal Value As Integer)
            _lSconto2 = Value
        End Set
    End Property

    Public Property Sconto3() As Integer
        Get
            Return _lSconto3
        End Get
        Set(ByVal Value As Integer)
            _lSconto3 = Value
        End Set
    End Property

    Public Property Maggiorazione() As Integer
        Get
            Return _lMaggiorazione
        End Get
        Set(ByVal Value As Integer)
            _lMaggiorazione = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only because its value is derived from the discounts when the user confirms, not
    ''' supplied by the caller.
    ''' </summary>
    Public ReadOnly Property MoltiplicatorePrezziNetti() As Double
        Get
            Return _dPrezziNetti
        End Get
    End Property

    Public Property ExportFileRTF() As Boolean
        Get
            Return _bFileRTF
        End Get
        Set(ByVal Value As Boolean)
            _bFileRTF = Value
        End Set
    End Property

    Public Property ExportFileName() As String
        Get
            Return _sFilePath
        End Get
        Set(ByVal Value As String)
            _sFilePath = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    '***************************************************************************************************************************
    'Constructor
    '***************************************************************************************************************************
    Public Sub New()
        ' The panel is placed inside the group box with 5 px on the left and right, 15 px on top
        ' and 5 px below. Example: a 300x200 group gives a panel at (5,15) sized 290x180.
        Me.InitializeComponent()
        Me.pnlContents.Left = 5
        Me.pnlContents.Top = 15
        Me.pnlContents.Width = Me.grpContents.Width - 10
        Me.pnlContents.Height = Me.grpContents.Height - 20
    End Sub
#End Region

#Region "Form Events"
    '***************************************************************************************************************************
    'Form Events
    '***************************************************************************************************************************
    Private Sub frmReportSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.chkDatiGenerali.Checked = _bDatiGenerali
        Me.chkDettaglioZone.Checked = _bDettaglioZone
        ' Network detail is shown checked only when it was requested and a network exists.
        Me.chkDettaglioRete.Checked = (_bDettaglioRete AndAlso _bReteDisegnata)
        Me.chkDettaglioRete.Enabled = _bReteDisegnata
        Me.chkComputi.Checked = _bComputo
        Me.rbPrezziListino.Checked = _bPrezziListino
        ' The discounts are written after the price choice, whose change clears them.
        Me.edtSconto1.TextL = _lSconto1
        Me.edtSconto2.TextL = _lSconto2
        Me.edtSconto3.TextL = _lSconto3
        Me.edtMaggiorazione.TextL = _lMaggiorazione
        Me.rbFileRTF.Checked = _bFileRTF
        ' Only the label for the chosen format gets the stored path.
        If _bFileRTF Then Me.lblRTFFilePath.Text = _sFilePath Else Me.lblPDFFilePath.Text = _sFilePath
        ' The report is written as RTF only, so the PDF choice is not offered.
        Me.rbFilePDF.Enabled = False
    End Sub
#End Region

#Region "Control Events"
    '***************************************************************************************************************************
    'Control Events
    '***************************************************************************************************************************
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Closes the dialog without copying the controls back, so the properties keep the values
        ' set before it was shown.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Dim ok As Boolean = True
        ' The section choices are stored before validation, so they keep the user's picks even
        ' when a later check fails.
        _bDatiGenerali = Me.chkDatiGenerali.Checked
        _bDettaglioZone = Me.chkDettaglioZone.Checked
        _bDettaglioRete = Me.chkDettaglioRete.Checked
        _bComputo = Me.chkComputi.Checked
        ' At least one section must be selected, otherwise no price or file checks are made.
        If _bDatiGenerali OrElse _bDettaglioZone OrElse _bDettaglioRete OrElse _bComputo Then
            _bPrezziListino = Me.rbPrezziListino.Checked
            If Not _bPrezziListino Then
                _lSconto1 = CInt(Me.edtSconto1.TextL)
                _lSconto2 = CInt(Me.edtSconto2.TextL)
                _lSconto3 = CInt(Me.edtSconto3.TextL)
                _lMaggiorazione = CInt(Me.edtMaggiorazione.TextL)
                ' Discount 2 and 3 are forced to 0 while the previous discount is not positive, so
                ' requiring discount 1 means net prices need at least one discount.
                If _lSconto1 = 0 Then
                    MessageBox.Show(My.Resources.strErr_Text_DefineAtLeastOneDiscount, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ok = False
                Else
                    ' "/" gives a Double in VB, so nothing is truncated. Example: discounts 10, 5,
                    ' 0 give 0.90 * 0.95 * 1.00 = 0.855.
                    _dPrezziNetti = (100 - _lSconto1) / 100
                    _dPrezziNetti *= (100 - _lSconto2) / 100
                    _dPrezziNetti *= (100 - _lSconto3) / 100
                End If

            Else
                ' With list prices the discount fields are not read back and keep their earlier
                ' values.
                _dPrezziNetti = 1
            End If

            If ok Then
                _bFileRTF = Me.rbFileRTF.Checked
                If _bFileRTF Then
                    _sFilePath = Me.lblRTFFilePath.Text
                Else
                    _sFilePath = Me.lblPDFFilePath.Text
                End If
                ' The path comes only from the browse dialog or from the value shown at Load, so
                ' it is empty until a file has been chosen.
                If _sFilePath.Length = 0 Then
                    MessageBox.Show(My.Resources.strErr_Text_SelectFileNameToExport, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ok = False
                End If
            End If

        Else
            MessageBox.Show(My.Resources.strErr_Text_SelectAtLeastOneArgument, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ok = False
        End If
        ' Setting DialogResult on a modal form closes it. On any failed check the dialog stays
        ' open for correction.
        If ok Then Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub rbPrezziListino_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPrezziListino.CheckedChanged
        ' This handler runs whenever the button's state changes, in either direction, so every
        ' switch of price mode resets the discounts and the surcharge to 0.
        Me.edtSconto1.TextL = 0
        Me.edtSconto2.TextL = 0
        Me.edtSconto3.TextL = 0
        ' Called directly because setting the same value may not raise TextChanged. This disables
        ' discount 2 and, in turn, discount 3.
        Me.edtSconto1_TextChanged(Nothing, Nothing)
        Me.edtMaggiorazione.TextL = 0
        Me.pnlSconti.Enabled = False
    End Sub

    Private Sub rbPrezziNetti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPrezziNetti.CheckedChanged
        ' Enabling the panel lets the user type discounts again. Their values stay at 0 from the
        ' list-price handler.
        Me.pnlSconti.Enabled = True
    End Sub

    Private Sub rbFileRTF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFileRTF.CheckedChanged
        ' Clearing the other format's label stops a path chosen for that format from being
        ' returned. Only the browse button for the selected format is enabled.
        Me.lblPDFFilePath.Text = ""
        Me.btnBrowsePDF.Enabled = False
        Me.btnBrowseRTF.Enabled = True
    End Sub

    Private Sub rbFilePDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFilePDF.CheckedChanged
        Me.lblRTFFilePath.Text = ""
        Me.btnBrowseRTF.Enabled = False
        Me.btnBrowsePDF.Enabled = True
    End Sub

    Private Sub btnBrowseRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseRTF.Click
        Dim dlg As SaveFileDialog = New SaveFileDialog
        Dim suffix As String = "RTF"

        dlg.DefaultExt = suffix
        ' Reads the working folder from the manager, so ManagerForm must be set before this button
        ' is used.
        dlg.InitialDirectory = _ManagerForm.PathLavori
        ' Suggests the current file name with the format suffix. For example, "Impianto" gives
        ' "Impianto.RTF" and the filter "RTF files (*.RTF)|*.RTF".
        dlg.FileName = _nomeFileInUso & "." & suffix
        dlg.Filter = suffix & " files (*." & suffix & ")|*." & suffix
        dlg.CheckPathExists = True
        dlg.OverwritePrompt = True
        ' The label changes only when the user confirms. Cancelling keeps any earlier path.
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.lblRTFFilePath.Text = dlg.FileName
        End If
    End Sub

    Private Sub btnBrowsePDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowsePDF.Click
        Dim dlg As SaveFileDialog = New SaveFileDialog
        Dim suffix As String = "PDF"

        dlg.DefaultExt = suffix
        dlg.InitialDirectory = _ManagerForm.PathLavori
        ' Same scheme as the RTF browse, with the PDF suffix, filling the PDF label.
        dlg.FileName = _nomeFileInUso & "." & suffix
        dlg.Filter = suffix & " files (*." & suffix & ")|*." & suffix
        dlg.CheckPathExists = True
        dlg.OverwritePrompt = True
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.lblPDFFilePath.Text = dlg.FileName
        End If
    End Sub

    Private Sub edtSconto1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtSconto1.TextChanged
        ' A discount of 0 or less locks and zeroes discount 2. For example, clearing discount 1 to
        ' 0 sets discount 2 to 0 and disables it, and the call below then does the same for
        ' discount 3.
        If Me.edtSconto1.TextL <= 0 Then
            Me.edtSconto2.TextL = 0
            Me.edtSconto2.Enabled = False
        Else
            Me.edtSconto2.Enabled = True
        End If
        ' Called directly so discount 3 follows even when discount 2's value does not change and
        ' raises no event.
        Me.edtSconto2_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub edtSconto2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtSconto2.TextChanged
        ' Same rule one level down: discount 3 is editable only while discount 2 is positive.
        If Me.edtSconto2.TextL <= 0 Then
            Me.edtSconto3.TextL = 0
            Me.edtSconto3.Enabled = False
        Else
            Me.edtSconto3.Enabled = True
        End If
    End Sub
#End Region

End Class
End Namespace
