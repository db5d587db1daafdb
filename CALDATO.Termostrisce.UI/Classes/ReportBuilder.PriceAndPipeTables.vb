' Builds the price and pipe tables of an RTF report and fills the computation list
' (_elencoComputo) that those tables read. The Elenca methods replace _elencoComputo with rows
' queried from the provider's database. The Stampa and Crea methods then open nested sections, set
' _currentTableFormatting, reset _elencoCursor and call CreateTable with column widths.
' CellDataPrezziUspDett writes one cell of the current row and adds each row's line amount to
' _localTotale. ElencaPrezziUSPDett zeroes that total, the cells add to it, and CreaComputoTotale
' reads it, so the total is complete only after every USP row has been written.
Imports System.Data.Entity
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.Services
Imports CALDATO.Termostrisce.UI.My.Resources
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.ECApp

Namespace Classes
Partial Public Class ReportBuilder

#Region "Private members - Table related"


#End Region

    ''' <summary>
    ''' Replaces the computation list with one summary row holding the accumulated total, so any
    ''' rows listed earlier are dropped.
    ''' </summary>
    Private Sub CreaComputoTotale(ByVal MoltiplicatorePrezziNetti As Double)
        ' aggiungo al termostrisce

        _elencoComputo = New List(Of ItemComputo)
        Dim elem As New ItemComputo
        elem.Tipo = ReportLabels._623

        ' Compares with a tolerance instead of equality, so a multiplier such as 1.0000001 still
        ' counts as no discount and gets label _624. A multiplier of 0.9 gets _626.
        If Math.Abs(MoltiplicatorePrezziNetti - 1) < 0.00001 Then


            elem.Dato1 = ReportLabels._624
        Else
            elem.Dato1 = ReportLabels._626
        End If

        ' The total is first formatted to two decimals, so 1234.567 becomes "1234.57" before
        ' SQL2Float converts it.
        elem.Dato2 = SQL2Float(_localTotale.ToString("0.00"))
        _elencoComputo.Add(elem)
    End Sub

    Private Sub StampaPrezziTermoDett()
        Dim ncols(5) As Integer
        ' Nothing is written, not even the heading, when the list is empty. The list must already
        ' exist, because Count is read without a null check.
        If _elencoComputo.Count = 0 Then
            Exit Sub
        End If
        With _rtfBuilder
            .OpenSection()
            .AddSpaceBefore(140)
            .AddSpaceAfter(60)

            WriteText(ReportLabels._409,
                  11,
                  True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .EndBold()
            .NewLine(True)

            .AddSpaceBefore(30)
            .AddSpaceAfter(60)
            ' Marks which table is being built before CreateTable runs, so cell writing can tell
            ' which layout it is filling.
            _currentTableFormatting = ETipoTabella.TabellaPrezziTermoDett
            .OpenSection()

            ' inizializzo colonne
            ncols(0) = 25
            ncols(1) = 20
            ncols(2) = 15
            ncols(3) = 15
            ncols(4) = 10
            ncols(5) = 15

            ' Starts before the first row, so the cursor has to be advanced once before a cell
            ' reads row 0.
            _elencoCursor = -1

            .CreateTable(ncols, True)


            ' Closes the table section and then the outer section, matching the two OpenSection
            ' calls.
            .CloseSection()
            .CloseSection()
        End With
    End Sub

    Private Sub StampaPrezziAccessori()
        ' Unlike the computation list, the accessory list may also be Nothing, and both cases skip
        ' the section.
        If _elencoAccessori Is Nothing OrElse _elencoAccessori.Count = 0 Then
            Exit Sub
        End If
        Dim ncols(5) As Integer
        With _rtfBuilder
            .OpenSection()
            .AddSpaceBefore(140)
            .AddSpaceAfter(60)

            WriteText(ReportLabels._806,
                  11,
                  True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .EndBold()
            .NewLine(True)

            .AddSpaceBefore(30)
            .AddSpaceAfter(60)
            _currentTableFormatting = ETipoTabella.TabellaPrezziTermoAcc
            .OpenSection()

            ' inizializzo colonne
            ncols(0) = 10
            ncols(1) = 52
            ncols(2) = 10
            ncols(3) = 8
            ncols(4) = 10
            ncols(5) = 10

            _elencoCursor = -1

            .CreateTable(ncols, True)


            .CloseSection()
            .CloseSection()
        End With
    End Sub

    ''' <summary>
    ''' Writes a two-column total row with no heading and no header row. False is passed to
    ''' CreateTable, where the detail tables pass True.
    ''' </summary>
    Private Sub StampaPrezzoTotaleTermoDett()
        Dim ncols(1) As Integer
        If _elencoComputo.Count = 0 Then
            Exit Sub
        End If
        With _rtfBuilder
            .OpenSection()
            .AddSpaceAfter(60)
            _currentTableFormatting = ETipoTabella.TabellaPrezzoTotaleTermoDett
            .OpenSection()

            ' inizializzo colonne
            ncols(0) = 85
            ncols(1) = 15

            _elencoCursor = -1

            .CreateTable(ncols, False)
            .CloseSection()
            .CloseSection()
        End With
    End Sub


    ''' <summary>
    ''' Same layout as the undiscounted total, with a different table kind selected.
    ''' </summary>
    Private Sub StampaPrezzoTotaleScontatoTermoDett()
        Dim ncols(1) As Integer
        If _elencoComputo.Count = 0 Then
            Exit Sub
        End If
        With _rtfBuilder
            .OpenSection()
            .AddSpaceAfter(60)
            _currentTableFormatting = ETipoTabella.TabellaTotaleScontatoTermoDett
            .OpenSection()

            ' inizializzo colonne
            ncols(0) = 85
            ncols(1) = 15

            _elencoCursor = -1

            .CreateTable(ncols, False)
            .CloseSection()
            .CloseSection()
        End With
    End Sub

    ''' <summary>
    ''' Same two-column layout, selected for the discounted USP total.
    ''' </summary>
    Private Sub StampaPrezzoTotaleScontatoUSPDett()
        Dim ncols(1) As Integer
        If _elencoComputo.Count = 0 Then
            Exit Sub
        End If
        With _rtfBuilder
            .OpenSection()
            .AddSpaceAfter(60)
            _currentTableFormatting = ETipoTabella.TabellaTotaleScontatoUSPDett
            .OpenSection()

            ' inizializzo colonne
            ncols(0) = 85
            ncols(1) = 15

            _elencoCursor = -1

            .CreateTable(ncols, False)
            .CloseSection()
            .CloseSection()
        End With
    End Sub

    Private Sub StampaPrezziUSPDett()

        Dim ncols(5) As Integer
        If _elencoComputo.Count = 0 Then
            Exit Sub
        End If
        With _rtfBuilder
            .OpenSection()
            .AddSpaceBefore(140)
            .AddSpaceAfter(60)
            'scrive dettaglio prezzi usp

            WriteText(ReportLabels._746,
                  11,
                  True, ERtfColor.RtfBlack, ERtfAlignment.RtfALeft)
            .EndBold()
            .NewLine(True)

            .AddSpaceBefore(30)
            .AddSpaceAfter(60)
            _currentTableFormatting = ETipoTabella.TabellaPrezziUSPDett
            .OpenSection()

            ' inizializzo colonne
            ncols(0) = 15
            ncols(1) = 15
            ncols(2) = 30
            ncols(3) = 15
            ncols(4) = 10
            ncols(5) = 15

            _elencoCursor = -1

            .CreateTable(ncols, True)


            .CloseSection()
            .CloseSection()
        End With
    End Sub

    Private Sub CreaTabellaTubazioni()

        Dim ncols(9) As Integer
        If _elencoTubazioni.Count = 0 Then
            Exit Sub
        End If
        With _rtfBuilder
            .AddSpaceAfter(60)
            _currentTableFormatting = ETipoTabella.TabellaTubazioni
            .OpenSection()

            ' inizializzo colonne Tubazioni
            ncols(0) = 15
            ncols(1) = 8
            ncols(2) = 8
            ncols(3) = 8
            ncols(4) = 8
            ncols(5) = 8
            ncols(6) = 8
            ncols(7) = 8
            ncols(8) = 8
            ncols(9) = 8
            _elencoCursor = -1

            .CreateTable(ncols, True)
            .CloseSection()
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the computation list from USP data and returns False when there is no USP data or
    ''' the query fails.
    ''' </summary>
    Private Function ElencaPrezziUSPDett(ByVal datiGenerali As DatiGenerali, ByVal MoltiplicatorePrezziNetti As Double) As Boolean
        _elencoComputo = New List(Of ItemComputo)
        Try
            ' Rows with the same model, poles, technical group and battery fall into one group,
            ' and qty counts them. For example, three identical rows give one group with qty 3.
            Dim elenco = From t1 In _termostrisceProvider.db.DatiUsp
                         Group t1 By t1.Modello, t1.Poli, t1.GruppoDatiTecnici, t1.Batteria Into Group
                         Select qty = Group.Count(), Modello, GruppoDatiTecnici, Batteria, Poli

            ' Resets the total that the sixth price cell adds to. It must happen before the rows
            ' are written again, or the totals of two runs would add up.
            _localTotale = 0
            If Not elenco.Any() Then
                Return False
            End If

            ' Each group is turned into a priced row by AggiungiPrezzoUsp, using the same
            ' net-price multiplier.
            elenco.ToList().ForEach(Sub(item) AggiungiPrezzoUsp(item, MoltiplicatorePrezziNetti))
            Return True
        Catch ex As Exception
            LogProvider.LogException(String.Format("{0}.{1}", Me.GetType().Name, MethodBase.GetCurrentMethod()), ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False when there are no segments. If an exception is logged, the function falls off
    ''' the end and also returns False.
    ''' </summary>
    Private Function ElencaComputoTubazioni() As Boolean
        _elencoComputo = New List(Of ItemComputo)
        Try
            Dim db = _termostrisceProvider.db
            If Not db.Tratti.Any() Then
                Return False
            End If

            ' Sums the segment lengths for each pipe catalog ID, so segments of 10 and 5.5 with
            ' the same ID give one row of 15.5.
            Dim elenco = From t1 In db.Tratti
                         Order By t1.IDArchTubo
                         Group By t1.IDArchTubo Into dati = Group
                         Select TotaleLunghezza = dati.Sum(Function(i) i.Lunghezza), IDCatalogo = IDArchTubo

            elenco.ToList().ForEach(Sub(a)
                                        Dim item As New ItemComputo
                                        item.Lunghezza = a.TotaleLunghezza
                                        ' The DN and the name are looked up for each grouped
                                        ' catalog ID.
                                        item.DN = GetDNTubo(a.IDCatalogo)
                                        item.Dato1 = GetNomeTubo(a.IDCatalogo)
                                        _elencoComputo.Add(item)
                                    End Sub)
            Return True
        Catch ex As Exception
            LogProvider.LogException(String.Format("{0}.{1} ", Me.GetType().Name, MethodBase.GetCurrentMethod()), ex)
        End Try
    End Function

    Private Function ElencaComputoValvole() As Boolean
        _elencoComputo = New List(Of ItemComputo)
        Try
            Dim db = _termostrisceProvider.db
            If Not db.Tratti.Any() Then
                Return False
            End If

            ' Only the pipe ID, the two node fields and the segment type are loaded. Each segment
            ' is handled on its own with no grouping.
            Dim elenco = From t1 In db.Tratti
                         Select t1.IDArchTubo, t1.NI, t1.NF, t1.TipoTratto

            ' Makes one AggiungiComputoValvola call per segment and passes the same context along.
            elenco.ToList().ForEach(Sub(tratto) AggiungiComputoValvola(db, tratto))
            Return True
        Catch ex As Exception
            LogProvider.LogException(String.Format("{0}.{1} ", Me.GetType().Name, MethodBase.GetCurrentMethod()), ex)
        End Try
    End Function

    ''' <summary>
    ''' Writes cell nCell of the row at _elencoCursor. Numbers outside 1 to 6 only add the spacing.
    ''' </summary>
    Private Sub CellDataPrezziUspDett(ByVal nCell As Integer)
        With _rtfBuilder
            .AddSpaceBefore(40)
            .AddSpaceAfter(40)
            Select Case nCell
                Case 1
                    WriteCell(_elencoComputo(_elencoCursor).Tipo, 8, ERtfAlignment.RtfACenter, False)
                Case 2
                    WriteCell(_elencoComputo(_elencoCursor).DN, 8, ERtfAlignment.RtfACenter, False)
                Case 3
                    WriteCell(_elencoComputo(_elencoCursor).Dato4, 8, ERtfAlignment.RtfACenter, False)
                Case 4
                    ' Lunghezza is rounded to two decimals through the same format-then-convert
                    ' step used for the total.
                    WriteCell(SQL2Float(_elencoComputo(_elencoCursor).Lunghezza.ToString("0.00")), 8, ERtfAlignment.RtfARight, False)
                Case 5
                    WriteCell(CStr(_elencoComputo(_elencoCursor).Numero), 8, ERtfAlignment.RtfACenter, False)
                Case 6
                    ' The line amount is Lunghezza times Numero, so 12.5 and 3 give 37.50.
                    WriteCell(SQL2Float((_elencoComputo(_elencoCursor).Lunghezza * _elencoComputo(_elencoCursor).Numero).ToString("0.00")), 8, ERtfAlignment.RtfARight, False)
                    ' Adds the same amount to the running total each time cell 6 is written.
                    ' Writing a row's sixth cell twice would count it twice.
                    _localTotale += _elencoComputo(_elencoCursor).Lunghezza * _elencoComputo(_elencoCursor).Numero
            End Select
        End With
    End Sub

End Class
End Namespace
