' Shows the zones of a project in three linked grids, together with the CalcoloDuckStrip of the
' selected zone and its unit heaters (Aerotermo), and edits them through modal dialogs. All reads
' and writes go through the parent MDI form's PlantInput, against the working database provider
' SqLiteDbManagerTmp; catalogue data comes from SqLiteDbManagerArchivio. In input mode, the zone
' grid's CurrentChanged event reloads the other two grids for the selected zone, and every reload
' ends by refreshing the parent's ribbon buttons. Outside input mode, the grids list the strips
' and heaters of all zones, with an extra zone column. Edits set isModified; on close the user can
' save, and the working database file is then copied over the project folder's database.
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Forms.Elements
Imports CALDATO.Termostrisce.UI.Modules
Imports System.IO
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.Common

Namespace Forms
Public Class frmConfiguratoreTabellare
    ''' <summary>
    ''' Parent MDI form: the source of the project data (PlantInput), of the ribbon buttons enabled
    ''' by CheckRibbonButtons and of the database providers passed to the zone details dialog.
    ''' </summary>
    Private ReadOnly _frmMdiParent As FrmMdi2014
    Public Property SqLiteDbManagerTmp As SqlDatabaseProvider
    ''' <summary>
    ''' Catalogue database, passed on to every child dialog and to ArchivioProdottiManager to fill
    ''' heater technical data.
    ''' </summary>
    Private _mSqLiteDbManagerArchivio As SqlDatabaseProvider
    Public Property SqLiteDbManagerArchivio() As SqlDatabaseProvider
        Get
            Return _mSqLiteDbManagerArchivio
        End Get
        Set(ByVal value As SqlDatabaseProvider)
            _mSqLiteDbManagerArchivio = value
        End Set
    End Property
    ''' <summary>
    ''' Rebuilt on each call to calcoloTermostrisceZona, salvaLineeTermostrisceZona or
    ''' controllaPortataPerTuboTS, so it holds only the last calculation's state.
    ''' </summary>
    Private _calcoloTermostrisce As CalcoloTermostrisce
    ''' <summary>
    ''' Read by the Load handler through setupGrid, so it must be set before the form is shown; it
    ''' decides whether grids follow the selected zone and whether editing, closing prompts and
    ''' double-click edits are active.
    ''' </summary>
    Public WriteOnly Property IsInputMode As Boolean
        Set(ByVal value As Boolean)
            mIsInputMode = value
        End Set
    End Property
    'private
    Private mIsInputMode As Boolean
    ''' <summary>
    ''' Becomes True once the close prompt has been answered with a successful Yes or with No, so
    ''' later FormClosing events go through without asking again.
    ''' </summary>
    Private CanCloseChecked As Boolean
    ''' <summary>
    ''' True for 500 ms after the user picks Cancel in the close prompt; while it is set, every
    ''' close request is refused without a prompt.
    ''' </summary>
    Private CancelPressed As Boolean
    ''' <summary>
    ''' Set by every successful add, edit, copy or delete; only a True value makes FormClosing ask
    ''' about saving.
    ''' </summary>
    Private isModified As Boolean
    ''' <summary>
    ''' Destination folder of UpdatePrjDb: the project folder whose database file is overwritten.
    ''' </summary>
    Private mWorkDocFolder As String
    Public WriteOnly Property WorkDocFolder() As String
        Set(ByVal value As String)
            mWorkDocFolder = value
        End Set
    End Property
    ''' <summary>
    ''' Source folder of UpdatePrjDb: the folder that holds the working database copy.
    ''' </summary>
    Private mTmpTABDir As String
    Public WriteOnly Property TmpTABDir() As String
        Set(ByVal value As String)
            mTmpTABDir = value
        End Set
    End Property
    Private CancelResetTimer As System.Windows.Forms.Timer

    ''' <summary>
    ''' The database providers start as Nothing; the caller must assign SqLiteDbManagerTmp (and the
    ''' catalogue provider) before the form loads, because Load passes it to InputManager.Load.
    ''' </summary>
    Public Sub New(ByVal frm As FrmMdi2014)
        ' Chiamata necessaria per Progettazione Windows Form.
        InitializeComponent()
        ' Inserire il groce di inizializzazione dopo la chiamata a InitializeComponent().
        _frmMdiParent = frm 'riferimento alla form MDI
        _sqLiteDbManagerTmp = Nothing
        _mSqLiteDbManagerArchivio = Nothing
        _calcoloTermostrisce = Nothing
        isModified = False
    End Sub

#Region "Gestione form"
    '-------------------------------------------------------------
    Private Sub frmConfiguratoreTabellare_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Grids are set up before any data is bound, so in non-input mode the zone column is
        ' already inserted at index 0 when the rows arrive.
        setupGrid(grdZone)
        setupGrid(grdTermos)
        setupGrid(grdAerot)
        'carica progetto
        _frmMdiParent.ProjectDataGenerali.PlantInput.InputManager.Load(_SqLiteDbManagerTmp)
        ' -1 is clamped to 0 in LoadGridsData, so the first zone is selected.
        LoadGridsData(-1)
    End Sub
    ''' <summary>
    ''' Runs only in input mode. It asks once whether to save the changes, then lets the close
    ''' proceed, cancels it, or refuses every close that arrives in the 500 ms after a Cancel
    ''' answer.
    ''' </summary>
    Private Sub frmConfiguratoreTabellare_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mIsInputMode Then
            If CancelPressed = False Then
                If CanCloseChecked = False AndAlso isModified Then
                    ' The prompt appears only while the form is still unchecked and has unsaved
                    ' changes; otherwise the close proceeds with no question.
                    Select Case MessageBox.Show(My.Resources.Resources.strQuest_Text_SalvareDatiConfiguraoteModificati, My.Resources.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        Case DialogResult.Cancel
                            e.Cancel = True
                            CancelPressed = True
                            ' A fresh timer on each Cancel. Its tick clears CancelPressed, so
                            ' within the next 500 ms any further close request takes the Else
                            ' branch below and is refused silently.
                            CancelResetTimer = New System.Windows.Forms.Timer
                            CancelResetTimer.Interval = 500
                            AddHandler CancelResetTimer.Tick, AddressOf CancelResetTimer_tick
                            CancelResetTimer.Start()
                            Exit Sub
                        Case DialogResult.Yes
                            ' The project folder copy happens only if the input is saved; if either
                            ' fails the close is cancelled and CanCloseChecked stays False, so the
                            ' next close asks again.
                            If _frmMdiParent.ProjectDataGenerali.PlantInput.InputManager.Save(_SqLiteDbManagerTmp) AndAlso UpdatePrjDb() Then
                                ' The project's database now holds the changes: the project asks to be saved.
                                Modified = True
                                CanCloseChecked = True
                                isModified = False
                            Else
                                e.Cancel = True
                            End If
                        ' Discarding keeps the working database as it is and skips the copy into
                        ' the project folder.
                        Case DialogResult.No
                            isModified = False
                            CanCloseChecked = True
                    End Select
                End If
            Else
                ' Reached only while CancelPressed is True, inside the 500 ms after a Cancel.
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires once. It disposes its own timer and reopens the form to normal close handling.
    ''' </summary>
    Private Sub CancelResetTimer_tick(ByVal sender As Object, ByVal e As System.EventArgs)
        CancelResetTimer.Stop()
        CancelResetTimer.Dispose()
        CancelResetTimer = Nothing
        CancelPressed = False
    End Sub
    Private Sub frmConfiguratoreTabellare_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If mIsInputMode Then
            ' The parent is told the configurator is gone only in input mode, matching the only
            ' mode in which this form drives the parent's ribbon.
            _frmMdiParent.ChiudiConfiguratoreTabellare()
        End If
    End Sub
    Private Sub grdZone_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdZone.DoubleClick
        If mIsInputMode Then
            editZona()
        End If
    End Sub
    Private Sub grdTermos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTermos.DoubleClick
        If mIsInputMode Then
            editTermos()
        End If
    End Sub
    Private Sub grdAerot_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAerot.DoubleClick
        If mIsInputMode Then
            editAerot()
        End If
    End Sub

    ''' <summary>
    ''' Rebinds all three grids from the working database and selects zone setPosition, clamped into
    ''' range: with 3 zones, -1 gives 0 and 5 gives 2. An empty zone list, or one that fails to
    ''' load, clears the other two grids.
    ''' </summary>
    Public Sub LoadGridsData(ByVal setPosition As Integer)
        Cursor = Cursors.WaitCursor
        grdZone.DataSource = Nothing
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) Then
            If bindingZone.Count > 0 Then
                ' Each call creates a new BindingSource, so the handler is attached to that new
                ' instance only, before binding, so later selection changes reload the dependent
                ' grids.
                AddHandler bindingZone.CurrentChanged, AddressOf zoneCurrentChanged
                grdZone.DataSource = bindingZone
                If mIsInputMode Then
                    ' Setting Position raises CurrentChanged only when the position actually
                    ' changes; the explicit loads below cover the case where it stays at 0.
                    bindingZone.Position = Math.Min(Math.Max(setPosition, 0), bindingZone.Count - 1)
                    'load dei termostrisce e degli aerotermi
                    Dim idZonaSelected As Integer = getCurrIDZonaSelected()
                    ' A selected zone always has an ID of at least 0 here; -1 means there is no
                    ' current item.
                    If idZonaSelected > -1 Then
                        loadCalcoloDuckStripInZona(idZonaSelected, -1)
                        LoadAerotermiInZona(idZonaSelected, -1)
                    Else
                        grdTermos.DataSource = Nothing
                        grdAerot.DataSource = Nothing
                    End If
                Else
                    ' Outside input mode, the strips and heaters of every zone are listed,
                    ' independent of the selected zone.
                    loadCalcoloDuckStripInZone(-1)
                    LoadAerotermiInZone(-1)
                End If
            Else
                grdTermos.DataSource = Nothing
                grdAerot.DataSource = Nothing
            End If
        Else
            grdTermos.DataSource = Nothing
            grdAerot.DataSource = Nothing
        End If
        ' Runs on every path, including an empty project, so buttons never reflect stale
        ' selections.
        CheckRibbonButtons()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Adding a zone is always allowed. The zone-level buttons need a selected zone with an ID
    ''' above 0, and the strip and heater buttons need a current row in their own grid.
    ''' </summary>
    Public Sub CheckRibbonButtons()
        _frmMdiParent.btnConfigNewZona.Enabled = True
        If getCurrIDZonaSelected() > 0 Then
            _frmMdiParent.btnConfigCopyZona.Enabled = True
            _frmMdiParent.btnConfigEditZona.Enabled = True
            _frmMdiParent.btnConfigDeleteZona.Enabled = True
            _frmMdiParent.btnConfigCalcTermos.Enabled = True
            _frmMdiParent.btnConfigNewUnitaS.Enabled = True
        Else
            _frmMdiParent.btnConfigCopyZona.Enabled = False
            _frmMdiParent.btnConfigEditZona.Enabled = False
            _frmMdiParent.btnConfigDeleteZona.Enabled = False
            _frmMdiParent.btnConfigCalcTermos.Enabled = False
            _frmMdiParent.btnConfigNewUnitaS.Enabled = False
        End If
        If getCurrCalcoloDSSelected() IsNot Nothing Then
            _frmMdiParent.btnConfigEditTermos.Enabled = True
            _frmMdiParent.btnConfigDeleteTermos.Enabled = True
        Else
            _frmMdiParent.btnConfigEditTermos.Enabled = False
            _frmMdiParent.btnConfigDeleteTermos.Enabled = False
        End If
        If getCurrAerotSelected() IsNot Nothing Then
            _frmMdiParent.btnConfigCopyUnitaS.Enabled = True
            _frmMdiParent.btnConfigEditUnitaS.Enabled = True
            _frmMdiParent.btnConfigDeleteUnitaS.Enabled = True
        Else
            _frmMdiParent.btnConfigCopyUnitaS.Enabled = False
            _frmMdiParent.btnConfigEditUnitaS.Enabled = False
            _frmMdiParent.btnConfigDeleteUnitaS.Enabled = False
        End If
    End Sub
