Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Forms.Elements
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Services

''' <summary>
''' The strip calculation of a zone and its line editor on the shipped catalogue, joined as the strip
''' dialog and the line dialog join them: the main window's general data (85 °C, 10 K, standard
''' execution, 18 mm tubes), the zone, the strip and the catalogue.
''' </summary>
Public Class StripTests
    Inherits MainWindowTest

    Private ReadOnly lavoro As New ProjectDb()
    Private ReadOnly archivio As New ProjectDb("DbSbCatalogo")
    Private ReadOnly dbLav As SqlDatabaseProvider = SqlDatabaseProvider.GetInstance(lavoro.File, "")
    Private ReadOnly dbArch As SqlDatabaseProvider = SqlDatabaseProvider.GetInstance(archivio.File, "")
    Private ReadOnly mdi As New FrmMdi2014()
    ''' <summary>40 x 20 m at 15 °C: the mean water is 65 K above the room, so DS 600 gives 359.9 W/m and DS 900 535.2 W/m.</summary>
    Private ReadOnly zona As New Zona With {.pz = 1, .Descrizione = "Officina", .Lunghezza = 40, .Larghezza = 20, .Altezza = 10, .Temperatura = 15, .Fabbisogno = 40000}

    Public Sub New()
        mdi.CreateProject()
        mdi.ProjectDataGenerali.TipoProgetto = CALDATO.Termostrisce.UI.Modules.mdlGlobals.eTipoProgetto.eInputTabellare
        Assert.True(mdi.ProjectDataGenerali.PlantInput.SaveZona(zona, dbLav))
    End Sub

    ''' <summary>A strip as the dialog sets it up: lines of 38 m across the 20 m side, installed at 10 m.</summary>
    Private Function Striscia(layout As eTipoPosAttTermostriscia, modo As ETipoCalcoloTermostriscia) As CalcoloDuckStrip
        Dim s As New CalcoloDuckStrip With {.IDZona = zona.ID, .Orientamento = eOrientamentoTermostriscia.eHAttaccoSx, .Altezza = 10, .LunghezzaLinee = 38, .TipoDiCalcolo = modo}
        s.TipoAndataRitorno = layout
        Return s
    End Function

    Private Function Calcolatore(s As CalcoloDuckStrip, Optional sottozone As BindingSource = Nothing) As CalcoloTermostrisce
        Return New CalcoloTermostrisce(mdi) With {.SqLiteDbManagerArchivio = dbArch, .SqLiteDbManagerTmp = dbLav, .CurrZona = zona, .CurrTermostriscia = s, .Sottozone = sottozone}
    End Function

    ''' <summary>
    ''' Automatic: DS 600 would need 3 lines, the wider DS 900 only 2, 10 m apart (within the height).
    ''' By 3 lines: the model with the least output that covers the demand. By model DS 600: its 3 lines.
    ''' By lines and model: the outputs only.
    ''' </summary>
    <Theory>
    <InlineData(ETipoCalcoloTermostriscia.eAuto, "", 0, "DS 900", 2, 0.9, 40677.4)>
    <InlineData(ETipoCalcoloTermostriscia.eDaNumeroLinee, "", 3, "DS 600", 3, 0.6, 41028.1)>
    <InlineData(ETipoCalcoloTermostriscia.eDalModello, "DS 600", 0, "DS 600", 3, 0.6, 41028.1)>
    <InlineData(ETipoCalcoloTermostriscia.eDaNumeroEModello, "DS 900", 3, "DS 900", 3, 0.9, 61016.1)>
    Public Sub CalcoloChoosesModelAndLinesInEachMode(modo As ETipoCalcoloTermostriscia, modello As String, linee As Integer,
                                                    atteso As String, lineeAttese As Integer, larghezza As Double, resa As Double)
        Dim s = Striscia(eTipoPosAttTermostriscia.eBLatiOpposti, modo)
        s.Model = modello
        s.NLinee = linee
        Assert.True(Calcolatore(s).Calcolo())
        Assert.Equal(atteso, s.Model)
        Assert.Equal(lineeAttese, s.NLinee)
        Assert.Equal(larghezza, s.Larghezza)
        Assert.Equal(resa, s.ResaTot, 1)
        Assert.Equal(20.0 / lineeAttese, s.InterasseLinee, 6)
        Assert.True(s.DpLinea > 0)
    End Sub

    ''' <summary>
    ''' A strip in series through subzones of the given strip lengths, as the strip dialog saves it: the
    ''' subzones, then the calculation, then its lines.
    ''' </summary>
    Private Function StrisciaInSerie(ParamArray lunghezze() As Integer) As CalcoloDuckStrip
        For Each l In lunghezze
            zona.AddSottozona(New Sottozona With {.IDZona = zona.ID, .Progressivo = If(zona.Sottozone Is Nothing, 1, zona.Sottozone.Count + 1), .LunghSZona = l + 2, .LunghTermo = l})
        Next
        Assert.True(zona.SaveSottozone(dbLav))
        Dim sottozone As BindingSource = Nothing
        Assert.True(zona.LoadSottozone(dbLav, sottozone))
        Dim s = Striscia(eTipoPosAttTermostriscia.eDSerie, ETipoCalcoloTermostriscia.eAuto)
        Dim calcolo = Calcolatore(s, sottozone)
        Assert.True(calcolo.Calcolo())
        Assert.True(mdi.ProjectDataGenerali.PlantInput.SaveCalcoloDuckStrip(s, dbLav))
        Assert.True(calcolo.salvaLineeStrisce(sottozone))
        Return s
    End Function

    <Fact>
    Public Sub SeriesLayoutRunsOverTheSubzonesAndSavesALinePerSubzone()
        Dim s = StrisciaInSerie(19, 12)
        ' Each line runs through both subzones, 19 + 12 m: four DS 600 lines 5 m apart, or three DS 900
        ' lines 6.7 m apart, fewer and still within the 10 m height.
        Assert.Equal("DS 900", s.Model)
        Assert.Equal(3, s.NLinee)
        Assert.Equal(49776.3, s.ResaTot, 1)
        Dim righe = dbLav.GetDataTable("SELECT * FROM LunghezzaStriscie ORDER BY Progressivo, ProgrDSerie").Rows.Cast(Of DataRow).ToList()
        Assert.Equal(6, righe.Count)
        Assert.Equal({19L, 12L}, righe.Take(2).Select(Function(r) CLng(r("Lunghezza"))))
        Assert.Equal("1-3", CStr(righe(5)("Numero")))
        Assert.Equal(s.ResaTot, righe.Sum(Function(r) CDbl(r("ResaStriscia"))), 3)
        Assert.Equal(s.DpLinea, righe.Take(2).Sum(Function(r) CDbl(r("DPStriscia"))), 3)
    End Sub

    <Fact>
    Public Sub FlowAboveTheMaximumIsReportedAsSuch()
        ' Three DS 600 lines in series carry 3 x 1176 kg/h on four tubes, checked as 1764 kg/h a tube.
        Dim s = Striscia(eTipoPosAttTermostriscia.eBSerire, ETipoCalcoloTermostriscia.eDalModello)
        s.Model = "DS 600"
        Assert.True(Calcolatore(s).Calcolo())
        Dim dialogo As New frmTermostriscia With {.FrmMdiParent = mdi, .CurrentZona = zona}
        Dim testi = Answer(Of Form)(Sub(box) box.Close())
        Dim eccessiva As Boolean
        Assert.False(dialogo.controllaPortataPerTuboTS(s, True, eccessiva))
        Assert.True(eccessiva)
        Assert.Equal({"La portata è superiore al limite massimo di 600 kg/h."}, testi)
    End Sub

    ''' <summary>The line dialog on the zone's strip, with the length of one shown line typed into the grid.</summary>
    Private Function LineeModificate(riga As Integer, lunghezza As String) As frmEditLineeTermostrisce
        Dim dialogo As New frmEditLineeTermostrisce With {.FrmMdiParent = mdi, .SqLiteDbManagerTmp = dbLav, .SqLiteDbManagerArchivio = dbArch, .CurrZona = zona}
        dialogo.Show()
        Dim griglia = Find(Of DataGridView)(dialogo, "grdLinee")
        griglia.CurrentCell = griglia.Rows(riga).Cells("colLung")
        griglia.BeginEdit(True)
        griglia.EditingControl.Text = lunghezza
        griglia.EndEdit()
        Return dialogo
    End Function

    <Fact>
    Public Sub EditedLineLengthRecalculatesTheOutputsAndIsSaved()
        ' Three DS 900 lines of 30 m (16057 W each); the first one made 36 m long.
        Dim s = Striscia(eTipoPosAttTermostriscia.eBLatiOpposti, ETipoCalcoloTermostriscia.eAuto)
        s.LunghezzaLinee = 30
        Dim calcolo = Calcolatore(s)
        Assert.True(calcolo.Calcolo())
        Assert.True(mdi.ProjectDataGenerali.PlantInput.SaveCalcoloDuckStrip(s, dbLav))
        Assert.True(calcolo.salvaLineeStrisce(Nothing))
        Using dialogo = LineeModificate(0, "36")
            Assert.Equal(51382.0, Find(Of Valvano.uecText)(dialogo, "txtResaTot").TextD, 0)
            Find(Of Button)(dialogo, "btnOK").PerformClick()
            Assert.Equal(DialogResult.OK, dialogo.DialogResult)
        End Using
        Dim letto As CalcoloDuckStrip = Nothing
        Assert.True(mdi.ProjectDataGenerali.PlantInput.LoadCalcoloDuckStripInZona(zona.ID, dbLav, letto))
        Assert.Equal(eTipoPosAttTermostriscia.eBLatiOpposti, letto.TipoAndataRitorno)
        Assert.Equal({36, 30, 30}, letto.LineeDuckStrip.Select(Function(l) l.Lunghezza))
        Assert.Equal(19268.2, letto.LineeDuckStrip(0).ResaStriscia, 1)
        Assert.Equal(51382.0, letto.ResaTot, 0)
        Assert.Equal(36, letto.LunghezzaLinee)
    End Sub

    <Fact>
    Public Sub LineEditorRecalculatesWithTheStripsExecutionAndTubes()
        ' Special execution, 28 mm tubes: a length typed again leaves the strip's output as calculated.
        mdi.ProjectDataGenerali.TipoEsecuzione = eTipoEsecuzione.eSpeciale
        mdi.ProjectDataGenerali.TipoDiamTermo = eTipoDiamTermo.eDN28
        Dim s = Striscia(eTipoPosAttTermostriscia.eBLatiOpposti, ETipoCalcoloTermostriscia.eAuto)
        Dim calcolo = Calcolatore(s)
        Assert.True(calcolo.Calcolo())
        Assert.True(mdi.ProjectDataGenerali.PlantInput.SaveCalcoloDuckStrip(s, dbLav))
        Assert.True(calcolo.salvaLineeStrisce(Nothing))
        Using dialogo = LineeModificate(0, "38")
            Assert.Equal(s.ResaTot, Find(Of Valvano.uecText)(dialogo, "txtResaTot").TextD, 0)
        End Using
    End Sub

    <Fact>
    Public Sub SeriesStripWaterAddsUpToItsTotalOnTheLinesAndInTheLineEditor()
        ' The collector water is shared over the 3 x 2 line rows, and kept when a length is typed again.
        Dim s = StrisciaInSerie(19, 12)
        Dim righe = dbLav.GetDataTable("SELECT ContH2OStriscia FROM LunghezzaStriscie").Rows.Cast(Of DataRow)
        Assert.Equal(s.ContH2OTot, righe.Sum(Function(r) CDbl(r(0))), 3)
        Using dialogo = LineeModificate(0, "19")
            Assert.Equal(s.ContH2OTot, Find(Of Valvano.uecText)(dialogo, "txtContH2O").TextD, 1)
        End Using
    End Sub

    <Fact>
    Public Sub LineUnderTwoMetresIsRefused()
        ' The second subzone leaves room for a strip of 1 m only.
        StrisciaInSerie(19, 1)
        Dim testi = Answer(Of Form)(Sub(box) box.Close())
        Using dialogo = LineeModificate(0, "15")
            Find(Of Button)(dialogo, "btnOK").PerformClick()
            Assert.Equal(DialogResult.None, dialogo.DialogResult)
        End Using
        Assert.Single(testi)
        Assert.EndsWith("2 m", testi(0))
        Assert.Equal("0", dbLav.ExecuteScalar("SELECT COUNT(*) FROM LunghezzaStriscie WHERE Lunghezza = 15"))
    End Sub

    Public Overrides Sub Dispose()
        mdi.Dispose()
        lavoro.Dispose()
        archivio.Dispose()
        MyBase.Dispose()
    End Sub
End Class
