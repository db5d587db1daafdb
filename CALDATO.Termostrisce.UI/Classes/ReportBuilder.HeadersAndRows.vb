' Supplies the callbacks that the RTF table writer uses while a report table is built, and also
' builds and prints the computo table. The shared field _currentTableFormatting decides, in both
' event handlers, which header writer runs for a header cell and which list the row cursor
' _elencoCursor walks. To print a table, a method fills its list, sets _currentTableFormatting,
' resets _elencoCursor to -1 and then calls CreateTable. CellDataLunghezzaLinee reads the list at
' _elencoCursor, so it depends on the move-next handler having moved the cursor onto an item
' first.
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.Services
Imports CALDATO.Termostrisce.UI.My.Resources

Namespace Classes
    Partial Public Class ReportBuilder

#Region "private variables - properties"

#End Region

#Region "Private methods"

        ''' <summary>
        ''' Writes one centred body cell of the line-length table from the item at _elencoCursor, so
        ''' the cursor must already point at a valid item of _elencoLunghezzaTermostrisce. Cells 1
        ''' and 2 pass Numero and Lunghezza without formatting, while Dp and Resa are rounded to
        ''' whole numbers with "F0", so 1234.6 becomes "1235". The size 4 * 2 = 8 is smaller than
        ''' the 9 used by most header cells.
        ''' </summary>
        Private Sub CellDataLunghezzaLinee(nCell As Integer)
            With _rtfBuilder
                ' The spacing of 4 * 10 = 40 before and after is applied to every cell number,
                ' including numbers outside 1–4 that then write no text.
                .AddSpaceBefore(4 * 10)
                .AddSpaceAfter(4 * 10)

                Select Case nCell
                    Case 1
                        WriteCell(_elencoLunghezzaTermostrisce(_elencoCursor).Numero, 4 * 2, ERtfAlignment.RtfACenter)
                    Case 2
                        WriteCell(_elencoLunghezzaTermostrisce(_elencoCursor).Lunghezza, 4 * 2, ERtfAlignment.RtfACenter)
                    Case 3
                        WriteCell(_elencoLunghezzaTermostrisce(_elencoCursor).Dp.ToString("F0"), 4 * 2, ERtfAlignment.RtfACenter)
                    Case 4
                        WriteCell(_elencoLunghezzaTermostrisce(_elencoCursor).Resa.ToString("F0"), 4 * 2, ERtfAlignment.RtfACenter)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Runs for each header cell of the table being built, and the current table type picks the
        ''' writer. TabellaCalcoloSemplificatoQZona, TabellaTotaleScontoTermoDett,
        ''' TabellaRiepilogoAccessoriAeraulici and any type not listed here write no header text.
        ''' </summary>
        Private Sub _rtfBuilder_OnCellHeader(nCell As Integer) Handles _rtfBuilder.OnCellHeader


            Select Case _currentTableFormatting

                Case ETipoTabella.TabellaRiepilogoZone
                    CellHeaderRiepilogoZone(nCell)
                Case ETipoTabella.TabellaLunghezzeLinee
                    CellHeaderLunghezzaLinee(nCell)
                Case ETipoTabella.TabellaRiepilogoTermo
                    CellHeaderRiepilogoTermostrisce(nCell)
                Case ETipoTabella.TabellaRiepilogoUSP
                    CellHeaderRiepilogoUsp(nCell)
                Case ETipoTabella.TabellaComputoTermo
                    CellHeaderComputoTermo(nCell)
                Case ETipoTabella.TabellaComputoTermoDett
                    CellHeaderComputoTermoDett(nCell)
                Case ETipoTabella.TabellaPrezziTermoDett
                    CellHeaderPrezziTermoDett(nCell)
                Case ETipoTabella.TabellaPrezzoTotaleTermoDett
                    CellHeaderPrezziTotaleTermoDett(nCell)
                Case ETipoTabella.TabellaTotaleScontatoTermoDett
                    CellHeaderPrezziTotaleScontatoTermoDett(nCell)
                Case ETipoTabella.TabellaPrezziUSPDett
                    CellHeaderPrezziUspDett(nCell)
                Case ETipoTabella.TabellaTotaleScontatoUSPDett
                    CellHeaderPrezziTotaleScontatoUspDett(nCell)
                Case ETipoTabella.TabellaTubazioni
                    CellHeaderTubazioni(nCell)
                Case ETipoTabella.TabellaComputoTubazioni
                    CellHeaderComputoTubazioni(nCell)
                Case ETipoTabella.TabellaValvoleBil
                    CellHeaderComputoValvoleBil(nCell)
                Case ETipoTabella.TabellaComputoValvoleAttacchi
                    CellHeaderComputoValvoleAttacchi(nCell)
                Case ETipoTabella.TabellaComputoTermoAcc
                    CellHeaderComputoTermoAcc(nCell)
                Case ETipoTabella.TabellaPrezziTermoAcc
                    CellHeaderPrezziTermoAcc(nCell)
                Case ETipoTabella.TabellaCalcoloSemplificatoQZona

                Case ETipoTabella.TabellaTotaleScontoTermoDett

                Case ETipoTabella.TabellaRiepilogoAccessoriAeraulici

            End Select

        End Sub

        ''' <summary>
        ''' Header cell numbers are 1-based, and unmatched numbers write nothing. Each is written in
        ''' font size 2.25 * 4 = 9.
        ''' </summary>
        Private Sub CellHeaderComputoValvoleAttacchi(nCell As Integer)
            With _rtfBuilder
                .AddSpaceBefore(4 * 10)
                .AddSpaceAfter(4 * 10)

                Select Case nCell
                    Case 1
                        WriteCell(ReportLabels._586, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 2
                        WriteCell(ReportLabels._587, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Writes three bold, centred headers at size 9. Labels _597, _598 and _599 are the same
        ''' ones CellHeaderTubazioni uses for its cells 1, 5 and 7, so changing those resource
        ''' strings changes both tables.
        ''' </summary>
        Private Sub CellHeaderComputoValvoleBil(nCell As Integer)
            With _rtfBuilder
                .AddSpaceBefore(4 * 10)
                .AddSpaceAfter(4 * 10)

                Select Case nCell
                    Case 1
                        WriteCell(ReportLabels._597, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 2
                        WriteCell(ReportLabels._598, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 3
                        WriteCell(ReportLabels._599, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Writes three bold headers at size 9. Cell 3 reuses label _590, which is also cell 2 of
        ''' the line-length header.
        ''' </summary>
        Private Sub CellHeaderComputoTubazioni(nCell As Integer)
            With _rtfBuilder
                .AddSpaceBefore(4 * 10)
                .AddSpaceAfter(4 * 10)

                Select Case nCell
                    Case 1
                        WriteCell(ReportLabels._595, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 2
                        WriteCell(ReportLabels._596, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 3
                        WriteCell(ReportLabels._590, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Ten header cells, each written in font size 2 * 4 = 8.
        ''' </summary>
        Private Sub CellHeaderTubazioni(nCell As Integer)

            With _rtfBuilder
                .AddSpaceBefore(4 * 10)
                .AddSpaceAfter(4 * 10)

                ' Cells 1, 5 and 7 share their labels with CellHeaderComputoValvoleBil.
                Select Case nCell
                    Case 1
                        WriteCell(ReportLabels._597, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 2
                        WriteCell(ReportLabels._600, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 3
                        WriteCell(ReportLabels._601, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 4
                        WriteCell(ReportLabels._602, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 5
                        WriteCell(ReportLabels._598, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 6
                        WriteCell(ReportLabels._603, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 7
                        WriteCell(ReportLabels._599, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 8
                        WriteCell(ReportLabels._604, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 9
                        WriteCell(ReportLabels._605, 2 * 4, ERtfAlignment.RtfACenter, True)
                    Case 10
                        WriteCell(ReportLabels._606, 2 * 4, ERtfAlignment.RtfACenter, True)
                End Select

            End With

        End Sub

        ''' <summary>
        ''' Writes four bold headers at size 9, numbered the same way as the four body cells that
        ''' CellDataLunghezzaLinee writes.
        ''' </summary>
        Private Sub CellHeaderLunghezzaLinee(nCell As Integer)
            With _rtfBuilder
                .AddSpaceBefore(4 * 10)
                .AddSpaceAfter(4 * 10)

                Select Case nCell
                    Case 1
                        WriteCell(ReportLabels._607, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 2
                        WriteCell(ReportLabels._590, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 3
                        WriteCell(ReportLabels._608, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                    Case 4
                        WriteCell(ReportLabels._609, 2.25 * 4, ERtfAlignment.RtfACenter, True)
                End Select
            End With
        End Sub

        ''' <summary>
        ''' Reports whether another row exists by moving _elencoCursor forward through the list
        ''' behind the current table type. valid starts as False and becomes True only when the
        ''' cursor moves, so a list of n items gives exactly n rows when the cursor starts at -1.
        ''' With n = 3 the cursor goes -1→0, 0→1 and 1→2, and the handler then reports False at 2.
        ''' An empty list reports False at once, and types with an empty branch or no branch never
        ''' produce rows.
        ''' </summary>
        Private Sub _rtfBuilder_OnCellMoveNext(ByRef valid As Boolean) Handles _rtfBuilder.OnCellMoveNext
            valid = False

            Select Case _currentTableFormatting

                Case ETipoTabella.TabellaRiepilogoZone
                    If _elencoZone.Count > 0 AndAlso _elencoCursor < _elencoZone.Count - 1 Then
                        _elencoCursor += 1
                        valid = True
                    End If

                Case ETipoTabella.TabellaRiepilogoTermo
                    If _elencoTermostrisce.Count > 0 AndAlso _elencoCursor < _elencoTermostrisce.Count - 1 Then
                        _elencoCursor += 1
                        valid = True
                    End If

                Case ETipoTabella.TabellaRiepilogoUSP
                    If _elencoUsp.Count > 0 AndAlso _elencoCursor < _elencoUsp.Count - 1 Then
                        _elencoCursor += 1
                        valid = True
                    End If

                Case ETipoTabella.TabellaLunghezzeLinee
                    If _elencoLunghezzaTermostrisce.Count > 0 AndAlso _elencoCursor < _elencoLunghezzaTermostrisce.Count - 1 Then
                        _elencoCursor += 1
                        valid = True
                    End If

                Case ETipoTabella.TabellaTubazioni
                    If _elencoTubazioni.Count > 0 AndAlso _elencoCursor < _elencoTubazioni.Count - 1 Then
                        _elencoCursor += 1
                        valid = True
                    End If

                ' All these computo and price tables walk the single _elencoComputo list, so
                ' whichever of them is printed shows whatever that list holds at that moment.
                Case ETipoTabella.TabellaValvoleBil, ETipoTabella.TabellaComputoTubazioni, ETipoTabella.TabellaComputoTermo, ETipoTabella.TabellaComputoTermoDett, ETipoTabella.TabellaPrezziTermoDett, ETipoTabella.TabellaPrezzoTotaleTermoDett, ETipoTabella.TabellaTotaleScontatoTermoDett, ETipoTabella.TabellaComputoValvoleAttacchi, ETipoTabella.TabellaPrezziUSPDett, ETipoTabella.TabellaTotaleScontatoUSPDett
                    If _elencoComputo.Count > 0 AndAlso _elencoCursor < _elencoComputo.Count - 1 Then
                        _elencoCursor += 1
                        valid = True
                    End If

                ' Both accessory tables share _elencoAccessori and its cursor rules.
                Case ETipoTabella.TabellaComputoTermoAcc, ETipoTabella.TabellaPrezziTermoAcc
                    If _elencoAccessori.Count > 0 AndAlso _elencoCursor < _elencoAccessori.Count - 1 Then
                        _elencoCursor += 1
                        valid = True
                    End If

                Case ETipoTabella.TabellaCalcoloSemplificatoQZona

                Case ETipoTabella.TabellaTotaleScontoTermoDett

                Case ETipoTabella.TabellaRiepilogoAccessoriAeraulici

            End Select


        End Sub


        ''' <summary>
        ''' Rebuilds _elencoComputo with one ItemComputo for each distinct pair of Modello and
        ''' TipoAndataRitorno among DatiTermostrisce rows whose Modello is not empty. For example,
        ''' rows A/x, A/x, A/y and B/x give three items. Returns True only when at least one item
        ''' was added; when nothing matches, or when an exception is caught, it returns False.
        ''' </summary>
        Private Function CreateComputoTermostrisce(itemDatiGenerali As DatiGenerali) As Boolean

            ' The list is replaced before the query runs, so an empty or failed query still
            ' discards the previous items.
            _elencoComputo = New List(Of ItemComputo)

            Try
                ' Rows are sorted by Modello before grouping. The projection keeps only the two
                ' grouping keys and drops the grouped rows themselves.
                Dim lst = (From t1 In _termostrisceProvider.db.DatiTermostrisce Where t1.Modello.Length > 0 Order By t1.Modello Group t1 By t1.Modello, t1.TipoAndataRitorno Into Group Select Modello, TipoAndataRitorno)

                If (lst.Any()) Then
                    lst.ToList().ForEach(Sub(tt)
                                             _elencoComputo.Add(New ItemComputo() With {.Tipo = tt.Modello, .Caratteristica = tt.TipoAndataRitorno})
                                         End Sub)

                    Return True

                End If
            Catch ex As Exception
                ' Logs under a key made of the runtime type name and this method's name, such as
                ' ReportBuilder.CreateComputoTermostrisce, and then falls through to return False.
                LogProvider.LogException(String.Format("{0}.{1}", Me.GetType.Name, System.Reflection.MethodBase.GetCurrentMethod.Name), ex)
            End Try

            Return False

        End Function

        ''' <summary>
        ''' Prints the computo section: two bold headings, then a three-column table whose headers
        ''' and rows come from the event handlers for TabellaComputoTermo. It prints nothing while
        ''' _elencoComputo is empty, so the list has to be filled first, for example by
        ''' CreateComputoTermostrisce.
        ''' </summary>
        Private Sub StampaComputoTermo()
            Dim colWidth As Integer()
            ' ReDim with an upper bound of 2 gives three elements, indices 0 to 2, one per column.
            ReDim colWidth(2)

            ' Returning here, before OpenSection, means no heading is written and no section is
            ' left open.
            If _elencoComputo.Count = 0 Then Return
            With _rtfBuilder
                .OpenSection()

                .AddSpaceAfter(4 * 35)

                WriteText(ReportLabels._413, 12, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)

                .EndBold()

                .NewLine(True)
                .AddSpaceAfter(4 * 15)

                WriteText(ReportLabels._414, 12, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)

                .EndBold()

                .NewLine(True)
                .AddSpaceAfter(4 * 15)

                ' This must be set before CreateTable, because both event handlers switch on it to
                ' choose the header writer and to walk _elencoComputo.
                _currentTableFormatting = ETipoTabella.TabellaComputoTermo

                .OpenSection()

                ' The widths are 30, 50 and 20. The Double products are whole numbers, so storing
                ' them in the Integer array loses nothing.
                colWidth(0) = 4 * 7.5 : colWidth(1) = 4 * 12.5 : colWidth(2) = 4 * 5

                ' Starting one before the first index means the move-next handler's first step
                ' lands on item 0 and its last step stops after the final item.
                _elencoCursor = -1

                .CreateTable(colWidth, True)

                ' The inner section opened for the table closes first, then the outer section
                ' opened for the headings.
                .CloseSection()

                .CloseSection()

            End With

        End Sub

#End Region

    End Class
End Namespace
