Imports System.Globalization
Imports System.Threading
Imports Termostrisce_net
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Services

''' <summary>The supply and return networks of a plant, sized and verified as the results view does.</summary>
Public Class NetworkTests
    Implements IDisposable

    ''' <summary>
    ''' The culture on entry is kept so that Dispose can restore it after the constructor has
    ''' switched to Italian.
    ''' </summary>
    Private ReadOnly cultura As CultureInfo = Thread.CurrentThread.CurrentUICulture
    Private ReadOnly lavoro As New ProjectDb()
    Private ReadOnly archivio As New ProjectDb("DbSbCatalogo")
    Private ReadOnly dbLav As SqlDatabaseProvider = SqlDatabaseProvider.GetInstance(lavoro.File, "")
    Private ReadOnly dbArch As SqlDatabaseProvider = SqlDatabaseProvider.GetInstance(archivio.File, "")

    Public Sub New()
        ' The pipe descriptions are read in the language of the user interface.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("it-IT")
    End Sub

    ''' <summary>
    ''' Both networks as the drawing writes them: start 1, branch 2, strip lines 3 (900 kg/h, 600 daPa)
    ''' and 4 (300 kg/h, 200 daPa); sections T1 1-2 (20 m), T2 2-3 (6 m), T3 2-4 (12 m, drawn from its
    ''' end), with the pipes given (0 = none yet).
    ''' </summary>
    Private Sub DisegnaRete(t1 As Integer, t2 As Integer, t3 As Integer)
        ' The supply rows use TipoRete 2; the last two statements copy every node and section as
        ' TipoRete 4 with an 'R' prefix, so the return network has the same shape and pipes. @p2
        ' is bound to both strip nodes, and @p3 to @p5 are the pipes of T1 to T3.
        lavoro.Execute(
            "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES ('', 'Capannone', '', '', '', 80, 10, 1, 1, 1, 'm', '0.00', '0.5', 20);" &
            "INSERT INTO DatiPiani VALUES (0, 'Piano terra', 0);" &
            "INSERT INTO LunghezzaStriscie (IDCalc, IDSZona, ProgrDSerie, DBCID, NumeroLinea, Piano, Orientamento, TipoAndataRitorno, Lunghezza, Verso, Progressivo, Numero, DPStriscia, ResaStriscia, PortataStriscia, ContH2OStriscia) VALUES " &
            "(1, 0, 0, 'S1', 1, 0, 0, 0, 40, 0, 1, '1-1', 600, 10500, 900, 30), (1, 0, 0, 'S2', 2, 0, 0, 0, 40, 0, 2, '1-2', 200, 3500, 300, 10);" &
            "INSERT INTO Nodi (DBCID, Piano, NumNodo, TipoNodo, IDTerminale, TipoRete) VALUES ('N1', 0, 1, @p0, 0, 2), ('N2', 0, 2, @p1, 0, 2), ('N3', 0, 3, @p2, 1, 2), ('N4', 0, 4, @p2, 2, 2);" &
            "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza) VALUES " &
            "('T1', 0, 2, 0, 0, 1, @p3, 1, 0, 2, 0, 20), ('T2', 0, 2, 0, 0, 1, @p4, 2, 0, 3, 0, 6), ('T3', 0, 2, 0, 0, 1, @p5, 4, 0, 2, 0, 12);" &
            "INSERT INTO Nodi (DBCID, Piano, NumNodo, TipoNodo, IDTerminale, TipoRete) SELECT 'R' || DBCID, Piano, NumNodo, TipoNodo, IDTerminale, 4 FROM Nodi;" &
            "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza) " &
            "SELECT 'R' || DBCID, Piano, 4, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza FROM Tratti;",
            CInt(enumWhichTERMONTT.NTT_PIniRete), CInt(enumWhichTERMONTT.NTT_Undefined), CInt(enumWhichTERMONTT.NTT_Termostriscia), t1, t2, t3)
    End Sub

    <Fact>
    Public Sub DimensionaRetiChoosesThePipesAndStoresThePump()
        DisegnaRete(0, 0, 0)
        Dim impianto As New Impianto(20)
        Assert.True(impianto.CaricaReti(dbLav, dbArch))
        Dim tubazioni As New ArchivioTubazioniManager
        Assert.True(tubazioni.LoadModelliTubazioni(CALDATO.Termostrisce.UI.Modules.modUtils.IniGetLanguage(), dbArch))
        ' DimensionaReti chooses the pipes from the loaded pipe catalogue and writes them, with
        ' the flows and drops, back to the project database.
        Assert.True(impianto.DimensionaReti(tubazioni))

        ' At 20 daPa/m: 1200 and 900 kg/h take DN25 (3), 300 kg/h DN15 (1).
        Dim mandata = dbLav.GetDataTable("SELECT * FROM Tratti WHERE TipoRete = 2 ORDER BY DBCID").Rows
        ' Ordered by DBCID, the rows come as T1, T2, T3; T1 carries both strips, 900 + 300 = 1200
        ' kg/h.
        Assert.Equal({3L, 3L, 1L}, mandata.Cast(Of DataRow).Select(Function(r) CLng(r("IDArchTubo"))))
        ' The branch to the smaller strip is balanced against the other one.
        Assert.Equal(0.0, CDbl(mandata(1)("DPBil")))
        ' T2 leads to the strip with the larger drop (600 daPa) and needs no balancing; T3, to the
        ' 200 daPa strip, gets the extra drop that evens out the two branches.
        Assert.Equal(268.2, CDbl(mandata(2)("DPBil")), 1)
        Dim generali = dbLav.GetDataTable("SELECT * FROM DatiGenerali").Rows(0)
        ' The pump flow equals the flow in T1, the sum of both strips' PortataStriscia.
        Assert.Equal(1200.0, CDbl(generali("PortataPompa")))
        Assert.Equal(1109.5, CDbl(generali("PrevalenzaPompa_A")), 1)
        Assert.Equal(641.3, CDbl(generali("PrevalenzaPompa_R")), 1)
        ' Pipes of both networks (2 x 17.7 l) and the two strips once (40 l).
        Assert.Equal(75.3, CDbl(generali("ContH2OTot")), 1)
    End Sub

    <Fact>
    Public Sub CalcolaRetiKeepsThePipesItFinds()
        ' As saved by a sizing after which T3 was changed by hand to DN20 (2).
        DisegnaRete(3, 3, 2)
        Dim impianto As New Impianto(20)
        Assert.True(impianto.CaricaReti(dbLav, dbArch))
        ' CalcolaReti takes no pipe catalogue and only verifies: the pipes stored in Tratti stay
        ' as they are.
        Assert.True(impianto.CalcolaReti())

        Dim t3 = dbLav.GetDataTable("SELECT * FROM Tratti WHERE DBCID = 'T3'").Rows(0)
        Assert.Equal(2L, CLng(t3("IDArchTubo")))
        ' T3 is drawn from node 4 to node 2 and still carries the 300 kg/h of the strip at node 4.
        Assert.Equal(300.0, CDbl(t3("Portata")))
        Assert.Equal(45.86, CDbl(t3("DPTubo")), 2)
        Assert.Equal(450.0, CDbl(t3("DPBil")), 1)
        ' The supply head is the same as after sizing, where T1 and T2 also got DN25; only T3
        ' differs between the two tests.
        Assert.Equal(1109.5, CDbl(dbLav.GetDataTable("SELECT PrevalenzaPompa_A FROM DatiGenerali").Rows(0)(0)), 1)
    End Sub

    <Fact>
    Public Sub DimensionaRetiSizesBothSeriesConnections()
        ' A strip whose two lines (IDLinea 3 and 4) run in series: T5 joins their supply ends, T6 their return ends.
        DisegnaRete(0, 0, 0)
        ' Both strip lines are stored with TipoAndataRitorno 1 and ProgrDSerie 1 and 2, their
        ' nodes and the two joining sections with TipoRete 8; T5 has TipoTrattoDSerie 1 and T6 2,
        ' and both start with pipe 0.
        lavoro.Execute(
            "INSERT INTO LunghezzaStriscie (IDCalc, IDSZona, ProgrDSerie, DBCID, NumeroLinea, Piano, Orientamento, TipoAndataRitorno, Lunghezza, Verso, Progressivo, Numero, DPStriscia, ResaStriscia, PortataStriscia, ContH2OStriscia) VALUES " &
            "(2, 0, 1, 'S3', 1, 0, 0, 1, 40, 0, 1, '2-1', 600, 10500, 900, 30), (2, 0, 2, 'S4', 2, 0, 0, 1, 40, 0, 2, '2-2', 600, 10500, 900, 30);" &
            "INSERT INTO Nodi (DBCID, Piano, NumNodo, TipoNodo, IDTerminale, TipoRete) VALUES ('N11', 0, 11, @p0, 3, 8), ('N12', 0, 12, @p0, 4, 8), ('N13', 0, 13, @p0, 3, 8), ('N14', 0, 14, @p0, 4, 8);" &
            "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza) VALUES ('T5', 0, 8, 0, 1, 1, 0, 11, 0, 12, 0, 5), ('T6', 0, 8, 0, 2, 1, 0, 13, 0, 14, 0, 5);",
            CInt(enumWhichTERMONTT.NTT_Termostriscia))
        Dim impianto As New Impianto(20)
        Assert.True(impianto.CaricaReti(dbLav, dbArch))
        Dim tubazioni As New ArchivioTubazioniManager
        Assert.True(tubazioni.LoadModelliTubazioni(CALDATO.Termostrisce.UI.Modules.modUtils.IniGetLanguage(), dbArch))
        Assert.True(impianto.DimensionaReti(tubazioni))

        Dim collegamenti = dbLav.GetDataTable("SELECT IDArchTubo FROM Tratti WHERE TipoRete = 8 ORDER BY DBCID").Rows
        ' Both series connections get pipe 3, as each strip carries 900 kg/h.
        Assert.Equal({3L, 3L}, collegamenti.Cast(Of DataRow).Select(Function(r) CLng(r(0))))
    End Sub

    <Fact>
    Public Sub CaricaRetiFailsOnASectionToANodeNotDrawn()
        DisegnaRete(0, 0, 0)
        ' T4 ends at node 5, which no Nodi row has, so the network cannot be built.
        lavoro.Execute("INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, NI, PianoI, NF, PianoF, Lunghezza) VALUES ('T4', 0, 2, 0, 0, 1, 3, 0, 5, 0, 4)")
        Assert.False(New Impianto(20).CaricaReti(dbLav, dbArch))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The culture is restored before the databases are deleted, so later tests see the
        ' runner's own culture.
        Thread.CurrentThread.CurrentUICulture = cultura
        lavoro.Dispose()
        archivio.Dispose()
    End Sub
End Class
