' Writes the cells of the report's summary, quantity and price tables into an RTF document, one
' cell per call. The RTF builder raises OnCellData for each cell, and the handler picks a CellData
' routine from the current table type. That routine reads the item at the shared index
' _elencoCursor from one of the shared lists and writes the field that belongs to the 1-based
' column number. Matching CellHeader routines write the column titles from the ReportLabels
' resources. The table type, the list and the cursor must all be set before the builder asks for a
' row, because the cell routines read them without checking. Three helpers query the archive and
' work databases for USP and node values and return 0 when nothing can be read.
Imports System.ComponentModel
Imports CALDATO.Termostrisce.UI.My.Resources

Namespace Classes
Partial Public Class ReportBuilder

#Region "FIELDS"

#End Region

#Region "TABELLA RIEPILOGO ZONE"

    'Liste varie


    Private Sub CellDataRiepilogoZone(ByVal nCell As Integer)

        ' Each data cell asks for 40 units of spacing above and below. The spacing is requested
        ' before the column check, so it is requested even when nCell matches no case and nothing
        ' is written.
        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            ' Columns are numbered from 1, and each case reads one property of the zone at
            ' _elencoCursor, so the cursor must be a valid index into _elencoZone.
            Select Case nCell
                Case 1 '_616 = "Zona"
                    WriteCell(_elencoZone.Item(_elencoCursor).Zona, 8, ERtfAlignment.RtfACenter)
                Case 2 '_617 = "Descrizione"
                    WriteCell(_elencoZone.Item(_elencoCursor).Descrizione, 8, ERtfAlignment.RtfACenter)
                Case 3 '_618 = "Sup.Pianta [m²]"
                    WriteCell(_elencoZone.Item(_elencoCursor).SupPianta, 8, ERtfAlignment.RtfACenter)
                Case 4 '_660 = "Altezza Media [m]"
                    WriteCell(_elencoZone.Item(_elencoCursor).Altezza, 8, ERtfAlignment.RtfACenter)
                Case 5 '_620 = "Temp. Design [°C]"
                    WriteCell(_elencoZone.Item(_elencoCursor).Temperatura, 8, ERtfAlignment.RtfACenter)
                Case 6 '_621 = "Fabb. [W]"
                    WriteCell(_elencoZone.Item(_elencoCursor).Fabbisogno, 8, ERtfAlignment.RtfACenter)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Writes the title of column nCell for the zone summary. Titles use size 9, against size 8 for
    ''' data cells, with the fourth WriteCell argument set and the alignment left to its default.
    ''' The six cases pair one-to-one with the six CellDataRiepilogoZone columns, so adding a column
    ''' means adding a case to both.
    ''' </summary>
    Private Sub CellHeaderRiepilogoZone(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._616, 9, , True) '_616 = "Zona"
                Case 2
                    WriteCell(ReportLabels._617, 9, , True)  '_617 = "Descrizione"
                Case 3
                    WriteCell(ReportLabels._618, 9, , True)  '_618 = "Sup.Pianta [m²]"
                Case 4
                    WriteCell(ReportLabels._660, 9, , True)  '_660 = "Altezza Media [m]"
                Case 5
                    WriteCell(ReportLabels._620, 9, , True)  '_620 = "Temp. Design [°C]"
                Case 6
                    WriteCell(ReportLabels._621, 9, , True)  '_621 = "Fabb. [W]"
            End Select

        End With


    End Sub
#End Region

