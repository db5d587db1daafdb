' A dialog for editing the lengths of the duck-strip lines in one zone's calculation. On load it
' reads the zone's calculation through the MDI parent's plant input. It fills a working list with
' cloned lines and shows the ones in the selected sub-zone, or those with sub-zone id 0 when no
' sub-zones are loaded. Each finished length edit clamps the value, updates that line and reruns
' the output calculation over the whole working list, refreshing the totals. OK checks the lines,
' deletes the stored lines, saves clones of the working list and writes the new totals back.
' FrmMdiParent and CurrZona must be set before Load, which uses both directly.
Imports System.Windows.Forms
Imports Valvano
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Forms.Elements

Namespace Forms
Public Class frmEditLineeTermostrisce

    ''' <summary>
    ''' Zone being edited. Load reads its ID before any null check, so it must be set before the
    ''' form is shown.
    ''' </summary>
    Private mCurrZona As Zona = Nothing
    ''' <summary>
    ''' Filled by Load through the ByRef argument of LoadCalcoloDuckStripInZona. If it stays
    ''' Nothing, no lines are loaded and bsAllLineeDS stays Nothing.
    ''' </summary>
    Private mCurrCalcolo As CalcoloDuckStrip = Nothing
    Private _frmMdiParent As FrmMdi2014 = Nothing
    ''' <summary>
    ''' Database used to load, delete and save the lines and to update the calculation.
    ''' </summary>
    Private mSQLiteDBManagerTmp As SqlDatabaseProvider = Nothing
    ''' <summary>
    ''' Only handed to the recalculation object in grdLinee_CellEndEdit.
    ''' </summary>
    Private mSQLiteDBManagerArc As SqlDatabaseProvider
    ''' <summary>
    ''' Sub-zones of the zone. When this stays Nothing, the sub-zone panel is hidden and length
    ''' limits come from the zone's own size.
    ''' </summary>
    Private bsSottozone As BindingSource = Nothing

    ''' <summary>
    ''' Working list of new LineaDuckStrip objects filled through Clone from the calculation's
    ''' lines, across all sub-zones. Grid edits change these objects, not
    ''' mCurrCalcolo.LineeDuckStrip, until OK saves them.
    ''' </summary>
    Private bsAllLineeDS As BindingSource = Nothing
    ''' <summary>
    ''' Subset of bsAllLineeDS for the current sub-zone. It holds the same object references, so an
    ''' edit in the grid also changes the entry in bsAllLineeDS. It is Nothing when no line matches.
    ''' </summary>
    Private bsLineeDS As BindingSource
    ''' <summary>
    ''' Stays False until Load has finished, so grdLinee_CellEndEdit does nothing while the grids
    ''' are being set up and bound.
    ''' </summary>
    Private isInitialized As Boolean = False

    ''' <summary>
    ''' Set only after a successful recalculation. OK saves nothing unless it is True.
    ''' </summary>
    Private modified As Boolean = False

    Public WriteOnly Property FrmMdiParent As FrmMdi2014
        Set
            _frmMdiParent = Value
        End Set
    End Property

    Public WriteOnly Property CurrZona As Zona
        Set(ByVal value As Zona)
            mCurrZona = value
        End Set
    End Property

    Public WriteOnly Property SqLiteDbManagerTmp As SqlDatabaseProvider
        Set(ByVal value As SqlDatabaseProvider)
            mSQLiteDBManagerTmp = value
        End Set
    End Property

    Public WriteOnly Property SqLiteDbManagerArchivio As SqlDatabaseProvider
        Set(ByVal value As SqlDatabaseProvider)
            mSQLiteDBManagerArc = value
        End Set
    End Property
    Private Sub frmEditLineeTermostrisce_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Cleared so the ByRef load alone decides whether a calculation exists.
        mCurrCalcolo = Nothing
        _frmMdiParent.ProjectDataGenerali.PlantInput. _
            LoadCalcoloDuckStripInZona(mCurrZona.ID, mSQLiteDBManagerTmp, mCurrCalcolo)
        If Not mCurrCalcolo Is Nothing Then
            CaricaLineeCalcolo()
        End If
        CaricaDatiZona()
        AggiornaDatiTot()
        'Imposta le colonne del grid
        SetupGridColumns()
        setupGrid()

        'Carica le sotto zone della zona selezionata
        If Not mCurrZona Is Nothing Then
            mCurrZona.LoadSottozone(mSQLiteDBManagerTmp, bsSottozone)
        End If
        If Not bsSottozone Is Nothing Then
            AddHandler bsSottozone.CurrentChanged, AddressOf sottozonaCurrentChanged
            grdSottozone.AutoGenerateColumns = False
            grdSottozone.AllowUserToResizeRows = False
            grdSottozone.DefaultCellStyle.BackColor = Color.LemonChiffon
            grdSottozone.DataSource = bsSottozone
            bsSottozone.Position = 0
            ' Called directly so the line grid is filled for the first row even if setting
            ' Position raises no CurrentChanged.
            sottozonaCurrentChanged(Nothing, Nothing)
        Else
            pnlSottozone.Visible = False
            ' The line panel is widened from the hidden panel's left edge to its own right edge,
            ' then moved into the hidden panel's place.
            pnlElencoLinee.Size = New Size(pnlElencoLinee.Right - pnlSottozone.Left, pnlElencoLinee.Height)
            pnlElencoLinee.Location = pnlSottozone.Location
            ' Without sub-zones, only the lines whose IDSZona is 0 are shown.
            LoadLineeInSottozona(0)
        End If

        isInitialized = True

    End Sub

    ''' <summary>
    ''' Saves in a fixed chain: validate, delete the stored lines, add clones of the working list
    ''' and save them, then write the totals and update the calculation. Each step runs only if the
    ''' one before succeeded. A failure shows a warning and leaves the dialog open, and so does a
    ''' failed CheckForm.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        '  Aggiorni le linee solo se ci sono stati cambiamenti e se ci sono linee
        If modified AndAlso Not bsAllLineeDS Is Nothing AndAlso bsAllLineeDS.Count > 0 Then
            Dim result As Boolean = False
            If CheckForm() Then
                ' cancella tutte le linee del DB
                result = mCurrCalcolo.DeleteLineeDuckStrip(mSQLiteDBManagerTmp)
                If result Then
                    ' ora salva quelle nuove
                    For Each lineaDS As LineaDuckStrip In bsAllLineeDS
                        ' A new clone is stored rather than the grid's object, so the
                        ' calculation's list does not share objects with the binding sources.
                        Dim linea As New LineaDuckStrip
                        linea.Clone(lineaDS)
                        mCurrCalcolo.LineeDuckStrip.Add(linea)
                    Next
                    result = mCurrCalcolo.SaveLineeDuckStrip(mSQLiteDBManagerTmp)
                End If
                If result Then
                    ' ricalcola tutto il calcolo
                    mCurrCalcolo.ResaTot = txtResaTot.TextD
                    ' LunghezzaLinee takes the value computed by GetMaxLunghLinee, not a value
                    ' typed into the form.
                    mCurrCalcolo.LunghezzaLinee = GetMaxLunghLinee()
                    mCurrCalcolo.DpLinea = txtDPMax.TextD
                    mCurrCalcolo.ContH2OTot = txtContH2O.TextD
                    result = _frmMdiParent.ProjectDataGenerali.PlantInput. _
                        UpdateCalcoloDuckStrip(mCurrCalcolo, mSQLiteDBManagerTmp)
                End If
                If result Then
                    ' E' stato modificato tutto correttamente
                    DialogResult = DialogResult.OK
                Else
                    ' C'è chato qualche problema!?!?
                    System.Windows.Forms.MessageBox.Show(My.Resources.strWar_Text_ProblemiRicalcoloLineeTS, My.Resources.strQuestWar_Titolo_Attenzione,
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Else
            ' Nulla di modificato in fondo
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Senza modificare nulla....
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Rebuilds the line grid each time the selected sub-zone changes.
    ''' </summary>
    Private Sub sottozonaCurrentChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not bsSottozone.Current Is Nothing Then
            Dim IDSZona As Integer = CType(bsSottozone.Current, Sottozona).IDSZona
            LoadLineeInSottozona(IDSZona)
        End If
    End Sub
    ''' <summary>
    ''' Clamps the edited length and then recalculates. The upper limit is the selected sub-zone's
    ''' LunghTermo. Without sub-zones, it is the zone size minus 2: Lunghezza for SUD and EST,
    ''' Larghezza for OVEST and NORD. For example, a NORD zone 12 wide gives a limit of 10, so an
    ''' entry of 14 becomes 10. A limit of 0 means only the minimum length is enforced.
    ''' </summary>
    Private Sub grdLinee_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdLinee.CellEndEdit
        If isInitialized Then

            Dim maxLunghTrms As Integer = 0
            If Not bsSottozone Is Nothing AndAlso Not bsSottozone.Current Is Nothing Then
                maxLunghTrms = CType(bsSottozone.Current, Sottozona).LunghTermo
            ElseIf Not mCurrCalcolo Is Nothing AndAlso Not mCurrZona Is Nothing Then
                Select Case mCurrCalcolo.Orientamento
                    Case SbConstants.eOrientamentoTermostriscia.SUD, SbConstants.eOrientamentoTermostriscia.EST
                        maxLunghTrms = mCurrZona.Lunghezza - 2
                    Case SbConstants.eOrientamentoTermostriscia.OVEST, SbConstants.eOrientamentoTermostriscia.NORD
                        maxLunghTrms = mCurrZona.Larghezza - 2
                End Select
            End If
            If Not bsLineeDS Is Nothing AndAlso Not bsLineeDS.Current Is Nothing Then
                Dim linea As LineaDuckStrip = CType(bsLineeDS.Current, LineaDuckStrip)
                ' A length above the limit is cut to the limit. Otherwise a length below
                ' CALCOLO_MIN_STRISCIA_LENGTH is raised to that minimum.
                If maxLunghTrms > 0 AndAlso linea.Lunghezza > maxLunghTrms Then
                    linea.Lunghezza = maxLunghTrms
                ElseIf linea.Lunghezza < SbConstants.CALCOLO_MIN_STRISCIA_LENGTH Then
                    linea.Lunghezza = SbConstants.CALCOLO_MIN_STRISCIA_LENGTH
                End If
                ' Recalculates only if the calculation accepts the line's new data. A fresh
                ' CalcoloTermostrisce gets the same databases, zone, calculation and sub-zones.
                If mCurrCalcolo.UpdateLineaDuckStripData(linea) Then
                    ' Ricalcola
                    Dim calcolo As New CalcoloTermostrisce(_frmMdiParent)
                    calcolo.SqLiteDbManagerTmp = mSQLiteDBManagerTmp
                    calcolo.SqLiteDbManagerArchivio = mSQLiteDBManagerArc
                    calcolo.CurrZona = mCurrZona
                    calcolo.CurrTermostriscia = mCurrCalcolo
                    calcolo.Sottozone = bsSottozone
                    Dim dpTot As Double = 0
                    Dim resaTot As Double = 0
                    Dim contH2O As Double = 0
                    ' RicalcolaRese runs over bsAllLineeDS, the lines of every sub-zone, and
                    ' returns the total Dp, output and water content through its ByRef arguments.
                    If calcolo.RicalcolaRese(bsAllLineeDS, dpTot, resaTot, contH2O) Then
                        ' Repainting shows the derived Dp, output and water columns again; the rows
                        ' are not rebuilt while the grid is still moving to the next cell.
                        Dim currIdx As Integer = bsLineeDS.Position
                        grdLinee.Invalidate()
                        bsLineeDS.Position = currIdx
                        txtDPMax.TextD = dpTot
                        txtContH2O.TextD = contH2O
                        txtResaTot.TextD = resaTot
                        If Not mCurrZona Is Nothing Then
                            ' Red when the new total output is below the zone's requirement, green
                            ' otherwise.
                            If txtResaTot.TextD < mCurrZona.Fabbisogno Then
                                imgWarFabbisogno.Image = My.Resources.PallRosso
                            Else
                                imgWarFabbisogno.Image = My.Resources.PallVerde
                            End If
                        End If
                        modified = True
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' With sub-zones, it adds up line lengths per Progressivo across all lines and returns the
    ''' largest sum. For example, Progressivo 1 with lines of 20 and 15 and Progressivo 2 with 30
    ''' gives 35. Without sub-zones it returns the longest single line. It returns 0 when there are
    ''' no lines.
    ''' </summary>
    Private Function GetMaxLunghLinee() As Integer
        Dim maxLungh As Integer = 0
        If Not bsSottozone Is Nothing AndAlso Not bsSottozone.Current Is Nothing Then
            Dim LungheLineSottozona As New Dictionary(Of Integer, Integer)
            For Each linea As LineaDuckStrip In bsAllLineeDS
                Dim lungh As Integer = 0
                ' Reading a missing key from a Dictionary throws. The catch swallows that, so the
                ' first line of each Progressivo starts from 0.
                Try
                    lungh = LungheLineSottozona(linea.Progressivo)
                Catch ex As Exception

                End Try
                lungh += linea.Lunghezza
                LungheLineSottozona(linea.Progressivo) = lungh
                maxLungh = Math.Max(maxLungh, LungheLineSottozona(linea.Progressivo))
            Next
        ElseIf Not bsAllLineeDS Is Nothing AndAlso bsAllLineeDS.Count > 0 Then
            For Each linea As LineaDuckStrip In bsAllLineeDS
                maxLungh = Math.Max(maxLungh, linea.Lunghezza)
            Next
        End If
        Return maxLungh
    End Function
    ''' <summary>
    ''' Fills bsLineeDS with the lines of the given sub-zone id, keeping their order in
    ''' bsAllLineeDS. If nothing matches, the grid gets Nothing and shows no rows.
    ''' </summary>
    Private Sub LoadLineeInSottozona(ByVal IDSZona As Integer)
        bsLineeDS = Nothing
        If Not bsAllLineeDS Is Nothing AndAlso bsAllLineeDS.Count > 0 Then
            For Each linea As LineaDuckStrip In bsAllLineeDS
                If linea.IDSZona = IDSZona Then
                    If bsLineeDS Is Nothing Then
                        bsLineeDS = New BindingSource
                    End If
                    bsLineeDS.Add(linea)
                End If
            Next
        End If
        grdLinee.DataSource = bsLineeDS

    End Sub
    Private Sub CaricaDatiZona()
        If Not mCurrZona Is Nothing Then
            ' A zone number of zero or less is shown as "-".
            If mCurrZona.pz > 0 Then
                txtNumeroZona.Text = mCurrZona.pz.ToString
            Else
                txtNumeroZona.Text = "-"
            End If
            txtLungZona.Text = mCurrZona.Lunghezza.ToString
            txtLargZona.Text = mCurrZona.Larghezza.ToString
            txtDescZona.Text = mCurrZona.Descrizione
        End If
    End Sub

    ''' <summary>
    ''' Shows the totals stored in the calculation. The formats are set before the values so the
    ''' values appear already formatted.
    ''' </summary>
    Private Sub AggiornaDatiTot()
        If Not mCurrCalcolo Is Nothing Then
            txtResaTot.TextFormat = SbConstants.CALCOLO_DS_RESA_TOT_W_FORMAT
            txtContH2O.TextFormat = SbConstants.CALCOLO_CONTH2O_TOT_dm3_FORMAT
            txtDPMax.TextFormat = SbConstants.CALCOLO_DP_TOT_daPa_FORMAT
            txtDPMax.TextD = mCurrCalcolo.DpLinea
            txtContH2O.TextD = mCurrCalcolo.ContH2OTot
            txtResaTot.TextD = mCurrCalcolo.ResaTot
            If Not mCurrZona Is Nothing Then
                If txtResaTot.TextD < mCurrZona.Fabbisogno Then
                    imgWarFabbisogno.Image = My.Resources.PallRosso
                Else
                    imgWarFabbisogno.Image = My.Resources.PallVerde
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Needs mCurrCalcolo to be set, which Load checks first. With no stored lines, bsAllLineeDS
    ''' stays Nothing, and OK then just cancels.
    ''' </summary>
    Private Sub CaricaLineeCalcolo()
        bsAllLineeDS = Nothing
        If Not mCurrCalcolo.LineeDuckStrip Is Nothing AndAlso mCurrCalcolo.LineeDuckStrip.Count > 0 Then
            bsAllLineeDS = New BindingSource
            For Each liner As LineaDuckStrip In mCurrCalcolo.LineeDuckStrip
                Dim linea As New LineaDuckStrip
                linea.Clone(liner)
                bsAllLineeDS.Add(linea)
            Next
        End If


    End Sub
    ''' <summary>
    ''' Configures the designer's columns by name. None of them can be sorted, which keeps the rows
    ''' in the order they were bound. Only colLung gets a white background, which sets it apart from
    ''' the LemonChiffon default.
    ''' </summary>
    Private Sub SetupGridColumns()
        ' Setup the grid
        grdLinee.AutoGenerateColumns = False
        grdLinee.AllowUserToResizeRows = False
        grdLinee.DefaultCellStyle.BackColor = Color.LemonChiffon

        grdLinee.Columns("colNumStr").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdLinee.Columns("colNumStr").HeaderText = My.Resources.strLab_NumeroLinea.ECStringFormat
        grdLinee.Columns("colNumStr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdLinee.Columns("colNumStr").SortMode = DataGridViewColumnSortMode.NotSortable
        grdLinee.Columns("colNumStr").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        grdLinee.Columns("colLung").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdLinee.Columns("colLung").HeaderText = My.Resources.strLab_Lunghezza.ECStringFormat & vbCrLf & "m"
        grdLinee.Columns("colLung").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdLinee.Columns("colLung").SortMode = DataGridViewColumnSortMode.NotSortable
        grdLinee.Columns("colLung").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        grdLinee.Columns("colLung").DefaultCellStyle.BackColor = Color.White

        grdLinee.Columns("colDp").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdLinee.Columns("colDp").HeaderText = "Dp" & vbCrLf & "daPa"
        grdLinee.Columns("colDp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdLinee.Columns("colDp").SortMode = DataGridViewColumnSortMode.NotSortable
        grdLinee.Columns("colDp").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        grdLinee.Columns("colResa").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdLinee.Columns("colResa").HeaderText = My.Resources.strLab_Resa.ECStringFormat() & vbCrLf & _
            "W"
        grdLinee.Columns("colResa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdLinee.Columns("colResa").SortMode = DataGridViewColumnSortMode.NotSortable
        grdLinee.Columns("colResa").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        grdLinee.Columns("colContH2O").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdLinee.Columns("colContH2O").HeaderText = My.Resources.strLab_ContenutoAcqua.ECStringFormat & " [dm³]"
        grdLinee.Columns("colContH2O").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdLinee.Columns("colContH2O").SortMode = DataGridViewColumnSortMode.NotSortable
        grdLinee.Columns("colContH2O").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        grdLinee.Columns("colTipo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdLinee.Columns("colTipo").HeaderText = My.Resources.strLab_RoundTripType.ECStringFormat
        grdLinee.Columns("colTipo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdLinee.Columns("colTipo").SortMode = DataGridViewColumnSortMode.NotSortable
        grdLinee.Columns("colTipo").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        grdLinee.Columns("colOrient").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdLinee.Columns("colOrient").HeaderText = My.Resources.strLab_Orientamento.ECStringFormat()
        grdLinee.Columns("colOrient").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdLinee.Columns("colOrient").SortMode = DataGridViewColumnSortMode.NotSortable
        grdLinee.Columns("colOrient").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    End Sub
    ''' <summary>
    ''' Gives colLung an editable numeric text cell template. Load calls this before the line grid
    ''' gets a data source, so rows bound later use this cell type.
    ''' </summary>
    Private Sub setupGrid()
        Dim lunghezzaCell As New ECGrid.UecTextDataGridViewCell
        lunghezzaCell.CommandType = uecText.eCmdType.None
        lunghezzaCell.TextType = uecText.eTxtType.Numerico
        lunghezzaCell.UecReadOnly = False
        lunghezzaCell.TextAlign = HorizontalAlignment.Right
        colLung.CellTemplate = lunghezzaCell
    End Sub
    ''' <summary>
    ''' Fails at the first line shorter than CALCOLO_MIN_STRISCIA_LENGTH and shows a warning with
    ''' that minimum in metres. Otherwise, if the total output is below the zone's requirement, it
    ''' asks Yes/No. Only Yes lets the save go ahead.
    ''' </summary>
    Private Function CheckForm() As Boolean
        Dim returnValue As Boolean = True
        For Each linea As LineaDuckStrip In bsAllLineeDS
            If linea.Lunghezza < SbConstants.CALCOLO_MIN_STRISCIA_LENGTH Then
                returnValue = False
                Exit For
            End If
        Next
        If Not returnValue Then
            System.Windows.Forms.MessageBox.Show(My.Resources.strWar_Text_LunghezzaLineaTrmsNulla & SbConstants.CALCOLO_MIN_STRISCIA_LENGTH.ToString & " m",
                My.Resources.strQuestWar_Titolo_Attenzione,
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Not mCurrZona Is Nothing Then
            If txtResaTot.TextD < mCurrZona.Fabbisogno Then
                ' Reso inferiore al fabbisogno
                Dim dlgRes As DialogResult = System.Windows.Forms.MessageBox.Show(My.Resources.strErr_EmissionTooLow.ECStringFormat,
                    My.Resources.strQuestWar_Titolo_Attenzione.ECStringFormat,
                    MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                ' The second = compares, so returnValue is True only when the user answered Yes.
                returnValue = dlgRes = DialogResult.Yes

            End If
        End If

        Return returnValue



    End Function
End Class
End Namespace
