' Hosts the general project data page: designer, building, address, notes, project date, supply
' temperature, thermal difference, execution type and pipe diameters. Each control's change
' handler writes its value straight into the parent MDI form's ProjectDataGenerali and raises
' Modified. Validating or SaveFormData then persists that object to the SQLite database through
' its ProjectDataProvider. Activation reloads the object from the database and refills the
' controls, with m_bLoadingData holding back the cascades that radio and checkbox handlers would
' otherwise apply. frmMDI must be assigned before the form loads, because Load and every handler
' dereference it.
Imports Valvano
Imports Valvano.EcBase
Imports ECTemplate
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Modules.mdlGlobals
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Services

Namespace Forms
Public Class frmDatiGeneraliTab
    Dim _frmMdiParent As FrmMdi2014
    Dim mTemperatuaMandCList As New List(Of CComboItem)
    Dim mSaltoTermicoCList As New List(Of CComboItem)
    ''' <summary>
    ''' True only while LoadData fills the controls, so the execution-type and diameter handlers
    ''' store values without resetting checkboxes or raising Modified.
    ''' </summary>
    Private m_bLoadingData As Boolean = False
    Private m_frmDatiGenerali As frmDatiGenerali

    Public Sub New()
        ' InitializeComponent is required by the Windows Form Designer
        InitializeComponent()

        'Set all vars to their default values
        _frmMdiParent = Nothing
    End Sub

    Public Property frmMDI() As FrmMdi2014
        Get
            Return _frmMdiParent
        End Get
        Set(ByVal Value As FrmMdi2014)
            _frmMdiParent = Value
        End Set
    End Property

    Public Property FormDatiGenerali() As frmDatiGenerali
        Get
            Return m_frmDatiGenerali
        End Get
        Set(ByVal value As frmDatiGenerali)
            m_frmDatiGenerali = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes the inherited Modified flag, which Validating reads to decide whether a save is
    ''' needed.
    ''' </summary>
    Property FormModified As Boolean
        Get
            Return Modified
        End Get
        Set(value As Boolean)
            Modified = value
        End Set
    End Property

    Private Sub frmDatiGeneraliTab_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Get reference to the parent form
        m_frmDatiGenerali = CType(ParentForm, frmDatiGenerali)

        ' A new project is first filled from the in-memory data and saved here, because SaveData
        ' does nothing while bNewPrj is still True; clearing the flag afterwards lets later saves
        ' go through.
        If _frmMdiParent.bNewPrj Then
            LoadNewDataFromPrj()
            SaveDataNewPrj()
            _frmMdiParent.bNewPrj = False
        End If

        Dim iPos As Integer

        'Aggiorna la prograss bar
        _frmMdiParent.sbIGA.GetProgressPos(1, iPos)
        _frmMdiParent.sbIGA.SetProgressPos(1, iPos + 1)
        mTemperatuaMandCList.Clear()

        LoadComboTemperaturaMandata()

        mSaltoTermicoCList.Clear()

        LoadComboSaltoTermico()

    End Sub

    ''' <summary>
    ''' SetTipoEsecuzione must run before SetTipoDiamTermo: selecting Standard outside loading
    ''' clears both diameter checkboxes, and SetTipoDiamTermo then ticks DN18, so the result is DN18
    ''' only.
    ''' </summary>
    Public Sub LoadNewDataFromPrj()
        txtProgettista.Text = _frmMdiParent.ProjectDataGenerali.Progettista
        txtEdificio.Text = _frmMdiParent.ProjectDataGenerali.Edificio
        txtIndirizzo.Text = _frmMdiParent.ProjectDataGenerali.Indirizzo
        txtNote.Text = _frmMdiParent.ProjectDataGenerali.Note
        dtpData.Value = getDateFromsString(_frmMdiParent.ProjectDataGenerali.DataProgetto)

        SetTipoEsecuzione(eTipoEsecuzione.eStandard)
        SetTipoDiamTermo(eTipoDiamTermo.eDN18)

        Modified = True
    End Sub

    Private Sub LoadComboTemperaturaMandata()
        Try

            ' Keys are the numeric values, so a repeated value in TemperatureMandata makes Add
            ' throw; the error is logged and the combo keeps no data source.
            Dim itemList As New Dictionary(Of Integer, String)

            cmbTempMand.DisplayMember = "Value"
            cmbTempMand.ValueMember = "Key"

            For index As Integer = 0 To TemperatureMandata.Length - 1
                itemList.Add(TemperatureMandata(index), TemperatureMandata(index).ToString)
            Next

            cmbTempMand.DataSource = New BindingSource(itemList, Nothing)
            ' Selecting the first item can raise SelectedIndexChanged, which copies that value
            ' into the project data and sets Modified.
            cmbTempMand.SelectedIndex = 0

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{Reflection.MethodBase.GetCurrentMethod()}", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the thermal-difference combo the same way as the supply temperature combo, from the
    ''' SaltoTermico array.
    ''' </summary>
    Private Sub LoadComboSaltoTermico()

        Try

            Dim itemList As New Dictionary(Of Integer, String)

            cmbSaltoTermico.DisplayMember = "Value"
            cmbSaltoTermico.ValueMember = "Key"

            For index As Integer = 0 To SaltoTermico.Length - 1
                itemList.Add(SaltoTermico(index), SaltoTermico(index).ToString)
            Next

            cmbSaltoTermico.DataSource = New BindingSource(itemList, Nothing)
            cmbSaltoTermico.SelectedIndex = 0

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{Reflection.MethodBase.GetCurrentMethod()}", ex)
        End Try
    End Sub

    ''' <summary>
    ''' This also runs when LoadData assigns Text, so Modified goes True during a reload; LoadData
    ''' resets it at the end.
    ''' </summary>
    Private Sub txtProgettista_TextChanged(sender As Object, e As EventArgs) Handles txtProgettista.TextChanged
        _frmMdiParent.ProjectDataGenerali.Progettista = txtProgettista.TextS
        Modified = True
    End Sub

    Private Sub txtEdificio_TextChanged(sender As Object, e As EventArgs) Handles txtEdificio.TextChanged
        _frmMdiParent.ProjectDataGenerali.Edificio = txtEdificio.TextS
        Modified = True
    End Sub

    Private Sub txtIndirizzo_TextChanged(sender As Object, e As EventArgs) Handles txtIndirizzo.TextChanged
        _frmMdiParent.ProjectDataGenerali.Indirizzo = txtIndirizzo.TextS
        Modified = True
    End Sub

    Private Sub txtNote_TextChanged(sender As Object, e As EventArgs) Handles txtNote.TextChanged
        _frmMdiParent.ProjectDataGenerali.Note = txtNote.TextS
        Modified = True
    End Sub

    ''' <summary>
    ''' Stores the date as text in the resource date format; getDateFromsString reads it back by
    ''' fixed character positions, so the two must agree on layout.
    ''' </summary>
    Private Sub ModifiedData(sender As Object, e As EventArgs) Handles dtpData.ValueChanged
        Dim sData As String

        sData = dtpData.Value.ToString(ECStringFormat(My.Resources.Resources.strLab_DateFormat))
        _frmMdiParent.ProjectDataGenerali.DataProgetto = sData
        Modified = True
    End Sub

    ''' <summary>
    ''' Leaving the page persists pending edits, so the reload done on activation starts from saved
    ''' data.
    ''' </summary>
    Private Sub frmDatiGeneraliTab_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
        If Modified = True Then

            SaveData()

        End If
    End Sub

    Private Sub frmDatiGeneraliTab_Activated(sender As Object, e As EventArgs) _
        Handles MyBase.Activated

        'Set the text on the status bar
        _frmMdiParent.sbIGA.SetSBItemText(1, "")

        'Restore the standard view
        LoadData()

    End Sub


    Private Sub cmbTempMand_SelectedIndexChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmbTempMand.SelectedIndexChanged
        Dim cmb As ComboBox

        cmb = CType(Sender, ComboBox)

        If cmb IsNot Nothing Then
            ' The selected index is used as a position in TemperatureMandata, which matches
            ' because the combo's items were built from that array in the same order.
            _frmMdiParent.ProjectDataGenerali.TemperaturaMandata = TemperatureMandata(cmb.SelectedIndex)
            Modified = True
        End If

    End Sub


    Private Sub cmbSaltoTermico_SelectedIndexChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmbSaltoTermico.SelectedIndexChanged

        Dim cmb As ComboBox

        cmb = CType(Sender, ComboBox)

        If cmb IsNot Nothing Then
            _frmMdiParent.ProjectDataGenerali.SaltoTermico = SaltoTermico(cmb.SelectedIndex)
            Modified = True
        End If


    End Sub

    ''' <summary>
    ''' CInt rounds decimal text, so typed text such as 7.6 stores 8; text that cannot convert
    ''' cancels validation and keeps the focus on the combo.
    ''' </summary>
    Private Sub cmbSaltoTermico_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbSaltoTermico.Validating
        Try
            _frmMdiParent.ProjectDataGenerali.SaltoTermico = CInt(cmbSaltoTermico.Text)
            Modified = True
        Catch ex As Exception
            e.Cancel = True

        End Try
    End Sub

    Public Sub LoadData()
        _frmMdiParent.ShowTabs(2, False)
        'Show the first ribbon tab
        _frmMdiParent.uecTabStrip.ActiveTab = _frmMdiParent.RibbonTabFile

        Try
            m_bLoadingData = True

            ' Project data is reread from the database before the controls are refilled, so the
            ' page shows the stored state.
            _frmMdiParent.ProjectDataGenerali.ProjectDataProvider.Load(_frmMdiParent.SqLiteDbManager)

            txtProgettista.Text = _frmMdiParent.ProjectDataGenerali.Progettista
            txtEdificio.Text = _frmMdiParent.ProjectDataGenerali.Edificio
            txtIndirizzo.Text = _frmMdiParent.ProjectDataGenerali.Indirizzo
            txtNote.Text = _frmMdiParent.ProjectDataGenerali.Note
            Dim sData As String = _frmMdiParent.ProjectDataGenerali.DataProgetto
            ' An empty stored date shows the current date instead of going through the parser.
            If sData.Length = 0 Then
                dtpData.Value = Date.Now
            Else
                dtpData.Value = getDateFromsString(sData)
            End If
            ' Assigning Text selects the matching list item when the stored value is one of the
            ' listed values.
            cmbTempMand.Text = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata.ToString
            cmbSaltoTermico.Text = _frmMdiParent.ProjectDataGenerali.SaltoTermico.ToString
            ' With m_bLoadingData True, the radio handler only records the type and sets
            ' enablement, so the stored diameter set by the next call is not overwritten.
            SetTipoEsecuzione(_frmMdiParent.ProjectDataGenerali.TipoEsecuzione)
            SetTipoDiamTermo(_frmMdiParent.ProjectDataGenerali.TipoDiamTermo)

            m_bLoadingData = False

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{Reflection.MethodBase.GetCurrentMethod()}", ex)
        End Try

        ' Runs even after a logged failure, so the page reports no pending changes after any
        ' reload attempt.
        Modified = False
    End Sub

    ''' <summary>
    ''' Reads the Lavoro table on the given connection; when it holds a row, the current project
    ''' data is saved, without reading that row's fields. Failures are written to the console, and
    ''' the page is then marked modified.
    ''' </summary>
    Public Sub LoadData(cloneConnection As OleDb.OleDbConnection)
        If cloneConnection IsNot Nothing Then

            Dim cmd As New OleDb.OleDbCommand
            Dim dr As System.Data.Common.DbDataReader = Nothing

            Try
                Dim sSQL As String
                sSQL = "SELECT * FROM Lavoro"
                cmd.CommandText = sSQL
                cmd.Connection = cloneConnection

                dr = cmd.ExecuteReader

                If dr.HasRows Then
                    If dr.Read Then

                        SaveData()

                    End If
                End If

            Catch ex As Exception
                Console.Write("ERROR ---- frmDatiGeneraliTab.LoadData(CLONE): " & ex.Message & vbCrLf & vbCrLf)
            End Try

            Modified = True
        End If

    End Sub

    Public Sub EnableFormCtrls()

    End Sub

    ''' <summary>
    ''' Always reports success; save errors are only logged by SaveData.
    ''' </summary>
    Public Overrides Function SaveFormData() As Boolean
        SaveData()
        Return True
    End Function

    Private Sub SaveDataNewPrj()
        Try
            _frmMdiParent.ProjectDataGenerali.ProjectDataProvider.Save(_frmMdiParent.SqLiteDbManager)

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{Reflection.MethodBase.GetCurrentMethod()}", ex)

        End Try
    End Sub

    Public Sub SaveData()
        Try
            ' Skipped for a new project, whose first save goes through SaveDataNewPrj; Modified is
            ' cleared only when Save returns without throwing.
            If Not _frmMdiParent.bNewPrj Then
                _frmMdiParent.ProjectDataGenerali.ProjectDataProvider.Save(_frmMdiParent.SqLiteDbManager)
                Modified = False
            End If
        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{Reflection.MethodBase.GetCurrentMethod()}", ex)
        End Try
    End Sub

    Private Sub UpdateProgressBar()
        Dim iPos As Integer

        'Aggiorna la prograss bar
        _frmMdiParent.sbIGA.GetProgressPos(1, iPos)
        _frmMdiParent.sbIGA.SetProgressPos(1, iPos + 1)
    End Sub
    ''' <summary>
    ''' Reads day from characters 0–1, month from 3–4 and year from 6–9, ignoring the separators;
    ''' null input, text shorter than ten characters, non-numeric parts or an impossible day or
    ''' month all return the current date.
    ''' </summary>
    Private Function getDateFromsString(ByVal dataOfferta As String) As Date

        Dim dataOffertaDate As Date
        Dim sDay As String
        Dim sMonth As String
        Dim sYear As String

        dataOffertaDate = Date.Now

        If dataOfferta IsNot Nothing Then
            Try
                sDay = dataOfferta.Substring(0, 2)
                sMonth = dataOfferta.Substring(3, 2)
                sYear = dataOfferta.Substring(6, 4)

                dataOffertaDate = New DateTime(CInt(sYear), CInt(sMonth), CInt(sDay))

            Catch ex As Exception
                dataOffertaDate = Date.Now
            End Try
        End If

        Return dataOffertaDate

    End Function

    ''' <summary>
    ''' Values other than the two listed leave the radio buttons unchanged; checking one raises
    ''' rbTipo_CheckedChanged.
    ''' </summary>
    Private Sub SetTipoEsecuzione(ByVal value As eTipoEsecuzione)

        Select Case value
            Case eTipoEsecuzione.eStandard
                rbTipoStandard.Checked = True
            Case eTipoEsecuzione.eSpeciale
                rbTipoSpeciale.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Only ever ticks boxes and never clears them; each change raises chkDNTubi_CheckedChanged,
    ''' which recomputes TipoDiamTermo.
    ''' </summary>
    Private Sub SetTipoDiamTermo(ByVal value As eTipoDiamTermo)

        Select Case value
            Case eTipoDiamTermo.eDN18
                chkTubi18.Checked = True

            Case eTipoDiamTermo.eDN28
                chkTubi28.Checked = True

            Case eTipoDiamTermo.eDNBoth
                chkTubi18.Checked = True
                chkTubi28.Checked = True

        End Select

    End Sub


    Private Sub rbTipo_CheckedChanged(sender As Object, e As EventArgs) Handles rbTipoStandard.CheckedChanged, rbTipoSpeciale.CheckedChanged
        Dim rb As RadioButton

        rb = CType(sender, RadioButton)

        ' Unchecking the previous radio also raises this event, so the Checked test makes only the
        ' newly selected button act.
        If rb IsNot Nothing And rb.Checked = True Then
            ' The Tag holds the execution type: "0" is Standard, with both diameters free to
            ' choose; "1" is Special, fixed to DN28 only, with the boxes locked.
            If rb.Tag = "0" Then
                _frmMdiParent.ProjectDataGenerali.TipoEsecuzione = eTipoEsecuzione.eStandard

                ' Outside loading, choosing Standard clears both boxes so the user picks again;
                ' during loading the stored diameters are kept.
                If Not m_bLoadingData Then
                    chkTubi18.Checked = False
                    chkTubi28.Checked = False
                End If

                chkTubi18.Enabled = True
                chkTubi28.Enabled = True

            ElseIf rb.Tag = "1" Then
                _frmMdiParent.ProjectDataGenerali.TipoEsecuzione = eTipoEsecuzione.eSpeciale

                If Not m_bLoadingData Then
                    chkTubi18.Checked = False
                    chkTubi28.Checked = True
                End If

                chkTubi18.Enabled = False
                chkTubi28.Enabled = False
            End If

            If Not m_bLoadingData Then
                Modified = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the diameter choice as a sum: DN18 adds 1 and DN28 adds 2, so none gives 0, DN18
    ''' alone 1, DN28 alone 2 and both 3; the sum is cast to eTipoDiamTermo, so the meaning relies
    ''' on that enum's numeric values.
    ''' </summary>
    Private Sub chkDNTubi_CheckedChanged(sender As Object, e As EventArgs) Handles chkTubi18.CheckedChanged, chkTubi28.CheckedChanged
        Dim value As Integer
        value = 0

        If chkTubi18.Checked Then
            value += 1
        End If

        If chkTubi28.Checked Then
            value += 2
        End If

        _frmMdiParent.ProjectDataGenerali.TipoDiamTermo = CType(value, eTipoDiamTermo)

        If Not m_bLoadingData Then
            Modified = True
        End If
    End Sub

    Private Sub cmbTempMand_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbTempMand.Validating

        Try
            ' Non-numeric text makes CDbl throw; the empty handler lets focus leave without
            ' storing anything. Zero or negative values are also left unstored.
            If CDbl(cmbTempMand.Text) > 0 Then
                Dim temp As Double = Convert.ToDouble(cmbTempMand.Text)

                ' A value below 30 shows a warning, resets the text and the stored value to 30 and
                ' keeps the focus on the combo.
                If temp < 30 Then
                    MessageBox.Show(ECStringFormat(My.Resources.Resources.strErr_SuppyTemTooLow), ECStringFormat(My.Resources.Resources.strErr_Warning), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cmbTempMand.Text = 30
                    temp = 30
                    e.Cancel = True
                End If

                ' Convert.ToInt32 rounds halves to the even integer, so 44.5 stores 44 and 45.5
                ' stores 46; a typed 25 is first raised to 30.
                _frmMdiParent.ProjectDataGenerali.TemperaturaMandata = Convert.ToInt32(temp)
                Modified = True
            End If
        Catch ex As Exception
        End Try

    End Sub
End Class
End Namespace
