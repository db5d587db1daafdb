''' <summary>The project life cycle through the program's main window.</summary>
Public Class LifeCycleTests
    Inherits MainWindowTest

    ''' <summary>A tabular project of designer Rossi.</summary>
    Private Function Capannone() As String
        ' The row is read back by name in ZipWithoutAProjectLeavesTheOtherWindowWithItsProject
        ' ('Rossi'), and its DPLineare of 20 differs from the 30 that
        ' NewProjectInANewWindowGetsTheDefaultLinearPressureDrop expects of a new project, so that
        ' test fails if the value is carried over from the open project.
        Return ProjectFile("capannone.TERMO", "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES ('Rossi', 'Capannone', '', '', '15/12/2026', 80, 10, 1, 1, 2, 'm', '%.3f', '0.5', 20)")
    End Function

    <Fact>
    Public Sub NewProjectSavedClosedAndOpenedAgainFromTheRecentList()
        Dim file = Path.Combine(Folder, "capannone.TERMO")
        Dim w = ShowWindow()
        ' Answer is set up before NewProjectCommand because the new-project form is modal: the
        ' call returns only after the 100 ms timer has found the form, filled the four fields and
        ' clicked OK.
        Answer(Of FrmNuovoProgetto)(Sub(f)
                                        SetText(f, "txtProgettista", "Mario Rossi")
                                        SetText(f, "txtEdificio", "Capannone A")
                                        SetText(f, "txtIndirizzo", "Via Roma 1")
                                        SetText(f, "txtNote", "prova")
                                        Find(Of Button)(f, "btnOK").PerformClick()
                                    End Sub)
        Assert.True(w.NewProjectCommand())
        ' Passing the file sets the project's document file, so SaveProject writes there without a
        ' save dialog.
        Assert.True(w.SaveCommand(file))
        Assert.True(w.CloseCommand())

        Dim again = ShowWindow()
        ' The recent list is kept in this test's own settings folder, so after this save and close
        ' its first entry can only be the file just saved.
        Assert.Equal(file, Manager.INIClass.GetMRUPath(0))
        Assert.True(again.OpenProject(Manager.INIClass.GetMRUPath(0)))
        Assert.Equal("Mario Rossi", again.ProjectDataGenerali.Progettista)
        Assert.Equal("Capannone A", again.ProjectDataGenerali.Edificio)
        Assert.Equal("Via Roma 1", again.ProjectDataGenerali.Indirizzo)
        Assert.Equal("prova", again.ProjectDataGenerali.Note)
    End Sub

    <Fact>
    Public Sub NewProjectInANewWindowGetsTheDefaultLinearPressureDrop()
        Dim file = Capannone()
        Dim w = ShowWindow()
        Assert.True(w.OpenProject(file))
        ' With a project already open in w, the new project is expected in another window, the
        ' last one the manager lists.
        Answer(Of FrmNuovoProgetto)(Sub(f) Find(Of Button)(f, "btnOK").PerformClick())
        Assert.True(w.NewProjectCommand())
        ' This window is not created by ShowWindow, so the base class's Dispose does not reach it
        ' and the Finally must dispose it.
        Dim nuova = DirectCast(Manager.Windows.Last(), FrmMdi2014)
        Try
            Assert.NotSame(w, nuova)
            ' DPLineare is read from the new window's own database: 30 there, against the 20 of
            ' the project open in w.
            Assert.Equal("30", nuova.SqLiteDbManager.ExecuteScalar("SELECT DPLineare FROM DatiGenerali"))
            Assert.Equal(IGA_BkColorBlack, nuova.ProjectDataGenerali.IgaBackgroundColor)
        Finally
            ' The new window's focus timer ticks 500 ms after its load, so 700 ms lets it run
            ' before the window goes.
            Pause(700)
            nuova.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksToSaveAChangedProjectOnly()
        Dim file = Capannone()
        ' The same project is opened twice, once edited and once not, so only the edit decides
        ' whether the save question appears.
        For Each cambiato In {True, False}
            Dim w = ShowWindow()
            Assert.True(w.OpenProject(file))
            If cambiato Then SetText(w.ECChilds.OfType(Of frmDatiGenerali).Single().frmDatiGeneraliTab, "txtNote", "prova")
            Pause(700)
            ' The answer is registered before Close because the save question is modal and Close
            ' would block until it is answered.
            Dim question = AnswerWith("No")
            w.Close()
            ' The question is answered 'No', so the project is not saved, and the window is
            ' disposed whether or not the question came.
            Assert.Equal(If(cambiato, 1, 0), question.Count)
            Assert.True(w.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub OlderProjectFileIsUpgradedOnOpen()
        ' A 5.0 project: the general data before the pump and water-content columns.
        Dim file = ProjectFile("vecchio.TERMO", "DROP TABLE DatiGenerali; UPDATE _Info SET Versione = 5.0;" &
                               "CREATE TABLE DatiGenerali (ID INTEGER PRIMARY KEY AUTOINCREMENT, Progettista TEXT, Edificio TEXT, Indirizzo TEXT, Note TEXT, Data TEXT, " &
                               "TemperaturaMandata INTEGER, SaltoTermico INTEGER, TipoEsecuzione INTEGER, TipoDiamTermo INTEGER, TipoProgetto INTEGER, " &
                               "IGA_Unit TEXT, IGA_NumberFormat TEXT, IGA_GridStep TEXT, DPLineare DOUBLE);" &
                               "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, " &
                               "IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES (@p0, @p1, '', '', '01/02/2015', 85, 10, 0, 0, 1, 'm', '%.3f', '0.5', 30)", "Anna Bianchi", "Magazzino")
        Dim w = ShowWindow()
        Assert.True(w.OpenProject(file))
        Assert.Equal("Anna Bianchi", w.ProjectDataGenerali.Progettista)
        ' The Replace lets the check pass whether the version comes back with a decimal comma or a
        ' point.
        Assert.Equal("5.1", w.SqLiteDbManager.ExecuteScalar("SELECT Versione FROM _Info").Replace(",", "."))
        ' The upgrade adds the pump column, which reads 0 for the row written before it existed.
        Assert.Equal("0", w.SqLiteDbManager.ExecuteScalar("SELECT PortataPompa FROM DatiGenerali"))
    End Sub

    <Fact>
    Public Sub ZipWithoutAProjectLeavesTheOtherWindowWithItsProject()
        Dim file = Capannone()
        ' This is a valid zip with only a text entry, so it opens as an archive but holds no
        ' project database.
        Dim finto = Path.Combine(Folder, "finto.TERMO")
        Using zip = IO.Compression.ZipFile.Open(finto, IO.Compression.ZipArchiveMode.Create)
            zip.CreateEntry("leggimi.txt")
        End Using
        Dim w = ShowWindow()
        Assert.True(w.OpenProject(file))
        Dim work = w.WorkDocFolder
        ' Opening it raises an exception that the thread-exception dialog shows; Ignore lets the
        ' program go on, and exactly one such dialog is expected.
        Dim failures = Answer(Of ThreadExceptionDialog)(Sub(d) d.DialogResult = DialogResult.Ignore)
        w.OpenProject(finto)
        Pause(700)
        ' ToArray takes a copy so that disposing does not change the list being walked; w must
        ' still be alive afterwards, with Rossi's project and its work folder.
        For Each other In Manager.Windows.ToArray()
            other.Dispose()
        Next
        Assert.False(w.IsDisposed)
        Assert.Equal("Rossi", w.ProjectDataGenerali.Progettista)
        Assert.True(Directory.Exists(work))
        Assert.Single(failures)
    End Sub

    <Fact>
    Public Sub FileThatIsNotAProjectIsRefused()
        Dim file = Path.Combine(Folder, "appunti.TERMO")
        IO.File.WriteAllText(file, "non è un progetto")
        Dim w = ShowWindow()
        ' Any modal form is closed, whatever it is; exactly one, the refusal, is expected.
        Dim warnings = Answer(Of Form)(Sub(f) f.Close())
        Assert.False(w.OpenProject(file))
        Assert.Single(warnings)
        ' A refused file leaves the window without a work folder.
        Assert.True(String.IsNullOrEmpty(w.WorkDocFolder))
    End Sub
End Class
