Imports Termostrisce_net

''' <summary>
''' A drawn plant opened in the main window: the results window sizes and verifies its networks as
''' the Calcola and Ricalcola buttons have it do, a pipe size is changed in the sections grid, and
''' the graphic input runs a command on the drawing.
''' </summary>
Public Class ResultsTests
    Inherits MainWindowTest

    Private ReadOnly _window As MainWindow = ShowWindow()

    ''' <summary>
    ''' A project file with one zone, its two strip lines (900 and 300 kg/h) and a unit heater
    ''' (500 kg/h), reached from the start node 1 through the branch node 2 by sections T1 1-2 (20 m),
    ''' T2 2-3 (6 m), T3 2-4 (12 m, drawn from its end) and T4 2-5 (8 m), on the supply and on the
    ''' return network, with the pipes given (0 = none yet). The project is opened.
    ''' </summary>
    Private Sub ApriProgetto(ParamArray tubi() As Integer)
        Dim file = ProjectFile("capannone.TERMO",
                "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES ('', 'Capannone', '', '', '', 80, 10, 1, 1, 1, 'm', '%.3f', '0.5', 20);" &
                "INSERT INTO DatiPiani VALUES (0, 'Piano terra', 0);" &
                "INSERT INTO DatiZone (Zona, NumeroPiano, IDUnivoco, Descrizione, SupPianta, Altezza, Volume, Temperatura, Fabbisogno, TipoDiCalcolo, Lunghezza, Larghezza) VALUES (1, 0, 'Z1', 'Magazzino', 800, 6, 4800, 18, 14000, 0, 40, 20);" &
                "INSERT INTO DatiTermostrisce (IDZona, IDDatiArch, GruppoDatiTecnici, Modello, TipoAndataRitorno, NLinee, LunghezzaLinee, ResaTot, PortataTot) VALUES (1, 1, 1, 'DS 600', 2, 2, 40, 14000, 1200);" &
                "INSERT INTO LunghezzaStriscie (IDCalc, IDSZona, ProgrDSerie, DBCID, NumeroLinea, Piano, Orientamento, TipoAndataRitorno, Lunghezza, Verso, Progressivo, Numero, DPStriscia, ResaStriscia, PortataStriscia, ContH2OStriscia) VALUES " &
                "(1, 0, 0, 'S1', 1, 0, 0, 2, 40, 0, 1, '1-1', 600, 10500, 900, 30), (1, 0, 0, 'S2', 2, 0, 0, 2, 40, 0, 2, '1-2', 200, 3500, 300, 10);" &
                "INSERT INTO DatiUSP (IDZona, Piano, GruppoDatiTecnici, Progressivo, Batteria, Poli, DBCID, Numero, Modello, DP, Portata, Resa, ContenutoAcqua) VALUES (1, 0, 2, 1, 1, 6, 'U1', '1-1', 'AE 25', 400, 500, 5800, 3);" &
                "INSERT INTO Nodi (DBCID, Piano, NumNodo, TipoNodo, IDTerminale, TipoRete) VALUES ('N1', 0, 1, @p0, 0, 2), ('N2', 0, 2, @p1, 0, 2), ('N3', 0, 3, @p2, 1, 2), ('N4', 0, 4, @p2, 2, 2), ('N5', 0, 5, @p3, 1, 2);" &
                "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza) VALUES " &
                "('T1', 0, 2, 0, 0, 1, @p4, 1, 0, 2, 0, 20), ('T2', 0, 2, 0, 0, 1, @p5, 2, 0, 3, 0, 6), ('T3', 0, 2, 0, 0, 1, @p6, 4, 0, 2, 0, 12), ('T4', 0, 2, 0, 0, 1, @p7, 2, 0, 5, 0, 8);" &
                "INSERT INTO Nodi (DBCID, Piano, NumNodo, TipoNodo, IDTerminale, TipoRete) SELECT 'R' || DBCID, Piano, NumNodo, TipoNodo, IDTerminale, 4 FROM Nodi;" &
                "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza) " &
                "SELECT 'R' || DBCID, Piano, 4, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza FROM Tratti;",
                CInt(enumWhichTERMONTT.NTT_PIniRete), CInt(enumWhichTERMONTT.NTT_Undefined), CInt(enumWhichTERMONTT.NTT_Termostriscia),
                CInt(enumWhichTERMONTT.NTT_UnitaSbarramento), tubi(0), tubi(1), tubi(2), tubi(3))
        Assert.True(_window.OpenProject(file))
    End Sub

    ''' <summary>The results window as the command bar shows it, with the supply network's sections.</summary>
    Private Function Risultati() As frmRisultati
        _window.ShowChildForm(IdFrmCalcoliTubi, False)
        Application.DoEvents()
        Return _window.frmRisultati
    End Function

    Private Shared Function Sezioni(ris As frmRisultati) As DataGridView
        Return Find(Of DataGridView)(ris.TrattiTab, "gridTratti")
    End Function

    Private Shared Function Cella(ris As frmRisultati, riga As Integer, colonna As String) As String
        Return CStr(Sezioni(ris).Rows(riga).Cells(colonna).FormattedValue)
    End Function

    ''' <summary>A button of the main window's ribbon, by its name.</summary>
    Private Function Pulsante(nome As String) As RibbonButton
        Return DirectCast(GetType(FrmMdi2014).GetProperty(nome, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_window), RibbonButton)
    End Function

    Private Function Tratto(dbcid As String) As DataRow
        Return _window.SqLiteDbManager.GetDataTable("SELECT * FROM Tratti WHERE DBCID = '" & dbcid & "'").Rows(0)
    End Function

    <Fact>
    Public Sub CalcolaSizesTheDrawnNetworkAndRicalcolaVerifiesIt()
        ApriProgetto(0, 0, 0, 0)
        Dim ris = Risultati()
        Assert.Equal(4, ris.TrattiTab.NumRows)

        Assert.True(ris.DimensionaImpianto())
        ' The sections of the supply network with their pipes: 1700 kg/h DN32, 900 DN25, 300 DN15, 500 DN20.
        Assert.Equal({"DN32", "DN25", "DN15", "DN20"}, Enumerable.Range(0, 4).Select(Function(i) Cella(ris, i, "colDNTubo")))
        Assert.Equal("1700", Cella(ris, 0, "colPort"))
        Assert.Equal("143.7", Cella(ris, 0, "colDPTubo").Replace(",", "."))
        Assert.Equal(4L, CLng(Tratto("RT1")("IDArchTubo")))
        Dim prevalenza = _window.SqLiteDbManager.ExecuteScalar("SELECT PrevalenzaPompa_A FROM DatiGenerali")

        Assert.True(ris.RicalcolaImpianto())
        Assert.Equal(prevalenza, _window.SqLiteDbManager.ExecuteScalar("SELECT PrevalenzaPompa_A FROM DatiGenerali"))
        Assert.Equal("DN32", Cella(ris, 0, "colDNTubo"))
    End Sub

    <Fact>
    Public Sub PipeChangedInTheSectionsGridIsVerifiedAgain()
        ApriProgetto(4, 3, 1, 2)
        Dim ris = Risultati()
        ris.TrattiTab.Show()
        Dim grid = Sezioni(ris)
        ' T2 from DN25 to DN20, as picked from its DN list, with T1 selected too.
        grid.CurrentCell = grid.Rows(1).Cells("colDNTubo")
        grid.Rows(0).Selected = True
        grid.BeginEdit(False)
        DirectCast(grid.EditingControl, ComboBox).SelectedValue = 2

        Assert.True(ris.RicalcolaImpianto())
        Assert.Equal("DN20", Cella(ris, 1, "colDNTubo"))
        Assert.Equal(2L, CLng(Tratto("T2")("IDArchTubo")))
        Assert.Equal(156.8, CDbl(Tratto("T2")("DPTubo")), 1)
        Assert.Equal(3L, CLng(Tratto("RT2")("IDArchTubo")))
    End Sub

    <Fact>
    Public Sub NavigatorButtonsFollowTheNetworkChosenInTheList()
        ApriProgetto(0, 0, 0, 0)
        Risultati()
        Dim navigatore = DirectCast(GetType(FrmMdi2014).GetProperty("pnlImpiantiCalcoli", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_window), Control)
        ' The second of the two networks (return) picked in the list: the last one.
        Find(Of ComboBox)(navigatore, "cmbImpiantiTabCalcoli").SelectedIndex = 1
        Assert.True(Find(Of Button)(navigatore, "btnImpiantiPrev_Calc").Enabled)
        Assert.False(Find(Of Button)(navigatore, "btnImpiantiNext_Calc").Enabled)
    End Sub

    <Fact>
    Public Sub GraphicInputZoomsItsDrawingAndClosesBackToTheProject()
        ApriProgetto(0, 0, 0, 0)
        _window.ShowChildForm(IdFrmInputGrafico, False)
        Application.DoEvents()
        Assert.False(Pulsante("btnZoomUNDO").Enabled)

        Pulsante("btnZoomIn").PerformClick()
        Assert.True(Pulsante("btnZoomUNDO").Enabled)

        Pulsante("btnChiudiIGA").PerformClick()
        Application.DoEvents()
        Assert.True(_window.CmdBarIGA.IsDisposed)
        Assert.True(_window.CmdBar.Visible)
    End Sub

    <Fact>
    Public Sub LegendsTabShowsWithTheResultsDrawingOnly()
        Dim legende = DirectCast(GetType(FrmMdi2014).GetProperty("RibbbonTabLegende", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(_window), RibbonTab)
        Assert.False(legende.Visible)

        ApriProgetto(0, 0, 0, 0)
        Risultati()
        Assert.True(legende.Visible)
    End Sub

    Public Overrides Sub Dispose()
        ' The project is let go unsaved before its window goes.
        _window.Modified = False
        _window.CloseCommand()
        MyBase.Dispose()
    End Sub
End Class
