' Shows every pipe section of a network as one row of a virtual-mode grid and keeps the row
' selection in step with the parent results view. LoadGrid fills _tratti with one gridElementData
' per row from the Rete and sets the row count. The grid then asks CellValueNeeded for each cell,
' which gets full section data through LoadTrattoData and its one-entry cache. Selected rows are
' sent to ParentChild in Start/Add/End batches, and SetSelectedNTT and SelectNTTInGrid select rows
' from outside. The DN column is the only editable one: picking a pipe calls Rete.CambiaDNTratto
' and marks the parent as modified. ParentMDI must be set before Load, because SetupGrid reads the
' pipe archive through it.
Imports System.ComponentModel
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.My.Resources
Imports Valvano.EcBase
Imports mdStrutture

Namespace Forms
Public Class frmRisTrattiTAB
  ''' <summary>
  ''' Gives CaricaDiametriPossibili the archive database manager, so it must be set before SetupGrid
  ''' runs, which happens on Load.
  ''' </summary>
  Private _ParentFrm As FrmMdi2014 = Nothing
  ''' <summary>
  ''' Receives the selection in the view; the selection handlers read its Enabled property, so it
  ''' must be set before any row is selected.
  ''' </summary>
  Private _ParentChild As frmRisultati = Nothing
  Private uecColPiano As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColNodoIn As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColNodoOut As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColLungh As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColDNTubo As System.Windows.Forms.DataGridViewComboBoxColumn
  Private uecColDescrTubo As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColPort As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColVel As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColDPTubo As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColDPAccid As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColDPBil As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColDPValle As System.Windows.Forms.DataGridViewTextBoxColumn
  Private uecColDPTerminale As System.Windows.Forms.DataGridViewTextBoxColumn
  ''' <summary>
  ''' Holds one gridElementData per grid row, in row order; every handler uses a row index directly
  ''' as an index into this list.
  ''' </summary>
  Dim _tratti As New ArrayList
  ''' <summary>
  ''' One-entry cache of the last section data read from the network. LoadGrid, a DN change and
  ''' AggiornaGriglia clear it.
  ''' </summary>
  Dim lastTrattoData As gridTrattoData = Nothing
  Private _rete As Rete = Nothing
  Private mNumRows As Integer = 0
  ''' <summary>
  ''' Set to True while SetupGrid or LoadGrid rebuild columns or rows, and back to False when they
  ''' finish.
  ''' </summary>
  Private setupGriglia As Boolean = True
  ''' <summary>
  ''' SetSelectedNTT sets this to 1 whenever it selects a row.
  ''' </summary>
  Public PreserveSelection As Integer
  ''' <summary>
  ''' While this is non-zero, grid selection changes are not sent to ParentChild.
  ''' </summary>
  Public PreserveNTTs As Integer = 0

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

  Private Sub frmTrattiTAB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    SetupGrid()
  End Sub

  ''' <summary>
  ''' Rebuilds all columns from scratch; clearing the columns also drops the rows. In virtual mode
  ''' the grid stores no values, so the column names given below are the keys that CellValueNeeded,
  ''' CellFormatting and EditingControlShowing match on.
  ''' </summary>
  Public Sub SetupGrid()
    setupGriglia = True
    gridTratti.RowHeadersVisible = False
    Dim i As Integer

    setupGriglia = True
    gridTratti.Columns.Clear()
    gridTratti.Rows.Clear()

    ' Inizializzazione oggetti di colonna
    uecColPiano = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColNodoIn = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColNodoOut = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColLungh = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColDNTubo = New System.Windows.Forms.DataGridViewComboBoxColumn
    uecColDescrTubo = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColPort = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColVel = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColDPTubo = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColDPAccid = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColDPBil = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColDPValle = New System.Windows.Forms.DataGridViewTextBoxColumn
    uecColDPTerminale = New System.Windows.Forms.DataGridViewTextBoxColumn

    ' Inizializzazione combo DN
    uecColDNTubo.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
    ' ValueMember is IDTubo, so a DN cell holds a pipe ID and the list shows that pipe's DN.
    uecColDNTubo.DataPropertyName = "IDtubo"
    uecColDNTubo.DisplayMember = "DNTubo"
    uecColDNTubo.ValueMember = "IDTubo"
    ' The first list is for group 1. EditingControlShowing replaces it with the group of the row
    ' being edited.
    uecColDNTubo.DataSource = CaricaDiametriPossibili(1)

    ' Intestazioni delle colonne
    uecColPiano.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColNodoIn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColNodoOut.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColDNTubo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColDescrTubo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColLungh.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColPort.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColVel.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColDPTubo.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColDPAccid.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColDPBil.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColDPValle.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
    uecColDPTerminale.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    uecColPiano.HeaderText = ECStringFormat(strLab_Piano)
    uecColNodoIn.HeaderText = ECStringFormat(strLab_NodoIniziale)
    uecColNodoOut.HeaderText = ECStringFormat(strLab_NodoFinale)
    ' Units go on a second header line, after the translated label.
    uecColLungh.HeaderText = ECStringFormat(strLab_Lunghezza) & ControlChars.NewLine & "[" & "m" & "]"
    uecColDNTubo.HeaderText = ECStringFormat("DN")
    uecColDescrTubo.HeaderText = ECStringFormat(strValTubazione)
    uecColPort.HeaderText = ECStringFormat(strLab_Portata) & ControlChars.NewLine & "[" & "kg/h" & "]"
    uecColVel.HeaderText = ECStringFormat(strLab_Velocita) & ControlChars.NewLine & "[" & "m/s" & "]"
    uecColDPTubo.HeaderText = ECStringFormat(strLab_DpTratto) & ControlChars.NewLine & "[" & "daPa" & "]"
    uecColDPAccid.HeaderText = ECStringFormat(strLab_DpCurve) & ControlChars.NewLine & "[" & "daPa" & "]"
    uecColDPBil.HeaderText = ECStringFormat(strLab_DpBil) & ControlChars.NewLine & "[" & "daPa" & "]"
    uecColDPValle.HeaderText = ECStringFormat(strLab_DpValle) & ControlChars.NewLine & "[" & "daPa" & "]"
    uecColDPTerminale.HeaderText = ECStringFormat(strLab_DpTerminale) & ControlChars.NewLine & "[" & "daPa" & "]"

    ' Add returns the new column's index, and that index is used to name the column. DPTerm is
    ' added before DPBil and DPValle, so the on-screen order differs from the declaration order.
    With Me.gridTratti.Columns
      i = .Add(uecColPiano)
      .Item(i).Name = "colPiano"
      i = .Add(uecColNodoIn)
      .Item(i).Name = "colNodoIn"
      i = .Add(uecColNodoOut)
      .Item(i).Name = "colNodoOut"
      i = .Add(uecColLungh)
      .Item(i).Name = "colLungh"
      i = .Add(uecColDNTubo)
      .Item(i).Name = "colDNTubo"
      i = .Add(uecColDescrTubo)
      .Item(i).Name = "colDescrTubo"
      i = .Add(uecColPort)
      .Item(i).Name = "colPort"
      i = .Add(uecColVel)
      .Item(i).Name = "colVel"
      i = .Add(uecColDPTubo)
      .Item(i).Name = "colDPTubo"
      i = .Add(uecColDPAccid)
      .Item(i).Name = "colDPAccid"
      i = .Add(uecColDPTerminale)
      .Item(i).Name = "colDPTerm"
      i = .Add(uecColDPBil)
      .Item(i).Name = "colDPBil"
      i = .Add(uecColDPValle)
      .Item(i).Name = "colDPValle"

    End With

    ' Read-only columns use a LemonChiffon background; only colDNTubo is left editable and white.
    Me.gridTratti.Columns("colPiano").ReadOnly = True
    Me.gridTratti.Columns("colPiano").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colPiano").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    Me.gridTratti.Columns("colNodoIn").ReadOnly = True
    Me.gridTratti.Columns("colNodoIn").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colNodoIn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    Me.gridTratti.Columns("colNodoOut").ReadOnly = True
    Me.gridTratti.Columns("colNodoOut").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colNodoOut").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    Me.gridTratti.Columns("colLungh").ReadOnly = True
    Me.gridTratti.Columns("colLungh").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colLungh").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Me.gridTratti.Columns("colDNTubo").ReadOnly = False
    Me.gridTratti.Columns("colDNTubo").DefaultCellStyle.BackColor = Color.White
    Me.gridTratti.Columns("colDNTubo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    Me.gridTratti.Columns("colDescrTubo").ReadOnly = True
    Me.gridTratti.Columns("colDescrTubo").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colDescrTubo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    Me.gridTratti.Columns("colPort").ReadOnly = True
    Me.gridTratti.Columns("colPort").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colPort").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Me.gridTratti.Columns("colVel").ReadOnly = True
    Me.gridTratti.Columns("colVel").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colVel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Me.gridTratti.Columns("colDPTubo").ReadOnly = True
    Me.gridTratti.Columns("colDPTubo").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colDPTubo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Me.gridTratti.Columns("colDPAccid").ReadOnly = True
    Me.gridTratti.Columns("colDPAccid").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colDPAccid").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Me.gridTratti.Columns("colDPBil").ReadOnly = True
    Me.gridTratti.Columns("colDPBil").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colDPBil").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Me.gridTratti.Columns("colDPValle").ReadOnly = True
    Me.gridTratti.Columns("colDPValle").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colDPValle").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    Me.gridTratti.Columns("colDPTerm").ReadOnly = True
    Me.gridTratti.Columns("colDPTerm").DefaultCellStyle.BackColor = Color.LemonChiffon
    Me.gridTratti.Columns("colDPTerm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    ' The grid itself must be editable so the DN column can open its combo; the column-level
    ' ReadOnly flags lock every other column.
    Me.gridTratti.ReadOnly = False
    Me.gridTratti.AllowUserToAddRows = False
    Me.gridTratti.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    Me.gridTratti.AllowUserToAddRows = False
    Me.gridTratti.AllowUserToDeleteRows = False
    Me.gridTratti.AllowUserToOrderColumns = False
    Me.gridTratti.AllowUserToResizeColumns = True
    Me.gridTratti.AllowUserToResizeRows = False
    ' With VirtualMode set, every cell value comes from CellValueNeeded, using _tratti as the row
    ' source.
    Me.gridTratti.VirtualMode = True

    ' Several rows can be selected at once; SelectionChanged sends them to the view as one batch.
    Me.gridTratti.MultiSelect = True
    setupGriglia = False
  End Sub

  ''' <summary>
  ''' Builds the list of (pipe ID, DN) pairs for one pipe group, read from the archive in the
  ''' configured language. If the archive does not load, the list is returned empty and the combo
  ''' offers no choices.
  ''' </summary>
  Public Function CaricaDiametriPossibili(ByVal Gruppo As Integer) As BindingList(Of cmbDNTubo)
    Dim Language As String
    Dim cmbBind As New BindingList(Of cmbDNTubo)
    Dim _newtubo As cmbDNTubo
    Dim _TubiGruppo As List(Of DatiTecniciTubazione)
    Dim tubo As DatiTecniciTubazione
    Dim tubazioni As New ArchivioTubazioniManager

    Language = IniGetLanguage()

    If tubazioni.LoadModelliTubazioni(Language, _ParentFrm.SqLiteDbManagerArchivio) Then
      ' The manager's default indexer returns the pipes of the requested group.
      _TubiGruppo = tubazioni(Gruppo)
      For Each tubo In _TubiGruppo
        _newtubo = New cmbDNTubo(tubo.IDDatiTubo, tubo.DNom)
        cmbBind.Add(_newtubo)
      Next
    End If

    Return cmbBind
  End Function

  ''' <summary>
  ''' Returns the result of Rete.LoadAllTrattiRete, False if it throws, and True for a Nothing
  ''' network, which leaves the grid empty. For example, a network with 3 sections fills _tratti
  ''' with 3 entries, and the grid then asks values for rows 0 to 2.
  ''' </summary>
  Public Function LoadGrid(ByVal rete As Rete) As Boolean
    Dim res As Boolean = True
    setupGriglia = True
    ' State is cleared before loading (an edit in progress is dropped), so a failed or throwing
    ' load leaves an empty grid and no network rather than stale rows.
    _rete = Nothing
    gridTratti.CancelEdit()
    gridTratti.Rows.Clear()
    _tratti.Clear()
    mNumRows = 0
    lastTrattoData = Nothing
    If Not rete Is Nothing Then
      Try
        res = rete.LoadAllTrattiRete(_tratti)
        If res Then
          ' The network is kept only after a successful load, so LoadTrattoData returns Nothing
          ' for every row while it is unset.
          _rete = rete
          mNumRows = _tratti.Count
          ' Setting RowCount creates the virtual rows and makes the grid start requesting cell
          ' values.
          gridTratti.RowCount = mNumRows
        End If
      Catch ex As Exception
        res = False
      End Try
    End If
    setupGriglia = False
    Return res
  End Function

  ''' <summary>
  ''' Runs for every visible cell. Cells of the same row hit the LoadTrattoData cache, so the
  ''' network is normally queried once per row. If the section data cannot be loaded, the cell stays
  ''' empty.
  ''' </summary>
  Private Sub CellValueNeeded(sender As Object, e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles gridTratti.CellValueNeeded
    Dim _data As gridElementData = _tratti.Item(e.RowIndex)
    Dim _dataTratto As gridTrattoData

    _dataTratto = LoadTrattoData(_data)
    If Not IsNothing(_dataTratto) Then
      Select Case gridTratti.Columns(e.ColumnIndex).Name
        Case "colPiano" : e.Value = _dataTratto.DescrPiano
        ' A node that is also a terminal gets the terminal number added in brackets, so node 12
        ' with terminal "T3" shows "12 (T3)".
        Case "colNodoIn" : e.Value = _dataTratto.NodoIn.ToString
          If Not (_dataTratto.NumTerminaleIN Is Nothing) AndAlso _dataTratto.NumTerminaleIN.Length > 0 Then
            e.Value += " (" + _dataTratto.NumTerminaleIN + ")"
          End If
        Case "colNodoOut" : e.Value = _dataTratto.NodoOut.ToString
          If Not (_dataTratto.NumTerminaleOUT Is Nothing) AndAlso _dataTratto.NumTerminaleOUT.Length > 0 Then
            e.Value += " (" + _dataTratto.NumTerminaleOUT + ")"
          End If
        Case "colLungh" : e.Value = _dataTratto.Lunghezza
        Case "colDescrTubo" : e.Value = _dataTratto.DescrTubo
        ' The cell gets the pipe ID; CellFormatting turns it into the DN text.
        Case "colDNTubo" : e.Value = _dataTratto.IDtubo
        Case "colPort" : e.Value = _dataTratto.Portata
        Case "colVel" : e.Value = _dataTratto.Velocita
        Case "colDPTubo" : e.Value = _dataTratto.DPTubo
        Case "colDPAccid" : e.Value = _dataTratto.DPAccid
        Case "colDPBil" : e.Value = _dataTratto.DPBil
        Case "colDPValle" : e.Value = _dataTratto.DPValle
        Case "colDPTerm" : e.Value = _dataTratto.DPTerminale
      End Select
    End If
  End Sub

  ''' <summary>
  ''' The cache is matched on both IDUnivoco and Piano, while the load itself uses tratto.ID. A
  ''' failed or throwing load returns Nothing and leaves the cache unchanged, so the next request
  ''' for that row tries again.
  ''' </summary>
  Private Function LoadTrattoData(ByVal tratto As gridElementData) As gridTrattoData
    Dim funcResult As gridTrattoData

    If Not IsNothing(lastTrattoData) AndAlso lastTrattoData.IDUnivoco = tratto.IDUnivoco AndAlso lastTrattoData.Piano = tratto.Piano Then
      funcResult = lastTrattoData
    Else
      Dim _data As New gridTrattoData
      If Not _rete Is Nothing Then
        Try
          If Not _rete.LoadTrattoData(tratto.ID, _data) Then
            _data = Nothing
          End If
        Catch ex As Exception
          _data = Nothing
        End Try
      End If
      If Not IsNothing(_data) Then lastTrattoData = _data
      funcResult = _data
    End If

    Return funcResult
  End Function

  ''' <summary>
  ''' Returns 1 when the type falls between TERMO_Tratto_Mandata and TERMO_Tratto_Ramo_Ritorno in
  ''' enum order and the section is listed in the grid; any other type gives 0.
  ''' </summary>
  Public Function CanSelectNTT(ByVal nTTType As Integer, ByVal nTTDbcID As String, ByVal floorID As Integer) As Integer
    Dim funcResult As Integer = 0
    Select Case nTTType
      Case enumTermoNTTType.TERMO_Tratto_Mandata To enumTermoNTTType.TERMO_Tratto_Ramo_Ritorno
        funcResult = IIf(FindNTTInGrid(nTTDbcID, floorID) >= 0, 1, 0)
      Case Else ' non selezionabile nello spaccato corrente
    End Select
    Return funcResult
  End Function

  ''' <summary>
  ''' Linear search over _tratti. The first entry matching both the unique ID and the floor wins,
  ''' and its list index is also its row index; -1 means not found.
  ''' </summary>
  Public Function FindNTTInGrid(ByVal ID As String, ByVal floorID As Integer) As Integer
    Dim funcResult As Integer = -1
    Dim _data As gridElementData
    Dim i As Integer = 0
    For Each item As Object In _tratti
      _data = CType(item, gridElementData)
      If _data.IDUnivoco = ID And _data.Piano = floorID Then
        funcResult = i
        Exit For
      End If
      i += 1
    Next

    Return funcResult
  End Function

  ''' <summary>
  ''' Selects only the matching row and clears every other row, returning 1 if found and 0 if not.
  ''' Each change can raise SelectionChanged, which passes the selection to the view unless
  ''' PreserveNTTs is non-zero.
  ''' </summary>
  Public Function SelectNTTInGrid(ByVal ID As String, ByVal floorID As Integer) As Integer
    Dim funcResult As Integer = 0
    Dim i As Integer
    Dim sel As Integer

    sel = FindNTTInGrid(ID, floorID)
    If sel >= 0 Then
      For i = 0 To gridTratti.Rows.Count - 1
        gridTratti.Rows(i).Selected = (i = sel)
      Next
      funcResult = 1
    End If

    Return funcResult
  End Function

  Public Sub RemoveSelection()
    Dim nttRow As DataGridViewRow
    For i As Integer = 0 To gridTratti.Rows.Count - 1
      nttRow = gridTratti.Rows(i)
      If nttRow.Selected Then nttRow.Selected = False
    Next
  End Sub

  ''' <summary>
  ''' Adds the matching row to the current selection without clearing other rows. Types outside the
  ''' section range are ignored, and any exception is swallowed.
  ''' </summary>
  Public Sub SetSelectedNTT(ByVal _SelectedNTT As SelectedNTT)
    Dim result As Integer

    Try
      If Not IsNothing(_SelectedNTT) Then
        Select Case _SelectedNTT.NTTType
          Case enumTermoNTTType.TERMO_Tratto_Mandata To enumTermoNTTType.TERMO_Tratto_Ramo_Ritorno
            result = FindNTTInGrid(_SelectedNTT.NTTDbcID, _SelectedNTT.NTTFloorID)
            If result >= 0 Then
              PreserveSelection = 1
              gridTratti.Rows(result).Selected = True
            End If

          Case Else ' non gestito
        End Select
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' When PreserveNTTs is 0, rebuilds the view selection from every selected row in one
  ''' Start/Add/End batch, then runs SelectionChanged, which sends the selection again from the
  ''' index string. With no rows selected, the view selection is cleared. Exceptions are swallowed.
  ''' </summary>
  Private Sub gridTratti_SelectionChanged(sender As Object, e As EventArgs) Handles gridTratti.SelectionChanged
    Dim sr As DataGridViewSelectedRowCollection
    If _ParentChild.Enabled Then
      Try
        If PreserveNTTs = 0 Then
          sr = gridTratti.SelectedRows
          If sr.Count > 0 Then
            _ParentChild.StartSelectNTTInView()
            For Each nttRow As DataGridViewRow In sr
              Dim _data As gridElementData = _tratti.Item(nttRow.Index)
              _ParentChild.AddNTTInView(_data.IDUnivoco, _data.Piano, _data.NTTType)
            Next
            _ParentChild.EndSelectNTTInView()
            SelectionChanged()
          Else
            _ParentChild.ClearSelectedNTTInView()
          End If
        End If
      Catch ex As Exception
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Reads the selected row indexes as one semicolon-separated string. With several indexes, for
  ''' example "2;5;7", the loop adds rows 2 and 5, and the remainder "7" is added after the loop. A
  ''' single index or an empty string goes to CheckSelectedRow.
  ''' </summary>
  Public Sub SelectionChanged()
    Dim sel_nodes As String
    Dim _value As String
    Dim _data As gridElementData
    Dim _ID As String
    Dim _floor As Integer
    Dim _nTTType As Integer
    Dim pos As Integer

    If _ParentChild.Enabled Then
      sel_nodes = GetSelectedRows(";")

      If sel_nodes.Length > 0 Then
        If sel_nodes.Contains(";") Then
          _ParentChild.StartSelectNTTInView()
          Do
            pos = sel_nodes.IndexOf(";")
            ' The loop stops when no separator is left, so the last index remains in sel_nodes for
            ' the step below.
            If pos > 0 Then
              _value = sel_nodes.Substring(0, pos)
              sel_nodes = sel_nodes.Substring(pos + 1)
              _data = _tratti.Item(CInt(_value))
              _ID = _data.IDUnivoco
              _floor = _data.Piano
              _nTTType = _data.NTTType
              _ParentChild.AddNTTInView(_ID, _floor, _nTTType)
            End If
          Loop While pos > 0
          If sel_nodes.Length > 0 Then
            _data = _tratti.Item(CInt(sel_nodes))
            _ID = _data.IDUnivoco
            _floor = _data.Piano
            _nTTType = _data.NTTType
            _ParentChild.AddNTTInView(_ID, _floor, _nTTType)
          End If
          _ParentChild.EndSelectNTTInView()
        Else
          CheckSelectedRow()
        End If
      Else
        CheckSelectedRow()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Counts the indexes in the selection string. For "2;5;7" the loop counts 2 and the non-empty
  ''' remainder adds 1, giving 3; an empty string gives 0.
  ''' </summary>
  Public Function GetSelectedRows() As Integer
    Dim result As Integer = 0
    Dim _value = GetSelectedRows(";")
    If _value.Length > 0 Then
      Dim pos As Integer = _value.IndexOf(";")
      Do While pos > 0
        result += 1
        _value = _value.Substring(pos + 1)
        pos = _value.IndexOf(";")
      Loop
      If _value.Length > 0 Then result += 1
    End If
    Return result
  End Function

  Public Function GetSelectedRows(ByVal separator As String) As String
    Return GetSelectedRows_(separator, gridTratti)
  End Function

  ''' <summary>
  ''' Uses SelectNTTInView, which takes the zoom flag, for the first selected row and AddNTTInView
  ''' for the rest. Holding Ctrl turns zoom off. For "4" row 4 is selected with zoom; for "4;9" row
  ''' 4 is selected and row 9 added. No selection resets the view.
  ''' </summary>
  Public Sub CheckSelectedRow(Optional ByVal ZoomNTT As Integer = 1)
    Dim _value As String = GetSelectedRows(";")
    If Control.ModifierKeys = Keys.Control Then
      ZoomNTT = 0
    End If
    _ParentChild.StartSelectNTTInView()
    If _value.Length > 0 Then
      Dim bSingleNTT As Boolean = True
      If _value.Contains(";") Then
        bSingleNTT = False
        Dim pos As Integer = _value.IndexOf(";")
        Dim currstr As String = _value.Substring(0, pos)
        _value = _value.Substring(pos + 1)
        Dim _data As gridElementData = _tratti.Item(CInt(currstr))
        Dim _ID As String = _data.IDUnivoco
        Dim _floor As Integer = _data.Piano
        Dim _nTTType As Integer = _data.NTTType
        _ParentChild.SelectNTTInView(_ID, _floor, _nTTType, ZoomNTT)

        pos = _value.IndexOf(";")
        Do While pos > 0
          currstr = _value.Substring(0, pos)
          _value = _value.Substring(pos + 1)
          _data = _tratti.Item(CInt(currstr))
          _ID = _data.IDUnivoco
          _floor = _data.Piano
          _nTTType = _data.NTTType
          _ParentChild.AddNTTInView(_ID, _floor, _nTTType)
          pos = _value.IndexOf(";")
        Loop
      End If
      If _value.Length > 0 Then
        Dim _data As gridElementData = _tratti.Item(CInt(_value))
        Dim _ID As String = _data.IDUnivoco
        Dim _floor As Integer = _data.Piano
        Dim _nTTType As Integer = _data.NTTType
        If bSingleNTT Then
          _ParentChild.SelectNTTInView(_ID, _floor, _nTTType, ZoomNTT)
        Else
          _ParentChild.AddNTTInView(_ID, _floor, _nTTType)
        End If
      End If
    Else
      _ParentChild.ResetSelectionInView()
    End If
    _ParentChild.EndSelectNTTInView()
  End Sub

  ''' <summary>
  ''' Runs on every index change of the DN combo. A successful change clears the cache, so the row
  ''' is read again from the network, and flags the results form as modified.
  ''' </summary>
  Private Sub cmbDN_SelectedIndexChanged(sender As Object, e As EventArgs)
    ' The section is taken from the row of the current cell, the row being edited, which need not
    ' be the first of several selected rows.
    Dim _data As gridElementData = _tratti.Item(gridTratti.CurrentCell.RowIndex)
    If Not IsNothing(_data) Then
      Dim cmb As ComboBox = sender
      If cmb.SelectedIndex >= 0 Then
        Dim _tubo As cmbDNTubo = cmb.SelectedItem
        If _rete.CambiaDNTratto(_data.IDUnivoco, _data.Piano, _tubo.IDTubo) Then
          lastTrattoData = Nothing
          _ParentChild.Modified = True
        End If
      End If
    End If
  End Sub

  Private Sub gridTratti_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles gridTratti.EditingControlShowing
    If gridTratti.Columns(gridTratti.CurrentCell.ColumnIndex).Name = "colDNTubo" Then
      Dim cmb As ComboBox = TryCast(e.Control, ComboBox)

      If Not (cmb Is Nothing) Then

        'Remove an existing event-handler, if present, to avoid adding multiple handlers when the editing control is reused.
        RemoveHandler cmb.SelectedIndexChanged, AddressOf cmbDN_SelectedIndexChanged

        ' Section data comes through the cache, so opening the editor normally does not query the
        ' network again.
        Dim editedTratto As gridTrattoData = LoadTrattoData(_tratti.Item(gridTratti.CurrentCell.RowIndex))
        If Not IsNothing(editedTratto) Then
          If editedTratto.Gruppo > 0 Then
            ' The combo list is reloaded for the pipe group of the row being edited. A group of 0
            ' keeps the list already bound.
            uecColDNTubo.DataSource = CaricaDiametriPossibili(editedTratto.Gruppo)
          End If
          ' The list opens on the pipe of the section.
          cmb.SelectedValue = editedTratto.IDtubo
        End If

        ' The handler is attached only after SelectedValue is set, so placing the list on the
        ' current pipe does not count as a DN change.
        AddHandler cmb.SelectedIndexChanged, AddressOf cmbDN_SelectedIndexChanged

        ' The editor uses the grid's default background, not the column style.
        e.CellStyle.BackColor = gridTratti.DefaultCellStyle.BackColor

      End If
    End If
  End Sub

  ''' <summary>
  ''' Drops the cached section so the next value requests read fresh data, and moves the current
  ''' cell to the top-left cell when there are rows.
  ''' </summary>
  Public Sub AggiornaGriglia()
    lastTrattoData = Nothing
    If gridTratti.Rows.Count > 0 Then
      gridTratti.CurrentCell = gridTratti(0, 0)
    End If
  End Sub

  ''' <summary>
  ''' The DN cell holds the pipe ID and shows the diameter of that pipe in the DN list.
  ''' </summary>
  Private Sub gridTratti_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles gridTratti.CellFormatting
    ' Searches the current DN list for the cell's pipe ID; for example, an ID whose entry has DN
    ' "25" shows "25". If the ID is not in the list bound at that moment, the raw ID is left as
    ' the value.
    If gridTratti.Columns(e.ColumnIndex).Name = "colDNTubo" AndAlso uecColDNTubo.DataSource IsNot Nothing Then
      For Each tubo As cmbDNTubo In CType(uecColDNTubo.DataSource, BindingList(Of cmbDNTubo))
        If tubo.IDTubo.Equals(e.Value) Then
          e.Value = tubo.DNTubo
          e.FormattingApplied = True
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Handling the event with an empty body stops the grid from showing its default error dialog,
  ''' for example when a DN cell holds an ID that is not in the bound list.
  ''' </summary>
  Private Sub gridTratti_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles gridTratti.DataError
  End Sub

End Class
End Namespace
