Imports Valvano
Imports Termostrisce_net
Imports CALDATO.Termostrisce.UI.Modules

Namespace Forms
''' <summary>
''' Graphic input: the drawing of the building and of the plant network, edited in the CAD control
''' IGARete on the project's IGA work folder, with the heating-strip and drawings plug-ins doing the
''' insertions. It reports the work status and the actions in progress to the main window, and on
''' close hands the drawing back to the results view through ChiudiInputGrafico.
''' </summary>
Public Class frmInputGrafico
    Inherits ECTemplate.ECMDIChild

    Friend WithEvents PanelIGA As Panel
    Friend WithEvents IGARete As AxObriMex.AxEcIGA

    Private _ParentFrm As FrmMdi2014
    Private _termostrisceManager As IGATERMOManager
    Private _drawingsManager As IGADrawings_net.IGADrawingsManager
    Private _workOpened As Boolean

    ''' <summary>Set by the close commands before Close: the close then goes ahead without asking the control.</summary>
    Public Property FormCloseAllowed As Boolean
    ''' <summary>True when the last close was refused because the drawing work could not end.</summary>
    Public Property CloseCancelPressed As Boolean

    ''' <summary>
    ''' Builds the panel and the CAD control in code. The control is added to the panel between
    ''' BeginInit and EndInit, so its initialization completes only once it has a parent.
    ''' CloseButton is off, so the window is closed through the close commands.
    ''' </summary>
    Public Sub New()
        PanelIGA = New Panel With {.Name = "PanelIGA", .Dock = DockStyle.Fill}
        IGARete = New AxObriMex.AxEcIGA With {.Name = "IGARete", .Dock = DockStyle.Fill}
        CType(IGARete, System.ComponentModel.ISupportInitialize).BeginInit()
        PanelIGA.Controls.Add(IGARete)
        CType(IGARete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Controls.Add(PanelIGA)
        Me.Name = "frmInputGrafico"
        Me.CloseButton = False
    End Sub

    ''' <summary>
    ''' Must be set before CreateTempProject or Load run, since both dereference the parent window
    ''' without checking it for Nothing.
    ''' </summary>
    Public Property ParentFrm As FrmMdi2014
        Get
            Return _ParentFrm
        End Get
        Set(value As FrmMdi2014)
            _ParentFrm = value
        End Set
    End Property

    ''' <summary>0 white background, 1 black (myEnums.eIGABKColor).</summary>
    Public Property IgaBkColor As Integer
        Get
            ' Passed straight through to the control, with no cached copy, so it reads as whatever
            ' the control currently holds.
            Return IGARete.IGABkColorBlack
        End Get
        Set(value As Integer)
            IGARete.IGABkColorBlack = value
        End Set
    End Property

    ''' <summary>
    ''' Opens the project's drawing work (WorkDocFolder\IGA, made when missing) in the control for
    ''' editing and registers the two plug-ins on it, with the project database as the place of their
    ''' entities. False when the work cannot be opened.
    ''' </summary>
    Public Function CreateTempProject() As Boolean
        Try
            Dim workFolder As String = _ParentFrm.WorkDocFolder
            ' CreateDirectory does nothing when the folder already exists, so reopening a project
            ' keeps its IGA folder.
            IO.Directory.CreateDirectory(IO.Path.Combine(workFolder, "IGA"))

            ' The draw area is hidden while the control is configured. It is shown again after the
            ' open attempt, unless an exception skips that step.
            IGARete.IGAShowDrawArea(0)
            IGARete.IGASetIGAWorkingMode(ObriMex.enumIGAWorkingMode.IGA_WORKFullEdit)
            IGARete.IGASetIGAFolderName("IGA")
            IGARete.IGAAppINIFilePath = AddSlash(_ParentFrm.ManagerForm.PathInstallazione) + "IGAApp.ini"
            IGARete.IGAUnitsFormat = _ParentFrm.strFormat
            IGARete.IGAUnitsValue = _ParentFrm.strUnits
            IGARete.IGAParentAppName = "IGA"
            IGARete.IGAAppObjsDBName = "TER"
            IGARete.IGAWorkType = ObriMex.enumIGAWorkType.IGA_WorkTypeSPRINKLER
            IGARete.IGASetNumColors(ObriMex.enumIGANumColors.IGA_NumColors256)
            ' Units come from the parent's strUnits and strFormat, which IGARete_IGAUnitsChanged
            ' writes back when the user changes units.
            IGARete.IGASetMaxUndo(100)

            ' Both plug-ins get the same control handle and the same working database path, so
            ' their entities share one database.
            Dim dbPath As String = FolderAndFilePathProvider.BuildWorkingDatabaseName(workFolder)
            _drawingsManager = New IGADrawings_net.IGADrawingsManager
            _drawingsManager.IGAControl = IGARete.GetOcx()
            _drawingsManager.IGASetNTTDBPath(dbPath)
            _termostrisceManager = New IGATERMOManager
            _termostrisceManager.IGAControl = IGARete.GetOcx()
            _termostrisceManager.IGASetNTTDBPath(dbPath)

            ' _workOpened is set only when the control accepts the main folder; if it refuses, the
            ' flag keeps its previous value (False for a fresh form). The close handlers and
            ' ReportWorkStatus all depend on this flag.
            If IGARete.IGASetWorkMainFolder(workFolder) Then _workOpened = IGARete.IGAOpenWork()
            IGARete.IGAShowDrawArea(1)
        Catch ex As Exception
            ' Any failure during setup is logged and reported as False, without rethrowing.
            Common.LogProvider.LogException("frmInputGrafico.CreateTempProject", ex)
            _workOpened = False
        End Try
        Return _workOpened
    End Function

    ''' <summary>The status bar and the floor, layer and line combos of the main window work on this drawing.</summary>
    Private Sub frmInputGrafico_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Needs the parent's status bar and combo panels to already exist. The control drives them
        ' directly through their OCX handles.
        IGARete.IGASetStatusBarCtrl(_ParentFrm.sbIGA.GetOcx())
        IGARete.IGASetFloorsCmbCtrl(CType(_ParentFrm.pnlPianiLayersIGA.Piani.GetOcx(), ObriMex.EcFloorsCmb))
        IGARete.IGASetLayersCmbCtrl(CType(_ParentFrm.pnlPianiLayersIGA.Layers.GetOcx(), ObriMex.EcLayersCmb))
        IGARete.IGASetLTypesCmbCtrl(CType(_ParentFrm.pnlLineColorIGA.LineType.GetOcx(), ObriMex.EcLTypesCmb))
        IGARete.IGASetLDimsCmbCtrl(CType(_ParentFrm.pnlLineColorIGA.Dimensioni.GetOcx(), ObriMex.EcLDimsCmb))
        IGARete.IGASetColorsCmbCtrl(CType(_ParentFrm.pnlLineColorIGA.Colori.GetOcx(), ObriMex.EcColorsCmb))
        ReportWorkStatus()
    End Sub

    Private Sub frmInputGrafico_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Short-circuit order matters: IGACanEndWork is asked only when the close was not
        ' pre-authorized and a work is open. A close with no open work is never cancelled.
        CloseCancelPressed = Not FormCloseAllowed AndAlso _workOpened AndAlso Not IGARete.IGACanEndWork()
        e.Cancel = CloseCancelPressed
        ' Reset on every attempt, so a later close that is not preceded by a close command asks
        ' the control again.
        FormCloseAllowed = False
    End Sub

    ''' <summary>
    ''' Ends the work and releases the plug-ins. A changed drawing marks the project modified and has
    ''' the results view rebuilt from it (at once when the calculation is not open yet).
    ''' </summary>
    Private Sub frmInputGrafico_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Read while the work is still open, before IGAEndWork runs below.
        Dim modified As Boolean = _workOpened AndAlso IGARete.IGAIsWorkModified() <> 0
        If _workOpened Then
            IGARete.IGAReleasePlugins()
            IGARete.IGAEndWork()
            _workOpened = False
        End If
        ' With the managers cleared, PlantCommand and DrawingCommand skip execution and only set
        ' focus.
        _termostrisceManager = Nothing
        _drawingsManager = Nothing
        If modified Then
            _ParentFrm.Modified = True
            _ParentFrm.bReloadIGAView = True
            ' If the pipe-calculation command is disabled, the view is rebuilt now. Otherwise only
            ' bReloadIGAView stays set, for a later rebuild.
            If Not _ParentFrm.CmdBar.cmdCalcoliTubi.Enabled Then _ParentFrm.AggiornaIGAView()
        End If
        ' Runs on every close, whether or not the drawing changed.
        _ParentFrm.ChiudiInputGrafico()
    End Sub

