' Shows the project's building zones in a read-only, virtual-mode grid and keeps the grid's
' selection in step with the parent results window. SetupGrid, run when the form loads, builds the
' columns. LoadGrid fills the zone list from the project SQLite database through ZoneManager and
' sets the row count. CellValueNeeded then fetches each row's details on demand through
' LoadZonaData, which caches the last row it read. Selection flows both ways: grid selection is
' sent to the results window as a Start, Add, End sequence, and FindNTTInGrid, SelectNTTInGrid and
' SetSelectedNTT map an element ID and floor back to a grid row. Double-clicking a row opens a
' zone detail dialog, and changes made there mark the parent window as modified.
Imports Valvano.ECGrid
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.CammaInvisibile
Imports CALDATO.Termostrisce.Common
Imports System.Math
Imports System.ComponentModel
Imports CALDATO.Core.Format
Namespace Forms
Public Class frmRisZoneTAB
    Inherits ECTemplate.ECMDIChild
    ''' <summary>
    ''' Owning MDI form. LoadGrid, LoadZonaData and OpenAccessoriZona read its database managers, so
    ''' it must be assigned before any of them run.
    ''' </summary>
    Private _ParentFrm As FrmMdi2014 = Nothing
    ''' <summary>
    ''' Results window that receives the grid's selection. The selection handlers and
    ''' CheckSelectedRow dereference it without a null check, so it must be set before the grid can
    ''' raise SelectionChanged.
    ''' </summary>
    Private _ParentChild As frmRisultati = Nothing

    Private uecColPiano As DataGridViewTextBoxColumn
    Private uecColZona As DataGridViewTextBoxColumn
    Private uecColProgr As DataGridViewTextBoxColumn
    Private uecColTemp As DataGridViewTextBoxColumn
    Private uecColLungh As DataGridViewTextBoxColumn
    Private uecColLargh As DataGridViewTextBoxColumn
    Private uecColSup As DataGridViewTextBoxColumn
    Private uecColAlt As DataGridViewTextBoxColumn
    Private uecColFabb As DataGridViewTextBoxColumn
    Private uecColPotSt As DataGridViewTextBoxColumn
    Private uecColVerPot As DataGridViewImageColumn

    ''' <summary>
    ''' Holds one gridElementData per grid row, in row order. Grid row indexes are used directly as
    ''' indexes into this list, so it must only change together with a reset of gridZone.RowCount.
    ''' </summary>
    Private zone As New ArrayList
    ''' <summary>
    ''' One-entry cache for LoadZonaData. In virtual mode the grid asks for each cell separately, so
    ''' the eleven cells of a row can share one database read. LoadGrid clears it.
    ''' </summary>
    Private lastZonaData As gridZonaData = Nothing
    Dim manager As New ZoneManager
    ''' <summary>
    ''' Equals zone.Count after a successful LoadGrid and zero otherwise.
    ''' </summary>
    Private mNumRows As Integer = 0
    ''' <summary>
    ''' Set to True while SetupGrid or LoadGrid rebuilds columns or rows, and back to False when
    ''' they finish.
    ''' </summary>
    Private setupGriglia As Boolean = True
    ''' <summary>
    ''' SetSelectedNTT sets this to 1 before it selects a row.
    ''' </summary>
    Public PreserveSelection As Integer ' utilizzata in form per preservare selezione nei tab Zone e Strisce evitando la selezione dei nodi nella struttura
    ''' <summary>
    ''' gridZone_SelectionChanged forwards the grid selection to the results window only while this
    ''' is 0.
    ''' </summary>
    Public PreserveNTTs As Integer = 0 'Utilizzata in routine BU per preservare la selezione evitando la selezione degli elementi di rete in stuttura. Uso prevalente al reset della griglia   

    ''' <summary>
    ''' Returns the same list instance that the grid reads, so changes a caller makes to it change
    ''' what the rows display.
    ''' </summary>
    Public ReadOnly Property zoneList As ArrayList
        Get
            Return zone
        End Get
    End Property

    Public ReadOnly Property NumRows As Integer
        Get
            Return mNumRows
        End Get
    End Property

    Public Property ParentMDI As FrmMdi2014
        Get
            Return _ParentFrm
        End Get
        Set(value As FrmMdi2014)
            _ParentFrm = value
        End Set
    End Property

    Public Property ParentChild As frmRisultati
        Get
            Return _ParentChild
        End Get
        Set(value As frmRisultati)
            _ParentChild = value
        End Set
    End Property

    ''' <summary>
    ''' Only the columns are built here. Rows appear once LoadGrid is called.
    ''' </summary>
    Private Sub frmZoneTAB_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetupGrid()

    End Sub
    ''' <summary>
    ''' Removes any existing columns and rows, then rebuilds eleven columns. They are added in the
    ''' order Zona, Piano, Numero, Temp, Lunghezza, Larghezza, Superficie, Altezza, Fabbisogno,
    ''' PotFornita, VerPot, which differs from the order of the field declarations. CellValueNeeded
    ''' and the styling code look columns up by Name, not by position, so each name set here must
    ''' match those lookups.
    ''' </summary>
    Public Sub SetupGrid()
        Dim i As Integer

        setupGriglia = True

        gridZone.RowHeadersVisible = False

        setupGriglia = True
        gridZone.Columns.Clear()
        gridZone.Rows.Clear()

        uecColPiano = New DataGridViewTextBoxColumn
        uecColZona = New DataGridViewTextBoxColumn
        uecColProgr = New DataGridViewTextBoxColumn
        uecColTemp = New DataGridViewTextBoxColumn
        uecColLungh = New DataGridViewTextBoxColumn
        uecColLargh = New DataGridViewTextBoxColumn
        uecColSup = New DataGridViewTextBoxColumn
        uecColAlt = New DataGridViewTextBoxColumn
        uecColFabb = New DataGridViewTextBoxColumn
        uecColPotSt = New DataGridViewTextBoxColumn
        uecColVerPot = New DataGridViewImageColumn

        uecColPiano.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColZona.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColProgr.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColTemp.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColLungh.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColLargh.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColSup.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColAlt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColFabb.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColPotSt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        uecColVerPot.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' Header text comes from localized resources. The trailing comment gives the Italian
        ' label.
        uecColPiano.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Piano) '"Piano"
        uecColZona.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_ZonaEdificio) '"Zona"
        uecColProgr.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Numero) ' "Numero"
        ' CR LF puts the unit on a second header line under the localized label.
        uecColTemp.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Temperature) & Chr(13) + Chr(10) & "[°C]" ' "Temp. [°C]"
        uecColLungh.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Lunghezza) & Chr(13) + Chr(10) & "[m]"
        uecColLargh.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Larghezza) & Chr(13) + Chr(10) & "[m]"
        uecColSup.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Superficie) & Chr(13) + Chr(10) & "[m²]"
        uecColAlt.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Altezza) & Chr(13) + Chr(10) & "[m]"
        uecColFabb.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_Fabbisogno) & Chr(13) + Chr(10) & "[W]"
        uecColPotSt.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_PotFornita) & Chr(13) + Chr(10) & "[W]"
        ' The last column is an image column. It shows the bitmap that LoadZonaData stores in
        ' VerificaPot.
        uecColVerPot.HeaderText = Valvano.EcBase.ECStringFormat(My.Resources.Resources.strLab_PotSufficiente)
        '
        i = gridZone.Columns.Add(uecColZona)
        gridZone.Columns(i).Name = "colZona"
        '
        i = gridZone.Columns.Add(uecColPiano)
        gridZone.Columns(i).Name = "colPiano"
        '
        i = gridZone.Columns.Add(uecColProgr)
        gridZone.Columns(i).Name = "colProgr"
        '
        i = gridZone.Columns.Add(uecColTemp)
        gridZone.Columns(i).Name = "colTemp"
        '
        i = gridZone.Columns.Add(uecColLungh)
        gridZone.Columns(i).Name = "colLungh"
        '
        i = gridZone.Columns.Add(uecColLargh)
        gridZone.Columns(i).Name = "colLargh"
        '
        i = gridZone.Columns.Add(uecColSup)
        gridZone.Columns(i).Name = "colSup"
        '
        i = gridZone.Columns.Add(uecColAlt)
        gridZone.Columns(i).Name = "colAlt"
        '
        i = gridZone.Columns.Add(uecColFabb)
        gridZone.Columns(i).Name = "colFabb"
        '
        i = gridZone.Columns.Add(uecColPotSt)
        gridZone.Columns(i).Name = "colPotSt"
        '
        i = gridZone.Columns.Add(uecColVerPot)
        gridZone.Columns(i).Name = "colVerPot"

        ' All columns share one background colour. Text columns are left-aligned and numeric
        ' columns right-aligned.
        gridZone.Columns("colPiano").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colPiano").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridZone.Columns("colZona").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colZona").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridZone.Columns("colProgr").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colProgr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridZone.Columns("colTemp").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colTemp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridZone.Columns("colLungh").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colLungh").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridZone.Columns("colLargh").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colLargh").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridZone.Columns("colSup").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colSup").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridZone.Columns("colAlt").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colAlt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridZone.Columns("colFabb").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colFabb").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridZone.Columns("colPotSt").DefaultCellStyle.BackColor = Color.LemonChiffon
        gridZone.Columns("colPotSt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gridZone.Columns("colVerPot").DefaultCellStyle.BackColor = Color.LemonChiffon

        ' The grid is read-only with full-row selection and multi-select.
        gridZone.ReadOnly = True
        gridZone.AllowUserToAddRows = False
        gridZone.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        gridZone.AllowUserToAddRows = False
        gridZone.AllowUserToDeleteRows = False
        gridZone.AllowUserToOrderColumns = False
        gridZone.AllowUserToResizeColumns = True
        gridZone.AllowUserToResizeRows = False
        ' In virtual mode the grid stores no values, so every cell is fetched through
        ' CellValueNeeded from zone.
        gridZone.VirtualMode = True
        gridZone.MultiSelect = True
        setupGriglia = False
    End Sub

    ''' <summary>
    ''' Resets the rows, the list, the count and the cache before reloading, so a skipped or failed
    ''' load leaves an empty grid. Returns True when there is no database manager (res is never
    ''' changed) and False when the manager reports failure or throws.
    ''' </summary>
    Public Function LoadGrid() As Boolean
        Dim res As Boolean = True
        setupGriglia = True
        gridZone.Rows.Clear()
        zone.Clear()
        mNumRows = 0
        lastZonaData = Nothing
        If _ParentFrm.SqLiteDbManager IsNot Nothing Then
            Try
                ' The manager fills zone in place. Its return value decides whether the grid gets
                ' any rows.
                res = manager.LoadAllZoneInProgetto(zone, _ParentFrm.SqLiteDbManager)

                If (res = True) Then
                    mNumRows = zone.Count
                    ' In virtual mode, setting RowCount creates the rows and makes the grid
                    ' request values for the visible cells.
                    gridZone.RowCount = mNumRows
                End If
            Catch ex As Exception
                res = False
            End Try
        End If
        setupGriglia = False
        Return res
    End Function

    ''' <summary>
    ''' Maps the row index to an entry in zone and the column to a field by column Name. When
    ''' LoadZonaData returns Nothing, e.Value is not set for that cell.
    ''' </summary>
    Private Sub CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles gridZone.CellValueNeeded
        Dim zona As gridElementData = CType(zone(e.RowIndex), gridElementData)
        Dim SbZonaData As gridZonaData = LoadZonaData(zona)

        If Not (IsNothing(SbZonaData)) Then
            Select Case gridZone.Columns(e.ColumnIndex).Name
                Case "colPiano"
                    e.Value = SbZonaData.DescrPiano
                Case "colZona"
                    e.Value = SbZonaData.Zona
                Case "colProgr"
                    e.Value = SbZonaData.Progressivo
                Case "colSup"
                    e.Value = SbZonaData.Superficie
                Case "colAlt"
                    e.Value = SbZonaData.Altezza
                Case "colTemp"
                    e.Value = SbZonaData.Temperatura
                Case "colLungh"
                    e.Value = SbZonaData.Lunghezza
                Case "colLargh"
                    e.Value = SbZonaData.Larghezza
                Case "colFabb"
                    e.Value = SbZonaData.Fabbisogno
                Case "colPotSt"
                    e.Value = SbZonaData.PotStrisce
                Case "colVerPot"
                    e.Value = SbZonaData.VerificaPot
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns the cached row when both IDUnivoco and Piano match the last row loaded. Otherwise it
    ''' reads the row through the manager by zona.ID and decides the power check image. Any
    ''' exception yields Nothing, and a Nothing result never replaces the cache.
    ''' </summary>
    Private Function LoadZonaData(ByVal zona As gridElementData) As gridZonaData
        Dim SbZonaData As gridZonaData
        If Not (IsNothing(lastZonaData)) AndAlso lastZonaData.IDUnivoco = zona.IDUnivoco AndAlso lastZonaData.Piano = zona.Piano Then
            LoadZonaData = lastZonaData
            Exit Function
        End If
        SbZonaData = Nothing
        If _ParentFrm.SqLiteDbManager IsNot Nothing Then
            Try
                manager.LoadZonaData(zona.ID, _ParentFrm.SqLiteDbManager, SbZonaData)
                ' A red ball marks strip power below the requirement and a green ball marks
                ' anything else. For example, Fabbisogno 1200 with PotStrisce 1150 gives red,
                ' while 1200 with 1200 gives green because the comparison is strict.
                If SbZonaData.Fabbisogno > SbZonaData.PotStrisce Then   ' confronto fabbisogno con pot strisce
                    SbZonaData.VerificaPot = My.Resources.PallRosso
                Else
                    SbZonaData.VerificaPot = My.Resources.PallVerde
                End If
            Catch ex As Exception
                SbZonaData = Nothing
            End Try
        End If
        If Not (IsNothing(SbZonaData)) Then lastZonaData = SbZonaData
        Return SbZonaData
    End Function

    ''' <summary>
    ''' Returns 1 only when the type is zone terminals and the ID and floor pair is found in zone.
    ''' It returns 0 for any other type or when no match is found.
    ''' </summary>
    Public Function CanSelectNTT(ByVal nTTType As Integer, ByVal nTTDbcID As String, ByVal floorID As Integer) As Integer
        Dim res As Integer = 0
        Select Case nTTType
            Case enumTermoNTTType.TERMO_Zone_Terminali
                res = IIf(FindNTTInGrid(nTTDbcID, floorID) >= 0, 1, 0)
        End Select
        Return res
    End Function

    ''' <summary>
    ''' Linear search over zone that needs both the ID and the floor to match. It returns the
    ''' position of the first match, which is also the grid row index, or -1 when there is no match.
    ''' </summary>
    Public Function FindNTTInGrid(ID As String, ByVal floorID As Integer) As Integer
        FindNTTInGrid = -1
        Dim i As Integer = 0
        For Each zona As gridElementData In zone
            If zona.IDUnivoco = ID And zona.Piano = floorID Then
                FindNTTInGrid = i
                Exit Function
            End If
            i += 1
        Next
    End Function
    ''' <summary>
    ''' Selects the matching row and deselects every other row, then returns 1. When nothing matches
    ''' it returns 0 and leaves the selection unchanged. Each change to Selected can raise the
    ''' grid's SelectionChanged event.
    ''' </summary>
    Public Function SelectNTTInGrid(ID As String, ByVal floorID As Integer) As Integer
        SelectNTTInGrid = 0
        Dim i As Integer = FindNTTInGrid(ID, floorID)
        If i >= 0 Then
            For j As Integer = 0 To gridZone.Rows.Count - 1
                gridZone.Rows(j).Selected = (j = i)
            Next
            SelectNTTInGrid = 1
        End If
    End Function



    ''' <summary>
    ''' Deselects every row without clearing the results window directly. Any resulting
    ''' SelectionChanged event still passes through the PreserveNTTs check.
    ''' </summary>
    Public Sub RemoveSelection()
        For i As Integer = 0 To gridZone.Rows.Count - 1
            If gridZone.Rows(i).Selected Then
                gridZone.Rows(i).Selected = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the matching row to the current selection without clearing other rows. Only zone
    ''' terminal elements are handled, and any exception is discarded.
    ''' </summary>
    Public Sub SetSelectedNTT(_SelectedNTT As SelectedNTT)
        Dim i As Integer
        Try
            If Not (IsNothing(_SelectedNTT)) Then
                Select Case _SelectedNTT.NTTType
                    Case enumTermoNTTType.TERMO_Zone_Terminali
                        i = FindNTTInGrid(_SelectedNTT.NTTDbcID, _SelectedNTT.NTTFloorID)
                        If i >= 0 Then
                            PreserveSelection = 1
                            gridZone.Rows(i).Selected = True
                        End If
                End Select
            End If
        Catch ex As Exception
            ' not used 
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing while the results window is disabled or PreserveNTTs is non-zero. When rows are
    ''' selected it sends them as one Start, Add, End sequence and then calls SelectionChanged,
    ''' which sends them again through the parsed string path. An empty selection clears the
    ''' selection in the view.
    ''' </summary>
    Private Sub gridZone_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridZone.SelectionChanged
        If _ParentChild.Enabled Then
            Try

                If PreserveNTTs = 0 Then
                    ' zone selezionate su griglia ..
                    Dim selectedRows As DataGridViewSelectedRowCollection = gridZone.SelectedRows

                    If selectedRows.Count > 0 Then
                        _ParentChild.StartSelectNTTInView()
                        For Each zonaRow As DataGridViewRow In selectedRows
                            Dim zona As gridElementData = CType(zone(zonaRow.Index), gridElementData)
                            _ParentChild.AddNTTInView(zona.IDUnivoco, zona.Piano, zona.NTTType)
                        Next
                        _ParentChild.EndSelectNTTInView()
                        SelectionChanged()
                    Else
                        _ParentChild.ClearSelectedNTTInView()
                    End If
                End If


            Catch ex As Exception
                ' not used
            End Try
        End If
    End Sub

    ''' <summary>
    ''' With several selected rows, each index is parsed from the joined string and added inside one
    ''' Start and End pair. For example, "3;7;12" adds rows 3 and 7 in the loop and row 12 from the
    ''' remainder. A single row or no row goes to CheckSelectedRow with zoom 1.
    ''' </summary>
    Public Sub SelectionChanged()
        If _ParentChild.Enabled Then
            Dim rows As String = GetSelectedRows(";")
            If rows.Length > 0 Then
                If rows.Contains(";") Then
                    _ParentChild.StartSelectNTTInView()
                    Dim index As Integer = rows.IndexOf(";")
                    While index > 0
                        Dim row As String = rows.Substring(0, index)
                        rows = rows.Substring(index + 1)
                        Dim zona As gridElementData = CType(zone(CInt(row)), gridElementData)
                        Dim id As String = zona.IDUnivoco
                        Dim flID As Integer = zona.Piano
                        Dim nttType As Integer = zona.NTTType
                        _ParentChild.AddNTTInView(id, flID, nttType)
                        index = rows.IndexOf(";")
                    End While
                    If rows.Length > 0 Then
                        Dim zona As gridElementData = CType(zone(CInt(rows)), gridElementData)
                        Dim id As String = zona.IDUnivoco
                        Dim flID As Integer = zona.Piano
                        Dim nttType As Integer = zona.NTTType
                        _ParentChild.AddNTTInView(id, flID, nttType)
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
    ''' Counts the selected rows by walking the separators. For example, "3;7;12" counts 2 in the
    ''' loop and 1 for the remainder, giving 3. An empty string gives 0.
    ''' </summary>
    Public Function GetSelectedRows() As Integer
        Dim rows As String = GetSelectedRows(";")
        Dim cnt As Integer = 0
        If rows.Length > 0 Then
            Dim index As Integer = rows.IndexOf(";")
            While index > 0
                cnt += 1
                rows = rows.Substring(index + 1)
                index = rows.IndexOf(";")
            End While
            If rows.Length > 0 Then cnt += 1
        End If
        Return cnt
    End Function

    ''' <summary>
    ''' Callers parse the result as row indexes into zone, joined by the separator.
    ''' </summary>
    Public Function GetSelectedRows(separator As String) As String
        Return GetSelectedRows_(separator, gridZone)
    End Function

    ''' <summary>
    ''' Richiede selezione delle righe e scatena evento che richiama la selezione sulla finestra risultati
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CheckSelectedRow(ZoomNTT As Integer)
        Dim rows As String = GetSelectedRows(";")

        ' The comparison is equality, so only Ctrl held on its own turns zoom off. Ctrl with Shift
        ' does not.
        If Control.ModifierKeys = Keys.Control Then
            ZoomNTT = 0
        End If


        _ParentChild.StartSelectNTTInView()
        If rows.Length > 0 Then
            ' Stays True only when a single row is selected, so the remainder handled below is the
            ' first row and gets SelectNTTInView instead of AddNTTInView.
            Dim ris1RowSelection As Boolean = True
            If rows.Contains(";") Then
                ris1RowSelection = False
                Dim index As Integer = rows.IndexOf(";")
                Dim row As String = rows.Substring(0, index)
                rows = rows.Substring(index + 1)
                Dim zona As gridElementData = CType(zone(CInt(row)), gridElementData)
                Dim id As String = zona.IDUnivoco
                Dim flID As Integer = zona.Piano
                Dim nttType As Integer = zona.NTTType
                _ParentChild.SelectNTTInView(id, flID, nttType, ZoomNTT)
                index = rows.IndexOf(";")
                While index > 0
                    row = rows.Substring(0, index)
                    rows = rows.Substring(index + 1)
                    zona = CType(zone(CInt(row)), gridElementData)
                    id = zona.IDUnivoco
                    flID = zona.Piano
                    nttType = zona.NTTType
                    _ParentChild.AddNTTInView(id, flID, nttType)
                    index = rows.IndexOf(";")
                End While
            End If
            ' After the loop, rows holds the last index, or the only index when a single row is
            ' selected.
            If rows.Length > 0 Then
                Dim zona As gridElementData = CType(zone(CInt(rows)), gridElementData)
                Dim id As String = zona.IDUnivoco
                Dim flID As Integer = zona.Piano
                Dim nttType As Integer = zona.NTTType
                If ris1RowSelection = True Then
                    _ParentChild.SelectNTTInView(id, flID, nttType, ZoomNTT)
                Else
                    _ParentChild.AddNTTInView(id, flID, nttType)
                End If
            End If
        Else
            _ParentChild.ResetSelectionInView()
        End If
        _ParentChild.EndSelectNTTInView()
    End Sub

    ''' <summary>
    ''' mostra gli accessori delle zone selezionate
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub gridZone_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridZone.CellDoubleClick
        ' A header double-click reports RowIndex -1 and is skipped.
        If e.RowIndex >= 0 Then OpenAccessoriZona(e.RowIndex)

    End Sub
    ''' <summary>
    ''' Opens the dialog only when exactly one row is selected. Multiple selections do nothing.
    ''' </summary>
    Public Sub ShowAccessoriZona()
        ' 1 riga alla volta
        Dim selectedRows As DataGridViewSelectedRowCollection = gridZone.SelectedRows

        If selectedRows.Count = 1 Then
            OpenAccessoriZona(selectedRows(0).Index)
        End If

    End Sub

    ''' <summary>
    ''' Opens the detail dialog modally for one row, giving it both the archive and the working
    ''' database. Once the dialog closes, the results window is marked modified if any zone changed.
    ''' The grid itself is not reloaded here.
    ''' </summary>
    Private Sub OpenAccessoriZona(ByVal zonaRow As Integer)
        Dim FrmDettagliZona As New dlgDettagliZona
        With FrmDettagliZona
            .ParentChild = Me
            .zonaRow = zonaRow
            .archDatabaseProvider = _ParentFrm.SqLiteDbManagerArchivio
            .workDatabaseProvider = _ParentFrm.SqLiteDbManager

            .ShowDialog()

            If .AnyZonaModified Then
                _ParentChild.Modified = True
            End If
        End With
    End Sub


End Class
End Namespace
