' Wires the start page, ribbon, orb menu and quick-access commands of the main MDI window to the
' project file lifecycle, and supplies the project-specific overrides that the base parent class
' calls while opening, showing, closing and saving a project. The constructor builds the
' start-page shortcuts and default drawing settings, Load applies stored INI settings and the
' initial tab layout, and Shown opens any project passed on the command line. New, open, close and
' save commands all go to NewProject, OpenProject, CloseProject and SaveProject. During those
' calls the base class calls back into NewCHILDForm, ShowCHILDForms, ExistingProjectFolderOpened
' and SaveProject here, which create the child windows and move the general project data and
' drawing settings to and from the SQLite provider. Report export builds into a temporary file,
' copies it to the chosen path and then hands it to the shell.
Option Explicit On

Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports Valvano
Imports CALDATO.Termostrisce.UI.Models
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.Common



Namespace Forms
Partial Public Class FrmMdi2014

    Inherits ECTemplate.ECMDIParent2014


        ''' <summary>
        ''' Field defaults are set before InitializeComponent runs, and the start-page shortcuts are
        ''' built after it. The constructor ends with every project-dependent command disabled until
        ''' a project is shown.
        ''' </summary>
        Public Sub New()

            MyBase.New()
            _sqlDatabaseProvider = Nothing
            ' An upper bound of 5 gives six slots, indices 0 to 5. These match the ControlID
            ' values that HOMEAction_Click switches on.
            mascActionBtns = New ECUtils.ActionShortCut(5) {}
            NomeStudioRTF = ""
            IndirizzoStudioRTF = ""
            mF1FromRisultati = False
            m_bNewPrj = False
            _cmdBarSize = CMD_BAR_WIDE_WIDTH
            _lastCmdSelected = 1
            _bReloadReteImpianti = False
            _bReloadimpianti = False
            _calcoloRete = False
            _ELLELIAMdbName = CommonDefines.MdbName
            InitializeComponent()


            mascActionBtns(0) = New ECUtils.ActionShortCut
            mascActionBtns(0).ControlID = 0
            ' The first button sits at (30, 2) and is 320 by 32. Each later button copies the
            ' previous rectangle and moves down by its height plus a 2-pixel gap, so the tops are
            ' 2, 36, 70, 104, 138 and 172.
            mascActionBtns(0).ControlRect = New Rectangle(30, 2, 320, 32)
            mascActionBtns(0).HOMECaption = My.Resources.LocalizedResources.strNew
            HOMEControls.Add(mascActionBtns(0))

            mascActionBtns(1) = New ECUtils.ActionShortCut
            mascActionBtns(1).ControlID = 1
            mascActionBtns(1).ControlRect = New Rectangle(mascActionBtns(0).ControlRect.Left, mascActionBtns(0).ControlRect.Top + mascActionBtns(0).ControlRect.Height + 2, _
                                                        mascActionBtns(0).ControlRect.Width, mascActionBtns(0).ControlRect.Height)
            mascActionBtns(1).HOMECaption = My.Resources.LocalizedResources.strOpen
            HOMEControls.Add(mascActionBtns(1))

            mascActionBtns(2) = New ECUtils.ActionShortCut
            mascActionBtns(2).ControlID = 2
            mascActionBtns(2).ControlRect = New Rectangle(mascActionBtns(1).ControlRect.Left, mascActionBtns(1).ControlRect.Top + mascActionBtns(1).ControlRect.Height + 2, _
                                                        mascActionBtns(1).ControlRect.Width, mascActionBtns(1).ControlRect.Height)
            mascActionBtns(2).HOMECaption = My.Resources.LocalizedResources.strClose
            HOMEControls.Add(mascActionBtns(2))

            mascActionBtns(3) = New ECUtils.ActionShortCut
            mascActionBtns(3).ControlID = 3
            mascActionBtns(3).ControlRect = New Rectangle(mascActionBtns(2).ControlRect.Left, mascActionBtns(2).ControlRect.Top + mascActionBtns(2).ControlRect.Height + 2, _
                                                        mascActionBtns(2).ControlRect.Width, mascActionBtns(2).ControlRect.Height)
            mascActionBtns(3).HOMECaption = My.Resources.LocalizedResources.strSave

            HOMEControls.Add(mascActionBtns(3))

            mascActionBtns(4) = New ECUtils.ActionShortCut
            mascActionBtns(4).ControlID = 4
            mascActionBtns(4).ControlRect = New Rectangle(mascActionBtns(3).ControlRect.Left, mascActionBtns(3).ControlRect.Top + mascActionBtns(3).ControlRect.Height + 2, _
                                                        mascActionBtns(3).ControlRect.Width, mascActionBtns(3).ControlRect.Height)
            mascActionBtns(4).HOMECaption = My.Resources.LocalizedResources.strSaveAs

            HOMEControls.Add(mascActionBtns(4))

            mascActionBtns(5) = New ECUtils.ActionShortCut
            mascActionBtns(5).ControlID = 5
            mascActionBtns(5).ControlRect = New Rectangle(mascActionBtns(4).ControlRect.Left, mascActionBtns(4).ControlRect.Top + mascActionBtns(4).ControlRect.Height + 2, _
                                                        mascActionBtns(4).ControlRect.Width, mascActionBtns(4).ControlRect.Height)
            mascActionBtns(5).HOMECaption = My.Resources.LocalizedResources.strSend


            HOMEControls.Add(mascActionBtns(5))


            ' The exit shortcut is drawn with a border, and its click goes to HOMEClose_Click.
            HOMEClose = New ECUtils.ActionShortCut
            HOMEClose.ActionCaption = My.Resources.LocalizedResources.strExitFrom + " Duck Strip"
            HOMEClose.DrawBorder = True

            ' These three handlers are the only route from start-page clicks to commands: recent
            ' projects, the six action buttons and exit.
            AddHandler Me.HOMEMRUClick, AddressOf HOMEMRU_Click
            AddHandler Me.HOMEActionClick, AddressOf HOMEAction_Click
            AddHandler Me.HOMECloseClick, AddressOf HOMEClose_Click

            ' The two support shortcuts use the same layout as the first two start-page buttons.
            ' ControlID 0 opens the user manual and 1 opens the status-bar link, both through
            ' ascSupporto_Click.
            Dim ascSupporto(1) As ECUtils.ActionShortCut

            ascSupporto(0) = New ECUtils.ActionShortCut
            ascSupporto(0).ControlID = 0
            ascSupporto(0).ControlRect = New Rectangle(30, 2, 320, 32)
            ascSupporto(0).Image = My.Resources.Resources.manuale1
            ascSupporto(0).ONImage = My.Resources.Resources.manuale1
            ascSupporto(0).CLICKImage = My.Resources.Resources.manuale1
            ascSupporto(0).ActionCaption = My.Resources.LocalizedResources.strGoOnLineHelp

            ascSupporto(1) = New ECUtils.ActionShortCut
            ascSupporto(1).ControlID = 1
            ascSupporto(1).ControlRect = New Rectangle(ascSupporto(0).ControlRect.Left, ascSupporto(0).ControlRect.Top + ascSupporto(0).ControlRect.Height + 2, _
                                                        ascSupporto(0).ControlRect.Width, ascSupporto(0).ControlRect.Height)
            ascSupporto(1).Image = My.Resources.Resources.informazioni
            ascSupporto(1).ONImage = My.Resources.Resources.informazioni
            ascSupporto(1).CLICKImage = My.Resources.Resources.informazioni
            ascSupporto(1).ActionCaption = My.Resources.LocalizedResources.strCheckOnLineUpdates

            AddHandler ascSupporto(0).FrameControlClick, AddressOf ascSupporto_Click
            AddHandler ascSupporto(1).FrameControlClick, AddressOf ascSupporto_Click

            ' Project commands stay disabled until ShowCHILDForms enables them again for an opened
            ' project.
            EnableProjectFormFunctionalities(False)
            ' An empty string means no command-line project, which is the value frmMDI_Shown tests
            ' for.
            mstrCommandLineProjectPath = ""
            SetupStatusBar(True)

            ' These are the default drawing grid step, unit and printf-style format (three
            ' decimals). ExistingProjectFolderOpened replaces them with the project's stored
            ' values, and SaveProject writes them back into the project data.
            dGridStep = 0.5
            strUnits = "m"
            strFormat = "%.3f"


            ' The resize timer fires every 200 ms from construction onward, calling
            ' timerCmdBarResize_tick.
            timerCmdBarResize = New Timer
            timerCmdBarResize.Interval = 200
            timerCmdBarResize.Enabled = True
            AddHandler timerCmdBarResize.Tick, AddressOf timerCmdBarResize_tick

            ' Black is the starting background; Load may replace it with the IGABkColor INI value.
            IGA_BkColor = IGA_BkColorBlack

        End Sub

        ''' <summary>
        ''' FormCloseAllowed is set before Close so that the graphic input form permits being closed
        ''' from the home strip button.
        ''' </summary>
        Private Sub FrmMDI_2014_BtnHomeClicked(sender As Object, e As EcRibbonStyle.StripBntPressedEventArgs) Handles Me.BtnHomeClicked
            mfrmInputGrafico.FormCloseAllowed = True
            mfrmInputGrafico.Close()
        End Sub

        Private Sub frmMDI_Load(sender As Object, e As EventArgs) Handles Me.Load

            ' The import-archive command is shown only when Shift is held down while the window
            ' loads.
            If My.Computer.Keyboard.ShiftKeyDown Then
                Me.cmdImportaArchivio.Visible = True
            Else
                Me.cmdImportaArchivio.Visible = False
            End If

            ' When the key is missing, the default "" fails IsNumeric, so the width falls back to
            ' _cmdBarSize, which the constructor set to CMD_BAR_WIDE_WIDTH.
            Dim lstrSize As String = EcSystem.IniGet(ManagerForm.INIClass.ININame, "Settings", "CmdBarWidth", "")
            If IsNumeric(lstrSize) Then
                Me.pnlMDI.DockLeftPortion = Integer.Parse(lstrSize)
            Else
                Me.pnlMDI.DockLeftPortion = _cmdBarSize
            End If

            ' IGABkColor defaults to black when the key is absent.
            Me.IGA_BkColor = CInt(EcSystem.IniGet(ManagerForm.INIClass.ININame, "Settings", "IGABkColor", IGA_BkColorBlack.ToString()))

            ' The recent-projects frame is created only when at least one recent project exists.
            ' Otherwise mfrcMRU stays Nothing, and FindMRUFrame returns Nothing.
            If ManagerForm.INIClass.NumMRU > 0 Then

                mfrcMRU = New ECUtils.FrameContainer
                mfrcMRU.FormLayout = Me.FormLayout
                mfrcMRU.HigherCaptionBarColor = System.Windows.Forms.Theme.ColorTable.OrbButton_2013
                mfrcMRU.LowerCaptionBarColor = System.Windows.Forms.Theme.ColorTable.OrbButton_2013

                mfrcMRU.FrameID = 2
                ' The frame is 400 by 400 at (10, 10) and is registered with FrameID 2 in
                ' MDIFrames.
                mfrcMRU.FrameRect = New Rectangle(10, 10, 400, 400)
                mfrcMRU.FrameCaption = My.Resources.LocalizedResources.strRecentProjects
                mfrcMRU.FrameRadius = 8
                mfrcMRU.CaptionHeight = 20
                mfrcMRU.Opacity = 255
                MDIFrames.Add(mfrcMRU)


            End If
            ' At startup only tab group 1 is shown. ShowChildForm later uses these same values to
            ' switch tab groups per child window.
            ShowTabs(64, False)
            ShowTabs(128, False)
            ShowTabs(1, True)
            ShowTabs(2, False)
            ShowTabs(256, False)
            ShowTabs(512, False)
            ShowTabs(32, False)


            ' The orb menu and quick buttons stay off until ShowCHILDForms passes True; closing a
            ' project through cmdFileClose_Click passes False again.
            handleOrbMenuAndQuickBtns(False)

            tmrFocus.Enabled = True


            'Percorso di default per la ricerca del manuale, se non è specificato nel file di inizializzazione
            HelpFileName = "ENERGYSMART.PDF"
            OpenCatalogoDbsqLite()

            ' The handler responds to selection changes in the calculations panel's network list.
            AddHandler pnlImpiantiCalcoli.ImpiantiCalcSelectedIndexChanged, AddressOf selectedReteChanged
        End Sub

        Private Sub frmMDI_Shown(sender As Object, e As EventArgs) Handles Me.Shown
            ' Shown fires after Load, so a command-line project opens only once the settings, tabs
            ' and recent-projects frame are in place.
            If CommandLineProjectPath <> "" Then OpenProject(CommandLineProjectPath)
            Me.Focus()
        End Sub

        ''' <summary>
        ''' Only left clicks act. The clicked ControlID indexes the INI recent-project list, and the
        ''' start menu closes only when the project actually opened.
        ''' </summary>
        Private Sub HOMEMRU_Click(sender As Object, e As ECUtils.FrameControlClickEventArgs)
            If e.MouseBtn = System.Windows.Forms.MouseButtons.Left Then
                If OpenProject(ManagerForm.INIClass.GetMRUPath(e.ControlID)) Then
                    CloseHOMEmnu()
                End If
            End If
        End Sub


        Private Sub HOMEAction_Click(sender As Object, e As ECUtils.FrameControlClickEventArgs)
            If e.MouseBtn = System.Windows.Forms.MouseButtons.Left Then

                ' The sender must be an ActionShortCut, because the ControlID set in the
                ' constructor picks the command.
                Select Case DirectCast(sender, ECUtils.ActionShortCut).ControlID
                    Case 0 'nuovo
                        Call NewProject()
                        Call CloseHOMEmnu()
                    Case 1 'apri
                        ' The parameterless OpenProject result is read by its Length. An empty
                        ' result leaves the start menu open, and any non-empty result closes it.
                        If OpenProject.Length > 0 Then
                            Call CloseHOMEmnu()
                        End If
                    Case 2 'chiudi
                        ' In the buttoned docking layout, focus is first moved to the hidden text
                        ' box so that no editing control keeps focus while the project is closed.
                        If FormLayout = ECTemplate.ECMDIParent.eFormLayout.elButtonedDocking Then
                            txtHiddenSelect.Select()
                        End If

                        ' Child window references are dropped and commands disabled only when the
                        ' close succeeds; the start menu closes either way.
                        If CloseProject() Then
                            mfrmCmdBar = Nothing
                            mfrmDatiGenerali = Nothing
                            mfrmRisultati = Nothing
                            mfrmRiepilogo = Nothing

                            EnableProjectFormFunctionalities(False)
                            Modified = False
                        End If
                        Call CloseHOMEmnu()
                    Case 3 'salva
                        ' The cancel flag comes back but is not used here.
                        Dim cancelPressed As Boolean
                        If FormLayout = ECTemplate.ECMDIParent.eFormLayout.elButtonedDocking Then
                            txtHiddenSelect.Select()
                        End If
                        ' Passing False saves under the current name; case 4 passes True so that a
                        ' file name is asked for.
                        Call SaveProject(False, False, cancelPressed)
                        Call CloseHOMEmnu()
                    Case 4 'salva con relativo eventuale PUD
                        Dim cancelPressed As Boolean
                        If FormLayout = ECTemplate.ECMDIParent.eFormLayout.elButtonedDocking Then
                            txtHiddenSelect.Select()
                        End If
                        Call SaveProject(True, False, cancelPressed)
                        Call CloseHOMEmnu()
                    Case 5 'mailto
                        ' Unlike the other cases, the menu is closed before the action runs rather
                        ' than after.
                        Call CloseHOMEmnu()
                        If FormLayout = ECTemplate.ECMDIParent.eFormLayout.elButtonedDocking Then
                            txtHiddenSelect.Select()
                        End If
                        Call MailTo()


                End Select
            End If
        End Sub
        ''' <summary>
        ''' Exit closes ManagerForm rather than this window.
        ''' </summary>
        Private Sub HOMEClose_Click(sender As Object, e As ECTemplate.HomeCloseClickEventArgs)
            ManagerForm.Close()
        End Sub


        Private Sub ascSupporto_Click(sender As Object, e As ECUtils.FrameControlClickEventArgs)
            If e.MouseBtn = System.Windows.Forms.MouseButtons.Left Then

                Select Case DirectCast(sender, ECUtils.ActionShortCut).ControlID
                    Case 0 'manuale utente

                        UserManual()
                    Case 1 'checks updates
                        ' Update checking opens whatever address the status bar link holds,
                        ' through EcSystem.OpenApps.
                        EcSystem.OpenApps(Me.StatusBarLinkURL)
                End Select
            End If
        End Sub
        Private Sub frmMDI_QuickButtonClick(sender As Object, e As ECTemplate.QuickButtonClickEventArgs) Handles Me.QuickButtonClick
            ' Quick button indices are 0 for new, 1 for open and 2 for save. The save case moves
            ' focus to the hidden text box in every layout, not only the buttoned docking one.
            Select Case e.QuickButtonIndex

                Case 0
                    NewProject()
                Case 1
                    OpenProject()
                Case 2
                    Dim cancelPressed As Boolean

                    txtHiddenSelect.Select()
                    SaveProject(False, False, cancelPressed)
            End Select

        End Sub

        ''' <param name="e">Evento.</param>
        Private Sub cmdToolsOfficeInfo_Click(sender As Object, e As EventArgs) Handles cmdToolsOfficeInfo.Click
            ' After the office data dialog, the general data tab saves its data, but only when
            ' that tab exists.
            Call DatiStudio()
            If Not IsNothing(mfrmDatiGenerali.frmDatiGeneraliTab) Then
                mfrmDatiGenerali.frmDatiGeneraliTab.SaveData()
            End If
        End Sub


        ''' <param name="e">Evento.</param>
        Private Sub cmdToolsPaths_Click(sender As Object, e As EventArgs) Handles cmdToolsPaths.Click
            ManagerForm.Percorsi()
        End Sub

        ''' <param name="e">Evento.</param>
        Private Sub cmdSupportMailTo_Click(sender As Object, e As EventArgs) Handles cmdSupportMailTo.Click, RibbonOrbMenuMailTo.Click
            MailTo()
        End Sub

        ''' <param name="e">Evento.</param>
        Private Sub cmdSupportHelp_Click(sender As Object, e As EventArgs) Handles cmdSupportHelp.Click
            UserManual()
        End Sub

        ''' <param name="e">Evento.</param>
        Private Sub cmdSupportWebLink_Click(sender As Object, e As EventArgs) Handles cmdSupportWebLink.Click
            EcSystem.OpenApps("http://www.radiantstrips.example")
        End Sub

        ''' <param name="e">Evento.</param>
        Private Sub cmdSupportCheckUpdates_Click(sender As Object, e As EventArgs)
            ManagerForm.CheckUpdates()
        End Sub
        Private Sub cmdSupportAbout_Click(sender As Object, e As EventArgs) Handles cmdSupportAbout.Click
            DirectCast(ManagerForm, frmMain).ShowSplashEx(0)
        End Sub
        Private Sub rbQuickHelp_Click(sender As Object, e As EventArgs) Handles rbQuickHelp.Click

            ' The help section chosen is "PAR53" while the graphic input form is visible and
            ' "CAP1" when no document is active. For example, with graphic input hidden and a
            ' document active, Help receives "".
            Dim lstrSection As String
            lstrSection = ""
            If Not IsNothing(mfrmInputGrafico) AndAlso mfrmInputGrafico.Visible = True Then
                lstrSection = "PAR53"
            ElseIf Me.pnlMDI.ActiveDocument Is Nothing Then
                lstrSection = "CAP1"
            End If
            Help(lstrSection)
        End Sub

        Private Sub frmMDI_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
            ' F1 reuses the quick help handler; that handler ignores both arguments, so passing
            ' Nothing is harmless.
            If e.KeyCode = Keys.F1 Then
                rbQuickHelp_Click(Nothing, Nothing)
            End If
        End Sub

        Private Sub cmdFileNew_Click(sender As Object, e As EventArgs) Handles cmdFileNew.Click, RibbonOrbMenuNew.Click, rbQuickNew.Click
            NewProject()

        End Sub

        Private Sub cmdFileClose_Click(sender As Object, e As EventArgs) Handles cmdFileClose.Click, RibbonOrbMenuClose.Click

            ' On a successful close the project data object is replaced by a fresh
            ' ProjectDataGenerali, child references are dropped, the File tab is activated and the
            ' orb and quick buttons are disabled. A failed or refused close leaves everything
            ' untouched.
            If CloseProject() Then
                _mProjectDataGenerali = Nothing
                _mProjectDataGenerali = New ProjectDataGenerali()
                mfrmCmdBar = Nothing
                mfrmDatiGenerali = Nothing
                mfrmRisultati = Nothing
                EnableProjectFormFunctionalities(False)
                Modified = False
                uecTabStrip.ActiveTab = RibbonTabFile
                handleOrbMenuAndQuickBtns(False)
            End If
        End Sub

        Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click, rbHomeSave_save.Click, RibbonOrbMenuSave.Click, rbQuickSave.Click
            ' The cancel flag is not read; False saves under the current file name.
            Dim cancelPressed As Boolean
            Call SaveProject(False, False, cancelPressed)
        End Sub
        ''' <summary>
        ''' The close goes ahead at once when there is no command bar or no open project. When the
        ''' command bar is disabled, the close is refused. Otherwise an open graphic input or
        ''' configurator window is closed first and this close is cancelled, so a second close
        ''' request is needed to finish.
        ''' </summary>
        Protected Overrides Sub BeforeOnClosing(ByRef e As CancelEventArgs)
            If IsNothing(mfrmCmdBar) OrElse _PrjManager.ProjectOpened = False Then
                e.Cancel = False
                Return
            End If

            If mfrmCmdBar.Enabled Then
                'Memorizzare la larghezza della barra di comando - fatto dopo che la forma e' chiusa

                If Not IsNothing(mfrmInputGrafico) AndAlso mfrmInputGrafico.Visible Then



                    ' When the graphic input form reports that its own close was cancelled, this
                    ' check is passed over, and the configurator and dock-width steps still run.
                    If Not mfrmInputGrafico.CloseCancelPressed Then
                        mfrmInputGrafico.Close()
                        e.Cancel = True
                        Exit Sub
                    End If


                End If
                If Not IsNothing(mfrmConfiguratoreTabellare) AndAlso mfrmConfiguratoreTabellare.Visible Then

                    mfrmConfiguratoreTabellare.Close()
                    e.Cancel = True
                    Exit Sub
                End If

                If Not IsNothing(mfrmCmdBar) AndAlso mfrmCmdBar.Visible Then
                    ' The left dock width is stored in PRJDock, negated when the command bar is in
                    ' an auto-hide state. For example, width 250 auto-hidden is written as "-250",
                    ' and a width of 0 is never written.
                    Dim dockSize = pnlMDI.DockSideDims(ECDocking.DockState.DockLeft)
                    Select Case mfrmCmdBar.DockState
                        Case ECDocking.DockState.DockTopAutoHide, ECDocking.DockState.DockLeftAutoHide, ECDocking.DockState.DockBottomAutoHide, ECDocking.DockState.DockRightAutoHide
                            dockSize = -dockSize
                    End Select
                    If dockSize <> 0 Then
                        Call EcSystem.IniSet(ManagerForm.INIClass.ININame, "Settings", "PRJDock", dockSize.ToString)
                    End If
                End If

            Else
                e.Cancel = True
            End If
        End Sub

        Private Sub cmdFileOpen_Click(sender As Object, e As EventArgs) Handles cmdFileOpen.Click, RibbonOrbMenuOpen.Click, rbQuickOpen.Click
            OpenProject()

        End Sub 'cmdFileOpen_Click

        ''' <summary>
        ''' The wait form stays up while the report is built and copied, and is closed before the
        ''' exported file is handed to the shell.
        ''' </summary>
        Private Sub mnEsportaRTF_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click, mnEsportaRTF.Click, rbExport.Click
            ' The report dialog receives the parent window, manager, current file name and drawn
            ' network before it is shown modally.
            Dim mfrmReportSelect As New frmReportSelect
            mfrmReportSelect.FrmMDIParent = Me
            mfrmReportSelect.ManagerForm = _ManagerForm
            mfrmReportSelect.NomeFileInUso = NomeFileInUso
            mfrmReportSelect.ReteDisegnata = Me.ReteDisegnata()

            If mfrmReportSelect.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim mformWaitForMe As New WaitForReport

                Call mformWaitForMe.Show(Me)
                mformWaitForMe.Refresh()

                ' Path.GetTempFileName creates an empty file and returns its path. The builder
                ' writes into that file, which is then copied over ExportFileName with overwrite
                ' enabled.
                Dim mstrTempFile As String = Path.GetTempFileName
                Dim blnCREATED As Boolean = True

                Try


                    Dim rb = Classes.ReportBuilder.GetInstance(mstrTempFile, _sqlDatabaseProvider, _sqlDatabaseProviderArchivio)
                    rb.Listino = IniGetListino()

                    rb.Create(Me.NomeFileInUso, Me.ProjectDataGenerali, mfrmReportSelect.MoltiplicatorePrezziNetti, mfrmReportSelect.ExportDatiGenerali, _
                              mfrmReportSelect.ExportDettaglioZone, mfrmReportSelect.ExportDettaglioRete, mfrmReportSelect.ExportComputo)

                    File.Copy(mstrTempFile, mfrmReportSelect.ExportFileName, True)

                Catch ex As Exception
                    ' On any failure the error is logged and shown, and the cleared flag stops the
                    ' shell from opening a partial or missing file.
                    blnCREATED = False
                    LogProvider.LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().ToString()), ex)
                    MessageBox.Show(ex.Message, My.Resources.LocalizedResources.strWarning, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Finally
                    ' The temporary file is deleted and the wait form closed and disposed whether
                    ' or not the build succeeded, before the shell is asked to open anything.
                    File.Delete(mstrTempFile)
                    mformWaitForMe.Close()
                    mformWaitForMe.Dispose()
                    mformWaitForMe = Nothing
                End Try


                If blnCREATED Then
                    ' Opens the exported file with the application the shell associates with its
                    ' extension; where there is none, the user is told where the file is.
                    Dim psi As New ProcessStartInfo()
                    psi.Verb = "open"
                    psi.WindowStyle = ProcessWindowStyle.Normal
                    psi.FileName = mfrmReportSelect.ExportFileName
                    psi.UseShellExecute = True

                    Try
                        Process.Start(psi)
                    Catch ex As Exception
                        ' A failure to launch the associated program is reported as information,
                        ' naming the exported file's path.
                        MessageBox.Show(String.Format(EcBase.ECStringFormat(My.Resources.strInfo_ReportNotOpened), psi.FileName), My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                End If

            End If

        End Sub
        Private Sub mfrmCmdBar_CommandSelected(vintCmdNumber As Integer) Handles mfrmCmdBar.CommandSelected
            ' Command bar selections go to ShowChildForm without forcing (bForce False).
            ShowChildForm(vintCmdNumber, False)
        End Sub

        ''' <summary>
        ''' The graphic input and table configurator IDs open their own windows and return False
        ''' without calling the base class. Every other ID resets the ribbon tabs, shows the tabs
        ''' for calculations or summary, records mActiveWindow and lets the base class show the
        ''' child.
        ''' </summary>
        Public Overrides Function ShowChildForm(ChildID As Integer, bForce As Boolean) As Boolean
            If ChildID = IdFrmInputGrafico Then
                ApriInputGrafico()
                Return False
            ElseIf ChildID = IdFrmConfigTabellare Then
                ApriConfiguratoreTabellare()
                Return False
            Else
                lastChildFormID = ChildID
                'Nascondere anzitutto tutte le pagine dell'archivio
                ShowTabs(32, False)
                ShowTabs(2, False)
                ShowTabs(64, False)
                ShowTabs(256, False)
                ShowTabs(512, False)
                ShowTabs(1, True)

                If ChildID = IdFrmCalcoliTubi Then
                    ' For both calculations and summary, the File tab is activated first and the
                    ' calculations tab last, so the user lands on the calculations tab.
                    uecTabStrip.ActiveTab = RibbonTabFile
                    uecTabStrip.Refresh()
                    'Visualizzare pagine specifiche per l'impianto
                    ShowTabs(320, True)
                    Me.TabPanelImp_Calcoli.Visible = True
                    'pannello calcoli
                    Me.btnRicalcola.Visible = True
                    Me.btnCalcola.Visible = True

                    Me.btnDatiImpianto.Visible = True
                    Me.btnNumerazioneNodi.Enabled = True
                    'Memoriam illuminationem
                    _lastCmdSelected = ChildID
                    uecTabStrip.ActiveTab = RibbbonTabCalcoli
                    uecTabStrip.Refresh()
                ElseIf ChildID = idFrmRiepilogo Then
                    uecTabStrip.ActiveTab = RibbonTabFile
                    uecTabStrip.Refresh()
                    'Visualizzare pagine specifiche per l'impianto
                    ShowTabs(256, True)
                    Me.TabPanelImp_Calcoli.Visible = False
                    'pannello calcoli
                    Me.btnRicalcola.Visible = False
                    Me.btnCalcola.Visible = False

                    Me.btnDatiImpianto.Visible = False
                    Me.btnNumerazioneNodi.Enabled = False
                    'Memoriam illuminationem
                    _lastCmdSelected = ChildID
                    uecTabStrip.ActiveTab = RibbbonTabCalcoli
                    uecTabStrip.Refresh()
                ElseIf (uecTabStrip.ActiveTab.Tag = 256 OrElse uecTabStrip.ActiveTab.Tag = 64) Then
                    uecTabStrip.ActiveTab = RibbonTabFile
                    uecTabStrip.Refresh()
                End If
                mActiveWindow = ChildID
                Return MyBase.ShowChildForm(ChildID, bForce)
            End If
        End Function

        ''' <param name="max">Step massimo.</param>
        Public Sub StepProgressBar(max As Integer)
            ' The progress panel 1 position is read, then advanced by one, wrapping when it would
            ' exceed max. With max 10, position 9 becomes 10 and position 10 becomes 2, because
            ' the value is reset to 1 and then incremented.
            Dim mintNewValue As Integer

            sbIGA.GetProgressPos(1, mintNewValue)

            If mintNewValue + 1 > max Then
                mintNewValue = 1
            End If

            sbIGA.SetProgressPos(1, mintNewValue + 1)
        End Sub 'StepProgressBar

        ''' <summary>
        ''' The general data are loaded from the SQLite provider, and their unit, number format and
        ''' grid step are copied into the drawing fields. The window title is also set. Any
        ''' exception, including CDbl on a non-numeric grid step, yields False.
        ''' </summary>
        Protected Overrides Function ExistingProjectFolderOpened() As Boolean

            Dim mblnSuccess As Boolean = True
            Dim mrsTMP As OleDbDataReader = Nothing
            Dim mcmdTMP As OleDbCommand

            Try
                _mProjectDataGenerali.ProjectDataProvider.Load(_sqlDatabaseProvider)
                '*** unità di misura e formato numerico ***
                strUnits = _mProjectDataGenerali.IgaUnit
                strFormat = _mProjectDataGenerali.IgaNumberFormat
                dGridStep = CDbl(_mProjectDataGenerali.IgaGridStep)
                Me.Text = "TERMOSTRISCE - [" & _PrjManager.OriginalDocName & "]"

            Catch ex As Exception
                mblnSuccess = False
            Finally
                If Not mrsTMP Is Nothing Then mrsTMP.Close()
            End Try

            Return mblnSuccess

        End Function

        ''' <summary>
        ''' The result is Nothing when Load found no recent projects.
        ''' </summary>
        Protected Overrides Function FindMRUFrame() As ECUtils.FrameContainer
            Return mfrcMRU
        End Function

        ''' <summary>
        ''' Locking the temporary project succeeds exactly when the project database opens.
        ''' </summary>
        Protected Overrides Function CanLockTempProject() As Boolean

            Common.LogProvider.LogDebug(Me, "CanLockTempProject")

            Return OpenProjectDB()

        End Function

        ''' <summary>
        ''' The temporary project is always unlocked.
        ''' </summary>
        Protected Overrides Function MustUnlockTempProject() As Boolean
            Common.LogProvider.LogDebug(Me, "MustUnlockTempProject")
            Return True
        End Function


        ''' <summary>
        ''' The four child windows are created, and each one's CmdBarLinkCode ties it to a command
        ''' bar entry. The summary window is a table configurator in non-input mode that uses both
        ''' the project and archive SQLite providers. This method always returns True.
        ''' </summary>
        Protected Overrides Function NewCHILDForm() As Boolean
            mfrmCmdBar = New FrmCmdBar2014
            mfrmDatiGenerali = New frmDatiGenerali
            mfrmDatiGenerali.CmdBarLinkCode = IdFrmGenerale
            mfrmRisultati = New frmRisultati(Me)
            mfrmRisultati.CmdBarLinkCode = IdFrmCalcoliTubi
            mfrmRiepilogo = New frmConfiguratoreTabellare(Me)
            mfrmRiepilogo.IsInputMode = False

            mfrmRiepilogo.SqLiteDbManagerTmp = _sqlDatabaseProvider
            mfrmRiepilogo.SqLiteDbManagerArchivio = _sqlDatabaseProviderArchivio

            mfrmRiepilogo.CmdBarLinkCode = idFrmRiepilogo

            ECChilds.Add(mfrmCmdBar)
            ECChilds.Add(mfrmDatiGenerali)
            ECChilds.Add(mfrmRisultati)
            ECChilds.Add(mfrmRiepilogo)

            m_bClosingRisultati = False
            Return True
        End Function

        ''' <summary>
        ''' m_bShowFirstTime is True only during this show sequence.
        ''' </summary>
        Protected Overrides Function ShowCHILDForms() As Boolean

            ' m_bShowFirstTime stays True while the children are being docked and the general data
            ' command is selected.
            m_bShowFirstTime = True

            ' The command bar docks to the left, and the other three windows open as documents in
            ' creation order before the general data command is selected.
            mfrmCmdBar.Show(pnlMDI, ECDocking.DockState.DockLeft)

            mfrmDatiGenerali.Show(pnlMDI, ECDocking.DockState.Document)
            mfrmRisultati.Show(pnlMDI, ECDocking.DockState.Document)
            mfrmRiepilogo.Show(pnlMDI, ECDocking.DockState.Document)
            mfrmCmdBar.SelectCommand(IdFrmGenerale)

            m_bShowFirstTime = False
            ' Project commands are enabled only after every child window has been shown.
            handleOrbMenuAndQuickBtns(True)
            EnableProjectFormFunctionalities(True)

            Call SetCommandBar()


            Return True
        End Function

        ''' <summary>
        ''' The drawing unit, format and grid step are copied into the project data first, so that
        ''' they are saved with it. The data provider save runs before the base save, and the base
        ''' save always runs. Success requires both.
        ''' </summary>
        Protected Overrides Function SaveProject(AskFileName As Boolean, IsClosing As Boolean, ByRef CancelPressed As Boolean) As Boolean
            Dim rtado As OleDbCommand
            Dim mblnSuccess As Boolean

            Try
                ProjectDataGenerali.IgaUnit = strUnits
                ProjectDataGenerali.IgaNumberFormat = strFormat
                ProjectDataGenerali.IgaGridStep = Float2SQL(dGridStep.ToString)

                'aggiorno l'oggetto DatiGeneraliForm

                mblnSuccess = ProjectDataGenerali.ProjectDataProvider.Save(SqLiteDbManager)

                ' For example, when the data saves but the user cancels the base save, the result
                ' is False with CancelPressed True, so no error message appears.
                mblnSuccess = MyBase.SaveProject(AskFileName, IsClosing, CancelPressed) AndAlso mblnSuccess

                If mblnSuccess = False AndAlso CancelPressed = False Then
                    MessageBox.Show(My.Resources.LocalizedResources.strErrorSavingProject, My.Resources.LocalizedResources.strWarning, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                ' Progress panel 1 is reset after every save attempt that does not throw.
                Call sbIGA.ResetProgressState(1)

            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod().ToString()), ex)
            End Try
            Return mblnSuccess

        End Function


    End Class

End Namespace
