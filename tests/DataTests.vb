Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Services

''' <summary>Unit heaters as the input forms calculate, save and update them.</summary>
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
            ' Read back as the configurator lists a zone's heaters, with the coil's water content.
            Dim letti As BindingSource = Nothing
            Assert.True(impianto.LoadAerotermiInZona(1, dbLav, letti))
            Assert.Equal(aero.ContenutoAcqua, DirectCast(letti(0), Aerotermo).ContenutoAcqua)
            Assert.NotEqual(0.0, aero.ContenutoAcqua)

            ' A value given as Nothing is stored as NULL, by an update as by an insert.
            Dim vuoto As New Dictionary(Of String, Object) From {{"Numero", Nothing}}
            Assert.True(dbLav.Update("DatiUSP", vuoto, "IDAero = " & aero.IDAero))
            Assert.True(dbLav.Insert("DatiUSP", vuoto))
            Assert.Equal("2", dbLav.ExecuteScalar("SELECT COUNT(*) FROM DatiUSP WHERE Numero IS NULL"))
        End Using
    End Sub
End Class
