' Hosts one tab form docked as a document inside this MDI child's dock panel. Load casts the
' parent to FrmMdi2014, hands that parent, this form and the dock panel to the tab, shows it, and
' records the enabled state of three command bar buttons. The tab reloads its data whenever it
' becomes the active document, and saving is passed through to it. Closing drops the tab
' reference, so the later handlers that check it skip the reload.
Imports CALDATO.Termostrisce.Services
Imports CALDATO.Termostrisce.Services.ServicesGlobal
Imports CALDATO.Termostrisce.Common

Namespace Forms
Public Class frmDatiGenerali
    Inherits ECTemplate.ECMDIChild

    Private _frmMdiParent As FrmMdi2014
    Private mfrmDatiGeneraliTab As frmDatiGeneraliTab

    Public _bReloadImpianti As Boolean = False
    Private creazionePrimoImpianto As Boolean = True

    Public ReadOnly Property frmDatiGeneraliTab() As frmDatiGeneraliTab
        Get
            Return mfrmDatiGeneraliTab
        End Get
    End Property

    Private _enterForm As Integer = 0
    ''' <summary>
    ''' Filled once in LoadTabs; the cmdRisultatiRete entry holds the enabled state of
    ''' cmdCalcoliTubi.
    ''' </summary>
    Private _cmdStateList As New Dictionary(Of String, Boolean)

    Public Property CmdStateList() As Dictionary(Of String, Boolean)
        Get
            Return Me._cmdStateList
        End Get
        Set(ByVal value As Dictionary(Of String, Boolean))
            Me._cmdStateList = value
        End Set
    End Property

    Public Property EnterForm() As Integer
        Get
            Return _enterForm
        End Get
        Set(ByVal value As Integer)
            _enterForm = value
        End Set
    End Property

    Public Sub New()

        InitializeComponent()
        ' Created here rather than in Load, so the frmDatiGeneraliTab property is set before the
        ' form is shown.
        Me.mfrmDatiGeneraliTab = New frmDatiGeneraliTab()
    End Sub

    Private Sub frmDatiGenerali_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        mfrmDatiGeneraliTab = Nothing
    End Sub

    Private Sub frmDatiGenerali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CType throws if the parent is another form type; without a parent, LoadTabs fails
        ' reading CmdBar.
        _frmMdiParent = CType(Me.ParentForm, FrmMdi2014)
        LoadTabs()
    End Sub

    Private Sub LoadTabs()
        ' The tab needs these references before Show docks it as a document.
        Me.mfrmDatiGeneraliTab.frmMDI = _frmMdiParent
        Me.mfrmDatiGeneraliTab.FormDatiGenerali = Me
        Me.mfrmDatiGeneraliTab.DockPanel = EcDockDatiGenerali
        Me.mfrmDatiGeneraliTab.Show(EcDockDatiGenerali, ECDocking.DockState.Document)
        Me.mfrmDatiGeneraliTab.[Show]()
        Me.mfrmDatiGeneraliTab.[Show]()

        ' Dictionary.Add throws on an existing key, so this runs only while the list is empty.
        _cmdStateList.Add("cmdStep1", _frmMdiParent.CmdBar.cmdStep1.Enabled)
        _cmdStateList.Add("cmdInputGrafico", _frmMdiParent.CmdBar.cmdInputGrafico.Enabled)
        _cmdStateList.Add("cmdRisultatiRete", _frmMdiParent.CmdBar.cmdCalcoliTubi.Enabled)
    End Sub

    Private Sub ModifiedData(ByVal sender As Object, ByVal e As System.EventArgs)
        Modified = True
    End Sub

    Private Sub frmDatiGenerali_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Validating

    End Sub

    Private Sub frmDatiGenerali_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' DirectCast throws if the active document is not an ECMDIChild; the error is only
            ' written to the console.
            Dim frmDocument As ECTemplate.ECMDIChild = DirectCast(Me.EcDockDatiGenerali.ActiveDocument, ECTemplate.ECMDIChild)
            Dim tabC As frmDatiGeneraliTab = Me.mfrmDatiGeneraliTab
        Catch ex As Exception
            Console.Write("ERROR ---- frmDatiGenerali.frmDatiGenerali_Activated(): " & ex.Message & vbCrLf & vbCrLf)
        End Try
    End Sub

    Private Sub EcDockDatiGenerali_ActiveDocumentChanged(sender As Object, e As EventArgs) Handles EcDockDatiGenerali.ActiveDocumentChanged
        Dim frmDocument As ECTemplate.ECMDIChild = DirectCast(Me.EcDockDatiGenerali.ActiveDocument, ECTemplate.ECMDIChild)
        ' Compares by reference, so only the hosted tab triggers LoadData, and nothing happens
        ' after close.
        If Not Me.mfrmDatiGeneraliTab Is Nothing AndAlso frmDocument Is Me.mfrmDatiGeneraliTab Then
            Me.mfrmDatiGeneraliTab.LoadData()
        End If
    End Sub

    Private Sub DatiPortateLocaliLoadSequence()
        ' Only a counter above 1 shows tabs, e.g. 2 calls ShowTabs(2, True), while 0 or 1 does
        ' nothing.
        If _enterForm > 1 Then
            Me._frmMdiParent.ShowTabs(2, True)
        End If

    End Sub

    Public Overrides Function SaveFormData() As Boolean
        Return Me.mfrmDatiGeneraliTab.SaveFormData()
    End Function
End Class
End Namespace
