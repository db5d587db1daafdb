' A dialog that shows one zone at a time, with its number and description and its strip model, all
' read from the work database. For that zone the user ticks accessory categories and types their
' quantities. The categories come from the archive database, filtered by the technical data group
' of the zone's strips and by the active price list setting. They are held as clsCategoriaAcc
' objects in a BindingSource bound to the grid. Before the form loads, the caller sets ParentChild
' or ParentConfigTab, both database providers and zonaRow; each zone ID is looked up from the
' parent's list at zonaRow. Edits only raise flags, and SaveZonaAccessories writes them back by
' deleting and reinserting the zone's rows, both before moving to another zone and on closing.
Imports CALDATO.Termostrisce.UI.Modules

Namespace Forms
Public Class dlgDettagliZona

  ''' <summary>
  ''' One grid row: an accessory category with its selection state and quantity. Clearing the
  ''' selection zeroes the quantity, and the ACC_CATEGORY_INSULATION_40 category never keeps a
  ''' quantity other than 0.
  ''' </summary>
  Private Class clsCategoriaAcc
    Private _ID As Integer
    Private _Description As String
    Private _UM As String
    Private _selected As Boolean
    Private _quantity As Double

    Public Sub New()
      _ID = 0
      _Description = ""
      _UM = ""
      _selected = False
      _quantity = 0
    End Sub

    Public Property ID() As Integer
      Get
        Return _ID
      End Get
      Set(ByVal Value As Integer)
        _ID = Value
      End Set
    End Property

    Public Property Description() As String
      Get
        Return _Description
      End Get
      Set(ByVal Value As String)
        _Description = Value
      End Set
    End Property

    Public Property UM() As String
      Get
        Return _UM
      End Get
      Set(ByVal Value As String)
        _UM = Value
      End Set
    End Property

    ''' <summary>
    ''' Turning the selection off also zeroes the quantity, so an unticked row can never carry a
    ''' leftover value into a save.
    ''' </summary>
    Public Property Selected() As Boolean
      Get
        Return _selected
      End Get
      Set(ByVal Value As Boolean)
        _selected = Value
        If Not _selected Then
          _quantity = 0
        End If
      End Set
    End Property

    ''' <summary>
    ''' The quantity is typed as text so the grid's text column can show it. The getter returns ""
    ''' for unselected rows, "-" for the ACC_CATEGORY_INSULATION_40 category, and otherwise the
    ''' number as text; for example, selected ID 3 with 2.5 gives "2.5".
    ''' </summary>
    Public Property Quantity() As String
      Get
        Dim s As String = ""
        If _selected Then
          If _ID <> Modules.SbConstants.ACC_CATEGORY_INSULATION_40 Then
            s = _quantity.ToString
          Else
            s = "-"
          End If
        End If
        Return s
      End Get
      Set(ByVal Value As String)
        If _ID <> Modules.SbConstants.ACC_CATEGORY_INSULATION_40 Then
          Try
            ' The implicit String-to-Double conversion throws on text that does not parse; the
            ' exception is swallowed, so the previous quantity stays.
            _quantity = Value
          Catch ex As Exception
          End Try
        Else
          _quantity = 0
        End If
      End Set
    End Property

    ''' <summary>
    ''' Gives the raw number used when saving. Unlike Quantity, it ignores the selection state.
    ''' </summary>
    Public ReadOnly Property dblQuantity() As Double
      Get
        Return _quantity
      End Get
    End Property

  End Class

  ''' <summary>
  ''' Only one parent is expected. Every zone lookup tests _ParentChild first and otherwise uses
  ''' _ParentConfigTab, which must then be set.
  ''' </summary>
  Private _ParentChild As frmRisZoneTAB = Nothing
  Private _ParentConfigTab As frmConfiguratoreTabellare = Nothing
  Private _archDatabaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider = Nothing
  Private _workDatabaseProvider As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider = Nothing
  ''' <summary>
  ''' Decides whether SaveZonaAccessories writes anything for the current zone; a successful save or
  ''' a zone change clears it. bAnyZonaModified is never cleared, so AnyZonaModified reports edits
  ''' made anywhere during the dialog's life.
  ''' </summary>
  Private bCurZonaModified As Boolean = False
  Private bAnyZonaModified As Boolean = False
  ''' <summary>
  ''' Grid row indexes map directly to item indexes here, and the cell event handlers rely on that.
  ''' </summary>
  Private WithEvents _bsAccessori As New BindingSource

  ''' <summary>
  ''' Index of the current zone in the parent's grid. It is also used to index zoneList or
  ''' grdZone.DataSource, so those must share the grid's row order.
  ''' </summary>
  Private _zonaRow As Integer = 0

  Public ReadOnly Property AnyZonaModified() As Boolean
    Get
      Return bAnyZonaModified
    End Get
  End Property

  Public WriteOnly Property ParentConfigTab() As frmConfiguratoreTabellare
    Set(ByVal Value As frmConfiguratoreTabellare)
      _ParentConfigTab = Value
    End Set
  End Property

  Public WriteOnly Property ParentChild() As frmRisZoneTAB
    Set(ByVal Value As frmRisZoneTAB)
      _ParentChild = Value
    End Set
  End Property


  Public WriteOnly Property zonaRow() As Integer
    Set(ByVal Value As Integer)
      _zonaRow = Value
    End Set
  End Property

  ''' <summary>
  ''' Imposta il database provider da utilizzare per l'accesso al database di archivio
  ''' </summary>
  ''' <remarks></remarks>
  Public WriteOnly Property archDatabaseProvider() As Services.SqlDatabaseProvider
    Set(ByVal value As Services.SqlDatabaseProvider)
      _archDatabaseProvider = value
    End Set
  End Property

  ''' <summary>
  ''' Imposta il database provider da utilizzare per l'accesso al database di lavoro
  ''' </summary>
  ''' <remarks></remarks>
  Public WriteOnly Property workDatabaseProvider() As Services.SqlDatabaseProvider
    Set(ByVal value As Services.SqlDatabaseProvider)
      _workDatabaseProvider = value
    End Set
  End Property

  ''' <summary>
  ''' Order matters: the columns must exist before LoadAccessoriesList binds the source, and the
  ''' category list must be filled before LoadZonaAccessories marks the saved selections. With 3
  ''' zones and row 2, Avanti is disabled because 2 &lt; 2 is false.
  ''' </summary>
  Private Sub dlgDettagliZona_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'carica i dati della zona
    LoadZonaDetails()
    'predispone le colonne della tabella accessori
    SetupAccessoriesGrid()
    'carica l'elenco degli accessori
    LoadAccessoriesList()
    'carica gli accessori della zona
    LoadZonaAccessories()
    btnIndietro.Enabled = (_zonaRow > 0)
    If _ParentChild IsNot Nothing Then
      btnAvanti.Enabled = (_zonaRow < _ParentChild.gridZone.Rows.Count - 1)
    Else
      btnAvanti.Enabled = (_zonaRow < _ParentConfigTab.grdZone.Rows.Count - 1)
    End If
  End Sub

  ''' <summary>
  ''' The zone is saved first; if saving fails, the dialog stays on the current zone and nothing is
  ''' reloaded. The columns are not rebuilt, since the grid keeps them.
  ''' </summary>
  Private Sub btnIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndietro.Click
    If _zonaRow > 0 Then
      If SaveZonaAccessories() Then
        If _ParentChild IsNot Nothing Then
          _ParentChild.gridZone.Rows(_zonaRow).Selected = False
          _zonaRow -= 1
          _ParentChild.gridZone.Rows(_zonaRow).Selected = True
        Else
          _ParentConfigTab.grdZone.Rows(_zonaRow).Selected = False
          _zonaRow -= 1
          _ParentConfigTab.grdZone.Rows(_zonaRow).Selected = True
        End If
        LoadZonaDetails()
        LoadAccessoriesList()
        LoadZonaAccessories()
        btnIndietro.Enabled = (_zonaRow > 0)
        If _ParentChild IsNot Nothing Then
          btnAvanti.Enabled = (_zonaRow < _ParentChild.gridZone.Rows.Count - 1)
        Else
          btnAvanti.Enabled = (_zonaRow < _ParentConfigTab.grdZone.Rows.Count - 1)
        End If
        ' Loading sets selections through the objects, not through grid events, so the freshly
        ' shown zone starts unmodified.
        bCurZonaModified = False
      End If
    End If
  End Sub

  ''' <summary>
  ''' The last valid index is iNumZone - 1; with 4 zones, row 3 cannot move forward.
  ''' </summary>
  Private Sub btnAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvanti.Click
    Dim iNumZone As Integer = 0
    If _ParentChild IsNot Nothing Then
      iNumZone = _ParentChild.gridZone.Rows.Count
    Else
      iNumZone = _ParentConfigTab.grdZone.Rows.Count
    End If
    If _zonaRow < iNumZone - 1 Then
      If SaveZonaAccessories() Then
        If _ParentChild IsNot Nothing Then
          _ParentChild.gridZone.Rows(_zonaRow).Selected = False
          _zonaRow += 1
          _ParentChild.gridZone.Rows(_zonaRow).Selected = True
        Else
          _ParentConfigTab.grdZone.Rows(_zonaRow).Selected = False
          _zonaRow += 1
          _ParentConfigTab.grdZone.Rows(_zonaRow).Selected = True
        End If
        LoadZonaDetails()
        LoadAccessoriesList()
        LoadZonaAccessories()
        btnIndietro.Enabled = (_zonaRow > 0)
        If _ParentChild IsNot Nothing Then
          btnAvanti.Enabled = (_zonaRow < _ParentChild.gridZone.Rows.Count - 1)
        Else
          btnAvanti.Enabled = (_zonaRow < _ParentConfigTab.grdZone.Rows.Count - 1)
        End If
        bCurZonaModified = False
      End If
    End If
  End Sub

#Region "Codice per il caricamento dei dati della zona"
  ''' <summary>
  ''' Reads the zone's number and description, and the model of its strips. If a value cannot be
  ''' converted, for example a null field, the controls fall back to 0 and "". If no row is found,
  ''' the controls are left as they were.
  ''' </summary>
  Private Sub LoadZonaDetails()
    Dim sqlQuery As String
    Dim dtResult As DataTable
    Dim zonaID As Integer = 0
    If _ParentChild IsNot Nothing Then
      zonaID = _ParentChild.zoneList(_zonaRow).ID
    Else
      zonaID = _ParentConfigTab.grdZone.DataSource(_zonaRow).ID
    End If

    'dati della zona
    sqlQuery = "SELECT Zona, Descrizione FROM DatiZone WHERE ID=" & zonaID.ToString

    dtResult = _workDatabaseProvider.GetDataTable(sqlQuery, Nothing)
    If Not dtResult Is Nothing Then
      If dtResult.Rows.Count > 0 Then
        Try
          txtNumero.TextL = CInt(dtResult.Rows(0)("Zona"))
          txtDesc.TextS = dtResult.Rows(0)("Descrizione")
        Catch ex As Exception
          txtNumero.TextL = 0
          txtDesc.TextS = ""
        End Try
      End If
    End If

    'dati della termostrisce
    sqlQuery = "SELECT Modello FROM DatiTermostrisce WHERE IDZona=" & zonaID.ToString

    ' Only the first strip row is used when the zone has several.
    dtResult = _workDatabaseProvider.GetDataTable(sqlQuery, Nothing)
    If Not dtResult Is Nothing Then
      If dtResult.Rows.Count > 0 Then
        Try
          txtStrisce.TextS = dtResult.Rows(0)("Modello")
        Catch ex As Exception
          txtStrisce.TextS = ""
        End Try
      End If
    End If
  End Sub
