Imports System.Reflection
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services

''' <summary>
''' The tabular input of a new project through the main window's own forms: general data, the
''' configurator with its zone, demand and unit-heater dialogs, and the zone accessories of the summary.
''' </summary>
Public Class TabularInputTests
    Inherits MainWindowTest

    ''' <summary>A new project with tabular input, as the new-project dialog makes it.</summary>
    Private Function NewTabularProject() As MainWindow
        ' Answer is set up before NewProjectCommand, which opens the new-project dialog, so the
        ' handler can pick tabular input and confirm it with OK.
        Dim w = ShowWindow()
        Answer(Of FrmNuovoProgetto)(Sub(f)
                                        Find(Of RadioButton)(f, "rdbInputTabellare").Checked = True
                                        Find(Of Button)(f, "btnOK").PerformClick()
                                    End Sub)
        Assert.True(w.NewProjectCommand())
        Return w
    End Function

    ''' <summary>The configurator on its copy of the project database.</summary>
    Private Shared Function OpenConfigurator(w As MainWindow) As frmConfiguratoreTabellare
        ' DoEvents lets the child form finish showing. Last takes the most recently added
        ' configurator among the window's children.
        w.ShowChildForm(IdFrmConfigTabellare, True)
        Application.DoEvents()
        Return w.ECChilds.OfType(Of frmConfiguratoreTabellare).Last()
    End Function

    ''' <summary>
    ''' Reads every zone back through PlantInput.LoadAllZone into a BindingSource. It works on
    ''' whichever database it is given: the configurator's temporary copy or the project's own
    ''' database. A load that returns False fails the test.
    ''' </summary>
    Private Shared Function Zones(db As SqlDatabaseProvider) As List(Of Zona)
        Dim bs As BindingSource = Nothing
        Assert.True(New PlantInput().LoadAllZone(db, bs))
        Return bs.Cast(Of Zona).ToList()
    End Function

    <Fact>
    Public Sub GeneralDataAreStoredAndShownAgainWithATooLowSupplyTemperatureRefused()
        ' The file sits in the test folder so that a second window can open it afterwards.
        Dim file = Path.Combine(Folder, "dati.TERMO")
        Dim w = NewTabularProject()
        Dim tab = w.ECChilds.OfType(Of frmDatiGenerali).Single().frmDatiGeneraliTab
        SetText(tab, "txtIndirizzo", "Via Roma 1")
        SetText(tab, "txtNote", "prova")
        Find(Of DateTimePicker)(tab, "dtpData").Value = New Date(2026, 3, 5)
        Find(Of ComboBox)(tab, "cmbSaltoTermico").Text = "15"
        Find(Of RadioButton)(tab, "rbTipoSpeciale").Checked = True
        Find(Of ComboBox)(tab, "cmbTempMand").Text = "25"
        ' Message boxes owned by the window are closed as they appear, and their texts are
        ' collected in messages.
        Dim messages = Answer(Of Form)(Sub(f) f.Close(), w)
        ' Validation is what raises the message about the typed supply temperature of 25; exactly
        ' one message is expected.
        tab.ValidateChildren()
        Assert.Single(messages)
        Assert.True(w.SaveCommand(file))
        Assert.True(w.CloseCommand())

        ' A fresh window opens the saved file, so every value asserted below comes from the file
        ' rather than from the first window's memory.
        Dim again = ShowWindow()
        Assert.True(again.OpenProject(file))
        Dim shown = again.ECChilds.OfType(Of frmDatiGenerali).Single().frmDatiGeneraliTab
        shown.LoadData()
        Assert.Equal("Via Roma 1", Find(Of Valvano.uecText)(shown, "txtIndirizzo").Text)
        Assert.Equal("prova", Find(Of Valvano.uecText)(shown, "txtNote").Text)
        Assert.Equal(New Date(2026, 3, 5), Find(Of DateTimePicker)(shown, "dtpData").Value.Date)
        ' The refused 25 did not stick: the reopened tab shows 30.
        Assert.Equal("30", Find(Of ComboBox)(shown, "cmbTempMand").Text)
        Assert.Equal("15", Find(Of ComboBox)(shown, "cmbSaltoTermico").Text)
        Assert.True(Find(Of RadioButton)(shown, "rbTipoSpeciale").Checked)
        ' Neither pipe check box was touched by the test; these two assertions fix how they come
        ' back after loading.
        Assert.True(Find(Of CheckBox)(shown, "chkTubi28").Checked)
        Assert.False(Find(Of CheckBox)(shown, "chkTubi18").Checked)
    End Sub

    <Fact>
    Public Sub ZoneGetsItsAreaAndVolumeIsRefusedWithNoAreaAndIsSavedWithTheProject()
        Dim w = NewTabularProject()
        Dim conf = OpenConfigurator(w)
        Dim messages As List(Of String) = Nothing
        ' The handler runs when newZona opens the zone dialog. The first OK, with nothing filled
        ' in, must produce the single message and leave the dialog open. The second OK, after a
        ' description, length, width and demand have been entered and validated, saves the zone.
        Answer(Of frmZona)(Sub(z)
                               messages = Answer(Of Form)(Sub(f) f.Close(), z)
                               Find(Of Button)(z, "btnOK").PerformClick()
                               SetText(z, "txtDesc", "Officina")
                               SetText(z, "txtLung", "20")
                               SetText(z, "txtLarg", "10")
                               SetText(z, "txtFabZona", "12000")
                               z.ValidateChildren()
                               Find(Of Button)(z, "btnOK").PerformClick()
                           End Sub)
        conf.newZona()
        Assert.Single(messages)
        Dim zona = Assert.Single(Zones(conf.SqLiteDbManagerTmp))
        Assert.Equal("Officina", zona.Descrizione)
        ' 20 × 10 gives a floor area of 200.
        Assert.Equal(200, zona.SupPianta)
        ' The volume is the area times whatever height the zone ended up with, so the test
        ' compares against the stored Altezza instead of a fixed number.
        Assert.Equal(200 * zona.Altezza, zona.Volume)

        ' Next moves the dialog on to the following zone of the list.
        Assert.True(New PlantInput().SaveZona(New Zona With {.pz = 2, .Descrizione = "Magazzino", .Lunghezza = 10, .Larghezza = 10, .SupPianta = 100, .Altezza = 3, .Volume = 300, .Temperatura = 15, .Fabbisogno = 5000}, conf.SqLiteDbManagerTmp))
        ' The second zone was written straight into the temporary database, so the grids are
        ' reloaded to include it before the dialog is opened for editing.
        conf.LoadGridsData(0)
        Dim following As String = Nothing
        Answer(Of frmZona)(Sub(z)
                               Find(Of Button)(z, "btnSuc").PerformClick()
                               following = Find(Of Valvano.uecText)(z, "txtDesc").Text
                               z.Close()
                           End Sub)
        conf.editZona()
        Assert.Equal("Magazzino", following)

        ' Closed with Yes while the project's folder is out of reach: the configurator stays.
        Dim cartella = Path.GetDirectoryName(w.SqLiteDbManager.TargetFile)
        IO.Directory.Move(cartella, cartella & ".via")
        AnswerWith("Yes")
        conf.Close()
        Application.DoEvents()
        ' The folder is moved back only after DoEvents has let the failed close run, so the later
        ' close with Yes can save.
        IO.Directory.Move(cartella & ".via", cartella)
        Assert.Contains(conf, w.ECChilds)

        ' Closed with Yes.
        Dim question = AnswerWith("Yes")
        ' question collects the texts of the close confirmation; exactly one is expected.
        conf.Close()
        Application.DoEvents()
        Assert.Single(question)
        Assert.DoesNotContain(conf, w.ECChilds)
        Assert.True(w.Modified)
        ' The zones now read from the project's own database, in the order Officina then
        ' Magazzino, show that closing with Yes copied them out of the configurator's temporary
        ' copy.
        Assert.Equal({"Officina", "Magazzino"}, Zones(w.SqLiteDbManager).Select(Function(z) z.Descrizione))
    End Sub

    <Fact>
    Public Sub QuickCommandsAreOffWhileTheConfiguratorIsOpen()
        Dim file = Path.Combine(Folder, "rapido.TERMO")
        Dim w = NewTabularProject()
        Assert.True(w.SaveCommand(file))
        ' The quick items are gathered in toolbar order. quick(2) is the third of them; the file
        ' reappearing after its click shows that it saves.
        Dim quick = w.Controls.OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)()).Where(Function(b) {"Nuovo", "Apri", "Salva"}.Contains(b.Text)).ToList()
        ' Clicked with the mouse (Mono's PerformClick clicks a disabled item too).
        Dim click = Sub(b As ToolStripItem)
                        ' Move, down and up are invoked on the owning ToolStrip at a point 4
                        ' pixels inside the item's bounds, so the toolbar's own enabled check
                        ' decides whether anything happens.
                        For Each name In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
                            GetType(ToolStrip).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.Owner, {New MouseEventArgs(MouseButtons.Left, 1, b.Bounds.X + 4, b.Bounds.Y + 4, 0)})
                        Next
                    End Sub
        ' The file is deleted first so that its existence afterwards can only come from the click.
        IO.File.Delete(file)
        click(quick(2))
        Assert.True(IO.File.Exists(file))
        Dim conf = OpenConfigurator(w)
        Assert.All(quick, Sub(b) Assert.False(b.Enabled))
        IO.File.Delete(file)
        click(quick(2))
        ' While the configurator is open the disabled save item does nothing, so the deleted file
        ' stays gone.
        Assert.False(IO.File.Exists(file))

        ' Answering No closes the configurator, after which all three quick commands must be
        ' enabled again.
        AnswerWith("No")
        conf.Close()
        Application.DoEvents()
        Assert.DoesNotContain(conf, w.ECChilds)
        Assert.All(quick, Sub(b) Assert.True(b.Enabled))
    End Sub

    <Fact>
    Public Sub ZoneDemandIsSharedByVolumeAndByPercentage()
        Dim conf = OpenConfigurator(NewTabularProject())
        Dim impianto As New PlantInput
        ' Both zones start with a demand of 1, so the values asserted afterwards can only have
        ' come from the dialog. Volumes 600 and 300 and percentages 25 and 75 drive the two
        ' splits.
        impianto.SaveZona(New Zona With {.pz = 1, .Descrizione = "Officina", .Volume = 600, .Percentuale = 25, .Fabbisogno = 1}, conf.SqLiteDbManagerTmp)
        impianto.SaveZona(New Zona With {.pz = 2, .Descrizione = "Magazzino", .Volume = 300, .Percentuale = 75, .Fabbisogno = 1}, conf.SqLiteDbManagerTmp)
        conf.LoadGridsData(-1)

        ' Both modes run in turn on the same two zones, and each pass overwrites the demands
        ' written by the one before.
        For Each modo In {"rbInsertVol", "rbInsertPerc"}
            Answer(Of FrmCalcoloFabbisognoZona)(Sub(f)
                                                    Find(Of RadioButton)(f, modo).Checked = True
                                                    SetText(f, "txtFabTot", "10000")
                                                    Find(Of Button)(f, "btnOK").PerformClick()
                                                End Sub)
            conf.CalcoloFabbisognoZone()
            ' By volume: 10000 × 600 / 900 ≈ 6667 and 10000 × 300 / 900 ≈ 3333. By percentage: 25%
            ' gives 2500 and 75% gives 7500.
            Dim attesi = If(modo = "rbInsertVol", {6667, 3333}, {2500, 7500})
            Assert.Equal(attesi, Zones(conf.SqLiteDbManagerTmp).Select(Function(z) z.Fabbisogno))
        Next
    End Sub

    <Fact>
    Public Sub UnitHeaterChosenInItsDialogIsStoredWithItsOutput()
        Dim conf = OpenConfigurator(NewTabularProject())
        Assert.True(New PlantInput().SaveZona(New Zona With {.pz = 1, .Descrizione = "Officina", .Temperatura = 15, .Fabbisogno = 20000}, conf.SqLiteDbManagerTmp))
        conf.LoadGridsData(-1)
        ' A save that fails keeps the dialog open; OK once it can be saved closes it.
        Dim esito As DialogResult
        ' Renaming DatiUSP away makes the first OK fail to save, and its DialogResult is captured
        ' at that point. After the table's name is restored, the second OK saves and closes the
        ' dialog.
        Answer(Of FrmAerotermi)(Sub(f)
                                    Find(Of RadioButton)(f, "rb8Poli").Checked = True
                                    conf.SqLiteDbManagerTmp.ExecuteNonQuery("ALTER TABLE DatiUSP RENAME TO DatiUSPx")
                                    Find(Of Button)(f, "btnOK").PerformClick()
                                    esito = f.DialogResult
                                    conf.SqLiteDbManagerTmp.ExecuteNonQuery("ALTER TABLE DatiUSPx RENAME TO DatiUSP")
                                    Find(Of Button)(f, "btnOK").PerformClick()
                                End Sub)
        conf.newAerot()

        ' None shows that the failed save left the dialog open.
        Assert.Equal(DialogResult.None, esito)
        Dim aero = conf.getCurrAerotSelected()
        ' The test only chooses the poles, so the model asserted is the one the dialog selected on
        ' its own for this zone.
        Assert.Equal("AE 25", aero.Model)
        Assert.Equal(CALDATO.Termostrisce.UI.Modules.SbConstants.eNumeroPoliMotoreUSP.e8Poli, aero.NumeroPoli)
        ' Resa, Portata and DP must all be positive, which shows the unit heater's output was
        ' computed when it was stored.
        Assert.True(aero.Resa > 0 AndAlso aero.Portata > 0 AndAlso aero.DP > 0)
    End Sub

    <Fact>
    Public Sub UnitHeatersSteppedThroughAskOnlyAfterAChangeAndKeepItOnlyWhenSaved()
        Dim w = NewTabularProject()
        Dim conf = OpenConfigurator(w)
        Assert.True(New PlantInput().SaveZona(New Zona With {.pz = 1, .Descrizione = "Officina", .Temperatura = 15, .Fabbisogno = 20000}, conf.SqLiteDbManagerTmp))
        conf.LoadGridsData(-1)
        ' Two unit heaters are added with the dialog's defaults, giving the stepping below a next
        ' one and a previous one.
        For n = 1 To 2
            Answer(Of FrmAerotermi)(Sub(f) Find(Of Button)(f, "btnOK").PerformClick())
            conf.newAerot()
        Next
        conf.LoadGridsData(-1)
        ' Reads the stored Resa of the currently selected unit heater; salvata holds that value
        ' for the comparison at the end.
        Dim resa = "SELECT Resa FROM DatiUSP WHERE IDAero = " & conf.getCurrAerotSelected().IDAero
        Dim salvata = conf.SqLiteDbManagerTmp.ExecuteScalar(resa)
        ' The supply temperature is changed only after salvata has been read. The final assertion
        ' then checks that leaving without saving wrote no new output.
        w.ProjectDataGenerali.TemperaturaMandata = 70

        ' The first one has its poles changed and is left with Next, not saved (its output stays
        ' as it was stored); the second one is left unchanged with Prev, with no question.
        Dim premi = Sub(m As Form, testo As String) m.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = testo).PerformClick()
        Dim domande As List(Of String) = Nothing
        Answer(Of FrmAerotermi)(Sub(f)
                                    ' After the pole change, moving on with Next raises a question
                                    ' that is answered No. The handler then waits for one further
                                    ' message and confirms it with OK.
                                    Answer(Of Form)(Sub(m)
                                                        premi(m, "No")
                                                        Answer(Of Form)(Sub(c) premi(c, "OK"), f)
                                                    End Sub, f)
                                    Find(Of RadioButton)(f, "rb8Poli").Checked = True
                                    Find(Of Button)(f, "btnSuc").PerformClick()
                                    ' This handler is set up just before Prev on the unchanged
                                    ' unit heater; domande must stay empty.
                                    domande = Answer(Of Form)(Sub(m) premi(m, "Yes"), f)
                                    Find(Of Button)(f, "btnPrec").PerformClick()
                                    Find(Of Button)(f, "btnAnnulla").PerformClick()
                                End Sub)
        conf.editAerot()
        Assert.Empty(domande)
        Assert.Equal(salvata, conf.SqLiteDbManagerTmp.ExecuteScalar(resa))
    End Sub

    <Fact>
    Public Sub AccessoriesAreTickedAndStoredPerZone()
        Dim w = NewTabularProject()
        Dim impianto As New PlantInput
        For n = 1 To 2
            ' zona.ID is read after SaveZona, and the duck strip row is tied to that zone through
            ' IDZona.
            Dim zona As New Zona With {.pz = n, .Descrizione = "Zona " & n, .Fabbisogno = 1000}
            Assert.True(impianto.SaveZona(zona, w.SqLiteDbManager))
            Assert.True(impianto.SaveCalcoloDuckStrip(New CalcoloDuckStrip With {.IDZona = zona.ID, .Model = "DS 600", .GruppoDatiTecnici = 1}, w.SqLiteDbManager))
        Next
        ' The configurator is taken from the children that are already open, and its data comes
        ' from the project's own database, where the rows above were written.
        Dim riepilogo = w.ECChilds.OfType(Of frmConfiguratoreTabellare).Single()
        riepilogo.LoadGridsData(-1)

        ' Zone 1: suspension brackets, 8 of them; zone 2: end caps, 2 of them.
        Answer(Of dlgDettagliZona)(Sub(d)
                                       Dim grid = Find(Of DataGridView)(d, "grdDatiAccessori")
                                       For Each scelta In {Tuple.Create(0, "8"), Tuple.Create(2, "2")}
                                           ' OnCellClick is invoked by reflection to tick the row,
                                           ' as a mouse click on its first cell would. The
                                           ' quantity is then typed into the same row.
                                           GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(0, scelta.Item1)})
                                           grid.Rows(scelta.Item1).Cells("QuantityCol").Value = scelta.Item2
                                           ' btnAvanti moves the dialog on from zone 1 to zone 2;
                                           ' OK on the last zone closes it.
                                           Find(Of Button)(d, If(scelta.Item1 = 0, "btnAvanti", "btnOK")).PerformClick()
                                       Next
                                   End Sub)
        riepilogo.ShowAccessoriZona()

        Dim righe = w.SqLiteDbManager.GetDataTable("SELECT z.Zona, a.IDCategory, a.Quantity FROM DatiAccessori a INNER JOIN DatiZone z ON z.ID = a.IDZona ORDER BY z.Zona").Rows
        ' Row 0 is stored as category 1 and row 2 as category 3. CDbl makes the quantities print
        ' as 8 and 2 whatever numeric type the column returns.
        Assert.Equal({"1 1 8", "2 3 2"}, righe.Cast(Of DataRow).Select(Function(r) $"{r(0)} {r(1)} {CDbl(r(2))}"))
    End Sub
End Class