#Region "Editing"
    Public Sub CutSelectedNTT()
        IGARete.IGACutSelectedNTT()
    End Sub

    Public Sub CopySelectedNTT()
        IGARete.IGACopySelectedNTT()
    End Sub

    Public Sub PasteSelectedNTT()
        IGARete.IGAPasteCopiedNTT()
    End Sub

    Public Sub DeleteSelectedNTT()
        IGARete.IGADeleteSelectedNTT()
    End Sub

    Public Sub UndoChanges()
        IGARete.IGAUndo()
    End Sub

    Public Sub DoZoomIGA(ByVal ZoomType As ObriMex.enumIGAZoom)
        IGARete.IGAZoom(ZoomType)
    End Sub

    Public Sub Set3DOrbiter()
        ' Toggles from the button's current Checked state, so the button and the control's orbit
        ' mode stay paired.
        Dim orbitOn As Boolean = Not _ParentFrm.btn3DOrbit.Checked
        _ParentFrm.btn3DOrbit.Checked = orbitOn
        IGARete.IGASet3DViewMode(If(orbitOn, ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAStatus.IGA_OFF), ObriMex.enumIGAView.IGA_3DViewOrbit)
    End Sub

    Public Sub SetPlantView()
        ' The plant view is the control's top 3D view. The button is checked here, and
        ' IGARete_IGAActive3DView keeps it in step afterwards.
        IGARete.IGASet3DViewMode(ObriMex.enumIGAStatus.IGA_ON, ObriMex.enumIGAView.IGA_3DViewAlto)
        _ParentFrm.btnPlantView.Checked = True
    End Sub
