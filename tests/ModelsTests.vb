Imports CALDATO.Termostrisce.Models

Public Class ModelsTests

    <Fact>
    Public Sub ContextReadsZonesWithTheirStripsAndLines()
        Using db As New ProjectDb()
            db.Execute("INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES ('Rossi', 'Capannone A', 'Via Roma 1', '', '15/12/2026', 80, 10, 1, 18, 0, 'm', '0.00', '0.5', 30);" &
                       "INSERT INTO DatiZone (Zona, NumeroPiano, IDUnivoco, Descrizione, SupPianta, Altezza, Volume, Temperatura, Fabbisogno, Percentuale, TipoDiCalcolo, Lunghezza, Larghezza) VALUES (1, 0, 'Z1', 'Officina', 400, 6, 2400, 18, 25000, 0, 0, 20, 20);" &
                       "INSERT INTO DatiTermostrisce (IDZona, IDDatiArch, GruppoDatiTecnici, Modello, Orientamento, TipoDiCalcolo, TipoAndataRitorno, NLinee, LunghezzaLinee, ResaTot, ResaLin, ResaColl, DpLinea, DpLineaAlM, ValoreY, PortataTot, PortataLin, ContH2O, ContH2OAlM, ContH2OColl, Altezza, InterasseLinee) VALUES (1, 1, 1, 'DS 600', 0, 0, 2, 3, 40, 37260, 310.5, 0, 900, 22, 0, 3200, 1066, 60, 1.5, 0, 5.5, 4.2);" &
                       "INSERT INTO LunghezzaStriscie (IDCalc, IDSZona, ProgrDSerie, DBCID, NumeroLinea, Piano, Orientamento, TipoAndataRitorno, Lunghezza, Verso, Progressivo, Numero, DPStriscia, ResaStriscia, PortataStriscia, ContH2OStriscia) VALUES (1, 0, 0, '', 1, 0, 0, 2, 40, 0, 1, '1', 900, 12420, 1066, 20);")
            Using ctx As New TermostrisceContext(db.File)
                Assert.Equal("Capannone A", ctx.DatiGenerali.Single().Edificio)
                Dim striscia = ctx.DatiTermostrisce.Include("ParentZona").Single()
                Assert.Equal("Officina", striscia.ParentZona.Descrizione)
                Assert.Equal(310.5, striscia.ResaLin)
                Dim linea = ctx.LunghezzaTermostrisce.Single(Function(l) l.IDCalc = striscia.ID)
                Assert.Equal(40, linea.LunghezzaReale)
                Assert.False(linea.FlagRimuovi)
            End Using
        End Using
    End Sub
End Class
