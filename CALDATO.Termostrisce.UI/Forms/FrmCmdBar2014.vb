Imports ECDocking

Namespace Forms
''' <summary>
''' Barra comandi dx.
''' </summary>
''' <remarks></remarks>
Public Class FrmCmdBar2014
    Inherits ECTemplate.ECMDIChild

    Public Event CommandSelected(ByVal vintCmdNumber As Integer)
    Public Event ChangeBarWidth(ByVal vblnWide As Boolean)
    Public Event ChangeBarUpDown(ByVal vblndown As Boolean)

    ''' <summary>
    ''' Comando attualmente selezionato.
    ''' </summary>
    ''' <remarks></remarks>
    Private _mintSelectedCommand As Integer = 0
    ''' <summary>
    ''' Comando precedentemente selezionato.
    ''' </summary>
    ''' <remarks></remarks>
    Private _mintPreviousSelectedCommand As Integer
    ''' <summary>
    ''' Indicatore di stato della barra, se è aperta o ridotta.
    ''' </summary>
    ''' <remarks></remarks>
    Private _mblnWide As Boolean = True
    ''' <summary>
    ''' Indicatore di stato della barra, se è sotto/sopra.
    ''' </summary>
    ''' <remarks></remarks>
    Private _mblnDown As Boolean = True
    ''' <summary>
    ''' Array dei comandi disponibili.
    ''' </summary>
    ''' <remarks></remarks>
    Private _macmdButtons() As ToolStripButton
    ''' <summary>
    ''' Numero di comandi in barra.
    ''' </summary>
    ''' <remarks></remarks>
    Private _mintCmdsCount As Integer = 0
    ''' <summary>
    ''' Testo degli elementi in barra.
    ''' </summary>
    ''' <remarks></remarks>
    Private _mastrCmdText() As String

    ''' <summary>
    ''' Modificatore precedente per l'evento di checked.
    ''' </summary>
    ''' <remarks></remarks>
    Private _precChkTsBtn As Integer

    Public ReadOnly Property SelectedCommand() As Integer
        Get
            Return _mintSelectedCommand
        End Get
    End Property

    Public ReadOnly Property PreviousSelectedCommand() As Integer
        Get
            Return _mintPreviousSelectedCommand
        End Get
    End Property

    Property Wide() As Boolean
        Get
            Return _mblnWide
        End Get
        Set(vblnWide As Boolean)
            _mblnWide = vblnWide
            AdjustBarWidth(vblnWide)
        End Set
    End Property

    Property Down() As Boolean
        Get
            Return _mblnDown
        End Get
        Set(value As Boolean)
            _mblnDown = value
            ' A true Down value shows the collapse icon, and a false value shows the expand icon.
            If (value) Then
                cmdUpDown.Image = My.Resources.CollapseAllIcon
            Else
                cmdUpDown.Image = My.Resources.expandAllIcon
            End If
        End Set
    End Property

    Private Sub frmCmdBar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'conto i comandi
        For Each l_objCurrItem In Me.pnlCommands.Items
            If TypeOf (l_objCurrItem) Is ToolStripButton Then
                ' The handlers are attached here, not in the designer, so every button goes
                ' through cmdStep_Click.
                AddHandler CType(l_objCurrItem, ToolStripButton).Click, AddressOf cmdStep_Click
                _mintCmdsCount += 1
            End If
        Next

        'creo tutte le strutture per gestirli
        If _mintCmdsCount > 0 Then
            ReDim _macmdButtons(_mintCmdsCount - 1)
            ReDim _mastrCmdText(_mintCmdsCount - 1)
            Dim idx As Integer = 0
            ' This casts every item without checking its type. The array indexes follow the order
            ' of pnlCommands.Items.
            For Each l_tsb As ToolStripButton In pnlCommands.Items
                _macmdButtons(idx) = l_tsb
                _mastrCmdText(idx) = l_tsb.Text
                idx += 1
            Next
        End If

        ' Before Load the command count is zero, so setting Wide earlier only stores the flag.
        ' This call applies it once the button array exists.
        AdjustBarWidth(Me.Wide)

        pnlCommands.Renderer = New ProToolstripRenderer(True)
        If pnlCommands.Dock <> DockStyle.Fill Then pnlCommands.Dock = DockStyle.Fill
        pnlCommands.Refresh()
    End Sub

    Private Sub cmdStep_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        'cambio la dimensione dei comandi
        If (sender Is cmdSize) Then
            ' The Wide setter redraws the buttons before the host is told the new width.
            Me.Wide = Not Me.Wide
            RaiseEvent ChangeBarWidth(Me.Wide)
        ElseIf (sender Is cmdUpDown) Then
            Me.Down = Not Me.Down
            RaiseEvent ChangeBarUpDown(Me.Down)
        Else
            ' cmdSize and cmdUpDown have no Tag, so they are handled above before any Tag
            ' conversion. Every other button's Tag must convert to an Integer, e.g. "300".
            SelectCommand(CInt(CType(sender, ToolStripButton).Tag))
        End If
    End Sub

    Public Sub SelectCommand(ByVal vintCmdNumber As Integer)
        Dim blnHasSelected As Boolean = False

        For Each l_ts In pnlCommands.Items
            If TypeOf (l_ts) Is ToolStripButton Then
                ' A button whose Tag is Nothing converts to 0 here, so it compares as command 0.
                If (CInt(CType(l_ts, ToolStripButton).Tag) = vintCmdNumber) Then
                    CType(l_ts, ToolStripButton).Checked = True
                    blnHasSelected = True
                Else
                    CType(l_ts, ToolStripButton).Checked = False

                End If
            End If
        Next

        ' The previous and current commands are updated even when no button carries the number.
        ' CommandSelected is raised only when one does.
        _mintPreviousSelectedCommand = _mintSelectedCommand
        _mintSelectedCommand = vintCmdNumber
        If (blnHasSelected) Then
            RaiseEvent CommandSelected(vintCmdNumber)
        End If
    End Sub
    ''' <summary>
    ''' Seleziona un comando per tag.
    ''' </summary>
    ''' <param name="btnItemTag"></param>
    ''' <param name="selected"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetSelItem(ByVal btnItemTag As Integer, ByVal selected As Boolean) As Boolean
        Dim retVal As Boolean = False
        Dim l_tsb As ToolStripButton = GetButtonFromTag(btnItemTag)

        If Not IsNothing(l_tsb) AndAlso l_tsb.Enabled Then
            l_tsb.Checked = selected 'back as pressed
            If (selected) Then
                ' Both fields get the same tag, and no CommandSelected is raised. It returns False
                ' for a disabled button or an unknown tag.
                _mintSelectedCommand = btnItemTag
                _mintPreviousSelectedCommand = btnItemTag
            Else
                ' When a button is deselected, its font is replaced with a regular-style copy.
                l_tsb.Font = New Font(l_tsb.Font, FontStyle.Regular)
            End If
            retVal = True
        End If
        Return retVal
    End Function

    ''' <summary>
    ''' Gestisce l'ampiezza della barra dei comandi.
    ''' </summary>
    ''' <param name="vblnWide"></param>
    ''' <remarks></remarks>
    Public Sub AdjustBarWidth(ByVal vblnWide As Boolean)
        ' in wide disegno le proprietà dei tsitem con la dimensione scelta e in stack
        Dim idx As Integer

        ' Layout is suspended so the strip is laid out once after all the display styles change.
        pnlCommands.SuspendLayout()

        For idx = 0 To _mintCmdsCount - 1

            ' In both modes only the icon of cmdSize changes. cmdUpDown keeps its Image-only
            ' style.
            If (_macmdButtons(idx) Is cmdSize) Then
                If (vblnWide) Then
                    cmdSize.Image = My.Resources.collapseHz
                Else
                    cmdSize.Image = My.Resources.expandHz
                End If

            ElseIf (_macmdButtons(idx) Is cmdUpDown) Then
            Else
                If (vblnWide) Then
                    _macmdButtons(idx).DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Else
                    _macmdButtons(idx).DisplayStyle = ToolStripItemDisplayStyle.Image
                End If
            End If
        Next
        pnlCommands.ResumeLayout()
    End Sub
    ''' <summary>
    ''' recupera un comando da tag.
    ''' </summary>
    ''' <param name="btnTagId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetButtonFromTag(ByVal btnTagId As Integer) As ToolStripButton
        For Each l_tsbcmd As ToolStripButton In pnlCommands.Items
            If TypeOf (l_tsbcmd) Is ToolStripButton Then
                With l_tsbcmd
                    If (CInt(.Tag) = btnTagId) Then
                        Return l_tsbcmd
                    End If
                End With
            End If
        Next
        Return Nothing
    End Function

End Class
End Namespace