#End Region

#Region "Insertions"
    Public Sub InsertNewPerimEdificio()
        ' Each insertion wrapper only chooses a command id, plus group and type where needed. The
        ' work itself is done by the plug-in through PlantCommand or DrawingCommand.
        PlantCommand(IGA_CmdBar_PerimEdificioID)
    End Sub

    Public Sub InsertNewZonaEdificio()
        PlantCommand(IGA_CmdBar_ZonaEdificioID)
    End Sub

    Public Sub InsertNewUnitaSbarramento()
        PlantCommand(IGA_CmdBar_UnitaSbarramentoID)
    End Sub

    Public Sub InsertNewPIniRete()
        PlantCommand(IGA_CmdBar_PIniReteID)
    End Sub

    Public Sub InsertNewTrattoComune(ByVal Gruppo As Integer)
        PlantCommand(IGA_CmdBar_TrattoComuneID, Gruppo)
    End Sub

    Public Sub InsertNewTrattoCaldo(ByVal Gruppo As Integer)
        PlantCommand(IGA_CmdBar_TrattoCaldoID, Gruppo)
    End Sub

    Public Sub InsertNewTrattoFreddo(ByVal Gruppo As Integer)
        PlantCommand(IGA_CmdBar_TrattoFreddoID, Gruppo)
    End Sub

    Public Sub TrattiCaldiAuto(ByVal Gruppo As Integer)
        ' The automatic variants reuse the hot and cold stretch command ids, with type 0 and the
        ' automatic flag set.
        PlantCommand(IGA_CmdBar_TrattoCaldoID, Gruppo, 0, True)
    End Sub

    Public Sub TrattiFreddiAuto(ByVal Gruppo As Integer)
        PlantCommand(IGA_CmdBar_TrattoFreddoID, Gruppo, 0, True)
    End Sub

    Public Sub InsertNewTrattoCollegamento(ByVal Gruppo As Integer, ByVal TipoColleg As enumTERMOStrisciaTipo)
        ' The connection type enum is passed into PlantCommand's Integer tipo parameter.
        PlantCommand(IGA_CmdBar_TrattoCollegamentoID, Gruppo, TipoColleg)
    End Sub

    Public Sub CollegamentoAutomatico(ByVal Gruppo As Integer, ByVal TipoColleg As enumTERMOStrisciaTipo)
        PlantCommand(IGA_CmdBar_TrattoCollegamentoID, Gruppo, TipoColleg, True)
    End Sub

    Public Sub InsertNewNode()
        DrawingCommand(IGA_CmdBar_GraficaPuntoID)
    End Sub

    Public Sub InsertNewLine()
        DrawingCommand(IGA_CmdBar_GraficaLineaID)
    End Sub

    Public Sub InsertNewBlock()
        DrawingCommand(IGA_CmdBar_GraficaBloccoID)
    End Sub

    Public Sub InsertNewText()
        DrawingCommand(IGA_CmdBar_GraficaTestoID)
    End Sub

    Private Sub PlantCommand(cmdID As Integer, Optional gruppo As Integer = 0, Optional tipo As Integer = 0, Optional automatico As Boolean = False)
        ' When the plug-in is missing (setup failed or the form has closed), the command is
        ' skipped, but focus still returns to the drawing.
        If _termostrisceManager IsNot Nothing Then _termostrisceManager.IGAExecCommand(cmdID, gruppo, tipo, automatico)
        IGARete.IGASetDBCFocus()
    End Sub

    Private Sub DrawingCommand(cmdID As Integer)
        If _drawingsManager IsNot Nothing Then _drawingsManager.IGAExecCommand(cmdID)
        IGARete.IGASetDBCFocus()
    End Sub

    ''' <summary>
    ''' Strips placed in the drawing (those with a drawing id), counted per connection kind: D series,
    ''' B series and paired B.
    ''' </summary>
    Public Sub GetNumStrisceDisegnate(ByRef numStrisceDSerie As Integer, ByRef numStrisceBSerie As Integer, ByRef numStrisceBAbbin As Integer)
        ' All three start at 0, so a kind with no rows, or a failed query, reports 0.
        numStrisceDSerie = 0
        numStrisceBSerie = 0
        numStrisceBAbbin = 0
        ' IFNULL turns a NULL DBCID into an empty string, so both NULL and empty ids are excluded.
        ' Only strips placed in the drawing are counted, grouped into one row per connection kind.
        Dim dt As DataTable = _ParentFrm.SqLiteDbManager.GetDataTable("SELECT T.TipoAndataRitorno, COUNT(*) FROM LunghezzaStriscie L INNER JOIN DatiTermostrisce T ON L.IDCalc = T.IDCalc WHERE IFNULL(L.DBCID, '') <> '' GROUP BY T.TipoAndataRitorno")
        If dt Is Nothing Then Return
        For Each row As DataRow In dt.Rows
            ' Rows of any other kind are ignored. For example, rows (eDSerie, 3) and (eBAbbinati,
            ' 2) give 3, 0 and 2.
            Select Case CInt(row(0))
                Case SbConstants.eTipoPosAttTermostriscia.eDSerie
                    numStrisceDSerie = CInt(row(1))
                Case SbConstants.eTipoPosAttTermostriscia.eBSerire
                    numStrisceBSerie = CInt(row(1))
                Case SbConstants.eTipoPosAttTermostriscia.eBAbbinati
                    numStrisceBAbbin = CInt(row(1))
            End Select
        Next
    End Sub
