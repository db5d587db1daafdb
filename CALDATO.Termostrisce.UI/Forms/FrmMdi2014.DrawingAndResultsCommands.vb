' Routes the main window's ribbon, menu and keyboard commands to its two child views: the drawing
' form mfrmInputGrafico, where the network is edited, and the results form mfrmRisultati, where
' the system is sized, printed and exported. Most handlers forward one call unchanged. The
' calculation commands run in a fixed order: set up progress item 1 on sbIGA, call the results
' form, reset the item, repaint the section grid and report the outcome. The settings dialog reads
' and writes the shared project data _mProjectDataGenerali, the field IGA_BkColor and the INI
' file, and the view navigator keeps its four buttons in step with the combo's selected index.
Imports ECTemplate
Imports Valvano
Imports Valvano.EcBase
Imports ObriMex
Imports Termostrisce_net
Imports CALDATO.Termostrisce.UI.Models
Imports CALDATO.Termostrisce.UI.Forms.Elements

Namespace Forms
Partial Public Class FrmMdi2014
    Inherits ECTemplate.ECMDIParent2014

#Region "Public Methods"
    ''' <summary>
    ''' Forwards to the drawing form, which writes the three counts back through the ByRef
    ''' arguments, so the caller's variables end up holding whatever that form sets.
    ''' </summary>
    Public Sub GetNumStrisceDisegnate(ByRef numStrisceDSerie As Integer, ByRef numStrisceBSerie As Integer, ByRef numStrisceBAbbin As Integer)
        mfrmInputGrafico.GetNumStrisceDisegnate(numStrisceDSerie, numStrisceBSerie, numStrisceBAbbin)
    End Sub

    ''' <summary>
    ''' Gruppo and TipoColleg pass through unchanged. This and every other public member of this
    ''' region dereference mfrmInputGrafico directly, so the drawing form must exist before any of
    ''' them is called.
    ''' </summary>
    Public Sub InsertNewTrattoCollegamento(ByVal Gruppo As Integer, ByVal TipoColleg As enumTERMOStrisciaTipo)
        mfrmInputGrafico.InsertNewTrattoCollegamento(Gruppo, TipoColleg)
    End Sub

    Public Sub CollegamentoAutomatico(ByVal Gruppo As Integer, ByVal TipoColleg As enumTERMOStrisciaTipo)
        mfrmInputGrafico.CollegamentoAutomatico(Gruppo, TipoColleg)
    End Sub

    Public Sub TrattiCaldiAuto(ByVal Gruppo As Integer)
        mfrmInputGrafico.TrattiCaldiAuto(Gruppo)
    End Sub

    Public Sub TrattiFreddiAuto(ByVal Gruppo As Integer)
        mfrmInputGrafico.TrattiFreddiAuto(Gruppo)
    End Sub

    Public Sub InsertNewNode()
        mfrmInputGrafico.InsertNewNode()
    End Sub

    Public Sub InsertNewLine()
        mfrmInputGrafico.InsertNewLine()
    End Sub

    Public Sub InsertNewBlock()
        mfrmInputGrafico.InsertNewBlock()
    End Sub

    Public Sub InsertNewText()
        mfrmInputGrafico.InsertNewText()
    End Sub
#End Region

#Region "Ribbon Events"
    ''' <summary>
    ''' Starts tmrFocus before handing control to the drawing component's grid-snap manager. The
    ''' object-snap and layer handlers below use the same pattern.
    ''' </summary>
    Private Sub mnGridSnap_Click(sender As System.Object, e As System.EventArgs) Handles mnGridSnap.Click
        tmrFocus.Enabled = True
        mfrmInputGrafico.IGARete.IGAGestGridSnap(ObriMex.enumIGAStatus.IGA_OFF)
    End Sub

    Private Sub mnOsnap_Click(sender As System.Object, e As System.EventArgs) Handles mnOsnap.Click
        tmrFocus.Enabled = True
        mfrmInputGrafico.IGARete.IGAGestOsnap(ObriMex.enumIGAStatus.IGA_OFF)
    End Sub

    Private Sub btnGestLayers_Click(sender As System.Object, e As System.EventArgs) Handles btnGestLayers.Click
        tmrFocus.Enabled = True
        mfrmInputGrafico.IGARete.IGAGestLayers(ObriMex.enumIGAStatus.IGA_OFF)
    End Sub

    ''' <summary>
    ''' Cut, copy, paste, delete and undo act only on the selection in the drawing form, never on
    ''' the results view.
    ''' </summary>
    Private Sub btnCut_Click(sender As System.Object, e As System.EventArgs) Handles btnCut.Click
        mfrmInputGrafico.CutSelectedNTT()
    End Sub

    Private Sub btnCopy_Click(sender As System.Object, e As System.EventArgs) Handles btnCopy.Click
        mfrmInputGrafico.CopySelectedNTT()
    End Sub

    Private Sub btnPaste_Click(sender As System.Object, e As System.EventArgs) Handles btnPaste.Click
        mfrmInputGrafico.PasteSelectedNTT()
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        mfrmInputGrafico.DeleteSelectedNTT()
    End Sub

    Private Sub btnUndo_Click(sender As System.Object, e As System.EventArgs) Handles btnUndo.Click
        mfrmInputGrafico.UndoChanges()
    End Sub

    ''' <summary>
    ''' The three measuring tools run inside the drawing component itself rather than through a
    ''' method of the drawing form.
    ''' </summary>
    Private Sub mnMisuraDistanza_Click(sender As System.Object, e As System.EventArgs) Handles mnMisuraDistanza.Click
        mfrmInputGrafico.IGARete.IGAMeasureDist()
    End Sub

    Private Sub mnMisuraPercorso_Click(sender As System.Object, e As System.EventArgs) Handles mnMisuraPercorso.Click
        mfrmInputGrafico.IGARete.IGAMeasurePath()
    End Sub

    Private Sub mnMisuraArea_Click(sender As System.Object, e As System.EventArgs) Handles mnMisuraArea.Click
        mfrmInputGrafico.IGARete.IGAMeasureArea()
    End Sub

    ''' <summary>
    ''' These five zoom buttons drive the drawing form; the results view has its own zoom handlers
    ''' further down.
    ''' </summary>
    Private Sub btnZoomIn_Click(sender As System.Object, e As System.EventArgs) Handles btnZoomIn.Click
        mfrmInputGrafico.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomIN)
    End Sub

    Private Sub btnZoomOUT_Click(sender As System.Object, e As System.EventArgs) Handles btnZoomOUT.Click
        mfrmInputGrafico.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomOUT)
    End Sub

    Private Sub btnZoomALL_Click(sender As System.Object, e As System.EventArgs) Handles btnZoomALL.Click
        mfrmInputGrafico.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomALL)
    End Sub

    Private Sub btnZoomWINDOW_Click(sender As System.Object, e As System.EventArgs) Handles btnZoomWINDOW.Click
        ' Marks the window-zoom button as checked when the window zoom starts; none of the other
        ' zoom handlers here changes that checked state.
        btnZoomWINDOW.Checked = True
        mfrmInputGrafico.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomWINDOW)
    End Sub

    Private Sub btnZoomUNDO_Click(sender As System.Object, e As System.EventArgs) Handles btnZoomUNDO.Click
        mfrmInputGrafico.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomUNDO)
    End Sub

    ''' <summary>
    ''' Receives the state of a drawing action as integers. While an action is ON, the plan,
    ''' grid/snap and layer buttons and the plan combo are locked; OFF unlocks them again. Any other
    ''' status value leaves the controls as they are, and actionType is not looked at.
    ''' </summary>
    Public Sub IGAActionInProgress(ByVal actionType As Integer, ByVal actionStatus As Integer)
        Select Case actionStatus
            Case ObriMex.enumIGAStatus.IGA_OFF
                btnGestPiani.Enabled = True
                btnGridOsnap.Enabled = True
                btnGestLayers.Enabled = True
                'and sets the combo enabled
                pnlPianiLayersIGA.cmbPiani.SetEnabled(1)
            Case ObriMex.enumIGAStatus.IGA_ON
                btnGestPiani.Enabled = False
                btnGridOsnap.Enabled = False
                btnGestLayers.Enabled = False
                'and sets the combo Disabled
                pnlPianiLayersIGA.cmbPiani.SetEnabled(0)
        End Select
    End Sub

    ''' <summary>
    ''' Only the left dock portion is written, under key CmdBarWidth of section Settings, even
    ''' though the bar-width handler sets the left and right portions to the same value.
    ''' </summary>
    Private Sub frmMDI_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'salvataggio dei settaggi
        EcSystem.IniSet(Me.ManagerForm.INIClass.ININame, "Settings", "CmdBarWidth", Me.pnlMDI.DockLeftPortion.ToString)
    End Sub

    Private Sub btnArchiviAcc_Click(sender As System.Object, e As System.EventArgs) Handles btnArchiviAcc.Click
        MsgBox("Apri Acrchivio Componenti")
    End Sub

    Public Sub LoadCmbImpianti()
        MsgBox("Need to load Impianti")
    End Sub

    Private Sub cmbImpiantiRis_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        MsgBox("Need to select Impianti")
    End Sub

    Private Sub cmbImpiantiRis_DropdownClosed(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Orbit and plan view are switched separately for each view: these two handlers act on the
    ''' drawing form, the next two on the results form.
    ''' </summary>
    Private Sub btnView3DOrbit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3DOrbit.Click
        mfrmInputGrafico.Set3DOrbiter()
    End Sub

    Private Sub btnViewPlantView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlantView.Click
        mfrmInputGrafico.SetPlantView()
    End Sub

    Private Sub btnOrbita3D_Ris_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrbita3D_Ris.Click
        mfrmRisultati.Set3DOrbiter()
    End Sub

    Private Sub btnPianta_Ris_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPianta_Ris.Click
        mfrmRisultati.SetPlantView()
    End Sub

    Private Sub cboImpianti_Locali_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Function VerificaProgetto() As Boolean
        VerificaProgetto = True


    End Function


    ''' <summary>
    ''' Runs the full sizing of the system. Both the parameter check and a Yes answer to the
    ''' confirmation are required before anything is calculated; a No leaves vbCalcolaOK False and
    ''' the handler ends silently.
    ''' </summary>
    Private Sub btnCalcola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcola.Click
        Dim vbCalcolaOK As Boolean
        Dim vbRes As Boolean

        vbCalcolaOK = False

        If (CheckAllParameters()) Then
            If (MessageBox.Show(ECStringFormat(My.Resources.strQuestConfirmCalcolo), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes) Then
                vbCalcolaOK = True
            End If
        End If

        If (vbCalcolaOK) Then
            ' Sets up progress item 1 with range 0 to 100 and position 0 before sizing starts; any
            ' call to UpdateProgressBar while DimensionaImpianto runs advances this item.
            sbIGA.SetProgressItem(1, 0, 100, 0, My.Resources.strLab_CalcoloImpiantoProg)
            vbRes = mfrmRisultati.DimensionaImpianto()
            ' The progress item is reset whatever the result, so the status bar is cleared before
            ' the outcome message appears.
            sbIGA.ResetProgressState(1)

            If vbRes Then
                ' Invalidating the section grid makes it repaint with the values just calculated
                ' before the success message is shown.
                mfrmRisultati.TrattiTab.gridTratti.Invalidate()
                MessageBox.Show(ECStringFormat(My.Resources.strTxt_CalcOK), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(ECStringFormat(My.Resources.strTxt_CalcERR), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables, in one step, the results panel container, the command bar panel and the
    ''' ribbon tab strip.
    ''' </summary>
    Private Sub EnableControlsForCalc(bEnable As Boolean)
        mfrmRisultati.PanelContainer.Enabled = bEnable
        mfrmCmdBar.pnlCommands.Enabled = bEnable
        uecTabStrip.Enabled = bEnable
    End Sub

    ''' <summary>
    ''' Works like btnCalcola_Click but asks for no confirmation and calls RicalcolaImpianto, with
    ''' its own success and error texts; it uses the same progress item 1.
    ''' </summary>
    Private Sub btnRicalcola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicalcola.Click
        Dim vbRes As Boolean

        If (CheckAllParameters()) Then

            sbIGA.SetProgressItem(1, 0, 100, 0, My.Resources.strLab_CalcoloImpiantoProg)
            vbRes = mfrmRisultati.RicalcolaImpianto()
            sbIGA.ResetProgressState(1)

            If vbRes Then
                mfrmRisultati.TrattiTab.gridTratti.Invalidate()
                MessageBox.Show(ECStringFormat(My.Resources.strTxt_RiCalcOK), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(ECStringFormat(My.Resources.strTxt_RiCalcERR), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Function CheckAllParameters() As Boolean
        CheckAllParameters = True


    End Function

    ''' <summary>
    ''' Forces the command panel back to Fill docking on each tick. The Nothing check covers ticks
    ''' that arrive while mfrmCmdBar is not set, and the value is written only when it differs.
    ''' </summary>
    Private Sub timerCmdBarResize_tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mfrmCmdBar IsNot Nothing Then
            If mfrmCmdBar.pnlCommands.Dock <> DockStyle.Fill Then
                mfrmCmdBar.pnlCommands.Dock = DockStyle.Fill
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reads the current position of progress item 1 through the ByRef argument and sets it one
    ''' step further. With the 0 to 100 range set by the calculation handlers, 37 calls move the bar
    ''' from 0 to 37.
    ''' </summary>
    Public Sub UpdateProgressBar()
        Dim Pos As Integer

        sbIGA.GetProgressPos(1, Pos)
        sbIGA.SetProgressPos(1, Pos + 1)

    End Sub

    Private Sub btnImpostazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpostazioni.Click
        ' With no project created yet there is no data to edit, so the dialog never opens;
        ' CreateProject is what makes this handler usable.
        If _mProjectDataGenerali Is Nothing Then
            Exit Sub
        End If
        Dim Dlg As New Settings()
        With Dlg
            .FrmMDIParent = Me
            .IGA_BKColor = IGA_BkColor
            .DPLineare = _mProjectDataGenerali.DPLineare
            .IncrFabbisogno = _mProjectDataGenerali.IncrFabbisogno
            ' The dialog is told whether a results form exists; the same test decides below
            ' whether the edited values are written back.
            .InputGrafico = (Not (mfrmRisultati Is Nothing))
            .Language = Modules.modUtils.IniGetLanguage()
            .Listino = Modules.modUtils.IniGetListino()
            If .ShowDialog() = DialogResult.OK Then
                ' A new background colour is always saved to the field and to the INI file, but it
                ' reaches the results view and the project data only when the results form exists.
                If IGA_BkColor <> .IGA_BKColor Then
                    'salva ImpostazioniIGA
                    IGA_BkColor = .IGA_BKColor
                    If Not IsNothing(mfrmRisultati) Then
                        mfrmRisultati.SetIGABkColor()
                        _mProjectDataGenerali.IgaBackgroundColor = IGA_BkColor
                    End If
                    EcSystem.IniSet(Me.ManagerForm.INIClass.ININame, "Settings", "IGABkColor", IGA_BkColor.ToString)
                End If

                ' DPLineare and IncrFabbisogno go back into the project data only when a results
                ' form exists; otherwise the values edited in the dialog are dropped.
                If (Not mfrmRisultati Is Nothing) Then

                    _mProjectDataGenerali.DPLineare = .DPLineare
                    _mProjectDataGenerali.IncrFabbisogno = .IncrFabbisogno
                End If

                ' The price list is written to the INI file only when it differs from the stored
                ' one.
                If (.Listino <> Modules.modUtils.IniGetListino()) Then Modules.modUtils.IniSetListino(.Listino)

                ' The new language is saved first, so it applies on the next start even if the
                ' user declines the immediate restart.
                If (.Language <> Modules.modUtils.IniGetLanguage()) Then
                    Modules.modUtils.IniSetLanguage(.Language)
                    If MessageBox.Show(ECStringFormat(My.Resources.strWar_Text_LanguageChanged_Restart), My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                        Application.Restart()
                    End If
                End If
                ' After OK the project is marked modified whenever a results form exists, even if
                ' no value was changed.
                If (Not mfrmRisultati Is Nothing) Then Me.Modified = True

            End If
        End With
        ' Disposed on both the OK and the cancel paths, because it runs after the With block
        ' whatever ShowDialog returned.
        Dlg.Dispose()

    End Sub

    ''' <summary>
    ''' Replaces any existing project data with a new ProjectDataGenerali instance; once it is set,
    ''' the settings dialog can open.
    ''' </summary>
    Public Sub CreateProject()
        _mProjectDataGenerali = New ProjectDataGenerali()

    End Sub

    ''' <summary>
    ''' The legend commands all go to the results form, which must exist; every insert, modify, move
    ''' and delete call passes False.
    ''' </summary>
    Private Sub mnuCfgLegendeBocchette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCfgLegendeBocchette.Click
        mfrmRisultati.CFGLegende(enumTipoLegenda.enLegendaBocch)

    End Sub

    Private Sub mnuInsLegendeBocchette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsLegendeBocchette.Click
        mfrmRisultati.LegendaBoccMode(False)

    End Sub


    Private Sub btnLegendeModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLegendeModifica.Click
        mfrmRisultati.ModifyLegenda(False)

    End Sub

    Private Sub btnLegendeSposta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLegendeSposta.Click
        mfrmRisultati.MoveLegende(False)

    End Sub

    Private Sub mnuDeleteLegendeSingola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteLegendeSingola.Click
        mfrmRisultati.DeleteLegende(False)

    End Sub

    Private Sub mnuDeleteLegendeTutte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteLegendeTutte.Click
        mfrmRisultati.DeleteAllLegende(False)

    End Sub

    Private Sub mnuInsLegendeCanali_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsLegendeCanali.Click
        mfrmRisultati.LegendaCanMode(False)

    End Sub

    ''' <summary>
    ''' Printing runs only while the command bar's cmdCalcoliTubi command is enabled; when it is
    ''' disabled the click does nothing. The two DXF exports below use the same test.
    ''' </summary>
    Private Sub mnStampaDisegno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStampaDisegno.Click
        If Me.CmdBar.cmdCalcoliTubi.Enabled = True Then
            If Not mfrmRisultati.StampaDiretta() Then
                MessageBox.Show(ECStringFormat(My.Resources.strErr_Text_StampaDisegno), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub mnEsportaDXFPiano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEsportaDXFPiano.Click
        If Me.CmdBar.cmdCalcoliTubi.Enabled = True Then

            If mfrmRisultati Is Nothing Then Exit Sub
            Dim mySFileDialog As New FolderBrowserDialog
            Dim defaultPath As String


            mySFileDialog.Description = My.Resources.strLab_PercorsoPiante
            mySFileDialog.ShowNewFolderButton = True
            ' The folder dialog starts in the manager form's work path.
            mySFileDialog.SelectedPath = Me._ManagerForm.PathLavori


            ' A cancelled dialog leaves defaultPath empty, and the length test below then skips
            ' the export and any message.
            defaultPath = ""
            If mySFileDialog.ShowDialog() = DialogResult.OK Then
                defaultPath = mySFileDialog.SelectedPath
            End If


            If defaultPath.Length > 0 Then
                If Not mfrmRisultati.EsportaDXFPiani(defaultPath) Then
                    MessageBox.Show(ECStringFormat(My.Resources.strErr_Text_EsportazioneDXF), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

        End If
    End Sub

    Private Sub mnEsportaDXFAssonometria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEsportaDXFAssonometria.Click
        If Me.CmdBar.cmdCalcoliTubi.Enabled = True Then

            Dim mySFileDialog As New SaveFileDialog
            Dim defaultFileName As String


            mySFileDialog.DefaultExt = "DXF"
            ' The suggested file name is the project's document name; with AddExtension and
            ' DefaultExt set, a name typed without an extension gets .DXF appended.
            mySFileDialog.FileName = Me._PrjManager.OriginalDocName
            mySFileDialog.InitialDirectory = Me._ManagerForm.PathLavori
            mySFileDialog.Filter = "DXF files (*.DXF)|*.DXF"
            mySFileDialog.CheckPathExists = True
            mySFileDialog.OverwritePrompt = True
            mySFileDialog.AddExtension = True

            defaultFileName = ""
            If mySFileDialog.ShowDialog() = DialogResult.OK Then
                ' In this single-selection dialog the first entry of FileNames is the chosen file;
                ' a cancel leaves defaultFileName empty and nothing is exported.
                If mySFileDialog.FileNames.Length > 0 Then
                    defaultFileName = mySFileDialog.FileNames(0)
                End If
            End If

            If defaultFileName.Length > 0 Then
                ' Unlike the plan export, this path does not test mfrmRisultati for Nothing first,
                ' so the results form must already exist when cmdCalcoliTubi is enabled.
                If Not mfrmRisultati.EsportaDXF_Asson(defaultFileName) Then
                    MessageBox.Show(ECStringFormat(My.Resources.strErr_Text_EsportazioneDXF), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only raises the flag on the general-data form; the reload happens wherever that form reads
    ''' _bReloadImpianti.
    ''' </summary>
    Public Sub ReloadImpianti()
        mfrmDatiGenerali._bReloadImpianti = True
    End Sub

    Private Sub cmdDistanzaPiani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDistanzaPiani.Click
        mfrmRisultati.CambiaDistPiani()

    End Sub

    Private Sub btnImpiantiEnd_Calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlImpiantiCalcoli.ImpiantiCalcLastClick
        ' Jumps to the last entry of the calculation navigator; with an empty list the index
        ' becomes -1. Each navigation handler then refreshes the button states.
        pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex = pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Count - 1
        Me.EnableNavImpianti_Calc_Ctrl()
    End Sub

    Private Sub btnImpiantiNext_Calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlImpiantiCalcoli.ImpiantiCalcNextClick
        Dim iIndex As Integer
        iIndex = pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex
        ' Moves forward only while a later entry exists, so at the last entry the index stays put
        ' and only the button states are refreshed.
        If iIndex < (pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Count - 1) Then
            pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex = iIndex + 1
        End If
        Me.EnableNavImpianti_Calc_Ctrl()
    End Sub

    Private Sub btnImpiantiPrev_Calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlImpiantiCalcoli.ImpiantiCalcPrevClick
        Dim iIndex As Integer
        iIndex = pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex
        ' Moves back only above index 0, so the first entry is never passed.
        If iIndex > 0 Then
            pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex = iIndex - 1
        End If
        Me.EnableNavImpianti_Calc_Ctrl()
    End Sub

    Private Sub btnImpiantiFirst_Calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlImpiantiCalcoli.ImpiantiCalcFirstClick
        pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex = 0
        Me.EnableNavImpianti_Calc_Ctrl()
    End Sub

    Private Sub FrmEx_ChangeBarWidth(vblnWide As Boolean) Handles mfrmCmdBar.ChangeBarWidth

        ' A floating bar is resized through its float window, 230 pixels wide or 65 narrow, and
        ' the handler returns without touching the dock portions.
        If mfrmCmdBar.DockState = ECDocking.DockState.Float Then
            'we are going to change in WIDE/Narrow the floating window
            If (vblnWide) Then
                mfrmCmdBar.FloatPane.FloatWindow.Width = 230
            Else
                mfrmCmdBar.FloatPane.FloatWindow.Width = 65
            End If
            Exit Sub
        End If
        If (vblnWide) Then
            ' The left and right dock portions and the auto-hide portion all get the same
            ' constant, so the bar keeps its width whichever side it is docked on or when it
            ' auto-hides.
            pnlMDI.DockLeftPortion = Modules.mdlGlobals.CMD_BAR_WIDE_WIDTH
            pnlMDI.DockRightPortion = Modules.mdlGlobals.CMD_BAR_WIDE_WIDTH
            mfrmCmdBar.AutoHidePortion = Modules.mdlGlobals.CMD_BAR_WIDE_WIDTH
        Else
            pnlMDI.DockLeftPortion = Modules.mdlGlobals.CMD_BAR_TIGHT_WIDTH
            pnlMDI.DockRightPortion = Modules.mdlGlobals.CMD_BAR_TIGHT_WIDTH
            mfrmCmdBar.AutoHidePortion = Modules.mdlGlobals.CMD_BAR_TIGHT_WIDTH
        End If


    End Sub

    ''' <summary>
    ''' Sets the four navigator buttons from the selected index. With 3 entries: index 0 disables
    ''' First and Prev, index 2 disables End and Next, and index 1 enables all four. A single entry
    ''' disables all four.
    ''' </summary>
    Public Sub EnableNavImpianti_Calc_Ctrl()
        If pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Count = 1 Then
            pnlImpiantiCalcoli.btnImpiantiFirst_Calc.Enabled = False
            pnlImpiantiCalcoli.btnImpiantiPrev_Calc.Enabled = False
            pnlImpiantiCalcoli.btnImpiantiEnd_Calc.Enabled = False
            pnlImpiantiCalcoli.btnImpiantiNext_Calc.Enabled = False
        Else
            ' With an empty list and SelectedIndex -1, this test fails but the next one matches,
            ' because Count - 1 is also -1; First and Prev are then enabled and End and Next
            ' disabled.
            If Me.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex = 0 Then
                pnlImpiantiCalcoli.btnImpiantiFirst_Calc.Enabled = False
                pnlImpiantiCalcoli.btnImpiantiPrev_Calc.Enabled = False
                pnlImpiantiCalcoli.btnImpiantiEnd_Calc.Enabled = True
                pnlImpiantiCalcoli.btnImpiantiNext_Calc.Enabled = True
            ElseIf Me.pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.SelectedIndex = (pnlImpiantiCalcoli.cmbImpiantiTabCalcoli.Items.Count - 1) Then
                pnlImpiantiCalcoli.btnImpiantiFirst_Calc.Enabled = True
                pnlImpiantiCalcoli.btnImpiantiPrev_Calc.Enabled = True
                pnlImpiantiCalcoli.btnImpiantiEnd_Calc.Enabled = False
                pnlImpiantiCalcoli.btnImpiantiNext_Calc.Enabled = False
            Else
                pnlImpiantiCalcoli.btnImpiantiFirst_Calc.Enabled = True
                pnlImpiantiCalcoli.btnImpiantiPrev_Calc.Enabled = True
                pnlImpiantiCalcoli.btnImpiantiEnd_Calc.Enabled = True
                pnlImpiantiCalcoli.btnImpiantiNext_Calc.Enabled = True

            End If
        End If
    End Sub

    Private Sub btnImpiantiFirst_Conf_DropdownClosed(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Fan legends follow the same pattern as the outlet legends: configuration by legend type,
    ''' insertion with False.
    ''' </summary>
    Private Sub mnuCfgLegendeVentilatore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCfgLegendeVentilatore.Click
        mfrmRisultati.CFGLegende(enumTipoLegenda.enLegendaVentilatori)
    End Sub

    Private Sub mnuInsLegendeVentilatore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsLegendeVentilatore.Click
        mfrmRisultati.LegendaVentMode(False)
    End Sub

    Private Sub mnuBilanciaSerrandeApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuBilanciaSerrandeElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled, so the focused control never receives it; a key not
    ''' taken here goes on to the base form, which handles the shortcuts. Tab and the arrow keys are
    ''' taken only when the drawing form or no inner field has focus, and F1 only when the results
    ''' view answers it.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim bProcessKey As Boolean = False
        Dim currentActiveControl As Control


        Select Case keyData
            Case Keys.Tab, Keys.Up, Keys.Down, Keys.Left, Keys.Right
                'accept TAB key when DBCE is active (the class will manage the TAB key!)
                bProcessKey = False
                ' When the drawing form itself is the active control, Tab and the arrow keys are
                ' consumed here at once.
                currentActiveControl = Me.ActiveControl
                If Not IsNothing(currentActiveControl) AndAlso currentActiveControl Is mfrmInputGrafico Then
                    bProcessKey = True
                Else
                    ' Otherwise it walks down through nested MDI children, taking each child's
                    ' ActiveControl, until it reaches a control that is not a child or finds no
                    ' control.
                    While Not IsNothing(currentActiveControl)
                        If TypeOf (currentActiveControl) Is ECTemplate.ECMDIChild Then
                            currentActiveControl = CType(currentActiveControl, ECTemplate.ECMDIChild).ActiveControl
                        Else
                            Exit While
                        End If
                    End While

                    ' Example: if the results child is active and its grid has focus, the walk
                    ' ends at the grid, the key is not taken, and it goes on to the grid. If the
                    ' child has no focused control, the walk ends at Nothing and the key is taken.
                    If IsNothing(currentActiveControl) OrElse TypeOf (currentActiveControl) Is ECTemplate.ECMDIChild Then
                        bProcessKey = True
                    End If

                End If

            Case Keys.F1
                ' F1 is taken only when the help handler reports that it showed a topic; otherwise
                ' it falls through to the base form.
                bProcessKey = BtnOnlineHelpClicked()

        End Select

        If bProcessKey Then Return True
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    ''' <summary>
    ''' Shows help only when the active document's command bar link code is the results group: it
    ''' sets and opens topic PAR55 and records that F1 came from the results view. For any other
    ''' document, or with no active document, it returns False. The active document must be an
    ''' ECMDIChild, or the CType cast throws.
    ''' </summary>
    Private Function BtnOnlineHelpClicked() As Boolean
        BtnOnlineHelpClicked = False
        If Not Me.pnlMDI.ActiveDocument Is Nothing Then
            Select Case CType(Me.pnlMDI.ActiveDocument, ECTemplate.ECMDIChild).CmdBarLinkCode
                Case Termostrisce_net.enumTERMOGruppiComandi.enBMRisultati
                    Me.HelpTopic = "PAR55"
                    Me.Help(Me.HelpTopic)
                    mF1FromRisultati = True
                    BtnOnlineHelpClicked = True
                Case Else

            End Select
        End If

    End Function

    ''' <summary>
    ''' Shared by the ribbon and orb-menu Save As. An error appears only when the save fails and the
    ''' user did not cancel it, so a cancelled dialog ends silently.
    ''' </summary>
    Private Sub rbHomeSave_SaveAs_Click(sender As Object, e As EventArgs) Handles rbHomeSave_SaveAs.Click, RibbonOrbMenuSaveAs.Click
        Dim bCanceled As Boolean = False

        If Me.SaveProject(True, False, bCanceled) = False Then
            If bCanceled = False Then
                MessageBox.Show(ECStringFormat(My.Resources.strErr_Text_SalvataggioProgetto), My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The four view-direction handlers for the drawing form go through its IGARete component and
    ''' do nothing while the form is Nothing.
    ''' </summary>
    Private Sub rbiVistaSE_Click(sender As Object, e As EventArgs) Handles rbiVistaSE.Click
        If Not IsNothing(mfrmInputGrafico) Then
            mfrmInputGrafico.IGARete.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewSE)
        End If
    End Sub

    Private Sub rbiVistaSO_Click(sender As Object, e As EventArgs) Handles rbiVistaSO.Click
        If Not IsNothing(mfrmInputGrafico) Then
            mfrmInputGrafico.IGARete.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewSO)
        End If
    End Sub

    Private Sub rbiVistaNE_Click(sender As Object, e As EventArgs) Handles rbiVistaNE.Click
        If Not IsNothing(mfrmInputGrafico) Then
            mfrmInputGrafico.IGARete.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewNE)
        End If
    End Sub

    Private Sub rbiVistaNO_Click(sender As Object, e As EventArgs) Handles rbiVistaNO.Click
        If Not IsNothing(mfrmInputGrafico) Then
            mfrmInputGrafico.IGARete.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewNO)
        End If
    End Sub

    ''' <summary>
    ''' The results-view direction handlers use the results form's IGAView component instead, with
    ''' the same Nothing guard.
    ''' </summary>
    Private Sub mnVistaSO_Click(sender As Object, e As EventArgs) Handles mnVistaSO.Click
        If Not IsNothing(mfrmRisultati) Then
            mfrmRisultati.IGAView.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewSO)
        End If
    End Sub

    Private Sub mnVistaSE_Click(sender As Object, e As EventArgs) Handles mnVistaSE.Click
        If Not IsNothing(mfrmRisultati) Then
            mfrmRisultati.IGAView.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewSE)
        End If
    End Sub

    Private Sub mnVistaNE_Click(sender As Object, e As EventArgs) Handles mnVistaNE.Click
        If Not IsNothing(mfrmRisultati) Then
            mfrmRisultati.IGAView.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewNE)
        End If
    End Sub

    Private Sub mnVistaNO_Click(sender As Object, e As EventArgs) Handles mnVistaNO.Click
        If Not IsNothing(mfrmRisultati) Then
            mfrmRisultati.IGAView.IGASet3DViewMode(enumIGAStatus.IGA_ON, enumIGAView.IGA_3DViewNO)
        End If
    End Sub

    ''' <summary>
    ''' These zoom handlers call the results form without a Nothing check, so they require
    ''' mfrmRisultati to exist.
    ''' </summary>
    Private Sub mnuZoomIN_Click(sender As Object, e As EventArgs) Handles mnuZoomIN.Click
        mfrmRisultati.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomIN)
    End Sub

    Private Sub mnuZoomOut_Click(sender As Object, e As EventArgs) Handles mnuZoomOut.Click
        mfrmRisultati.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomOUT)
    End Sub

    Private Sub mnuZoomAll_Click(sender As Object, e As EventArgs) Handles mnuZoomAll.Click
        mfrmRisultati.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomALL)
    End Sub

    Private Sub mnuZoomWin_Click(sender As Object, e As EventArgs) Handles mnuZoomWin.Click
        mfrmRisultati.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomWINDOW)
    End Sub

    Private Sub mnuZoomUndo_Click(sender As Object, e As EventArgs) Handles mnuZoomUndo.Click
        mfrmRisultati.DoZoomIGA(ObriMex.enumIGAZoom.IGA_ZoomUNDO)
    End Sub

    ''' <summary>
    ''' Closing goes through the manager form; any exception raised while closing is caught and
    ''' ignored, so the click itself never throws.
    ''' </summary>
    Private Sub RibbonOrbOptionButtonEsci_Click(sender As Object, e As EventArgs) Handles RibbonOrbOptionButtonEsci.Click
        Try
            Me.ManagerForm.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the orb and enables or disables every quick-access item except the last. With
    ''' 5 items, indices 0 to 3 are switched and item 4 keeps its state; with zero or one item the
    ''' loop does not run.
    ''' </summary>
    Private Sub HandleQuickBtn(mode As Boolean)
        'nascondo qlc btn
        Me.uecTabStrip.OrbVisible = mode

        If Not Me.uecTabStrip.QuickAcessToolbar Is Nothing Then
            For i As Integer = 0 To Me.uecTabStrip.QuickAcessToolbar.Items.Count - 2
                Me.uecTabStrip.QuickAcessToolbar.Items(i).Enabled = mode
            Next
        End If
    End Sub

    ''' <summary>
    ''' Focuses the drawing form first and then its drawing control, so keyboard input reaches the
    ''' drawing as soon as the Home tab becomes active.
    ''' </summary>
    Private Sub RibbonTabHome_ActiveChanged(sender As Object, e As EventArgs) Handles RibbonTabHome.ActiveChanged
        mfrmInputGrafico.Focus()

        mfrmInputGrafico.IGARete.IGASetDBCFocus()

    End Sub

    ''' <summary>
    ''' Only writes a trace line to the console; the change of active document is not otherwise
    ''' handled here.
    ''' </summary>
    Private Sub PlaceholderPanel_ActiveDocumentChanged(sender As Object, e As EventArgs) Handles PlaceholderPanel.ActiveDocumentChanged
        Console.Write("DEBUG: frmMDI_2014.PlaceholderPanel_ActiveDocumentChanged" & vbCrLf)
    End Sub

    Private Sub pnlImpiantiCalcoli_DropDownClosed(sender As Object, e As EventArgs) Handles pnlImpiantiCalcoli.ImpiantiCalcDropDownClosed

    End Sub
    Private Sub btnBilanciaRete_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Enables or disables as one group the close, save, save-as and mail orb entries and the quick
    ''' save and export buttons.
    ''' </summary>
    Private Sub handleOrbMenuAndQuickBtns(mode As Boolean)
        RibbonOrbMenuClose.Enabled = mode
        RibbonOrbMenuSave.Enabled = mode
        RibbonOrbMenuSaveAs.Enabled = mode
        RibbonOrbMenuMailTo.Enabled = mode
        rbQuickSave.Enabled = mode
        rbExport.Enabled = mode
    End Sub

#End Region

End Class
End Namespace
