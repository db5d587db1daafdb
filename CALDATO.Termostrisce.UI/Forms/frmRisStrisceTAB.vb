' Shows the project's strip lines in a read-only virtual-mode grid and keeps its row selection in
' step with the view of the parent results form. SetupGrid builds ten named columns. LoadGrid
' fills strisce_ through the manager from the parent MDI form's SQLite manager and sets the row
' count. CellValueNeeded then pulls each cell from a per-strip record that is loaded on demand and
' cached one at a time. Grid selection goes out through the StartSelectNTTInView, AddNTTInView or
' SelectNTTInView, and EndSelectNTTInView sequence on ParentChild, while FindNTTInGrid,
' SelectNTTInGrid and SetSelectedNTT map an entity back to a row. ParentMDI and ParentChild must
' be set before LoadGrid or any selection handler runs, since both are dereferenced directly.
Imports Valvano
Imports Valvano.ECGrid

Namespace Forms
Public Class frmRisStrisceTAB

    ''' <summary>
    ''' Holds one gridElementData per grid row, in row order; its index is the grid row index, which
    ''' the selection code and CellValueNeeded rely on.
    ''' </summary>
    Private strisce_ As ArrayList = New ArrayList
    ''' <summary>
    ''' Single-entry cache of the last detail record loaded by LoadStrisciaData, so the ten
    ''' CellValueNeeded calls for one row reach the database once; LoadGrid resets it to Nothing.
    ''' </summary>
    Private lastStrisciaData_ As gridStrisciaData = Nothing

    Dim uecColPiano As DataGridViewTextBoxColumn
    Dim uecColZona As DataGridViewTextBoxColumn
    Dim uecColProgr As DataGridViewTextBoxColumn
    Dim uecColModel As DataGridViewTextBoxColumn
    Dim uecColTipoAR As DataGridViewTextBoxColumn
    Dim uecColLungh As DataGridViewTextBoxColumn
    Dim uecColResa As DataGridViewTextBoxColumn
    Dim uecColPortata As DataGridViewTextBoxColumn
    Dim uecColDp As DataGridViewTextBoxColumn
    Dim uecColContH2O As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Reads the strip list and each strip's details from the database manager supplied by
    ''' ParentMDI.
    ''' </summary>
    Private manager As Managers.LineeDuckStripManager = New CALDATO.Termostrisce.UI.Managers.LineeDuckStripManager
    ''' <summary>
    ''' Row count set by LoadGrid after a successful load; it stays 0 after a failed one.
    ''' </summary>
    Private mNumRows As Integer = 0
    Private setupGriglia As Boolean = True

    '	===============================================================================
    Private _ParentFrm As FrmMdi2014 = Nothing
    ''' <summary>
    ''' Results form whose view receives this grid's selection; every selection method here calls
    ''' into it.
    ''' </summary>
    Private _ParentChild As frmRisultati = Nothing
    ''' <summary>
    ''' Supplies SqLiteDbManager; when that is Nothing, LoadGrid and LoadStrisciaData load nothing.
    ''' </summary>
    Public Property ParentMDI() As FrmMdi2014
        Get
            ParentMDI = _ParentFrm
        End Get
        Set(ByVal Value As FrmMdi2014)
            _ParentFrm = Value
        End Set
    End Property
    '	===============================================================================
    '	===============================================================================
    Public Property ParentChild() As frmRisultati
        Get
            ParentChild = _ParentChild
        End Get
        Set(ByVal Value As frmRisultati)
            _ParentChild = Value
        End Set
    End Property
    '	===============================================================================

    Private Sub frmStrisceTAB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetupGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds the columns from scratch, so calling it again discards rows and columns and
    ''' LoadGrid must follow to show data. The Name given to each column is the key CellValueNeeded
    ''' switches on, so renaming one here needs the matching Case changed.
    ''' </summary>
    Public Sub SetupGrid()
        setupGriglia = True
        gridStrisce.RowHeadersVisible = False

        setupGriglia = True

        '	Pulisce la griglia !
        gridStrisce.Columns.Clear()
        gridStrisce.Rows.Clear()

        uecColPiano = New DataGridViewTextBoxColumn
        uecColZona = New DataGridViewTextBoxColumn
        uecColProgr = New DataGridViewTextBoxColumn
        uecColModel = New DataGridViewTextBoxColumn
        uecColTipoAR = New DataGridViewTextBoxColumn
        uecColLungh = New DataGridViewTextBoxColumn
        uecColResa = New DataGridViewTextBoxColumn
        uecColPortata = New DataGridViewTextBoxColumn
        uecColDp = New DataGridViewTextBoxColumn
        uecColContH2O = New DataGridViewTextBoxColumn

        uecColPiano.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColZona.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColProgr.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColModel.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColTipoAR.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColLungh.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColResa.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColPortata.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColDp.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColContH2O.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        uecColPiano.HeaderText = ECStringFormat(My.Resources.strLab_Piano)
        uecColZona.HeaderText = ECStringFormat(My.Resources.strLab_ZonaEdificio)
        uecColProgr.HeaderText = ECStringFormat(My.Resources.strLab_Numero)
        uecColModel.HeaderText = ECStringFormat(My.Resources.strLab_Modello)
        uecColTipoAR.HeaderText = ECStringFormat(My.Resources.strLab_Collegamento)
        ' Headers with units are two lines: the label, a line break, then the unit in brackets.
        uecColLungh.HeaderText = ECStringFormat(My.Resources.strLab_Lunghezza) & vbCrLf & "[m]"
        uecColResa.HeaderText = ECStringFormat(My.Resources.strLab_Resa) & vbCrLf & "[W]"
        uecColPortata.HeaderText = ECStringFormat(My.Resources.strLab_Portata) & vbCrLf & "[kg/h]"
        uecColDp.HeaderText = ECStringFormat("Dp" & vbCrLf & "[daPa]")
        uecColContH2O.HeaderText = ECStringFormat(My.Resources.strLab_ContH2O) & vbCrLf & "[dm³]"

        ' Columns.Add returns the new column's index, which is used to name it; the add order,
        ' with zone before floor, sets the display order.
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColZona)).Name = "colZona"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColPiano)).Name = "colPiano"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColProgr)).Name = "colProgr"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColModel)).Name = "colModel"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColTipoAR)).Name = "colTipoAR"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColLungh)).Name = "colLungh"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColResa)).Name = "colResa"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColPortata)).Name = "colPort"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColDp)).Name = "colDp"
        gridStrisce.Columns(gridStrisce.Columns.Add(uecColContH2O)).Name = "colH2O"

        gridStrisce.Columns("colPiano").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colPiano").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridStrisce.Columns("colZona").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colZona").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridStrisce.Columns("colProgr").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colProgr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridStrisce.Columns("colModel").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colModel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridStrisce.Columns("colTipoAR").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colTipoAR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' The five numeric columns are right-aligned, the five text columns left-aligned.
        gridStrisce.Columns("colLungh").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colLungh").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridStrisce.Columns("colResa").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colResa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridStrisce.Columns("colPort").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colPort").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridStrisce.Columns("colDp").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colDp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridStrisce.Columns("colH2O").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridStrisce.Columns("colH2O").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridStrisce.ReadOnly = True
        gridStrisce.AllowUserToAddRows = False
        gridStrisce.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        gridStrisce.AllowUserToAddRows = False
        gridStrisce.AllowUserToDeleteRows = False
        gridStrisce.AllowUserToOrderColumns = False
        gridStrisce.AllowUserToResizeColumns = True
        gridStrisce.AllowUserToResizeRows = False
        ' In virtual mode the grid stores no values; the RowCount set by LoadGrid decides the rows
        ' and CellValueNeeded supplies every cell.
        gridStrisce.VirtualMode = True
        gridStrisce.MultiSelect = True
        setupGriglia = False
    End Sub

    ''' <summary>
    ''' Runs only when ParentChild is enabled and PreserveNTTs is 0, so callers can set PreserveNTTs
    ''' to change rows without echoing them to the view. It first adds each selected row's entity to
    ''' the view, then calls SelectionChanged, which re-reads the selection as an index string; with
    ''' no rows selected the view selection is cleared instead. Any exception is caught and dropped,
    ''' so the event never raises one.
    ''' </summary>
    Private Sub gridStrisce_SelectionChanged(sender As Object, e As EventArgs) Handles gridStrisce.SelectionChanged
        If ParentChild.Enabled Then
            Try
                If PreserveNTTs = 0 Then
                    Dim rows As DataGridViewSelectedRowCollection = gridStrisce.SelectedRows
                    If rows.Count > 0 Then
                        ParentChild.StartSelectNTTInView()
                        For Each row As DataGridViewRow In rows
                            ' row.Index serves as the index into strisce_ because LoadGrid gives
                            ' the virtual grid strisce_.Count rows.
                            Dim striscia As gridElementData = CType(strisce_.Item(row.Index), gridElementData)
                            ParentChild.AddNTTInView(striscia.IDUnivoco, striscia.Piano, striscia.NTTType)
                        Next
                        ParentChild.EndSelectNTTInView()
                        Me.SelectionChanged()
                    Else
                        ParentChild.ClearSelectedNTTInView()
                    End If
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Parses the separator string from GetSelectedRows, converting each piece before a ';'
    ''' implicitly to an index into strisce_. For example "2;5;7" adds rows 2 and 5 in the loop and
    ''' row 7 from the remainder, all inside one Start/End bracket. A string without ';' (one row)
    ''' or an empty one goes to CheckSelectedRow(1) instead, which selects with zoom or resets the
    ''' view.
    ''' </summary>
    Public Sub SelectionChanged()
        If ParentChild.Enabled Then
            Dim str As String = GetSelectedRows(";")
            If str.Length > 0 Then
                If str.Contains(";") Then
                    ParentChild.StartSelectNTTInView()
                    Dim _pos As Integer = str.IndexOf(";")
                    ' The loop stops when no separator is left and also at a separator in position
                    ' 0; a trailing ';' leaves an empty remainder that the check below skips.
                    While _pos > 0
                        Dim _row As String = str.Substring(0, _pos)
                        str = str.Substring(_pos + 1)
                        Dim _striscia As gridElementData = CType(strisce_.Item(_row), gridElementData)
                        Dim _IDUnivoco As String = _striscia.IDUnivoco
                        Dim _Piano As Integer = _striscia.Piano
                        Dim _NTTType As Integer = _striscia.NTTType
                        ParentChild.AddNTTInView(_IDUnivoco, _Piano, _NTTType)
                        _pos = str.IndexOf(";")
                    End While
                    If str.Length > 0 Then
                        Dim _striscia As gridElementData = CType(strisce_.Item(str), gridElementData)
                        Dim _IDUnivoco As String = _striscia.IDUnivoco
                        Dim _Piano As Integer = _striscia.Piano
                        Dim _NTTType As Integer = _striscia.NTTType
                        ParentChild.AddNTTInView(_IDUnivoco, _Piano, _NTTType)
                    End If
                    ParentChild.EndSelectNTTInView()
                Else
                    CheckSelectedRow(1)
                End If
            Else
                CheckSelectedRow(1)
            End If
        End If
    End Sub

    Public ReadOnly Property NumRows() As Integer
        Get
            NumRows = mNumRows
        End Get
    End Property

#Region "Private functions"

    ''' <summary>
    ''' Clears the rows, strisce_, the count and the detail cache first, so a failed load leaves an
    ''' empty grid. Returns True when no database manager is set and nothing is loaded, the
    ''' manager's result otherwise, and False when the load throws; RowCount is set only on success.
    ''' </summary>
    Public Function [LoadGrid]() As Boolean
        Dim bRet As Boolean = True
        setupGriglia = True
        gridStrisce.Rows.Clear()

        ' Pulisce gli arraylist
        strisce_.Clear()
        mNumRows = 0
        lastStrisciaData_ = Nothing

        If ParentMDI.SqLiteDbManager IsNot Nothing Then
            Try
                bRet = manager.LoadAllStrisceInProgetto(strisce_, ParentMDI.SqLiteDbManager)
                If bRet Then
                    mNumRows = strisce_.Count
                    ' Setting RowCount makes the virtual grid create that many rows and later
                    ' request their cells through CellValueNeeded.
                    gridStrisce.RowCount = mNumRows
                End If
            Catch ex As Exception
                bRet = False
            End Try
        End If
        setupGriglia = False

        LoadGrid = bRet
    End Function

    ''' <summary>
    ''' Raised by the virtual-mode grid for each cell it needs. The row maps to strisce_ by index,
    ''' the details come from LoadStrisciaData, and the column Name picks the field. When the
    ''' details cannot be loaded, the cell gets no value.
    ''' </summary>
    Private Sub CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles gridStrisce.CellValueNeeded
        Dim striscia As gridElementData = CType(strisce_.Item(e.RowIndex), gridElementData)
        Dim o As gridStrisciaData = LoadStrisciaData(striscia)

        If Not IsNothing(o) Then
            Select Case gridStrisce.Columns(e.ColumnIndex).Name
                Case "colPiano"
                    e.Value = o.DescrPiano
                Case "colZona"
                    e.Value = o.Zona
                Case "colProgr"
                    e.Value = o.Progressivo
                Case "colModel"
                    e.Value = o.Modello
                Case "colTipoAR"
                    e.Value = o.DescrTipoAR
                Case "colLungh"
                    e.Value = o.Lunghezza
                Case "colResa"
                    e.Value = o.ResaTot
                Case "colPort"
                    e.Value = o.Portata
                Case "colDp"
                    e.Value = o.Dp
                Case "colH2O"
                    e.Value = o.ContH2O
                Case Else
                    ' colonna non trovata!!!
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns the cached record when its IDUnivoco and Piano match the requested strip, and
    ''' otherwise loads by striscia.ID. Only a successful load replaces the cache, so a failure
    ''' returns Nothing but keeps the previous record. With no database manager it returns Nothing.
    ''' </summary>
    Private Function LoadStrisciaData(ByVal striscia As gridElementData) As gridStrisciaData
        '	Controlla se dati già caricati
        If Not IsNothing(lastStrisciaData_) AndAlso lastStrisciaData_.IDUnivoco = striscia.IDUnivoco AndAlso lastStrisciaData_.Piano = striscia.Piano Then
            LoadStrisciaData = lastStrisciaData_
        Else
            Dim o As gridStrisciaData = Nothing

            '	Carica la struttura dati
            If ParentMDI.SqLiteDbManager IsNot Nothing Then
                Try
                    manager.LoadLineaDuckStripData(striscia.ID, ParentMDI.SqLiteDbManager, o)
                Catch ex As Exception
                    o = Nothing
                End Try
            End If

            If Not IsNothing(o) Then
                lastStrisciaData_ = o
            End If

            LoadStrisciaData = o
        End If
    End Function

