Imports CALDATO.Termostrisce.UI
Imports CALDATO.Termostrisce.UI.Modules

''' <summary>
''' The settings and the report export reached from the main window's ribbon on an open project, the
''' dialogs answered as the user would.
''' </summary>
Public Class ShellTests
    Inherits MainWindowTest

    ''' <summary>A tabular project: one zone with an AE 25 unit heater (air 777) and a supply section.</summary>
    Private Const Progetto As String =
        "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES ('Rossi', 'Capannone A', '', '', '15/12/2026', 80, 10, 1, 1, 2, 'm', '0.00', '0.5', 30);" &
        "INSERT INTO DatiInputTabellare (TipoCalcZona, FabTotCalore) VALUES (1, 21500);" &
        "INSERT INTO DatiZone (Zona, NumeroPiano, IDUnivoco, Descrizione, SupPianta, Altezza, Volume, Temperatura, Fabbisogno, Percentuale, TipoDiCalcolo, Lunghezza, Larghezza) VALUES (1, 0, 'Z1', 'Officina', 400, 6, 2400, 18, 21500, 100, 1, 20, 20);" &
        "INSERT INTO DatiUSP (IDZona, Piano, GruppoDatiTecnici, Progressivo, Batteria, Poli, DBCID, Numero, Modello, DP, Portata, Resa, ContenutoAcqua) VALUES (1, 0, 2, 1, 1, 6, '', '1', 'AE 25', 1500, 777, 21500, 3);" &
        "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza, Portata, Velocita, DPTubo, DPAccid, DPBil, DPTermo, DPValle) VALUES ('', 0, 2, 2, 0, 1, 4, 1, 0, 2, 0, 12.5, 777, 0.5, 350, 40, 0, 900, 0);"

    ''' <summary>
    ''' Field initialisers run before the constructor body, in declaration order. So the file exists
    ''' before the window, and both exist when New opens the project.
    ''' </summary>
    Private ReadOnly _file As String = ProjectFile("capannone.TERMO", Progetto)
    Private ReadOnly _window As MainWindow = ShowWindow()

    Public Sub New()
        Assert.True(_window.OpenProject(_file))
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs the program shows, one step each in turn (a step answers a dialog
    ''' other than the one answered last); returns the dialogs answered.
    ''' </summary>
    Private Function AnswerInTurn(ParamArray steps() As Action(Of Form)) As List(Of Form)
        ' The dialogs are collected in the order they were answered, one per step.
        Dim seen As New List(Of Form)
        AnswerNext(seen, steps, Nothing)
        Return seen
    End Function

    ''' <summary>The next step is looked for while the dialog this step answers is up.</summary>
    Private Sub AnswerNext(seen As List(Of Form), steps() As Action(Of Form), answered As Form)
        ' The recursion ends once every step has a dialog.
        If seen.Count = steps.Length Then Return
        ' Passing the dialog answered last makes this handler wait for a different form. A message
        ' box shown over that dialog is therefore taken as the next step.
        Answer(Of Form)(Sub(f)
                            seen.Add(f)
                            ' The step is picked before the recursion, because seen grows as later
                            ' dialogs are answered.
                            Dim stepNow = steps(seen.Count - 1)
                            ' The next handler is registered before this step runs. The step may
                            ' open the next dialog modally, as clicking OK with a refused value
                            ' does, and that dialog must already be awaited.
                            AnswerNext(seen, steps, f)
                            stepNow(f)
                        End Sub, answered)
    End Sub

    <Fact>
    Public Sub SettingsStoredAndShownAgainAfterARefusedValue()
        ' There are four steps in turn: the settings with a pressure drop of 0, the refusal box,
        ' the same settings corrected, and the restart notice.
        Dim seen = AnswerInTurn(Sub(f)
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
        _window.ClickRibbon("Impostazioni")

        ' The refused pressure drop is told and the dialog stays open; the new language asks for a restart.
        Assert.Equal(4, seen.Count)
        Assert.IsType(Of Settings)(seen(0))
        ' Both the first and third steps saw the same instance, so the refusal did not close the
        ' settings dialog.
        Assert.Same(seen(0), seen(2))
        Assert.Equal("en", modUtils.IniGetLanguage())
        Assert.Equal("it", modUtils.IniGetListino())
        ' After the white background is chosen, IGABkColor is expected to hold "0" in the
        ' program's ini file.
        Assert.Equal("0", Valvano.EcSystem.IniGet(Manager.INIClass.ININame, "Settings", "IGABkColor", ""))
        ' The project is saved, closed and opened again, so the dialog then shows stored values
        ' and not the ones still in memory.
        Assert.True(_window.SaveCommand())
        Assert.True(_window.CloseCommand())

        Assert.True(_window.OpenProject(_file))
        Dim shown As New List(Of Object)
        AnswerInTurn(Sub(f)
                         shown.Add(Find(Of Valvano.uecText)(f, "txtDPLin").TextD)
                         shown.Add(Find(Of Valvano.uecText)(f, "txtIncrFabb").TextD)
                         shown.Add(Find(Of RadioButton)(f, "optBkColorWhite").Checked)
                         shown.Add(DirectCast(Find(Of ComboBox)(f, "cmbLanguage").SelectedItem, cmbLingua).langCode)
                         Find(Of Button)(f, "btnCancel").PerformClick()
                     End Sub)
        _window.ClickRibbon("Impostazioni")
        ' The Double values 25.0 and 10.0 are compared by value within the object array.
        Assert.Equal(New Object() {25.0, 10.0, True, "en"}, shown)
    End Sub

    <Fact>
    Public Sub ReportExportedToTheChosenFile()
        ' The label is set directly to the chosen file path, which stands in for a file picker.
        Dim target = Path.Combine(Folder, "relazione.RTF")
        Dim offered As New List(Of Boolean)
        AnswerInTurn(Sub(f)
                         offered.Add(Find(Of CheckBox)(f, "chkDettaglioRete").Enabled)
                         offered.Add(Find(Of RadioButton)(f, "rbFilePDF").Enabled)
                         Find(Of Label)(f, "lblRTFFilePath").Text = target
                         Find(Of Button)(f, "btnStampa").PerformClick()
                     End Sub,
                     Sub(box) box.Close())
        _window.ClickRibbon("Relazione (RTF)")

        ' On this project, network detail is offered and PDF output is not.
        Assert.Equal({True, False}, offered)
        ' 777 is the unit heater's flow, so the exported file holds the project's figures.
        Assert.Contains("777", File.ReadAllText(target))
        ' The wait window is closed once the export ends.
        Assert.Empty(Application.OpenForms.OfType(Of WaitForReport)())

        ' Net prices, the discounts and the file handed to the dialog are shown and kept on confirming.
        Using scelta As New frmReportSelect With {.UsePrezziListino = False, .Sconto1 = 10, .Sconto2 = 5, .ExportFileName = target}
            ' Any form other than scelta is treated as an error box: it is closed and the dialog
            ' cancelled. An empty list therefore means no error was shown.
            Dim errori = Answer(Of Form)(Sub(box)
                                             box.Close()
                                             scelta.DialogResult = DialogResult.Cancel
                                         End Sub, scelta)
            Answer(Of frmReportSelect)(Sub(f) Find(Of Button)(f, "btnStampa").PerformClick())
            ' Clicking Stampa confirms the dialog, and ShowDialog returns OK.
            Assert.Equal(DialogResult.OK, scelta.ShowDialog())
            Assert.Empty(errori)
            ' Discounts of 10 and 5 are applied one after the other: 0.9 * 0.95 = 0.855.
            Assert.Equal(0.9 * 0.95, scelta.MoltiplicatorePrezziNetti, 6)
            Assert.Equal(target, scelta.ExportFileName)
        End Using
    End Sub
End Class
