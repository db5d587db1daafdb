' Renders the zone and general-data parts of an RTF report through the shared _rtfBuilder. Each
' row is a label, a tab, a bold value closed by EndBold, and plain unit text at later tab stops.
' BuildDatiGenerali opens a section, writes the project fields, then calls the list builders so
' their tables land inside that section before it closes. The list builders read the zone and
' thermostrip tables from _termostrisceProvider.db, fill the shared list fields and reset
' _elencoCursor before CreateTable, and log instead of rethrowing any exception.
' BuildDettagliSingolaZona writes one zone's block, whose last rows depend on the zone's
' calculation type.
Imports System.Data.Entity
Imports CALDATO.Termostrisce.Services
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports System.Data.Entity.Infrastructure
Imports CALDATO.Termostrisce.Models.Enum
Imports System.Resources

Namespace Classes
    Partial Public Class ReportBuilder

        ''' <summary>
        ''' Writes one zone's detail block: name and description, floor area with its dimensions,
        ''' height, volume, temperature and stored requirement, then the rows of its calculation
        ''' method. The requirement row and the eQZona row print item.Fabbisogno, while the volume,
        ''' percentage and case 10 rows print the fabbisogno argument. So with item.Fabbisogno at
        ''' 1200 and fabbisogno at 1500, the block shows 1200 W in the requirement row and 1500 W in
        ''' the method row.
        ''' </summary>
        Private Sub BuildDettagliSingolaZona(item As DatiZone, fabbisogno As Double)
            With _rtfBuilder
                ' Space before 140 is set only on the first row, separating this zone from what
                ' precedes it; every later row uses only space after 60.
                .AddSpaceBefore(140)
                .AddSpaceAfter(70)
                ' Each row declares its own tab stops before writing, with 2754 as the value
                ' column for every label row, so labels of different length still line up their
                ' values.
                .InsertTab(ERtfTab.Rtftleft, 2754)
                WriteText(My.Resources.ReportLabels._439, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Zona, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.Rtftleft, 2754)
                WriteText(My.Resources.ReportLabels._36, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Descrizione, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                .AddSpaceAfter(60)
                ' The seven stops match the seven AddTab calls of this row: value at 2754, "m²" at
                ' 3686, "(" at 4111, width at 4678, "m x" at 4820, length at 5670 and "m )" at
                ' 5812.
                .InsertTab(ERtfTab.Rtftleft, 2754)
                .InsertTab(ERtfTab.Rtftleft, 3686)
                .InsertTab(ERtfTab.Rtftleft, 4111)
                .InsertTab(ERtfTab.Rtftleft, 4678)
                .InsertTab(ERtfTab.Rtftleft, 4820)
                .InsertTab(ERtfTab.Rtftleft, 5670)
                .InsertTab(ERtfTab.Rtftleft, 5812)
                WriteText(My.Resources.ReportLabels._440, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.SupPianta, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("m²", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText("(", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Larghezza, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("m x", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Lunghezza, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("m )", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)
                .AddSpaceAfter(60)
                ' Height, volume and requirement rows place the value at 2754 and the unit at
                ' 3686.
                .InsertTab(ERtfTab.Rtftleft, 2754)
                .InsertTab(ERtfTab.Rtftleft, 3686)
                WriteText(My.Resources.ReportLabels._90, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Altezza, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("m", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)
                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.Rtftleft, 2754)
                .InsertTab(ERtfTab.Rtftleft, 3686)
                WriteText(My.Resources.ReportLabels._101, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Volume, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("m³", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)
                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.Rtftleft, 2754)
                .InsertTab(ERtfTab.Rtftleft, 3686)
                .InsertTab(ERtfTab.Rtftleft, 4678)
                .InsertTab(ERtfTab.Rtftleft, 7088)
                .InsertTab(ERtfTab.Rtftleft, 7938)
                WriteText(My.Resources.ReportLabels._442, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Temperatura, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("°C", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)
                .AddSpaceAfter(60)
                .InsertTab(ERtfTab.Rtftleft, 2754)
                .InsertTab(ERtfTab.Rtftleft, 3686)
                WriteText(My.Resources.ReportLabels._443, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Fabbisogno, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .AddTab()
                WriteText("W", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)

                ' Any other value of TipoDiCalcolo writes no method rows at all.
                Select Case item.TipoDiCalcolo
                    ' Writes one row with item.Fabbisogno, not bold, at the value column and "W"
                    ' at 3686. It writes no line break itself and relies on the NewLine after End
                    ' Select.
                    Case Modules.SbConstants.eTipoCalcoloZona.eQZona
                        .AddSpaceAfter(60)
                        .InsertTab(ERtfTab.Rtftleft, 2754)
                        .InsertTab(ERtfTab.Rtftleft, 3686)
                        WriteText(My.Resources.ReportLabels._756, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(item.Fabbisogno, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("W", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                    ' Writes a method heading row (_444, then _446 at 2754). It follows with a row
                    ' giving the passed fabbisogno and "W", then _448 at 4678, the zone volume at
                    ' 6663 and "m³" at 6804.
                    Case Modules.SbConstants.eTipoCalcoloZona.eVolumeZona
                        .AddSpaceAfter(60)
                        .InsertTab(ERtfTab.Rtftleft, 2754)
                        WriteText(My.Resources.ReportLabels._444, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(My.Resources.ReportLabels._446, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .NewLine(True)
                        .AddSpaceAfter(60)
                        .InsertTab(ERtfTab.Rtftleft, 2756)
                        .InsertTab(ERtfTab.Rtftleft, 3686)
                        .InsertTab(ERtfTab.Rtftleft, 4678)
                        .InsertTab(ERtfTab.Rtftleft, 6663)
                        .InsertTab(ERtfTab.Rtftleft, 6804)
                        WriteText(My.Resources.ReportLabels._447, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(fabbisogno, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("W", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(My.Resources.ReportLabels._448, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(item.Volume, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("m³", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                    ' Same two-row shape as the volume case, with _449 in the heading and
                    ' item.Percentuale followed by "%" in place of the volume.
                    Case Modules.SbConstants.eTipoCalcoloZona.ePercentualeZona
                        .AddSpaceAfter(60)
                        .InsertTab(ERtfTab.Rtftleft, 2754)
                        WriteText(My.Resources.ReportLabels._444, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(My.Resources.ReportLabels._449, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .NewLine(True)
                        .AddSpaceAfter(60)
                        .InsertTab(ERtfTab.Rtftleft, 2756)
                        .InsertTab(ERtfTab.Rtftleft, 3686)
                        .InsertTab(ERtfTab.Rtftleft, 4678)
                        .InsertTab(ERtfTab.Rtftleft, 6663)
                        .InsertTab(ERtfTab.Rtftleft, 6804)
                        WriteText(My.Resources.ReportLabels._447, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(fabbisogno, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("W", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(My.Resources.ReportLabels._450, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(item.Percentuale, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("%", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                    ' The heading row reuses _450, the label that precedes the percentage in the
                    ' case above.
                    Case 10 'CALC_ADVANCED
                        .AddSpaceAfter(60)
                        .InsertTab(ERtfTab.Rtftleft, 2754)
                        WriteText(My.Resources.ReportLabels._444, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(My.Resources.ReportLabels._450, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .NewLine(True)
                        .AddSpaceAfter(60)
                        .InsertTab(ERtfTab.Rtftleft, 2756)
                        .InsertTab(ERtfTab.Rtftleft, 3686)
                        .InsertTab(ERtfTab.Rtftleft, 4678)
                        .InsertTab(ERtfTab.Rtftleft, 6663)
                        .InsertTab(ERtfTab.Rtftleft, 6804)
                        ' The zone holds no air changes or temperature difference, so the row
                        ' gives area and height only, with the stops of the other methods' rows.
                        WriteText(My.Resources.ReportLabels._452, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(item.SupPianta, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("m²", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(My.Resources.ReportLabels._453, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(item.Altezza, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("m", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .NewLine(True)
                        ' The extra 30 of space before sets the total row slightly apart from the
                        ' area and height row.
                        .AddSpaceBefore(30)
                        .AddSpaceAfter(60)
                        ' The total and its unit line up under the area and its unit above.
                        .InsertTab(ERtfTab.Rtftleft, 2756)
                        .InsertTab(ERtfTab.Rtftleft, 3686)
                        WriteText(My.Resources.ReportLabels._455, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText(fabbisogno, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                        .AddTab()
                        WriteText("W", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                End Select

                ' Ends the last row written by whichever case ran. When no case matched, it still
                ' runs after the requirement row's own line break.
                .NewLine(True)
            End With
        End Sub

        ''' <summary>
        ''' Writes the general project data: heading, designer, building, address, notes, supply
        ''' temperature, thermal drop and execution type, followed by the project's list tables.
        ''' Each field row pairs a label at the left margin with a bold value at 2754.
        ''' </summary>
        Private Sub BuildDatiGenerali(item As DatiGenerali)
            With _rtfBuilder


                ' This section stays open until after the list builders return, so their headings
                ' and tables are part of it.
                .OpenSection()
                .AddSpaceAfter(200)
                WriteText(My.Resources.ReportLabels._456, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)

                .InsertTab(ERtfTab.Rtftleft, 2754)
                WriteText(My.Resources.ReportLabels._457, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Progettista, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                ' Space before is set after each line break, so it applies to the row that
                ' follows. This gives 100 between most field rows and 140 before the supply
                ' temperature.
                .AddSpaceBefore(100)

                .InsertTab(ERtfTab.Rtftleft, 2754)
                WriteText(My.Resources.ReportLabels._445, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Edificio, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                .AddSpaceBefore(100)
                .AddSpaceAfter(60)

                .InsertTab(ERtfTab.Rtftleft, 2754)
                WriteText(My.Resources.ReportLabels._458, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Indirizzo, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .NewLine(True)
                ' After the address, a first-line indent of 2754 and an empty bold write add one
                ' more line starting at the value column. EndBold then closes the bold run the
                ' address value opened.
                .SetIndentation(ERtfIndentation.RtfFirstLine, 2754)
                WriteText("", 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                .AddSpaceBefore(100)

                .InsertTab(ERtfTab.Rtftleft, 2754)
                WriteText(My.Resources.ReportLabels._459, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.Note, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                .AddSpaceBefore(140)


                .InsertTab(ERtfTab.Rtftleft, 2754)
                ' The temperature rows put "°C" at 3254 rather than the 3686 used in the zone
                ' rows. EndBold comes after the unit, which is written plain.
                .InsertTab(ERtfTab.Rtftleft, 3254)
                WriteText(My.Resources.ReportLabels._460, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.TemperaturaMandata, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText("°C", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                .AddSpaceBefore(100)
                .AddSpaceAfter(60)

                .InsertTab(ERtfTab.Rtftleft, 2754)
                .InsertTab(ERtfTab.Rtftleft, 3254)
                WriteText(My.Resources.ReportLabels._461, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText(item.SaltoTermico, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()
                WriteText("°C", 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .EndBold()
                .NewLine(True)
                .AddSpaceBefore(100)

                ' The label and tab are written before the Select, so they appear even when no
                ' execution-type value follows.
                .InsertTab(ERtfTab.Rtftleft, 2754)
                WriteText(My.Resources.ReportLabels._582, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                .AddTab()

                ' A TipoEsecuzione other than standard or special leaves the label with no value. EndBold and
                ' the line break still run.
                Select Case item.TipoEsecuzione
                    Case Modules.SbConstants.eTipoEsecuzione.eStandard
                        WriteText(My.Resources.ReportLabels._EsecuzioneStandard, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                    Case Modules.SbConstants.eTipoEsecuzione.eSpeciale
                        WriteText(My.Resources.ReportLabels._EsecuzioneSpeciale, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                End Select
                .EndBold()
                .NewLine(True)


                ' Each list builder checks its own data and catches its own errors. An empty or
                ' failing list omits its heading and table, while the following builders are still
                ' called.
                BuildElencoZone()
                BuildElencoTermostrisce()
                BuildElencoUnitaSbarramento()


                ' Closed only after all three list builders return, so each nested section they
                ' open sits inside this one.
                .CloseSection()
            End With
        End Sub

        ''' <summary>
        ''' Writes the zone summary table when DatiZone has rows: a bold heading, then a nested
        ''' section holding a table built from every zone record.
        ''' </summary>
        Private Sub BuildElencoZone()
            Try
                With _termostrisceProvider.db
                    ' Any() and the later ToList each query the database. This check only decides
                    ' whether the heading and table are written at all.
                    If .DatiZone.Any() Then
                        With _rtfBuilder
                            .AddSpaceBefore(260)
                            .AddSpaceAfter(60)
                            WriteText(My.Resources.ReportLabels._583, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                            .EndBold()
                            .NewLine(True)

                            .OpenSection()
                            ' Six column widths that add up to 100.
                            Dim larColonne = New Integer() {10, 38, 15, 10, 12, 15}
                            ' Table format, row list and cursor are all set before CreateTable is
                            ' called. The list is rebuilt on each call, so it holds only the rows
                            ' loaded here, and a cursor of -1 sits before the first row at index
                            ' 0.
                            _currentTableFormatting = ETipoTabella.TabellaRiepilogoZone
                            _elencoZone = New List(Of DatiZone)
                            ' _elencoCursor is shared with the thermostrip list, which also resets
                            ' it to -1 before creating its own table.
                            _elencoCursor = -1
                            _termostrisceProvider.db.DatiZone.ToList().ForEach(Sub(x) _elencoZone.Add(x))
                            .CreateTable(larColonne, True)
                            .NewLine(True)

                            .CloseSection()
                        End With
                    End If
                End With
            Catch ex As Exception
                ' The error is logged with class name, method and table name and then swallowed,
                ' so BuildDatiGenerali goes on to the next list.
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), "DatiZone"), ex)
            End Try

        End Sub

        ''' <summary>
        ''' Writes the thermostrip summary table. Each thermostrip is paired with its parent zone
        ''' and with its computed total length and output before the table is created.
        ''' </summary>
        Private Sub BuildElencoTermostrisce()
            Try
                With _termostrisceProvider.db
                    ' An inner join on the ParentZona reference, so a thermostrip with no matching
                    ' zone is left out. If no pair remains, nothing is written, including the
                    ' heading.
                    Dim qryDati = From t1 In .DatiTermostrisce
                                  Join t2 In .DatiZone On t1.ParentZona Equals t2
                                  Select itemTermostriscia = t1, itemZona = t2
                    If qryDati.Any() Then
                        With _rtfBuilder
                            .AddSpaceBefore(260)
                            .AddSpaceAfter(60)
                            WriteText(My.Resources.ReportLabels._462, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                            .EndBold()
                            .NewLine(True)

                            .OpenSection()
                            ' Six column widths for the thermostrip table, also adding up to 100.
                            Dim larColonne = New Integer() {8, 24, 14, 26, 19, 9}
                            _currentTableFormatting = ETipoTabella.TabellaRiepilogoTermo
                            _elencoTermostrisce = New List(Of ItemZoneTermostrisce)
                            _elencoCursor = -1
                            ' Each pair triggers further lookups by the thermostrip's ID. A failed
                            ' length lookup shows up as a total length of 0 rather than stopping
                            ' the table.
                            qryDati.ToList().ForEach(Sub(x)
                                                         _elencoTermostrisce.Add(New ItemZoneTermostrisce(x.itemZona, x.itemTermostriscia,
                                                                                               ComputeTotalLength(x.itemTermostriscia.ID), ComputeTotalResa(x.itemTermostriscia.ID)))
                                                     End Sub)

                            .CreateTable(larColonne, True)
                            .NewLine(True)

                            .CloseSection()
                        End With
                    End If
                End With
            Catch ex As Exception
                ' The logged table name is DatiTermostrisce even when the failure comes from the
                ' zone join or a per-row lookup.
                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), "DatiTermostrisce"), ex)
            End Try
        End Sub

        ''' <summary>
        ''' Returns the sum of LunghezzaReale over the LunghezzaTermostrisce rows whose IDCalc
        ''' equals the given thermostrip ID. For two matching rows of 3.5 and 2.0, it returns 5.5.
        ''' </summary>
        Private Function ComputeTotalLength(id As Integer) As Double
            Try
                With _termostrisceProvider.db
                    Return .LunghezzaTermostrisce.Where(Function(t1) t1.IDCalc = id).Sum(Function(t1) t1.LunghezzaReale)
                End With
            Catch ex As Exception
                ' Any exception from the query or the sum is logged without a table name, and the
                ' function then falls through to return 0.
                LogProvider.LogException(String.Format("{0}.{1} ", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod()), ex)
            End Try
            Return 0
        End Function

    End Class
End Namespace
