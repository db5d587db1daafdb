' Shows the project's units from the SQLite database manager in a read-only virtual-mode grid and
' keeps the grid selection in step with the parent results form's view. SetupGrid builds the six
' columns. LoadGrid fills unitaSb through AerotermiManager and sets RowCount, and CellValueNeeded
' then fetches each unit's details on demand, caching the last one in lastUnitaData. Selection
' flows both ways: grid clicks pass through gridUSP_SelectionChanged and CheckSelectedRow to the
' parent's Start/Add/Select/EndSelectNTTInView calls, while SelectNTTInGrid and SetSelectedNTT
' mark rows from an identifier and floor. ParentMDI and ParentChild are used directly by loading
' and selection, so they must be set first.
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.Common
Imports Valvano.EcBase

Namespace Forms
''' <summary>
''' Carries one selection as identifier, floor and type; FindNTTInGrid matches NTTDbcID against
''' IDUnivoco and NTTFloorID against Piano.
''' </summary>
Public Class SelectedNTT
    Public NTTDbcID As String = ""
    Public NTTFloorID As Integer
    Public NTTType As Integer = 0
    Public Sub New()
        ' A new instance has floor -1, so it matches a grid row only if that row's Piano is also
        ' -1.
        NTTFloorID = -1
    End Sub
    Public Overrides Function ToString() As String
        ' Returning the identifier makes lists and debug views show the ID for this object.
        Return NTTDbcID
    End Function
End Class

