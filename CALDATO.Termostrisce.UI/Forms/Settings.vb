' Runs as a modal settings dialog. The caller sets FrmMDIParent and the current values through the
' properties, shows the form, and reads the properties back after an OK result. On load, the
' language and price-list combos are filled from the archive database through the parent's SQLite
' manager, so FrmMDIParent must be set before the form loads. InputGrafico decides whether the
' background-colour group and the two numeric boxes are editable. OK checks the choices in order
' and sets DialogResult only when every check passes, so a failed check leaves the dialog open.
Imports System.Data.SQLite

Namespace Forms
Public Class Settings
    Private mfrmMDIParent As FrmMdi2014
    Private _IGA_BKColor As Integer
    ''' <summary>
    ''' Write-only input that is compared against eInputGrafico.None and eInputGrafico.True_ in
    ''' Settings_Load and btnOK_Click.
    ''' </summary>
    Private _InputGrafico As Integer
    Private _DPLineare As Double
    Private _IncrFabbisogno As Double
    Private _Language As String
    Private _Listino As String
    Public Property FrmMDIParent() As FrmMdi2014
        Get
            Return mfrmMDIParent
        End Get
        Set(value As FrmMdi2014)
            mfrmMDIParent = value
        End Set
    End Property
    Public WriteOnly Property InputGrafico() As Integer
        Set(value As Integer)
            _InputGrafico = value
        End Set
    End Property
    Public Property IGA_BKColor() As Integer
        Get
            Return _IGA_BKColor
        End Get
        Set(value As Integer)
            _IGA_BKColor = value
        End Set
    End Property
    Public Property IncrFabbisogno() As Double
        Get
            Return _IncrFabbisogno
        End Get
        Set(ByVal value As Double)
            _IncrFabbisogno = value
        End Set
    End Property
    Public Property DPLineare() As Double
        Get
            Return _DPLineare
        End Get
        Set(ByVal value As Double)
            _DPLineare = value
        End Set
    End Property
    Public Property Language() As String
        Get
            Return _Language
        End Get
        Set(ByVal value As String)
            _Language = value
        End Set
    End Property
    Public Property Listino() As String
        Get
            Return _Listino
        End Get
        Set(ByVal value As String)
            _Listino = value
        End Set
    End Property
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Any state other than Black checked, including neither radio checked, stores White.
        If optBkColorBlack.Checked = True Then
            _IGA_BKColor = myEnums.eIGABKColor.Black
        Else
            _IGA_BKColor = myEnums.eIGABKColor.White
        End If

        ' A negative index only occurs when the combo is empty, because the loaders otherwise
        ' select at least index 0. Fields assigned above keep their new values while the dialog
        ' stays open.
        If cmbLanguage.SelectedIndex < 0 Then
            MessageBox.Show(ECStringFormat(My.Resources.strWarnSelectLanguage), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            With DirectCast(cmbLanguage.SelectedItem, cmbLingua)
                _Language = .langCode
            End With
        End If

        If cmbListino.SelectedIndex < 0 Then
            MessageBox.Show(ECStringFormat(My.Resources.strWarnSelectPriceList), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            ' Price lists reuse the cmbLingua item type, and langCode holds the price-list code.
            With DirectCast(cmbListino.SelectedItem, cmbLingua)
                _Listino = .langCode
            End With
        End If

        ' When InputGrafico is None the boxes are disabled and not read, so DPLineare and
        ' IncrFabbisogno keep the values the caller set.
        If _InputGrafico <> eInputGrafico.None Then
            _DPLineare = txtDPLin.TextD
            If _DPLineare <= 0 Then
                MessageBox.Show(ECStringFormat(My.Resources.strWarnInvalidDpLin), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' No increase (0, as new projects start) is a valid choice.
            _IncrFabbisogno = txtIncrFabb.TextD
            If _IncrFabbisogno < 0 Then
                MessageBox.Show(ECStringFormat(My.Resources.strWarnInvalidIncrFabb), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CaricaLingue()
        CaricaListini()

        ' In this branch the radios keep their designer state, yet OK still reads them into
        ' IGA_BKColor.
        If (_InputGrafico = eInputGrafico.True_) Then
            Me.GroupBox1.Enabled = False
        Else
            ' A colour value other than White or Black leaves both radios as designed.
            Select Case _IGA_BKColor
                Case myEnums.eIGABKColor.White
                    optBkColorWhite.Checked = True
                Case myEnums.eIGABKColor.Black
                    optBkColorBlack.Checked = True
            End Select
        End If
        If (_InputGrafico <> eInputGrafico.None) Then
            Me.txtDPLin.TextD = _DPLineare
            Me.txtIncrFabb.TextD = _IncrFabbisogno
        Else
            Me.txtDPLin.Enabled = False
            Me.txtIncrFabb.Enabled = False
        End If
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Fills cmbLanguage and selects the row whose Code equals Language. If nothing matches it
    ''' selects index 0, and if several rows match the last one wins. With an empty table, setting
    ''' SelectedIndex to 0 throws and the catch empties the list. A null parent or a bad column does
    ''' the same, and OK then shows the select-language warning.
    ''' </summary>
    Private Sub CaricaLingue()
        cmbLanguage.Items.Clear()

        Dim dt As DataTable = Nothing
        Dim sqlCnt As String = "SELECT * FROM [Lingue] ORDER BY [order]"

        Try
            dt = mfrmMDIParent.SqLiteDbManagerArchivio.GetDataTable(sqlCnt)
            If (Not dt Is Nothing) Then
                Dim intSelectedItemIndex As Integer = 0
                Dim intItemIndex As Integer = 0
                For Each dr As DataRow In dt.Rows
                    Dim Lingua As New cmbLingua(CInt(dr.Item("ID")), CStr(dr.Item("Code")), CStr(dr.Item("Descr")))
                    cmbLanguage.Items.Add(Lingua)

                    If Lingua.langCode = _Language Then
                        intSelectedItemIndex = intItemIndex
                    End If
                    intItemIndex += 1
                Next
                cmbLanguage.SelectedIndex = intSelectedItemIndex
            End If
        Catch ex As Exception
            cmbLanguage.Items.Clear()
        End Try


    End Sub
    ''' <summary>
    ''' Works like CaricaLingue but matches against Listino and adds the optional update value to
    ''' each item's description.
    ''' </summary>
    Private Sub CaricaListini()
        cmbListino.Items.Clear()

        Dim dt As DataTable = Nothing
        Dim sqlCnt As String = "SELECT * FROM [Listini] ORDER BY [order]"

        Try
            dt = mfrmMDIParent.SqLiteDbManagerArchivio.GetDataTable(sqlCnt)
            If (Not dt Is Nothing) Then
                Dim intSelectedItemIndex As Integer = 0
                Dim intItemIndex As Integer = 0
                For Each dr As DataRow In dt.Rows
                    Dim Lingua As New cmbLingua(CInt(dr.Item("ID")), CStr(dr.Item("Code")), CStr(dr.Item("Descr")))
                    ' A missing updateDate column or a null value throws on the cast, and the
                    ' empty catch leaves the text empty, so no suffix is added.
                    Dim LastUpdate = ""
                    Try
                        LastUpdate = CStr(dr.Item("updateDate"))
                    Catch ex As Exception
                    End Try
                    ' Only langDescr changes, for example description D with update U becomes "D -
                    ' [U]". langCode stays the same, so matching and the value saved by OK still
                    ' use the plain code.
                    If LastUpdate.Length > 0 Then
                        'solo per informazione
                        Lingua.langDescr = Lingua.langDescr & " - " & "[" & LastUpdate & "]"
                    End If
                    cmbListino.Items.Add(Lingua)

                    If Lingua.langCode = _Listino Then
                        intSelectedItemIndex = intItemIndex
                    End If
                    intItemIndex += 1
                Next
                cmbListino.SelectedIndex = intSelectedItemIndex
            End If
        Catch ex As Exception
            cmbListino.Items.Clear()
        End Try


    End Sub
End Class
End Namespace
