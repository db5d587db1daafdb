Imports System.IO.Compression
Imports System.Reflection

' Tests that answer the program's dialogs look for them among all open forms: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The main window with the project commands its ribbon and home page reach.</summary>
Public Class MainWindow
    Inherits FrmMdi2014

    Public Function NewProjectCommand() As Boolean
        Return NewProject()
    End Function

    ''' <summary>Save, with the file the save dialog would give when one is given.</summary>
    Public Function SaveCommand(Optional file As String = Nothing) As Boolean
        If file IsNot Nothing Then _PrjManager.OriginalDocFile = file
        Dim cancelled As Boolean
        Return SaveProject(False, False, cancelled)
    End Function

    Public Function CloseCommand() As Boolean
        Return CloseProject()
    End Function

    ''' <summary>Clicks the ribbon command (or drop-down item) the user sees with this text.</summary>
    Public Sub ClickRibbon(text As String)
        Dim controls As New List(Of Control) From {Me}
        For i = 0 To Integer.MaxValue
            If i = controls.Count Then Exit For
            controls.AddRange(controls(i).Controls.Cast(Of Control))
        Next
        Dim ribbon = controls.OfType(Of Ribbon)().First()
        Dim items = ribbon.Tabs.SelectMany(Function(t) t.Panels).SelectMany(Function(p) p.Items).OfType(Of RibbonButton)().ToList()
        items.AddRange(items.SelectMany(Function(b) b.DropDownItems).OfType(Of RibbonButton)().ToList())
        items.First(Function(b) b.Text = text).PerformClick()
        Application.DoEvents()
    End Sub
End Class

''' <summary>
''' A test that shows the program's windows as the program shows them (its application manager
''' frmMain, the ini and recent list in a settings folder of the test's own) and answers their dialogs.
''' </summary>
Public MustInherit Class MainWindowTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "termo_window_" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Manager As frmMain
    Private ReadOnly _settings As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    Private ReadOnly _windows As New List(Of MainWindow)
    Private ReadOnly _timers As New List(Of Timer)

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Folder, "config"))
        Manager = New frmMain()
        ' The test runner's own arguments are no project to open.
        GetType(frmMain).GetField("mstrCommandLineProjectPath", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Manager, "")
    End Sub

    Protected Function ShowWindow() As MainWindow
        Dim w As New MainWindow()
        w.CreateProject()
        w.ManagerForm = Manager
        w.Show()
        Application.DoEvents()
        _windows.Add(w)
        Return w
    End Function

    ''' <summary>A project file in the test's folder: the project database with this SQL run on it (values bound to @p0, @p1, ...).</summary>
    Protected Function ProjectFile(name As String, sql As String, ParamArray values() As Object) As String
        Dim file = Path.Combine(Folder, name)
        Using db As New ProjectDb()
            db.Execute(sql, values)
            Using zip = ZipFile.Open(file, ZipArchiveMode.Create)
                zip.CreateEntryFromFile(db.File, "DbSbTermostrisce.sqlite")
            End Using
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Answers the first shown modal form of type T (other than except) with act, as the user would;
    ''' returns the text it showed (a message box's message, else its controls' texts).
    ''' </summary>
    Protected Function Answer(Of T As Form)(act As Action(Of T), Optional except As Form = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim shown = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f IsNot except AndAlso f.Visible AndAlso f.Modal)
                                 If shown Is Nothing Then Return
                                 tmr.Stop()
                                 Dim message = shown.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                 texts.Add(If(message Is Nothing, String.Join(" ", shown.Controls.Cast(Of Control).Select(Function(c) c.Text)), CStr(message.GetValue(shown))))
                                 act(shown)
                             End Sub
        _timers.Add(tmr)
        tmr.Start()
        Return texts
    End Function

    ''' <summary>Answers the next message box with its button of that text (Mono's message box buttons give no DialogResult).</summary>
    Protected Function AnswerWith(button As String) As List(Of String)
        Return Answer(Of Form)(Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick())
    End Function

    Protected Shared Function Find(Of T As Control)(f As Control, name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    Protected Shared Sub SetText(f As Control, name As String, value As String)
        Find(Of Valvano.uecText)(f, name).TextS = value
    End Sub

    ''' <summary>Lets the window's events run for a while (its focus timer ticks 500 ms after its load).</summary>
    Protected Shared Sub Pause(ms As Integer)
        Dim until = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each t In _timers
            t.Dispose()
        Next
        ' The windows' focus timer (500 ms from their load) ticks once before they go.
        Pause(If(_windows.Count = 0, 0, 700))
        For Each w In _windows
            w.Dispose()
        Next
        Manager.Dispose()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", _settings)
        Data.SQLite.SQLiteConnection.ClearAllPools()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(Folder, True)
    End Sub
End Class
