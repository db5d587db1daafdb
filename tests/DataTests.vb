Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Services

''' <summary>Unit heaters and zones as the input forms calculate, save and read them.</summary>
Public Class DataTests

    <Fact>
    Public Sub AerotermoGetsOutputFlowAndDropFromTheCatalogue()
        Using lavoro As New ProjectDb(), archivio As New ProjectDb("DbSbCatalogo")
            Dim dbLav = SqlDatabaseProvider.GetInstance(lavoro.File, "")
            Dim dbArch = SqlDatabaseProvider.GetInstance(archivio.File, "")
            ' The heaters offered for a copper coil and a 6-pole motor at 75 °C mean water.
            Dim modelli = New ArchivioProdottiManager().LoadModelliAerotermi(dbArch, eTipoTubiBatteriaUSP.eRame, eNumeroPoliMotoreUSP.e6Poli, 75)
            Dim aero As New Aerotermo With {.IDZona = 1}
            aero.Clone(DirectCast(modelli(0), DatiTecniciAerotermo))

            Dim resa, portata, dp As Double
            Assert.True(aero.CalcolaDati(15, 80, 10, dbArch, resa, portata, dp))
            ' 25000 W rated at 62.5 K; here the mean water is 60 K above the room.
            Assert.Equal(24000.0, resa, 6)
            Assert.Equal(2064.0, portata, 6)
            Assert.Equal(1193.15, dp, 2)

            ' Saved, then changed and saved again: still one row.
            Dim impianto As New PlantInput
            aero.Resa = resa
            Assert.True(impianto.saveAerotermo(aero, dbLav))
            aero.Resa = 20000
            Assert.True(impianto.UpdateAerotermo(aero, dbLav))
            Dim righe = dbLav.GetDataTable("SELECT Resa FROM DatiUSP").Rows
            Assert.Equal(1, righe.Count)
            Assert.Equal(20000.0, CDbl(righe(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub ZonaWithItsStripAndLinesIsSavedAndReadBack()
        Using lavoro As New ProjectDb()
            Dim db = SqlDatabaseProvider.GetInstance(lavoro.File, "")
            Dim impianto As New PlantInput
            Dim zona As New Zona With {.pz = 1, .Descrizione = "Officina", .Lunghezza = 40, .Larghezza = 20, .Altezza = 6, .Temperatura = 15, .Fabbisogno = 26000}
            Assert.True(impianto.SaveZona(zona, db))
            Dim calcolo As New CalcoloDuckStrip With {.IDZona = zona.ID, .Model = "DS 600", .NLinee = 2, .LunghezzaLinee = 40, .ResaTot = 26160}
            calcolo.TipoAndataRitorno = eTipoPosAttTermostriscia.eBLatiOpposti
            Assert.True(impianto.SaveCalcoloDuckStrip(calcolo, db))
            For n = 1 To 2
                calcolo.AddLineaDuckStrip(New LineaDuckStrip With {.IDCalc = calcolo.IDCalc, .Progressivo = n, .NumeroLinea = n, .Numero = "1-" & n, .Lunghezza = 40, .ResaStriscia = 13080})
            Next
            Assert.True(calcolo.SaveLineeDuckStrip(db))

            Dim zone As BindingSource = Nothing
            Assert.True(impianto.LoadAllZone(db, zone))
            Assert.Equal("Officina", DirectCast(zone(0), Zona).Descrizione)
            Dim letto As CalcoloDuckStrip = Nothing
            Assert.True(impianto.LoadCalcoloDuckStripInZona(zona.ID, db, letto))
            Assert.Equal("DS 600", letto.Model)
            Assert.Equal(eTipoPosAttTermostriscia.eBLatiOpposti, letto.TipoAndataRitorno)
            Assert.Equal(26160.0, letto.ResaTot)
            Assert.Equal({"1-1", "1-2"}, letto.LineeDuckStrip.Select(Function(l) l.Numero))
            Assert.Equal(13080.0, letto.LineeDuckStrip(1).ResaStriscia)
        End Using
    End Sub
End Class
