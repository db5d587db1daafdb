Imports System.IO.Compression
Imports System.Windows.Forms
Imports CALDATO.Termostrisce.UI
Imports CALDATO.Termostrisce.UI.Forms
Imports CALDATO.Termostrisce.UI.Modules

''' <summary>
''' The settings and the report export reached from the main window's ribbon on an open project, the
''' dialogs answered as the user would (the ini in a settings folder of the test's own).
''' </summary>
<Collection("Main window")>
Public Class ShellTests
    Implements IDisposable

    Private Class MainWindow
        Inherits FrmMdi2014

        Public Function SaveCommand() As Boolean
            Dim cancelled As Boolean
            Return SaveProject(False, False, cancelled)
        End Function

        Public Function CloseCommand() As Boolean
            Return CloseProject()
        End Function
    End Class

    ''' <summary>A tabular project: one zone with an AE 25 unit heater (air 777) and a supply section.</summary>
    Private Const Progetto As String =
        "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES ('Rossi', 'Capannone A', '', '', '15/12/2026', 80, 10, 1, 1, 2, 'm', '0.00', '0.5', 30);" &
        "INSERT INTO DatiInputTabellare (TipoCalcZona, FabTotCalore) VALUES (1, 21500);" &
        "INSERT INTO DatiZone (Zona, NumeroPiano, IDUnivoco, Descrizione, SupPianta, Altezza, Volume, Temperatura, Fabbisogno, Percentuale, TipoDiCalcolo, Lunghezza, Larghezza) VALUES (1, 0, 'Z1', 'Officina', 400, 6, 2400, 18, 21500, 100, 1, 20, 20);" &
        "INSERT INTO DatiUSP (IDZona, Piano, GruppoDatiTecnici, Progressivo, Batteria, Poli, DBCID, Numero, Modello, DP, Portata, Resa, ContenutoAcqua) VALUES (1, 0, 2, 1, 1, 6, '', '1', 'AE 25', 1500, 777, 21500, 3);" &
        "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza, Portata, Velocita, DPTubo, DPAccid, DPBil, DPTermo, DPValle) VALUES ('', 0, 2, 2, 0, 1, 4, 1, 0, 2, 0, 12.5, 777, 0.5, 350, 40, 0, 900, 0);"

    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "termo_shell_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _settings As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    Private ReadOnly _manager As frmMain
    Private ReadOnly _timers As New List(Of Timer)
    Private ReadOnly _window As New MainWindow()
    Private ReadOnly _file As String

    Public Sub New()
        Directory.CreateDirectory(_folder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(_folder, "config"))
        _manager = New frmMain()
        _file = Path.Combine(_folder, "capannone.TERMO")
        Using db As New ProjectDb()
            db.Execute(Progetto)
            Using zip = ZipFile.Open(_file, ZipArchiveMode.Create)
                zip.CreateEntryFromFile(db.File, "DbSbTermostrisce.sqlite")
            End Using
        End Using
        _window.CreateProject()
        _window.ManagerForm = _manager
        _window.Show()
        Application.DoEvents()
        Assert.True(_window.OpenProject(_file))
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs the program shows, one step each in turn (a step answers the dialog
    ''' on top when it differs from the one answered last); returns the dialogs answered.
    ''' </summary>
    Private Function Answer(ParamArray steps() As Action(Of Form)) As List(Of Form)
        Dim seen As New List(Of Form)
        AnswerNext(seen, steps, Nothing)
        Return seen
    End Function

    ''' <summary>A timer of its own for each step, so that it ticks while a dialog the step before opened is up.</summary>
    Private Sub AnswerNext(seen As List(Of Form), steps() As Action(Of Form), answered As Form)
        If seen.Count = steps.Length Then Return
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                 If top Is Nothing OrElse top Is answered Then Return
                                 tmr.Stop()
                                 seen.Add(top)
                                 Dim stepNow = steps(seen.Count - 1)
                                 AnswerNext(seen, steps, top)
                                 stepNow(top)
                             End Sub
        _timers.Add(tmr)
        tmr.Start()
    End Sub

    Private Shared Function Find(Of T As Control)(f As Form, name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks the ribbon command (or drop-down item) the user sees with this text.</summary>
    Private Sub Click(text As String)
        Dim controls As New List(Of Control) From {_window}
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

    <Fact>
    Public Sub SettingsStoredAndShownAgainAfterARefusedValue()
        Dim seen = Answer(Sub(f)
                              Find(Of Valvano.uecText)(f, "txtDPLin").TextD = 0
                              Find(Of Button)(f, "btnOK").PerformClick()
                          End Sub,
                          Sub(box) box.Close(),
                          Sub(f)
                              Find(Of Valvano.uecText)(f, "txtDPLin").TextD = 25
                              Find(Of Valvano.uecText)(f, "txtIncrFabb").TextD = 10
                              Find(Of RadioButton)(f, "optBkColorWhite").Checked = True
                              Dim lingue = Find(Of ComboBox)(f, "cmbLanguage")
                              lingue.SelectedItem = lingue.Items.Cast(Of cmbLingua).First(Function(l) l.langCode = "en")
                              Find(Of Button)(f, "btnOK").PerformClick()
                          End Sub,
                          Sub(box) box.Close())
        Click("Impostazioni")

        ' The refused pressure drop is told and the dialog stays open; the new language asks for a restart.
        Assert.Equal(4, seen.Count)
        Assert.IsType(Of Settings)(seen(0))
        Assert.Same(seen(0), seen(2))
        Assert.Equal("en", modUtils.IniGetLanguage())
        Assert.Equal("it", modUtils.IniGetListino())
        Assert.Equal("0", Valvano.EcSystem.IniGet(_manager.INIClass.ININame, "Settings", "IGABkColor", ""))
        Assert.True(_window.SaveCommand())
        Assert.True(_window.CloseCommand())

        Assert.True(_window.OpenProject(_file))
        Dim shown As New List(Of Object)
        Answer(Sub(f)
                   shown.Add(Find(Of Valvano.uecText)(f, "txtDPLin").TextD)
                   shown.Add(Find(Of Valvano.uecText)(f, "txtIncrFabb").TextD)
                   shown.Add(Find(Of RadioButton)(f, "optBkColorWhite").Checked)
                   shown.Add(DirectCast(Find(Of ComboBox)(f, "cmbLanguage").SelectedItem, cmbLingua).langCode)
                   Find(Of Button)(f, "btnCancel").PerformClick()
               End Sub)
        Click("Impostazioni")
        Assert.Equal(New Object() {25.0, 10.0, True, "en"}, shown)
    End Sub

    <Fact>
    Public Sub ReportExportedToTheChosenFile()
        Dim target = Path.Combine(_folder, "relazione.RTF")
        Dim offered As New List(Of Boolean)
        Answer(Sub(f)
                   offered.Add(Find(Of CheckBox)(f, "chkDettaglioRete").Enabled)
                   offered.Add(Find(Of RadioButton)(f, "rbFilePDF").Enabled)
                   Find(Of Label)(f, "lblRTFFilePath").Text = target
                   Find(Of Button)(f, "btnStampa").PerformClick()
               End Sub,
               Sub(box) box.Close())
        Click("Relazione (RTF)")

        Assert.Equal({True, False}, offered)
        Assert.Contains("777", File.ReadAllText(target))
        Assert.Empty(Application.OpenForms.OfType(Of WaitForReport)())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each t In _timers
            t.Dispose()
        Next
        ' The window's focus timer (500 ms from its load) ticks once before it goes.
        Dim until = Date.Now.AddMilliseconds(700)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        _window.Dispose()
        _manager.Dispose()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", _settings)
        Data.SQLite.SQLiteConnection.ClearAllPools()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(_folder, True)
    End Sub
End Class
