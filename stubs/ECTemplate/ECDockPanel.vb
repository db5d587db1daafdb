' Stand-in for the maker's docking panel (ECTemplate.ECDockPanel, on its docking library): hosts the
' ECMDIChild forms as child controls, documents in the middle (one tab each), the others at a side.
Imports ECDocking

Namespace ECTemplate

    Public Class ECDockPanel
        Inherits Panel

        Private ReadOnly _contents As New List(Of ECMDIChild)
        Private ReadOnly _docArea As New Panel With {.Dock = DockStyle.Fill, .Visible = False}
        Private ReadOnly _docHost As New Panel With {.Dock = DockStyle.Fill}
        Private ReadOnly _tabs As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden,
                                                      .RenderMode = ToolStripRenderMode.System, .Visible = False}
        Private ReadOnly _sides As New Dictionary(Of DockStyle, Panel)
        Private _activeDocument, _activeContent As ECMDIChild
        Private _leftPortion, _rightPortion, _topPortion, _bottomPortion As Double
        Private _showDocumentTabs As Boolean = True
        Private _tabStripVisible As Boolean = True
        Private _tabStripBackColor As Color = SystemColors.ControlLight
        Private _tabStripTextColor As Color = SystemColors.ControlText
        Private _tabBackgroundColor As Color = SystemColors.Control
        Private _splitterBackColor As Color = SystemColors.Control

        ''' <summary>Raised when another document comes to the front, or the last one goes.</summary>
        Public Event ActiveDocumentChanged As EventHandler

        Public Sub New()
            _leftPortion = 0.25 : _rightPortion = 0.25 : _topPortion = 0.25 : _bottomPortion = 0.25
            _docArea.Controls.Add(_docHost)
            _docArea.Controls.Add(_tabs)
            Controls.Add(_docArea)
            For Each side In {DockStyle.Left, DockStyle.Right, DockStyle.Top, DockStyle.Bottom}
                Dim p As New Panel With {.Dock = side, .Visible = False}
                _sides(side) = p
                Controls.Add(p)
            Next
        End Sub

#Region "Designer properties"
        Public Property ActiveAutoHideContent As ECMDIChild
        Public Property AllowEndUserDocking As Boolean = True
        Public Property AllowEndUserNestedDocking As Boolean = True
        Public Property DefaultFloatWindowSize As Size = New Size(300, 300)
        Public Property DocumentLogo As Image
        Public Property DocumentStyle As DocumentStyle = DocumentStyle.DockingMdi
        Public Property FormLayout As ECMDIParent.eFormLayout
        Public Property SplitterFixed As Boolean
        Public Property TabBackgroundOpacity As Byte = 255

        ''' <summary>Size of the left side: a share of the panel's width up to 1, pixels above.</summary>
        Public Property DockLeftPortion As Double
            Get
                Return _leftPortion
            End Get
            Set(value As Double)
                _leftPortion = value
                UpdateLayout()
            End Set
        End Property

        Public Property DockRightPortion As Double
            Get
                Return _rightPortion
            End Get
            Set(value As Double)
                _rightPortion = value
                UpdateLayout()
            End Set
        End Property

        Public Property DockTopPortion As Double
            Get
                Return _topPortion
            End Get
            Set(value As Double)
                _topPortion = value
                UpdateLayout()
            End Set
        End Property

        Public Property DockBottomPortion As Double
            Get
                Return _bottomPortion
            End Get
            Set(value As Double)
                _bottomPortion = value
                UpdateLayout()
            End Set
        End Property

        Public Property ShowDocumentTabs As Boolean
            Get
                Return _showDocumentTabs
            End Get
            Set(value As Boolean)
                _showDocumentTabs = value
                UpdateLayout()
            End Set
        End Property

        Public Property TabStripVisible As Boolean
            Get
                Return _tabStripVisible
            End Get
            Set(value As Boolean)
                _tabStripVisible = value
                UpdateLayout()
            End Set
        End Property

        Public Property TabStripBackColor As Color
            Get
                Return _tabStripBackColor
            End Get
            Set(value As Color)
                _tabStripBackColor = value
                _tabs.BackColor = value
            End Set
        End Property

        Public Property TabStripTextColor As Color
            Get
                Return _tabStripTextColor
            End Get
            Set(value As Color)
                _tabStripTextColor = value
                _tabs.ForeColor = value
            End Set
        End Property

        ''' <summary>Background of the document area.</summary>
        Public Property TabBackgroundColor As Color
            Get
                Return _tabBackgroundColor
            End Get
            Set(value As Color)
                _tabBackgroundColor = value
                _docHost.BackColor = value
            End Set
        End Property

        ''' <summary>Background of the side areas.</summary>
        Public Property SplitterBackColor As Color
            Get
                Return _splitterBackColor
            End Get
            Set(value As Color)
                _splitterBackColor = value
                For Each p In _sides.Values
                    p.BackColor = value
                Next
            End Set
        End Property
