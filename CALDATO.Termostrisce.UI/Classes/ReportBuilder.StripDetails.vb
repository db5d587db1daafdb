' Writes the strip sections of the RTF report through the shared _rtfBuilder, reading strip and
' line-length rows from _termostrisceProvider.db. For a whole zone, each strip's line-length block
' is printed, then the zone's accessory list once. For a single strip, a bold title and rows of
' label, tab, value and unit come first, followed by the same line-length block and accessory
' list. Line lengths appear as a four-column table when the stored lengths differ, otherwise as
' one row holding the strip's LunghezzaLinee. The table path sets _currentTableFormatting,
' _elencoCursor and _elencoLunghezzaTermostrisce before calling CreateTable.
Imports System.Data.Entity
Imports CALDATO.Termostrisce.UI.My.Resources
Imports CALDATO.Termostrisce.BusinessLogic
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.Services

Namespace Classes
    Partial Public Class ReportBuilder

#Region "Stampa Gruppo Striscie"

        ''' <summary>
        ''' Stampa la sezione "stesso gruppo" (con caratteristiche identiche)
        ''' </summary>
        ''' <param name="itemZona"></param>
        Private Sub BuildDettagliGruppoTermostrisce(itemZona As DatiZone)
            ' Any error is logged and swallowed, so the report goes on without this zone. An error
            ' inside the ForEach skips the remaining strips of the zone and its accessories.
            Try
                ' The query stays deferred, so Any and ToList each query the database separately,
                ' and every strip whose IdZona matches the zone's ID gets its own line-length
                ' block followed by a new line.
                Dim q =
                        From a As DatiTermostrisce In _termostrisceProvider.db.DatiTermostrisce
                        Where
                            a.IdZona = itemZona.ID
                If (q.Any()) Then
                    With _rtfBuilder
                        q.ToList() _
                            .ForEach(Sub(item)
                                         ' The strip's own ID is passed as the IDCalc key, and the
                                         ' Boolean result is ignored here.
                                         StampaTabellaLunghezzeLinee(item, item.ID)
                                         _rtfBuilder.NewLine(True)
                                     End Sub)

                        ' The zone's accessories print once, after its strips, only when
                        ' ElencaComputoAccessori returns True and the list it leaves behind has at
                        ' least one entry.
                        If (ElencaComputoAccessori(Nothing, itemZona.ID)) Then
                            If (_elencoAccessori IsNot Nothing AndAlso _elencoAccessori.Count > 0) Then
                                _rtfBuilder.AddSpaceAfter(60)
                                StampaComputoAccessori(ReportLabels._805)
                                _rtfBuilder.NewLine(True)
                            End If
                        End If
                    End With
                End If
            Catch ex As Exception
                ' The log key joins the runtime type name, which for a subclass is the subclass's
                ' name, with the text form of the current method.
                LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodBase.GetCurrentMethod()}", ex)
            End Try
        End Sub

        ''' <summary>
        ''' Writes the detail block of one strip, then its line-length block and, if any, the zone's
        ''' accessories. Each row re-inserts its tab stops before writing, and each bold value is
        ''' followed by EndBold so the unit after it prints in normal weight. There is no Try here,
        ''' so an exception from a Compute call or the database reaches the caller.
        ''' </summary>
        Private Sub BuildDettaglioSingolaTermostriscia(item As DatiTermostrisce, itemZona As DatiZone)
            With _rtfBuilder
                .AddSpaceBefore(180)
                .AddSpaceAfter(100)
                WriteText(ReportLabels._423, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                WriteText(ReportLabels._426, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Modello, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                WriteText(ReportLabels._427, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                ' The line count is derived from both the strip ID and the zone ID and, unlike the
                ' values below, is written without bold.
                WriteText(CStr(ComputeNumLineeByTermostriscia(item.ID, itemZona.ID)), 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                ' A TipoAndataRitorno of 3 appends the _StrisceDoppie label after the line count.
                ' Any other value appends nothing.
                WriteText(CStr(IIf(Not (item.TipoAndataRitorno = Modules.SbConstants.eTipoPosAttTermostriscia.eBAbbinati), "", " (" & ReportLabels._StrisceDoppie & ")")), 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 3786)
                WriteText(ReportLabels._658, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                ' F1 keeps one decimal, so a yield of 123.456 prints as 123.5, using the current
                ' culture's decimal separator.
                WriteText(ComputeResaLinZona(item.ID).ToString("F1"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("W/m", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 3786)
                WriteText(ReportLabels._428, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                ' F0 rounds to a whole number, so 1234.6 W prints as 1235.
                WriteText(ComputeTotalResa(item.ID).ToString("F0"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("W", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 3786)
                WriteText(ReportLabels._429, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                ' CStr writes the zone's requirement with whatever digits the stored value has,
                ' not a fixed format.
                WriteText(CStr(itemZona.Fabbisogno), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("W", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 3786)
                ' This row adds a fourth stop at 4686 to the three used by the rows above.
                .InsertTab(ERtfTab.RtftLeft, 4686)
                ' Series strips (eBSerire) get a different flow label from all other
                ' TipoAndataRitorno values, and the same choice is made again for the
                ' pressure-drop row.
                If item.TipoAndataRitorno = Modules.SbConstants.eTipoPosAttTermostriscia.eBSerire Then
                    WriteText(ReportLabels._418, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                Else
                    WriteText(ReportLabels._430, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                End If
                .AddTab()
                WriteText(CStr(ComputePortataTotale(item.ID)), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("kg/h", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 3786)
                WriteText(ReportLabels._425, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(ComputeH2OTotale(item.ID).ToString("F0"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("dm³", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 4686)
                If item.TipoAndataRitorno = Modules.SbConstants.eTipoPosAttTermostriscia.eBSerire Then
                    WriteText(ReportLabels._743, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                Else
                    WriteText(ReportLabels._432, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                End If
                .AddTab()
                ' cnt starts at 1 and is passed to ComputeDpLineaZona with the strip and zone IDs;
                ' the note _433 follows the unit only when cnt is above 1 once the call returns.
                Dim cnt As Integer = 1
                WriteText(ComputeDpLineaZona(item.ID, itemZona.ID, cnt).ToString("F0"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("daPa", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                If cnt > 1 Then
                    .AddTab()
                    WriteText(ReportLabels._433, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                End If
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 4686)
                WriteText(ReportLabels._434, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                ' One decimal here, so a centre distance of 2.46 prints as 2.5.
                WriteText(item.InterasseLinee.ToString("F1"), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("m", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(ReportLabels._435, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.RtftLeft, 2754)
                .InsertTab(ERtfTab.RtftLeft, 3686)
                .InsertTab(ERtfTab.RtftLeft, 4686)
                WriteText(ReportLabels._441, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(CStr(item.Altezza), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("m", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                .AddSpaceAfter(60)
                StampaTabellaLunghezzeLinee(item, item.ID)
                .NewLine(True)

                ' Here the zone comes from the strip's IdZona and an extra 1.0 argument is passed;
                ' AndAlso stops at the first False, so the list is only inspected after
                ' ElencaComputoAccessori returns True and the list is not Nothing.
                If ElencaComputoAccessori(Nothing, item.IdZona, 1.0) AndAlso _elencoAccessori IsNot Nothing AndAlso _elencoAccessori.Count > 0 Then
                    .AddSpaceAfter(60)
                    StampaComputoAccessori(ReportLabels._805)
                    .NewLine(True)
                End If
            End With
        End Sub
#End Region
#Region "Stampa Preventivo"

        ''' <summary>
        ''' Prints the line lengths stored for one IDCalc. The result is True only when the table is
        ''' built; the single-row path and any logged exception both give False.
        ''' </summary>
        Private Function StampaTabellaLunghezzeLinee(datiTermo As DatiTermostrisce, id As Integer) As Boolean
            Dim res As Boolean = False

            Try
                ' Grouping by IDCalc, IDSZona and LunghezzaReale gives one entry per distinct
                ' sub-zone and length pair, so a count above 1 means the lines differ. Rows (1,
                ' 50.0), (1, 50.0), (1, 42.5) give two groups and a table; three rows of (1, 50.0)
                ' give one group and the single-row path.
                Dim qs =
                    From t1 In _termostrisceProvider.db.LunghezzaTermostrisce
                    Where t1.IDCalc = id
                    Group By t1.IDCalc, t1.IDSZona, t1.LunghezzaReale
                    Into g = Group
                    Select LunghezzaReale
                If qs.Count() > 1 Then
                    ' Table rows follow IDLinea then NumeroLinea, one per stored line, duplicates
                    ' included.
                    Dim q =
                        From t1 In _termostrisceProvider.db.LunghezzaTermostrisce
                        Where t1.IDCalc = id
                        Order By t1.IDLinea, t1.NumeroLinea
                    ' arrWidth(3) holds four entries, indices 0 to 3, one per column: 10 for the
                    ' number and 30 each for the other three.
                    Dim arrWidth(3) As Integer

                    _rtfBuilder.OpenSection()

                    'Spazio
                    _rtfBuilder.AddSpaceAfter(60)

                    ' The table type, the cursor of -1 and a freshly created list are all set
                    ' before CreateTable, so entries from a previous strip do not carry over.
                    _currentTableFormatting = ETipoTabella.TabellaLunghezzeLinee
                    _rtfBuilder.OpenSection()

                    arrWidth(0) = 10
                    arrWidth(1) = 30
                    arrWidth(2) = 30
                    arrWidth(3) = 30

                    _elencoCursor = -1
                    _elencoLunghezzaTermostrisce = New List(Of ItemLunghezzaTermostrisce)
                    'Loop dei dati da stampare
                    q.ToList().
                      ForEach(Sub(a)
                                  Dim item = New ItemLunghezzaTermostrisce
                                  item.Numero = a.NumeroLinea
                                  item.Lunghezza = a.LunghezzaReale
                                  item.Dp = a.DPStriscia
                                  item.Resa = a.ResaStriscia
                                  _elencoLunghezzaTermostrisce.Add(item)
                              End Sub)
                    ' The two CloseSection calls match the two OpenSection calls made above.
                    _rtfBuilder.CreateTable(arrWidth, True)
                    _rtfBuilder.CloseSection()
                    _rtfBuilder.CloseSection()
                    res = True
                Else
                    'Mostro le info della sola striscia 
                    _rtfBuilder.AddSpaceAfter(60)

                    _rtfBuilder.InsertTab(ERtfTab.RtftLeft, 2754)
                    _rtfBuilder.InsertTab(ERtfTab.RtftLeft, 3686)
                    _rtfBuilder.InsertTab(ERtfTab.RtftLeft, 4686)

                    WriteText(ReportLabels._659, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                    _rtfBuilder.AddTab()
                    ' With one group or none, the strip's own LunghezzaLinee is shown rather than
                    ' any LunghezzaTermostrisce value, so a strip with no stored lines still
                    ' prints a length row.
                    WriteText(datiTermo.LunghezzaLinee, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                    _rtfBuilder.EndBold()
                    _rtfBuilder.AddTab()
                    WriteText("m", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                End If
            Catch ex As Exception
                LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodBase.GetCurrentMethod()}", ex)
            End Try

            Return res
        End Function

        Private Sub CreaTabellaLunghezzeLinee()
        End Sub

        Private Function LunghezzeLineeModificate() As Boolean
            Dim res As Boolean

            Return res
        End Function

        Private Function CaricaLunghezzeLineaDSerie() As String
            Dim s As String

            Return s
        End Function

#End Region

    End Class
End Namespace
