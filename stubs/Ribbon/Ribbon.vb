' Stand-in for the Office-style Ribbon controls library (namespace System.Windows.Forms): the Ribbon
' control itself, with its orb drop-down and quick-access toolbar. Drawn plainly, not in Office looks.
Namespace System.Windows.Forms

    Public Enum RibbonOrbStyle
        Office_2007
        Office_2010
        Office_2013
    End Enum

    ''' <summary>What the orb button opens: the menu items, then a row of option buttons. It is a Control
    ''' only to keep the properties the designer gives it; the ribbon shows its items as a menu.</summary>
    Public Class RibbonOrbDropDown
        Inherits Control

        Private ReadOnly _menuItems As RibbonItemCollection
        Private ReadOnly _optionItems As RibbonItemCollection

        Friend ReadOnly OwnerRibbon As Ribbon

        Friend Sub New(owner As Ribbon)
            OwnerRibbon = owner
            _menuItems = New RibbonItemCollection(Me)
            _optionItems = New RibbonItemCollection(Me)
        End Sub

        Public ReadOnly Property MenuItems As RibbonItemCollection
            Get
                Return _menuItems
            End Get
        End Property

        Public ReadOnly Property OptionItems As RibbonItemCollection
            Get
                Return _optionItems
            End Get
        End Property

        Public Property BorderRoundness As Integer = 8
    End Class

    ''' <summary>The row of small buttons above the tabs (in the TabsMargin.Top band).</summary>
    Public Class RibbonQuickAccessToolbar
        Inherits RibbonItem

        Private ReadOnly _items As RibbonItemCollection
        Private _dropDownButtonVisible As Boolean = True

        Friend Sub New(owner As Ribbon)
            Holder = owner
            _items = New RibbonItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As RibbonItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>The arrow after the items, which lists them as a menu.</summary>
        Public Property DropDownButtonVisible As Boolean
            Get
                Return _dropDownButtonVisible
            End Get
            Set(value As Boolean)
                _dropDownButtonVisible = value
                NotifyChanged()
            End Set
        End Property
    End Class

    ''' <summary>A strip of tab headers (after the orb button) over the active tab's panels, with the
    ''' quick-access toolbar above. Its height follows its fonts, TabsMargin and Minimized.</summary>
    Public Class Ribbon
        Inherits Control

        Private Const LargeImage As Integer = 32
        Private Const SmallImage As Integer = 16
        Private Const ArrowWidth As Integer = 10

        Private ReadOnly _tabs As RibbonTabCollection
        Private ReadOnly _orbDropDown As RibbonOrbDropDown
        Private ReadOnly _qat As RibbonQuickAccessToolbar
        Private ReadOnly _tip As New ToolTip()
        Private _activeTab As RibbonTab
        Private _minimized As Boolean
        Private _orbVisible As Boolean = True
        Private _orbImage As Image
        Private _orbStyle As RibbonOrbStyle = RibbonOrbStyle.Office_2007
        Private _tabsMargin As New Padding(12, 26, 20, 0)
        Private _tabFont As Font
        Private _themeColor As RibbonTheme = RibbonTheme.Normal

        Private _layoutDirty As Boolean = True
        Private _layoutPosted As Boolean
        Private _orbBounds As Rectangle
        Private _qatArrowBounds As Rectangle
        Private _panelArea As Rectangle
        Private _hot As Object
        Private _pressed As Object
        Private _tipOf As Object
        Private _menu As ContextMenuStrip
        Private ReadOnly _hosted As New List(Of Control)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            _tabs = New RibbonTabCollection(Me)
            _orbDropDown = New RibbonOrbDropDown(Me)
            _qat = New RibbonQuickAccessToolbar(Me)
            Dock = DockStyle.Top
            Height = RibbonHeight()
        End Sub

#Region "Properties"

        Public ReadOnly Property Tabs As RibbonTabCollection
            Get
                Return _tabs
            End Get
        End Property

        ''' <summary>Setting it raises ActiveChanged on the tab left and on the tab made active.</summary>
        Public Property ActiveTab As RibbonTab
            Get
                Return _activeTab
            End Get
            Set(value As RibbonTab)
                If value Is _activeTab Then Return
                Dim old = _activeTab
                _activeTab = value
                UpdateRegions()
                If old IsNot Nothing Then old.RaiseActiveChanged()
                If value IsNot Nothing Then value.RaiseActiveChanged()
            End Set
        End Property

        ''' <summary>A minimized ribbon shows only the toolbar and the tab headers; a double click on a
        ''' tab header switches it.</summary>
        Public Property Minimized As Boolean
            Get
                Return _minimized
            End Get
            Set(value As Boolean)
                _minimized = value
                Height = RibbonHeight()
                UpdateRegions()
            End Set
        End Property

        Public ReadOnly Property OrbDropDown As RibbonOrbDropDown
            Get
                Return _orbDropDown
            End Get
        End Property

        Public Property OrbVisible As Boolean
            Get
                Return _orbVisible
            End Get
            Set(value As Boolean)
                _orbVisible = value
                UpdateRegions()
            End Set
        End Property

        ''' <summary>Drawn on the orb button; without one the button shows a menu mark.</summary>
        Public Property OrbImage As Image
            Get
                Return _orbImage
            End Get
            Set(value As Image)
                _orbImage = value
                UpdateRegions()
            End Set
        End Property

        ''' <summary>Office_2013 draws the orb as a flat square, the others as a round button.</summary>
        Public Property OrbStyle As RibbonOrbStyle
            Get
                Return _orbStyle
            End Get
            Set(value As RibbonOrbStyle)
                _orbStyle = value
                UpdateRegions()
            End Set
        End Property

        Public ReadOnly Property QuickAcessToolbar As RibbonQuickAccessToolbar
            Get
                Return _qat
            End Get
        End Property

        ''' <summary>Left: where the orb and the tab headers start; Top: the band above them that holds
        ''' the quick-access toolbar.</summary>
        Public Property TabsMargin As Padding
            Get
                Return _tabsMargin
            End Get
            Set(value As Padding)
                _tabsMargin = value
                Height = RibbonHeight()
                UpdateRegions()
            End Set
        End Property

        Public Property RibbonTabFont As Font
            Get
                Return If(_tabFont, Font)
            End Get
            Set(value As Font)
                _tabFont = value
                Height = RibbonHeight()
                UpdateRegions()
            End Set
        End Property

        ''' <summary>Chooses the colours of Theme.ColorTable.</summary>
        Public Property ThemeColor As RibbonTheme
            Get
                Return _themeColor
            End Get
            Set(value As RibbonTheme)
                _themeColor = value
                Theme.ColorTable = New RibbonColorTable(value)
                Invalidate()
            End Set
        End Property

        Public Overrides Sub Refresh()
            _layoutDirty = True
            MyBase.Refresh()
        End Sub

#End Region

#Region "Layout"

        ''' <summary>Finds the ribbon that shows a tab, panel, item or collection owner.</summary>
        Friend Shared Function OwnerOf(container As Object) As Ribbon
            Do
                If container Is Nothing Then Return Nothing
                If TypeOf container Is Ribbon Then Return DirectCast(container, Ribbon)
                If TypeOf container Is RibbonItem Then
                    container = DirectCast(container, RibbonItem).Holder
                ElseIf TypeOf container Is RibbonPanel Then
                    container = DirectCast(container, RibbonPanel).Tab
                ElseIf TypeOf container Is RibbonTab Then
                    container = DirectCast(container, RibbonTab).Owner
                ElseIf TypeOf container Is RibbonOrbDropDown Then
                    container = DirectCast(container, RibbonOrbDropDown).OwnerRibbon
                Else
                    Return Nothing
                End If
            Loop
        End Function

        ''' <summary>Marks the layout stale and redraws; once the window exists the layout (and the
        ''' placing of hosted controls) is redone on the next pass of the message loop.</summary>
        Friend Sub UpdateRegions()
            _layoutDirty = True
            If IsHandleCreated AndAlso Not IsDisposed Then
                If Not _layoutPosted Then
                    _layoutPosted = True
                    BeginInvoke(New MethodInvoker(AddressOf PostedLayout))
                End If
                Invalidate()
            End If
        End Sub

        Private Sub PostedLayout()
            _layoutPosted = False
            If IsDisposed Then Return
            ' Hosted controls are taken in here, not while the form builds its control tree.
            For Each host As RibbonHost In Hosts()
                If host.HostedControl.Parent IsNot Me Then Controls.Add(host.HostedControl)
            Next
            _layoutDirty = True
            EnsureLayout()
        End Sub

        Private Iterator Function Hosts() As IEnumerable(Of RibbonHost)
            For Each tab As RibbonTab In _tabs
                For Each panel As RibbonPanel In tab.Panels
                    For Each item As RibbonItem In panel.Items
                        Dim host = TryCast(item, RibbonHost)
                        If host IsNot Nothing AndAlso host.HostedControl IsNot Nothing Then Yield host
                    Next
                Next
            Next
        End Function

        Private ReadOnly Property SmallHeight As Integer
            Get
                Return Math.Max(22, Font.Height + 6)
            End Get
        End Property

        Private ReadOnly Property ContentHeight As Integer
            Get
                Return Math.Max(3 * SmallHeight, 4 + LargeImage + 3 + 2 * Font.Height + 8)
            End Get
        End Property

        Private ReadOnly Property CaptionHeight As Integer
            Get
                Return Font.Height + 4
            End Get
        End Property

        Private ReadOnly Property TabRowHeight As Integer
            Get
                Return RibbonTabFont.Height + 8
            End Get
        End Property

        Private Function RibbonHeight() As Integer
            Dim h = _tabsMargin.Top + TabRowHeight + 1
            If Not _minimized Then h += ContentHeight + CaptionHeight + 8
            Return h
        End Function

        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            MyBase.SetBoundsCore(x, y, width, RibbonHeight(), specified)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Height = RibbonHeight()
            UpdateRegions()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            _layoutDirty = True
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            UpdateRegions()
        End Sub

        Private Sub EnsureLayout()
            If Not _layoutDirty Then Return
            _layoutDirty = False

            ' Quick-access toolbar, in the band above the tabs.
            Dim band = _tabsMargin.Top
            Dim s = Math.Min(22, band - 2)
            Dim x = 4
            For Each item As RibbonItem In _qat.Items
                item.Bounds = Rectangle.Empty
                If _qat.Visible AndAlso item.Visible AndAlso s >= SmallImage Then
                    Dim w = If(TypeOf item Is RibbonSeparator, 6, CompactWidth(item, s))
                    item.Bounds = New Rectangle(x, (band - s) \ 2, w, s)
                    x += w + 1
                End If
            Next
            _qatArrowBounds = Rectangle.Empty
            If _qat.Visible AndAlso _qat.DropDownButtonVisible AndAlso _qat.Items.Count > 0 AndAlso s >= SmallImage Then
                _qatArrowBounds = New Rectangle(x, (band - s) \ 2, 12, s)
            End If

            ' Orb button and tab headers.
            Dim top = _tabsMargin.Top
            Dim h = TabRowHeight
            x = _tabsMargin.Left
            _orbBounds = Rectangle.Empty
            If _orbVisible Then
                Dim w = If(_orbImage IsNot Nothing, _orbImage.Width + 12, 44)
                _orbBounds = New Rectangle(x, top, w, h)
                x += w + 6
            End If
            For Each tab As RibbonTab In _tabs
                tab.Bounds = Rectangle.Empty
                If tab.Visible Then
                    Dim w = TextRenderer.MeasureText(tab.Text, RibbonTabFont).Width + 20
                    tab.Bounds = New Rectangle(x, top, w, h)
                    x += w + 2
                End If
            Next

            ' Panels of the active tab.
            For Each tab As RibbonTab In _tabs
                For Each panel As RibbonPanel In tab.Panels
                    panel.Bounds = Rectangle.Empty
                    For Each item As RibbonItem In panel.Items
                        item.Bounds = Rectangle.Empty
                    Next
                Next
            Next
            _panelArea = Rectangle.Empty
            Dim shown As New List(Of Control)
            If Not _minimized Then
                _panelArea = New Rectangle(0, top + h, Width, ContentHeight + CaptionHeight + 8)
                If _activeTab IsNot Nothing AndAlso _activeTab.Visible Then
                    x = 3
                    For Each panel As RibbonPanel In _activeTab.Panels
                        If panel.Visible Then x += LayoutPanel(panel, x, shown) + 2
                    Next
                End If
            End If

            ' Hosted controls: at their host's place when shown, hidden otherwise.
            For Each host As RibbonHost In Hosts()
                If Not _hosted.Contains(host.HostedControl) Then _hosted.Add(host.HostedControl)
            Next
            For Each ctl As Control In _hosted.ToArray()
                If ctl.Parent IsNot Me Then
                    If ctl.IsDisposed Then _hosted.Remove(ctl)
                    Continue For
                End If
                ctl.Visible = shown.Contains(ctl)
            Next
        End Sub

        Private Function LayoutPanel(panel As RibbonPanel, left As Integer, shown As List(Of Control)) As Integer
            Dim top = _panelArea.Top + 4
            Dim x = left + 4
            Dim row = 0
            Dim colWidth = 0
            For Each item As RibbonItem In panel.Items
                If Not item.Visible Then Continue For
                ' Each item is measured at its MaxSizeMode whatever the ribbon's width, and panels
                ' are never shrunk or collapsed here, so a long tab runs past the right edge. The
                ' library instead steps items down toward their MinSizeMode and collapses whole
                ' panels into a single drop-down button when the row runs out of room.
                Dim sz = ItemSize(item)
                If IsStacked(item) Then
                    If row = 3 Then
                        x += colWidth + 2
                        row = 0
                        colWidth = 0
                    End If
                    item.Bounds = New Rectangle(x, top + row * SmallHeight, sz.Width, sz.Height)
                    row += 1
                    colWidth = Math.Max(colWidth, sz.Width)
                Else
                    If row > 0 Then
                        x += colWidth + 2
                        row = 0
                        colWidth = 0
                    End If
                    item.Bounds = New Rectangle(x, top, sz.Width, sz.Height)
                    x += sz.Width + 2
                    Dim host = TryCast(item, RibbonHost)
                    If host IsNot Nothing AndAlso host.HostedControl IsNot Nothing Then
                        shown.Add(host.HostedControl)
                        If host.HostedControl.Parent Is Me Then host.HostedControl.Location = item.Bounds.Location
                    End If
                End If
            Next
            If row > 0 Then x += colWidth + 2
            Dim width = Math.Max(x - left + 2, TextRenderer.MeasureText(panel.Text, Font).Width + 24)
            panel.Bounds = New Rectangle(left, _panelArea.Top + 1, width, _panelArea.Height - 3)
            Return width
        End Function

        Private Shared Function IsStacked(item As RibbonItem) As Boolean
            Dim btn = TryCast(item, RibbonButton)
            Return btn IsNot Nothing AndAlso btn.MaxSizeMode <> RibbonElementSizeMode.Large
        End Function

        Private Shared Function HasArrow(btn As RibbonButton) As Boolean
            Return btn.Style <> RibbonButtonStyle.Normal
        End Function

        Private Function ItemSize(item As RibbonItem) As Size
            If TypeOf item Is RibbonSeparator Then Return New Size(6, ContentHeight)
            Dim host = TryCast(item, RibbonHost)
            If host IsNot Nothing Then
                If host.HostedControl Is Nothing Then Return New Size(0, ContentHeight)
                Return New Size(host.HostedControl.Width, Math.Min(host.HostedControl.Height, ContentHeight))
            End If
            Dim btn = TryCast(item, RibbonButton)
            If btn Is Nothing Then Return Size.Empty
            Dim sz As Size
            Select Case btn.MaxSizeMode
                Case RibbonElementSizeMode.Large
                    Dim textWidth = 0
                    For Each line As String In LargeLines(btn.Text)
                        textWidth = Math.Max(textWidth, TextRenderer.MeasureText(line, Font).Width)
                    Next
                    sz = New Size(Math.Max(LargeImage + 10, textWidth + 10), ContentHeight)
                Case RibbonElementSizeMode.Medium
                    sz = New Size(4 + SmallImage + 4 + TextRenderer.MeasureText(btn.Text, Font).Width + 4, SmallHeight)
                    If HasArrow(btn) Then sz.Width += ArrowWidth
                Case Else
                    sz = New Size(CompactWidth(btn, SmallHeight), SmallHeight)
            End Select
            If btn.MinimumSize.Width > 0 Then sz.Width = Math.Max(sz.Width, btn.MinimumSize.Width)
            If btn.MaximumSize.Width > 0 Then sz.Width = Math.Min(sz.Width, btn.MaximumSize.Width)
            Return sz
        End Function

        ''' <summary>Width of an image-only button; one without images shows its text instead.</summary>
        Private Function CompactWidth(item As RibbonItem, height As Integer) As Integer
            Dim btn = TryCast(item, RibbonButton)
            Dim w = height
            If btn IsNot Nothing AndAlso btn.SmallImage Is Nothing AndAlso btn.Image Is Nothing Then
                w = TextRenderer.MeasureText(btn.Text, Font).Width + 8
            End If
            If btn IsNot Nothing AndAlso HasArrow(btn) Then w += ArrowWidth
            Return w
        End Function

        ''' <summary>A large button's text goes on two lines when it is long and has a space.</summary>
        Private Function LargeLines(text As String) As String()
            If text.IndexOf(" "c) < 0 OrElse TextRenderer.MeasureText(text, Font).Width <= 56 Then Return {text}
            Dim middle = text.Length \ 2
            Dim best = -1
            For i = 0 To text.Length - 1
                If text(i) = " "c AndAlso (best < 0 OrElse Math.Abs(i - middle) < Math.Abs(best - middle)) Then best = i
            Next
            Return {text.Substring(0, best), text.Substring(best + 1)}
        End Function

        ''' <summary>The part of a split button that opens its items.</summary>
        Private Function ArrowPart(btn As RibbonButton) As Rectangle
            Dim b = btn.Bounds
            If TypeOf btn.Holder Is RibbonPanel AndAlso btn.MaxSizeMode = RibbonElementSizeMode.Large Then
                Dim y = b.Top + 4 + LargeImage + 2
                Return New Rectangle(b.Left, y, b.Width, b.Bottom - y)
            End If
            Return New Rectangle(b.Right - ArrowWidth, b.Top, ArrowWidth, b.Height)
        End Function

#End Region

#Region "Mouse"

        Private Function HitTest(p As Point) As Object
            EnsureLayout()
            If _orbBounds.Contains(p) Then Return _orbDropDown
            If _qatArrowBounds.Contains(p) Then Return _qat
            For Each item As RibbonItem In _qat.Items
                If item.Bounds.Contains(p) Then Return item
            Next
            For Each tab As RibbonTab In _tabs
                If tab.Bounds.Contains(p) Then Return tab
            Next
            If _activeTab IsNot Nothing AndAlso Not _minimized Then
                For Each panel As RibbonPanel In _activeTab.Panels
                    If Not panel.Bounds.Contains(p) Then Continue For
                    For Each item As RibbonItem In panel.Items
                        If item.Bounds.Contains(p) Then Return item
                    Next
                Next
            End If
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim hit = HitTest(e.Location)
            If hit IsNot _hot Then
                _hot = hit
                Invalidate()
            End If
            If hit IsNot _tipOf Then
                _tipOf = hit
                Dim item = TryCast(hit, RibbonItem)
                _tip.SetToolTip(Me, If(item IsNot Nothing, item.ToolTip, Nothing))
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hot = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            _pressed = HitTest(e.Location)
            ' Tabs switch on the press, like the headers of a tab control.
            Dim tab = TryCast(_pressed, RibbonTab)
            If tab IsNot Nothing Then ActiveTab = tab
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim pressed = _pressed
            _pressed = Nothing
            If e.Button <> MouseButtons.Left Then Return
            Dim hit = HitTest(e.Location)
            If hit Is Nothing OrElse hit IsNot pressed Then Return
            If hit Is _orbDropDown Then
                ShowOrbMenu()
            ElseIf hit Is _qat Then
                ShowMenu(_qat.Items, _qatArrowBounds, RibbonArrowDirection.Down)
            ElseIf TypeOf hit Is RibbonButton Then
                ButtonClicked(DirectCast(hit, RibbonButton), e.Location)
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If e.Button = MouseButtons.Left AndAlso TypeOf HitTest(e.Location) Is RibbonTab Then Minimized = Not Minimized
        End Sub

        ''' <summary>Normal: raises Click. DropDown: opens the items, no Click. SplitDropDown: the arrow
        ''' part opens the items, the rest raises Click.</summary>
        Private Sub ButtonClicked(btn As RibbonButton, p As Point)
            If Not btn.Enabled Then Return
            Select Case btn.Style
                Case RibbonButtonStyle.DropDown
                    ShowMenu(btn.DropDownItems, btn.Bounds, btn.DropDownArrowDirection)
                Case RibbonButtonStyle.SplitDropDown
                    If ArrowPart(btn).Contains(p) Then
                        ShowMenu(btn.DropDownItems, btn.Bounds, btn.DropDownArrowDirection)
                    Else
                        btn.PerformClick()
                    End If
                Case Else
                    btn.PerformClick()
            End Select
        End Sub

        Private Sub ShowOrbMenu()
            ' The orb opens a plain context menu listing MenuItems, then a separator and
            ' OptionItems. The library instead opens its own drawn drop-down window with the menu
            ' items, a row of option buttons and a recent-items list.
            Dim menu = NewMenu()
            menu.Font = _orbDropDown.Font
            menu.ImageScalingSize = New Size(LargeImage, LargeImage)
            AddMenuItems(menu.Items, _orbDropDown.MenuItems, True, Font)
            If _orbDropDown.OptionItems.Count > 0 Then
                If menu.Items.Count > 0 Then menu.Items.Add(New ToolStripSeparator())
                AddMenuItems(menu.Items, _orbDropDown.OptionItems, False, Font)
            End If
            If menu.Items.Count > 0 Then menu.Show(Me, New Point(_orbBounds.Left, _orbBounds.Bottom))
        End Sub

        Private Sub ShowMenu(items As RibbonItemCollection, from As Rectangle, direction As RibbonArrowDirection)
            Dim menu = NewMenu()
            AddMenuItems(menu.Items, items, False, Font)
            If menu.Items.Count = 0 Then Return
            Select Case direction
                Case RibbonArrowDirection.Up
                    menu.Show(Me, from.Location, ToolStripDropDownDirection.AboveRight)
                Case RibbonArrowDirection.Right
                    menu.Show(Me, New Point(from.Right, from.Top), ToolStripDropDownDirection.Right)
                Case RibbonArrowDirection.Left
                    menu.Show(Me, from.Location, ToolStripDropDownDirection.Left)
                Case Else
                    menu.Show(Me, New Point(from.Left, from.Bottom), ToolStripDropDownDirection.BelowRight)
            End Select
        End Sub

        ''' <summary>One menu at a time; the previous one is disposed when the next is built.</summary>
        Private Function NewMenu() As ContextMenuStrip
            If _menu IsNot Nothing Then _menu.Dispose()
            _menu = New ContextMenuStrip()
            _menu.Renderer = New ProToolstripRenderer(False)
            _menu.Font = Font
            Return _menu
        End Function

        ''' <summary>Buttons become menu entries raising the button's Click (a DropDown button's entry
        ''' only opens its own items); separators become menu separators.</summary>
        Private Shared Sub AddMenuItems(target As ToolStripItemCollection, items As RibbonItemCollection, large As Boolean, font As Font)
            For Each item As RibbonItem In items
                If Not item.Visible Then Continue For
                If TypeOf item Is RibbonSeparator Then
                    target.Add(New ToolStripSeparator())
                    Continue For
                End If
                Dim btn = TryCast(item, RibbonButton)
                If btn Is Nothing Then Continue For
                Dim entry As New ToolStripMenuItem(btn.Text, If(large, If(btn.Image, btn.SmallImage), If(btn.SmallImage, btn.Image)))
                entry.Enabled = btn.Enabled
                entry.Checked = btn.Checked
                entry.ToolTipText = btn.ToolTip
                If btn.Style <> RibbonButtonStyle.Normal AndAlso btn.DropDownItems.Count > 0 Then
                    entry.DropDown.Font = font
                    entry.DropDown.Renderer = New ProToolstripRenderer(False)
                    AddMenuItems(entry.DropDownItems, btn.DropDownItems, False, font)
                End If
                If btn.Style <> RibbonButtonStyle.DropDown Then AddHandler entry.Click, Sub() btn.PerformClick()
                target.Add(entry)
            Next
        End Sub