#End Region
#Region "Manipolazione Zone"
    ''' <summary>
    ''' Opens the heat-demand dialog with the current sums. On OK it stores the chosen calculation
    ''' type and total, recomputes every zone's demand, and saves the input data.
    ''' </summary>
    Public Sub CalcoloFabbisognoZone()
        Dim frmCalcoloFabbisogno As New FrmCalcoloFabbisognoZona
        frmCalcoloFabbisogno.SumVol = getSumVol()
        ' CInt rounds the percentage sum to the nearest integer, with halves going to the even
        ' value: 99.5 gives 100.
        frmCalcoloFabbisogno.SumPerc = CInt(getSumPerc())
        frmCalcoloFabbisogno.TotFab = _frmMdiParent.ProjectDataGenerali.PlantInput.FabTotCalore
        frmCalcoloFabbisogno.TipoCalcZona = _frmMdiParent.ProjectDataGenerali.PlantInput.TipoCalcZona
        If frmCalcoloFabbisogno.ShowDialog() = DialogResult.OK Then
            _frmMdiParent.ProjectDataGenerali.PlantInput.TipoCalcZona = frmCalcoloFabbisogno.TipoCalcZona
            _frmMdiParent.ProjectDataGenerali.PlantInput.FabTotCalore = frmCalcoloFabbisogno.TotFab
            isModified = True
            refreshCalc()
            'save delle zone
            _frmMdiParent.ProjectDataGenerali.PlantInput.InputManager.Save(_SqLiteDbManagerTmp)
        End If
    End Sub
    ''' <summary>
    ''' Reloads all zones, sets each demand in proportion to its volume, writes them back and
    ''' rebinds the zone grid with the updated list.
    ''' </summary>
    Public Sub calcFabVol() 'calcola in base al volume
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) Then
            ' calcFabVolItem is called without a sum, so each zone triggers its own getSumVol,
            ' which reloads all zones again.
            For Each zn As Zona In bindingZone
                calcFabVolItem(zn)
            Next
            _frmMdiParent.ProjectDataGenerali.PlantInput.UpdateZone(bindingZone, _SqLiteDbManagerTmp)
            grdZone.DataSource = bindingZone
        End If
    End Sub
    ''' <summary>
    ''' Same flow as calcFabVol, but each demand comes from the zone's percentage of the total.
    ''' </summary>
    Public Sub calcFabPerc() 'calcola in base alla %
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) Then
            For Each zn As Zona In bindingZone
                calcFabPercItem(zn)
            Next
            _frmMdiParent.ProjectDataGenerali.PlantInput.UpdateZone(bindingZone, _SqLiteDbManagerTmp)
            grdZone.DataSource = bindingZone
        End If
    End Sub
    ''' <summary>
    ''' Demand = volume / total volume × total demand, rounded by CInt. Example: volume 200, sum
    ''' 1000, total 50000 gives 10000. A tmpSumVol of -1 means the sum is read from the database.
    ''' </summary>
    Public Sub calcFabVolItem(ByRef zn As Zona, Optional ByVal tmpSumVol As Integer = -1)
        If tmpSumVol = -1 Then
            tmpSumVol = getSumVol()
        End If
        zn.Fabbisogno = CInt(zn.Volume / tmpSumVol * _frmMdiParent.ProjectDataGenerali.PlantInput.FabTotCalore)
    End Sub
    ''' <summary>
    ''' Demand = percentage / 100 × total demand: 25 % of 50000 gives 12500. The percentages are not
    ''' checked against a sum of 100.
    ''' </summary>
    Public Sub calcFabPercItem(ByRef zn As Zona)
        zn.Fabbisogno = CInt(zn.Percentuale / 100.0 * _frmMdiParent.ProjectDataGenerali.PlantInput.FabTotCalore)
    End Sub
    ''' <summary>
    ''' Sums the volumes of all zones from the database; it gives 0 when there are no zones or the
    ''' load fails.
    ''' </summary>
    Public Function getSumVol() As Integer
        getSumVol = 0
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) AndAlso bindingZone.Count > 0 Then
            For Each zn As Zona In bindingZone
                getSumVol += zn.Volume
            Next
        End If
    End Function
    ''' <summary>
    ''' Sums the zone percentages from the database; it gives 0 when there are no zones or the load
    ''' fails.
    ''' </summary>
    Public Function getSumPerc() As Double
        getSumPerc = 0
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) AndAlso bindingZone.Count > 0 Then
            For Each zn As Zona In bindingZone
                getSumPerc += zn.Percentuale
            Next
        End If
    End Function
    ''' <summary>
    ''' Attached in LoadGridsData. In input mode it rebinds the strip and heater grids for the newly
    ''' selected zone, each at its first row.
    ''' </summary>
    Private Sub zoneCurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIsInputMode Then
            Dim idZona As Integer = getCurrIDZonaSelected()
            loadCalcoloDuckStripInZona(idZona, -1)
            LoadAerotermiInZona(idZona, -1)
        End If
    End Sub
    ''' <summary>
    ''' manageZona with no zone opens the zone dialog for a new one.
    ''' </summary>
    Public Sub newZona()
        manageZona()
    End Sub
    Public Sub editZona()
        Dim zn As Zona = getCurrZonaSelected()
        If zn IsNot Nothing Then
            manageZona(zn)
        End If
    End Sub
    ''' <summary>
    ''' Removes the zone together with its contents. The reload keeps the same row index, which
    ''' clamping turns into the new last row when the last zone was deleted.
    ''' </summary>
    Public Sub deleteZona()
        Dim zn As Zona = getCurrZonaSelected()
        If zn IsNot Nothing Then
            If _frmMdiParent.ProjectDataGenerali.PlantInput.DeleteZonaWithContents(zn, _SqLiteDbManagerTmp) Then
                isModified = True
                'refresh
                LoadGridsData(getCurrIndexInListZone())
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the selected zone under the next free zone number, saves it, then selects the last
    ''' row of the reloaded grid. That selection change reloads the dependent grids through
    ''' zoneCurrentChanged.
    ''' </summary>
    Public Sub CopyZona()
        Dim zn As Zona = getCurrZonaSelected()
        If zn IsNot Nothing Then
            Dim newZn As New Zona
            newZn.Clone(zn)
            ' Overrides the copied number so the copy does not share pz with its source.
            newZn.pz = getNextNumeroZona()
            _frmMdiParent.ProjectDataGenerali.PlantInput.SaveZona(newZn, _SqLiteDbManagerTmp)
            isModified = True
            'refresh
            LoadGridsData(-1)
            If grdZone.DataSource IsNot Nothing Then
                CType(grdZone.DataSource, BindingSource).Position = CType(grdZone.DataSource, BindingSource).Count - 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the zone next to currIDZona (towards -1 or +1) in the grid's order, and its index in
    ''' currIndexInList; at either end the zone itself. Nothing when the zones cannot be read.
    ''' </summary>
    Public Function moveToZona(ByVal currIDZona As Integer, ByVal towards As Integer, ByRef currIndexInList As Integer) As Zona
        Dim bindingZone As BindingSource = Nothing
        If Not _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) OrElse bindingZone.Count = 0 Then
            Return Nothing
        End If
        ' Looks for the zone by ID; if it is missing, the caller's index is moved instead.
        currIndexInList = IndexTowards(bindingZone, Function(z) CType(z, Zona).ID = currIDZona, towards, currIndexInList)
        Return CType(bindingZone(currIndexInList), Zona)
    End Function
    ''' <summary>
    ''' The index next to the item isCurrent finds (or to currIndex when none is), towards -1 or +1,
    ''' kept within the list.
    ''' </summary>
    Private Shared Function IndexTowards(list As BindingSource, isCurrent As Func(Of Object, Boolean), towards As Integer, currIndex As Integer) As Integer
        ' Starts from currIndex so that a list without the item still steps from the caller's
        ' position.
        Dim index As Integer = currIndex
        For i As Integer = 0 To list.Count - 1
            If isCurrent(list(i)) Then
                index = i
                Exit For
            End If
        Next
        ' Example: IDs [4,7,9], current 7, towards +1 gives index 2 (zone 9). From 9, towards +1
        ' gives min(3, 2) = 2, the same zone.
        Return Math.Min(Math.Max(index + towards, 0), list.Count - 1)
    End Function
    ''' <summary>
    ''' Opens the zone details dialog on the selected grid row. It passes the parent's archive and
    ''' working providers, not this form's, and flags the project as modified if any zone changed.
    ''' </summary>
    Public Sub ShowAccessoriZona()
        ' A project with no zones has no grid source and no zone to show.
        If grdZone.DataSource Is Nothing Then Return
        Dim frmPopupDettagliZona As New dlgDettagliZona
        frmPopupDettagliZona.ParentConfigTab = Me
        frmPopupDettagliZona.zonaRow = CType(grdZone.DataSource, BindingSource).Position
        frmPopupDettagliZona.archDatabaseProvider = _frmMdiParent.SqLiteDbManagerArchivio
        frmPopupDettagliZona.workDatabaseProvider = _frmMdiParent.SqLiteDbManager
        frmPopupDettagliZona.ShowDialog()
        If frmPopupDettagliZona.AnyZonaModified Then
            Modified = True
        End If
    End Sub

#End Region
#Region "Manipolazione Termostrisce"
    Public Sub newTermos()
        manageTermos()
    End Sub
    ''' <summary>
    ''' Opens the strip-line editor for the selected zone. On OK it reloads that zone's strip,
    ''' keeping the previous grid position.
    ''' </summary>
    Public Sub editLineeTermostrisce()
        Dim currZona As Zona = getCurrZonaSelected()
        Dim frmMaskTmp As New frmEditLineeTermostrisce
        frmMaskTmp.FrmMdiParent = _frmMdiParent
        frmMaskTmp.SqLiteDbManagerTmp = _SqLiteDbManagerTmp
        frmMaskTmp.SqLiteDbManagerArchivio = _mSqLiteDbManagerArchivio
        frmMaskTmp.CurrZona = getCurrZonaSelected()
        If frmMaskTmp.ShowDialog() = DialogResult.OK Then
            Dim currIndexTerms As Integer = -1
            Try
                ' With no strip bound, the cast gives Nothing and .Position throws; the exception
                ' is swallowed, -1 stays, and the reload clamps it to 0.
                currIndexTerms = CType(grdTermos.DataSource, BindingSource).Position
            Catch ex As Exception

            End Try
            loadCalcoloDuckStripInZona(currZona.ID, currIndexTerms)
            'refresh
            isModified = True
        End If
    End Sub
    ''' <summary>
    ''' Lines are loaded before the dialog opens. If loading fails, or no strip is selected, nothing
    ''' happens.
    ''' </summary>
    Public Sub editTermos()
        Dim termos As CalcoloDuckStrip = getCurrCalcoloDSSelected()
        If termos IsNot Nothing AndAlso termos.LoadLineeDuckStrip(_SqLiteDbManagerTmp) Then
            manageTermos(termos)
        End If
    End Sub
    ''' <summary>
    ''' The delete result is not checked; the grid is reloaded and the form is marked modified in
    ''' any case.
    ''' </summary>
    Public Sub deleteTermos()
        Dim termos As CalcoloDuckStrip = getCurrCalcoloDSSelected()
        If termos IsNot Nothing Then
            _frmMdiParent.ProjectDataGenerali.PlantInput.DeleteCalcoloDuckStrip(termos, _SqLiteDbManagerTmp)
            'refresh
            loadCalcoloDuckStripInZona(getCurrIDZonaSelected(), -1)
            isModified = True
        End If
    End Sub
    ''' <summary>
    ''' Clone with True is followed by a save and a reload of the current zone's strip.
    ''' </summary>
    Public Sub copyTermos()
        Dim termos As CalcoloDuckStrip = getCurrCalcoloDSSelected()
        If termos IsNot Nothing Then
            Dim newTermos As New CalcoloDuckStrip
            newTermos.Clone(termos, True)
            _frmMdiParent.ProjectDataGenerali.PlantInput.SaveCalcoloDuckStrip(newTermos, _SqLiteDbManagerTmp)
            'refresh
            loadCalcoloDuckStripInZona(getCurrIDZonaSelected(), -1)
            isModified = True
        End If
    End Sub
    Public Function moveToTermos(ByVal currIDTrm As Integer, ByVal towards As Integer, ByRef currIndexInList As Integer) As CalcoloDuckStrip
        Return Nothing
    End Function
    ''' <summary>
    ''' Runs the strip calculation for the selected zone with fresh zone volume and percentage sums.
    ''' Any exception, from setup or from Calcolo, is turned into False.
    ''' </summary>
    Public Function calcoloTermostrisceZona(ByRef CurrTermostriscia As CalcoloDuckStrip) As Boolean
        calcoloTermostrisceZona = False
        Try
            _calcoloTermostrisce = New CalcoloTermostrisce(_frmMdiParent)
            With _calcoloTermostrisce
                .SqLiteDbManagerTmp = _SqLiteDbManagerTmp
                .SqLiteDbManagerArchivio = _mSqLiteDbManagerArchivio
                .CurrZona = getCurrZonaSelected()
                .CurrTermostriscia = CurrTermostriscia
                .SumVol = getSumVol()
                .SumPerc = CInt(getSumPerc())
                calcoloTermostrisceZona = .Calcolo()
            End With
        Catch ex As Exception
            calcoloTermostrisceZona = False
        End Try
    End Function
    ''' <summary>
    ''' Saves the strip lines of the selected zone for the given subzones through a new
    ''' CalcoloTermostrisce; an exception gives False.
    ''' </summary>
    Public Function salvaLineeTermostrisceZona(ByRef CurrTermostriscia As CalcoloDuckStrip, ByVal Sottozone As BindingSource) As Boolean
        salvaLineeTermostrisceZona = False
        Try
            _calcoloTermostrisce = New CalcoloTermostrisce(_frmMdiParent)
            With _calcoloTermostrisce
                .SqLiteDbManagerTmp = _SqLiteDbManagerTmp
                .SqLiteDbManagerArchivio = _mSqLiteDbManagerArchivio
                .CurrZona = getCurrZonaSelected()
                .CurrTermostriscia = CurrTermostriscia
                salvaLineeTermostrisceZona = .salvaLineeStrisce(Sottozone)
            End With
        Catch ex As Exception
            salvaLineeTermostrisceZona = False
        End Try
    End Function
    ''' <summary>
    ''' Checks the flow per tube of the given strip through a new CalcoloTermostrisce. The result
    ''' flags come back through the ByRef arguments, and an exception gives False.
    ''' </summary>
    Public Function controllaPortataPerTuboTS(ByRef CurrTermostriscia As CalcoloDuckStrip, ByRef isInitialized As Boolean, ByRef Eccessiva As Boolean) As Boolean
        controllaPortataPerTuboTS = False
        Try
            _calcoloTermostrisce = New CalcoloTermostrisce(_frmMdiParent)
            With _calcoloTermostrisce
                .SqLiteDbManagerTmp = _SqLiteDbManagerTmp
                .SqLiteDbManagerArchivio = _mSqLiteDbManagerArchivio
                .CurrZona = getCurrZonaSelected()
                .CurrTermostriscia = CurrTermostriscia
                controllaPortataPerTuboTS = .controllaPortataPerTubo(isInitialized, Eccessiva)
            End With
        Catch ex As Exception
            controllaPortataPerTuboTS = False
        End Try
    End Function
