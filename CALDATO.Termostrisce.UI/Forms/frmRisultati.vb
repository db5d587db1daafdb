' Drives an MDI child that pairs the IGAView drawing control with four grid forms docked in
' EcDockRete (mfrmZoneTab, mfrmStrisceTab, mfrmUSPTab, mfrmTrattiTab) and keeps their selections
' in step. On Load, LoadTabs docks the grid forms and LoadIGAView opens the work folder and
' creates the COM managers that the selection handlers depend on. On Activated, LoadData fills the
' empty grids and builds an Impianto whose Rete list fills the parent's combo; selectedReteChanged
' then loads mfrmTrattiTab for the chosen Rete. Picks in the view go through the shared
' _SelectedNTTs array and SetSelectedNTTs to the grids. DimensionaImpianto and RicalcolaImpianto
' run calculations on that Impianto, SaveFormData stores them, and FormClosed releases the COM
' objects through CloseIGAView.
Imports Valvano
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules

Namespace Forms
''' <summary>
''' Must be built through New with the main frame, because almost every member reads controls or
''' project data through _frmMdiParent; ECMDIChild provides CmdBarLinkCode and SaveFormData, which
''' this class overrides.
''' </summary>
Public Class frmRisultati
    Inherits ECTemplate.ECMDIChild

#Region "Proprieta"
    ''' <summary>
    ''' Set once in the constructor, before ResetImpianto runs, because ResetImpianto already clears
    ''' the parent's combo.
    ''' </summary>
    Private _frmMdiParent As FrmMdi2014
    '-- Viste IGA 
    Private m_DrawingsManager As IGADrawings_net.IGADrawingsManager
    ''' <summary>
    ''' Also Nothing outside an open work; IGAViewCanSelectNTT and IGAViewClickOverNTT call
    ''' IGAGetOwnerModuleID on it without a check, so those events assume LoadIGAView has completed.
    ''' </summary>
    Private _termostrisceManager As Termostrisce_net.IGATERMOManager
    ''' <summary>
    ''' Created from _termostrisceManager, and every use outside LoadIGAView is guarded against
    ''' Nothing, because it only exists between LoadIGAView and CloseIGAView.
    ''' </summary>
    Private _termostrisceViewManager As Termostrisce_net.IGATERMOViewManager

    '--- Classe di gestione dell'impianto
    Private _Impianto As Impianto = Nothing

    ''' <summary>
    ''' True after LoadIGAView got past the folder check. CloseIGAView does nothing unless it is
    ''' set, and LoadIGAView reads it to close a previous work before it opens another.
    ''' </summary>
    Private IGAOpened As Boolean

    '--- Viste dati di calcolo
    Private mfrmTrattiTab As New frmRisTrattiTAB
    Private mfrmStrisceTab As New frmRisStrisceTAB
    Private mfrmUSPTab As New frmRisUSPTAB
    Private mfrmZoneTab As New frmRisZoneTAB

    ''' <summary>
    ''' Auto-property; the event handlers read its backing field _EditingMode directly, so both
    ''' names refer to the same value.
    ''' </summary>
    Friend Property EditingMode As NetworkEditingMode
    ''' <summary>
    ''' Shared selection list. "Empty" is a one-element array whose entry has NTTDbcID "",
    ''' NTTFloorID 0 and NTTType 0. New entries go at the upper bound, and the last slot is reused
    ''' when its NTTDbcID is empty, so SomethingSelected only has to check that slot. The array
    ''' stays Nothing until a start-select, click or reset creates it.
    ''' </summary>
    Private _SelectedNTTs() As SelectedNTT
    ''' <summary>
    ''' Last zoom requested through DoZoomIGA, starting at ZoomIN. mnuZoom_Opening uses it to tick a
    ''' menu item, and SetActiveZoom uses it to apply the zoom again.
    ''' </summary>
    Private m_ActiveZoom As ObriMex.enumIGAZoom = ObriMex.enumIGAZoom.IGA_ZoomIN

#End Region

#Region "Proprieta' viste dati di calcolo"
    ''' <summary>
    ''' These four properties hand out the docked grid instances; after FormClosed they return
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property TrattiTab() As frmRisTrattiTAB
        Get
            TrattiTab = mfrmTrattiTab
        End Get
    End Property
    Public ReadOnly Property StrisceTab() As frmRisStrisceTAB
        Get
            StrisceTab = mfrmStrisceTab
        End Get
    End Property

    Public ReadOnly Property USPTab() As frmRisUSPTAB
        Get
            USPTab = mfrmUSPTab
        End Get
    End Property

    Public ReadOnly Property ZoneTab() As frmRisZoneTAB
        Get
            ZoneTab = mfrmZoneTab
        End Get
    End Property
#End Region

#Region "Events for Activation"
    ''' <summary>
    ''' Skipped while the parent still reports ShowFirstTime. Otherwise the status text is cleared,
    ''' the recalculation commands are enabled, and LoadData reloads only the grids that are empty.
    ''' </summary>
    Private Sub frmRisultati_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If _frmMdiParent.ShowFirstTime = False Then
            _frmMdiParent.sbIGA.SetSBItemText(1, "")

            _frmMdiParent.btnRicalcola.Enabled = True
            _frmMdiParent.CmdBar.cmdCalcoliTubi.Enabled = True

            LoadData(True)
            ' The grid area gets three quarters of the split container's height; for example, a
            ' height of 600 gives a splitter distance of 450.
            SplitContainer.SplitterDistance = CInt(SplitContainer.Height * 3 / 4)
            _frmMdiParent.TabPanelIGAViste_Ris.Enabled = True
        End If

    End Sub
#End Region

#Region "Method for Close Form"
    ''' <summary>
    ''' Returns True when no Impianto is loaded. Otherwise the result is whatever
    ''' SalvaCalcoliTubazioni reports when it writes to the parent's SQLite manager.
    ''' </summary>
    Public Overrides Function SaveFormData() As Boolean
        Dim bRes As Boolean = True
        If _Impianto IsNot Nothing Then
            bRes = _Impianto.SalvaCalcoliTubazioni(_frmMdiParent.SqLiteDbManager)
        End If
        Return bRes
    End Function
    ''' <summary>
    ''' Dropping _Impianto and emptying every grid makes the next LoadData rebuild everything, since
    ''' LoadData reloads a grid only when it has no rows and creates an Impianto only when the field
    ''' is Nothing.
    ''' </summary>
    Public Sub ResetImpianto()
        _Impianto = Nothing

        _frmMdiParent.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Clear()

        Me.mfrmStrisceTab.gridStrisce.Rows.Clear()
        Me.mfrmUSPTab.gridUSP.Rows.Clear()
        Me.mfrmZoneTab.gridZone.Rows.Clear()
        Me.mfrmTrattiTab.gridTratti.Rows.Clear()

    End Sub

#End Region