#End Region

#Region "Control events"
    ''' <summary>Refreshes the main window's drawing commands, once its command bar exists.</summary>
    Private Sub ReportWorkStatus()
        ' Guarded because Load can run before the parent's drawing command bar exists. An opened
        ' work is reported as normal view, otherwise as no work.
        If _ParentFrm IsNot Nothing AndAlso _ParentFrm.CmdBarIGA IsNot Nothing Then
            _ParentFrm.IGAWorkStatusChanged(If(_workOpened, ObriMex.enumIGAWorkStatus.IGA_NORMAL_VIEW, ObriMex.enumIGAWorkStatus.IGA_NO_WORK))
        End If
    End Sub

    Private Sub IGARete_IGAWorkStatusChanged(sender As Object, e As AxObriMex._DEcIGAEvents_IGAWorkStatusChangedEvent) Handles IGARete.IGAWorkStatusChanged
        ' Passes the control's own status through unchanged, with the same guard as
        ' ReportWorkStatus.
        If _ParentFrm IsNot Nothing AndAlso _ParentFrm.CmdBarIGA IsNot Nothing Then _ParentFrm.IGAWorkStatusChanged(e.newWorkStatus)
    End Sub

    ''' <summary>
    ''' One handler covers four control events. IGAEndZoom is also handled by IGARete_IGAEndZoom, so
    ''' both handlers run on that event.
    ''' </summary>
    Private Sub IGARete_StateChanged() Handles IGARete.IGAUndoNumChanged, IGARete.IGASelectedNTTChanged, IGARete.IGACopiedNTTChanged, IGARete.IGAEndZoom
        ReportWorkStatus()
    End Sub

    ''' <summary>A zoom that ends also ends the zoom-window mode its button shows.</summary>
    Private Sub IGARete_IGAEndZoom(sender As Object, e As EventArgs) Handles IGARete.IGAEndZoom
        _ParentFrm.btnZoomWINDOW.Checked = False
    End Sub

    ''' <summary>Every action is reported to the main window; the 3D orbit also switches the orbiter state.</summary>
    Private Sub IGARete_IGAAction(sender As Object, e As AxObriMex._DEcIGAEvents_IGAActionEvent) Handles IGARete.IGAAction
        ' Reported before the orbit-specific handling, for every action type.
        _ParentFrm.IGAActionInProgress(e.actionType, e.actionStatus)
        If e.actionType = ObriMex.enumIGAAction.IGA_Action3DOrbit Then
            _ParentFrm.btn3DOrbit.Checked = (e.actionStatus = ObriMex.enumIGAStatus.IGA_ON)
            ' Keeps the orbit button and the parent's orbiter state in line with what the control
            ' reports, including an orbit started or stopped from inside the control.
            If e.actionStatus = ObriMex.enumIGAStatus.IGA_ON Then _ParentFrm.OrbiterOn() Else _ParentFrm.OrbiterOff()
        End If
    End Sub

    Private Sub IGARete_IGAActive3DView(sender As Object, e As AxObriMex._DEcIGAEvents_IGAActive3DViewEvent) Handles IGARete.IGAActive3DView
        _ParentFrm.btnPlantView.Checked = (e.active3DView = ObriMex.enumIGAView.IGA_3DViewAlto)
    End Sub

    Private Sub IGARete_IGAGetAppPathEvent(sender As Object, e As AxObriMex._DEcIGAEvents_IGAGetAppPathEvent) Handles IGARete.IGAGetAppPathEvent
        ' Master and archive folders both resolve to the installation path. Any other path kind
        ' leaves e.appPath as the control supplied it.
        Select Case e.wichPath
            Case ObriMex.enumAPPPath.APPPATH_MasterFolder, ObriMex.enumAPPPath.APPPATH_ArchFolder
                e.appPath = AddSlash(_ParentFrm.ManagerForm.PathInstallazione)
            Case ObriMex.enumAPPPath.APPPATH_WorksFolder
                e.appPath = AddSlash(_ParentFrm.ManagerForm.PathLavori)
        End Select
    End Sub

    Private Sub IGARete_IGAUnitsChanged(sender As Object, e As AxObriMex._DEcIGAEvents_IGAUnitsChangedEvent) Handles IGARete.IGAUnitsChanged
        ' Both values are stored on the parent, and CreateTempProject reads them back when the
        ' next drawing is opened.
        _ParentFrm.strUnits = e.selectedUnit
        _ParentFrm.strFormat = IGARete.IGAUnitsFormat
    End Sub

    Private Sub IGARete_IGASaveUserConfig(sender As Object, e As AxObriMex._DEcIGAEvents_IGASaveUserConfigEvent) Handles IGARete.IGASaveUserConfigEvent
        _ParentFrm.SaveUserConfig(e.configGroup, e.configKey, e.configVal)
        ' Success is reported without checking the outcome of SaveUserConfig.
        e.pSaveResult = ObriMex.enumIGARetVal.IGA_SUCCESS
    End Sub

    Private Sub IGARete_IGAReadUserConfig(sender As Object, e As AxObriMex._DEcIGAEvents_IGAReadUserConfigEvent) Handles IGARete.IGAReadUserConfigEvent
        ' Whatever ReadUserConfig returns is handed back to the control as the stored value.
        e.configVal = _ParentFrm.ReadUserConfig(e.configGroup, e.configKey)
    End Sub
#End Region

End Class
End Namespace