#End Region

#Region "Codice per la gestione degli accessori selezionabili"
  ''' <summary>
  ''' Columns bind to clsCategoriaAcc properties through DataPropertyName. With AutoGenerateColumns
  ''' off, only these four appear. The checkbox column is read-only because ticking is handled in
  ''' CellClick; Quantity is the only editable column, further limited by CellBeginEdit.
  ''' </summary>
  Private Sub SetupAccessoriesGrid()
    Dim col1 As DataGridViewCheckBoxColumn
    Dim col2 As DataGridViewTextBoxColumn
    Dim col3 As DataGridViewTextBoxColumn
    Dim col4 As DataGridViewTextBoxColumn

    grdDatiAccessori.AutoGenerateColumns = False
    grdDatiAccessori.AllowUserToResizeRows = False
    grdDatiAccessori.DefaultCellStyle.BackColor = Color.LemonChiffon

    col1 = New DataGridViewCheckBoxColumn
    col1.Name = "SelectedCol"
    col1.DataPropertyName = "Selected"
    col1.DefaultCellStyle.BackColor = Color.LemonChiffon
    col1.ReadOnly = True
    col1.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    ' With an empty header the first sizing leaves no room for the box.
    col1.MinimumWidth = 24
    col1.HeaderText = ""
    col1.ToolTipText = ""
    col1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    col2 = New DataGridViewTextBoxColumn
    col2.Name = "DescriptionCol"
    col2.DataPropertyName = "Description"
    col2.DefaultCellStyle.BackColor = Color.LemonChiffon
    col2.ReadOnly = True
    col2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    col2.HeaderText = My.Resources.strColZoneDettAccessory
    col2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

    col3 = New DataGridViewTextBoxColumn
    col3.Name = "QuantityCol"
    col3.DataPropertyName = "Quantity"
    col3.DefaultCellStyle.BackColor = Color.White
    col3.ReadOnly = False
    col3.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    col3.HeaderText = My.Resources.strColZoneDettQuantity
    col3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    col4 = New DataGridViewTextBoxColumn
    col4.Name = "UMCol"
    col4.DataPropertyName = "UM"
    col4.DefaultCellStyle.BackColor = Color.LemonChiffon
    col4.ReadOnly = True
    col4.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    col4.HeaderText = My.Resources.strColZoneDettUnits
    col4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    grdDatiAccessori.Columns.Add(col1)
    grdDatiAccessori.Columns.Add(col2)
    grdDatiAccessori.Columns.Add(col3)
    grdDatiAccessori.Columns.Add(col4)
  End Sub

  ''' <summary>
  ''' Rebuilds the category list for the current zone. When the group lookup returns 0 (no strip row
  ''' or a failed query), the list stays empty. The price list setting picks the suffix of the
  ''' description, unit and enabled columns, and rows come out sorted by the categories' order
  ''' column.
  ''' </summary>
  Private Sub LoadAccessoriesList()
    Dim zonaID As Integer = 0
    Dim iGruppoDatiTermo As Integer
    Dim setting As String
    Dim sqlQuery As String
    Dim dtResult As DataTable

    _bsAccessori.Clear()

    If _ParentChild IsNot Nothing Then
      zonaID = _ParentChild.zoneList(_zonaRow).ID
    Else
      zonaID = _ParentConfigTab.grdZone.DataSource(_zonaRow).ID
    End If

    'Ricavo il gruppo dati tecnici associato alle termostrisce della zona
    iGruppoDatiTermo = LoadGruppoDatiTecniciTermoInZona(zonaID)

    If iGruppoDatiTermo > 0 Then
      'identifico il listino attivo
      setting = IniGetListino()
      'carico l'elenco delle categorie di accessori che possono essere usati abbinati alla termostrisce
      sqlQuery = _
        "SELECT " + _
          "CategorieAccessori.ID, " + _
          "CategorieAccessori.description_" & setting & " AS Descrizione, " + _
          "CategorieAccessori.um_" & setting & " AS Unita " + _
          "FROM " + _
          "CategorieAccessori " + _
            "INNER JOIN Accessori ON " + _
            "CategorieAccessori.id = Accessori.category_id " + _
            "INNER JOIN LinkAccProd ON " + _
            "Accessori.id = LinkAccProd.accessory_id " + _
            "INNER JOIN Prodotti ON Prodotti.id = LinkAccProd.item_id " + _
          "WHERE " + _
            "(" + _
              "(CategorieAccessori.enabled_" & setting & "=1) AND " + _
              "(Prodotti.GruppoDatiTecnici=" & iGruppoDatiTermo.ToString & ")" + _
            ") ORDER BY CategorieAccessori.[order]"

      dtResult = _archDatabaseProvider.GetDataTable(sqlQuery, Nothing)
      If Not dtResult Is Nothing Then
        If dtResult.Rows.Count > 0 Then
          ' If a row fails to convert, the loop stops and the categories added so far remain in
          ' the list.
          Try
            For Each row As DataRow In dtResult.Rows
              Dim o As New clsCategoriaAcc

              o.ID = row.Item("ID")
              o.Description = row.Item("Descrizione")
              o.UM = row.Item("Unita")
              o.Quantity = 0

              _bsAccessori.Add(o)
            Next
          Catch ex As Exception

          End Try
        End If
      End If

    End If

    grdDatiAccessori.DataSource = _bsAccessori
  End Sub

  ''' <summary>
  ''' Returns 0 when the zone has no strip row or when the query or conversion throws; the caller
  ''' reads 0 as "offer no accessories".
  ''' </summary>
  Private Function LoadGruppoDatiTecniciTermoInZona(ByVal zonaID As Integer) As Integer
    Dim iGruppoDatiTermo As Integer = 0
    Dim sqlQuery As String
    Dim dtResult As DataTable

    Try
      'carico il gruppo dati tecnici associato alle termostrisce della zona
      sqlQuery = "SELECT GruppoDatiTecnici FROM DatiTermostrisce WHERE IDZona=" & zonaID.ToString
      dtResult = _workDatabaseProvider.GetDataTable(sqlQuery, Nothing)
      If Not dtResult Is Nothing Then
        If dtResult.Rows.Count > 0 Then
          iGruppoDatiTermo = dtResult.Rows(0)("GruppoDatiTecnici")
        End If
      End If
    Catch ex As Exception
      iGruppoDatiTermo = 0
    End Try
    Return iGruppoDatiTermo
  End Function

  ''' <summary>
  ''' Clears the selections in place instead of rebuilding the list. ResetBindings(False) is needed
  ''' because clsCategoriaAcc raises no change notifications, so the grid would otherwise show stale
  ''' values.
  ''' </summary>
  Private Sub ResetZonaAccessories()
    For iIndex As Integer = 0 To _bsAccessori.Count - 1
      Dim o As clsCategoriaAcc

      o = _bsAccessori.Item(iIndex)
      If o.Selected Then
        o.Selected = False
        o.Quantity = 0
      End If
    Next

    _bsAccessori.Position = -1
    _bsAccessori.ResetBindings(False)
  End Sub

  ''' <summary>
  ''' Marks the saved accessories of the zone on top of the already loaded categories. Each
  ''' DatiAccessori row is matched by IDCategory, and rows whose category is not offered (index -1)
  ''' are ignored.
  ''' </summary>
  Private Sub LoadZonaAccessories()
    Dim zonaID As Integer = 0
    Dim sqlQuery As String
    Dim dtResult As DataTable

    'resetta gli accessori della zona corrente
    ResetZonaAccessories()

    If _ParentChild IsNot Nothing Then
      zonaID = _ParentChild.zoneList(_zonaRow).ID
    Else
      zonaID = _ParentConfigTab.grdZone.DataSource(_zonaRow).ID
    End If

    sqlQuery = "SELECT * FROM DatiAccessori WHERE IDZona = " & zonaID.ToString

    dtResult = _workDatabaseProvider.GetDataTable(sqlQuery, Nothing)
    If Not dtResult Is Nothing Then
      If dtResult.Rows.Count > 0 Then
        Try
          For Each rowAcc As DataRow In dtResult.Rows
            Dim iCategory As Integer = rowAcc("IDCategory")
            Dim iIndex As Integer
            iIndex = FindAccessCategory(iCategory)
            If iIndex >= 0 Then
              Dim o As clsCategoriaAcc
              o = _bsAccessori.Item(iIndex)
              o.Selected = True
              o.Quantity = rowAcc("Quantity")
            End If
          Next
          ' A single refresh after all updates, because the objects do not notify the grid
          ' themselves.
          _bsAccessori.ResetBindings(False)
        Catch ex As Exception

        End Try
      End If
    End If

  End Sub

  ''' <summary>
  ''' A linear search that returns the index of the first category with that ID, or -1 when none
  ''' matches.
  ''' </summary>
  Public Function FindAccessCategory(ByVal IDcategory As Integer) As Integer
    Dim iIndex As Integer = -1
    For i As Integer = 0 To _bsAccessori.Count - 1
      Dim o As clsCategoriaAcc

      o = _bsAccessori.Item(i)
      If o.ID = IDcategory Then
        iIndex = i
        Exit For
      End If
    Next
    Return iIndex
  End Function

  ''' <summary>
  ''' Returns False only if the delete throws; a zone that had no rows still counts as success.
  ''' </summary>
  Private Function RemoveAllAccessoriesInZona(ByVal zonaID As Integer) As Boolean
    Dim b As Boolean = False
    Dim sqlQuery As String = "DELETE FROM DatiAccessori WHERE IDZona = " & zonaID.ToString
    Try
      _workDatabaseProvider.ExecuteNonQuery(sqlQuery)
      b = True
    Catch ex As Exception
      b = False
    End Try
    Return b
  End Function

  ''' <summary>
  ''' Returns True without touching the database when the current zone has no edits. Otherwise it
  ''' deletes the zone's rows and then inserts one row per selected category, stopping at the first
  ''' failure. On failure bCurZonaModified stays set, so the next call tries the whole write again.
  ''' </summary>
  Private Function SaveZonaAccessories() As Boolean
    Dim save As Boolean = True

    If bCurZonaModified Then
      'prima rimuove tutti gli accessori della zona
      Dim zonaID As Integer = 0
      If _ParentChild IsNot Nothing Then
        zonaID = _ParentChild.zoneList(_zonaRow).ID
      Else
        zonaID = _ParentConfigTab.grdZone.DataSource(_zonaRow).ID
      End If
      save = RemoveAllAccessoriesInZona(zonaID)

      Try
        For Each obj As clsCategoriaAcc In _bsAccessori
          If save AndAlso obj.Selected Then
            'Creo l'accessorio selezionato con la relativa quantità
            Dim sqlQuery As String = "INSERT INTO DatiAccessori(IDZona, IDCategory, Quantity) VALUES (" & _
              zonaID.ToString & "," & _
              obj.ID.ToString & "," & _
              Float2SQL(obj.dblQuantity.ToString) & ")"
            Try
              ' An insert counts as successful only when it reports at least one affected row.
              save = _workDatabaseProvider.ExecuteNonQuery(sqlQuery) > 0
            Catch ex As Exception
              save = False
            End Try
          End If

          If Not save Then
            Exit For
          End If
        Next

      Catch Exc As Exception
        save = False
      End Try
      If save Then
        bCurZonaModified = False
      End If
    End If

    SaveZonaAccessories = save

  End Function

  ''' <summary>
  ''' The checkbox column is read-only, so clicking its cell toggles the selection here in code. A
  ''' row that has just been deselected, and a selected ACC_CATEGORY_INSULATION_40 row, both end
  ''' with quantity 0. Each toggle marks both the current zone and the dialog as modified.
  ''' </summary>
  Private Sub grdDatiAccessori_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDatiAccessori.CellClick
    If e.RowIndex >= 0 Then
      If grdDatiAccessori.Columns(e.ColumnIndex).Name = "SelectedCol" Then
        Dim o As clsCategoriaAcc

        o = _bsAccessori.Item(e.RowIndex)
        o.Selected = Not o.Selected
        'l'accessorio 9 è speciale 
        'Se è deselezionato ha quantità 0
        If Not o.Selected Then
          o.Quantity = 0
        ElseIf o.ID = Modules.SbConstants.ACC_CATEGORY_INSULATION_40 Then
          Dim zonaID As Integer = 0
          If _ParentChild IsNot Nothing Then
            zonaID = _ParentChild.zoneList(_zonaRow).ID
          Else
            zonaID = _ParentConfigTab.grdZone.DataSource(_zonaRow).ID
          End If
          o.Quantity = 0
        End If
        _bsAccessori.Item(e.RowIndex) = o
        _bsAccessori.ResetBindings(False)

        bCurZonaModified = True
        bAnyZonaModified = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' Blocks editing on unselected rows and on the ACC_CATEGORY_INSULATION_40 category, matching
  ''' what the Quantity setter would accept.
  ''' </summary>
  Private Sub grdDatiAccessori_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdDatiAccessori.CellBeginEdit
    If e.RowIndex >= 0 Then
      Dim o As clsCategoriaAcc

      o = _bsAccessori.Item(e.RowIndex)
      If (Not o.Selected) OrElse (o.ID = Modules.SbConstants.ACC_CATEGORY_INSULATION_40) Then
        e.Cancel = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' Paints the quantity cell white only where CellBeginEdit allows editing, overriding the
  ''' column's default white for every other row.
  ''' </summary>
  Private Sub grdDatiAccessori_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdDatiAccessori.CellPainting
    If e.RowIndex >= 0 Then
      If grdDatiAccessori.Columns(e.ColumnIndex).Name = "QuantityCol" Then
        Dim o As clsCategoriaAcc

        o = _bsAccessori.Item(e.RowIndex)
        If (o.Selected) AndAlso (o.ID <> Modules.SbConstants.ACC_CATEGORY_INSULATION_40) Then
          e.CellStyle.BackColor = Color.White
        Else
          e.CellStyle.BackColor = Color.LemonChiffon
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Any finished edit counts as a change, even if the value stayed the same.
  ''' </summary>
  Private Sub grdDatiAccessori_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDatiAccessori.CellEndEdit
    bCurZonaModified = True
    bAnyZonaModified = True
  End Sub
#End Region

  ''' <summary>
  ''' Setting DialogResult closes the modal form, so the save happens in FormClosing.
  ''' </summary>
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  ''' <summary>
  ''' The check runs on every way of closing the dialog. If saving fails, the close is cancelled and
  ''' the user stays on the zone.
  ''' </summary>
  Private Sub dlgDettagliZona_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    If Not SaveZonaAccessories() Then
      MessageBox.Show("Si è verificato un errore durante l'aggiornamento degli accessori della zona", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      e.Cancel = True
    End If
  End Sub

End Class
End Namespace
