' Opens and closes the graphic network editor inside the main MDI window, and keeps the ribbon,
' command bars and status bar in step with it. ApriInputGrafico creates a temporary project, saves
' every child form, stores the project command bar's dock width and puts the editor's own command
' bar in its place. ChiudiInputGrafico reverses this: it stores the editor bar's width, restores
' the project layout and chooses which child form to show. Dock widths are kept in the user INI
' file under Settings as PRJDock and IGADock, and a negative value means the bar was auto-hidden.
' AggiornaIGAView rebuilds the IGAView copy of the work folder's IGA data and carries over the
' previous view angles and zoom, while the other members set ribbon buttons from the editor's
' state and pass insert commands on to the editor form.
Imports CALDATO.Termostrisce.UI.My.Resources
Imports ECApp.ECLib2.Language.Library
Imports System.Math
Imports CALDATO.Termostrisce.UI.Forms
Imports CALDATO.Termostrisce.Common.Common
Imports CALDATO.Termostrisce.Models
Imports System.Data.Entity
Imports System.IO
Imports System.Data.SQLite
Imports Valvano
Imports SBCore = CALDATO.Termostrisce.Core

Namespace Forms

Partial Public Class FrmMdi2014
    Inherits ECTemplate.ECMDIParent2014

#Region " Private Functions & Subs "


    ''' <summary>
    ''' The editor opens only when frmInputGrafico.CreateTempProject succeeds. If it fails, the new
    ''' form is disposed, the command bar selection moves back from the current command to the
    ''' previous one, and a warning is shown. On success the frame is disabled for the whole layout
    ''' switch and enabled again near the end.
    ''' </summary>
    Public Sub ApriInputGrafico()
        mfrmInputGrafico = New frmInputGrafico
        mfrmInputGrafico.ParentFrm = Me

        If (mfrmInputGrafico.CreateTempProject()) Then
            Dim oTmp As Object

            EnableDisable_Form(False)

            '' Update Children Form before open IGA
            ' Children save their data before the editor opens. An exception from any child is
            ' written to the console, and the children after it in the loop are still saved.
            For Each oTmp In Me.ECChilds
                Try
                    CType(oTmp, ECTemplate.ECMDIChild).SaveFormData()
                Catch ex As Exception
                    Console.Write("ERROR ---- frmMDI_2014.ApriInputGrafico: " & ex.Message & vbCrLf & vbCrLf)
                End Try
            Next

            '' if Rete has been modified, reload IGAView after Calcoli completion
            bReloadIGAView = False
            If Not IsNothing(mfrmRisultati) Then
                mfrmRisultati.CloseIGAView()
            End If


            ' The project command bar width is saved as PRJDock before the bar is hidden, negated
            ' when the bar is in any of the four auto-hide states, so ChiudiInputGrafico can
            ' restore both size and mode. For example, an auto-hidden bar 110 wide is stored as
            ' -110. A width within 0.001 of zero is not written, so the previous setting stays.
            Dim nWidth As Double = Me.pnlMDI.DockSideDims(ECDocking.DockState.DockLeft)
            Select Case (mfrmCmdBar.DockState)
                Case ECDocking.DockState.DockBottomAutoHide, ECDocking.DockState.DockLeftAutoHide, ECDocking.DockState.DockRightAutoHide, ECDocking.DockState.DockTopAutoHide
                    nWidth = -nWidth
            End Select
            If Abs(nWidth - 0.0) > 0.001 Then
                EcSystem.IniSet(Me.ManagerForm.INIClass.ININame, "Settings", "PRJDock", nWidth.ToString)
            End If

            ' The editor joins ECChilds, the same list whose members were saved above;
            ' ChiudiInputGrafico removes it again.
            mfrmInputGrafico.CmdBarLinkCode = Modules.mdlGlobals.IdFrmInputGrafico
            Me.ECChilds.Add(mfrmInputGrafico)

            mfrmCmdBarIGA = New FrmCmdBarIga
            SetupStatusBar(False)

            ' ShowTabs treats each tab's Tag as a bit mask. Groups 7, 64 and 256 are hidden and
            ' group 32 is shown. Because the show call runs last, a tab tagged with 32 and also
            ' with one of the hidden bits ends up visible.
            ShowTabs(7, False)
            ShowTabs(64, False)
            ShowTabs(256, False)
            ShowTabs(32, True)

            uecTabStrip.ActiveTab = RibbonTabHome

            uecTabStrip.Refresh()

            Dim nDock As ECDocking.DockState = ECDocking.DockState.DockLeft
            ' IGADock follows the same sign rule as PRJDock. A negative value docks the editor
            ' command bar as auto-hide at its absolute size, zero falls back to 200, and a missing
            ' key reads as the default 200. For example, -250 gives DockLeftAutoHide with portion
            ' 250. The same size is then applied to all four dock sides and to the bar's auto-hide
            ' portion.
            Dim nIGADock As Integer = EcSystem.IniGet(Me.ManagerForm.INIClass.ININame, "Settings", "IGADock", "200")
            If nIGADock <> 0 Then
                If nIGADock < 0 Then
                    nDock = ECDocking.DockState.DockLeftAutoHide
                    nIGADock = -nIGADock
                End If
            Else
                nIGADock = 200
            End If
            pnlMDI.DockBottomPortion = nIGADock
            pnlMDI.DockLeftPortion = nIGADock
            pnlMDI.DockRightPortion = nIGADock
            pnlMDI.DockTopPortion = nIGADock

            mfrmInputGrafico.IgaBkColor = ProjectDataGenerali.IgaBackgroundColor

            mfrmCmdBarIGA.AutoHidePortion = nIGADock
            ' The editor command bar is shown first, then the editor form is shown and focused,
            ' and only after that is the project command bar hidden.
            mfrmCmdBarIGA.Show(pnlMDI, nDock)
            mfrmInputGrafico.Show(pnlMDI)
            mfrmInputGrafico.Focus()
            mfrmCmdBar.Hide()

            Me.ShowHomeWindow = False

            Me.HandleQuickBtn(False)

            EnableDisable_Form(True)

            '' This is a preventive control, as CloseIGAView check if the view is already closed
            If Not IsNothing(mfrmRisultati) Then
                mfrmRisultati.CloseIGAView()
            End If
        Else
            mfrmInputGrafico.Dispose()
            mfrmInputGrafico = Nothing

            mfrmCmdBar.SetSelItem(mfrmCmdBar.SelectedCommand, False)
            mfrmCmdBar.SetSelItem(mfrmCmdBar.PreviousSelectedCommand, True)

            MessageBox.Show(strErr_Text_ErroreCreazioneProgetto, strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Works as the mirror of ApriInputGrafico. It saves the editor bar's width as IGADock
    ''' (negative when auto-hidden, not written when zero), restores the project bar from PRJDock,
    ''' then picks the child form to show. mfrmInputGrafico is removed from ECChilds, but the field
    ''' keeps its reference.
    ''' </summary>
    Public Sub ChiudiInputGrafico()
        Dim nDock As ECDocking.DockState
        Dim nPRJDock As Integer
        Dim nWidth As Double
        Dim bWide As Boolean

        EnableDisable_Form(False)

        nWidth = Me.pnlMDI.DockSideDims(ECDocking.DockState.DockLeft)
        Select Case (mfrmCmdBarIGA.DockState)
            Case ECDocking.DockState.DockBottomAutoHide, ECDocking.DockState.DockLeftAutoHide, ECDocking.DockState.DockRightAutoHide, ECDocking.DockState.DockTopAutoHide
                nWidth = -nWidth
        End Select
        If nWidth <> 0 Then
            EcSystem.IniSet(Me.ManagerForm.INIClass.ININame, "Settings", "IGADock", nWidth.ToString)
        End If

        nDock = ECDocking.DockState.DockLeft
        ' PRJDock is read with the same rules: missing or zero gives 110, and a negative value
        ' means auto-hide at its absolute size. For example, -110 saved by ApriInputGrafico gives
        ' DockLeftAutoHide with portion 110.
        nPRJDock = EcSystem.IniGet(Me.ManagerForm.INIClass.ININame, "Settings", "PRJDock", "110")
        If nPRJDock <> 0 Then
            If nPRJDock < 0 Then
                nDock = ECDocking.DockState.DockLeftAutoHide
                nPRJDock = -nPRJDock
            End If
        Else
            nPRJDock = 110
        End If

        Me.pnlMDI.DockBottomPortion = nPRJDock
        Me.pnlMDI.DockLeftPortion = nPRJDock
        Me.pnlMDI.DockRightPortion = nPRJDock
        Me.pnlMDI.DockTopPortion = nPRJDock
        mfrmCmdBar.AutoHidePortion = nPRJDock

        ' The bar uses its narrow layout only when the restored size equals CMD_BAR_TIGHT_WIDTH
        ' exactly; any other size gives the wide layout.
        bWide = True
        If nPRJDock = Modules.mdlGlobals.CMD_BAR_TIGHT_WIDTH Then bWide = False
        mfrmCmdBar.Wide = bWide

        EnableDisable_Form(True)
        mfrmCmdBarIGA.Close()
        Me.ECChilds.Remove(mfrmInputGrafico)
        mfrmCmdBar.Show(pnlMDI, nDock)

        SetupStatusBar(True)
        Me.ShowHomeWindow = True

        Me.HandleQuickBtn(True)

        mfrmCmdBar.SetSelItem(mfrmCmdBar.SelectedCommand, False)

        ' When the pipe calculation command is enabled, the calculation form is shown. If
        ' bReloadIGAView was set while editing, the plant is reset and the IGAView copy is rebuilt
        ' first, so the results view later loads the new network.
        If CmdBar.cmdCalcoliTubi.Enabled Then
            '' If Restay Changed, Reset Impianto and Calculate Data so it can be re-calculated
            If bReloadIGAView Then
                mfrmRisultati.ResetImpianto()

                AggiornaIGAView()
                EnableProjectFormFunctionalities(True)
            End If

            ShowChildForm(Modules.mdlGlobals.IdFrmCalcoliTubi, True)
            mfrmCmdBar.SetSelItem(Modules.mdlGlobals.IdFrmCalcoliTubi, True)

            ''L'utente ha confermato il calcolo, posso disegnare il circuito sull'IGAView
            If Me.m_bClosingRisultati = False Then

                ' The results panel is expanded and its IGA view reloaded only when the results
                ' form exists and m_bClosingRisultati is False.
                If Not IsNothing(mfrmRisultati) Then
                    mfrmRisultati.SplitContainer.Panel1Collapsed = False

                    'L'Orbiter 'e' avviato agganciato all'IGA
                    mfrmRisultati.LoadIGAView(False)
                End If

                RefreshConnection()
            End If
            ' The status bar is detached from the editor control only on this branch.
            sbIGA.SetIGACtrl(Nothing)
            sbIGA.Update()
        Else
            ' With the calculation command disabled, the last child form is shown again. The one
            ' exception is the calculation form itself, which is replaced by the general form.
            If Me.lastChildFormID = Modules.mdlGlobals.IdFrmCalcoliTubi Then
                ShowChildForm(Modules.mdlGlobals.IdFrmGenerale, True)
                mfrmCmdBar.SetSelItem(Modules.mdlGlobals.IdFrmGenerale, True)
            Else
                ShowChildForm(Me.lastChildFormID, True)
                mfrmCmdBar.SetSelItem(Me.lastChildFormID, True)
            End If
        End If

    End Sub

    Public Sub RefreshConnection()

    End Sub

    ''' <summary>
    ''' Rebuilds WorkDocFolder\IGAView\IGA from WorkDocFolder\IGA and does nothing when the source
    ''' folder is missing. The old copy's view settings are read from its IGA.ini, then the old
    ''' folder is deleted and the fresh data copied in. ParseIGAViewFloors resets the floor state,
    ''' and the saved settings are written back into the new IGA.ini.
    ''' </summary>
    Public Sub AggiornaIGAView()
        Dim dblAlphaAngle, dblBetaAngle, dblGammaAngle As System.Text.StringBuilder
        Dim strX1, strY1, strX2, strY2, strZind As System.Text.StringBuilder
        Dim FloorsViewCopied As Boolean = False
        Dim BkFiles() As FloorViewFiles = Nothing

        If Directory.Exists(Me.WorkDocFolder & "\IGA") Then
            FloorsViewCopied = False
            BkFiles = Nothing
            ' Each buffer has a capacity of 50, matching the size passed to
            ' GetPrivateProfileString, which truncates longer values to fit.
            dblAlphaAngle = New System.Text.StringBuilder(50)
            dblBetaAngle = New System.Text.StringBuilder(50)
            dblGammaAngle = New System.Text.StringBuilder(50)
            strX1 = New System.Text.StringBuilder(50)
            strY1 = New System.Text.StringBuilder(50)
            strX2 = New System.Text.StringBuilder(50)
            strY2 = New System.Text.StringBuilder(50)
            strZind = New System.Text.StringBuilder(50)

            If Directory.Exists(Me.WorkDocFolder & "\IGAView\IGA") Then
                '25/05/2014
                '-save th Angle For the flrors
                GetPrivateProfileString("IMPOSTAZIONI", "AlphaAngle", "0", dblAlphaAngle, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                GetPrivateProfileString("IMPOSTAZIONI", "BetaAngle", "0", dblBetaAngle, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                GetPrivateProfileString("IMPOSTAZIONI", "GammaAngle", "0", dblGammaAngle, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")

                '-Save Current ViewRect for the current IGA
                GetPrivateProfileString("IMPOSTAZIONI", "ViewX1", "0", strX1, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                GetPrivateProfileString("IMPOSTAZIONI", "ViewY1", "0", strY1, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                GetPrivateProfileString("IMPOSTAZIONI", "ViewX2", "0", strX2, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                GetPrivateProfileString("IMPOSTAZIONI", "ViewY2", "0", strY2, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")

                ''save Zoom on Z values
                GetPrivateProfileString("IMPOSTAZIONI", "ViewCoordZMult", "1", strZind, 50, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")

                ' SaveIGAViewFiles has to run before the delete, because it reads the floor list
                ' from the IGA.ini that is about to be removed.
                FloorsViewCopied = SaveIGAViewFiles(Me.WorkDocFolder & "\IGAView", Me.WorkDocFolder & "\IGAView\TMP", BkFiles)

                'Erase the folder IGA
                Directory.Delete(Me.WorkDocFolder & "\IGAView\IGA", True)
            End If

            'update the memory
            If Not Directory.Exists(Me.WorkDocFolder & "\IGAView") Then Directory.CreateDirectory(Me.WorkDocFolder & "\IGAView")
            ' The whole source tree is copied, including the floor subfolders; the result code
            ' from CopyFolder is not used here.
            CopyFolder(Me.WorkDocFolder & "\IGA", Me.WorkDocFolder & "\IGAView\IGA", "True")

            'Add the diffenet Deactivated layers
            ParseIGAViewFloors(Me.WorkDocFolder & "\IGAView\IGA")

            ' strZind has text only when the old settings were read above, since
            ' GetPrivateProfileString writes at least its default "1". On a first rebuild it stays
            ' empty, and the fresh IGA.ini keeps its own view values.
            If Directory.Exists(Me.WorkDocFolder & "\IGAView\IGA") AndAlso strZind.Length > 0 Then
                WritePrivateProfileString("IMPOSTAZIONI", "AlphaAngle", dblAlphaAngle.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                WritePrivateProfileString("IMPOSTAZIONI", "BetaAngle", dblBetaAngle.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                WritePrivateProfileString("IMPOSTAZIONI", "GammaAngle", dblGammaAngle.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")

                WritePrivateProfileString("IMPOSTAZIONI", "ViewX1", strX1.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                WritePrivateProfileString("IMPOSTAZIONI", "ViewY1", strY1.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                WritePrivateProfileString("IMPOSTAZIONI", "ViewX2", strX2.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
                WritePrivateProfileString("IMPOSTAZIONI", "ViewY2", strY2.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")

                WritePrivateProfileString("IMPOSTAZIONI", "ViewCoordZMult", strZind.ToString, Me.WorkDocFolder & "\IGAView\IGA\IGA.ini")
            End If

            ' FloorsViewCopied is True only when the old IGA.ini listed at least one floor and was
            ' parsed without error. In that case the TMP tree built by SaveIGAViewFiles is copied
            ' over IGAView, so TMP\IGA\PIANO<n> lands at IGAView\IGA\PIANO<n>.
            If FloorsViewCopied Then
                'Copy BU of the TMP
                CopyFolder(Me.WorkDocFolder & "\IGAView\TMP", Me.WorkDocFolder & "\IGAView", "True")
            End If

            ' TMP is removed in every case; a failure here is only written to the console, so the
            ' rebuild still finishes.
            Try
                'Erase TMP
                If Directory.Exists(Me.WorkDocFolder & "\IGAView\TMP") Then
                    Directory.Delete(Me.WorkDocFolder & "\IGAView\TMP", True)
                End If
            Catch ex As Exception
                Console.Write("ERROR ---- frmMDI_2014.AggiornaIGAView: " & ex.Message & vbCrLf & vbCrLf)
            End Try


        End If

    End Sub


    ''' <summary>
    ''' Walks the floors listed in IGAViewFolder\IGA\IGA.ini. PIANI gives the count, each section
    ''' PIANO&lt;i&gt; holds an ID, and the floor's folder is named PIANO&lt;ID&gt;. For each ID
    ''' above zero whose folder exists, an empty folder of the same name is created under
    ''' IGATempFolder\IGA and an entry with that name is appended to BkFiles. The function returns
    ''' True once at least one floor section was visited, and False when PIANI is zero or when a
    ''' count or ID is not a number.
    ''' </summary>
    Private Function SaveIGAViewFiles(IGAViewFolder As String, IGATempFolder As String, ByRef BkFiles() As FloorViewFiles) As Boolean
        Dim iID, iCount As Integer
        Dim strFolder, strIni As String
        Dim strFloor As System.Text.StringBuilder
        Dim bReturn As Boolean = False

        strIni = IGAViewFolder & "\IGA\IGA.ini"
        strFloor = New System.Text.StringBuilder(10)

        ' A missing PIANI reads as "0", so the loop does not run and the result stays False.
        GetPrivateProfileString("IMPOSTAZIONI", "PIANI", "0", strFloor, 10, strIni)
        Try
            iCount = Convert.ToInt32(strFloor.ToString)
            For iID = 1 To iCount
                strFolder = "PIANO" & iID.ToString
                strFloor = New System.Text.StringBuilder(255)
                GetPrivateProfileString(strFolder, "ID", "-1", strFloor, 255, strIni)

                ' A missing ID reads as -1, so that floor is skipped. For example, PIANI=2 with
                ' [PIANO1] ID=5 and [PIANO2] ID=-1 handles only the folder PIANO5.
                If Convert.ToInt32(strFloor.ToString) > 0 Then
                    strFolder = "PIANO" & strFloor.ToString

                    If Directory.Exists(IGAViewFolder & "\IGA\" & strFolder) Then
                        ' Errors while creating the folder or the entry are swallowed, so only
                        ' that floor is skipped and the return value is not affected.
                        Try
                            Directory.CreateDirectory(IGATempFolder & "\IGA\" & strFolder)

                            ' BkFiles grows by one slot for each saved floor. ReDim Preserve keeps
                            ' the earlier entries, and when the caller passed Nothing the first
                            ' floor creates an array with a single slot.
                            If Not IsNothing(BkFiles) Then
                                ReDim Preserve BkFiles(UBound(BkFiles) + 1)
                            Else
                                ReDim BkFiles(0)
                            End If

                            If IsNothing(BkFiles(UBound(BkFiles))) Then
                                BkFiles(UBound(BkFiles)) = New FloorViewFiles
                            End If
                            BkFiles(UBound(BkFiles)).FloorFolderName = strFolder

                        Catch ex As Exception

                        End Try
                    End If
                End If

                bReturn = True
            Next
        Catch ex As Exception
            bReturn = False
        End Try

        Return bReturn

    End Function


    ''' <summary>
    ''' Resets floor state in the freshly copied IGA.ini. For each floor whose PIANO&lt;ID&gt;
    ''' folder exists, its PIANO&lt;i&gt; section gets FloorActive 0, FloorVisible 1 and
    ''' DisabledDBColorIdx -1. As in SaveIGAViewFiles, the keys go into the section numbered by
    ''' position while the folder is named by ID.
    ''' </summary>
    Private Sub ParseIGAViewFloors(IGAViewFolder As String)
        Dim iID, iCount As Integer
        Dim strFolder, strFloorFolder, strIni As String
        Dim strFloor As System.Text.StringBuilder

        strIni = IGAViewFolder & "\IGA.ini"
        strFloor = New System.Text.StringBuilder(10)

        GetPrivateProfileString("IMPOSTAZIONI", "PIANI", "0", strFloor, 10, strIni)
        Try
            iCount = Convert.ToInt32(strFloor.ToString)
            For iID = 1 To iCount
                strFolder = "PIANO" & iID.ToString
                strFloor = New System.Text.StringBuilder(255)
                GetPrivateProfileString(strFolder, "ID", "-1", strFloor, 255, strIni)

                If Convert.ToInt32(strFloor.ToString) > 0 Then
                    strFloorFolder = "PIANO" & strFloor.ToString

                    If Directory.Exists(IGAViewFolder & "\" & strFloorFolder) Then
                        '-Set FloorActive to 0
                        WritePrivateProfileString(strFolder, "FloorActive", "0", strIni)

                        '-Set FloorVisible to 1 !!!
                        WritePrivateProfileString(strFolder, "FloorVisible", "1", strIni)

                        '-Set DisabledDBColorIdx to -1
                        WritePrivateProfileString(strFolder, "DisabledDBColorIdx", "-1", strIni)

                        'Delete TERMO.DBF and Rename TERMO_BK.DBF in TERMO.DBF
                        If File.Exists(IGAViewFolder & "\" & strFloorFolder & "\" & "TERMO_BK.DBF") Then
                            ' When TERMO_BK.DBF exists, TERMO.DBF and TERMO.NDX are replaced by
                            ' their _BK copies. File.Delete does nothing when its target is
                            ' absent. Any exception here, or from a non-numeric count or ID, ends
                            ' the whole loop without a report, so later floors keep their old
                            ' values.
                            File.Delete(IGAViewFolder & "\" & strFloorFolder & "\" & "TERMO.DBF")
                            File.Move(IGAViewFolder & "\" & strFloorFolder & "\" & "TERMO_BK.DBF", IGAViewFolder & "\" & strFloorFolder & "\" & "TERMO.DBF")

                            'Delete TERMO.NDX and Rename TERMO_BK.NDX in TERMO.NDX
                            File.Delete(IGAViewFolder & "\" & strFloorFolder & "\" & "TERMO.NDX")
                            File.Move(IGAViewFolder & "\" & strFloorFolder & "\" & "TERMO_BK.NDX", IGAViewFolder & "\" & strFloorFolder & "\" & "TERMO.NDX")
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies a folder tree recursively and reports the outcome as a code. It returns 0 on success,
    ''' 1 when the source is missing, 2 when the destination exists and overwrite is the text
    ''' "False", and -1 when an exception is caught and logged. Any other overwrite text, including
    ''' "True", copies into an existing destination. Codes from the nested calls for subfolders are
    ''' not passed back up.
    ''' </summary>
    Private Function CopyFolder(ByVal sourceFolderPath As String, _
          ByVal destinationFolderPath As String, ByVal overwrite As String) As Integer

        Dim fi As FileInfo
        Dim di As DirectoryInfo
        ' Assume success.
        Dim result As Integer = 0
        Try
            ' Check out whether the source folder is 
            ' existing or not. 
            If Directory.Exists(sourceFolderPath) Then
                If Directory.Exists(destinationFolderPath) And overwrite = "False" Then
                    ' If destination folder exists, 
                    ' and overwrite is false, then 
                    ' do not copy files,
                    ' and return 2 as result.
                    result = 2
                    Exit Try
                Else

                    ' Create the destination folder 
                    ' if appropriate.
                    If Not Directory.Exists(destinationFolderPath) Then
                        Directory.CreateDirectory(destinationFolderPath)
                    End If

                    ' Get all the files in this directory
                    ' and place them in the destination folder.
                    For Each fi In New DirectoryInfo(sourceFolderPath).GetFiles
                        fi.CopyTo(destinationFolderPath & "\\" & fi.Name)
                    Next fi

                    ' Copy all the subfolders in the directory
                    ' by using recursion.
                    For Each di In New DirectoryInfo(sourceFolderPath).GetDirectories
                        CopyFolder(di.FullName, destinationFolderPath & "\\" & di.Name, overwrite)
                    Next di

                End If
            Else
                ' If source folder does not exist,
                ' return 1 as result.
                result = 1
            End If
        Catch ex As Exception
            Console.Write("ERROR ---- frmMDI_2014.CopyFolder: " & ex.Message & vbCrLf & vbCrLf)
            result = -1
        End Try
        Return result

    End Function

    ''' <summary>
    ''' Enables or disables the editor panel, the ribbon, the project command bar and the editor
    ''' command-bar panel together; callers wrap each layout switch in a False/True pair. The editor
    ''' members are checked for Nothing because ApriInputGrafico calls this with False before it
    ''' creates mfrmCmdBarIGA.
    ''' </summary>
    Public Sub EnableDisable_Form(ByVal enable As Boolean)

        If Me.mfrmInputGrafico IsNot Nothing Then Me.mfrmInputGrafico.PanelIGA.Enabled = enable
        Me.uecTabStrip.Enabled = enable
        Me.mfrmCmdBar.Enabled = enable
        If Me.mfrmCmdBarIGA IsNot Nothing Then Me.mfrmCmdBarIGA.pnlContainer.Enabled = enable

    End Sub

    ''' <summary>
    ''' Adds status bar item 2 with width 150 and fixed text when Show is True, and removes it
    ''' otherwise.
    ''' </summary>
    Public Sub SetupLinkStatusBar(ByVal Show As Boolean)
        If Show Then
            sbIGA.AddSBItem(2, 1, 8, 1, 150)
            sbIGA.SetSBItemText(2, ("www.vendor.example"))
        Else
            sbIGA.RemoveSBItem(2)
        End If
    End Sub

    ''' <summary>
    ''' Removes items 1 and 2 while the editor is open (False) and adds them back when it closes
    ''' (True), then passes the same flag to SetupLinkStatusBar, which acts on item 2 again.
    ''' </summary>
    Private Sub SetupStatusBar(ByVal Show As Boolean)

        If Not Show Then
            sbIGA.RemoveSBItem(1)
            sbIGA.RemoveSBItem(2)
        Else
            sbIGA.AddSBItem(1, 0, 5, 0, 400)
            sbIGA.AddSBItem(2, 1, 8, 1, 150)
            sbIGA.SetSBItemText(2, ("www.vendor.example"))
        End If

        SetupLinkStatusBar(Show)

    End Sub

    ''' <summary>
    ''' Each tab's Tag is converted with CInt and ANDed with GroupID, and any shared bit counts as a
    ''' match. For example, Tag 5 with GroupID 7 gives 5, so the tab is set; Tag 8 gives 0 and is
    ''' left alone. A Tag of Nothing converts to 0 and never matches, while non-numeric Tag text
    ''' makes CInt throw.
    ''' </summary>
    Public Sub ShowTabs(ByVal GroupID As Integer, ByVal Show As Boolean)
        For Each rbTab As RibbonTab In uecTabStrip.Tabs
            If CInt(rbTab.Tag) And GroupID Then
                rbTab.Visible = Show
            End If
        Next

    End Sub

#End Region

    Private Sub btnChiudiIGA_Click(sender As Object, e As EventArgs) Handles btnChiudiIGA.Click
        mfrmInputGrafico.FormCloseAllowed = True
        mfrmInputGrafico.Close()
    End Sub

    Private Sub btnGestPiani_Click(sender As Object, e As EventArgs) Handles btnGestPiani.Click
        Me.tmrFocus.Enabled = True
        mfrmInputGrafico.IGARete.IGAGestFloors(0)

    End Sub


    ''' <summary>
    ''' Returns an empty string when the key is not in the user INI file.
    ''' </summary>
    Public Function ReadUserConfig(ConfigGrp As String, ConfigKey As String) As String
        Return EcSystem.IniGet(Me.ManagerForm.INIClass.ININame, ConfigGrp, ConfigKey, "")
    End Function

    ''' <summary>
    ''' Always returns 0, whatever IniSet does.
    ''' </summary>
    Public Function SaveUserConfig(ConfigGrp As String, ConfigKey As String, ConfigVal As String) As Integer
        EcSystem.IniSet(Me.ManagerForm.INIClass.ININame, ConfigGrp, ConfigKey, ConfigVal)
        Return 0
    End Function

    Private Sub cmdDettagli_Click(sender As Object, e As EventArgs)
        Dim frm As frmRisultati = Me.mfrmRisultati
        If frm Is Nothing Then Exit Sub


    End Sub

    ''' <summary>
    ''' Only IGA_NO_WORK and IGA_NORMAL_VIEW change the ribbon; any other status leaves every button
    ''' as it is. NO_WORK disables the editing, view and zoom buttons. NORMAL_VIEW enables them, but
    ''' cut, copy, paste, delete, undo and zoom-undo follow the editor's current selection,
    ''' clipboard and undo counts.
    ''' </summary>
    Public Sub IGAWorkStatusChanged(ByVal NewWorkStatus As Integer)

        Select Case (NewWorkStatus)
            Case ObriMex.enumIGAWorkStatus.IGA_NO_WORK
                btnGridOsnap.Enabled = False
                btnGestLayers.Enabled = False

                btnMisura.Enabled = False

                btnCut.Enabled = False
                btnCopy.Enabled = False
                btnPaste.Enabled = False
                btnDelete.Enabled = False

                btnUndo.Enabled = False

                btn3DOrbit.Enabled = False
                btnPlantView.Enabled = False
                btnChooseView.Enabled = False

                btnZoomIn.Enabled = False
                btnZoomOUT.Enabled = False
                btnZoomALL.Enabled = False
                btnZoomWINDOW.Enabled = False
                btnZoomUNDO.Enabled = False

                ' NO_WORK passes the flag pair (0, 1) to both editor command-bar groups.
                mfrmCmdBarIGA.cmdBar.EnableFolder(Modules.mdlGlobals.IGA_CmdBar_EdificioGrp, 0, 1)
                mfrmCmdBarIGA.cmdBar.EnableFolder(Modules.mdlGlobals.IGA_CmdBar_GraficaGrp, 0, 1)

            Case ObriMex.enumIGAWorkStatus.IGA_NORMAL_VIEW
                btnGridOsnap.Enabled = True
                btnGestLayers.Enabled = True

                btnMisura.Enabled = True

                btnCut.Enabled = mfrmInputGrafico.IGARete.IGAIsSomethingSelected = ObriMex.enumIGAStatus.IGA_ON
                btnCopy.Enabled = mfrmInputGrafico.IGARete.IGAIsSomethingSelected = ObriMex.enumIGAStatus.IGA_ON
                btnPaste.Enabled = mfrmInputGrafico.IGARete.IGAIsSomethingCopied = ObriMex.enumIGAStatus.IGA_ON
                btnDelete.Enabled = mfrmInputGrafico.IGARete.IGACanDeleteSelection = ObriMex.enumIGAStatus.IGA_ON

                btnUndo.Enabled = mfrmInputGrafico.IGARete.IGAGetNumUndo() > 0

                btn3DOrbit.Enabled = True
                btnPlantView.Enabled = True
                ' Plan view shows as checked only while the editor's active 3D view is
                ' IGA_3DViewAlto.
                btnPlantView.Checked = (mfrmInputGrafico.IGARete.IGAGetActive3DView = ObriMex.enumIGAView.IGA_3DViewAlto)
                btnChooseView.Enabled = True

                btnZoomIn.Enabled = True
                btnZoomOUT.Enabled = True
                btnZoomALL.Enabled = True
                btnZoomWINDOW.Enabled = True
                btnZoomUNDO.Enabled = mfrmInputGrafico.IGARete.IGAGetNumZoomUndo() > 0

                ' In normal view the two groups get different flag pairs: (1, 0) for the building
                ' group and (1, 1) for the graphics group.
                mfrmCmdBarIGA.cmdBar.EnableFolder(Modules.mdlGlobals.IGA_CmdBar_EdificioGrp, 1, 0)
                mfrmCmdBarIGA.cmdBar.EnableFolder(Modules.mdlGlobals.IGA_CmdBar_GraficaGrp, 1, 1)

        End Select

    End Sub

    ''' <summary>
    ''' Disables the calculation, numbering, measure and editing buttons while the orbiter is
    ''' active; OrbiterOff turns them back on.
    ''' </summary>
    Public Sub OrbiterOn()
        btnCalcola.Enabled = False
        btnRicalcola.Enabled = False
        btnNumerazioneNodi.Enabled = False
        btnMisura.Enabled = False
        btnUndo.Enabled = False
        btnCopy.Enabled = False
        btnCut.Enabled = False
        btnPaste.Enabled = False
        btnDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Calculation, numbering and measure are always enabled again. Undo, cut, copy, paste and
    ''' delete are worked out again from the editor's state only when the editor exists and is
    ''' visible; otherwise they stay disabled, as OrbiterOn left them.
    ''' </summary>
    Public Sub OrbiterOff()
        btnCalcola.Enabled = True
        btnRicalcola.Enabled = True
        btnNumerazioneNodi.Enabled = True
        btnMisura.Enabled = True
        '------------------------
        'aggiornamento pulsanti
        '------------------------
        If Not IsNothing(mfrmInputGrafico) Then
            If mfrmInputGrafico.Visible Then
                Me.btnUndo.Enabled = (mfrmInputGrafico.IGARete.IGAGetNumUndo > 0)
                Me.btnCut.Enabled = (mfrmInputGrafico.IGARete.IGAIsSomethingSelected() = ObriMex.enumIGAStatus.IGA_ON)
                Me.btnCopy.Enabled = (mfrmInputGrafico.IGARete.IGAIsSomethingSelected() = ObriMex.enumIGAStatus.IGA_ON)
                Me.btnPaste.Enabled = (mfrmInputGrafico.IGARete.IGAIsSomethingCopied() = ObriMex.enumIGAStatus.IGA_ON)
                Me.btnDelete.Enabled = (mfrmInputGrafico.IGARete.IGACanDeleteSelection() = ObriMex.enumIGAStatus.IGA_ON)

            End If
        End If
    End Sub

#Region "btnInsert ButtonItems "
    ''' <summary>
    ''' Each insert command is passed unchanged to the editor form, with Gruppo passed through as-is
    ''' for the segment inserts. They need mfrmInputGrafico to be set, as ApriInputGrafico does.
    ''' </summary>
    Public Sub InsertNewPerimEdificio()
        mfrmInputGrafico.InsertNewPerimEdificio()
    End Sub

    Public Sub InsertNewZonaEdificio()
        mfrmInputGrafico.InsertNewZonaEdificio()
    End Sub
    Public Sub InsertNewUnitaSbarramento()
        mfrmInputGrafico.InsertNewUnitaSbarramento()
    End Sub

    Public Sub InsertNewPIniRete()
        mfrmInputGrafico.InsertNewPIniRete()
    End Sub

    Public Sub InsertNewTrattoComune(Gruppo As Integer)
        mfrmInputGrafico.InsertNewTrattoComune(Gruppo)
    End Sub

    Public Sub InsertNewTrattoCaldo(Gruppo As Integer)
        mfrmInputGrafico.InsertNewTrattoCaldo(Gruppo)
    End Sub

    Public Sub InsertNewTrattoFreddo(Gruppo As Integer)
        mfrmInputGrafico.InsertNewTrattoFreddo(Gruppo)
    End Sub

#End Region


End Class

End Namespace