#End Region
#Region "Manipolazione Aerotermi"
    Public Sub newAerot()
        manageAerot()
    End Sub
    ''' <summary>
    ''' A unit heater is edited only when one is current in the grid.
    ''' </summary>
    Public Sub editAerot()
        Dim currAerot As Aerotermo = getCurrAerotSelected()
        If currAerot IsNot Nothing Then
            manageAerot(currAerot)
        End If
    End Sub
    Public Sub deleteAerot()
        Dim currAerot As Aerotermo = getCurrAerotSelected()
        If _frmMdiParent.ProjectDataGenerali.PlantInput.DeleteAerotermo(currAerot, _SqLiteDbManagerTmp) Then
            LoadAerotermiInZona(getCurrIDZonaSelected(), -1)
            isModified = True
        End If
    End Sub
    ''' <summary>
    ''' The copy is saved first; the grid reloads and the form is marked modified only when the save
    ''' reports success.
    ''' </summary>
    Public Sub copyAerot()
        Dim currAerot As Aerotermo = getCurrAerotSelected()
        If currAerot IsNot Nothing Then
            Dim newAerot As New Aerotermo
            newAerot.Clone(currAerot, True)
            If _frmMdiParent.ProjectDataGenerali.PlantInput.saveAerotermo(newAerot, _SqLiteDbManagerTmp) Then
                LoadAerotermiInZona(getCurrIDZonaSelected(), -1)
                isModified = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the unit heater next to currIDArt (towards -1 or +1) among those of its zone, in the
    ''' grid's order and with its catalogue data, and its index in currIndexInList; at either end
    ''' the heater itself. Nothing when the heaters cannot be read.
    ''' </summary>
    Public Function moveToAerot(ByVal currIDArt As Integer, ByVal towards As Integer, ByRef currIndexInList As Integer) As Aerotermo
        Dim bindingList As BindingSource = Nothing
        Dim idZona As Integer = -1
        ' First pass over the heaters of every zone, to find the zone that holds currIDArt; if
        ' none matches, idZona stays -1.
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAerotermiInZone(_SqLiteDbManagerTmp, bindingList) AndAlso bindingList IsNot Nothing Then
            For Each aerot As Aerotermo In bindingList
                If aerot.IDAero = currIDArt Then
                    idZona = aerot.IDZona
                End If
            Next
        End If
        ' bindingList is reused: it is now replaced with the heaters of that zone alone, so
        ' indexes are relative to the zone.
        If Not _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAerotermiInZona(idZona, _SqLiteDbManagerTmp, bindingList) OrElse bindingList Is Nothing Then
            Return Nothing
        End If
        currIndexInList = IndexTowards(bindingList, Function(a) CType(a, Aerotermo).IDAero = currIDArt, towards, currIndexInList)
        Dim found As Aerotermo = CType(bindingList(currIndexInList), Aerotermo)
        ' Technical data is loaded only for the heater that is returned, not for the whole list.
        Dim archivioManager As New ArchivioProdottiManager
        archivioManager.LoadDatiTecniciAerotermo(found, _mSqLiteDbManagerArchivio)
        Return found
    End Function
