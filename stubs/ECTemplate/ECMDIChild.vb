' Stand-in for the maker's dockable child form (ECTemplate.ECMDIChild): a form shown inside an
' ECDockPanel as a document or at a side, which marks its project modified and saves its data on request.
Imports ECDocking

Namespace ECTemplate

    ''' <summary>The window a floating child is shown in.</summary>
    Public Class ECFloatPane
        Public ReadOnly Property FloatWindow As New Form With {.FormBorderStyle = FormBorderStyle.SizableToolWindow,
                                                                .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterParent}
    End Class

    Public Class ECMDIChild
        Inherits Form

        Private _dockPanel As ECDockPanel
        Private _dockState As DockState = DockState.Unknown
        Private _tabText As String
        Private _modified As Boolean
        Private _autoHidePortion As Double = 0.25
        Private _floatPane As ECFloatPane

        ''' <summary>Set by Hide, cleared by Show: the content keeps its place but is not shown.</summary>
        Friend IsHidden As Boolean

        Public Property CmdBarLinkCode As Long
        Public Property HelpTopic As String = ""
        Public Property CloseButton As Boolean = True
        Public Property ShowButtons As Boolean = True
        Public Property AllowEndUserDocking As Boolean = True
        Public Property DockAreas As DockAreas = DockAreas.Float Or DockAreas.DockLeft Or DockAreas.DockRight Or
                                                 DockAreas.DockTop Or DockAreas.DockBottom Or DockAreas.Document

        ''' <summary>The panel the form is shown in (also set before the first Show).</summary>
        Public Property DockPanel As ECDockPanel
            Get
                Return _dockPanel
            End Get
            Set(value As ECDockPanel)
                If value IsNot _dockPanel AndAlso _dockPanel IsNot Nothing Then _dockPanel.RemoveContent(Me)
                _dockPanel = value
            End Set
        End Property

        ''' <summary>Where the form is shown; setting it moves the form there.</summary>
        Public Property DockState As DockState
            Get
                Return _dockState
            End Get
            Set(value As DockState)
                If _dockPanel IsNot Nothing AndAlso value <> DockState.Unknown AndAlso value <> DockState.Hidden Then
                    Show(_dockPanel, value)
                Else
                    _dockState = value
                End If
            End Set
        End Property

        ''' <summary>Width (or height) of the side while the form is in an auto-hide state: a share of the
        ''' panel up to 1, pixels above.</summary>
        Public Property AutoHidePortion As Double
            Get
                Return _autoHidePortion
            End Get
            Set(value As Double)
                _autoHidePortion = value
                If _dockPanel IsNot Nothing Then _dockPanel.UpdateLayout()
            End Set
        End Property

        ''' <summary>The caption of the form's document tab; the form's Text when not set.</summary>
        Public Property TabText As String
            Get
                Return If(String.IsNullOrEmpty(_tabText), Text, _tabText)
            End Get
            Set(value As String)
                _tabText = value
                If _dockPanel IsNot Nothing Then _dockPanel.UpdateTabs()
            End Set
        End Property

        ''' <summary>Setting it True also marks the window's project modified.</summary>
        Public Property Modified As Boolean
            Get
                Return _modified
            End Get
            Set(value As Boolean)
                _modified = value
                If value Then
                    Dim c As Control = If(_dockPanel, Parent)
                    While c IsNot Nothing AndAlso Not TypeOf c Is ECMDIParent
                        c = c.Parent
                    End While
                    If c IsNot Nothing Then DirectCast(c, ECMDIParent).Modified = True
                End If
            End Set
        End Property

        Public ReadOnly Property FloatPane As ECFloatPane
            Get
                If _floatPane Is Nothing Then _floatPane = New ECFloatPane()
                Return _floatPane
            End Get
        End Property

        Friend ReadOnly Property HasFloatPane As Boolean
            Get
                Return _floatPane IsNot Nothing
            End Get
        End Property

        Friend Sub RaiseActivated()
            OnActivated(EventArgs.Empty)
        End Sub

        ''' <summary>Writes the form's pending data to the project; the window calls it before saving.</summary>
        Public Overridable Function SaveFormData() As Boolean
            Return True
        End Function

        Public Overloads Sub Show(panel As ECDockPanel, state As DockState)
            If _dockPanel IsNot Nothing AndAlso _dockPanel IsNot panel Then _dockPanel.RemoveContent(Me)
            _dockPanel = panel
            _dockState = state
            IsHidden = False
            panel.AddContent(Me, state)
        End Sub

        ''' <summary>Shows the form in the panel where it was last, as a document the first time (or at
        ''' the first side its DockAreas allow).</summary>
        Public Overloads Sub Show(panel As ECDockPanel)
            Dim state = _dockState
            If state = DockState.Unknown OrElse state = DockState.Hidden Then
                If (DockAreas And DockAreas.Document) <> 0 Then
                    state = DockState.Document
                ElseIf (DockAreas And DockAreas.DockLeft) <> 0 Then
                    state = DockState.DockLeft
                ElseIf (DockAreas And DockAreas.DockRight) <> 0 Then
                    state = DockState.DockRight
                ElseIf (DockAreas And DockAreas.DockTop) <> 0 Then
                    state = DockState.DockTop
                ElseIf (DockAreas And DockAreas.DockBottom) <> 0 Then
                    state = DockState.DockBottom
                Else
                    state = DockState.Float
                End If
            End If
            Show(panel, state)
        End Sub

        ''' <summary>Brings the form to the front of its panel (its tab, for a document).</summary>
        Public Overloads Sub Show()
            If _dockPanel Is Nothing Then
                MyBase.Show()
            ElseIf _dockState = DockState.Unknown OrElse Not IsHosted() Then
                Show(_dockPanel)
            Else
                IsHidden = False
                _dockPanel.Activate(Me)
            End If
        End Sub

        Public Overloads Sub Hide()
            If _dockPanel Is Nothing OrElse Not IsHosted() Then
                MyBase.Hide()
            Else
                IsHidden = True
                _dockPanel.HideContent(Me)
            End If
        End Sub

        ''' <summary>Closes the form as a window does (FormClosing may cancel, then FormClosed) and takes
        ''' it out of its panel.</summary>
        Public Overloads Sub Close()
            If IsDisposed Then Return
            If _dockPanel Is Nothing OrElse Not IsHosted() Then
                MyBase.Close()
                Return
            End If
            Dim closing As New FormClosingEventArgs(CloseReason.UserClosing, False)
            OnFormClosing(closing)
            If closing.Cancel Then Return
            OnFormClosed(New FormClosedEventArgs(CloseReason.UserClosing))
            If _dockPanel IsNot Nothing Then _dockPanel.RemoveContent(Me)
            Dispose()
        End Sub

        ''' <summary>True while the form sits in its panel (or its float window), not as a window.</summary>
        Private Function IsHosted() As Boolean
            Return Not TopLevel AndAlso Parent IsNot Nothing
        End Function

    End Class

End Namespace