''' <summary>
''' Results tab listing the unit heaters. The grid runs in virtual mode: unitaSb holds one
''' entry per row, in row order, and cell text is fetched on demand. Row index N always means
''' unitaSb(N), so rows must not be sorted or inserted unless unitaSb is reordered the same way.
''' </summary>
Public Class frmRisUSPTAB
    Private _ParentFrm As FrmMdi2014 = Nothing
    Private _ParentChild As frmRisultati = Nothing
    Private uecColPiano As DataGridViewTextBoxColumn
    Private uecColZona As DataGridViewTextBoxColumn
    Private uecColProgr As DataGridViewTextBoxColumn
    Private uecColModello As DataGridViewTextBoxColumn
    Private uecColPolarita As DataGridViewTextBoxColumn
    Private uecColTubiBatt As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Holds gridElementData entries filled by LoadGrid; CellValueNeeded, the selection handlers
    ''' and FindNTTInGrid all index it directly by grid row number.
    ''' </summary>
    Private unitaSb As New ArrayList
    ''' <summary>
    ''' Cache of the last detail record loaded, keyed on IDUnivoco plus Piano; LoadGrid resets it so
    ''' a reload never serves details of an old unit.
    ''' </summary>
    Private lastUnitaData As gridUnitaSbData = Nothing
    Private manager As New CALDATO.Termostrisce.UI.Managers.AerotermiManager
    Private mNumRows As Integer = 0
    ''' <summary>
    ''' Set True while SetupGrid or LoadGrid rebuilds the grid and back to False when they finish.
    ''' </summary>
    Private setupGriglia As Boolean = True
    ''' <summary>
    ''' Set to 1 by SetSelectedNTT when it marks a row from outside the grid.
    ''' </summary>
    Public PreserveSelection As Integer
    ''' <summary>
    ''' Any value other than 0 makes gridUSP_SelectionChanged skip forwarding the selection to the
    ''' parent form.
    ''' </summary>
    Public PreserveNTTs As Integer = 0
#Region " properties "
    Public ReadOnly Property NumRows() As Integer
        Get
            Return mNumRows
        End Get
    End Property
    Public Property ParentMDI As FrmMdi2014
        Get
            Return _ParentFrm
        End Get
        Set(ByVal value As FrmMdi2014)
            _ParentFrm = value
        End Set
    End Property
    Public Property ParentChild As frmRisultati
        Get
            Return _ParentChild
        End Get
        Set(ByVal value As frmRisultati)
            _ParentChild = value
        End Set
    End Property
#End Region
    Private Sub frmRisUSPTAB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetupGrid()
    End Sub
    Public Sub SetupGrid()
        setupGriglia = True
        gridUSP.RowHeadersVisible = False
        setupGriglia = True
        ' Columns and rows are cleared first so that calling SetupGrid again rebuilds the six
        ' columns instead of appending duplicates.
        gridUSP.Columns.Clear()
        gridUSP.Rows.Clear()
        uecColPiano = New DataGridViewTextBoxColumn()
        uecColZona = New DataGridViewTextBoxColumn()
        uecColProgr = New DataGridViewTextBoxColumn()
        uecColModello = New DataGridViewTextBoxColumn()
        uecColPolarita = New DataGridViewTextBoxColumn()
        uecColTubiBatt = New DataGridViewTextBoxColumn()
        uecColPiano.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColZona.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColProgr.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColModello.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColPolarita.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColTubiBatt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColPiano.HeaderText = ECStringFormat(My.Resources.Resources.strLab_Piano)
        uecColZona.HeaderText = ECStringFormat(My.Resources.Resources.strLab_ZonaEdificio)
        uecColProgr.HeaderText = ECStringFormat(My.Resources.Resources.strLab_Numero)
        uecColModello.HeaderText = ECStringFormat(My.Resources.Resources.strLab_Modello)
        uecColPolarita.HeaderText = ECStringFormat(My.Resources.Resources.strLab_MotorPolarity)
        uecColTubiBatt.HeaderText = ECStringFormat(My.Resources.Resources.strLab_CoilMaterial)
        ' Columns.Add returns the new index, used here to name the column; CellValueNeeded
        ' switches on these names, so display order (zone before floor) can change without
        ' touching the value mapping.
        gridUSP.Columns(gridUSP.Columns.Add(uecColZona)).Name = "colZona"
        gridUSP.Columns(gridUSP.Columns.Add(uecColPiano)).Name = "colPiano"
        gridUSP.Columns(gridUSP.Columns.Add(uecColProgr)).Name = "colProgr"
        gridUSP.Columns(gridUSP.Columns.Add(uecColModello)).Name = "colModel"
        gridUSP.Columns(gridUSP.Columns.Add(uecColPolarita)).Name = "colPoli"
        gridUSP.Columns(gridUSP.Columns.Add(uecColTubiBatt)).Name = "colTubi"

        gridUSP.Columns("colPiano").DefaultCellStyle.BackColor = System.Drawing.Color.LemonChiffon
        gridUSP.Columns("colPiano").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridUSP.Columns("colZona").DefaultCellStyle.BackColor = System.Drawing.Color.LemonChiffon
        gridUSP.Columns("colZona").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridUSP.Columns("colProgr").DefaultCellStyle.BackColor = System.Drawing.Color.LemonChiffon
        gridUSP.Columns("colProgr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridUSP.Columns("colModel").DefaultCellStyle.BackColor = System.Drawing.Color.LemonChiffon
        gridUSP.Columns("colModel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridUSP.Columns("colPoli").DefaultCellStyle.BackColor = System.Drawing.Color.LemonChiffon
        gridUSP.Columns("colPoli").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridUSP.Columns("colTubi").DefaultCellStyle.BackColor = System.Drawing.Color.LemonChiffon
        gridUSP.Columns("colTubi").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        gridUSP.ReadOnly = True
        gridUSP.AllowUserToAddRows = False
        gridUSP.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        gridUSP.AllowUserToAddRows = False
        gridUSP.AllowUserToDeleteRows = False
        gridUSP.AllowUserToOrderColumns = False
        gridUSP.AllowUserToResizeColumns = True
        gridUSP.AllowUserToResizeRows = False
        ' In virtual mode the grid stores no cell values; every cell is supplied by
        ' CellValueNeeded from unitaSb.
        gridUSP.VirtualMode = True
        ' Multi-selection is what produces the separator-joined index strings handled in
        ' SelectionChanged and CheckSelectedRow.
        gridUSP.MultiSelect = True
        setupGriglia = False
    End Sub
    ''' <summary>
    ''' Returns False when the manager reports failure or throws; when no database manager is open
    ''' it returns True with an empty grid.
    ''' </summary>
    Public Function LoadGrid() As Boolean
        Dim bRes As Boolean = True
        setupGriglia = True
        ' Rows, list, count and cache are all reset before loading so no row index points at a
        ' stale unitaSb entry.
        gridUSP.Rows.Clear()
        unitaSb.Clear()
        mNumRows = 0
        lastUnitaData = Nothing
        If _ParentFrm.SqLiteDbManager IsNot Nothing Then
            Try
                bRes = manager.LoadAllUnitaSbInProgetto(unitaSb, _ParentFrm.SqLiteDbManager)
                If bRes Then
                    mNumRows = unitaSb.Count
                    ' Setting RowCount creates the virtual rows; their text arrives later through
                    ' CellValueNeeded.
                    gridUSP.RowCount = mNumRows
                End If
            Catch ex As System.Exception
                bRes = False
            End Try
        End If
        setupGriglia = False
        Return bRes
    End Function
    ''' <summary>
    ''' Raised once per visible cell, so painting one row asks for six values; lastUnitaData lets
    ''' those six requests share a single database load.
    ''' </summary>
    Private Sub CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles gridUSP.CellValueNeeded
        Dim unita As gridElementData = CType(unitaSb(e.RowIndex), gridElementData)
        Dim unitaData As gridUnitaSbData = LoadUnitaSbData(unita)
        ' If the details could not be loaded the cell is left empty instead of failing the paint.
        If Not IsNothing(unitaData) Then
            Select Case gridUSP.Columns(e.ColumnIndex).Name
                Case "colPiano"
                    e.Value = unitaData.DescrPiano
                Case "colZona"
                    e.Value = unitaData.Zona
                Case "colProgr"
                    e.Value = unitaData.Progressivo
                Case "colModel"
                    e.Value = unitaData.Modello
                Case "colPoli"
                    e.Value = unitaData.DescrPolarita
                Case "colTubi"
                    e.Value = unitaData.DescrTubiBatteria
            End Select
        End If
    End Sub

    Private Function LoadUnitaSbData(ByVal unita As gridElementData) As gridUnitaSbData
        ' Cache hit example: painting row 3 loads its details for the first column, and the next
        ' five columns return the same object without another query; scrolling to row 4 changes
        ' IDUnivoco or Piano and forces a new load.
        If Not IsNothing(lastUnitaData) AndAlso lastUnitaData.IDUnivoco = unita.IDUnivoco AndAlso lastUnitaData.Piano = unita.Piano Then Return lastUnitaData
        Dim unitaData As New gridUnitaSbData
        ' With no database manager an empty gridUnitaSbData is returned and cached, so the cells
        ' show its default values.
        If _ParentFrm.SqLiteDbManager IsNot Nothing Then
            Try
                manager.LoadUnitaSbData(unita.ID, _ParentFrm.SqLiteDbManager, unitaData)
            Catch ex As System.Exception
                ' A failed load returns Nothing and leaves the previous cache entry untouched.
                unitaData = Nothing
            End Try
        End If
        If Not IsNothing(unitaData) Then lastUnitaData = unitaData
        Return unitaData
    End Function
    ''' <summary>
    ''' Returns 1 only when the type is USP and the unit with that identifier and floor is in the
    ''' grid; every other type returns 0.
    ''' </summary>
    Public Function CanSelectNTT(ByVal nTTType As Integer, ByVal nTTDbcID As String, ByVal floorID As Integer) As Integer
        Dim result As Integer = 0
        Select Case nTTType
            Case NoTrattoTermico.eNoTrattoTermico.USP
                ' IIf yields an Object, so CInt converts the chosen 1 or 0 back to Integer.
                result = CInt(IIf(FindNTTInGrid(nTTDbcID, floorID) >= 0, 1, 0))
        End Select
        Return result
    End Function
    ''' <summary>
    ''' Linear scan returning the position of the first entry matching both identifier and floor, or
    ''' -1; that position is also the grid row index.
    ''' </summary>
    Public Function FindNTTInGrid(ByVal ID As String, ByVal floorID As Integer) As Integer
        Dim found As Integer = -1
        Dim i As Integer = 0
        For Each ntt As gridElementData In unitaSb
            If ntt.IDUnivoco = ID And ntt.Piano = floorID Then
                found = i
                Exit For
            End If
            i += 1
        Next
        Return found
    End Function
    ''' <summary>
    ''' Makes the matching row the only selected row and returns 1, or changes nothing and returns 0
    ''' when the unit is not listed.
    ''' </summary>
    Public Function SelectNTTInGrid(ByVal ID As String, ByVal floorID As Integer) As Integer
        Dim ris As Integer = 0
        Dim idx As Integer = FindNTTInGrid(ID, floorID)
        If idx >= 0 Then
            For i As Integer = 0 To gridUSP.Rows.Count - 1
                gridUSP.Rows(i).Selected = (i = idx)
            Next
            ris = 1
        End If
        Return ris
    End Function
    Public Sub RemoveSelection()
        For i As Integer = 0 To gridUSP.Rows.Count - 1
            If gridUSP.Rows(i).Selected Then
                gridUSP.Rows(i).Selected = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds the matching row to the current selection without clearing other rows; any exception is
    ''' discarded so the caller is not interrupted.
    ''' </summary>
    Public Sub SetSelectedNTT(ByVal _SelectedNTT As SelectedNTT)
        Try
            If Not IsNothing(_SelectedNTT) Then
                Select Case _SelectedNTT.NTTType
                    Case NoTrattoTermico.eNoTrattoTermico.USP
                        Dim index As Integer = FindNTTInGrid(_SelectedNTT.NTTDbcID, _SelectedNTT.NTTFloorID)
                        If index >= 0 Then
                            PreserveSelection = 1
                            gridUSP.Rows(index).Selected = True
                        End If
                End Select
            End If
        Catch ex As System.Exception

        End Try

    End Sub
    ''' <summary>
    ''' Forwards the grid selection to the parent view only while the parent form is enabled and
    ''' PreserveNTTs is 0; errors are discarded.
    ''' </summary>
    Private Sub gridUSP_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUSP.SelectionChanged
        If _ParentChild.Enabled Then
            Try
                If PreserveNTTs = 0 Then
                    Dim selRows As DataGridViewSelectedRowCollection = gridUSP.SelectedRows
                    If selRows.Count > 0 Then
                        ' Start and End bracket the Add calls so the parent receives the whole
                        ' selection as one batch.
                        _ParentChild.StartSelectNTTInView()
                        For Each dr As DataGridViewRow In selRows
                            Dim la As gridElementData = CType(unitaSb(dr.Index), gridElementData)
                            _ParentChild.AddNTTInView(la.IDUnivoco, la.Piano, la.NTTType)
                        Next dr
                        _ParentChild.EndSelectNTTInView()
                        ' After the batch, SelectionChanged rebuilds the selection from the index
                        ' string, which for a single row also zooms to it through
                        ' CheckSelectedRow.
                        SelectionChanged()
                    Else
                        ' An empty selection clears the units shown as selected in the parent
                        ' view.
                        _ParentChild.ClearSelectedNTTInView()
                    End If
                End If
            Catch ex As System.Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Example with rows "2;5;9": the loop adds 2 and then 5, leaving "9", which is added after the
    ''' loop. A single row such as "4" goes to CheckSelectedRow(1) so it is selected with zoom.
    ''' </summary>
    Public Sub SelectionChanged()
        If _ParentChild.Enabled Then
            Dim rows As String = GetSelectedRows(";")
            If rows.Length > 0 Then
                If rows.Contains(";") Then
                    _ParentChild.StartSelectNTTInView()
                    Dim idx As Integer = rows.IndexOf(";")
                    ' IndexOf returns -1 once no separator is left, which ends the loop with the
                    ' last index still in rows.
                    While idx > 0
                        Dim sIdx As String = rows.Substring(0, idx)
                        rows = rows.Substring(idx + 1)
                        Dim la As gridElementData = CType(unitaSb(CInt(sIdx)), gridElementData)
                        Dim idUnivoco As String = la.IDUnivoco
                        Dim piano As Integer = la.Piano
                        Dim nttType As Integer = la.NTTType
                        _ParentChild.AddNTTInView(idUnivoco, piano, nttType)
                        idx = rows.IndexOf(";")
                    End While
                    If rows.Length > 0 Then
                        Dim la As gridElementData = CType(unitaSb(CInt(rows)), gridElementData)
                        Dim idUnivoco As String = la.IDUnivoco
                        Dim piano As Integer = la.Piano
                        Dim nttType As Integer = la.NTTType
                        _ParentChild.AddNTTInView(idUnivoco, piano, nttType)
                    End If
                    _ParentChild.EndSelectNTTInView()
                Else
                    CheckSelectedRow(1)
                End If
            Else
                CheckSelectedRow(1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts selected rows by walking the index string: "2;5;9" gives 3, one index gives 1, and an
    ''' empty string gives 0.
    ''' </summary>
    Public Function GetSelectedRows() As Integer
        Dim nRows As Integer = 0
        Dim rows As String = GetSelectedRows(";")
        If rows.Length > 0 Then
            Dim idx As Integer = rows.IndexOf(";")
            While idx > 0
                nRows += 1
                rows = rows.Substring(idx + 1)
                idx = rows.IndexOf(";")
            End While
            If rows.Length > 0 Then
                nRows += 1
            End If
        End If
        Return nRows
    End Function
    ''' <summary>
    ''' Delegates to the shared helper; the callers here parse its result as grid row indexes joined
    ''' by the separator.
    ''' </summary>
    Public Function GetSelectedRows(ByVal separator As String) As String
        Return CALDATO.Termostrisce.UI.Modules.mdlGlobals.GetSelectedRows_(separator, gridUSP)
    End Function
    ''' <summary>
    ''' The first selected row replaces the view selection through SelectNTTInView with the zoom
    ''' flag, and every later row is added; holding Ctrl forces the flag to 0 so no zoom happens.
    ''' </summary>
    Public Sub CheckSelectedRow(ByVal ZoomNTT As Integer)
        Dim rows As String = GetSelectedRows(";")
        If (ModifierKeys = Keys.Control) Then
            ZoomNTT = 0
        End If
        ' Start and End are always both called, even when nothing is selected, so the parent's
        ' batch is always closed.
        _ParentChild.StartSelectNTTInView()
        If rows.Length > 0 Then
            ' singleRow stays True only when a single row is selected, so that row is selected with
            ' zoom rather than added.
            Dim singleRow As Boolean = True
            If rows.Contains(";") Then
                singleRow = False
                Dim idx As Integer = rows.IndexOf(";")
                Dim sIdx As String = rows.Substring(0, idx)
                rows = rows.Substring(idx + 1)
                Dim la As gridElementData = CType(unitaSb(CInt(sIdx)), gridElementData)
                Dim idUnivoco As String = la.IDUnivoco
                Dim piano As Integer = la.Piano
                Dim nttType As Integer = la.NTTType
                ' Example with rows "2;5": row 2 is selected with zoom here, the loop finds no
                ' further separator in "5", and row 5 is added below.
                _ParentChild.SelectNTTInView(idUnivoco, piano, nttType, ZoomNTT)
                idx = rows.IndexOf(";")
                While idx > 0
                    sIdx = rows.Substring(0, idx)
                    rows = rows.Substring(idx + 1)
                    la = CType(unitaSb(CInt(sIdx)), gridElementData)
                    idUnivoco = la.IDUnivoco
                    piano = la.Piano
                    nttType = la.NTTType
                    _ParentChild.AddNTTInView(idUnivoco, piano, nttType)
                    idx = rows.IndexOf(";")
                End While
            End If
            If rows.Length > 0 Then
                Dim la As gridElementData = CType(unitaSb(CInt(rows)), gridElementData)
                Dim idUnivoco As String = la.IDUnivoco
                Dim piano As Integer = la.Piano
                Dim nttType As Integer = la.NTTType
                If singleRow Then
                    _ParentChild.SelectNTTInView(idUnivoco, piano, nttType, ZoomNTT)
                Else
                    _ParentChild.AddNTTInView(idUnivoco, piano, nttType)
                End If
            End If
        Else
            ' With no rows selected the parent view's selection is reset.
            _ParentChild.ResetSelectionInView()
        End If
        _ParentChild.EndSelectNTTInView()
    End Sub
End Class
End Namespace
