Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.Services

Namespace Classes

    Partial Public Class ReportBuilder

        ''' <summary>
        ''' Writes the unit-heater part of one zone's detail: a heading, then, for each grouped row,
        ''' a model-and-quantity line followed by six data rows through WriteUspRow.
        ''' BuildDettagliZone calls it after the zone's strips.
        ''' </summary>
        Private Sub BuildDettagliSingolaUsp(targetZona As DatiZone)
            Try

                ' With t1.ID among the grouping keys, rows with different IDs never merge, so qty
                ' counts only rows sharing an ID.
                Dim query = From t1 In _termostrisceProvider.db.DatiUsp
                            Join t2 In _termostrisceProvider.db.DatiZone On t1.ParentZona Equals t2
                            Where t1.IdZona = targetZona.ID
                            Group t2 By t1.Batteria, t1.Modello, t2.Descrizione, t1.Resa, t1.Poli, t1.Portata, t1.DP, t1.ContenutoAcqua, t1.GruppoDatiTecnici, t1.ID Into Group
                            Order By Modello
                            Where Group.Count > 0
                            Select Modello, Batteria, Descrizione, Resa, qty = Group.Count, Poli, Portata, DP, ContenutoAcqua, GruppoDatiTecnici, ID

                ' The heading appears only when the zone has units; Any and ToList each run the
                ' query against the database.
                If query.Any Then
                    ' Spacing is set before the text so it applies to the heading paragraph.
                    _rtfBuilder.AddSpaceBefore(180)
                    WriteText(My.Resources.ReportLabels._747, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                    ' Ends bold so the unit blocks that follow do not start in bold.
                    _rtfBuilder.EndBold()
                    _rtfBuilder.NewLine(True)

                    ' ToList reads every row before any text is written, and ForEach then runs on
                    ' that list.
                    query.
                    ToList.
                    ForEach(Sub(t)
                                ' One block per unit: model and quantity, then its data rows.
                                _rtfBuilder.AddSpaceAfter(60)
                                ' Three stops for the three AddTab calls below: model at 2754, the
                                ' quantity label at 5103 and the quantity at 6379. The 2754 stop
                                ' matches WriteUspRow's value column, so models and values line
                                ' up.
                                _rtfBuilder.InsertTab(ERtfTab.Rtftleft, 2754)
                                _rtfBuilder.InsertTab(ERtfTab.Rtftleft, 5103)
                                _rtfBuilder.InsertTab(ERtfTab.Rtftleft, 6379)
                                WriteText(My.Resources.ReportLabels._426, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                                _rtfBuilder.AddTab()
                                WriteText(t.Modello, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                                _rtfBuilder.EndBold()
                                _rtfBuilder.AddTab()
                                WriteText(My.Resources.ReportLabels._753, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                                _rtfBuilder.AddTab()
                                WriteText(CStr(t.qty), 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
                                _rtfBuilder.EndBold()
                                _rtfBuilder.NewLine(True)
                                ' ToString gives the enum member's name and Substring(1) drops its
                                ' first character. A value with no named member prints as its
                                ' number, so 12 becomes "2".
                                WriteUspRow(My.Resources.ReportLabels._744, CType(t.Batteria, Modules.SbConstants.eTipoTubiBatteriaUSP).ToString().Substring(1), "")
                                WriteUspRow(My.Resources.ReportLabels._745, CStr(t.Poli), "")
                                ' F0 rounds to a whole number in the current culture, so 1234.6
                                ' prints as "1235".
                                WriteUspRow(My.Resources.ReportLabels._751, t.Resa.ToString("F0"), "W")
                                WriteUspRow(My.Resources.ReportLabels._418, t.Portata.ToString("F0"), "kg/h")
                                WriteUspRow(My.Resources.ReportLabels._754, t.DP.ToString("F0"), "daPa")
                                ' Water content keeps one decimal, so 12.34 prints as "12.3".
                                WriteUspRow(My.Resources.ReportLabels._752, t.ContenutoAcqua.ToString("F1"), "dm³")
                            End Sub)

                End If
            Catch ex As Exception
                ' Errors are logged and swallowed, so the report continues, possibly after the
                ' heading was written.
                LogProvider.LogException($"{Me.GetType().Name}.{System.Reflection.MethodInfo.GetCurrentMethod}", ex)
            End Try
        End Sub

        ''' <summary>One data row of a unit: label, value in bold, unit.</summary>
        Private Sub WriteUspRow(label As String, value As String, unit As String)
            ' Each call opens a new paragraph and sets its own stops, so rows never inherit stops
            ' from the model line.
            _rtfBuilder.AddSpaceAfter(60)
            ' Two stops for the two tabs: the value at 2754 and the unit at 3686.
            _rtfBuilder.InsertTab(ERtfTab.Rtftleft, 2754)
            _rtfBuilder.InsertTab(ERtfTab.Rtftleft, 3686)
            WriteText(label, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            _rtfBuilder.AddTab()
            WriteText(value, 10, True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            ' Closes bold so the unit after the value is written plain.
            _rtfBuilder.EndBold()
            _rtfBuilder.AddTab()
            WriteText(unit, 10, False, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            _rtfBuilder.NewLine(True)
        End Sub

    End Class
End Namespace