#Region "Method Load Data"
    ''' <summary>
    ''' Overwrites three palette entries of the control, giving each its description, number and RGB
    ''' literal. After each entry, the COM wrapper that IGAGetColor returned is released, so none is
    ''' held until finalization.
    ''' </summary>
    Private Sub SetupColors()
        Dim igaColor As ObriMex.IGAColor = Nothing
        Dim refCount As Integer
        igaColor = IGAView.IGAGetColor(ObriMex.IGAColorNumber.IGA_Giallo)
        If Not IsNothing(igaColor) Then
            igaColor.ColorDescr = My.Resources.strLab_Giallo
            igaColor.ColorNum = ObriMex.IGAColorNumber.IGA_Giallo
            igaColor.ColorRGBValue = &HF2FF
            IGAView.IGAModifyColor(igaColor)
        End If
        ' ReleaseComObject returns the remaining reference count. Seeding refCount with 1 forces
        ' at least one call, and the loop ends at 0. The IsComObject test skips the loop for a
        ' Nothing or managed result.
        refCount = 1
        Do While refCount > 0 AndAlso igaColor IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(igaColor)
            refCount = System.Runtime.InteropServices.Marshal.ReleaseComObject(igaColor)
        Loop
        igaColor = Nothing

        igaColor = IGAView.IGAGetColor(ObriMex.IGAColorNumber.IGA_Verde_acqua)
        If Not IsNothing(igaColor) Then
            igaColor.ColorDescr = My.Resources.strLab_VerdeAcqua
            igaColor.ColorNum = ObriMex.IGAColorNumber.IGA_Verde_acqua
            igaColor.ColorRGBValue = &H4CB122
            IGAView.IGAModifyColor(igaColor)
        End If
        refCount = 1
        Do While refCount > 0 AndAlso igaColor IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(igaColor)
            refCount = System.Runtime.InteropServices.Marshal.ReleaseComObject(igaColor)
        Loop
        igaColor = Nothing

        igaColor = IGAView.IGAGetColor(ObriMex.IGAColorNumber.IGA_Arancio)
        If Not IsNothing(igaColor) Then
            igaColor.ColorDescr = My.Resources.strLab_Arancione
            igaColor.ColorNum = ObriMex.IGAColorNumber.IGA_Arancio
            igaColor.ColorRGBValue = &H7EFF
            IGAView.IGAModifyColor(igaColor)
        End If
        refCount = 1
        Do While refCount > 0 AndAlso igaColor IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(igaColor)
            refCount = System.Runtime.InteropServices.Marshal.ReleaseComObject(igaColor)
        Loop
        igaColor = Nothing

    End Sub

    ''' <summary>
    ''' Each grid is loaded only when it has no rows, and setUpRequired decides whether SetupGrid
    ''' configures it first. mfrmTrattiTab only gets SetupGrid here, because selectedReteChanged
    ''' fills it with the rows of the chosen Rete.
    ''' </summary>
    Public Sub LoadData(Optional ByVal setUpRequired As Boolean = True)
        If mfrmZoneTab.gridZone.Rows.Count = 0 Then
            If setUpRequired Then mfrmZoneTab.SetupGrid()
            mfrmZoneTab.LoadGrid()
        End If

        If mfrmStrisceTab.gridStrisce.Rows.Count = 0 Then
            If setUpRequired Then mfrmStrisceTab.SetupGrid()
            mfrmStrisceTab.LoadGrid()
        End If

        If mfrmUSPTab.gridUSP.Rows.Count = 0 Then
            If setUpRequired Then mfrmUSPTab.SetupGrid()
            mfrmUSPTab.LoadGrid()
        End If

        If mfrmTrattiTab.gridTratti.Rows.Count = 0 Then
            If setUpRequired Then mfrmTrattiTab.SetupGrid()
        End If

        If _Impianto Is Nothing Then
            ' The Impianto is built with the project's current DPLineare. DimensionaImpianto and
            ' RicalcolaImpianto copy that value again before they calculate, so later changes are
            ' still picked up.
            _Impianto = New Impianto(_frmMdiParent.ProjectDataGenerali.DPLineare)

            ' The combo is cleared before CaricaReti runs, so when loading fails it stays empty
            ' and selectedReteChanged finds no SelectedItem.
            _frmMdiParent.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Clear()
            If _Impianto.CaricaReti(_frmMdiParent.SqLiteDbManager, _frmMdiParent.SqLiteDbManagerArchivio) Then
                For Each rete As Rete In _Impianto.Reti
                    Dim it As New CComboItem
                    ' Each item shows the prefix, the Rete description and the suffix. Valore
                    ' keeps TipoRete as an integer, which selectedReteChanged casts back to
                    ' eTipoRete to look the Rete up through CercaReteRete.
                    it.Descrizione = My.Resources.strTxt_ReteDiPrefix.ECStringFormat() + rete.DescrTipoRete + My.Resources.strTxt_ReteDiSuffix.ECStringFormat()
                    it.Valore = CInt(rete.TipoRete)
                    _frmMdiParent.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Add(it)
                Next rete
                If _frmMdiParent.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Count > 0 Then
                    ' The first Rete is preselected only when at least one was loaded, because
                    ' setting SelectedIndex on an empty combo would throw.
                    _frmMdiParent.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex = 0
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs only when the combo has a selection and the Impianto holds at least one Rete. It loads
    ''' the Rete's rows into mfrmTrattiTab, selects the current row again, and switches which DB
    ''' field label the view shows.
    ''' </summary>
    Public Sub selectedReteChanged()
        If Not _frmMdiParent.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedItem Is Nothing Then
            If Not _Impianto Is Nothing Then
                If Not _Impianto.Reti Is Nothing Then
                    If _Impianto.Reti.Count > 0 Then
                        Me.Cursor = Cursors.WaitCursor
                        Dim it As CComboItem = DirectCast(_frmMdiParent.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedItem, CComboItem)
                        ' The tab title wraps the lower-cased item text in the prefix and suffix
                        ' resources.
                        mfrmTrattiTab.TabText = My.Resources.strTxt_TrattiPrefix.ECStringFormat() + LCase(it.ToString) + My.Resources.strTxt_TrattiSuffix.ECStringFormat()
                        mfrmTrattiTab.LoadGrid(_Impianto.CercaReteRete(CType(it.Valore, SbConstants.eTipoRete)))
                        SelezionaCorrente()

                        ' eAndata shows NUMMAND and hides NUMRIT, eRitorno does the opposite, and
                        ' any other type hides both, so at most one label is shown at a time.
                        Select Case (CInt(it.Valore))
                            Case CALDATO.Termostrisce.UI.Modules.SbConstants.eTipoRete.eAndata
                                IGAView.IGAAddShowDBName("NUMMAND", CALDATO.Termostrisce.UI.Modules.SbConstants.eTipoRete.eAndata)
                                IGAView.IGARemoveShowDBName("NUMRIT")
                            Case CALDATO.Termostrisce.UI.Modules.SbConstants.eTipoRete.eRitorno
                                IGAView.IGAAddShowDBName("NUMRIT", CALDATO.Termostrisce.UI.Modules.SbConstants.eTipoRete.eRitorno)
                                IGAView.IGARemoveShowDBName("NUMMAND")
                            Case Else
                                IGAView.IGARemoveShowDBName("NUMRIT")
                                IGAView.IGARemoveShowDBName("NUMMAND")
                        End Select

                        ' The draw area is redrawn after the label change so the new labels
                        ' appear, and focus then goes back to the control.
                        IGAView.IGARefreshDrawArea()
                        IGAView.IGASetDBCFocus()
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the editing, legend and calculation commands of the parent as a group.
    ''' The navigation panel TabPanelImp_Calcoli follows its own flag, which defaults to True.
    ''' </summary>
    Private Sub EnableCommands(ByVal bEnable As Boolean, Optional ByVal bEnableImpNavigation As Boolean = True)
        _frmMdiParent.btnConfigurazione.Enabled = bEnable
        _frmMdiParent.btnInserimento.Enabled = bEnable
        _frmMdiParent.btnLegendeModifica.Enabled = bEnable
        _frmMdiParent.btnLegendeSposta.Enabled = bEnable
        _frmMdiParent.btnCancLegenda.Enabled = bEnable

        _frmMdiParent.btnCalcola.Enabled = bEnable
        _frmMdiParent.btnRicalcola.Enabled = bEnable

        _frmMdiParent.TabPanelImp_Calcoli.Enabled = bEnableImpNavigation

        _frmMdiParent.panelModifica.Enabled = bEnable
        _frmMdiParent.TabPanelIGAViste_Ris.Enabled = bEnable

        _frmMdiParent.btnNumerazioneNodi.Enabled = bEnable

    End Sub

#End Region

#Region "Costruttore e gestione IGA"

    ''' <summary>
    ''' InitializeComponent comes first so that IGAView, EcDockRete and the menus exist before any
    ''' other member touches them.
    ''' </summary>
    Public Sub New(ByVal frm As FrmMdi2014)

        Me.InitializeComponent()
        _frmMdiParent = frm
        IGAOpened = False
        ResetImpianto()
    End Sub

    ''' <summary>
    ''' Copies the project's background setting to the control; LoadIGAView calls this before it
    ''' opens the work.
    ''' </summary>
    Public Sub SetIGABkColor()
        IGAView.IGABkColorBlack = _frmMdiParent.ProjectDataGenerali.IgaBackgroundColor
    End Sub
    ''' <summary>
    ''' Returns True even when the IGAView\IGA folders are missing, in which case nothing is loaded
    ''' and IGAOpened stays False. It returns False only when an exception is thrown. The steps run
    ''' in order: configure the control, bind both managers to the control and the working database,
    ''' open the work, then set colors and the default view.
    ''' </summary>
    Public Function LoadIGAView(ByVal bSetZCoordsFactor As Boolean) As Boolean
        Dim bRes As Boolean = True
        Try
            If IGAOpened Then
                CloseIGAView()
            End If
            ' Both folders must exist. For a WorkDocFolder of D:\Job, these are D:\Job\IGAView and
            ' D:\Job\IGAView\IGA.
            If IO.Directory.Exists(IO.Path.Combine(_frmMdiParent.WorkDocFolder, "IGAView")) AndAlso IO.Directory.Exists(IO.Path.Combine(_frmMdiParent.WorkDocFolder, "IGAView", "IGA")) Then
                ' The draw area stays hidden (0) during setup and is shown again (1) once the work
                ' has been opened.
                IGAView.IGAShowDrawArea(0)
                '--- Carica il motore IGA
                _termostrisceManager = New Termostrisce_net.IGATERMOManager
                m_DrawingsManager = New IGADrawings_net.IGADrawingsManager
                Me.IGAView.IGASetIGAWorkingMode(ObriMex.enumIGAWorkingMode.IGA_WORKViewMode)
                Me.IGAView.IGASetIGAFolderName("IGA")
                Me.IGAView.IGAAppINIFilePath = AddSlash(_frmMdiParent.ManagerForm.PathInstallazione) + "IGAApp.ini"

                Me.IGAView.IGAUnitsFormat = _frmMdiParent.strFormat
                Me.IGAView.IGAUnitsValue = _frmMdiParent.strUnits

                Me.IGAView.IGAParentAppName = "IGA"
                Me.IGAView.IGAAppObjsDBName = "TER"


                SetIGABkColor()

                Me.IGAView.IGAWorkType = ObriMex.enumIGAWorkType.IGA_WorkTypeSPRINKLER
                Me.IGAView.IGASetNumColors(ObriMex.enumIGANumColors.IGA_NumColors256)

                Me.IGAView.IGASetMaxUndo(100)

                ' carica modulo dei disegni
                Me.m_DrawingsManager.IGAControl = Me.IGAView.GetOcx()
                ' Both managers are given the same working database path, built from
                ' WorkDocFolder, after IGAControl has been set.
                Me.m_DrawingsManager.IGASetNTTDBPath(FolderAndFilePathProvider.BuildWorkingDatabaseName(_frmMdiParent.WorkDocFolder))


                ' carica modulo termostrisce
                Me._termostrisceManager.IGAControl = Me.IGAView.GetOcx()
                Me._termostrisceManager.IGASetNTTDBPath(FolderAndFilePathProvider.BuildWorkingDatabaseName(_frmMdiParent.WorkDocFolder))
                ' Depends on _termostrisceManager already having its control and database path, so
                ' it has to follow the two lines above.
                _termostrisceViewManager = _termostrisceManager.CreateTERMOViewManager()

                If IGAView.IGASetWorkMainFolder(IO.Path.Combine(_frmMdiParent.WorkDocFolder, "IGAView")) Then
                    Dim bOpen As Boolean = False
                    ' Form load passes True and uses IGAOpenWork; any other caller gets
                    ' IGAOpenWorkEx(0).
                    If bSetZCoordsFactor Then
                        bOpen = IGAView.IGAOpenWork()
                    Else
                        bOpen = IGAView.IGAOpenWorkEx(0)
                    End If
                    If bOpen Then
                        IGAView.IGASetViewSeekAperture(10)
                        ' The zoom undo button is updated only when the opened work has at least
                        ' one floor.
                        If IGAView.IGAGetNumFloors() > 0 Then
                            _frmMdiParent.cmdZoomUndoRis.Enabled = IGAView.IGAGetNumZoomUndo() > 0
                        End If
                    End If
                End If

                Me.IGAView.IGAShowDrawArea(1)

                SetupColors()
                ' Set even when IGASetWorkMainFolder or the open failed, as long as the folders
                ' existed, so CloseIGAView still releases the managers created above.
                IGAOpened = True


                ' stato di default
                Me.IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewSO)

                ' Every successful load starts from the SO 3D view zoomed to fit all objects.
                IGAView.IGAZoom(ObriMex.enumIGAZoom.IGA_ZoomALL)
            End If

        Catch ex As Exception
            bRes = False
        End Try
        Return bRes
    End Function

    ''' <summary>
    ''' Does nothing unless a work is open. Plugins are released first, then the view manager, the
    ''' IGATERMO manager and the drawings manager. The work is ended and the area cleared only if
    ''' the folders still exist. If an exception occurs, it is written to the console, False is
    ''' returned, and IGAOpened stays True.
    ''' </summary>
    Public Function CloseIGAView() As Boolean
        Dim bRes As Boolean = True
        Try
            If IGAOpened Then
                Me.IGAView.IGAReleasePlugins()
                Dim i As Int32 = 1
                If Not IsNothing(_termostrisceViewManager) Then
                    ' Same release pattern as in SetupColors: ReleaseComObject is called until the
                    ' reference count reaches 0, and then the field is cleared so later Nothing
                    ' checks skip it.
                    Do While i > 0 AndAlso System.Runtime.InteropServices.Marshal.IsComObject(_termostrisceViewManager)
                        i = System.Runtime.InteropServices.Marshal.ReleaseComObject(_termostrisceViewManager)
                    Loop
                    _termostrisceViewManager = Nothing
                End If
                i = 1
                If Not IsNothing(_termostrisceManager) Then
                    Do While i > 0 AndAlso System.Runtime.InteropServices.Marshal.IsComObject(_termostrisceManager)
                        i = System.Runtime.InteropServices.Marshal.ReleaseComObject(_termostrisceManager)
                    Loop
                    _termostrisceManager = Nothing
                End If


                i = 1
                If Not IsNothing(m_DrawingsManager) Then
                    Do While i > 0 AndAlso System.Runtime.InteropServices.Marshal.IsComObject(m_DrawingsManager)
                        i = System.Runtime.InteropServices.Marshal.ReleaseComObject(m_DrawingsManager)
                    Loop
                    m_DrawingsManager = Nothing
                End If

                If IO.Directory.Exists(IO.Path.Combine(_frmMdiParent.WorkDocFolder, "IGAView")) AndAlso IO.Directory.Exists(IO.Path.Combine(_frmMdiParent.WorkDocFolder, "IGAView", "IGA")) Then
                    IGAView.IGAShowDrawArea(0)
                    Me.IGAView.IGAEndWork()
                    Me.IGAView.IGAClearDrawArea()
                End If
                IGAOpened = False
            End If
        Catch ex As Exception
            Console.Write("ERROR ---- frmRisultati.CloseIGAView(): " + ex.Message() + vbCrLf + vbCrLf)
            bRes = False
        End Try
        Return bRes

    End Function

#End Region

#Region "Component Control Events"
    Private Sub frmRisultati_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

    End Sub

    ''' <summary>
    ''' Advances item 1 of the parent's progress bar by one step. The grid forms are docked before
    ''' the view is loaded.
    ''' </summary>
    Private Sub frmRisultati_Load(sender As Object, e As EventArgs) Handles Me.Load
        '// portiamo la barra di stato del programma
        '//a 2/5 nel caso di apertura/creazione di un progetto
        Dim pos As Integer

        _frmMdiParent.sbIGA.GetProgressPos(1, pos)
        _frmMdiParent.sbIGA.SetProgressPos(1, pos + 1)

        LoadTabs()

        Me.LoadIGAView(True)

    End Sub
    ''' <summary>
    ''' Each grid form gets the parent frame, this form, the dock panel and its own CmdBarLinkCode.
    ''' That code is what RemoveSelection, CanSelectNTT, SelezionaCorrente and the other dispatchers
    ''' switch on to tell which grid is the active document. The final Show brings mfrmZoneTab back
    ''' to the front.
    ''' </summary>
    Private Sub LoadTabs()
        mfrmZoneTab.ParentMDI = _frmMdiParent
        mfrmZoneTab.ParentChild = Me
        mfrmZoneTab.DockPanel = EcDockRete
        mfrmZoneTab.CmdBarLinkCode = idFrmRisultati_Zone
        mfrmZoneTab.Show(EcDockRete, ECDocking.DockState.Document)

        mfrmStrisceTab.ParentMDI = _frmMdiParent
        mfrmStrisceTab.ParentChild = Me
        mfrmStrisceTab.DockPanel = EcDockRete
        mfrmStrisceTab.CmdBarLinkCode = idFrmRisultati_Strisce
        mfrmStrisceTab.Show(EcDockRete, ECDocking.DockState.Document)

        mfrmUSPTab.ParentMDI = _frmMdiParent
        mfrmUSPTab.ParentChild = Me
        mfrmUSPTab.DockPanel = EcDockRete
        mfrmUSPTab.CmdBarLinkCode = idFrmRisultati_USP
        mfrmUSPTab.Show(EcDockRete, ECDocking.DockState.Document)


        mfrmTrattiTab.ParentMDI = _frmMdiParent
        mfrmTrattiTab.ParentChild = Me
        mfrmTrattiTab.DockPanel = EcDockRete
        mfrmTrattiTab.CmdBarLinkCode = idFrmRisultati_Tratti
        mfrmTrattiTab.Show(EcDockRete, ECDocking.DockState.Document)

        mfrmZoneTab.Show()

    End Sub
    ''' <summary>
    ''' Releases the view's COM objects before dropping the grid references, and sets
    ''' bClosingRisultati on the parent.
    ''' </summary>
    Private Sub frmRisultati_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.CloseIGAView()
        _frmMdiParent.bClosingRisultati = True

        mfrmTrattiTab = Nothing
        mfrmStrisceTab = Nothing
        mfrmUSPTab = Nothing
        mfrmZoneTab = Nothing

    End Sub

    ''' <summary>
    ''' Only the 3D orbit action is handled. When it ends, the orbit button is unchecked, the view
    ''' manager is told the 3D view changed, and the parent's orbiter is turned off. When it starts,
    ''' the button is checked and the orbiter is turned on.
    ''' </summary>
    Private Sub IGAView_IGAAction(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAActionEvent) Handles IGAView.IGAAction
        Select Case (e.actionType)
            Case ObriMex.enumIGAAction.IGA_Action3DOrbit
                Select Case (e.actionStatus)
                    Case ObriMex.enumIGAStatus.IGA_OFF
                        _frmMdiParent.btnOrbita3D_Ris.Checked = False
                        If Not IsNothing(_termostrisceViewManager) Then
                            _termostrisceViewManager.Notify3DViewChanged()
                        End If

                        _frmMdiParent.OrbiterOff()
                    Case ObriMex.enumIGAStatus.IGA_ON
                        _frmMdiParent.btnOrbita3D_Ris.Checked = True
                        _frmMdiParent.OrbiterOn()
                End Select
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The plan button is checked only for the top view (IGA_3DViewAlto); every other view unchecks
    ''' it.
    ''' </summary>
    Private Sub IGAView_IGAActive3DView(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAActive3DViewEvent) Handles IGAView.IGAActive3DView
        Select Case (e.active3DView)
            Case ObriMex.enumIGAView.IGA_3DViewAlto
                _frmMdiParent.btnPianta_Ris.Checked = True
            Case Else
                _frmMdiParent.btnPianta_Ris.Checked = False
        End Select
    End Sub

    Private Sub IGAView_IGAActiveFloorChanged(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAActiveFloorChangedEvent) Handles IGAView.IGAActiveFloorChanged

    End Sub
    Public Sub CheckAreeInProject(ByVal ActiveFloorID As Long)
    End Sub

    ''' <summary>
    ''' Multiple selection can start in every editing mode except ModifyLegendaMode, which reports
    ''' 0.
    ''' </summary>
    Private Sub IGAView_IGACanStartMultipleSel(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGACanStartMultipleSelEvent) Handles IGAView.IGACanStartMultipleSel
        Select Case (_EditingMode)
            Case NetworkEditingMode.LegendaBocchetteMode
                e.pCanStart = 1
            Case NetworkEditingMode.LegendaCanaliMode
                e.pCanStart = 1
            Case NetworkEditingMode.LegendaVentilatoreMode
                e.pCanStart = 1
            Case NetworkEditingMode.ModifyLegendaMode
                e.pCanStart = 0
            Case NetworkEditingMode.MoveLegendeMode, NetworkEditingMode.DeleteLegendeMode
                e.pCanStart = 1
            Case Else
                e.pCanStart = 1
        End Select

    End Sub

    Private Sub IGAView_IGAEndZoom(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGAView.IGAEndZoom
    End Sub

    ''' <summary>
    ''' The master and archive paths both resolve to PathInstallazione, and the works path resolves
    ''' to PathLavori, each passed through AddSlash. Any other path kind leaves e.appPath unchanged.
    ''' </summary>
    Private Sub IGAView_IGAGetAppPathEvent(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAGetAppPathEvent) Handles IGAView.IGAGetAppPathEvent
        Select Case (e.wichPath)
            Case ObriMex.enumAPPPath.APPPATH_MasterFolder
                e.appPath = AddSlash(_frmMdiParent.ManagerForm.PathInstallazione)
            Case ObriMex.enumAPPPath.APPPATH_ArchFolder
                e.appPath = AddSlash(_frmMdiParent.ManagerForm.PathInstallazione)
            Case ObriMex.enumAPPPath.APPPATH_WorksFolder
                e.appPath = AddSlash(_frmMdiParent.ManagerForm.PathLavori)
        End Select
    End Sub

    Private Sub IGAView_IGAGetLayerGroupTypeIDEvent(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAGetLayerGroupTypeIDEvent) Handles IGAView.IGAGetLayerGroupTypeIDEvent

    End Sub

    ''' <summary>
    ''' Cycles through "-" or "" to mm, then cm, dm, m and back to "-". An unlisted unit leaves
    ''' nextUnit unchanged.
    ''' </summary>
    Private Sub IGAView_IGAGetNextUnit(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAGetNextUnitEvent) Handles IGAView.IGAGetNextUnit
        Select Case (e.currentUnit)
            Case "-", ""
                e.nextUnit = "mm"
            Case "mm"
                e.nextUnit = "cm"
            Case "cm"
                e.nextUnit = "dm"
            Case "dm"
                e.nextUnit = "m"
            Case "m"
                e.nextUnit = "-"
        End Select
    End Sub

    ''' <summary>
    ''' Larger units get more decimals, from %.0f for mm up to %.3f for m; for example, 12.34 in cm
    ''' displays as 12.3. Units not listed keep the control's format.
    ''' </summary>
    Private Sub IGAView_IGAGetUnitFormat(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAGetUnitFormatEvent) Handles IGAView.IGAGetUnitFormat
        Select Case (e.selectedUnit)
            Case "mm"
                e.unitFormat = "%.0f"
            Case "cm"
                e.unitFormat = "%.1f"
            Case "dm"
                e.unitFormat = "%.2f"
            Case "m"
                e.unitFormat = "%.3f"
        End Select
    End Sub

    ''' <summary>
    ''' Every plugin event is answered with pDataModified = 1.
    ''' </summary>
    Private Sub IGAView_IGAPluginEvent(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAPluginEventEvent) Handles IGAView.IGAPluginEvent
        e.pDataModified = 1
    End Sub
    ''' <summary>
    ''' Records the zoom after applying it, so the context menu and SetActiveZoom show the same
    ''' zoom.
    ''' </summary>
    Public Sub DoZoomIGA(ByVal ZoomType As ObriMex.enumIGAZoom)
        IGAView.IGAZoom(ZoomType)
        m_ActiveZoom = ZoomType
    End Sub
    Public Sub ReloadActiveView()

    End Sub

    ''' <summary>
    ''' Joins the integer values of the three floor views with ";" into one selector string. Returns
    ''' True only when the control returns 0.
    ''' </summary>
    Public Function EsportaDXFPiani(ByVal SelectedPath As String) As Boolean
        Return Me.IGAView.IGAExportDXFPlants(SelectedPath, CInt(ObriMex.enumIGAFloorView.IGA_FloorViewTuttiEsistenti).ToString() + ";" + CInt(ObriMex.enumIGAFloorView.IGA_FloorViewTuttiInvisibili).ToString() + ";" + CInt(ObriMex.enumIGAFloorView.IGA_FloorViewTuttiVisibili).ToString()) = 0
    End Function
    ''' <summary>
    ''' errCode starts at 1 so that an exception leaves the result False. On 0, the exported file is
    ''' opened through the shell "open" verb with its associated program.
    ''' </summary>
    Public Function EsportaDXF_Asson(ByVal FileName As String) As Boolean
        Dim errCode As Integer = 1
        Try
            errCode = Me.IGAView.IGAExportDXFAsson(FileName, CInt(ObriMex.enumIGAFloorView.IGA_FloorViewTuttiEsistenti).ToString() + ";" + CInt(ObriMex.enumIGAFloorView.IGA_FloorViewTuttiInvisibili).ToString() + ";" + CInt(ObriMex.enumIGAFloorView.IGA_FloorViewTuttiVisibili).ToString())
            If errCode = 0 Then
                Dim processInfo As New ProcessStartInfo() With {.Verb = "open", .WindowStyle = ProcessWindowStyle.Normal, .FileName = FileName, .UseShellExecute = True}
                Process.Start(processInfo)
            End If
        Catch ex As Exception

        End Try

        Return errCode = 0

    End Function

    Private Sub frmRisultati_Enter(sender As Object, e As EventArgs) Handles Me.Enter

        _frmMdiParent.HelpTopic = "5_USO_DEL_PROGRAMMA.htm#PAR57"
    End Sub


#End Region

#Region "Selezione in vista"


    ''' <summary>
    ''' Toggles from the orbit button's checked state rather than by asking the control, then sets
    ''' the control to match.
    ''' </summary>
    Public Sub Set3DOrbiter()
        If _frmMdiParent.btnOrbita3D_Ris.Checked Then
            _frmMdiParent.btnOrbita3D_Ris.Checked = False
            Me.IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_OFF, ObriMex.enumIGAView.IGA_3DViewOrbit)
        Else
            _frmMdiParent.btnOrbita3D_Ris.Checked = True
            Me.IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewOrbit)
        End If
    End Sub

    Public Sub SetPlantView()
        Me.IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewAlto)
        _frmMdiParent.btnPianta_Ris.Checked = True
    End Sub

    ''' <summary>
    ''' Handles only NTTs owned by _termostrisceManager and only when the active grid accepts them.
    ''' An accepted NTT is toggled in _SelectedNTTs: it is appended when absent and removed when
    ''' present, and a removed one is also dropped from the view manager's selection. pCanSelect is
    ''' always set back to 0, so the control never selects on its own; IGAViewEndSelectNTT applies
    ''' the collected list later.
    ''' </summary>
    Private Sub IGAView_IGAViewCanSelectNTT(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAViewCanSelectNTTEvent) Handles IGAView.IGAViewCanSelectNTT
        If e.pluginID = _termostrisceManager.IGAGetOwnerModuleID Then
            Select Case (Me._EditingMode)
                Case Else
                    e.pCanSelect = CanSelectNTT(e.nTTType, e.nTTDBCId, e.floorID)
                    If e.pCanSelect > 0 Then
                        Dim existingPos As Int32 = -1
                        Dim ind As Int32
                        For ind = LBound(Me._SelectedNTTs) To UBound(Me._SelectedNTTs)
                            If Not (IsNothing(Me._SelectedNTTs(UBound(Me._SelectedNTTs)))) Then
                                If Me._SelectedNTTs(ind).NTTDbcID = e.nTTDBCId And Me._SelectedNTTs(ind).NTTFloorID = e.floorID And Me._SelectedNTTs(ind).NTTType = e.nTTType Then
                                    existingPos = ind
                                    Exit For
                                End If
                            End If
                        Next
                        ' To append: an empty last slot is filled; otherwise the array grows by
                        ' one. For example, [""] becomes [A], and a second pick grows it to [A,
                        ' B].
                        If existingPos < 0 Then
                            If IsNothing(Me._SelectedNTTs(UBound(Me._SelectedNTTs))) Then
                                Me._SelectedNTTs(UBound(Me._SelectedNTTs)) = New SelectedNTT
                            End If
                            If Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID.Length > 0 Then
                                ReDim Preserve Me._SelectedNTTs(UBound(Me._SelectedNTTs) + 1)
                                Me._SelectedNTTs(UBound(Me._SelectedNTTs)) = New SelectedNTT
                            End If
                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID = e.nTTDBCId
                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTFloorID = e.floorID
                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTType = e.nTTType
                        Else
                            ' To remove, later entries are shifted down one place and the array
                            ' shrinks. Removing B from [A, B, C] gives [A, C, C] and then [A, C].
                            ' When the removed NTT was the only entry, its slot is blanked
                            ' instead, so the array is never emptied.
                            For ind = existingPos To UBound(Me._SelectedNTTs) - 1
                                Me._SelectedNTTs(ind).NTTDbcID = Me._SelectedNTTs(ind + 1).NTTDbcID
                                Me._SelectedNTTs(ind).NTTFloorID = Me._SelectedNTTs(ind + 1).NTTFloorID
                                Me._SelectedNTTs(ind).NTTType = Me._SelectedNTTs(ind + 1).NTTType
                            Next
                            If UBound(Me._SelectedNTTs) - 1 >= 0 Then
                                ReDim Preserve Me._SelectedNTTs(UBound(Me._SelectedNTTs) - 1)
                            Else
                                Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID = ""
                                Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTFloorID = 0
                                Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTType = 0
                            End If
                            If Not (IsNothing(_termostrisceViewManager)) Then
                                _termostrisceViewManager.RemoveSelectedNTTEx(e.floorID, e.nTTDBCId)
                            End If
                        End If
                    End If
                    e.pCanSelect = 0
                    Exit Sub
            End Select
        End If
        e.pCanSelect = 0
    End Sub

    ''' <summary>
    ''' Acts only in NetworkEditingMode.None and only on the listed NTT types. With Ctrl held, the
    ''' NTT is toggled in _SelectedNTTs and the whole list is pushed to the grids. Without Ctrl,
    ''' CanSelectNTTEx brings the grid for that type forward and scrolls to the NTT, and
    ''' SelectNTTInGrid selects its row.
    ''' </summary>
    Private Sub IGAView_IGAViewClickOverNTT(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAViewClickOverNTTEvent) Handles IGAView.IGAViewClickOverNTT
        If e.pluginID = _termostrisceManager.IGAGetOwnerModuleID Then
            Select Case (Me._EditingMode)
                Case NetworkEditingMode.None
                    Select Case e.nTTType
                        Case enumTermoNTTType.TERMO_Zone_Terminali, enumTermoNTTType.TERMO_Tratto_Elettrico, enumTermoNTTType.TERMO_Usp_Terminali, enumTermoNTTType.TERMO_Tratto_Mandata, enumTermoNTTType.TERMO_Tratto_Ritorno, enumTermoNTTType.TERMO_Tratto_Ramo_Andata, enumTermoNTTType.TERMO_Tratto_Ramo_Ritorno
                            Dim CanSelect As Boolean = False
                            If Control.ModifierKeys = Keys.Control Then
                                CanSelect = CanSelectNTT(e.nTTType, e.nTTDBCId, e.floorID) = 1
                            Else
                                CanSelect = CanSelectNTTEx(e.nTTType, e.nTTDBCId, e.floorID, True) = 1
                            End If
                            If CanSelect Then
                                If Control.ModifierKeys = Keys.Control Then
                                    Dim existingPos As Int32 = -1
                                    Dim ind As Int32
                                    If IsNothing(Me._SelectedNTTs) Then
                                        ReDim Me._SelectedNTTs(0)
                                    End If
                                    For ind = LBound(Me._SelectedNTTs) To UBound(Me._SelectedNTTs)
                                        If Not (IsNothing(Me._SelectedNTTs(UBound(Me._SelectedNTTs)))) Then
                                            If Me._SelectedNTTs(ind).NTTDbcID = e.nTTDBCId And Me._SelectedNTTs(ind).NTTFloorID = e.floorID And Me._SelectedNTTs(ind).NTTType = e.nTTType Then
                                                existingPos = ind
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    If existingPos < 0 Then
                                        If IsNothing(Me._SelectedNTTs(UBound(Me._SelectedNTTs))) Then
                                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)) = New SelectedNTT
                                        End If
                                        ' Same append rule as in IGAViewCanSelectNTT: the last
                                        ' slot is reused when it is blank, and the array grows
                                        ' otherwise.
                                        If Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID.Length > 0 Then
                                            ReDim Preserve Me._SelectedNTTs(UBound(Me._SelectedNTTs) + 1)
                                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)) = New SelectedNTT
                                        End If
                                        Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID = e.nTTDBCId
                                        Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTFloorID = e.floorID
                                        Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTType = e.nTTType
                                        SetSelectedNTTs(Me._SelectedNTTs)
                                        Exit Sub
                                    Else
                                        For ind = existingPos To UBound(Me._SelectedNTTs) - 1
                                            Me._SelectedNTTs(ind).NTTDbcID = Me._SelectedNTTs(ind + 1).NTTDbcID
                                            Me._SelectedNTTs(ind).NTTFloorID = Me._SelectedNTTs(ind + 1).NTTFloorID
                                            Me._SelectedNTTs(ind).NTTType = Me._SelectedNTTs(ind + 1).NTTType
                                        Next
                                        ' Removing the only entry blanks the list, so the active
                                        ' grid's selection is cleared rather than passing
                                        ' SetSelectedNTTs a blank entry, which it would skip.
                                        Dim SomeThingSelected As Boolean = True
                                        If UBound(Me._SelectedNTTs) - 1 >= 0 Then
                                            ReDim Preserve Me._SelectedNTTs(UBound(Me._SelectedNTTs) - 1)
                                        Else
                                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID = ""
                                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTFloorID = 0
                                            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTType = 0
                                            SomeThingSelected = False
                                        End If
                                        If SomeThingSelected Then
                                            SetSelectedNTTs(Me._SelectedNTTs)
                                        Else
                                            Me.RemoveSelection(GetSelectedTabLinkCode())
                                        End If
                                        Exit Sub
                                    End If
                                Else
                                    ' pCancel takes the grid's result. When it is 1 and a list
                                    ' exists, the list is replaced by this single NTT, so a later
                                    ' Ctrl+click extends from it.
                                    e.pCancel = SelectNTTInGrid(e.nTTDBCId, e.floorID, e.nTTType)
                                    If e.pCancel = 1 AndAlso Not (IsNothing(_SelectedNTTs)) Then
                                        ReDim _SelectedNTTs(0)
                                        _SelectedNTTs(0) = New SelectedNTT
                                        _SelectedNTTs(0).NTTDbcID = e.nTTDBCId
                                        _SelectedNTTs(0).NTTFloorID = e.floorID
                                        _SelectedNTTs(0).NTTType = e.nTTType
                                    End If
                                End If
                            End If
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Legend modes are ignored. Pressing cancel selects the current grid row again. Otherwise
    ''' every non-blank entry of _SelectedNTTs is added to the view manager's selection, and the
    ''' grids are synced, or the active grid is cleared when nothing is selected.
    ''' </summary>
    Private Sub IGAView_IGAViewEndSelectNTT(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAViewEndSelectNTTEvent) Handles IGAView.IGAViewEndSelectNTT
        Select Case (Me._EditingMode)
            Case NetworkEditingMode.LegendaBocchetteMode, NetworkEditingMode.LegendaCanaliMode, NetworkEditingMode.LegendaVentilatoreMode, NetworkEditingMode.ModifyLegendaMode, NetworkEditingMode.MoveLegendeMode, NetworkEditingMode.DeleteLegendeMode
                Exit Sub
            Case Else
                If e.cancelPressed = 1 Then
                    SelezionaCorrente()
                Else
                    Dim ind As Int32
                    For ind = LBound(Me._SelectedNTTs) To UBound(Me._SelectedNTTs)
                        If Not (IsNothing(Me._SelectedNTTs(ind))) AndAlso Me._SelectedNTTs(ind).NTTDbcID.Length > 0 Then
                            If Not (IsNothing(_termostrisceViewManager)) Then
                                _termostrisceViewManager.AddSelectedNTT(Me._SelectedNTTs(ind).NTTFloorID, Me._SelectedNTTs(ind).NTTDbcID)
                            End If
                        End If
                    Next ind
                    If SomethingSelected() Then
                        SetSelectedNTTs(Me._SelectedNTTs)
                    Else
                        RemoveSelection(-1)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl extends the selection, so only a missing list is created as a single blank entry.
    ''' Without Ctrl, both the list and the view selection are reset, and the active grid's
    ''' selection is cleared.
    ''' </summary>
    Private Sub IGAView_IGAViewStartSelectNTT(ByVal sender As Object, ByVal e As EventArgs) Handles IGAView.IGAViewStartSelectNTT
        If Control.ModifierKeys = Keys.Control Then
            If IsNothing(Me._SelectedNTTs) Then
                ReDim Me._SelectedNTTs(0)
                Me._SelectedNTTs(0) = New SelectedNTT
                Me._SelectedNTTs(0).NTTDbcID = ""
                Me._SelectedNTTs(0).NTTFloorID = 0
                Me._SelectedNTTs(0).NTTType = 0
            End If
        Else
            ResetSelectionInView()
            RemoveSelection(-1)
        End If
    End Sub

    Private Sub IGAView_IGAWorkStatusChanged(ByVal sender As Object, ByVal e As AxObriMex._DEcIGAEvents_IGAWorkStatusChangedEvent) Handles IGAView.IGAWorkStatusChanged
        IgaViewWorkStatusChanged(e.newWorkStatus)
    End Sub

    ''' <summary>
    ''' All menu items are unticked first, then the item for the active NE, NO, SE or SO view is
    ''' ticked; any other view, such as the top view, leaves none ticked.
    ''' </summary>
    Private Sub mnContextViste_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mnContextViste.Opening
        Dim i As Integer
        Dim vistaAttiva As ObriMex.enumIGAView
        For i = 0 To mnContextViste.Items.Count - 1
            CType(mnContextViste.Items(i), ToolStripMenuItem).Checked = False
        Next

        _frmMdiParent.btnChooseView.Checked = True
        vistaAttiva = IGAView.IGAGetActive3DView()
        Select Case vistaAttiva
            Case ObriMex.enumIGAView.IGA_3DViewNE
                mnVistaNE.Checked = True
            Case ObriMex.enumIGAView.IGA_3DViewNO
                mnVistaNO.Checked = True
            Case ObriMex.enumIGAView.IGA_3DViewSE
                mnVistaSE.Checked = True
            Case ObriMex.enumIGAView.IGA_3DViewSO
                mnVistaSO.Checked = True
        End Select
    End Sub

    Private Sub mnVistaSO_Click(sender As Object, e As EventArgs) Handles mnVistaSO.Click
        IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewSO)
    End Sub

    Private Sub mnVistaSE_Click(sender As Object, e As EventArgs) Handles mnVistaSE.Click
        IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewSE)
    End Sub

    Private Sub mnVistaNE_Click(sender As Object, e As EventArgs) Handles mnVistaNE.Click
        IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewNE)
    End Sub

    Private Sub mnVistaNO_Click(sender As Object, e As EventArgs) Handles mnVistaNO.Click
        IGAView.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewNO)
    End Sub

    ''' <summary>
    ''' Unchecks the toolbar button once the view menu closes.
    ''' </summary>
    Private Sub mnContextViste_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles mnContextViste.Closed
        _frmMdiParent.btnViste_Ris.Checked = False
    End Sub

    ''' <summary>
    ''' Skipped when idIGA is empty or nPiano is not positive. The view manager's selection is
    ''' replaced by this single NTT. ZoomNTT is not read, and exceptions are written to the console.
    ''' </summary>
    Public Sub SelectNTTInView(ByVal idIGA As String, ByVal nPiano As Integer, ByVal nTTType As Integer, ByVal ZoomNTT As Integer)
        If idIGA <> "" AndAlso nPiano > 0 Then
            Try
                _termostrisceViewManager.ResetSelectedNTTs(1)
                _termostrisceViewManager.SetSelectedNTT(nPiano, idIGA, 1)
            Catch ex As Exception
                Console.Write("ERROR ---- FrmRisultati.SelectNTTInView(): " + ex.Message() + vbCrLf + vbCrLf)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' True only when the view manager exists and AddObjForLegende returns 0. Any exception gives
    ''' False.
    ''' </summary>
    Public Function AddThisObjToLegendeList(ByVal ObjDBCID As String, ByVal PianoNum As Integer) As Boolean
        Dim retVal As Boolean = False
        Try
            If Not IsNothing(_termostrisceViewManager) AndAlso _termostrisceViewManager.AddObjForLegende(ObjDBCID, PianoNum) = 0 Then
                retVal = True
            End If
        Catch ex As Exception
            retVal = False
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Routes each non-blank entry to the grid for its type: the four Tratto types to
    ''' mfrmTrattiTab, Tratto_Elettrico to mfrmStrisceTab, Zone_Terminali to mfrmZoneTab and
    ''' Usp_Terminali to mfrmUSPTab. Before the first entry of a grid is applied, its existing
    ''' selection is cleared with PreserveNTTs set to 1. All Preserve flags are reset to 0 before
    ''' and after the loop. Nothing happens when SelectedNTTs is Nothing.
    ''' </summary>
    Public Sub SetSelectedNTTs(ByVal SelectedNTTs() As SelectedNTT)
        If Not (IsNothing(SelectedNTTs)) Then
            Me.mfrmTrattiTab.PreserveSelection = 0
            Me.mfrmStrisceTab.PreserveSelection = 0
            Me.mfrmUSPTab.PreserveSelection = 0
            Me.mfrmZoneTab.PreserveSelection = 0

            Dim ind As Int32
            For ind = LBound(SelectedNTTs) To UBound(SelectedNTTs)
                If Not (IsNothing(SelectedNTTs(ind))) AndAlso Not (SelectedNTTs(ind).NTTDbcID.Length <= 0) Then
                    Select Case SelectedNTTs(ind).NTTType
                        Case enumTermoNTTType.TERMO_Tratto_Mandata, enumTermoNTTType.TERMO_Tratto_Ritorno, enumTermoNTTType.TERMO_Tratto_Ramo_Andata, enumTermoNTTType.TERMO_Tratto_Ramo_Ritorno
                            If Me.mfrmTrattiTab.PreserveSelection = 0 Then
                                Me.mfrmTrattiTab.PreserveNTTs = 1
                                Me.mfrmTrattiTab.RemoveSelection()
                            End If
                            Me.mfrmTrattiTab.SetSelectedNTT(SelectedNTTs(ind))
                        Case enumTermoNTTType.TERMO_Tratto_Elettrico
                            If Me.mfrmStrisceTab.PreserveSelection = 0 Then
                                Me.mfrmStrisceTab.PreserveNTTs = 1
                                Me.mfrmStrisceTab.RemoveSelection()
                            End If
                            Me.mfrmStrisceTab.SetSelectedNTT(SelectedNTTs(ind))
                        Case enumTermoNTTType.TERMO_Zone_Terminali
                            If Me.mfrmZoneTab.PreserveSelection = 0 Then
                                Me.mfrmZoneTab.PreserveNTTs = 1
                                Me.mfrmZoneTab.RemoveSelection()
                            End If
                            Me.mfrmZoneTab.SetSelectedNTT(SelectedNTTs(ind))
                        Case enumTermoNTTType.TERMO_Usp_Terminali
                            If Me.mfrmUSPTab.PreserveSelection = 0 Then
                                Me.mfrmUSPTab.PreserveNTTs = 1
                                Me.mfrmUSPTab.RemoveSelection()
                            End If
                            Me.mfrmUSPTab.SetSelectedNTT(SelectedNTTs(ind))
                    End Select
                End If
            Next ind

            Me.mfrmTrattiTab.PreserveSelection = 0
            Me.mfrmTrattiTab.PreserveNTTs = 0
            Me.mfrmStrisceTab.PreserveSelection = 0
            Me.mfrmStrisceTab.PreserveNTTs = 0
            Me.mfrmUSPTab.PreserveSelection = 0
            Me.mfrmUSPTab.PreserveNTTs = 0
            Me.mfrmZoneTab.PreserveSelection = 0
            Me.mfrmZoneTab.PreserveNTTs = 0
        End If
    End Sub

    ''' <summary>
    ''' ChildLinkCode is not read. The grid whose selection is cleared is chosen from the active
    ''' document's CmdBarLinkCode, and nothing happens when there is no active document.
    ''' </summary>
    Public Sub RemoveSelection(ByVal ChildLinkCode As Integer)
        If Not (EcDockRete.ActiveDocument Is Nothing) Then
            Dim vLinkCode As Integer = DirectCast(EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode
            Select Case vLinkCode
                Case idFrmRisultati_Tratti
                    Me.mfrmTrattiTab.RemoveSelection()
                Case idFrmRisultati_Strisce
                    Me.mfrmStrisceTab.RemoveSelection()
                Case idFrmRisultati_Zone
                    Me.mfrmZoneTab.RemoveSelection()
                Case idFrmRisultati_USP
                    Me.mfrmUSPTab.RemoveSelection()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Works only in NetworkEditingMode.None. The grid for the NTT type is shown when it is not
    ''' already the active content, and its SelectNTTInGrid result is returned. Any other mode or
    ''' type returns 0.
    ''' </summary>
    Public Function SelectNTTInGrid(ByVal ID As String, ByVal floorID As Integer, ByVal NTTType As Integer) As Integer
        Dim retVal As Integer = 0
        Select Case Me.EditingMode
            Case NetworkEditingMode.None
                Select Case NTTType
                    Case enumTermoNTTType.TERMO_Tratto_Mandata, enumTermoNTTType.TERMO_Tratto_Ritorno, enumTermoNTTType.TERMO_Tratto_Ramo_Andata, enumTermoNTTType.TERMO_Tratto_Ramo_Ritorno
                        If EcDockRete.ActiveContent Is Nothing OrElse (Not (EcDockRete.ActiveContent Is Nothing) AndAlso DirectCast(EcDockRete.ActiveContent, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_Tratti) Then
                            mfrmTrattiTab.Show(EcDockRete, ECDocking.DockState.Document)
                        End If

                        retVal = mfrmTrattiTab.SelectNTTInGrid(ID, floorID)
                    Case enumTermoNTTType.TERMO_Tratto_Elettrico
                        If EcDockRete.ActiveContent Is Nothing OrElse (Not (EcDockRete.ActiveContent Is Nothing) AndAlso DirectCast(EcDockRete.ActiveContent, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_Strisce) Then
                            mfrmStrisceTab.Show(EcDockRete, ECDocking.DockState.Document)
                        End If

                        retVal = mfrmStrisceTab.SelectNTTInGrid(ID, floorID)
                    Case enumTermoNTTType.TERMO_Zone_Terminali
                        If EcDockRete.ActiveContent Is Nothing OrElse (Not (EcDockRete.ActiveContent Is Nothing) AndAlso DirectCast(EcDockRete.ActiveContent, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_Zone) Then
                            mfrmZoneTab.Show(EcDockRete, ECDocking.DockState.Document)
                        End If

                        retVal = mfrmZoneTab.SelectNTTInGrid(ID, floorID)
                    Case enumTermoNTTType.TERMO_Usp_Terminali
                        If EcDockRete.ActiveContent Is Nothing OrElse (Not (EcDockRete.ActiveContent Is Nothing) AndAlso DirectCast(EcDockRete.ActiveContent, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_USP) Then
                            mfrmUSPTab.Show(EcDockRete, ECDocking.DockState.Document)
                        End If

                        retVal = mfrmUSPTab.SelectNTTInGrid(ID, floorID)
                End Select
        End Select

        Return retVal

    End Function

    ''' <summary>
    ''' Asks whichever grid is the active document, whatever the NTT type. Returns 0 when there is
    ''' no active document or its link code is not one of the four grids.
    ''' </summary>
    Public Function CanSelectNTT(ByVal nTTType As Integer, ByVal nTTDbcID As String, ByVal floorID As Integer) As Integer
        Dim retVal As Integer = 0
        If Not (Me.EcDockRete.ActiveDocument Is Nothing) Then
            Select Case DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode
                Case idFrmRisultati_Tratti
                    retVal = Me.mfrmTrattiTab.CanSelectNTT(nTTType, nTTDbcID, floorID)

                Case idFrmRisultati_Strisce
                    retVal = Me.mfrmStrisceTab.CanSelectNTT(nTTType, nTTDbcID, floorID)

                Case idFrmRisultati_Zone
                    retVal = Me.mfrmZoneTab.CanSelectNTT(nTTType, nTTDbcID, floorID)

                Case idFrmRisultati_USP
                    retVal = Me.mfrmUSPTab.CanSelectNTT(nTTType, nTTDbcID, floorID)

            End Select
        End If
        Return retVal
    End Function
    ''' <summary>
    ''' With ActivateTab set, the grid for the type is shown when it is not active, and it is
    ''' scrolled so the NTT's row is first when FindNTTInGrid returns an index of 0 or more. The
    ''' answer then comes from CanSelectNTT, which reads the active document after those Show calls.
    ''' Without an active document, it returns 0 and nothing is shown.
    ''' </summary>
    Public Function CanSelectNTTEx(ByVal nTTType As Integer, ByVal nTTDbcID As String, ByVal floorID As Integer, ByVal ActivateTab As Boolean) As Integer
        Dim retVal As Integer = 0
        If Not (Me.EcDockRete.ActiveDocument Is Nothing) Then
            If ActivateTab Then
                Dim rowidx As Integer
                Select Case (nTTType)
                    Case enumTermoNTTType.TERMO_Tratto_Mandata, enumTermoNTTType.TERMO_Tratto_Ritorno, enumTermoNTTType.TERMO_Tratto_Ramo_Andata, enumTermoNTTType.TERMO_Tratto_Ramo_Ritorno
                        If DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_Tratti Then
                            mfrmTrattiTab.Show()
                        End If
                        rowidx = mfrmTrattiTab.FindNTTInGrid(nTTDbcID, floorID)
                        If rowidx >= 0 Then mfrmTrattiTab.gridTratti.FirstDisplayedScrollingRowIndex = rowidx
                    Case enumTermoNTTType.TERMO_Tratto_Elettrico
                        If DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_Strisce Then
                            mfrmStrisceTab.Show()
                        End If
                        rowidx = mfrmStrisceTab.FindNTTInGrid(nTTDbcID, floorID)
                        If rowidx >= 0 Then mfrmStrisceTab.gridStrisce.FirstDisplayedScrollingRowIndex = rowidx
                    Case enumTermoNTTType.TERMO_Zone_Terminali
                        If DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_Zone Then
                            mfrmZoneTab.Show()
                        End If
                        rowidx = mfrmZoneTab.FindNTTInGrid(nTTDbcID, floorID)
                        If rowidx >= 0 Then mfrmZoneTab.gridZone.FirstDisplayedScrollingRowIndex = rowidx

                    Case enumTermoNTTType.TERMO_Usp_Terminali
                        If DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode <> idFrmRisultati_USP Then
                            mfrmUSPTab.Show()
                        End If
                        rowidx = mfrmUSPTab.FindNTTInGrid(nTTDbcID, floorID)
                        If rowidx >= 0 Then mfrmUSPTab.gridUSP.FirstDisplayedScrollingRowIndex = rowidx

                End Select

            End If
            retVal = CanSelectNTT(nTTType, nTTDbcID, floorID)
        End If
        Return retVal

    End Function

    ''' <summary>
    ''' Returns 0 when there is no active document or the cast fails, so callers can treat 0 as "no
    ''' grid".
    ''' </summary>
    Public Function GetSelectedTabLinkCode() As Integer
        Dim retVal As Integer = 0
        Try
            If Not Me.EcDockRete.ActiveDocument Is Nothing Then
                retVal = DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode
            End If
        Catch ex As Exception
            retVal = 0
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Marks the current cell of the active grid as selected and raises that grid's
    ''' SelectionChanged. Every failure, such as no active document or no current row, is swallowed,
    ''' so the call then does nothing.
    ''' </summary>
    Public Sub SelezionaCorrente()
        Try
            Select Case CInt(DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode)
                Case idFrmRisultati_Tratti
                    mfrmTrattiTab.gridTratti.Rows(mfrmTrattiTab.gridTratti.CurrentRow.Index).Cells(mfrmTrattiTab.gridTratti.CurrentCell.ColumnIndex).Selected = True
                    mfrmTrattiTab.SelectionChanged()

                Case idFrmRisultati_Strisce
                    mfrmStrisceTab.gridStrisce.Rows(mfrmStrisceTab.gridStrisce.CurrentRow.Index).Cells(mfrmStrisceTab.gridStrisce.CurrentCell.ColumnIndex).Selected = True
                    mfrmStrisceTab.SelectionChanged()

                Case idFrmRisultati_Zone
                    mfrmZoneTab.gridZone.Rows(mfrmZoneTab.gridZone.CurrentRow.Index).Cells(mfrmZoneTab.gridZone.CurrentCell.ColumnIndex).Selected = True
                    mfrmZoneTab.SelectionChanged()

                Case idFrmRisultati_USP
                    mfrmUSPTab.gridUSP.Rows(mfrmUSPTab.gridUSP.CurrentRow.Index).Cells(mfrmUSPTab.gridUSP.CurrentCell.ColumnIndex).Selected = True
                    mfrmUSPTab.SelectionChanged()

            End Select
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Checks only the upper-bound entry, which holds the latest append. True requires a non-empty
    ''' NTTDbcID and a non-zero floor and type, so the blank single-entry form counts as nothing
    ''' selected.
    ''' </summary>
    Public Function SomethingSelected() As Boolean
        Dim retVal As Boolean = False
        If Not (IsNothing(Me._SelectedNTTs)) AndAlso
                    Not (IsNothing(Me._SelectedNTTs(UBound(Me._SelectedNTTs)))) AndAlso
                    Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID <> "" AndAlso
                    Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTFloorID <> 0 AndAlso
                    Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTType <> 0 Then
            retVal = True
        End If
        Return retVal
    End Function
#End Region

#Region "Gestione barra dei comandi IGA"
    ''' <summary>
    ''' The main frame is taken from DockPanel.Parent, and the method returns at once while the form
    ''' is not docked. IGA_NO_WORK disables the view and zoom buttons. IGA_NORMAL_VIEW enables them,
    ''' checks plan view only for the top view, and enables zoom undo only when there is history.
    ''' Other statuses leave the buttons as they are, and exceptions are logged.
    ''' </summary>
    Public Sub IgaViewWorkStatusChanged(ByVal newWorkStatus As Integer)
        Try
            If IsNothing(Me.DockPanel) Then Exit Sub
            Dim MainFrame As FrmMdi2014 = Me.DockPanel.Parent

            Select Case newWorkStatus
                Case ObriMex.enumIGAWorkStatus.IGA_NO_WORK
                    MainFrame.btn3DOrbit.Enabled = False
                    MainFrame.btnPlantView.Enabled = False
                    MainFrame.btnChooseView.Enabled = False
                    MainFrame.btnZoomIn.Enabled = False
                    MainFrame.btnZoomOUT.Enabled = False
                    MainFrame.btnZoomALL.Enabled = False
                    MainFrame.btnZoomWINDOW.Enabled = False
                    MainFrame.btnZoomUNDO.Enabled = False

                Case ObriMex.enumIGAWorkStatus.IGA_NORMAL_VIEW
                    MainFrame.btn3DOrbit.Enabled = True
                    MainFrame.btnPlantView.Enabled = True
                    MainFrame.btnPlantView.Checked = Me.IGAView.IGAGetActive3DView() = ObriMex.enumIGAView.IGA_3DViewAlto
                    MainFrame.btnChooseView.Enabled = True
                    MainFrame.btnZoomIn.Enabled = True
                    MainFrame.btnZoomOUT.Enabled = True
                    MainFrame.btnZoomALL.Enabled = True
                    MainFrame.btnZoomWINDOW.Enabled = True
                    MainFrame.btnZoomUNDO.Enabled = Me.IGAView.IGAGetNumZoomUndo() > 0
            End Select
        Catch ex As Exception
            CALDATO.Termostrisce.Common.LogProvider.LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod()), ex)
        End Try

    End Sub
    Public Sub CFGLegende(ByVal gruppo As Integer)
        ' Cancels any selection in the control before reading the floor count.
        Me.IGAView.IGACancelSelection(1)
        Dim numFl As Integer = Me.IGAView.IGAGetNumFloors

    End Sub
    Public Sub LegendaBoccMode(ByVal bInsertLeg As Boolean)

    End Sub

    Public Sub LegendaCanMode(ByVal bInsertLeg As Boolean)

    End Sub
    Public Sub LegendaVentMode(ByVal bInsertLeg As Boolean)

    End Sub

    ''' <summary>
    ''' Runs only when the control has at least one floor, and dispatches on _EditingMode to the
    ''' legend mode for that kind. Other modes do nothing.
    ''' </summary>
    Public Sub LegendaInsertAction(ByVal bDoInsert As Boolean)
        If (Me.IGAView.IGAGetNumFloors() > 0) Then
            Select Case (Me._EditingMode)
                Case NetworkEditingMode.LegendaBocchetteMode
                    LegendaBoccMode(bDoInsert)
                Case NetworkEditingMode.LegendaVentilatoreMode
                    LegendaVentMode(bDoInsert)
                Case NetworkEditingMode.LegendaCanaliMode
                    LegendaCanMode(bDoInsert)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Also requires at least one floor. MoveLegendeMode and MovingLegendeMode both go to
    ''' MoveLegende, and other modes do nothing.
    ''' </summary>
    Public Sub LegendaModifyAction(ByVal bDoInsert As Boolean)
        If (Me.IGAView.IGAGetNumFloors() > 0) Then
            Select Case (Me._EditingMode)
                Case NetworkEditingMode.ModifyLegendaMode
                    ModifyLegenda(bDoInsert)
                Case NetworkEditingMode.DeleteLegendeMode
                    DeleteLegende(bDoInsert)
                Case NetworkEditingMode.MoveLegendeMode, NetworkEditingMode.MovingLegendeMode
                    MoveLegende(bDoInsert)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' ElementData must be an Object array with at least four items: index 0 is the object id, 1
    ''' the DBC id text, 2 the link type and 3 the link type id. The DBC id is copied up to the
    ''' first NUL character, so "AB" followed by NULs becomes "AB". The function returns 1, and
    ''' LegendaData is not assigned.
    ''' </summary>
    Public Function GetOBJDataForLegenda(ByVal ElementData As Object, ByRef LegendaData As Object) As Integer
        Dim Res As Integer = 1

        Dim ObjID As Integer = Convert.ToInt32(DirectCast(ElementData, Object())(0))
        Dim LinkType As Integer = Convert.ToInt32(DirectCast(ElementData, Object())(2))
        Dim LinkTypeID As Object = DirectCast(ElementData, Object())(3)
        Dim strObjDbcID As String = DirectCast(ElementData, Object())(1).ToString
        Dim strXObjDbcID As String = ""
        Dim ind As Integer
        Do While ind < strObjDbcID.Length AndAlso strObjDbcID(ind) <> ChrW(0)
            strXObjDbcID = strXObjDbcID + strObjDbcID(ind)
            ind += 1
        Loop
        Select Case LinkType
            Case enumIGAObjLinkType.IGA_Obj_Link_StandAlone
            Case enumIGAObjLinkType.IGA_Obj_Link_Component
            Case enumIGAObjLinkType.IGA_Obj_Link_Zone_Component
            Case enumIGAObjLinkType.IGA_Obj_Link_USP_Component

        End Select

        Return Res
    End Function
    Public Sub ModifyLegenda(ByVal bProceed As Boolean)
    End Sub
    Public Sub MoveLegende(ByVal bProceed As Boolean)
    End Sub
    Public Sub DeleteLegende(ByVal bProceed As Boolean)
    End Sub
    Public Sub DeleteAllLegende(ByVal bProceed As Boolean)
    End Sub
    ''' <summary>
    ''' True when the drawing was printed (the control returns 0).
    ''' </summary>
    Public Function StampaDiretta() As Boolean
        Return Me.IGAView.IGAPrintDrawing() = 0
    End Function
    ''' <summary>
    ''' A floor distance chosen in the dialog (0) marks the project modified.
    ''' </summary>
    Public Sub CambiaDistPiani()
        If Me.IGAView.IGAChooseViewCoordZMultiplier() = 0 Then _frmMdiParent.Modified = True
    End Sub

#Region "Menu di zoom presente sul tasto destro del mouse"

    ''' <summary>
    ''' Unticks every item, then ticks the one matching m_ActiveZoom, so the menu reflects the last
    ''' zoom sent through DoZoomIGA.
    ''' </summary>
    Private Sub mnuZoom_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mnuZoom.Opening
        Dim i As Integer
        For i = 0 To mnuZoom.Items.Count - 1
            CType(mnuZoom.Items(i), ToolStripMenuItem).Checked = False
        Next


        Select Case m_ActiveZoom
            Case ObriMex.enumIGAZoom.IGA_ZoomIN
                mnuZoomIN.Checked = True
            Case ObriMex.enumIGAZoom.IGA_ZoomOUT
                mnuZoomOut.Checked = True
            Case ObriMex.enumIGAZoom.IGA_ZoomALL
                mnuZoomAll.Checked = True
            Case ObriMex.enumIGAZoom.IGA_ZoomWINDOW
                mnuZoomWin.Checked = True
            Case ObriMex.enumIGAZoom.IGA_ZoomUNDO
                mnuZoomUndo.Checked = True
        End Select

    End Sub

    Private Sub mnuZoomIN_Click(sender As Object, e As EventArgs) Handles mnuZoomIN.Click
        DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomIN)
    End Sub

    Private Sub mnuZoomOut_Click(sender As Object, e As EventArgs) Handles mnuZoomOut.Click
        DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomOUT)
    End Sub

    Private Sub mnuZoomAll_Click(sender As Object, e As EventArgs) Handles mnuZoomAll.Click
        DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomALL)
    End Sub

    Private Sub mnuZoomWin_Click(sender As Object, e As EventArgs) Handles mnuZoomWin.Click
        DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomWINDOW)
    End Sub

    Private Sub mnuZoomUndo_Click(sender As Object, e As EventArgs) Handles mnuZoomUndo.Click
        DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomUNDO)
    End Sub
    ''' <summary>
    ''' Applies the recorded zoom again, for example after the view has been reloaded.
    ''' </summary>
    Public Sub SetActiveZoom()
        DoZoomIGA(m_ActiveZoom)
    End Sub
#End Region

#End Region

#Region "Statistiche impianto"
    ''' <summary>
    ''' Forwarded only while a view manager exists, so the call is a no-op before LoadIGAView or
    ''' after CloseIGAView.
    ''' </summary>
    Public Sub StartSelectNTTInView()
        If Not (IsNothing(_termostrisceViewManager)) Then
            _termostrisceViewManager.StartSelectNTTInView()
        End If
    End Sub
    Public Sub EndSelectNTTInView()
        If Not (IsNothing(_termostrisceViewManager)) Then
            _termostrisceViewManager.EndSelectNTTInView()
        End If
    End Sub
    ''' <summary>
    ''' Puts the list back into the blank single-entry form without touching the view's selection.
    ''' </summary>
    Public Sub ResetSelection()
        ReDim Me._SelectedNTTs(0)
        Me._SelectedNTTs(0) = New SelectedNTT
        Me._SelectedNTTs(0).NTTDbcID = ""
        Me._SelectedNTTs(0).NTTFloorID = 0
        Me._SelectedNTTs(0).NTTType = 0
    End Sub
    ''' <summary>
    ''' Resets the list like ResetSelection and also clears the view manager's selection, then calls
    ''' SetSelectedNTT with fixed literal arguments and a flag of 0. Always returns 1.
    ''' </summary>
    Public Function ResetSelectionInView() As Integer
        ReDim Me._SelectedNTTs(0)
        Me._SelectedNTTs(0) = New SelectedNTT
        Me._SelectedNTTs(0).NTTDbcID = ""
        Me._SelectedNTTs(0).NTTFloorID = 0
        Me._SelectedNTTs(0).NTTType = 0
        If Not (IsNothing(_termostrisceViewManager)) Then
            _termostrisceViewManager.ResetSelectedNTTs(0)
            _termostrisceViewManager.SetSelectedNTT(10000, "XXXXXXXX", 0)
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Skips the NTT when any entry already has the same ID, whatever its floor or type. Otherwise
    ''' it is appended under the same rule as the view handlers. A Nothing list is first created
    ''' with one slot. Always returns 0.
    ''' </summary>
    Public Function AddNTTInView(ByVal ID As String, ByVal floorID As Integer, ByVal nTTType As Integer) As Integer
        Dim retVal As Integer = 0
        If (IsNothing(Me._SelectedNTTs)) Then ReDim Me._SelectedNTTs(0)
        If IsNothing(Me._SelectedNTTs(UBound(Me._SelectedNTTs))) Then Me._SelectedNTTs(UBound(Me._SelectedNTTs)) = New SelectedNTT
        Dim ExistingNTT As Integer = 0
        For Each ntt As SelectedNTT In Me._SelectedNTTs
            If ID = ntt.NTTDbcID Then
                ExistingNTT += 1
            End If
        Next

        If ExistingNTT = 0 Then
            If Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID.Length > 0 Then
                ReDim Preserve Me._SelectedNTTs(UBound(Me._SelectedNTTs) + 1)
                Me._SelectedNTTs(UBound(Me._SelectedNTTs)) = New SelectedNTT
            End If
            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTDbcID = ID
            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTFloorID = floorID
            Me._SelectedNTTs(UBound(Me._SelectedNTTs)).NTTType = nTTType
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Blanks an existing list; a list that is Nothing stays Nothing.
    ''' </summary>
    Public Sub ClearSelectedNTTInView()
        If Not (IsNothing(Me._SelectedNTTs)) Then
            ReDim Me._SelectedNTTs(0)
            Me._SelectedNTTs(0) = New SelectedNTT
            Me._SelectedNTTs(0).NTTDbcID = ""
            Me._SelectedNTTs(0).NTTFloorID = 0
            Me._SelectedNTTs(0).NTTType = 0
        End If
    End Sub

#End Region

#Region "Stampe dell'impianto"
    ''' <summary>
    ''' Opens frmDatiImpianto modally on the project's SQLite manager.
    ''' </summary>
    Public Sub MostraDatiImpianto()
        Dim frmDati As frmDatiImpianto = New frmDatiImpianto()
        frmDati.SqLiteWork = _frmMdiParent.SqLiteDbManager

        frmDati.ShowDialog()
    End Sub
#End Region

#Region "Ventilazione"

    ''' <summary>
    ''' Acts only when mfrmZoneTab is the active document.
    ''' </summary>
    Public Sub ShowAccessoriZona()
        If Not (Me.EcDockRete.ActiveDocument Is Nothing) Then
            Select Case (DirectCast(Me.EcDockRete.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode)

                Case idFrmRisultati_Zone
                    mfrmZoneTab.ShowAccessoriZona()

            End Select
        End If
    End Sub
#End Region

#Region "Dimensionamento impianto"
    ''' <summary>
    ''' Loads the pipe models for the language from the INI setting out of the archive database.
    ''' Only if that succeeds does it copy the current DPLineare into the Impianto, run
    ''' DimensionaReti and refresh mfrmTrattiTab. Any exception, including a missing Impianto,
    ''' returns False.
    ''' </summary>
    Public Function DimensionaImpianto() As Boolean

        Dim _gestore As New ArchivioTubazioniManager
        Dim linguaCapitolato As String = modUtils.IniGetLanguage()
        Dim bRes As Boolean = _gestore.LoadModelliTubazioni(linguaCapitolato, _frmMdiParent.SqLiteDbManagerArchivio)

        If bRes Then
            Try
                _Impianto.DpLineare = _frmMdiParent.ProjectDataGenerali.DPLineare
                bRes = _Impianto.DimensionaReti(_gestore)
                If bRes Then
                    Me.TrattiTab.AggiornaGriglia()
                End If
            Catch ex As Exception
                bRes = False
            End Try
        End If

        Return bRes
    End Function
#End Region

#Region "Calcolo impianto"
    ''' <summary>
    ''' Same sequence as DimensionaImpianto without loading models: copy DPLineare, run CalcolaReti,
    ''' and refresh mfrmTrattiTab on success. Exceptions return False.
    ''' </summary>
    Public Function RicalcolaImpianto() As Boolean
        Dim bRet As Boolean = False

        Try
            _Impianto.DpLineare = _frmMdiParent.ProjectDataGenerali.DPLineare
            bRet = _Impianto.CalcolaReti()
            If bRet Then
                Me.TrattiTab.AggiornaGriglia()
            End If
        Catch ex As Exception
            bRet = False
        End Try

        Return bRet
    End Function
#End Region

End Class
End Namespace
