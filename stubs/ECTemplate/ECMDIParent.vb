' Stand-in for the maker's main-window template (ECTemplate.ECMDIParent): the project life cycle (new,
' open, save, close in a temporary work folder packed into the project file), the home page and the
' hooks the program's window overrides.
Imports System.ComponentModel
Imports System.IO.Compression
Imports ECUtils

Namespace ECTemplate

    Public Class QuickButtonClickEventArgs
        Inherits EventArgs

        Public Sub New(index As Integer)
            QuickButtonIndex = index
        End Sub

        Public ReadOnly Property QuickButtonIndex As Integer
    End Class

    Public Class HomeCloseClickEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>A button of the window's quick strip (0 New, 1 Open, 2 Save); joined to a ribbon's
    ''' quick-access item, it is enabled only while that item is too.</summary>
    Public Class QuickButton
        Friend ReadOnly Button As ToolStripButton
        Private _enabled As Boolean = True
        Private _ribbonItem As RibbonItem

        Friend Sub New(text As String)
            Button = New ToolStripButton(text)
        End Sub

        Public Property QBEnabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                ShowEnabled()
            End Set
        End Property

        Friend WriteOnly Property RibbonItem As RibbonItem
            Set(value As RibbonItem)
                _ribbonItem = value
                AddHandler value.EnabledChanged, AddressOf ShowEnabled
                ShowEnabled()
            End Set
        End Property

        Private Sub ShowEnabled()
            Button.Enabled = _enabled AndAlso (_ribbonItem Is Nothing OrElse _ribbonItem.Enabled)
        End Sub
    End Class

    ''' <summary>A list whose items are placed on the home page as they are added.</summary>
    Public Class ECHomeItems(Of T As Control)
        Inherits ObjectModel.Collection(Of T)

        Private ReadOnly _added As Action(Of T)

        Friend Sub New(added As Action(Of T))
            _added = added
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _added(item)
        End Sub
    End Class

    Public Class ECMDIParent
        Inherits Form

        Public Enum eFormLayout
            None = 0
            Normal = 1
            applicazioneStandard = 2
            elButtonedDocking = 3
        End Enum

        Private Const NewProjectName As String = "Nuovo progetto"

        Protected _ManagerForm As ECAppManager
        Protected _PrjManager As New ECProjectManager()
        Private _tmp As ECTmpProject
        Private _baseTitle As String
        Private _showHome As Boolean = True
        Private _homeRequested As Boolean
        Private _homeClose As ActionShortCut
        Private ReadOnly _strip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly _homeButton As New ToolStripButton("Home")
        Private ReadOnly _status As New StatusStrip With {.Visible = False}
        Private ReadOnly _statusLink As New ToolStripStatusLabel With {.IsLink = True, .Spring = True, .TextAlign = ContentAlignment.MiddleRight}
        Private ReadOnly _homePage As New Panel With {.Dock = DockStyle.Fill, .BackColor = Color.WhiteSmoke, .Visible = False}
        Private ReadOnly _homeLeft As New Panel With {.Dock = DockStyle.Left, .Width = 380, .BackColor = Color.FromArgb(43, 87, 154), .ForeColor = Color.White}
        Private ReadOnly _homeRight As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Private ReadOnly _tips As New ToolTip()

        Public Event HOMEActionClick(sender As Object, e As FrameControlClickEventArgs)
        Public Event HOMEMRUClick(sender As Object, e As FrameControlClickEventArgs)
        Public Event HOMECloseClick(sender As Object, e As HomeCloseClickEventArgs)
        Public Event BtnHomeClicked(sender As Object, e As EcRibbonStyle.StripBntPressedEventArgs)
        Public Event QuickButtonClick(sender As Object, e As QuickButtonClickEventArgs)

        Public Sub New()
            ECChilds = New List(Of ECMDIChild)
            HOMEControls = New ECHomeItems(Of ActionShortCut)(AddressOf AddHomeControl)
            MDIFrames = New ECHomeItems(Of FrameContainer)(AddressOf AddHomeFrame)
            QuickButtons = New List(Of QuickButton) From {New QuickButton("Nuovo"), New QuickButton("Apri"), New QuickButton("Salva")}
            AddHandler _homeButton.Click, AddressOf HomeButton_Click
            _strip.Items.Add(_homeButton)
            _strip.Items.Add(New ToolStripSeparator())
            For i = 0 To QuickButtons.Count - 1
                Dim index = i
                AddHandler QuickButtons(i).Button.Click, Sub() RaiseEvent QuickButtonClick(Me, New QuickButtonClickEventArgs(index))
                _strip.Items.Add(QuickButtons(i).Button)
            Next
            AddHandler _statusLink.Click, Sub() If StatusBarLinkURL <> "" Then Valvano.EcSystem.OpenApps(StatusBarLinkURL)
            _status.Items.Add(_statusLink)
            _homePage.Controls.Add(_homeRight)
            _homePage.Controls.Add(_homeLeft)
            Controls.Add(_homePage)
            Controls.Add(_strip)
            Controls.Add(_status)
        End Sub

#Region "Properties"
        Public Property ManagerForm As ECAppManager
            Get
                Return _ManagerForm
            End Get
            Set(value As ECAppManager)
                _ManagerForm = value
            End Set
        End Property

        ''' <summary>The temporary folder the open project is unpacked into; "" with no project.</summary>
        Public ReadOnly Property WorkDocFolder As String
            Get
                Return If(_tmp Is Nothing, "", _tmp.WorkFolder)
            End Get
        End Property

        Public Property Modified As Boolean
        Public Property FormLayout As eFormLayout = eFormLayout.applicazioneStandard
        Public Property DefaultWidth As Integer = 1024
        Public Property DefaultHeight As Integer = 768
        Public Property HelpTopic As String = ""
        Public Property HelpFileName As String = ""
        Public Property UserManualFileName As String = ""
        Public Property MasterFileName As String = ""
        Public Property StatusBarLinkURL As String = ""

        Public ReadOnly Property ECChilds As List(Of ECMDIChild)
        Public ReadOnly Property HOMEControls As ECHomeItems(Of ActionShortCut)
        Public ReadOnly Property MDIFrames As ECHomeItems(Of FrameContainer)
        Public ReadOnly Property QuickButtons As List(Of QuickButton)

        Public Property StatusBarLinkText As String
            Get
                Return _statusLink.Text
            End Get
            Set(value As String)
                _statusLink.Text = value
            End Set
        End Property

        Public Property ShowStatusBar As Boolean
            Get
                Return _status.Visible
            End Get
            Set(value As Boolean)
                _status.Visible = value
            End Set
        End Property

        ''' <summary>When False (an editor holds the window) the home button raises BtnHomeClicked
        ''' instead of showing the home page.</summary>
        Public Property ShowHomeWindow As Boolean
            Get
                Return _showHome
            End Get
            Set(value As Boolean)
                _showHome = value
                UpdateHome()
            End Set
        End Property

        ''' <summary>The shortcut at the bottom of the home page's column; it raises HOMECloseClick.</summary>
        Public Property HOMEClose As ActionShortCut
            Get
                Return _homeClose
            End Get
            Set(value As ActionShortCut)
                If _homeClose IsNot Nothing Then
                    RemoveHandler _homeClose.FrameControlClick, AddressOf HomeClose_Click
                    _homeLeft.Controls.Remove(_homeClose)
                End If
                _homeClose = value
                If value Is Nothing Then Return
                value.Bounds = New Rectangle(30, _homeLeft.Height - 50, 320, 32)
                value.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
                AddHandler value.FrameControlClick, AddressOf HomeClose_Click
                _homeLeft.Controls.Add(value)
            End Set
        End Property

        Friend ReadOnly Property HasProject As Boolean
            Get
                Return _PrjManager.ProjectOpened
            End Get
        End Property

        Friend ReadOnly Property ProjectFile As String
            Get
                Return _PrjManager.OriginalDocFile
            End Get
        End Property
#End Region

#Region "Project life cycle"
        ''' <summary>Creates a project in a new temporary folder; when this window already holds one,
        ''' in a new window.</summary>
        Protected Overridable Function NewProject() As Boolean
            If _PrjManager.ProjectOpened Then
                If _ManagerForm Is Nothing Then Return False
                Return _ManagerForm.ShowNewMDI().StartNewProject()
            End If
            Return StartNewProject()
        End Function

        Friend Function StartNewProject() As Boolean
            If Not TakeWorkFolder() Then Return False
            SetProjectTitle()
            If Not (CanLockTempProject() AndAlso NewCHILDForm()) Then Return Discard(True)
            Return ProjectShown(False)
        End Function

        ''' <summary>Asks for a project file and opens it; returns its path, "" when cancelled or not
        ''' opened.</summary>
        Public Function OpenProject() As String
            Using dlg As New OpenFileDialog With {.Filter = ProjectFilter(), .Title = AppName()}
                If Directory.Exists(PathLavori()) Then dlg.InitialDirectory = PathLavori()
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return ""
                Return If(OpenProject(dlg.FileName), dlg.FileName, "")
            End Using
        End Function

        ''' <summary>Unpacks the project file into a new temporary folder and shows it; a project already
        ''' open in a window is brought to the front there, and a window holding another project opens
        ''' it in a new window.</summary>
        Public Overridable Function OpenProject(ProjectPath As String) As Boolean
            If String.IsNullOrEmpty(ProjectPath) OrElse Not File.Exists(ProjectPath) Then
                MessageBox.Show("Il progetto non esiste:" & vbCrLf & ProjectPath, AppName(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            If _ManagerForm IsNot Nothing Then
                Dim holder = _ManagerForm.WindowWith(ProjectPath)
                If holder IsNot Nothing Then
                    holder.Activate()
                    Return True
                End If
            End If
            If _PrjManager.ProjectOpened Then
                If _ManagerForm Is Nothing Then Return False
                Return _ManagerForm.ShowNewMDI().OpenProject(ProjectPath)
            End If
            If Not TakeWorkFolder() Then Return False
            Try
                Valvano.EcSystem.Unzip(ProjectPath, WorkDocFolder)
            Catch ex As Exception
                MessageBox.Show("Il progetto non può essere aperto:" & vbCrLf & ProjectPath & vbCrLf & ex.Message, AppName(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return Discard(True)
            End Try
            _PrjManager.OriginalDocFile = ProjectPath
            _tmp.OriginalDocFile = ProjectPath
            _tmp.Save()
            SetProjectTitle()
            If Not (CanLockTempProject() AndAlso ExistingProjectFolderOpened() AndAlso NewCHILDForm()) Then Return Discard(True)
            If _ManagerForm IsNot Nothing Then _ManagerForm.INIClass.AddMRU(ProjectPath)
            Return ProjectShown(False)
        End Function

        ''' <summary>Reopens a work folder left behind by a process that ended (in a new window when this
        ''' one holds a project); the project counts as modified.</summary>
        Public Overridable Function OpenLeftOpenProject(Prj As ECTmpProject) As Boolean
            If _PrjManager.ProjectOpened Then
                If _ManagerForm Is Nothing Then Return False
                Return _ManagerForm.ShowNewMDI().OpenLeftOpenProject(Prj)
            End If
            _tmp = Prj
            _tmp.Save()
            _PrjManager.OriginalDocFile = If(File.Exists(Prj.OriginalDocFile), Prj.OriginalDocFile, "")
            SetProjectTitle()
            If Not (CanLockTempProject() AndAlso ExistingProjectFolderOpened() AndAlso NewCHILDForm()) Then Return Discard(False)
            Return ProjectShown(True)
        End Function

        ''' <summary>Packs the work folder into the project file; asks a name (and goes through
        ''' SaveProjectAs) when AskFileName is set or the project has none yet.</summary>
        Protected Overridable Function SaveProject(AskFileName As Boolean, IsClosing As Boolean, ByRef CancelPressed As Boolean) As Boolean
            CancelPressed = False
            If Not _PrjManager.ProjectOpened Then Return False
            For Each child In ECChilds.ToArray()
                If Not child.IsDisposed AndAlso Not child.SaveFormData() Then Return False
            Next
            If AskFileName OrElse _PrjManager.OriginalDocFile = "" Then
                Dim file = AskProjectFile()
                If file = "" Then
                    CancelPressed = True
                    Return False
                End If
                Return SaveProjectAs(file, IsClosing)
            End If
            Return PackProject(_PrjManager.OriginalDocFile)
        End Function

        Protected Overridable Function SaveProjectAs(ProjectFile As String, IsClosing As Boolean) As Boolean
            Return PackProject(ProjectFile)
        End Function

        ''' <summary>True stops the caller (a close or a new project): the user cancelled or the save
        ''' failed.</summary>
        Protected Overridable Function ProjectModified() As Boolean
            If Not Modified Then Return False
            Select Case MessageBox.Show("Il progetto è stato modificato. Salvare le modifiche?", AppName(), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    Dim cancelled As Boolean
                    Return Not SaveProject(False, True, cancelled)
                Case DialogResult.Cancel
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>Closes the open project: asks about changes (ProjectModified), closes the child
        ''' forms and deletes the work folder when MustUnlockTempProject allows it.</summary>
        Protected Overridable Function CloseProject() As Boolean
            If Not _PrjManager.ProjectOpened Then Return True
            If ProjectModified() Then Return False
            If Not CloseChildren() Then Return False
            _PrjManager.UnlockPrjFile()
            If MustUnlockTempProject() Then _tmp.Delete()
            Modified = False
            _homeRequested = False
            NoProject()
            Return True
        End Function

        Protected Overridable Function CanLockTempProject() As Boolean
            Return True
        End Function

        Protected Overridable Function MustUnlockTempProject() As Boolean
            Return True
        End Function

        Protected Overridable Function ExistingProjectFolderOpened() As Boolean
            Return True
        End Function

        Protected Overridable Function NewCHILDForm() As Boolean
            Return True
        End Function

        Protected Overridable Function ShowCHILDForms() As Boolean
            Return True
        End Function

        ''' <summary>The frame the recent projects are listed in, or Nothing.</summary>
        Protected Overridable Function FindMRUFrame() As FrameContainer
            Return Nothing
        End Function

        ''' <summary>Called first when the window closes; setting e.Cancel keeps it open.</summary>
        Protected Overridable Sub BeforeOnClosing(ByRef e As CancelEventArgs)
        End Sub

        ''' <summary>Brings to the front the child whose CmdBarLinkCode is ChildID.</summary>
        Public Overridable Function ShowChildForm(ChildID As Integer, bForce As Boolean) As Boolean
            For Each child In ECChilds
                If child.CmdBarLinkCode = ChildID AndAlso Not child.IsDisposed Then
                    child.Show()
                    Return True
                End If
            Next
            Return False
        End Function

        Private Function TakeWorkFolder() As Boolean
            Try
                _tmp = ECTmpProject.Create(Path.Combine(Path.GetTempPath(), If(_ManagerForm Is Nothing, "ECTemplate", _ManagerForm.ECTempFolderName)))
                Return True
            Catch ex As Exception
                MessageBox.Show("La cartella temporanea del progetto non può essere creata:" & vbCrLf & ex.Message, AppName(), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                _tmp = Nothing
                Return False
            End Try
        End Function

        ''' <summary>Ends a failed new/open: children closed, work folder deleted (or kept), no project.</summary>
        Private Function Discard(deleteFolder As Boolean) As Boolean
            CloseChildren()
            ECChilds.Clear()
            If deleteFolder AndAlso _tmp IsNot Nothing Then _tmp.Delete()
            NoProject()
            Return False
        End Function

        ''' <summary>The window without a project: no work folder, its plain title, the home page.</summary>
        Private Sub NoProject()
            _tmp = Nothing
            _PrjManager.OriginalDocFile = ""
            _PrjManager.ProjectOpened = False
            If _baseTitle IsNot Nothing Then Text = _baseTitle
            UpdateHome()
        End Sub

        Private Function ProjectShown(modifiedNow As Boolean) As Boolean
            _PrjManager.ProjectOpened = True
            _homeRequested = False
            UpdateHome()
            ShowCHILDForms()
            _PrjManager.LockPrjFile()
            Modified = modifiedNow
            Return True
        End Function

        ''' <summary>Closes the children, the last shown first; False when one refuses.</summary>
        Private Function CloseChildren() As Boolean
            For Each child In ECChilds.ToArray().Reverse()
                child.Close()
                If Not child.IsDisposed Then Return False
                ECChilds.Remove(child)
            Next
            Return True
        End Function

        Private Function PackProject(file As String) As Boolean
            _PrjManager.UnlockPrjFile()
            Dim packed = False
            Try
                Dim part = file & ".tmp"
                If IO.File.Exists(part) Then IO.File.Delete(part)
                ZipFile.CreateFromDirectory(WorkDocFolder, part)
                If IO.File.Exists(file) Then IO.File.Delete(file)
                IO.File.Move(part, file)
                packed = True
            Catch ex As Exception
                packed = False
            End Try
            If packed Then
                _PrjManager.OriginalDocFile = file
                _tmp.OriginalDocFile = file
                _tmp.Save()
                SetProjectTitle()
                If _ManagerForm IsNot Nothing Then _ManagerForm.INIClass.AddMRU(file)
                Modified = False
            End If
            _PrjManager.LockPrjFile()
            Return packed
        End Function

        Private Function AskProjectFile() As String
            Using dlg As New SaveFileDialog With {.Filter = ProjectFilter(), .Title = AppName(), .FileName = _PrjManager.OriginalDocName}
                If Directory.Exists(PathLavori()) Then dlg.InitialDirectory = PathLavori()
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return ""
                Dim file = dlg.FileName
                If Not file.EndsWith("." & AppExt(), StringComparison.OrdinalIgnoreCase) Then file &= "." & AppExt()
                Return file
            End Using
        End Function

        ''' <summary>The window title keeps its first part and names the project in brackets.</summary>
        Private Sub SetProjectTitle()
            If _baseTitle Is Nothing Then _baseTitle = Text
            Dim projectName = If(_PrjManager.OriginalDocName <> "", _PrjManager.OriginalDocName, NewProjectName)
            Dim at = Text.IndexOf(" - [", StringComparison.Ordinal)
            Text = If(at >= 0, Text.Substring(0, at), _baseTitle) & " - [" & projectName & "]"
        End Sub
#End Region

#Region "Home page"
        ''' <summary>Hides the home page when a project is open (it stays while there is none).</summary>
        Public Sub CloseHOMEmnu()
            _homeRequested = False
            UpdateHome()
        End Sub

        Friend Sub UpdateHome()
            Dim shown = _showHome AndAlso (Not _PrjManager.ProjectOpened OrElse _homeRequested)
            If shown Then
                FillMRUFrame()
                _homePage.BringToFront()
            End If
            _homePage.Visible = shown
        End Sub

        Private Sub FillMRUFrame()
            Dim frame = FindMRUFrame()
            If frame Is Nothing OrElse _ManagerForm Is Nothing Then Return
            For Each old In frame.Controls.OfType(Of ActionShortCut)().ToArray()
                frame.Controls.Remove(old)
                old.Dispose()
            Next
            Dim body = frame.BodyRect
            For i = 0 To _ManagerForm.INIClass.NumMRU - 1
                Dim file = _ManagerForm.INIClass.GetMRUPath(i)
                Dim item As New ActionShortCut With {.ControlID = i, .ActionCaption = Path.GetFileNameWithoutExtension(file),
                    .ControlRect = New Rectangle(body.Left + 8, body.Top + 6 + i * 34, Math.Max(40, body.Width - 16), 32)}
                _tips.SetToolTip(item, file)
                AddHandler item.FrameControlClick, Sub(s, e) RaiseEvent HOMEMRUClick(s, e)
                frame.Controls.Add(item)
            Next
        End Sub

        Private Sub AddHomeControl(item As ActionShortCut)
            AddHandler item.FrameControlClick, Sub(s, e) RaiseEvent HOMEActionClick(s, e)
            _homeLeft.Controls.Add(item)
            _homeLeft.Width = Math.Max(_homeLeft.Width, item.Right + 30)
        End Sub

        Private Sub AddHomeFrame(frame As FrameContainer)
            _homeRight.Controls.Add(frame)
            If frame Is FindMRUFrame() AndAlso _homePage.Visible Then FillMRUFrame()
        End Sub

        Private Sub HomeClose_Click(sender As Object, e As FrameControlClickEventArgs)
            RaiseEvent HOMECloseClick(sender, New HomeCloseClickEventArgs())
        End Sub

        ''' <summary>Shows or hides the home page over an open project, or, while an editor keeps the
        ''' home page away (ShowHomeWindow False), raises BtnHomeClicked.</summary>
        Private Sub HomeButton_Click(sender As Object, e As EventArgs)
            If Not _showHome Then
                RaiseEvent BtnHomeClicked(Me, New EcRibbonStyle.StripBntPressedEventArgs())
            ElseIf _PrjManager.ProjectOpened Then
                _homeRequested = Not _homeRequested
                UpdateHome()
            End If
        End Sub
#End Region

#Region "Tools, help, mail"
        ''' <summary>Asks the studio's data (name, address, phone, e-mail), kept in the program's ini.</summary>
        Public Sub DatiStudio()
            If _ManagerForm Is Nothing Then Return
            Dim ini = _ManagerForm.INIClass.ININame
            Dim keys = {"Nome", "Indirizzo", "Telefono", "Email"}
            Dim values = keys.Select(Function(k) Valvano.EcSystem.IniGet(ini, "DatiStudio", k, "")).ToArray()
            Dim answer = ECFieldsDialog.Ask(Me, "Dati studio", {"Studio", "Indirizzo", "Telefono", "E-mail"}, values, False)
            If answer Is Nothing Then Return
            For i = 0 To keys.Length - 1
                Valvano.EcSystem.IniSet(ini, "DatiStudio", keys(i), answer(i))
            Next
        End Sub

        ''' <summary>Saves the project and opens a new mail naming the project file.</summary>
        Public Overridable Sub MailTo()
            Dim cancelled As Boolean
            If Not SaveProject(False, False, cancelled) OrElse cancelled Then Return
            _PrjManager.UnlockPrjFile()
            Valvano.EcSystem.MailTo(_PrjManager.OriginalDocFile, If(_ManagerForm Is Nothing, "", _ManagerForm.ECAppDesc), "", "", AppName())
            _PrjManager.LockPrjFile()
        End Sub

        Public Overridable Sub Help()
            Help(HelpTopic)
        End Sub

        Public Overridable Sub Help(vstrTopic As String)
            Help(vstrTopic, ManualPath(HelpFileName))
        End Sub

        ''' <summary>Opens the help file with the desktop's opener (a PDF opens at its start, whatever the
        ''' topic); says so when the file is missing.</summary>
        Public Overridable Sub Help(vstrTopic As String, vstrFile As String)
            OpenManual(vstrFile)
        End Sub

        Public Overridable Sub UserManual()
            UserManual(ManualPath(If(UserManualFileName <> "", UserManualFileName, HelpFileName)))
        End Sub

        Public Overridable Sub UserManual(vstrFile As String)
            OpenManual(vstrFile)
        End Sub

        Private Sub OpenManual(file As String)
            If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) OrElse Directory.Exists(file) Then
                MessageBox.Show("Il manuale non è disponibile:" & vbCrLf & file, AppName(), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Valvano.EcSystem.OpenApps(file)
        End Sub

        Private Function ManualPath(fileName As String) As String
            If String.IsNullOrEmpty(fileName) Then Return ""
            Return Valvano.EcSystem.AddSlash(If(_ManagerForm Is Nothing, "", _ManagerForm.PathInstallazione)) & fileName
        End Function

        Private Function AppName() As String
            Return If(_ManagerForm Is Nothing OrElse _ManagerForm.ECAppName = "", Text, _ManagerForm.ECAppName)
        End Function

        Private Function AppExt() As String
            Return If(_ManagerForm Is Nothing, "prj", _ManagerForm.ECAppExt)
        End Function

        Private Function PathLavori() As String
            Return If(_ManagerForm Is Nothing OrElse _ManagerForm.PathLavori Is Nothing, "", _ManagerForm.PathLavori)
        End Function

        Private Function ProjectFilter() As String
            Dim ext = AppExt()
            Return AppName() & " (*." & ext & ")|*." & ext & ";*." & ext.ToLowerInvariant() & ";*." & ext.ToUpperInvariant()
        End Function
#End Region

        ''' <summary>Called by the manager when its windows change: the 2014 layout lists them.</summary>
        Protected Friend Overridable Sub WindowsChanged()
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            If _baseTitle Is Nothing Then _baseTitle = Text
            MyBase.OnLoad(e)
            UpdateHome()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If _ManagerForm IsNot Nothing Then _ManagerForm.RefreshWindowLists()
        End Sub

        ''' <summary>Mono runs this as the window closes, validating every control of every page (where
        ''' Windows validates the focused one); the closing steps below look after the project.</summary>
        Public Overrides Function ValidateChildren() As Boolean
            Return True
        End Function

        ''' <summary>BeforeOnClosing first, then the open project is closed; either may keep the window
        ''' open.</summary>
        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            Dim args As New CancelEventArgs(e.Cancel)
            BeforeOnClosing(args)
            e.Cancel = args.Cancel
            If Not e.Cancel AndAlso Not CloseProject() Then e.Cancel = True
            MyBase.OnFormClosing(e)
        End Sub

    End Class

End Namespace
