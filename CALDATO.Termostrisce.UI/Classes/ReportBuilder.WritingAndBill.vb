Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.My.Resources

Namespace Classes
    Partial Public Class ReportBuilder

#Region "Scrittura"

        ''' <summary>
        ''' Writes text in the current paragraph. Bold stays on until EndBold or the next
        ''' paragraph; numbers arrive already turned into text in the current culture.
        ''' </summary>
        Private Sub WriteText(text As String, fontSize As Single, bold As Boolean, color As ERtfColor, alignment As ERtfAlignment)
            _rtfBuilder.SetAlignment(alignment)
            _rtfBuilder.AddText(text, fontSize, bold, color)
        End Sub

        ''' <summary>Writes the content of the current table cell; the table itself ends the cell.</summary>
        Private Sub WriteCell(text As String, fontSize As Single, Optional alignment As ERtfAlignment = ERtfAlignment.RtfACenter, Optional bold As Boolean = False)
            WriteText(text, fontSize, bold, ERtfColor.RtfBlack, alignment)
        End Sub

        ''' <summary>The heading of a part of the report, in its own paragraph.</summary>
        Private Sub WriteHeader(text As String)
            _rtfBuilder.AddSpaceBefore(360)
            _rtfBuilder.AddSpaceAfter(200)
            WriteText(text, 14, True, ERtfColor.RtfDarkBlue, ERtfAlignment.RtfALeft)
            _rtfBuilder.EndBold()
            _rtfBuilder.NewLine(True)
        End Sub

        ''' <summary>A bold heading followed by a table of the given kind over the current list.</summary>
        Private Sub StampaTabellaComputo(header As String, tabella As ETipoTabella, larColonne As Integer())
            With _rtfBuilder
                .OpenSection()
                .AddSpaceBefore(140)
                .AddSpaceAfter(60)
                WriteText(header, 11, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                _currentTableFormatting = tabella
                _elencoCursor = -1
                .CreateTable(larColonne, True)
                .NewLine(True)
                .CloseSection()
            End With
        End Sub

        Private Sub StampaComputoAccessori(header As String)
            StampaTabellaComputo(header, ETipoTabella.TabellaComputoTermoAcc, New Integer() {15, 55, 15, 15})
        End Sub

#End Region

#Region "Dettaglio zone"

        ''' <summary>
        ''' Each zone in order of number: its data, the detail of each of its strips, then its unit
        ''' heaters. Zones split by volume or percentage show the plant's total demand they share.
        ''' </summary>
        Private Sub BuildDettagliZone()
            Try
                Dim db = _termostrisceProvider.db
                Dim fabbisognoTotale As Double = _termostrisceProvider.Query("SELECT IFNULL(SUM(FabTotCalore), 0) FROM DatiInputTabellare").Rows(0)(0)
                For Each zona In db.DatiZone.OrderBy(Function(z) z.Zona).ToList()
                    BuildDettagliSingolaZona(zona, fabbisognoTotale)
                    Dim idZona = zona.ID
                    For Each termo In db.DatiTermostrisce.Where(Function(t) t.IdZona = idZona).OrderBy(Function(t) t.ID).ToList()
                        BuildDettaglioSingolaTermostriscia(termo, zona)
                    Next
                    BuildDettagliSingolaUsp(zona)
                Next
            Catch ex As Exception
                LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodBase.GetCurrentMethod().Name}", ex)
            End Try
        End Sub

        ''' <summary>The unit heaters per zone and model, with their count and total output.</summary>
        Private Sub BuildElencoUnitaSbarramento()
            Try
                With _termostrisceProvider.db
                    Dim qryDati = From t1 In .DatiUsp
                                  Join t2 In .DatiZone On t1.ParentZona Equals t2
                                  Group t1 By t2.Zona, t2.Descrizione, t1.Modello Into Quantita = Count(), Resa = Average(t1.Resa)
                                  Order By Zona, Modello
                    If qryDati.Any() Then
                        _elencoUsp = qryDati.ToList().Select(Function(x) New ItemZoneUsp With {.IdZona = x.Zona, .Zona = x.Descrizione, .Modello = x.Modello, .Quantita = x.Quantita, .Resa = x.Resa}).ToList()
                        StampaTabellaComputo(ReportLabels._748, ETipoTabella.TabellaRiepilogoUSP, New Integer() {10, 38, 24, 10, 18})
                    End If
                End With
            Catch ex As Exception
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), "DatiUsp"), ex)
            End Try
        End Sub

        ''' <summary>The number of lines of a strip: the Progressivo of its line rows, or the count stored.</summary>
        Private Function ComputeNumLineeByTermostriscia(id As Integer, idZona As Integer) As Integer
            With _termostrisceProvider.db
                Dim n = .LunghezzaTermostrisce.Where(Function(l) l.IDCalc = id).Select(Function(l) l.Progressivo).Distinct().Count()
                If n > 0 Then Return n
                Return .DatiTermostrisce.Where(Function(t) t.ID = id AndAlso t.IdZona = idZona).Select(Function(t) t.NLinee).FirstOrDefault()
            End With
        End Function

        ''' <summary>Water flow of the whole strip [kg/h], as the calculation stored it, to two decimals as the grids show it.</summary>
        Private Function ComputePortataTotale(id As Integer) As Double
            Return Math.Round(_termostrisceProvider.db.DatiTermostrisce.Where(Function(t) t.ID = id).Select(Function(t) t.PortataTot).FirstOrDefault(), 2)
        End Function

        ''' <summary>Water content of the whole strip [dm³], as the calculation stored it.</summary>
        Private Function ComputeH2OTotale(id As Integer) As Double
            Return _termostrisceProvider.db.DatiTermostrisce.Where(Function(t) t.ID = id).Select(Function(t) t.ContH2O).FirstOrDefault()
        End Function

        ''' <summary>
        ''' Pressure drop of the strip's most unfavourable line, its subzone rows summed; cnt becomes the
        ''' number of different drops among its lines. Without line rows, the drop the calculation stored.
        ''' </summary>
        Private Function ComputeDpLineaZona(id As Integer, idZona As Integer, ByRef cnt As Integer) As Double
            With _termostrisceProvider.db
                Dim dps = .LunghezzaTermostrisce.Where(Function(l) l.IDCalc = id).GroupBy(Function(l) l.Progressivo).Select(Function(g) g.Sum(Function(l) l.DPStriscia)).ToList()
                If dps.Count = 0 Then Return .DatiTermostrisce.Where(Function(t) t.ID = id AndAlso t.IdZona = idZona).Select(Function(t) t.DpLinea).FirstOrDefault()
                cnt = dps.Select(Function(d) Math.Round(d)).Distinct().Count()
                Return dps.Max()
            End With
        End Function

        ''' <summary>
        ''' Fills _elencoAccessori with the accessories chosen for a zone (for every zone when idZona
        ''' is 0): for each category chosen, the catalogue accessory of that category linked to the
        ''' zone's strip product, priced from the current price list times the multiplier. The same
        ''' accessory chosen in several zones adds up. False when the data cannot be read.
        ''' </summary>
        Private Function ElencaComputoAccessori(datiGenerali As DatiGenerali, idZona As Integer, Optional moltiplicatorePrezziNetti As Double = 1.0) As Boolean
            _elencoAccessori = New List(Of ComputoAccData)
            Try
                Dim scelti = _termostrisceProvider.Query(
                    "SELECT a.IDCategory, a.Quantity, (SELECT t.GruppoDatiTecnici FROM DatiTermostrisce t WHERE t.IDZona = a.IDZona LIMIT 1) AS Gruppo " &
                    "FROM DatiAccessori a WHERE (a.IDZona = @p0 OR @p0 = 0) ORDER BY a.IDZona, a.IDAcc", idZona)
                Dim sql = String.Format(
                    "SELECT Accessori.code, CategorieAccessori.description_{0}, CategorieAccessori.um_{0}, IFNULL(Accessori.price_{0}, 0) " &
                    "FROM CategorieAccessori INNER JOIN Accessori ON CategorieAccessori.id = Accessori.category_id " &
                    "INNER JOIN LinkAccProd ON Accessori.id = LinkAccProd.accessory_id INNER JOIN Prodotti ON Prodotti.id = LinkAccProd.item_id " &
                    "WHERE CategorieAccessori.id = @p0 AND Prodotti.GruppoDatiTecnici = @p1", ListinoPrezzi)
                For Each scelto As DataRow In scelti.Rows
                    Dim accessorio = _catalogoProvider.Query(sql, scelto("IDCategory"), scelto("Gruppo"))
                    If accessorio.Rows.Count = 0 Then Continue For
                    Dim codice = CStr(accessorio.Rows(0)(0))
                    Dim item = _elencoAccessori.FirstOrDefault(Function(a) a.AccCode = codice)
                    If item Is Nothing Then
                        item = New ComputoAccData With {.AccCode = codice, .AccDescr = CStr(accessorio.Rows(0)(1)), .AccUnitOfMeasure = CStr(accessorio.Rows(0)(2)),
                                                        .AccUnitPrice = CDbl(accessorio.Rows(0)(3)) * moltiplicatorePrezziNetti}
                        _elencoAccessori.Add(item)
                    End If
                    item.AccQuantity += CDbl(scelto("Quantity"))
                Next
                Return True
            Catch ex As Exception
                LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodBase.GetCurrentMethod().Name}", ex)
                Return False
            End Try
        End Function

#End Region

#Region "Catalogo"

        ''' <summary>Nominal diameter of a catalogue pipe; empty when the pipe is not in the catalogue.</summary>
        Private Function GetDNTubo(idArchTubo As Integer) As String
            Dim t = _catalogoProvider.Query("SELECT IFNULL(DNom, '') FROM Tubazioni WHERE IDTubazione = @p0", idArchTubo)
            Return If(t.Rows.Count > 0, CStr(t.Rows(0)(0)), "")
        End Function

        ''' <summary>Description of a catalogue pipe in the language of the price list.</summary>
        Private Function GetNomeTubo(idArchTubo As Integer) As String
            Dim t = _catalogoProvider.Query($"SELECT IFNULL(Descrizione_{ListinoPrezzi}, '') FROM Tubazioni WHERE IDTubazione = @p0", idArchTubo)
            Return If(t.Rows.Count > 0, CStr(t.Rows(0)(0)), "")
        End Function

        ''' <summary>
        ''' The catalogue product of a model and technical-data group: version, description and list
        ''' price in the current price list (the price of one metre for strips, of one unit for unit
        ''' heaters). Nothing when the catalogue does not hold it.
        ''' </summary>
        Private Function CercaProdotto(modello As String, gruppoDatiTecnici As Integer) As DataRow
            Dim t = _catalogoProvider.Query(String.Format("SELECT IFNULL(version, ''), IFNULL(description_{0}, ''), IFNULL(price_{0}, 0) FROM Prodotti WHERE Model = @p0 AND GruppoDatiTecnici = @p1", ListinoPrezzi), modello, gruppoDatiTecnici)
            Return If(t.Rows.Count > 0, t.Rows(0), Nothing)
        End Function

        ''' <summary>
        ''' Adds a row of the unit-heater price table for a group of identical units (qty, Modello,
        ''' GruppoDatiTecnici): the version, the description and the unit price times the multiplier.
        ''' </summary>
        Private Sub AggiungiPrezzoUsp(item As Object, moltiplicatorePrezziNetti As Double)
            Dim riga As New ItemComputo With {.Tipo = item.Modello, .Numero = item.qty, .DN = "", .Dato4 = ""}
            Dim prodotto = CercaProdotto(item.Modello, item.GruppoDatiTecnici)
            If prodotto IsNot Nothing Then
                riga.DN = CStr(prodotto(0))
                riga.Dato4 = CStr(prodotto(1))
                riga.Lunghezza = CDbl(prodotto(2)) * moltiplicatorePrezziNetti
            End If
            _elencoComputo.Add(riga)
        End Sub

        ''' <summary>
        ''' Counts a connection valve for a section (IDArchTubo, NF) that ends at a node joined to a
        ''' terminal (strip or unit heater), one row per pipe diameter.
        ''' </summary>
        Private Sub AggiungiComputoValvola(db As TermostrisceContext, tratto As Object)
            Dim nodoFinale As Integer = tratto.NF
            If Not db.Nodi.Any(Function(n) n.NumNodo = nodoFinale AndAlso n.IDTerminale > 0) Then Return
            Dim dn = GetDNTubo(tratto.IDArchTubo)
            Dim riga = _elencoComputo.FirstOrDefault(Function(c) c.DN = dn)
            If riga Is Nothing Then
                riga = New ItemComputo With {.DN = dn}
                _elencoComputo.Add(riga)
            End If
            riga.Numero += 1
        End Sub

#End Region

#Region "Computo e capitolato"

        ''' <summary>
        ''' The bill of quantities (strip metres per model and typology, pipes, connection valves)
        ''' and the prices (strip pieces, unit heaters, accessories) with their totals; prices are the
        ''' list prices times the net-price multiplier.
        ''' </summary>
        Private Sub BuildDatiComputo(item As DatiGenerali, MoltiplicatorePrezziNetti As Double)
            Dim db = _termostrisceProvider.db
            _rtfBuilder.OpenSection()
            WriteHeader(ReportLabels._406)

            Dim linee = (From l In db.LunghezzaTermostrisce
                         Join t In db.DatiTermostrisce On l.IDCalc Equals t.ID
                         Select t.Modello, t.GruppoDatiTecnici, t.TipoAndataRitorno, l.LunghezzaReale).ToList()
            If CreateComputoTermostrisce(item) Then
                For Each riga In _elencoComputo
                    riga.Dato1 = EstraiTipologia(riga.Caratteristica)
                    riga.Lunghezza = linee.Where(Function(l) l.Modello = riga.Tipo AndAlso l.TipoAndataRitorno = riga.Caratteristica).Sum(Function(l) l.LunghezzaReale)
                Next
                StampaComputoTermo()
            End If
            If ElencaComputoTubazioni() Then StampaTabellaComputo(ReportLabels._408, ETipoTabella.TabellaComputoTubazioni, New Integer() {20, 55, 25})
            If ElencaComputoValvole() AndAlso _elencoComputo.Count > 0 Then StampaTabellaComputo(ReportLabels._410, ETipoTabella.TabellaComputoValvoleAttacchi, New Integer() {50, 50})

            ' Strip pieces: one row per model, typology and line length.
            _elencoComputo = New List(Of ItemComputo)
            _localTotale = 0
            For Each pezzo In linee.GroupBy(Function(l) New With {Key l.Modello, Key l.GruppoDatiTecnici, Key l.TipoAndataRitorno, Key l.LunghezzaReale}).
                                    OrderBy(Function(g) g.Key.Modello).ThenBy(Function(g) g.Key.TipoAndataRitorno).ThenBy(Function(g) g.Key.LunghezzaReale)
                Dim prodotto = CercaProdotto(pezzo.Key.Modello, pezzo.Key.GruppoDatiTecnici)
                Dim costoPezzo = If(prodotto Is Nothing, 0, CDbl(prodotto(2))) * MoltiplicatorePrezziNetti * pezzo.Key.LunghezzaReale
                _localTotale += costoPezzo * pezzo.Count()
                _elencoComputo.Add(New ItemComputo With {.Tipo = pezzo.Key.Modello, .Dato3 = EstraiTipologia(pezzo.Key.TipoAndataRitorno), .Lunghezza = pezzo.Key.LunghezzaReale,
                                                         .Dato1 = SQL2Float(costoPezzo.ToString("0.00")), .Numero = pezzo.Count(), .Dato2 = SQL2Float((costoPezzo * pezzo.Count()).ToString("0.00"))})
            Next
            If _elencoComputo.Count > 0 Then
                StampaPrezziTermoDett()
                CreaComputoTotale(MoltiplicatorePrezziNetti)
                If Math.Abs(MoltiplicatorePrezziNetti - 1) < 0.00001 Then StampaPrezzoTotaleTermoDett() Else StampaPrezzoTotaleScontatoTermoDett()
            End If

            If ElencaPrezziUSPDett(item, MoltiplicatorePrezziNetti) Then
                StampaPrezziUSPDett()
                CreaComputoTotale(MoltiplicatorePrezziNetti)
                StampaPrezzoTotaleScontatoUSPDett()
            End If

            If ElencaComputoAccessori(item, 0, MoltiplicatorePrezziNetti) Then StampaPrezziAccessori()
            _rtfBuilder.CloseSection()
        End Sub

        ''' <summary>The specification: each product the plant uses, with its catalogue description.</summary>
        Private Sub BuildDatiCapitolato()
            Try
                With _termostrisceProvider.db
                    Dim prodotti = .DatiTermostrisce.Select(Function(t) New With {t.Modello, t.GruppoDatiTecnici}).Distinct().ToList().
                        Concat(.DatiUsp.Select(Function(u) New With {u.Modello, u.GruppoDatiTecnici}).Distinct().ToList())
                    If Not prodotti.Any() Then Return
                    _rtfBuilder.OpenSection()
                    WriteHeader(ReportLabels._407)
                    For Each p In prodotti
                        Dim prodotto = CercaProdotto(p.Modello, p.GruppoDatiTecnici)
                        _rtfBuilder.AddSpaceBefore(140)
                        _rtfBuilder.AddSpaceAfter(60)
                        WriteText(p.Modello, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        _rtfBuilder.EndBold()
                        _rtfBuilder.NewLine(True)
                        _rtfBuilder.AddSpaceAfter(60)
                        WriteText(If(prodotto Is Nothing, "", CStr(prodotto(1))), 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfAJustified)
                        _rtfBuilder.NewLine(True)
                    Next
                    _rtfBuilder.CloseSection()
                End With
            Catch ex As Exception
                LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodBase.GetCurrentMethod().Name}", ex)
            End Try
        End Sub

#End Region

#Region "Tabelle prezzi unità di sbarramento"

        Private Sub CellHeaderPrezziUspDett(ByVal nCell As Integer)
            With _rtfBuilder
                .AddSpaceBefore(40)
                .AddSpaceAfter(40)

                Select Case nCell
                    Case 1
                        WriteCell(ReportLabels._588, 8, , True)
                    Case 2
                        WriteCell(ReportLabels._749, 8, , True)
                    Case 3
                        WriteCell(ReportLabels._617, 8, , True)
                    Case 4
                        WriteCell(ReportLabels._811 + " [" + SimboloValuta + "]", 8, , True)
                    Case 5
                        WriteCell(ReportLabels._753, 8, , True)
                    Case 6
                        WriteCell(ReportLabels._812 + " [" + SimboloValuta + "]", 8, , True)
                End Select
            End With
        End Sub

        ' The unit heaters' discounted total row is laid out as the strips' one.
        Private Sub CellDataPrezziTotaleScontatoUspDett(ByVal nCell As Integer)
            CellDataPrezziTotaleScontatoTermoDett(nCell)
        End Sub

        Private Sub CellHeaderPrezziTotaleScontatoUspDett(ByVal nCell As Integer)
            CellHeaderPrezziTotaleScontatoTermoDett(nCell)
        End Sub

#End Region

    End Class
End Namespace
