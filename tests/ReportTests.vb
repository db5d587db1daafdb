Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Models
Imports CALDATO.Termostrisce.UI.Services

''' <summary>
''' Each test builds a fresh work database from Progetto, optionally changes it with more SQL,
''' renders the report to RTF and checks its text for figures taken from that data.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' General data; zones 1 and 2, each with a calculated DS 600 strip (lines of 40 + 36 m and
    ''' 30 + 30 m), an AE 25 unit heater and 8 and 6 accessories of category 1; a calculated
    ''' supply network (DN32 then DN25 to the terminals) and return network (DN32).
    ''' </summary>
    Private Const Progetto As String =
        "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare, PortataPompa, PrevalenzaPompa_A, PrevalenzaPompa_R, ContH2OTot) VALUES ('Rossi', 'Capannone A', 'Via Roma 1', '', '15/12/2026', 80, 10, 1, 1, 0, 'm', '0.00', '0.5', 30, 5432, 1200, 800, 150);" &
        "INSERT INTO DatiInputTabellare (TipoCalcZona, FabTotCalore) VALUES (2, 60000);" &
        "INSERT INTO DatiZone (Zona, NumeroPiano, IDUnivoco, Descrizione, SupPianta, Altezza, Volume, Temperatura, Fabbisogno, Percentuale, TipoDiCalcolo, Lunghezza, Larghezza) VALUES (1, 0, 'Z1', 'Officina', 400, 6, 2400, 18, 36500, 60, 2, 20, 20), (2, 0, 'Z2', 'Magazzino', 300, 8, 2400, 16, 23500, 40, 2, 30, 10);" &
        "INSERT INTO DatiTermostrisce (IDZona, IDDatiArch, GruppoDatiTecnici, Modello, Orientamento, TipoDiCalcolo, TipoAndataRitorno, NLinee, LunghezzaLinee, ResaTot, ResaLin, ResaColl, DpLinea, DpLineaAlM, ValoreY, PortataTot, PortataLin, ContH2O, ContH2OAlM, ContH2OColl, Altezza, InterasseLinee) VALUES (1, 1, 1, 'DS 600', 0, 0, 2, 2, 40, 34200, 450, 0, 900, 22, 0, 3100, 1550, 60, 1.5, 0, 5.5, 4.2), (2, 1, 1, 'DS 600', 0, 0, 2, 2, 30, 20000, 333, 0, 700, 22, 0, 1720, 860, 40, 1.5, 0, 7, 5);" &
        "INSERT INTO LunghezzaStriscie (IDCalc, IDSZona, ProgrDSerie, DBCID, NumeroLinea, Piano, Orientamento, TipoAndataRitorno, Lunghezza, Verso, Progressivo, Numero, DPStriscia, ResaStriscia, PortataStriscia, ContH2OStriscia) VALUES (1, 0, 0, '', 1, 0, 0, 2, 40, 0, 1, '1', 900, 18000, 1550, 30), (1, 0, 0, '', 2, 0, 0, 2, 36, 0, 2, '2', 820, 16200, 1550, 27), (2, 0, 0, '', 1, 0, 0, 2, 30, 0, 1, '1', 700, 10000, 860, 20), (2, 0, 0, '', 2, 0, 0, 2, 30, 0, 2, '2', 700, 10000, 860, 20);" &
        "INSERT INTO DatiUSP (IDZona, Piano, GruppoDatiTecnici, Progressivo, Batteria, Poli, DBCID, Numero, Modello, DP, Portata, Resa, ContenutoAcqua) VALUES (1, 0, 2, 1, 1, 6, '', '1', 'AE 25', 1500, 600, 21500, 3), (2, 0, 2, 2, 1, 6, '', '2', 'AE 25', 1500, 600, 21500, 3);" &
        "INSERT INTO Nodi (DBCID, Piano, NumNodo, TipoNodo, IDTerminale, TipoRete) VALUES ('', 0, 1, 1, 0, 2), ('', 0, 2, 4, 1, 2), ('', 0, 3, 4, 2, 2);" &
        "INSERT INTO Tratti (DBCID, Piano, TipoRete, TipoTratto, TipoTrattoDSerie, Gruppo, IDArchTubo, NI, PianoI, NF, PianoF, Lunghezza, Portata, Velocita, DPTubo, DPAccid, DPBil, DPTermo, DPValle) VALUES ('', 0, 2, 2, 0, 1, 4, 1, 0, 2, 0, 12.5, 4820, 0.95, 350, 40, 0, 900, 0), ('', 0, 2, 2, 0, 1, 3, 2, 0, 3, 0, 8, 1720, 0.62, 120, 15, 180, 700, 0), ('', 0, 4, 3, 0, 1, 4, 3, 0, 1, 0, 20.5, 4820, 0.95, 520, 60, 0, 0, 0);" &
        "INSERT INTO DatiAccessori (IDZona, IDCategory, Quantity) VALUES (1, 1, 8), (2, 1, 6);"

    ''' <summary>
    ''' Runs Progetto and then modifiche as one script, so modifiche can update, delete or add rows
    ''' over the base data. The report is then written as report.rtf in the work database's folder,
    ''' using the catalogue database "DbSbCatalogo". The network-detail flag and the price
    ''' multiplier come from the caller, and Create gets True for the other options. The text is
    ''' read back and returned.
    ''' </summary>
    Private Shared Function Report(moltiplicatorePrezziNetti As Double, dettaglioRete As Boolean, Optional modifiche As String = "") As String
        Using work As New ProjectDb(), catalogo As New ProjectDb("DbSbCatalogo")
            ' The base script runs first, so the UPDATE and DELETE statements in modifiche always
            ' find the rows they change.
            work.Execute(Progetto & modifiche)
            Dim target = Path.Combine(work.Folder, "report.rtf")
            Dim rb = ReportBuilder.GetInstance(target, SqlDatabaseProvider.GetInstance(work.File, ""), SqlDatabaseProvider.GetInstance(catalogo.File, ""))
            rb.Create("Capannone", New ProjectDataGenerali(), moltiplicatorePrezziNetti, True, True, dettaglioRete, True)
            ' The file is read inside the Using block, while both databases are still held.
            Return File.ReadAllText(target)
        End Using
    End Function

    ''' <summary>Depth of the RTF groups at the end; -1 when a group closes that was never opened.</summary>
    Private Shared Function GroupDepth(rtf As String) As Integer
        ' A backslash skips the character after it, so escaped braces and a doubled backslash are
        ' not counted. For example, "{\{}" opens at "{", skips the escaped brace and closes at
        ' "}", which gives 0.
        Dim depth = 0
        For i = 0 To rtf.Length - 1
            If rtf(i) = "\"c Then
                i += 1
            ElseIf rtf(i) = "{"c Then
                depth += 1
            ElseIf rtf(i) = "}"c Then
                depth -= 1
                ' The check stops at the first underflow, so "}{" returns -1 instead of balancing
                ' out to 0.
                If depth < 0 Then Return -1
            End If
        Next
        ' A positive value means some groups were left open at the end of the text.
        Return depth
    End Function

    <Fact>
    Public Sub ReportHoldsTheFiguresOfEachChosenSection()
        ' Net prices are multiplied by 0.9, and network detail is included.
        Dim rtf = Report(0.9, True)
        Assert.StartsWith("{\rtf1", rtf)
        Assert.Equal(0, GroupDepth(rtf))
        ' 36500 is zone 1's demand in DatiZone.
        Assert.Contains("36500", rtf)
        Assert.Contains("DN32", rtf)
        ' The velocity is formatted with the current culture, so the expected text follows the
        ' same decimal separator as the report.
        Assert.Contains((0.95).ToString("F2"), rtf)
        ' 136 is the total of the four strip lines, 40 + 36 + 30 + 30 m. So 136 * 50 * 0.9 = 6120,
        ' which is expected as "6120.00" in the current culture.
        Assert.Contains((136 * 50 * 0.9).ToString("0.00"), rtf)
    End Sub

    <Fact>
    Public Sub NetworkDetailLeftOut()
        ' The multiplier of 1 leaves prices unchanged, and network detail is off.
        Dim rtf = Report(1, False)
        Assert.Equal(0, GroupDepth(rtf))
        Assert.Contains("36500", rtf)
        ' 5432 appears in the data only as the pump flow in DatiGenerali, so it is expected to be
        ' absent with the network detail.
        Assert.DoesNotContain("5432", rtf)
    End Sub

    <Fact>
    Public Sub SeriesStripLinesCountedOnceAndPairedStripsNoted()
        ' Zone 1's two lines paired; zone 2's strip 3 lines in series over two subzones, a row each.
        Dim rtf = Report(1, False,
            "UPDATE DatiTermostrisce SET TipoAndataRitorno = 3 WHERE IDZona = 1;" &
            "UPDATE DatiTermostrisce SET TipoAndataRitorno = 1, NLinee = 3 WHERE IDZona = 2; DELETE FROM LunghezzaStriscie WHERE IDCalc = 2;" &
            "INSERT INTO LunghezzaStriscie (IDCalc, IDSZona, ProgrDSerie, DBCID, NumeroLinea, Piano, Orientamento, TipoAndataRitorno, Lunghezza, Verso, Progressivo, Numero, DPStriscia, ResaStriscia, PortataStriscia, ContH2OStriscia) " &
            "SELECT 2, s, s, '', p, 0, 0, 1, 15, 0, p, '2-' || p, 350, 3333, 573, 6.7 FROM (SELECT 1 AS p UNION SELECT 2 UNION SELECT 3), (SELECT 1 AS s UNION SELECT 2);")
        ' The pattern takes the shortest text between the "Numero di linee" tab and the next \par.
        ' Control words such as \b or \b0, with an optional trailing space, are then removed. For
        ' example, "\b 2 (doppie)\b0 " becomes "2 (doppie)".
        Dim linee = Text.RegularExpressions.Regex.Matches(rtf, "Numero di linee\\tab (.*?)\\par").Cast(Of Text.RegularExpressions.Match).
            Select(Function(m) Text.RegularExpressions.Regex.Replace(m.Groups(1).Value, "\\[a-z]+\d* ?", "").Trim())
        ' There is one match per zone, in report order. Zone 2 shows 3 even though it has six line
        ' rows.
        Assert.Equal({"2 (doppie)", "3"}, linee)
    End Sub
End Class