#Region "TABELLA RIEPILOGO TERMOSTRISCE"


    ''' <summary>
    ''' Fills one cell of the strip summary. Each list item carries a zone object (Zona) and a strip
    ''' object (Termostrisce): the zone columns read through the first, and the model and connection
    ''' type read through the second.
    ''' </summary>
    Private Sub CellDataRiepilogoTermostrisce(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 '_616 = "Zona"
                    WriteCell(_elencoTermostrisce.Item(_elencoCursor).Zona.Zona, 8, ERtfAlignment.RtfACenter)
                Case 2 '_617 = "Descrizione"
                    WriteCell(_elencoTermostrisce.Item(_elencoCursor).Zona.Descrizione, 8, ERtfAlignment.RtfACenter)
                Case 3 '_588 = "Modello"
                    WriteCell(_elencoTermostrisce.Item(_elencoCursor).Termostrisce.Modello, 8, ERtfAlignment.RtfACenter)
                Case 4 '_742 = "Tipologia"
                    ' The stored TipoAndataRitorno integer is turned into label text by
                    ' EstraiTipologia, and a value it does not recognise prints as an empty cell.
                    WriteCell(EstraiTipologia(_elencoTermostrisce.Item(_elencoCursor).Termostrisce.TipoAndataRitorno), 8, ERtfAlignment.RtfACenter)
                Case 5 '_648 = "Totale Metri"
                    WriteCell(_elencoTermostrisce.Item(_elencoCursor).TotaleLength, 8, ERtfAlignment.RtfACenter)
                Case 6 '_609 = "Resa"
                    ' The F0 format rounds to a whole number, e.g. a total of 1520.6 prints as
                    ' 1521, while the length column above is passed with no format.
                    WriteCell(_elencoTermostrisce.Item(_elencoCursor).TotaleResa.ToString("F0"), 8, ERtfAlignment.RtfACenter)

            End Select
        End With


    End Sub

    ''' <summary>
    ''' Column titles for the strip summary; the six cases must stay in step with
    ''' CellDataRiepilogoTermostrisce.
    ''' </summary>
    Private Sub CellHeaderRiepilogoTermostrisce(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._616, 9, , True) '_616 = "Zona"
                Case 2
                    WriteCell(ReportLabels._617, 9, , True) '_617 = "Descrizione"
                Case 3
                    WriteCell(ReportLabels._588, 9, , True)  '_588 = "Modello"
                Case 4
                    ' This title sits over the column that CellDataRiepilogoTermostrisce fills
                    ' with the EstraiTipologia text.
                    WriteCell(ReportLabels._589, 9, , True)  '_589 = "Linea"
                Case 5
                    WriteCell(ReportLabels._648, 9, , True)  '_648 = "Totale Metri"
                Case 6
                    WriteCell(ReportLabels._609, 9, , True)  '_609 = "Resa"
            End Select

        End With

    End Sub
#End Region

#Region "TABELLA RIEPILOGO USP"


    ''' <summary>
    ''' Fills one cell of the USP summary from the _elencoUsp item at the cursor; the first column
    ''' shows the item's IdZona and the second its Zona property.
    ''' </summary>
    Private Sub CellDataRiepilogoUsp(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 '_616 = "Zona"
                    WriteCell(_elencoUsp.Item(_elencoCursor).IdZona, 8, ERtfAlignment.RtfACenter)
                Case 2 '_617 = "Descrizione"
                    WriteCell(_elencoUsp.Item(_elencoCursor).Zona, 8, ERtfAlignment.RtfACenter)
                Case 3 '_588 = "Modello"
                    WriteCell(_elencoUsp.Item(_elencoCursor).Modello, 8, ERtfAlignment.RtfACenter)
                Case 4 '_753 = "Q.tà"
                    WriteCell(_elencoUsp.Item(_elencoCursor).Quantita, 8, ERtfAlignment.RtfACenter)
                Case 5 '_609 = "Resa"
                    ' The column holds the row total, not the per-unit value: Resa times Quantita
                    ' rounded to zero decimals, e.g. 850.4 × 3 = 2551.2 prints as 2551. Math.Round
                    ' on a Double rounds halves to the even neighbour, so 1250.5 becomes 1250.
                    WriteCell(Math.Round(_elencoUsp.Item(_elencoCursor).Resa * _elencoUsp.Item(_elencoCursor).Quantita, 0), 8, ERtfAlignment.RtfACenter)

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Reads ResaAcqua1 from the first DatiTecniciAero row whose GruppoDatiTecnici equals the
    ''' argument, through the archive provider. It returns 0 when the provider is Nothing, when no
    ''' table or no rows come back, and when anything throws, so a caller cannot tell a missing
    ''' group from a real zero.
    ''' </summary>
    Private Function GetPotenzaUSP(gruppoDatiTecniciUSP As Integer) As Double
        Dim db_Result As Double = 0
        If Not _archDatabaseProvider Is Nothing Then
            Try
                ' The group number is concatenated as its integer text, so the filter is a plain
                ' numeric comparison. SELECT * loads every column, though only one is read.
                Dim sql As String = "SELECT * FROM DatiTecniciAero WHERE GruppoDatiTecnici=" + gruppoDatiTecniciUSP.ToString
                Dim DT As DataTable = _archDatabaseProvider.GetDataTable(sql, Nothing)
                If Not (DT Is Nothing) Then
                    If (DT.Rows.Count > 0) Then
                        ' Item returns an Object that is converted to Double on assignment, so a
                        ' DBNull or non-numeric value throws here and ends up as 0 through the
                        ' Catch.
                        db_Result = DT.Rows(0).Item("ResaAcqua1")
                    End If
                End If
            Catch ex As Exception
                db_Result = 0
            End Try
        End If
        Return db_Result
    End Function

    ''' <summary>
    ''' Same lookup as GetPotenzaUSP against the same DatiTecniciAero row, but it returns the
    ''' PortataAria column. It falls back to 0 in the same cases: no provider, no rows or any error.
    ''' </summary>
    Private Function GetPortataAriaUSP(gruppoDatiTecniciUSP As Integer) As Double
        Dim db_Result As Double = 0
        If Not _archDatabaseProvider Is Nothing Then
            Try
                Dim sql As String = "SELECT * FROM DatiTecniciAero WHERE GruppoDatiTecnici=" + gruppoDatiTecniciUSP.ToString
                Dim DT As DataTable = _archDatabaseProvider.GetDataTable(sql, Nothing)
                If Not (DT Is Nothing) Then
                    If (DT.Rows.Count > 0) Then
                        db_Result = DT.Rows(0).Item("PortataAria")
                    End If
                End If
            Catch ex As Exception
                db_Result = 0
            End Try
        End If
        Return db_Result
    End Function


    ''' <summary>
    ''' Reads the flow (Portata) of a pipe section attached to a terminal node. It uses the work
    ''' database rather than the archive. The node is found by network type, node type and terminal
    ''' id, and the result falls back to 0 in the same cases as the USP lookups.
    ''' </summary>
    Private Function GetPortataNodo(ReteTipo As Termostrisce_net.enumTERMOReteTipo, NodoTipo As Termostrisce_net.enumWhichTERMONTT, IDNodo As Integer) As Double
        Dim db_Result As Double = 0
        If Not _workDatabaseProvider Is Nothing Then
            Try
                ' The join keeps sections of the same network whose start (NI) or end (NF) is the
                ' node, so a node touching several sections yields several rows. With no ORDER BY,
                ' only the first row returned is read. The enum arguments are sent as their
                ' integer values through CInt.
                Dim sql As String = "SELECT Portata FROM Tratti INNER JOIN Nodi ON ((Tratti.TipoRete = Nodi.TipoRete) AND ((Tratti.NI = Nodi.NumNodo) OR (Tratti.NF = Nodi.NumNodo))) WHERE ((Nodi.TipoRete = " + CInt(ReteTipo).ToString + ") AND (Nodi.TipoNodo = " + CInt(NodoTipo).ToString + ") AND (Nodi.IDTerminale = " + IDNodo.ToString + "))"
                Dim DT As DataTable = _workDatabaseProvider.GetDataTable(sql, Nothing)
                If Not (DT Is Nothing) Then
                    If (DT.Rows.Count > 0) Then
                        db_Result = DT.Rows(0).Item("Portata")
                    End If
                End If
            Catch ex As Exception
                db_Result = 0
            End Try
        End If
        Return db_Result
    End Function


    ''' <summary>
    ''' Column titles for the USP summary: five columns, matching the five cases of
    ''' CellDataRiepilogoUsp.
    ''' </summary>
    Private Sub CellHeaderRiepilogoUsp(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._616, 9, , True) '_616 = "Zona"
                Case 2
                    WriteCell(ReportLabels._617, 9, , True) '_617 = "Descrizione"
                Case 3
                    WriteCell(ReportLabels._588, 9, , True)  '_588 = "Modello"
                Case 4
                    WriteCell(ReportLabels._753, 9, , True)  '_753 = "Q.tà"
                Case 5
                    WriteCell(ReportLabels._609, 9, , True)  '_609 = "Resa"
            End Select

        End With


    End Sub