#End Region

    ''' <summary>
    ''' Called only from the Yes branch of FormClosing, after the input has been saved to the
    ''' working database.
    ''' </summary>
    Private Function UpdatePrjDb() As Boolean
        'Si copia il database temporaneo nella cartella di progetto.
        Try
            ' Overwrites the project folder's database with the working copy. A failure is logged
            ' and returns False, so the form stays open.
            File.Copy(FolderAndFilePathProvider.BuildMasterTemporaryDatabaseName(mTmpTABDir), FolderAndFilePathProvider.BuildMasterTemporaryDatabaseName(mWorkDocFolder), True)
            Return True
        Catch ex As Exception
            ' The log title is the type name followed by the method signature, as built by
            ' reflection.
            Dim messageTitle As String = String.Format("{0}.{1}", [GetType]().Name, System.Reflection.MethodBase.GetCurrentMethod())
            LogProvider.LogException(messageTitle, ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns off column generation, so only the columns defined in the designer appear. In
    ''' non-input mode it also adds a read-only zone description column as the first column of the
    ''' strip and heater grids, since those then mix rows from every zone.
    ''' </summary>
    Private Sub setupGrid(ByRef grid As Valvano.ECGrid.UecDataGridView)
        grid.AutoGenerateColumns = False
        grid.DefaultCellStyle.BackColor = Color.LemonChiffon
        grid.AllowUserToResizeRows = False
        If mIsInputMode = False Then
            If grid Is grdTermos OrElse grid Is grdAerot Then
                Dim col As New DataGridViewTextBoxColumn
                col.Name = "DescrZonaCol"
                col.DataPropertyName = "DescrZona"
                col.ReadOnly = True
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                col.HeaderText = My.Resources.Resources.strCol_Text_Zona
                col.ToolTipText = My.Resources.Resources.strCol_Text_ZonaExt
                col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                col.DefaultCellStyle.BackColor = Color.LemonChiffon
                grid.Columns.Insert(0, col)
            End If
        End If
    End Sub
    ''' <summary>
    ''' For each calculation type except eQZona, it recomputes every zone's demand from the stored
    ''' total. It then reloads the grids at the first zone; it does nothing when there are no zones.
    ''' </summary>
    Private Sub refreshCalc()
        'fra tutte le zone, ricalcola il fabbisogno, aggiorna il DB e ricarica la griglia
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) AndAlso bindingZone.Count > 0 Then
            Select Case _frmMdiParent.ProjectDataGenerali.PlantInput.TipoCalcZona
                Case SbConstants.eTipoCalcoloZona.eVolumeZona
                    calcFabVol()
                Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                    calcFabPerc()
                ' Zone demands entered directly are left as they are.
                Case SbConstants.eTipoCalcoloZona.eQZona
            End Select
            LoadGridsData(-1)
        End If
    End Sub
    ''' <summary>
    ''' Opens the zone dialog for a new zone (currZona Nothing) or for an existing one. On OK it
    ''' recomputes demands and reloads the grids at the row that was selected before.
    ''' </summary>
    Private Sub manageZona(Optional ByVal currZona As Zona = Nothing)
        ' Captured before the dialog, because the reloads afterwards replace the grid's
        ' BindingSource.
        Dim currIndexInList As Integer = getCurrIndexInListZone()
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) Then
            Dim frmZonaTmp As New frmZona()
            frmZonaTmp.CurrZona = currZona
            ' Always the next free number, even when editing; the dialog receives it along with
            ' CurrZona.
            frmZonaTmp.NumeroZona = getNextNumeroZona()
            frmZonaTmp.FrmMdiParent = _frmMdiParent
            frmZonaTmp.SqLitedatabaseProvider = _SqLiteDbManagerTmp
            frmZonaTmp.TotFab = _frmMdiParent.ProjectDataGenerali.PlantInput.FabTotCalore
            frmZonaTmp.TipoCalcZona = _frmMdiParent.ProjectDataGenerali.PlantInput.TipoCalcZona
            frmZonaTmp.FrmConfiTab = Me
            frmZonaTmp.LastIndexZone = CType(IIf(bindingZone IsNot Nothing, bindingZone.Count - 1, -1), Integer)
            If currZona IsNot Nothing Then
                frmZonaTmp.CurrIndexZone = getCurrIndexInListZone()
            Else
                frmZonaTmp.CurrIndexZone = -1
            End If
            If frmZonaTmp.ShowDialog() = DialogResult.OK Then
                isModified = True
                refreshCalc()
                ' refreshCalc has already reloaded at row 0; this second reload restores the
                ' earlier selection, clamped if the list shrank.
                LoadGridsData(currIndexInList)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Highest pz plus one: pz 1, 2, 5 gives 6. No zones, or a failed load, gives 1.
    ''' </summary>
    Private Function getNextNumeroZona() As Integer
        getNextNumeroZona = 1
        Dim bindingZone As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAllZone(_SqLiteDbManagerTmp, bindingZone) AndAlso bindingZone IsNot Nothing Then
            Dim maxNum As Integer = 0
            For Each zn As Zona In bindingZone
                If zn.pz > maxNum Then
                    maxNum = zn.pz
                End If
            Next
            getNextNumeroZona = maxNum + 1
        End If
    End Function
    ''' <summary>
    ''' Nothing when the grid is unbound; otherwise the BindingSource's current item, which is
    ''' Nothing for an empty list.
    ''' </summary>
    Public Function getCurrZonaSelected() As Zona
        getCurrZonaSelected = Nothing
        If grdZone.DataSource IsNot Nothing Then
            getCurrZonaSelected = CType(CType(grdZone.DataSource, BindingSource).Current, Zona)
        End If
    End Function
    ''' <summary>
    ''' -1 when no zone is selected.
    ''' </summary>
    Private Function getCurrIDZonaSelected() As Integer
        Dim idCrrZn As Integer = -1
        Dim crrZn As Zona = getCurrZonaSelected()
        If crrZn IsNot Nothing Then
            idCrrZn = crrZn.ID
        End If
        Return idCrrZn
    End Function
    ''' <summary>
    ''' -1 when the grid is unbound.
    ''' </summary>
    Private Function getCurrIndexInListZone() As Integer
        getCurrIndexInListZone = -1
        If grdZone.DataSource IsNot Nothing Then
            getCurrIndexInListZone = CType(grdZone.DataSource, BindingSource).Position
        End If
    End Function
#Region "Manipolazione Termostrisce"
    ''' <summary>
    ''' Opens the strip dialog for a new strip (currTermos Nothing) or for an existing one in the
    ''' selected zone. On OK it reloads the zone's strip at the previous position.
    ''' </summary>
    Private Sub manageTermos(Optional ByRef currTermos As CalcoloDuckStrip = Nothing)
        Dim currIndexInList As Integer = getCurrIndexInListCalcoliDS()
        Dim currZn As Zona = getCurrZonaSelected()
        Dim frmTermosTmp As New frmTermostriscia()
        frmTermosTmp.CurrentZona = currZn
        frmTermosTmp.CurrentTermostriscia = currTermos
        frmTermosTmp.FrmConfiTab = Me
        frmTermosTmp.FrmMdiParent = _frmMdiParent
        frmTermosTmp.SQLitedatabaseProvider = _SqLiteDbManagerTmp
        'setto l'archivio db path
        frmTermosTmp.SQLiteDBManagerArchivio = _mSqLiteDbManagerArchivio
        If currTermos IsNot Nothing Then
            frmTermosTmp.CurrIndexTerms = currIndexInList
        Else
            frmTermosTmp.CurrIndexTerms = -1
        End If
        Dim res As DialogResult = frmTermosTmp.ShowDialog()
        If res = DialogResult.OK Then
            isModified = True
            loadCalcoloDuckStripInZona(currZn.ID, currIndexInList)
        End If
    End Sub
    ''' <summary>
    ''' The cast of an unbound DataSource gives Nothing, which leads to the Nothing result.
    ''' </summary>
    Public Function getCurrCalcoloDSSelected() As CalcoloDuckStrip
        getCurrCalcoloDSSelected = Nothing
        Dim bindingList As BindingSource = CType(grdTermos.DataSource, BindingSource)
        If bindingList IsNot Nothing Then
            getCurrCalcoloDSSelected = CType(CType(grdTermos.DataSource, BindingSource).Current, CalcoloDuckStrip)
        End If
        Return getCurrCalcoloDSSelected
    End Function
    Private Function getCurrIndexInListCalcoliDS() As Integer
        getCurrIndexInListCalcoliDS = -1
        Dim bindingList As BindingSource = CType(grdTermos.DataSource, BindingSource)
        If bindingList IsNot Nothing Then
            getCurrIndexInListCalcoliDS = bindingList.Position
        End If
    End Function
    ''' <summary>
    ''' A zone has at most one CalcoloDuckStrip here. It is wrapped in a one-item BindingSource, so
    ''' any setPosition ends up as 0; with no strip the grid stays empty.
    ''' </summary>
    Private Sub loadCalcoloDuckStripInZona(ByVal currIDZona As Integer, ByVal setPosition As Integer)
        grdTermos.DataSource = Nothing
        Dim currCalcolo As CalcoloDuckStrip = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadCalcoloDuckStripInZona(currIDZona, _SqLiteDbManagerTmp, currCalcolo) Then
            If currCalcolo IsNot Nothing Then
                Dim bindingCalcoli As New BindingSource()
                bindingCalcoli.Add(currCalcolo)
                grdTermos.DataSource = bindingCalcoli
                bindingCalcoli.Position = Math.Min(Math.Max(setPosition, 0), bindingCalcoli.Count - 1)
            End If
        End If
        ' Buttons are refreshed here and again by LoadAerotermiInZona once the heaters are loaded.
        CheckRibbonButtons()
    End Sub
    ''' <summary>
    ''' Binds the strips of all zones, used outside input mode, with the same clamping of
    ''' setPosition.
    ''' </summary>
    Private Sub loadCalcoloDuckStripInZone(ByVal setPosition As Integer)
        grdTermos.DataSource = Nothing
        Dim bindingCalcoli As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadCalcoloDuckStripInZone(_SqLiteDbManagerTmp, bindingCalcoli) Then
            If bindingCalcoli IsNot Nothing Then
                grdTermos.DataSource = bindingCalcoli
                bindingCalcoli.Position = Math.Min(Math.Max(setPosition, 0), bindingCalcoli.Count - 1)
            End If
        End If
    End Sub
#End Region
#Region "Manipolazione Aerotermi"
    ''' <summary>
    ''' Opens the heater dialog for a new heater (currAerot Nothing) or for an existing one in the
    ''' selected zone. It opens only if the zone's heaters load, and on OK it reloads them at the
    ''' previous position.
    ''' </summary>
    Private Sub manageAerot(Optional ByRef currAerot As Aerotermo = Nothing)
        Dim currIndexInList As Integer = getCurrIndexInListAerot()
        Dim currZn As Zona = getCurrZonaSelected()
        Dim bindingList As BindingSource = Nothing
        ' currZn.ID is read directly, so a zone must be selected before this is called.
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAerotermiInZona(currZn.ID, _SqLiteDbManagerTmp, bindingList) Then
            Dim frmAerotermiTmp As New FrmAerotermi
            frmAerotermiTmp.CurrZona = currZn
            frmAerotermiTmp.CurrAerot = currAerot
            frmAerotermiTmp.FrmConfiTab = Me
            frmAerotermiTmp.FrmMdiParent = _frmMdiParent
            frmAerotermiTmp.SqLitedatabaseProvider = _SqLiteDbManagerTmp
            frmAerotermiTmp.SqLiteDbManagerArchivio = _mSqLiteDbManagerArchivio
            ' Counts the heaters in the zone before the dialog opens, so a newly added one is not
            ' included; a zone with none gives no list.
            frmAerotermiTmp.LastIndexAerot = If(bindingList IsNot Nothing, bindingList.Count - 1, -1)
            If currAerot IsNot Nothing Then
                frmAerotermiTmp.CurrIndexAerot = currIndexInList
            Else
                frmAerotermiTmp.CurrIndexAerot = -1
            End If
            If frmAerotermiTmp.ShowDialog() = DialogResult.OK Then
                LoadAerotermiInZona(currZn.ID, currIndexInList)
                isModified = True
            End If
        End If
    End Sub
    Public Function getCurrAerotSelected() As Aerotermo
        getCurrAerotSelected = Nothing
        Dim bindingList As BindingSource = CType(grdAerot.DataSource, BindingSource)
        If bindingList IsNot Nothing Then
            getCurrAerotSelected = CType(CType(grdAerot.DataSource, BindingSource).Current, Aerotermo)
        End If
        Return getCurrAerotSelected
    End Function
    Private Function getCurrIndexInListAerot() As Integer
        getCurrIndexInListAerot = -1
        Dim bindingList As BindingSource = CType(grdAerot.DataSource, BindingSource)
        If bindingList IsNot Nothing Then
            getCurrIndexInListAerot = bindingList.Position
        End If
    End Function

    ''' <summary>
    ''' Binds the heaters of one zone after filling each with catalogue data (contents and water
    ''' output). An empty zone leaves the grid unbound. The ribbon buttons are refreshed in every
    ''' case.
    ''' </summary>
    Private Sub LoadAerotermiInZona(ByVal currIDZona As Integer, ByVal setPosition As Integer)
        Dim archivioManager As New ArchivioProdottiManager
        grdAerot.DataSource = Nothing
        Dim bindingList As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAerotermiInZona(currIDZona, _SqLiteDbManagerTmp, bindingList) AndAlso bindingList IsNot Nothing AndAlso bindingList.Count > 0 Then
            For Each currAerot As Aerotermo In bindingList  'hcont e resa in acqua
                archivioManager.LoadDatiTecniciAerotermo(currAerot, _mSqLiteDbManagerArchivio)
            Next
            grdAerot.DataSource = bindingList
            bindingList.Position = Math.Min(Math.Max(setPosition, 0), bindingList.Count - 1)
        End If
        CheckRibbonButtons()
    End Sub
    ''' <summary>
    ''' Binds the heaters of all zones, each filled with catalogue data. It does not refresh the
    ''' ribbon buttons itself; LoadGridsData does that after calling it.
    ''' </summary>
    Private Sub LoadAerotermiInZone(ByVal setPosition As Integer)
        Dim archivioManager As New ArchivioProdottiManager
        grdAerot.DataSource = Nothing
        Dim bindingList As BindingSource = Nothing
        If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadAerotermiInZone(_SqLiteDbManagerTmp, bindingList) AndAlso bindingList IsNot Nothing AndAlso bindingList.Count > 0 Then
            For Each currAerot As Aerotermo In bindingList  'hcont e resa in acqua
                archivioManager.LoadDatiTecniciAerotermo(currAerot, _mSqLiteDbManagerArchivio)
            Next
            grdAerot.DataSource = bindingList
            bindingList.Position = Math.Min(Math.Max(setPosition, 0), bindingList.Count - 1)
        End If
    End Sub
#End Region
End Class
End Namespace
