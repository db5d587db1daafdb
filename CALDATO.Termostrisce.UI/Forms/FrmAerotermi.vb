' Lets the user pick a heater model from the product archive for a zone and stores it in the
' project. Two radio pairs filter the archive list that SetupGrid loads into the grid through
' _bsAerotArc: one for the tube type of the coil and one for the motor poles. Load must set those
' filters before the grid is filled, and it then selects the starting row. On OK the chosen row is
' copied into CurrAerot, and HandleData computes its data against the zone and project
' temperatures and then saves or updates it. The previous and next buttons ask FrmConfiTab for the
' neighbouring heater and rerun Load on it, after asking whether changes should be saved.
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Managers

Namespace Forms
Public Class FrmAerotermi
    ''' <summary>
    ''' Archive models that match the current tube and pole filter. SetupGrid replaces it on each
    ''' call, and its item order is the grid's row order.
    ''' </summary>
    Private _bsAerotArc As BindingSource
    ''' <summary>
    ''' False while Load runs, so that SetupRadioBtn* set the radios themselves and the radio
    ''' handlers ignore the CheckedChanged events this raises. It is True afterwards.
    ''' </summary>
    Private _isInitialized As Boolean
    ''' <summary>
    ''' Set by user changes, it makes the step buttons ask before leaving. Only Load clears it.
    ''' </summary>
    Private _modified As Boolean
    ''' <summary>
    ''' Archive ID of the row that was selected when Load ended. It is -1 before that, the same
    ''' value GetCurrArcId returns when there is no current row.
    ''' </summary>
    Private _firstIdAerot As Int32

    'properies
    Property IGASelectedAerotID As Int32
    ''' <summary>
    ''' Tube-type filter for the archive list, also given to a new heater. SetupRadioBtnBatteria
    ''' keeps it equal to CurrAerot.TipoBatteria.
    ''' </summary>
    Property IGASelectedAerotBatter As Int32
    ''' <summary>
    ''' Pole filter for the archive list. SetupRadioBtnPoliMotore keeps it equal to
    ''' CurrAerot.NumeroPoli.
    ''' </summary>
    Property IGASelectedAerotPoli As Int32
    Property CurrZona As Zona
    Property CurrAerot As Aerotermo
    Property FrmMdiParent As FrmMdi2014
    ''' <summary>
    ''' Project database the heater is saved to. When it is Nothing, HandleData skips both the
    ''' calculation and the save and reports success.
    ''' </summary>
    Property SqLitedatabaseProvider As SqlDatabaseProvider = Nothing
    ''' <summary>
    ''' Archive database that both the model list and the calculation read from.
    ''' </summary>
    Property SqLiteDbManagerArchivio As SqlDatabaseProvider = Nothing
    Property FrmConfiTab As frmConfiguratoreTabellare
    ''' <summary>
    ''' Position of CurrAerot among the heaters that FrmConfiTab steps through. Together with
    ''' LastIndexAerot it decides which step buttons are enabled.
    ''' </summary>
    Property CurrIndexAerot As Integer
    Property LastIndexAerot As Integer

    Public Sub New()
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        IGASelectedAerotID = 0
        IGASelectedAerotBatter = SbConstants.eTipoTubiBatteriaUSP.eAcciaio
        IGASelectedAerotPoli = SbConstants.eNumeroPoliMotoreUSP.e6Poli
        CurrZona = Nothing
        CurrAerot = Nothing
        FrmMdiParent = Nothing
        FrmConfiTab = Nothing
        CurrIndexAerot = 0
        LastIndexAerot = 0
        _bsAerotArc = Nothing
        _isInitialized = False
        _modified = False
        _firstIdAerot = -1
    End Sub