#End Region

#Region "TABELLA COMPUTO TERMOSTRISCE"


    ''' <summary>
    ''' Fills the strip quantity table from _elencoComputo: model in Tipo, line in Dato1 and length
    ''' in Lunghezza. The same list also feeds the detail, price and total tables, where the Dato
    ''' fields hold other things, so it must be filled for the table being printed.
    ''' </summary>
    Private Sub CellDataComputoTermo(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 '_588 = "Modello"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Tipo, 8, ERtfAlignment.RtfACenter)
                Case 2 '_589 = "Linea"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato1, 8, ERtfAlignment.RtfACenter)
                Case 3 '_594 = "Metri"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Lunghezza, 8, ERtfAlignment.RtfACenter)
            End Select
        End With

    End Sub

    Private Sub CellHeaderComputoTermo(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._588, 9, , True) '_588 = "Modello"
                Case 2
                    WriteCell(ReportLabels._589, 9, , True)  '_589 = "Linea"
                Case 3
                    WriteCell(ReportLabels._594, 9, , True)  '_594 = "Metri"
            End Select

        End With

    End Sub
#End Region

#Region "TABELLA COMPUTO ACCESSORI TERMOSTRISCE"

    ''' <summary>
    ''' Fills the accessory quantity table from _elencoAccessori with code, description, quantity
    ''' and unit of measure, and no prices.
    ''' </summary>
    Private Sub CellDataComputoTermoAcc(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccCode, 8, ERtfAlignment.RtfACenter)
                Case 2
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccDescr, 8, ERtfAlignment.RtfACenter)
                Case 3
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccQuantity, 8, ERtfAlignment.RtfACenter)
                Case 4
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccUnitOfMeasure, 8, ERtfAlignment.RtfACenter)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Titles for the accessory quantity table; the first three use size 8 and the fourth uses size
    ''' 9.
    ''' </summary>
    Private Sub CellHeaderComputoTermoAcc(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._801, 8, , True)
                Case 2
                    WriteCell(ReportLabels._802, 8, , True)
                Case 3
                    WriteCell(ReportLabels._803, 8, , True)
                Case 4
                    WriteCell(ReportLabels._804, 9, , True)
            End Select

        End With

    End Sub

#End Region

#Region "TABELLA COMPUTO DETTAGLIO TERMOSTRISCE"


    ''' <summary>
    ''' Fills the strip detail table. Unlike CellDataComputoTermo, it adds the piece count (Numero)
    ''' and shows Lunghezza as the length per piece.
    ''' </summary>
    Private Sub CellDataComputoTermoDett(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 '_588 = "Modello"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Tipo, 8, ERtfAlignment.RtfACenter)
                Case 2 '_589 = "Linea"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato1, 8, ERtfAlignment.RtfACenter)
                Case 3 '_592 = "N.Pezzi"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Numero, 8, ERtfAlignment.RtfACenter)
                Case 4 '_590 = "m x Pezzo"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Lunghezza, 8, ERtfAlignment.RtfACenter)
            End Select
        End With

    End Sub

    Private Sub CellHeaderComputoTermoDett(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._588, 8, , True) '_588 = "Modello"
                Case 2
                    WriteCell(ReportLabels._589, 8, , True)  '_589 = "Linea"
                Case 3
                    WriteCell(ReportLabels._592, 8, , True)  '_592 = "N.Pezzi"
                Case 4
                    WriteCell(ReportLabels._590, 9, , True)  '_590 = "m x Pezzo"
            End Select

        End With

    End Sub
#End Region

#Region "TABELLA PREZZI ACCESSORI TERMOSTRISCE"

    ''' <summary>
    ''' Fills the accessory price table. The first four columns repeat CellDataComputoTermoAcc, and
    ''' the last two add the unit price and line total, right-aligned.
    ''' </summary>
    Private Sub CellDataPrezziTermoAcc(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccCode, 8, ERtfAlignment.RtfACenter)
                Case 2
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccDescr, 8, ERtfAlignment.RtfACenter)
                Case 3
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccQuantity, 8, ERtfAlignment.RtfACenter)
                Case 4
                    WriteCell(_elencoAccessori.Item(_elencoCursor).AccUnitOfMeasure, 8, ERtfAlignment.RtfACenter)
                Case 5
                    ' The price is first formatted with two decimals in the current culture, then
                    ' passed through SQL2Float before being written; e.g. 12.5 becomes the text
                    ' 12.50 before that call.
                    WriteCell(Modules.modUtils.SQL2Float(_elencoAccessori.Item(_elencoCursor).AccUnitPrice.ToString("0.00")), 8, ERtfAlignment.RtfARight)
                Case 6
                    ' The line total is unit price times quantity, computed before formatting,
                    ' e.g. 12.5 × 4 = 50, formatted as 50.00. It then goes through SQL2Float like
                    ' the unit price.
                    WriteCell(Modules.modUtils.SQL2Float((_elencoAccessori.Item(_elencoCursor).AccUnitPrice * _elencoAccessori.Item(_elencoCursor).AccQuantity).ToString("0.00")), 8, ERtfAlignment.RtfARight)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Titles for the accessory price table; the two price titles get the SimboloValuta currency
    ''' symbol appended in square brackets.
    ''' </summary>
    Private Sub CellHeaderPrezziTermoAcc(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._807, 8, , True)
                Case 2
                    WriteCell(ReportLabels._808, 8, , True)
                Case 3
                    WriteCell(ReportLabels._809, 8, , True)
                Case 4
                    WriteCell(ReportLabels._810, 8, , True)
                Case 5
                    WriteCell(ReportLabels._811 + " [" + SimboloValuta + "]", 8, , True) '_811 = "Prezzo unitario [€]"
                Case 6
                    WriteCell(ReportLabels._812 + " [" + SimboloValuta + "]", 8, , True)   '_812 = "Prezzo Totale [€]"
            End Select

        End With

    End Sub
#End Region

#Region "TABELLA PREZZI DETTAGLIO TERMOSTRISCE"
    ''' <summary>
    ''' Fills the strip price detail from _elencoComputo. Here Dato3 holds the line, Dato1 the cost
    ''' per piece and Dato2 the row total, and both money columns are right-aligned and written as
    ''' stored, with no number format.
    ''' </summary>
    Private Sub CellDataPrezziTermoDett(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 '_588 = "Modello"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Tipo, 8, ERtfAlignment.RtfACenter)
                Case 2 '_589 = "Linea"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato3, 8, ERtfAlignment.RtfACenter)
                Case 3 '_590 = "m x Pezzo"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Lunghezza, 8, ERtfAlignment.RtfACenter)
                Case 4 '_591 = "Costo m x Pezzo"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato1, 8, ERtfAlignment.RtfARight)
                Case 5 '_592 = "N.Pezzi"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Numero, 8, ERtfAlignment.RtfACenter)
                Case 6 '_593 = "Totale"
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato2, 8, ERtfAlignment.RtfARight)
            End Select
        End With

    End Sub

    Private Sub CellHeaderPrezziTermoDett(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1
                    WriteCell(ReportLabels._588, 8, , True) '_588 = "Modello"
                Case 2
                    WriteCell(ReportLabels._589, 8, , True)  '_589 = "Linea"
                Case 3
                    WriteCell(ReportLabels._590, 8, , True)  '_590 = "m x Pezzo"
                Case 4
                    ' Only SimboloValuta and a closing bracket are appended, unlike
                    ' CellHeaderPrezziTermoAcc, which also adds " ["; any text before the symbol
                    ' comes from the label itself.
                    WriteCell(ReportLabels._591 + SimboloValuta + "]", 8, , True)  '_591 = "Costo m € x Pezzo"
                Case 5
                    WriteCell(ReportLabels._592, 8, , True)  '_592 = "N.Pezzi"
                Case 6
                    WriteCell(ReportLabels._593 + SimboloValuta + "]", 8, , True)  '_593 = "Totale €"
            End Select

        End With

    End Sub
#End Region

#Region "TABELLA PREZZI TOTALE DETTAGLIO TERMOSTRISCE"
    ''' <summary>
    ''' Writes the two-cell grand total row: a caption in Dato1 and an amount in Dato2, both
    ''' right-aligned.
    ''' </summary>
    Private Sub CellDataPrezziTotaleTermoDett(ByVal nCell As Integer)

        With _rtfBuilder
            ' The gap above is 160 units, four times the usual 40, and no space-after is set for
            ' this row.
            .AddSpaceBefore(40 * 4)

            Select Case nCell
                Case 1
                    ' Six trailing spaces push the right-aligned caption away from its cell's
                    ' right edge.
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato1 + "      ", 8, ERtfAlignment.RtfARight)
                Case 2
                    ' Dato2 is written as stored, with the currency symbol appended in brackets.
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato2 + " [" + SimboloValuta + "]", 8, ERtfAlignment.RtfARight)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Empty, so no header text is written for the total row.
    ''' </summary>
    Private Sub CellHeaderPrezziTotaleTermoDett(ByVal nCell As Integer)

    End Sub
#End Region

#Region "TABELLA PREZZI TOTALE SCONTATO PER SCONTO TERMOSTRISCE"
    ''' <summary>
    ''' Same layout as CellDataPrezziTotaleTermoDett for the discounted total, but with 80 units of
    ''' space above and the fourth WriteCell argument set to True for both cells.
    ''' </summary>
    Private Sub CellDataPrezziTotaleScontatoTermoDett(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40 * 2)

            Select Case nCell
                Case 1
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato1 + "      ", 8, ERtfAlignment.RtfARight, True)
                Case 2
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato2 + " [" + SimboloValuta + "]", 8, ERtfAlignment.RtfARight, True)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Empty, so the discounted total has no header text.
    ''' </summary>
    Private Sub CellHeaderPrezziTotaleScontatoTermoDett(ByVal nCell As Integer)

    End Sub
