' Runs a dialog where the user edits the subzones of one zone, each with a progressive number and
' a length, and checks them against the zone's size. The caller sets CurrentZona, Orientamento,
' Sottozone and, optionally, termostrisceManager before showing the form, because Load reads them
' to fill the header and bind the grid. The length budget is the zone's Lunghezza for horizontal
' orientations and its Larghezza for vertical ones. Adding, deleting and cell edits set the
' modified flag, which OK reads. Progressive numbers are rewritten as 1..n whenever the list is
' loaded, after a delete and on OK.
Imports Valvano.ECGrid
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.Services
Imports Valvano

Namespace Forms

Public Class frmGestSottozone

    ''' <summary>
    ''' The zone being edited; Load, btnAdd and GetSpazioZonaRestante dereference it, so it must be
    ''' set before the form is shown.
    ''' </summary>
    Private _zona As Zona = Nothing
    Private _orientamento As SbConstants.eOrientamentoTermostriscia
    Private _termostrisceManager As Termostrisce_net.IGATERMOManager = Nothing
    Private _sqLitedatabaseProvider As SqlDatabaseProvider = Nothing
    Private isInitialized As Boolean
    Private bDefineInIGA As Boolean = False
    Private modified As Boolean
    ''' <summary>
    ''' Holds the working list the grid is bound to; it stays Nothing until a non-empty list is
    ''' assigned or the first subzone is added.
    ''' </summary>
    Private bsSottozone As BindingSource = Nothing

    ''' <summary>
    ''' Fills the working list with new Sottozona instances built through Clone, so grid edits act
    ''' on those instances and not on the ones passed in. A Nothing or empty input leaves the getter
    ''' returning Nothing. It must be set before Load, because only ShowDatiZona and btnAdd attach
    ''' bsSottozone to the grid.
    ''' </summary>
    Public Property Sottozone() As BindingSource
        Set(ByVal value As BindingSource)
            bsSottozone = Nothing
            If (value IsNot Nothing) Then
                If (value.Count > 0) Then
                    bsSottozone = New BindingSource
                    ' For Each casts every item to Sottozona, so a list holding any other type
                    ' throws here.
                    For Each oSottozona As Sottozona In value
                        Dim newSottozona As New Sottozona()
                        newSottozona.Clone(oSottozona)
                        bsSottozone.Add(newSottozona)
                    Next
                    RiordinaProgressivi()
                End If
            End If
        End Set
        Get
            Return bsSottozone
        End Get
    End Property

    Public WriteOnly Property SQLitedatabaseProvider() As SqlDatabaseProvider
        Set(ByVal value As SqlDatabaseProvider)
            _sqLitedatabaseProvider = value
        End Set
    End Property

    Public WriteOnly Property termostrisceManager() As Termostrisce_net.IGATERMOManager
        Set(ByVal value As Termostrisce_net.IGATERMOManager)
            _termostrisceManager = value
        End Set
    End Property

    Public WriteOnly Property CurrentZona() As Zona
        Set(ByVal value As Zona)
            _zona = value
        End Set
    End Property
    Public WriteOnly Property Orientamento() As SbConstants.eOrientamentoTermostriscia
        Set(ByVal value As SbConstants.eOrientamentoTermostriscia)
            _orientamento = value
        End Set
    End Property
    ''' <summary>
    ''' True only after the dialog has been closed through btnDaGrafica.
    ''' </summary>
    Public ReadOnly Property DefineInIGA() As Boolean
        Get
            Return bDefineInIGA
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        bDefineInIGA = False
        isInitialized = False
        modified = False
    End Sub

    Private Sub frmGestSottozone_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The "from graphics" path is offered only when a manager was supplied.
        btnDaGrafica.Visible = (_termostrisceManager IsNot Nothing)
        ShowDatiZona()
    End Sub

#Region " Pulsanti di Comando "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' With nothing modified, OK closes with Cancel, so the caller sees the same result as
        ' Annulla.
        If modified Then
            Dim bOkSalva As Boolean = ControllaLunghSZone()
            If bOkSalva = False Then
                ' Messaggio che avverte che lasciando la lunghezza non coperta, le sottozone Restanti saranno
                '  dimensionate con lo scalino di lunghezza minimo
                Select Case _orientamento
                    Case SbConstants.eOrientamentoTermostriscia.Orizzontale, SbConstants.eOrientamentoTermostriscia.OrizzontaleSup
                        If MessageBox.Show(ECStringFormat(My.Resources.strErr_SubzonesSmall), _
                           ECStringFormat(My.Resources.strErr_Warning), _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
                            bOkSalva = True
                        End If
                    Case SbConstants.eOrientamentoTermostriscia.VerticaleDx, SbConstants.eOrientamentoTermostriscia.VerticaleSx
                        If MessageBox.Show(ECStringFormat(My.Resources.strErr_SubzonesSmall), _
                           ECStringFormat(My.Resources.strErr_Warning), _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
                            bOkSalva = True
                        End If
                End Select
            End If

            If bOkSalva Then
                ' Renumbers right before closing so the caller receives consecutive numbers
                ' starting at 1.
                RiordinaProgressivi()
                DialogResult = DialogResult.OK
            End If
        Else
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnulla.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        ' A new subzone takes all the length still free, and it is added only when that free
        ' length reaches the minimum subzone length. Example: a zone 10 long with subzones of 3
        ' and 4 leaves 3, so the new row starts with length 3.
        Dim SpazioLiberoPosizionamento As Double = GetSpazioZonaRestante()
        If SpazioLiberoPosizionamento >= Modules.SbConstants.CALCOLO_MIN_SZONA_LENGTH Then
            ' Uses the highest existing number plus one, which gives 1 for an empty list.
            Dim newProgressivo As Integer = GetLastProgressivoSZona() + 1
            Dim newSubzona As New Sottozona()
            newSubzona.IDZona = _zona.ID
            newSubzona.Progressivo = newProgressivo
            newSubzona.LunghSZona = SpazioLiberoPosizionamento
            newSubzona.ControllaValori()
            ' An empty starting list left the grid unbound, so the first add creates a
            ' BindingSource typed to Sottozona and binds it.
            If bsSottozone Is Nothing Then
                bsSottozone = New BindingSource With {.DataSource = GetType(Sottozona)}
                grdDatiSottozone.DataSource = bsSottozone
            End If
            Dim IndexNewSubzona As Integer = bsSottozone.Add(newSubzona)
            bsSottozone.ResetBindings(False)
            bsSottozone.Position = IndexNewSubzona

            ' Grid row index equals the binding position because every column is set to
            ' NotSortable. The editor opens on the new row's length cell so the user can shrink
            ' the default length at once.
            Dim currCell As DataGridViewCell = grdDatiSottozone.Rows(bsSottozone.Position).Cells(grdDatiSottozone.Columns("colLungSzona").Index)
            grdDatiSottozone.CurrentCell = currCell
            grdDatiSottozone.BeginEdit(True)
            modified = True
        Else
            Select Case _orientamento
                Case SbConstants.eOrientamentoTermostriscia.Orizzontale, SbConstants.eOrientamentoTermostriscia.OrizzontaleSup
                    MessageBox.Show(ECStringFormat(My.Resources.strWarn_NoSpaceLeft), _
                                    ECStringFormat(My.Resources.strErr_Warning), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case SbConstants.eOrientamentoTermostriscia.VerticaleDx, SbConstants.eOrientamentoTermostriscia.VerticaleSx
                    MessageBox.Show(ECStringFormat(My.Resources.strWarn_NoSpaceLeft), _
                                    ECStringFormat(My.Resources.strErr_Warning), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDel.Click
        If (bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0 AndAlso _
            bsSottozone.Current IsNot Nothing) Then
            If MessageBox.Show(ECStringFormat(My.Resources.strWarnDeleteSubzona), _
                               ECStringFormat(My.Resources.strErr_Warning), _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' After removal, the numbers are closed up: deleting number 2 from 1, 2, 3 leaves
                ' 1, 2.
                bsSottozone.Remove(bsSottozone.Current)
                RiordinaProgressivi()
                bsSottozone.ResetBindings(False)
                modified = True
            End If
        End If
    End Sub

    Private Sub btnDaGrafica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDaGrafica.Click
        Dim bOkElimina As Boolean = True
        ' Existing subzones need confirmation; declining leaves the dialog open and DefineInIGA
        ' unchanged. The list itself is not cleared here.
        If (bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0) Then
            If MessageBox.Show(ECStringFormat(My.Resources.strWarnDeleteAllSubzones), _
                                ECStringFormat(My.Resources.strErr_Warning), _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
                bOkElimina = False
            End If
        End If

        If bOkElimina Then
            bDefineInIGA = True
            DialogResult = DialogResult.OK
        End If
    End Sub

#End Region

#Region " Calcolo Lunghezza Sottozone "
    ''' <summary>
    ''' True only when the free length lies in [0, 1). Examples: 0.6 floors to 0 and passes; 1.2
    ''' fails; -0.3, where the subzones exceed the zone, floors to -1 and also fails, so OK prompts
    ''' in that case too.
    ''' </summary>
    Private Function ControllaLunghSZone() As Boolean
        Return (Math.Floor(GetSpazioZonaRestante()) = 0)
    End Function

    ''' <summary>
    ''' Returns the chosen dimension minus the sum of all subzone lengths, and the result can be
    ''' negative. When that dimension is 0 or less, or the orientation is none of the four handled,
    ''' it returns 0 whatever the subzones: the OK check then passes, and btnAdd compares 0 with the
    ''' minimum length.
    ''' </summary>
    Private Function GetSpazioZonaRestante() As Double
        Dim SpazioRestante As Double = 0.0
        Dim lunghezzaDaUsare As Double = 0
        Select Case _orientamento
            Case SbConstants.eOrientamentoTermostriscia.Orizzontale, SbConstants.eOrientamentoTermostriscia.OrizzontaleSup
                lunghezzaDaUsare = _zona.Lunghezza
            Case SbConstants.eOrientamentoTermostriscia.VerticaleDx, SbConstants.eOrientamentoTermostriscia.VerticaleSx
                lunghezzaDaUsare = _zona.Larghezza
        End Select

        If (lunghezzaDaUsare > 0) Then
            ' Esiste la Lunghezza memorizzata nella configurazione
            SpazioRestante = lunghezzaDaUsare
            If (bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0) Then
                For Each oSottozona As Sottozona In bsSottozone
                    SpazioRestante -= oSottozona.LunghSZona
                Next
            End If
        End If

        Return SpazioRestante
    End Function

    ''' <summary>
    ''' Numbers follow the order of the BindingSource, not the previous Progressivo values.
    ''' </summary>
    Private Sub RiordinaProgressivi()
        If (bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0) Then
            Dim currProgr As Integer = 1
            For Each oSottozona As Sottozona In bsSottozone
                oSottozona.Progressivo = currProgr
                currProgr += 1
            Next
        End If
    End Sub

    Private Function GetLastProgressivoSZona() As Integer
        Dim maxProgr As Integer = 0
        If (bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0) Then
            For Each oSottozona As Sottozona In bsSottozone
                maxProgr = Math.Max(maxProgr, oSottozona.Progressivo)
            Next
        End If
        Return maxProgr
    End Function

#End Region

#Region " Mostra Dati Zona "
    ''' <summary>
    ''' Runs once from Load. Column styling and cell templates are applied before DataSource is
    ''' assigned, so the bound rows are created with the custom cells.
    ''' </summary>
    Private Sub ShowDatiZona()
        If _zona IsNot Nothing Then
            ' A zone number of 0 or less is shown as "-".
            If _zona.pz > 0 Then
                txtNumeroZona.Text = _zona.pz.ToString()
            Else
                txtNumeroZona.Text = "-"
            End If
            txtLungZona.Text = _zona.Lunghezza.ToString()
            txtLargZona.Text = _zona.Larghezza.ToString()
            txtDescZona.Text = _zona.Descrizione

            SetupGridColumns()
            setupGrid()

            grdDatiSottozone.DataSource = bsSottozone
        End If
        isInitialized = True
    End Sub

#Region " Setup Grid "
    Private Sub SetupGridColumns()
        ' Turning off column generation keeps only the designer columns looked up by name below; a
        ' renamed designer column makes these lookups fail.
        grdDatiSottozone.AutoGenerateColumns = False
        ' All cells default to a pale background; the two length columns are set back to white.
        grdDatiSottozone.DefaultCellStyle.BackColor = Color.LemonChiffon

        grdDatiSottozone.Columns("colProgr").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdDatiSottozone.Columns("colProgr").HeaderText = ECStringFormat(My.Resources.strTxtSubzoneNumber)
        grdDatiSottozone.Columns("colProgr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdDatiSottozone.Columns("colProgr").SortMode = DataGridViewColumnSortMode.NotSortable
        grdDatiSottozone.Columns("colProgr").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        grdDatiSottozone.Columns("colLungSzona").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdDatiSottozone.Columns("colLungSzona").HeaderText = ECStringFormat(My.Resources.strTxtSubzoneLength)
        grdDatiSottozone.Columns("colLungSzona").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdDatiSottozone.Columns("colLungSzona").SortMode = DataGridViewColumnSortMode.NotSortable
        grdDatiSottozone.Columns("colLungSzona").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdDatiSottozone.Columns("colLungSzona").DefaultCellStyle.BackColor = Color.White

        grdDatiSottozone.Columns("colLungStriscia").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdDatiSottozone.Columns("colLungStriscia").HeaderText = ECStringFormat(My.Resources.strTxtPanelsLength)
        grdDatiSottozone.Columns("colLungStriscia").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdDatiSottozone.Columns("colLungStriscia").SortMode = DataGridViewColumnSortMode.NotSortable
        grdDatiSottozone.Columns("colLungStriscia").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdDatiSottozone.Columns("colLungStriscia").DefaultCellStyle.BackColor = Color.White

    End Sub

    Private Sub setupGrid()
        grdDatiSottozone.AutoGenerateColumns = False

        ' The subzone length column uses a numeric text cell with the subzone-length format
        ' constant.
        Dim ContentTemplate1 As New UecTextDataGridViewCell()
        ContentTemplate1.CommandType = uecText.eCmdType.None
        ContentTemplate1.TextType = uecText.eTxtType.Numerico
        ContentTemplate1.TextFormat = Modules.SbConstants.SZONA_LUNGH_SZONA_m_FORMAT
        ContentTemplate1.UecReadOnly = False
        ContentTemplate1.TextAlign = HorizontalAlignment.Right
        colLungSzona.CellTemplate = ContentTemplate1

        Dim ContentTemplate2 As New UecTextDataGridViewCell()
        ContentTemplate2.CommandType = uecText.eCmdType.None
        ' The strip length column accepts only positive long integers.
        ContentTemplate2.TextType = uecText.eTxtType.TextLongPositive
        ContentTemplate2.UecReadOnly = False
        ContentTemplate2.TextAlign = HorizontalAlignment.Right
        colLungStriscia.CellTemplate = ContentTemplate2
    End Sub

#End Region

    ''' <summary>
    ''' Runs after any cell edit and applies ControllaValori to the current item, which is the
    ''' edited row because the grid's current row follows the binding position.
    ''' </summary>
    Private Sub grdDatiSottozone_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdDatiSottozone.CellEndEdit
        If (bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0 AndAlso _
            bsSottozone.Current IsNot Nothing) Then
            DirectCast(bsSottozone.Current, Sottozona).ControllaValori()
            modified = True
        End If
    End Sub

#End Region

End Class

End Namespace