#End Region

#Region "Drawing"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            EnsureLayout()
            Dim g = e.Graphics
            Dim ct = Theme.ColorTable
            g.Clear(ct.Background)

            For Each item As RibbonItem In _qat.Items
                If Not item.Bounds.IsEmpty Then DrawItem(g, item, True)
            Next
            If Not _qatArrowBounds.IsEmpty Then
                If _hot Is _qat Then FillHot(g, _qatArrowBounds, ct.Hot)
                DrawArrow(g, _qatArrowBounds, RibbonArrowDirection.Down, Enabled)
            End If

            If Not _orbBounds.IsEmpty Then DrawOrb(g)

            ' Panel area, its top border broken under the active tab header.
            If Not _panelArea.IsEmpty Then
                Using b As New SolidBrush(ct.PanelBackground)
                    g.FillRectangle(b, _panelArea)
                End Using
            End If
            Using pen As New Pen(ct.Border)
                Dim lineY = _tabsMargin.Top + TabRowHeight
                g.DrawLine(pen, 0, lineY, Width, lineY)
                g.DrawLine(pen, 0, Height - 1, Width, Height - 1)
                For Each tab As RibbonTab In _tabs
                    If tab.Bounds.IsEmpty Then Continue For
                    Dim r = tab.Bounds
                    Dim active = tab Is _activeTab
                    If active Then
                        Using b As New SolidBrush(ct.PanelBackground)
                            g.FillRectangle(b, r.Left, r.Top, r.Width, r.Height + 1)
                        End Using
                        g.DrawLines(pen, {New Point(r.Left, r.Bottom), New Point(r.Left, r.Top), New Point(r.Right, r.Top), New Point(r.Right, r.Bottom)})
                    ElseIf tab Is _hot Then
                        FillHot(g, Rectangle.Inflate(r, -1, -2), ct.Hot)
                    End If
                    Dim fore = If(Not Enabled, SystemColors.GrayText, If(active, ct.OrbButton_2013, ct.Text))
                    TextRenderer.DrawText(g, tab.Text, RibbonTabFont, r, fore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
                Next

                If Not _panelArea.IsEmpty AndAlso _activeTab IsNot Nothing Then
                    For Each panel As RibbonPanel In _activeTab.Panels
                        If panel.Bounds.IsEmpty Then Continue For
                        DrawPanel(g, panel, pen)
                    Next
                End If
            End Using
        End Sub

        Private Sub DrawPanel(g As Graphics, panel As RibbonPanel, pen As Pen)
            Dim ct = Theme.ColorTable
            Dim r = panel.Bounds
            g.DrawLine(pen, r.Right, r.Top + 3, r.Right, r.Bottom - 3)
            Dim caption As New Rectangle(r.Left, r.Bottom - CaptionHeight, r.Width, CaptionHeight)
            TextRenderer.DrawText(g, panel.Text, Font, caption, If(Enabled, ct.Caption, SystemColors.GrayText),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            ' The more-button is only drawn here. HitTest never returns it, so clicking it raises
            ' nothing, whereas the library's panel raises its ButtonMoreClick event.
            If panel.ButtonMoreVisible Then
                Dim m As New Rectangle(r.Right - 12, caption.Top + (caption.Height - 8) \ 2, 8, 8)
                Using p As New Pen(If(Enabled AndAlso panel.ButtonMoreEnabled, ct.Caption, SystemColors.GrayText))
                    g.DrawLines(p, {New Point(m.Left, m.Top + 3), New Point(m.Left, m.Top), New Point(m.Left + 3, m.Top)})
                    g.DrawLine(p, m.Left + 1, m.Top + 1, m.Right, m.Bottom)
                    g.DrawLines(p, {New Point(m.Right - 4, m.Bottom), New Point(m.Right, m.Bottom), New Point(m.Right, m.Bottom - 4)})
                End Using
            End If
            For Each item As RibbonItem In panel.Items
                If item.Bounds.IsEmpty Then Continue For
                If TypeOf item Is RibbonSeparator Then
                    Dim x = item.Bounds.Left + 3
                    g.DrawLine(pen, x, item.Bounds.Top + 2, x, item.Bounds.Bottom - 2)
                Else
                    DrawItem(g, item, False)
                End If
            Next
        End Sub

        Private Sub DrawItem(g As Graphics, item As RibbonItem, compact As Boolean)
            Dim ct = Theme.ColorTable
            Dim btn = TryCast(item, RibbonButton)
            Dim b = item.Bounds
            If btn Is Nothing Then
                If TypeOf item Is RibbonSeparator Then
                    Using pen As New Pen(ct.Border)
                        g.DrawLine(pen, b.Left + 3, b.Top + 2, b.Left + 3, b.Bottom - 2)
                    End Using
                End If
                Return
            End If
            Dim enabled = Me.Enabled AndAlso btn.Enabled
            If btn.Checked Then
                Using br As New SolidBrush(ct.Checked), pen As New Pen(ct.CheckedBorder)
                    g.FillRectangle(br, b)
                    g.DrawRectangle(pen, b.Left, b.Top, b.Width - 1, b.Height - 1)
                End Using
            ElseIf enabled AndAlso btn Is _hot Then
                FillHot(g, b, ct.Hot)
            End If
            If btn.Style = RibbonButtonStyle.SplitDropDown AndAlso enabled AndAlso btn Is _hot Then
                Using pen As New Pen(ct.CheckedBorder)
                    Dim a = ArrowPart(btn)
                    If a.Width = b.Width Then g.DrawLine(pen, a.Left + 2, a.Top, a.Right - 3, a.Top) Else g.DrawLine(pen, a.Left, a.Top + 2, a.Left, a.Bottom - 3)
                End Using
            End If
            Dim textColor = If(enabled, ct.Text, SystemColors.GrayText)
            Dim flags = TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix
            Dim mode = If(compact, RibbonElementSizeMode.Compact, btn.MaxSizeMode)
            Select Case mode
                Case RibbonElementSizeMode.Large
                    DrawImage(g, If(btn.Image, btn.SmallImage), New Rectangle(b.Left + (b.Width - LargeImage) \ 2, b.Top + 4, LargeImage, LargeImage), enabled)
                    Dim y = b.Top + 4 + LargeImage + 3
                    For Each line As String In LargeLines(btn.Text)
                        TextRenderer.DrawText(g, line, Font, New Rectangle(b.Left, y, b.Width, Font.Height), textColor, flags Or TextFormatFlags.HorizontalCenter)
                        y += Font.Height
                    Next
                    If HasArrow(btn) Then DrawArrow(g, New Rectangle(b.Left, b.Bottom - 8, b.Width, 6), btn.DropDownArrowDirection, enabled)
                Case RibbonElementSizeMode.Medium
                    DrawImage(g, If(btn.SmallImage, btn.Image), New Rectangle(b.Left + 4, b.Top + (b.Height - SmallImage) \ 2, SmallImage, SmallImage), enabled)
                    Dim textRect As New Rectangle(b.Left + 4 + SmallImage + 4, b.Top, b.Width - (SmallImage + 8), b.Height)
                    If HasArrow(btn) Then textRect.Width -= ArrowWidth
                    TextRenderer.DrawText(g, btn.Text, Font, textRect, textColor, flags)
                    If HasArrow(btn) Then DrawArrow(g, New Rectangle(b.Right - ArrowWidth, b.Top, ArrowWidth, b.Height), btn.DropDownArrowDirection, enabled)
                Case Else
                    Dim img = If(btn.SmallImage, btn.Image)
                    Dim w = If(HasArrow(btn), b.Width - ArrowWidth, b.Width)
                    If img IsNot Nothing Then
                        DrawImage(g, img, New Rectangle(b.Left + (w - SmallImage) \ 2, b.Top + (b.Height - SmallImage) \ 2, SmallImage, SmallImage), enabled)
                    Else
                        TextRenderer.DrawText(g, btn.Text, Font, New Rectangle(b.Left, b.Top, w, b.Height), textColor, flags Or TextFormatFlags.HorizontalCenter)
                    End If
                    If HasArrow(btn) Then DrawArrow(g, New Rectangle(b.Right - ArrowWidth, b.Top, ArrowWidth, b.Height), btn.DropDownArrowDirection, enabled)
            End Select
        End Sub

        Private Sub DrawOrb(g As Graphics)
            Dim ct = Theme.ColorTable
            Dim r = _orbBounds
            Dim fill = If(Enabled, ct.OrbButton_2013, SystemColors.GrayText)
            If _hot Is _orbDropDown AndAlso Enabled Then fill = ControlPaint.Light(fill)
            Using b As New SolidBrush(fill)
                If _orbStyle = RibbonOrbStyle.Office_2013 Then
                    g.FillRectangle(b, r)
                Else
                    Dim d = Math.Min(r.Width, r.Height) - 2
                    g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    g.FillEllipse(b, r.Left + (r.Width - d) \ 2, r.Top + (r.Height - d) \ 2, d, d)
                    g.SmoothingMode = Drawing2D.SmoothingMode.Default
                End If
            End Using
            If _orbImage IsNot Nothing Then
                g.DrawImage(_orbImage, r.Left + (r.Width - _orbImage.Width) \ 2, r.Top + (r.Height - _orbImage.Height) \ 2, _orbImage.Width, _orbImage.Height)
            Else
                Dim cx = r.Left + r.Width \ 2
                Dim cy = r.Top + r.Height \ 2
                Using pen As New Pen(Color.White, 2)
                    For dy = -4 To 4 Step 4
                        g.DrawLine(pen, cx - 7, cy + dy, cx + 7, cy + dy)
                    Next
                End Using
            End If
        End Sub

        Private Shared Sub FillHot(g As Graphics, r As Rectangle, back As Color)
            Using b As New SolidBrush(back)
                g.FillRectangle(b, r)
            End Using
        End Sub

        Private Shared Sub DrawImage(g As Graphics, img As Image, r As Rectangle, enabled As Boolean)
            If img Is Nothing Then Return
            If enabled Then
                g.DrawImage(img, r)
                Return
            End If
            ' Greyed and faded.
            Dim m As New Imaging.ColorMatrix(New Single()() {
                New Single() {0.3F, 0.3F, 0.3F, 0, 0},
                New Single() {0.59F, 0.59F, 0.59F, 0, 0},
                New Single() {0.11F, 0.11F, 0.11F, 0, 0},
                New Single() {0, 0, 0, 0.4F, 0},
                New Single() {0.25F, 0.25F, 0.25F, 0, 1}})
            Using attrs As New Imaging.ImageAttributes()
                attrs.SetColorMatrix(m)
                g.DrawImage(img, r, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, attrs)
            End Using
        End Sub

        Private Shared Sub DrawArrow(g As Graphics, r As Rectangle, direction As RibbonArrowDirection, enabled As Boolean)
            Dim cx = r.Left + r.Width \ 2
            Dim cy = r.Top + r.Height \ 2
            Dim pts As Point()
            Select Case direction
                Case RibbonArrowDirection.Up
                    pts = {New Point(cx - 3, cy + 2), New Point(cx + 3, cy + 2), New Point(cx, cy - 1)}
                Case RibbonArrowDirection.Right
                    pts = {New Point(cx - 1, cy - 3), New Point(cx - 1, cy + 3), New Point(cx + 2, cy)}
                Case RibbonArrowDirection.Left
                    pts = {New Point(cx + 2, cy - 3), New Point(cx + 2, cy + 3), New Point(cx - 1, cy)}
                Case Else
                    pts = {New Point(cx - 3, cy - 1), New Point(cx + 3, cy - 1), New Point(cx, cy + 2)}
            End Select
            Using b As New SolidBrush(If(enabled, Theme.ColorTable.Text, SystemColors.GrayText))
                g.FillPolygon(b, pts)
            End Using
        End Sub

#End Region

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                _tip.Dispose()
                If _menu IsNot Nothing Then _menu.Dispose()
                _orbDropDown.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