#Region " Form's events "

    ''' <summary>
    ''' MoveToAerot also reruns this after each step, so every step rebinds the grid. In both
    ''' branches the radios, and with them the IGA filters, are set before SetupGrid reads those
    ''' filters.
    ''' </summary>
    Private Sub frmAerotermi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetupGridColumns()
        If CurrAerot Is Nothing Then
            ' A new heater has no archive row yet, so the remembered IGA choices give the filters
            ' and the starting row.
            CurrAerot = New Aerotermo
            SetupRadioBtnBatteria(IGASelectedAerotBatter)
            SetupRadioBtnPoliMotore(IGASelectedAerotPoli)
            SetupGrid()
            SelectIGACurrAerot()
        Else
            ' An existing heater's own coil type and poles become the filters, so the grid lists
            ' models that include its row.
            SetupRadioBtnBatteria(CurrAerot.TipoBatteria)
            SetupRadioBtnPoliMotore(CurrAerot.NumeroPoli)
            SetupGrid()
            SelectCurrAerot()
        End If

        ' Taken after the starting row is set, so only later moves away from this row count as a
        ' change.
        _firstIdAerot = GetCurrArcId()

        ' CurrAerot is never Nothing at this point, so only the zone is really checked.
        If Not CurrZona Is Nothing AndAlso Not CurrAerot Is Nothing Then
            CurrAerot.IDZona = CurrZona.ID
        End If

        HandleMoveButtons()

        ' What Load itself set is no change by the user.
        _modified = False
        _isInitialized = True
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        GetAerotSelected()
        ' The dialog stays open when the calculation or the save fails.
        If HandleData() Then Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnPrec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrec.Click
        HandleMoveToAerot(-1)
    End Sub

    Private Sub btnSuc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuc.Click
        HandleMoveToAerot(1)
    End Sub

    Private Sub grdAerot_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles grdAerot.SelectionChanged
        ' Moving back to the first row does not clear the flag.
        If GetCurrArcId() <> _firstIdAerot Then
            _modified = True
        End If
    End Sub
#End Region

#Region " Methods "

    Private Sub SetupGridColumns()
        ' Only the columns defined in the designer are shown. Sorting is turned off on each of
        ' them, so a grid row index stays equal to the item's position in _bsAerotArc;
        ' GetAerotSelected and GetCurrArcId count items on that basis.
        grdAerot.AutoGenerateColumns = False
        grdAerot.DefaultCellStyle.BackColor = Color.LemonChiffon
        grdAerot.Columns("colModArt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Each header is two lines joined by vbCrLf. The last five columns carry their unit on the
        ' second line.
        grdAerot.Columns("colModArt").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strLab_Modello) & vbCrLf & Valvano.EcBase.ECStringFormat(My.Resources.strTxt_LCAerotermo)
        grdAerot.Columns("colModArt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdAerot.Columns("colModArt").SortMode = DataGridViewColumnSortMode.NotSortable
        ' The model column takes whatever width the other columns leave.
        grdAerot.Columns("colModArt").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdAerot.Columns("colClasse").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdAerot.Columns("colClasse").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strTxt_ClasseAerot) & vbCrLf & Valvano.EcBase.ECStringFormat(My.Resources.strTxt_LCAerotermo)
        grdAerot.Columns("colClasse").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdAerot.Columns("colClasse").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAerot.Columns("colGrandezza").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdAerot.Columns("colGrandezza").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strTxt_GrandezzaAerot) & vbCrLf & Valvano.EcBase.ECStringFormat(My.Resources.strTxt_LCAerotermo)
        grdAerot.Columns("colGrandezza").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdAerot.Columns("colGrandezza").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAerot.Columns("colRango").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdAerot.Columns("colRango").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strTxt_RangoAerot) & vbCrLf & Valvano.EcBase.ECStringFormat(My.Resources.strTxt_LCAerotermo)
        grdAerot.Columns("colRango").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdAerot.Columns("colRango").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAerot.Columns("colPortAria").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdAerot.Columns("colPortAria").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strLab_PortataAria) & vbCrLf & "m³/h"
        grdAerot.Columns("colPortAria").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdAerot.Columns("colPortAria").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAerot.Columns("colLivSon").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdAerot.Columns("colLivSon").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strLab_LivSonoroAerot) & vbCrLf & "db"
        grdAerot.Columns("colLivSon").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdAerot.Columns("colLivSon").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAerot.Columns("colAltezzaPort").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdAerot.Columns("colAltezzaPort").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strLab_HPortaAerot) & vbCrLf & "m"
        grdAerot.Columns("colAltezzaPort").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdAerot.Columns("colAltezzaPort").SortMode = DataGridViewColumnSortMode.NotSortable
        grdAerot.Columns("colLargPort").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdAerot.Columns("colLargPort").HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.strLab_LPortaAerot) & vbCrLf & "m"
        grdAerot.Columns("colLargPort").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdAerot.Columns("colLargPort").SortMode = DataGridViewColumnSortMode.NotSortable
    End Sub

    ''' <summary>
    ''' For example, TemperaturaMandata 70 and SaltoTermico 10 give a mean of 65, which the archive
    ''' manager receives along with the tube and pole filters. The binding source is replaced on
    ''' each call; Load selects a row afterwards, but the radio handlers do not.
    ''' </summary>
    Private Sub SetupGrid()
        ' Mean water temperature
        Dim tempMedia As Double = FrmMdiParent.ProjectDataGenerali.TemperaturaMandata - FrmMdiParent.ProjectDataGenerali.SaltoTermico / 2
        ' Fill bs
        Dim apm As ArchivioProdottiManager = New ArchivioProdottiManager
        _bsAerotArc = apm.LoadModelliAerotermi(SqLiteDbManagerArchivio, IGASelectedAerotBatter, IGASelectedAerotPoli, tempMedia)
        grdAerot.DataSource = _bsAerotArc
    End Sub

    Private Sub SetupRadioBtnBatteria(ByVal val As SbConstants.eTipoTubiBatteriaUSP)
        ' During Load the radios are set from the value. After Load, the user's click has already
        ' set them.
        If Not _isInitialized Then
            Select Case val
                Case SbConstants.eTipoTubiBatteriaUSP.eRame
                    rbAcciaio.Checked = False
                    rbRame.Checked = True
                Case SbConstants.eTipoTubiBatteriaUSP.eAcciaio
                    rbAcciaio.Checked = True
                    rbRame.Checked = False
            End Select
        End If
        ' Raised even during Load, which clears it once it has finished.
        _modified = True
        CurrAerot.TipoBatteria = val
        ' Keeps the filter used by the next SetupGrid in step with the heater.
        IGASelectedAerotBatter = CurrAerot.TipoBatteria
    End Sub

    Private Sub SetupRadioBtnPoliMotore(ByVal val As SbConstants.eNumeroPoliMotoreUSP)
        If Not _isInitialized Then
            Select Case val
                Case SbConstants.eNumeroPoliMotoreUSP.e6Poli
                    rb6Poli.Checked = True
                    rb8Poli.Checked = False
                Case SbConstants.eNumeroPoliMotoreUSP.e8Poli
                    rb6Poli.Checked = False
                    rb8Poli.Checked = True
            End Select
        End If
        ' Raised even during Load, as with the coil type.
        _modified = True
        CurrAerot.NumeroPoli = val
        IGASelectedAerotPoli = CurrAerot.NumeroPoli
    End Sub


    Private Sub SelectIGACurrAerot()
        ' With an empty list the position is left unchanged.
        If _bsAerotArc.Count > 0 Then
            Dim ind As Int32 = 0
            'seleziona riga in griglia su cui clickare
            If IGASelectedAerotID > 0 Then
                For Each e As DatiTecniciAerotermo In _bsAerotArc
                    If e.IDDatiArch = IGASelectedAerotID Then
                        Exit For
                    Else
                        ind += 1
                    End If
                Next
            End If
            ' If no item matches, ind ends up equal to Count, one past the last row.
            _bsAerotArc.Position = ind
        End If
    End Sub

    ''' <summary>
    ''' Same search as SelectIGACurrAerot, but keyed on the archive ID stored in the existing
    ''' heater.
    ''' </summary>
    Private Sub SelectCurrAerot()
        If _bsAerotArc.Count > 0 Then
            Dim ind As Int32 = 0
            For Each e As DatiTecniciAerotermo In _bsAerotArc
                If e.IDDatiArch = CurrAerot.IDDatiArch Then
                    Exit For
                Else
                    ind += 1
                End If
            Next
            _bsAerotArc.Position = ind
        End If
    End Sub

    ''' <summary>
    ''' Walks the list up to the grid's current row and hands that item to CurrAerot.Clone. With an
    ''' empty grid, CurrAerot is left as it was.
    ''' </summary>
    Private Sub GetAerotSelected()
        Dim rowIndx As Int32 = -1
        Dim count As Int32 = 0
        If grdAerot.Rows.Count > 0 Then
            rowIndx = grdAerot.CurrentCell.RowIndex
            For Each e As DatiTecniciAerotermo In _bsAerotArc
                If count = rowIndx Then
                    CurrAerot.Clone(e)
                    Exit For
                End If
                count += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Counts items up to the grid's current row and reads that item's archive ID.
    ''' </summary>
    Private Function GetCurrArcId() As Int32
        Dim rowIndx As Int32 = -1
        Dim count As Int32 = 0
        Dim currIdArch As Int32 = -1
        ' While the grid is rebound its rows are still there but it has no current cell.
        If grdAerot.Rows.Count > 0 AndAlso grdAerot.CurrentCell IsNot Nothing Then
            rowIndx = grdAerot.CurrentCell.RowIndex
            For Each e As DatiTecniciAerotermo In _bsAerotArc
                If count = rowIndx Then
                    currIdArch = e.IDDatiArch
                    Exit For
                End If
                count += 1
            Next
        End If
        Return currIdArch
    End Function

    ''' <summary>
    ''' Computes CurrAerot's data from the zone temperature, the project supply temperature and
    ''' thermal drop, and the archive data, then saves it. CurrZona must be set whenever
    ''' SqLitedatabaseProvider is.
    ''' </summary>
    Private Function HandleData() As Boolean
        Dim ritorno As Boolean = True
        If Not Me.SqLitedatabaseProvider Is Nothing Then
            ' The three results are zeroed before CalcolaDati, which receives them as its last
            ' three arguments.
            CurrAerot.Resa = 0
            CurrAerot.Portata = 0
            CurrAerot.DP = 0
            ritorno = CurrAerot.CalcolaDati(CurrZona.Temperatura, _
                                            FrmMdiParent.ProjectDataGenerali.TemperaturaMandata, _
                                            FrmMdiParent.ProjectDataGenerali.SaltoTermico, _
                                            SqLiteDbManagerArchivio, _
                                            CurrAerot.Resa, _
                                            CurrAerot.Portata, _
                                            CurrAerot.DP)
            If ritorno Then
                ' Add new Aerot or update
                If CurrAerot.IDAero < 0 Then
                    ' A negative IDAero marks a heater that is not yet in the project, so it is
                    ' added; otherwise the stored one is updated.
                    ritorno = FrmMdiParent.ProjectDataGenerali.PlantInput.saveAerotermo(CurrAerot, SqLitedatabaseProvider)
                Else
                    ritorno = FrmMdiParent.ProjectDataGenerali.PlantInput.UpdateAerotermo(CurrAerot, SqLitedatabaseProvider)
                End If
            End If
        Else
            ritorno = True
        End If
        Return ritorno
    End Function

    ''' <summary>
    ''' A negative IDAero hides both buttons. Otherwise the indices decide: CurrIndexAerot 0 with
    ''' LastIndexAerot 0 disables both; index 0 with a last index of 1 or more disables only
    ''' previous; index 3 with last index 3 disables only next; index 1 with last index 3 enables
    ''' both.
    ''' </summary>
    Private Sub HandleMoveButtons()
        If CurrAerot.IDAero < 0 Then
            btnPrec.Visible = False
            btnSuc.Visible = False
        Else
            btnPrec.Visible = True
            btnSuc.Visible = True
            If (CurrIndexAerot = 0 AndAlso LastIndexAerot > 1) Then
                btnPrec.Enabled = False
                btnSuc.Enabled = True
            ElseIf (CurrIndexAerot = 0 AndAlso LastIndexAerot = 0) Then
                btnPrec.Enabled = False
                btnSuc.Enabled = False
            ElseIf (CurrIndexAerot > 0 AndAlso LastIndexAerot = CurrIndexAerot) Then
                btnPrec.Enabled = True
                btnSuc.Enabled = False
            ElseIf (CurrIndexAerot = 0 AndAlso LastIndexAerot = 1) Then
                btnPrec.Enabled = False
                btnSuc.Enabled = True
            Else
                btnPrec.Enabled = True
                btnSuc.Enabled = True
            End If
        End If

    End Sub


    Private Sub HandleMoveToAerot(ByVal direction As Int32)
        If Not _modified Then
            ' Even when nothing changed, MoveToAerot still runs HandleData through its default
            ' salva, and a failed save keeps the form on this heater.
            MoveToAerot(direction)
        Else
            Dim result As DialogResult = MessageBox.Show(My.Resources.strQuest_Text_SalvareDatiConfiguraoteModificati, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    ' As OK does, the chosen row is taken before saving; the table in the parent
                    ' form is then reloaded before stepping, so it shows the saved heater.
                    GetAerotSelected()
                    ' HandleData's result is not checked here. MoveToAerot, with its default
                    ' salva, runs it again before stepping.
                    Call HandleData()
                    FrmConfiTab.LoadGridsData(-1)
                    MoveToAerot(direction)
                Case Windows.Forms.DialogResult.No
                    ' Choosing not to save needs a second confirmation before the step, which
                    ' then saves nothing.
                    result = MessageBox.Show(My.Resources.strQuest_Text_ProcedereNoSalvareDatiConfiguratoriModificati, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                    If result = Windows.Forms.DialogResult.OK Then
                        ' Passing False skips HandleData, so the step discards the changes.
                        MoveToAerot(direction, False)
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    Return
            End Select
        End If
    End Sub

    ''' <summary>
    ''' With salva False the step always happens; otherwise it happens only when HandleData
    ''' succeeds. The direction is -1 for previous and 1 for next.
    ''' </summary>
    Private Sub MoveToAerot(ByVal direction As Int32, Optional ByVal salva As Boolean = True)
        If Not salva OrElse HandleData() Then
            ' Gets the heater to show next from the current heater's ID, the direction and
            ' CurrIndexAerot.
            CurrAerot = FrmConfiTab.moveToAerot(CurrAerot.IDAero, direction, CurrIndexAerot)
            ' Load is run again, as at the first load, to set the radios, the grid and the buttons
            ' to the heater just returned.
            _isInitialized = False
            Me.frmAerotermi_Load(Nothing, Nothing)
        End If
    End Sub

    Private Sub rbAcciaio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbAcciaio.CheckedChanged
        ' Both radios of a pair raise CheckedChanged on a switch, but only the one becoming
        ' checked acts, and only after Load. The grid is then reloaded with the new filter, and no
        ' row is reselected.
        If _isInitialized AndAlso rbAcciaio.Checked Then
            SetupRadioBtnBatteria(SbConstants.eTipoTubiBatteriaUSP.eAcciaio)
            SetupGrid()
        End If
    End Sub

    Private Sub rbRame_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbRame.CheckedChanged
        ' Same handling as rbAcciaio_CheckedChanged, for copper tubes.
        If _isInitialized AndAlso rbRame.Checked Then
            SetupRadioBtnBatteria(SbConstants.eTipoTubiBatteriaUSP.eRame)
            SetupGrid()
        End If
    End Sub

    Private Sub rb6Poli_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb6Poli.CheckedChanged
        ' Same handling as rbAcciaio_CheckedChanged, for the 6-pole motor filter.
        If _isInitialized AndAlso rb6Poli.Checked Then
            SetupRadioBtnPoliMotore(SbConstants.eNumeroPoliMotoreUSP.e6Poli)
            SetupGrid()
        End If
    End Sub

    Private Sub rb8Poli_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb8Poli.CheckedChanged
        ' Same handling as rbAcciaio_CheckedChanged, for the 8-pole motor filter.
        If _isInitialized AndAlso rb8Poli.Checked Then
            SetupRadioBtnPoliMotore(SbConstants.eNumeroPoliMotoreUSP.e8Poli)
            SetupGrid()
        End If
    End Sub

#End Region

#Region " Properties "
#End Region

End Class
End Namespace
