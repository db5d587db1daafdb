Imports System.IO.Compression
Imports System.Windows.Forms
Imports CALDATO.Termostrisce.UI.Forms

''' <summary>
''' The project life cycle through the program's main window, shown as the program shows it (its
''' application manager frmMain, the ini and recent list in a settings folder of the test's own).
''' </summary>
<Collection("Main window")>
Public Class LifeCycleTests
    Implements IDisposable

    ''' <summary>The main window with the project commands its ribbon and home page reach.</summary>
    Private Class MainWindow
        Inherits FrmMdi2014

        Public Function NewProjectCommand() As Boolean
            Return NewProject()
        End Function

        ''' <summary>Save with the file the save dialog would give.</summary>
        Public Function SaveCommand(file As String) As Boolean
            _PrjManager.OriginalDocFile = file
            Dim cancelled As Boolean
            Return SaveProject(False, False, cancelled)
        End Function

        Public Function CloseCommand() As Boolean
            Return CloseProject()
        End Function
    End Class

    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "termo_life_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _settings As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    Private ReadOnly _manager As frmMain
    Private ReadOnly _windows As New List(Of MainWindow)

    Public Sub New()
        Directory.CreateDirectory(_folder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(_folder, "config"))
        _manager = New frmMain()
    End Sub

    Private Function ShowWindow() As MainWindow
        Dim w As New MainWindow()
        w.CreateProject()
        w.ManagerForm = _manager
        w.Show()
        Application.DoEvents()
        _windows.Add(w)
        Return w
    End Function

    ''' <summary>Answers the first dialog of type T the program shows (its texts are returned), as the user would.</summary>
    Private Shared Function Answer(Of T As Form)(act As Action(Of T)) As List(Of String)
        Dim seen As New List(Of String)
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                     If TypeOf f Is T AndAlso f.Visible AndAlso f.Modal Then
                                         tmr.Stop()
                                         seen.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                         act(DirectCast(f, T))
                                         Return
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return seen
    End Function

    Private Shared Sub SetText(f As Form, name As String, value As String)
        DirectCast(f.Controls.Find(name, True)(0), Valvano.uecText).TextS = value
    End Sub

    <Fact>
    Public Sub NewProjectSavedClosedAndOpenedAgainFromTheRecentList()
        Dim file = Path.Combine(_folder, "capannone.TERMO")
        Dim w = ShowWindow()
        Answer(Of FrmNuovoProgetto)(Sub(f)
                                        SetText(f, "txtProgettista", "Mario Rossi")
                                        SetText(f, "txtEdificio", "Capannone A")
                                        SetText(f, "txtIndirizzo", "Via Roma 1")
                                        SetText(f, "txtNote", "prova")
                                        DirectCast(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                    End Sub)
        Assert.True(w.NewProjectCommand())
        Assert.True(w.SaveCommand(file))
        Assert.True(w.CloseCommand())

        Dim again = ShowWindow()
        Assert.Equal(file, _manager.INIClass.GetMRUPath(0))
        Assert.True(again.OpenProject(_manager.INIClass.GetMRUPath(0)))
        Assert.Equal("Mario Rossi", again.ProjectDataGenerali.Progettista)
        Assert.Equal("Capannone A", again.ProjectDataGenerali.Edificio)
        Assert.Equal("Via Roma 1", again.ProjectDataGenerali.Indirizzo)
        Assert.Equal("prova", again.ProjectDataGenerali.Note)
    End Sub

    <Fact>
    Public Sub OlderProjectFileIsUpgradedOnOpen()
        Dim file = Path.Combine(_folder, "vecchio.TERMO")
        Using db As New ProjectDb()
            ' A 5.0 project: the general data before the pump and water-content columns.
            db.Execute("DROP TABLE DatiGenerali; UPDATE _Info SET Versione = 5.0")
            db.Execute("CREATE TABLE DatiGenerali (ID INTEGER PRIMARY KEY AUTOINCREMENT, Progettista TEXT, Edificio TEXT, Indirizzo TEXT, Note TEXT, Data TEXT, " &
                       "TemperaturaMandata INTEGER, SaltoTermico INTEGER, TipoEsecuzione INTEGER, TipoDiamTermo INTEGER, TipoProgetto INTEGER, " &
                       "IGA_Unit TEXT, IGA_NumberFormat TEXT, IGA_GridStep TEXT, DPLineare DOUBLE)")
            db.Execute("INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, " &
                       "IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES (@p0, @p1, '', '', '01/02/2015', 85, 10, 0, 0, 1, 'm', '%.3f', '0.5', 30)", "Anna Bianchi", "Magazzino")
            Using zip = ZipFile.Open(file, ZipArchiveMode.Create)
                zip.CreateEntryFromFile(db.File, "DbSbTermostrisce.sqlite")
            End Using
        End Using

        Dim w = ShowWindow()
        Assert.True(w.OpenProject(file))
        Assert.Equal("Anna Bianchi", w.ProjectDataGenerali.Progettista)
        Assert.Equal("5.1", w.SqLiteDbManager.ExecuteScalar("SELECT Versione FROM _Info").Replace(",", "."))
        Assert.Equal("0", w.SqLiteDbManager.ExecuteScalar("SELECT PortataPompa FROM DatiGenerali"))
    End Sub

    <Fact>
    Public Sub FileThatIsNotAProjectIsRefused()
        Dim file = Path.Combine(_folder, "appunti.TERMO")
        IO.File.WriteAllText(file, "non è un progetto")
        Dim w = ShowWindow()
        Dim warnings = Answer(Of Form)(Sub(f) f.Close())
        Assert.False(w.OpenProject(file))
        Assert.Single(warnings)
        Assert.True(String.IsNullOrEmpty(w.WorkDocFolder))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The windows' focus timer (500 ms from their load) ticks once before they go.
        Dim until = Date.Now.AddMilliseconds(700)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        For Each w In _windows
            w.Dispose()
        Next
        _manager.Dispose()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", _settings)
        Data.SQLite.SQLiteConnection.ClearAllPools()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(_folder, True)
    End Sub
End Class