#End Region


    'Funzioni estrazione dati
    Private Function EstraiTipologia(ByVal tipoAndataRitorno As Integer) As String

        ' Maps the stored connection-type integer to its report label by comparing it against
        ' enumTERMOTipoInstArancio members, and each of the five handled members returns its own
        ' label.
        Select Case (tipoAndataRitorno)
            Case Termostrisce_net.enumTERMOTipoInstArancio.ESTRAIMONOLATERALE_DX
                Return ReportLabels._TipoAndataRitorno_0

            Case Termostrisce_net.enumTERMOTipoInstArancio.INVIOMONOLATERALE_DX
                Return ReportLabels._TipoAndataRitorno_1

            Case Termostrisce_net.enumTERMOTipoInstArancio.INVIOMONOLATERALE_SX
                Return ReportLabels._TipoAndataRitorno_2

            Case Termostrisce_net.enumTERMOTipoInstArancio.ESTRAIMONOLATERALE_SX
                Return ReportLabels._TipoAndataRitorno_3

            Case Termostrisce_net.enumTERMOTipoInstArancio.INVIOESTRAIBILATERALE
                Return ReportLabels._TipoAndataRitorno_4

        End Select

        ' Any value outside the five handled members returns an empty string rather than raising,
        ' so the cell prints blank.
        Return String.Empty
    End Function


    ''' <summary>
    ''' Called by the RTF builder once per cell; it routes the request to the data routine for the
    ''' table type held in _currentTableFormatting.
    ''' </summary>
    Private Sub _rtfBuilder_OnCellData(ByVal nCell As Integer) Handles _rtfBuilder.OnCellData

        ' A table type with no case here writes nothing, so each new table type needs a case here
        ' and a CellData routine with its own column cases.
        Select Case _currentTableFormatting

            Case ETipoTabella.TabellaRiepilogoZone
                CellDataRiepilogoZone(nCell)

            Case ETipoTabella.TabellaLunghezzeLinee
                CellDataLunghezzaLinee(nCell)

            Case ETipoTabella.TabellaRiepilogoTermo
                CellDataRiepilogoTermostrisce(nCell)

            Case ETipoTabella.TabellaRiepilogoUSP
                CellDataRiepilogoUsp(nCell)

            Case ETipoTabella.TabellaComputoTermo
                CellDataComputoTermo(nCell)

            Case ETipoTabella.TabellaComputoTermoDett
                CellDataComputoTermoDett(nCell)

            Case ETipoTabella.TabellaPrezziTermoDett
                CellDataPrezziTermoDett(nCell)

            Case ETipoTabella.TabellaPrezzoTotaleTermoDett
                CellDataPrezziTotaleTermoDett(nCell)

            Case ETipoTabella.TabellaTotaleScontatoTermoDett
                CellDataPrezziTotaleScontatoTermoDett(nCell)

            Case ETipoTabella.TabellaPrezziUSPDett
                CellDataPrezziUspDett(nCell)

            Case ETipoTabella.TabellaTotaleScontatoUSPDett
                CellDataPrezziTotaleScontatoUspDett(nCell)

            Case ETipoTabella.TabellaTubazioni
                CellDataTubazioni(nCell)

            Case ETipoTabella.TabellaComputoTubazioni
                CellDataComputoTubazioni(nCell)

            Case ETipoTabella.TabellaValvoleBil
                CellDataComputoValvoleBil(nCell)

            Case ETipoTabella.TabellaComputoValvoleAttacchi
                CellDataComputoValvoleAttacchi(nCell)

            Case ETipoTabella.TabellaComputoTermoAcc
                CellDataComputoTermoAcc(nCell)

            Case ETipoTabella.TabellaPrezziTermoAcc
                CellDataPrezziTermoAcc(nCell)

        End Select

    End Sub

    ''' <summary>
    ''' Fills the valve connection table with the nominal diameter (DN) and count (Numero) of the
    ''' _elencoComputo item at the cursor.
    ''' </summary>
    Private Sub CellDataComputoValvoleAttacchi(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 'DN
                    WriteCell(_elencoComputo.Item(_elencoCursor).DN, 8, ERtfAlignment.RtfACenter)
                Case 2 'Numero
                    WriteCell(_elencoComputo.Item(_elencoCursor).Numero, 8, ERtfAlignment.RtfACenter)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Fills the balancing-valve table from _elencoComputo, where all three columns come from the
    ''' generic Dato fields in order.
    ''' </summary>
    Private Sub CellDataComputoValvoleBil(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 'QUANTITA'
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato1, 8, ERtfAlignment.RtfACenter)
                Case 2 'DESCRIZIONE
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato2, 8, ERtfAlignment.RtfACenter)
                Case 3 'N. di PEZZO
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato3, 8, ERtfAlignment.RtfACenter)
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Fills the pipe quantity table with DN, Dato1 and the length.
    ''' </summary>
    Private Sub CellDataComputoTubazioni(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 'DN
                    WriteCell(_elencoComputo.Item(_elencoCursor).DN, 8, ERtfAlignment.RtfACenter)
                Case 2
                    WriteCell(_elencoComputo.Item(_elencoCursor).Dato1, 8, ERtfAlignment.RtfACenter)
                Case 3
                    ' F2 fixes two decimals, e.g. 12.3 prints as 12.30 and 7 as 7.00.
                    WriteCell(_elencoComputo.Item(_elencoCursor).Lunghezza.ToString("F2"), 8, ERtfAlignment.RtfACenter)

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Fills the pipe network table from _elencoTubazioni, one row per item, in ten columns.
    ''' Lengths, bends and velocity get two decimals; flow and pressure drops are rounded to whole
    ''' numbers.
    ''' </summary>
    Private Sub CellDataTubazioni(ByVal nCell As Integer)

        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)

            Select Case nCell
                Case 1 '_632 = "Tratti"
                    ' Nodi is written as is, with no number format.
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).Nodi, 8, ERtfAlignment.RtfACenter)
                Case 2 '_619 = "Lunghezza"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).TotaleLunghezza.ToString("F2"), 8, ERtfAlignment.RtfACenter)
                Case 3 '_635 = "Curve"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).TotaleCurve.ToString("F2"), 8, ERtfAlignment.RtfACenter)
                Case 4 '_637 = "DN Tubo"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).DNTubo, 8, ERtfAlignment.RtfACenter)
                Case 5 '_639 = "Portata"
                    ' F0 rounds the flow to a whole number, e.g. 1234.6 prints as 1235.
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).Portata.ToString("F0"), 8, ERtfAlignment.RtfACenter)
                Case 6 '_640 = "Velocita l/s"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).Velocita.ToString("F2"), 8, ERtfAlignment.RtfACenter)
                Case 7 '_641 = "Perdita carico [Pa] Bil"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).TotaleDPBil.ToString("F0"), 8, ERtfAlignment.RtfACenter)
                Case 8 '_642 = "Perdita carico [Pa] Termo"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).TotaleDPTermo.ToString("F0"), 8, ERtfAlignment.RtfACenter)
                Case 9 '_643 = "Perdita carico [Pa] Tratti Dritti"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).TotaleDPTubo.ToString("F0"), 8, ERtfAlignment.RtfACenter)
                Case 10 '_644 = "Perdita carico [Pa] Valvole"
                    WriteCell(_elencoTubazioni.Item(_elencoCursor).TotaleDPValle.ToString("F0"), 8, ERtfAlignment.RtfACenter)

            End Select

        End With

    End Sub

End Class
End Namespace
