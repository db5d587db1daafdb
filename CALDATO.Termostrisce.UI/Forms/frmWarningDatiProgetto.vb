' Shows a dialog that lists project warnings in a grid, with red (blocking) messages first and
' yellow (non-blocking) ones after, each row marked with a coloured dot image. The constructor
' stores both lists, and the Load handler builds the two columns and fills the rows. When there
' are no red warnings, the OK button is made visible as a continue option. After the dialog
' closes, the caller reads DialogResult and Prosegui.
Imports System.Data.SqlClient
Imports System.Resources

Namespace Forms
Public Class frmWarningDatiProgetto
    Private m_frmMDIParent As FrmMdi2014
    Private m_bsWarning As BindingSource

    'Lista dei warnings che impediscono il proseguimento della procedura
    Dim m_WarningsRed As List(Of String)

    'Lista dei warnings che NON impediscono il proseguimento della procedura
    Dim m_WarningsYellow As List(Of String)

    ''' <summary>
    ''' Backs Prosegui and is set only by the two button handlers. It becomes True only when OK is
    ''' clicked while the red list is Nothing or empty.
    ''' </summary>
    Dim m_bProsegui As Boolean

    Public Property Prosegui() As Boolean
        Get
            Return (m_bProsegui)
        End Get
        Set(ByVal value As Boolean)
            m_bProsegui = value
        End Set
    End Property

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' Both branches assign False, so closing always leaves Prosegui False and returns Cancel.
        If m_WarningsRed IsNot Nothing AndAlso m_WarningsRed.Count > 0 Then m_bProsegui = False Else m_bProsegui = False
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmWarningDatiProgetto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadGrid()
    End Sub

    ''' <summary>
    ''' Only the list references are stored, so the grid shows the lists' contents as they are when
    ''' Load runs.
    ''' </summary>
    Public Sub New(ByVal frmMdiParent As FrmMdi2014, ByRef listWarningRed As List(Of String), ByRef listWarningYellow As List(Of String))
        ' This call is required by the designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.m_frmMDIParent = frmMdiParent
        Me.m_WarningsRed = listWarningRed
        Me.m_WarningsYellow = listWarningYellow
    End Sub

    Private Sub LoadGrid()
        ' The unnamed first column holds the dot image; it has no data property because cells are
        ' filled by hand.
        Dim colPallino As New DataGridViewImageColumn
        With colPallino
            .Name = ""
            .DataPropertyName = ""
            .ReadOnly = True
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .HeaderText = ""
            .ToolTipText = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = Color.LemonChiffon
        End With
        Me.gridWarning.Columns.Add(colPallino)


        'creo la colonna Descrizione
        Dim colTextBoxDescrizione As New DataGridViewTextBoxColumn
        With colTextBoxDescrizione
            .Name = "Descrizione"
            .DataPropertyName = "Descrizione"
            .ReadOnly = True
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .HeaderText = My.Resources.strLab_Descrizione
            .ToolTipText = My.Resources.strLab_DescrizioneLocale
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .DefaultCellStyle.BackColor = Color.LemonChiffon
        End With
        Me.gridWarning.Columns.Add(colTextBoxDescrizione)

        '****************************************************
        'aggiungo il contenuto nella griglia
        Me.gridWarning.AutoGenerateColumns = False

        'aggiungo i warnings critici
        If Not m_WarningsRed Is Nothing Then
            Dim imgTemp As Image = My.Resources.PallRosso
            ' Red rows are written by loop index, so row i receives red message i.
            For i As Integer = 0 To m_WarningsRed.Count - 1
                gridWarning.Rows.Add()
                Dim iRecords As Integer = gridWarning.Rows.Count
                gridWarning.Rows(i).Cells(0).Value = imgTemp
                gridWarning.Rows(i).Cells(1).Value = m_WarningsRed(i).ToString
            Next
        End If

        'aggiungo i warnings normali
        If Not m_WarningsYellow Is Nothing Then
            Dim imgTemp As Image = My.Resources.PallGiallo
            For i As Integer = 0 To m_WarningsYellow.Count - 1
                gridWarning.Rows.Add()
                Dim iRecords As Integer = gridWarning.Rows.Count
                ' Yellow rows go to Rows.Count - 1, the row just added, after any red ones. For
                ' example, with 2 red messages the first yellow message lands at index 2.
                gridWarning.Rows(iRecords - 1).Cells(0).Value = imgTemp
                gridWarning.Rows(iRecords - 1).Cells(1).Value = m_WarningsYellow(i).ToString
            Next
        End If

        'Se e' possibile proseguire, modifico form
        If m_WarningsRed Is Nothing OrElse m_WarningsRed.Count = 0 Then
            btnOK.Visible = True
            btnOK.Text = My.Resources.strLab_Continua
            btnChiudi.Text = My.Resources.strBtnDelete
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With red warnings present, Prosegui stays False even though the dialog still returns OK.
        If m_WarningsRed IsNot Nothing AndAlso m_WarningsRed.Count > 0 Then m_bProsegui = False Else m_bProsegui = True
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
