' Stand-in for the maker's application manager (ECTemplate.ECAppManager): the hidden main form that
' builds and shows the program's windows, ends the program with the last one, and keeps the ini file
' with the paths and the recent projects (INIClass).
Namespace ECTemplate

    ''' <summary>The program's ini file (ECIniName in the ECFolderName folder of the user's application
    ''' data) and its list of recent projects, newest first.</summary>
    Public Class ECIniClass
        Private Const MaxMRU As Integer = 8
        Private ReadOnly _owner As ECAppManager

        Friend Sub New(owner As ECAppManager)
            _owner = owner
        End Sub

        Public ReadOnly Property ININame As String
            Get
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _owner.ECFolderName, _owner.ECIniName)
            End Get
        End Property

        Public ReadOnly Property NumMRU As Integer
            Get
                Return MRUList().Count
            End Get
        End Property

        ''' <summary>The recent project at index (0 the newest); "" past the end.</summary>
        Public Function GetMRUPath(index As Integer) As String
            Dim list = MRUList()
            Return If(index >= 0 AndAlso index < list.Count, list(index), "")
        End Function

        ''' <summary>Puts the project first in the list.</summary>
        Friend Sub AddMRU(file As String)
            Dim list = MRUList()
            list.RemoveAll(Function(p) String.Equals(p, file, If(Path.DirectorySeparatorChar = "\"c, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)))
            list.Insert(0, file)
            For i = 1 To MaxMRU
                Valvano.EcSystem.IniSet(ININame, "MRU", "File" & i, If(i <= list.Count, list(i - 1), ""))
            Next
        End Sub

        Private Function MRUList() As List(Of String)
            Dim list As New List(Of String)
            For i = 1 To MaxMRU
                Dim p = Valvano.EcSystem.IniGet(ININame, "MRU", "File" & i, "")
                If p <> "" Then list.Add(p)
            Next
            Return list
        End Function
    End Class

    ''' <summary>A small dialog asking a few texts (or folders).</summary>
    Friend NotInheritable Class ECFieldsDialog
        Public Shared Function Ask(owner As IWin32Window, title As String, labels As String(), values As String(), folders As Boolean) As String()
            Using f As New Form With {.Text = title, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False, .MaximizeBox = False,
                                      .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterParent,
                                      .ClientSize = New Size(460, 56 * labels.Length + 52)}
                Dim boxes As New List(Of TextBox)
                For i = 0 To labels.Length - 1
                    f.Controls.Add(New Label With {.Text = labels(i), .AutoSize = True, .Location = New Point(12, 12 + i * 56)})
                    Dim box As New TextBox With {.Text = values(i), .Location = New Point(12, 32 + i * 56), .Width = If(folders, 400, 436)}
                    boxes.Add(box)
                    f.Controls.Add(box)
                    If folders Then
                        Dim browse As New Button With {.Text = "...", .Location = New Point(418, 31 + i * 56), .Size = New Size(30, 23)}
                        AddHandler browse.Click, Sub()
                                                     Using dlg As New FolderBrowserDialog With {.SelectedPath = box.Text}
                                                         If dlg.ShowDialog(f) = DialogResult.OK Then box.Text = dlg.SelectedPath
                                                     End Using
                                                 End Sub
                        f.Controls.Add(browse)
                    End If
                Next
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(292, f.ClientSize.Height - 36)}
                Dim cancel As New Button With {.Text = "Annulla", .DialogResult = DialogResult.Cancel, .Location = New Point(373, f.ClientSize.Height - 36)}
                f.Controls.Add(ok)
                f.Controls.Add(cancel)
                f.AcceptButton = ok
                f.CancelButton = cancel
                If f.ShowDialog(owner) <> DialogResult.OK Then Return Nothing
                Return boxes.Select(Function(b) b.Text).ToArray()
            End Using
        End Function
    End Class

    Public Class ECAppManager
        Inherits Form

        Public Enum eSplashLayout
            SplashLayoutStandard = 0
            SplashLayoutDecorative = 1
        End Enum

        Private ReadOnly _windows As New List(Of ECMDIParent)
        Private _started, _closing As Boolean

        Public Sub New()
            INIClass = New ECIniClass(Me)
            ShowInTaskbar = False
            ' A failure in a window's forms is shown and the program goes on, as Windows' default
            ' handling lets it; Mono's would end the program, closing every window.
            RemoveHandler Application.ThreadException, AddressOf ReportFailure
            AddHandler Application.ThreadException, AddressOf ReportFailure
        End Sub

        Private Shared Sub ReportFailure(sender As Object, e As Threading.ThreadExceptionEventArgs)
            Using dlg As New ThreadExceptionDialog(e.Exception)
                If dlg.ShowDialog() = DialogResult.Abort Then Application.Exit()
            End Using
        End Sub

        Public ReadOnly Property INIClass As ECIniClass

        ''' <summary>True asks for the program's licence at start; none can be had here, so the
        ''' program then refuses to start.</summary>
        Public Property CheckLic As Boolean = True
        ''' <summary>True reads PathLavori and PathArchiviUT from the ini's [Paths] at start.</summary>
        Public Property ReadIniPaths As Boolean = True
        Public Property PathInstallazione As String = ""
        Public Property PathLavori As String = ""
        Public Property PathArchiviUT As String = ""
        Public Property ECAppMajor As Integer
        Public Property ECAppMinor As Integer
        Public Property ECAppRevision As Integer
        Public Property ECAppDesc As String = ""
        Public Property ECAppName As String = ""
        Public Property ECAppExt As String = "prj"
        Public Property ECFolderName As String = "ECApp"
        Public Property ECIniName As String = "ECApp.ini"
        Public Property ECTempFolderName As String = "ECApp"
        Public Property ECLanguage As String = ""
        ''' <summary>The program shows its own splash; these are kept as set.</summary>
        Public Property SplashLayout As eSplashLayout
        Public Property SplashMaxTime As Short
        Public Property SplashMinTime As Short

        ''' <summary>The open windows, in the order they were made.</summary>
        Public ReadOnly Property Windows As IList(Of ECMDIParent)
            Get
                Return _windows.AsReadOnly()
            End Get
        End Property

        ''' <summary>Builds a program window; the manager then sets its ManagerForm and shows it.</summary>
        Protected Overridable Function CreateNewMDI() As ECMDIParent
            Return New ECMDIParent2014()
        End Function

        ''' <summary>Called once at start before the first window; False ends the program.</summary>
        Public Overridable Function LoadAppData() As Boolean
            Return True
        End Function

        ''' <summary>The first show of the manager (by the application's message loop) maps it as an
        ''' empty 1x1 window off the screen, which loads it (OnLoad, where the program shows its splash);
        ''' the program then starts from the message loop and the manager hides. (A main form never
        ''' shown keeps Mono's timers from firing.)</summary>
        Protected Overrides Sub SetVisibleCore(value As Boolean)
            If value AndAlso Not _started Then
                _started = True
                FormBorderStyle = FormBorderStyle.None
                StartPosition = FormStartPosition.Manual
                Bounds = New Rectangle(-32000, -32000, 1, 1)
                Opacity = 0
                MyBase.SetVisibleCore(True)
                BeginInvoke(New MethodInvoker(AddressOf StartUp))
                Return
            End If
            MyBase.SetVisibleCore(value AndAlso Not _started)
        End Sub

        Private Sub StartUp()
            Hide()
            If CheckLic Then
                MessageBox.Show("Nessuna licenza disponibile: il programma non può essere avviato.", ECAppName, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Close()
                Return
            End If
            If ReadIniPaths Then
                PathLavori = Valvano.EcSystem.IniGet(INIClass.ININame, "Paths", "PathLavori", PathLavori)
                PathArchiviUT = Valvano.EcSystem.IniGet(INIClass.ININame, "Paths", "PathArchiviUT", PathArchiviUT)
            End If
            If Not LoadAppData() Then
                Close()
                Return
            End If
            ShowNewMDI()
            OfferLeftOpenProjects()
        End Sub

        ''' <summary>Builds a window (CreateNewMDI), hands it this manager and shows it.</summary>
        Friend Function ShowNewMDI() As ECMDIParent
            Dim mdi = CreateNewMDI()
            mdi.ManagerForm = Me
            _windows.Add(mdi)
            AddHandler mdi.FormClosed, AddressOf MDI_FormClosed
            mdi.Size = New Size(mdi.DefaultWidth, mdi.DefaultHeight)
            mdi.Show()
            RefreshWindowLists()
            Return mdi
        End Function

        Friend Function WindowWith(projectFile As String) As ECMDIParent
            Dim full = Path.GetFullPath(projectFile)
            Return _windows.FirstOrDefault(Function(w) w.ProjectFile <> "" AndAlso
                String.Equals(Path.GetFullPath(w.ProjectFile), full, If(Path.DirectorySeparatorChar = "\"c, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)))
        End Function

        Friend Sub RefreshWindowLists()
            For Each w In _windows
                w.WindowsChanged()
            Next
        End Sub

        ''' <summary>Offers the work folders left by a run that ended without closing its projects.</summary>
        Private Sub OfferLeftOpenProjects()
            For Each prj In ECTmpProject.LeftOpen(Path.Combine(Path.GetTempPath(), ECTempFolderName))
                Dim prjName = If(prj.OriginalDocFile <> "", Path.GetFileNameWithoutExtension(prj.OriginalDocFile), "Nuovo progetto")
                If MessageBox.Show("Il progetto """ & prjName & """ (" & prj.Created.ToString("g") & ") è rimasto aperto e non è stato salvato." & vbCrLf &
                                   "Riaprirlo?", ECAppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim target = If(_windows.FirstOrDefault(Function(w) Not w.HasProject), ShowNewMDI())
                    target.OpenLeftOpenProject(prj)
                Else
                    prj.Delete()
                End If
            Next
        End Sub

        Private Sub MDI_FormClosed(sender As Object, e As FormClosedEventArgs)
            _windows.Remove(DirectCast(sender, ECMDIParent))
            RefreshWindowLists()
            If _windows.Count = 0 AndAlso Not _closing AndAlso Not IsDisposed Then BeginInvoke(New MethodInvoker(AddressOf Close))
        End Sub

        ''' <summary>Closes every window first; one that stays open (its project's changes not settled)
        ''' keeps the program running.</summary>
        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            _closing = True
            For Each w In _windows.ToArray()
                w.Close()
                If _windows.Contains(w) Then
                    e.Cancel = True
                    Exit For
                End If
            Next
            _closing = False
            MyBase.OnFormClosing(e)
        End Sub

        ''' <summary>Another start of the program: its project opens in a window without one (or a new
        ''' window); without a project the first window comes to the front.</summary>
        Public Sub NextInstance(CmdLine As String)
            If String.IsNullOrEmpty(CmdLine) Then
                If _windows.Count > 0 Then _windows(0).Activate() Else ShowNewMDI()
                Return
            End If
            Dim target = If(_windows.FirstOrDefault(Function(w) Not w.HasProject), ShowNewMDI())
            target.Activate()
            target.OpenProject(CmdLine)
        End Sub

        ''' <summary>Asks the work and archive folders and keeps them in the ini's [Paths].</summary>
        Public Sub Percorsi()
            Dim answer = ECFieldsDialog.Ask(ActiveForm, "Percorsi", {"Cartella dei lavori", "Cartella degli archivi"}, {PathLavori, PathArchiviUT}, True)
            If answer Is Nothing Then Return
            PathLavori = answer(0)
            PathArchiviUT = answer(1)
            Valvano.EcSystem.IniSet(INIClass.ININame, "Paths", "PathLavori", PathLavori)
            Valvano.EcSystem.IniSet(INIClass.ININame, "Paths", "PathArchiviUT", PathArchiviUT)
        End Sub

        ''' <summary>No update service can be reached here: says so, with the installed version.</summary>
        Public Sub CheckUpdates()
            MessageBox.Show("Il servizio di aggiornamento non è disponibile." & vbCrLf & "Versione installata: " &
                            ECAppMajor & "." & ECAppMinor & "." & ECAppRevision, ECAppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

    End Class

End Namespace