#End Region

    Public Function CanSelectNTT(ByVal nTTType As Integer, ByVal nTTDbcID As String, ByVal floorID As Integer) As Integer
        CanSelectNTT = 0
        Select Case nTTType
            ' Only strip lines are listed in this table; every other type returns 0.
            Case Modules.SbConstants.eNttType.NTTDS_LINEA
                ' For a strip line the answer is 1 only if FindNTTInGrid finds a row with this ID
                ' and floor.
                CanSelectNTT = IIf(FindNTTInGrid(nTTDbcID, floorID) >= 0, 1, 0)
        End Select
    End Function


    ''' <summary>
    ''' Scans strisce_ in order and returns the index of the first entry whose IDUnivoco and Piano
    ''' both match, or -1 if none does; the index is also the grid row index.
    ''' </summary>
    Public Function FindNTTInGrid(ByVal [ID] As String, ByVal floorID As Integer) As Integer
        FindNTTInGrid = -1

        Dim idx As Integer = 0
        For Each gdata As gridElementData In strisce_
            If gdata.IDUnivoco = ID And gdata.Piano = floorID Then
                FindNTTInGrid = idx
                Exit Function
            End If
            idx += 1
        Next
    End Function

    ''' <summary>
    ''' Makes the matching row the only selected one and returns 1; returns 0 and leaves the
    ''' selection unchanged when the entity is not listed. Each change of Selected can raise
    ''' gridStrisce.SelectionChanged, which pushes the selection back to the view unless
    ''' PreserveNTTs is nonzero.
    ''' </summary>
    Public Function SelectNTTInGrid(ByVal [ID] As String, ByVal floorID As Integer) As Integer
        Dim bRet As Integer = 0
        Dim rowIndex As Integer = FindNTTInGrid(ID, floorID)
        If rowIndex >= 0 Then
            For idx As Integer = 0 To gridStrisce.Rows.Count - 1
                ' Assigns the result of the comparison idx = rowIndex, so only the matching row
                ' ends up True.
                gridStrisce.Rows.Item(idx).Selected = idx = rowIndex
            Next

            bRet = 1
        End If
        SelectNTTInGrid = bRet
    End Function

    ''' <summary>
    ''' Deselects the selected rows one at a time; as with SelectNTTInGrid, each change can raise
    ''' SelectionChanged.
    ''' </summary>
    Public Sub [RemoveSelection]()
        ' Deseleziono l'eventuale insieme di n.t.t. selezionati
        '	nelle varie tabelle
        For idx As Integer = 0 To gridStrisce.Rows.Count - 1
            If gridStrisce.Rows.Item(idx).Selected Then
                gridStrisce.Rows.Item(idx).Selected = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the row for a strip-line entity to the current grid selection without clearing other
    ''' rows, setting PreserveSelection to 1 first. Other entity types, an unlisted entity or
    ''' Nothing change nothing, and exceptions are dropped.
    ''' </summary>
    Public Sub [SetSelectedNTT](ByVal _SelectedNTT As SelectedNTT)
        '	Verifica quale tipo di NTT è inserito !!!
        Try
            If Not IsNothing(_SelectedNTT) Then
                Select Case _SelectedNTT.NTTType
                    Case Modules.SbConstants.eNttType.NTTDS_LINEA
                        Dim rowIndex As Integer = FindNTTInGrid(_SelectedNTT.NTTDbcID, _SelectedNTT.NTTFloorID)
                        If rowIndex >= 0 Then
                            PreserveSelection = 1
                            gridStrisce.Rows.Item(rowIndex).Selected = True
                        End If
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public PreserveSelection As Integer
    ''' <summary>
    ''' Nonzero makes gridStrisce_SelectionChanged skip pushing the grid selection to the view.
    ''' </summary>
    Public PreserveNTTs As Integer = 0

    ''' <summary>
    ''' Counts selected rows by counting pieces of the separator string: "2;5;7" gives 2 in the loop
    ''' plus 1 for the remainder, so 3; an empty string gives 0.
    ''' </summary>
    Public Function GetSelectedRows() As Integer
        Dim count As Integer = 0
        Dim str As String = GetSelectedRows(";")
        If str.Length > 0 Then
            Dim _pos As Integer = str.IndexOf(";")
            While _pos > 0
                count = count + 1
                str = str.Substring(_pos + 1)
                _pos = str.IndexOf(";")
            End While
            If str.Length > 0 Then
                count = count + 1
            End If
        End If

        GetSelectedRows = count
    End Function

    ''' <summary>
    ''' Delegates to the shared helper; the callers here parse its result as row indices joined by
    ''' the separator.
    ''' </summary>
    Public Function GetSelectedRows(ByVal [separator] As String) As String
        GetSelectedRows = Modules.mdlGlobals.GetSelectedRows_([separator], gridStrisce)
    End Function

    ''' <summary>
    ''' Sends the current grid selection to the view inside one Start/End bracket, or resets the
    ''' view selection when no row is selected. ZoomNTT is passed to SelectNTTInView for the first
    ''' or only row, and holding the Ctrl key alone forces it to 0.
    ''' </summary>
    Public Sub CheckSelectedRow(ByVal [ZoomNTT] As Integer)
        Dim str As String = GetSelectedRows(";")
        Dim _ZoomNTT As Integer = [ZoomNTT]
        ' The test is equality, so Ctrl combined with Shift or Alt does not suppress the zoom.
        If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
            _ZoomNTT = 0
        End If
        ParentChild.StartSelectNTTInView()
        If str.Length > 0 Then
            Dim singleRow As Boolean = True
            ' With several rows, the first replaces the view selection through SelectNTTInView and
            ' the rest are appended. With one row, singleRow stays True and that row is selected
            ' with zoom.
            If str.Contains(";") Then
                singleRow = False
                Dim _pos As Integer = str.IndexOf(";")
                Dim _row As String = str.Substring(0, _pos)
                str = str.Substring(_pos + 1)
                ' As in SelectionChanged, the text piece is converted implicitly to an integer
                ' index into strisce_.
                Dim _striscia As gridElementData = CType(strisce_.Item(_row), gridElementData)
                Dim _IDUnivoco As String = _striscia.IDUnivoco
                Dim _Piano As Integer = _striscia.Piano
                Dim _NTTType As Integer = _striscia.NTTType
                ParentChild.SelectNTTInView(_IDUnivoco, _Piano, _NTTType, _ZoomNTT)
                _pos = str.IndexOf(";")
                While _pos > 0
                    _row = str.Substring(0, _pos)
                    str = str.Substring(_pos + 1)
                    _striscia = CType(strisce_.Item(_row), gridElementData)
                    _IDUnivoco = _striscia.IDUnivoco
                    _Piano = _striscia.Piano
                    _NTTType = _striscia.NTTType
                    ParentChild.AddNTTInView(_IDUnivoco, _Piano, _NTTType)
                    _pos = str.IndexOf(";")
                End While
            End If
            ' The remainder after the last separator is the last row, or the only row when there
            ' was no separator.
            If str.Length > 0 Then
                Dim _striscia As gridElementData = CType(strisce_.Item(str), gridElementData)
                Dim _IDUnivoco As String = _striscia.IDUnivoco
                Dim _Piano As Integer = _striscia.Piano
                Dim _NTTType As Integer = _striscia.NTTType
                If singleRow Then
                    ParentChild.SelectNTTInView(_IDUnivoco, _Piano, _NTTType, _ZoomNTT)
                Else
                    ParentChild.AddNTTInView(_IDUnivoco, _Piano, _NTTType)
                End If
            End If
        Else
            ParentChild.ResetSelectionInView()
        End If
        ParentChild.EndSelectNTTInView()
    End Sub

End Class
End Namespace