#End Region

        ''' <summary>The document in front, or Nothing.</summary>
        Public ReadOnly Property ActiveDocument As ECMDIChild
            Get
                Return _activeDocument
            End Get
        End Property

        ''' <summary>The content shown last, whatever its place; the active document when that one has
        ''' gone.</summary>
        Public ReadOnly Property ActiveContent As ECMDIChild
            Get
                If _activeContent Is Nothing OrElse Not _contents.Contains(_activeContent) Then Return _activeDocument
                Return _activeContent
            End Get
        End Property

        ''' <summary>The size in pixels a side has (or would have) for contents in the given state.</summary>
        Public Function DockSideDims(state As DockState) As Double
            Dim side = SideOf(state)
            If side = DockStyle.None Then Return 0
            Return SideSize(side)
        End Function

        ''' <summary>Paints what the panel itself paints and raises Paint; a subclass that draws its
        ''' own background calls it at the end of its OnPaint.</summary>
        Protected Overloads Sub InvokePaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
        End Sub

        Friend Sub AddContent(c As ECMDIChild, state As DockState)
            If Not _contents.Contains(c) Then _contents.Add(c)
            Dim host As Control
            If state = DockState.Float Then
                host = c.FloatPane.FloatWindow
                If Not host.Visible Then host.Size = DefaultFloatWindowSize
                host.Text = c.TabText
            ElseIf state = DockState.Document Then
                host = _docHost
            Else
                host = _sides(SideOf(state))
            End If
            If c.Parent IsNot host Then
                c.Visible = False
                c.TopLevel = False
                c.FormBorderStyle = FormBorderStyle.None
                c.Dock = DockStyle.Fill
                host.Controls.Add(c)
            End If
            If state <> DockState.Float AndAlso c.HasFloatPane Then c.FloatPane.FloatWindow.Hide()
            Activate(c)
        End Sub

        ''' <summary>Brings a content to the front: a document hides the other documents.</summary>
        Friend Sub Activate(c As ECMDIChild)
            If Not _contents.Contains(c) Then Return
            If c.DockState = DockState.Document Then
                For Each d In _contents
                    If d IsNot c AndAlso d.DockState = DockState.Document Then d.Visible = False
                Next
            End If
            Dim activated As Boolean = c IsNot _activeContent
            _activeContent = c
            UpdateLayout()
            c.Visible = True
            c.BringToFront()
            If c.DockState = DockState.Float Then
                Dim w = c.FloatPane.FloatWindow
                If Not w.Visible Then w.Show(FindForm())
            End If
            If c.DockState = DockState.Document Then SetActiveDocument(c) Else UpdateTabs()
            ' The content brought to the front is the active one: its Activated event follows.
            If activated Then c.RaiseActivated()
        End Sub

        Friend Sub HideContent(c As ECMDIChild)
            c.Visible = False
            If c.HasFloatPane Then c.FloatPane.FloatWindow.Hide()
            If c Is _activeDocument Then SetActiveDocument(LastOpenDocument())
            UpdateLayout()
        End Sub

        Friend Sub RemoveContent(c As ECMDIChild)
            _contents.Remove(c)
            If c.Parent IsNot Nothing Then c.Parent.Controls.Remove(c)
            If c.HasFloatPane Then c.FloatPane.FloatWindow.Close()
            If c Is _activeDocument Then SetActiveDocument(LastOpenDocument())
            UpdateLayout()
        End Sub

        Private Function LastOpenDocument() As ECMDIChild
            Dim docs = _contents.Where(Function(d) d.DockState = DockState.Document AndAlso Not d.IsHidden).ToList()
            If docs.Count = 0 Then Return Nothing
            Dim last = docs(docs.Count - 1)
            last.Visible = True
            last.BringToFront()
            Return last
        End Function

        Private Sub SetActiveDocument(d As ECMDIChild)
            UpdateTabs()
            If d Is _activeDocument Then Return
            _activeDocument = d
            UpdateTabs()
            OnActiveDocumentChanged(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnActiveDocumentChanged(e As EventArgs)
            RaiseEvent ActiveDocumentChanged(Me, e)
        End Sub

        Private Shared Function SideOf(state As DockState) As DockStyle
            Select Case state
                Case DockState.DockLeft, DockState.DockLeftAutoHide : Return DockStyle.Left
                Case DockState.DockRight, DockState.DockRightAutoHide : Return DockStyle.Right
                Case DockState.DockTop, DockState.DockTopAutoHide : Return DockStyle.Top
                Case DockState.DockBottom, DockState.DockBottomAutoHide : Return DockStyle.Bottom
                Case Else : Return DockStyle.None
            End Select
        End Function

        Private Shared Function IsAutoHide(state As DockState) As Boolean
            Return state = DockState.DockLeftAutoHide OrElse state = DockState.DockRightAutoHide OrElse
                   state = DockState.DockTopAutoHide OrElse state = DockState.DockBottomAutoHide
        End Function

        ''' <summary>A side holding an auto-hide content takes that content's AutoHidePortion, else the
        ''' side's portion; portions up to 1 are shares of the panel.</summary>
        Private Function SideSize(side As DockStyle) As Double
            Dim portion As Double
            Select Case side
                Case DockStyle.Left : portion = _leftPortion
                Case DockStyle.Right : portion = _rightPortion
                Case DockStyle.Top : portion = _topPortion
                Case Else : portion = _bottomPortion
            End Select
            For Each c In _contents
                If SideOf(c.DockState) = side AndAlso Not c.IsHidden AndAlso IsAutoHide(c.DockState) Then
                    portion = c.AutoHidePortion
                    Exit For
                End If
            Next
            Dim whole = If(side = DockStyle.Left OrElse side = DockStyle.Right, Width, Height)
            Return If(portion <= 1, portion * whole, portion)
        End Function

        Friend Sub UpdateLayout()
            SuspendLayout()
            For Each kv In _sides
                Dim shown = _contents.Any(Function(c) SideOf(c.DockState) = kv.Key AndAlso Not c.IsHidden)
                Dim px = CInt(Math.Round(SideSize(kv.Key)))
                If kv.Key = DockStyle.Left OrElse kv.Key = DockStyle.Right Then kv.Value.Width = px Else kv.Value.Height = px
                kv.Value.Visible = shown
            Next
            _docArea.Visible = _contents.Any(Function(c) c.DockState = DockState.Document AndAlso Not c.IsHidden)
            ResumeLayout(True)
            UpdateTabs()
        End Sub

        ''' <summary>One tab per open document; a click brings that document to the front.</summary>
        Friend Sub UpdateTabs()
            Dim docs = _contents.Where(Function(d) d.DockState = DockState.Document AndAlso Not d.IsHidden).ToList()
            _tabs.Items.Clear()
            For Each d In docs
                Dim b As New ToolStripButton(d.TabText) With {.Checked = d Is _activeDocument, .ForeColor = _tabStripTextColor}
                If b.Checked Then b.Font = New Font(_tabs.Font, FontStyle.Bold)
                AddHandler b.Click, Sub() d.Show()
                _tabs.Items.Add(b)
            Next
            _tabs.Visible = _showDocumentTabs AndAlso _tabStripVisible AndAlso docs.Count > 0
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If _contents.Count > 0 Then UpdateLayout()
        End Sub

    End Class

End Namespace
