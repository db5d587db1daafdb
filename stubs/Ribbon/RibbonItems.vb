' Stand-in for the Office-style Ribbon controls library (namespace System.Windows.Forms): the tabs,
' panels, buttons, separators and hosts that FrmMdi2014 puts on its ribbon, and their collections.
Namespace System.Windows.Forms

    ''' <summary>How a button is drawn in a panel: large image over its text, small image beside it, or
    ''' small image only. Medium and compact buttons stack three to a column.</summary>
    Public Enum RibbonElementSizeMode
        Compact
        Medium
        Large
    End Enum

    ''' <summary>Where a drop-down button's arrow points, and so the side its items open on.</summary>
    Public Enum RibbonArrowDirection
        Down
        Up
        Right
        Left
    End Enum

    ''' <summary>Normal raises Click; DropDown opens the items instead; SplitDropDown raises Click from its
    ''' main part and opens the items from its arrow part.</summary>
    Public Enum RibbonButtonStyle
        Normal
        DropDown
        SplitDropDown
    End Enum

    ''' <summary>Base of everything a panel, the quick-access toolbar, the orb drop-down or a drop-down
    ''' button holds.</summary>
    Public MustInherit Class RibbonItem
        Inherits Global.System.ComponentModel.Component

        Private _text As String = ""
        Private _enabled As Boolean = True
        Private _visible As Boolean = True

        ''' <summary>The panel, toolbar, orb drop-down or button whose collection holds the item.</summary>
        Friend Holder As Object
        ''' <summary>Where the ribbon last laid the item out, in its client coordinates; empty when not shown.</summary>
        Friend Bounds As Rectangle

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Property ToolTip As String
        Public Property ToolTipImage As Image
        Public Property Tag As Object

        ''' <summary>Raised when Enabled is set; the main-window template's quick strip follows it.</summary>
        Friend Event EnabledChanged As EventHandler

        ''' <summary>A disabled item is drawn greyed and ignores clicks.</summary>
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                NotifyChanged()
                RaiseEvent EnabledChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>A hidden item takes no room.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>Asks the ribbon that shows the item, if any, to lay itself out and redraw.</summary>
        Protected Sub NotifyChanged()
            Dim r = Ribbon.OwnerOf(Holder)
            If r IsNot Nothing Then r.UpdateRegions()
        End Sub
    End Class

    Public Class RibbonButton
        Inherits RibbonItem

        Private _image As Image
        Private _smallImage As Image
        Private _checked As Boolean
        Private _style As RibbonButtonStyle = RibbonButtonStyle.Normal
        Private _maxSizeMode As RibbonElementSizeMode = RibbonElementSizeMode.Large
        Private _minimumSize As Size
        Private _maximumSize As Size
        Private _arrow As RibbonArrowDirection = RibbonArrowDirection.Down
        Private ReadOnly _dropDownItems As RibbonItemCollection

        Public Event Click As EventHandler

        Public Sub New()
            _dropDownItems = New RibbonItemCollection(Me)
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        ''' <summary>The 32x32 image of a large button.</summary>
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>The 16x16 image of a medium or compact button, a toolbar item or a menu entry.</summary>
        Public Property SmallImage As Image
            Get
                Return _smallImage
            End Get
            Set(value As Image)
                _smallImage = value
                NotifyChanged()
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                NotifyChanged()
            End Set
        End Property

        Public Property Style As RibbonButtonStyle
            Get
                Return _style
            End Get
            Set(value As RibbonButtonStyle)
                _style = value
                NotifyChanged()
            End Set
        End Property

        Public Property MaxSizeMode As RibbonElementSizeMode
            Get
                Return _maxSizeMode
            End Get
            Set(value As RibbonElementSizeMode)
                _maxSizeMode = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>Lower bounds of the button's size in a panel; 0 leaves a side free.</summary>
        Public Property MinimumSize As Size
            Get
                Return _minimumSize
            End Get
            Set(value As Size)
                _minimumSize = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>Upper bounds of the button's size in a panel; 0 leaves a side free.</summary>
        Public Property MaximumSize As Size
            Get
                Return _maximumSize
            End Get
            Set(value As Size)
                _maximumSize = value
                NotifyChanged()
            End Set
        End Property

        Public Property DropDownArrowDirection As RibbonArrowDirection
            Get
                Return _arrow
            End Get
            Set(value As RibbonArrowDirection)
                _arrow = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>What a DropDown or SplitDropDown button opens: buttons (each raising its own Click)
        ''' and separators.</summary>
        Public ReadOnly Property DropDownItems As RibbonItemCollection
            Get
                Return _dropDownItems
            End Get
        End Property

        ''' <summary>Raises Click when the button is enabled and visible, whatever its Style.</summary>
        Public Sub PerformClick()
            If Enabled AndAlso Visible Then OnClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
    End Class

    ''' <summary>An entry of the orb drop-down's menu list.</summary>
    Public Class RibbonOrbMenuItem
        Inherits RibbonButton
    End Class

    ''' <summary>A button of the orb drop-down's bottom row (after the menu list).</summary>
    Public Class RibbonOrbOptionButton
        Inherits RibbonButton
    End Class

    ''' <summary>A line between items: vertical in a panel, horizontal in a drop-down.</summary>
    Public Class RibbonSeparator
        Inherits RibbonItem
    End Class

    ''' <summary>Shows a control (a user control with its own inputs) inside a panel, at the control's
    ''' own size. The ribbon takes the control in as its child once its window exists.</summary>
    Public Class RibbonHost
        Inherits RibbonItem

        Private _control As Control

        Public Property HostedControl As Control
            Get
                Return _control
            End Get
            Set(value As Control)
                _control = value
                ' Hidden until the ribbon places it in the active tab.
                If value IsNot Nothing Then value.Visible = False
                NotifyChanged()
            End Set
        End Property

        ''' <summary>Kept as set; this ribbon always places the hosted control itself.</summary>
        Public Property HostedControlBugFix As Boolean
    End Class

    Public Class RibbonTab
        Inherits Global.System.ComponentModel.Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Private ReadOnly _panels As RibbonPanelCollection

        Friend Owner As Ribbon
        Friend Bounds As Rectangle

        ''' <summary>Raised on the tab that stops being active and on the one that becomes active.</summary>
        Public Event ActiveChanged As EventHandler

        Public Sub New()
            _panels = New RibbonPanelCollection(Me)
        End Sub

        Public ReadOnly Property Panels As RibbonPanelCollection
            Get
                Return _panels
            End Get
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Owner IsNot Nothing Then Owner.UpdateRegions()
            End Set
        End Property

        Public Property Tag As Object

        ''' <summary>A hidden tab has no header. Hiding the active tab leaves it active (its panels are no
        ''' longer shown) until another tab is made active.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Owner IsNot Nothing Then Owner.UpdateRegions()
            End Set
        End Property

        Friend Sub RaiseActiveChanged()
            RaiseEvent ActiveChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RibbonPanel
        Inherits Global.System.ComponentModel.Component

        Private _text As String = ""
        Private _visible As Boolean = True
        Private _buttonMoreVisible As Boolean = True
        Private _buttonMoreEnabled As Boolean = True
        Private _enabled As Boolean = True
        Private ReadOnly _items As RibbonItemCollection

        Friend Tab As RibbonTab
        Friend Bounds As Rectangle

        Public Sub New()
            _items = New RibbonItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As RibbonItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>The caption drawn at the bottom of the panel.</summary>
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        ''' <summary>Enabling or disabling the panel does the same to each of its items.</summary>
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each item As RibbonItem In _items
                    item.Enabled = value
                Next
            End Set
        End Property

        ''' <summary>Whether the small launcher mark is drawn beside the caption.</summary>
        Public Property ButtonMoreVisible As Boolean
            Get
                Return _buttonMoreVisible
            End Get
            Set(value As Boolean)
                _buttonMoreVisible = value
                Changed()
            End Set
        End Property

        Public Property ButtonMoreEnabled As Boolean
            Get
                Return _buttonMoreEnabled
            End Get
            Set(value As Boolean)
                _buttonMoreEnabled = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            Dim r = Ribbon.OwnerOf(Me)
            If r IsNot Nothing Then r.UpdateRegions()
        End Sub
    End Class

    ''' <summary>A collection whose members know what holds them; each change lays the ribbon out again.</summary>
    Public MustInherit Class RibbonOwnedCollection(Of T)
        Inherits Collections.ObjectModel.Collection(Of T)

        ''' <summary>Hands the item to the collection's holder (holding) or takes it back.</summary>
        Protected MustOverride Sub Hold(item As T, holding As Boolean)

        ''' <summary>The ribbon the holder is on, or Nothing.</summary>
        Protected MustOverride Function OwnerRibbon() As Ribbon

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Hold(item, True)
            Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            Hold(Me(index), False)
            MyBase.SetItem(index, item)
            Hold(item, True)
            Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Hold(Me(index), False)
            MyBase.RemoveItem(index)
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each item As T In Me
                Hold(item, False)
            Next
            MyBase.ClearItems()
            Changed()
        End Sub

        Private Sub Changed()
            Dim r = OwnerRibbon()
            If r IsNot Nothing Then r.UpdateRegions()
        End Sub
    End Class

    Public Class RibbonItemCollection
        Inherits RibbonOwnedCollection(Of RibbonItem)

        Private ReadOnly _owner As Object

        Friend Sub New(owner As Object)
            _owner = owner
        End Sub

        Protected Overrides Sub Hold(item As RibbonItem, holding As Boolean)
            If holding Then
                item.Holder = _owner
            Else
                If item.Holder Is _owner Then item.Holder = Nothing
                item.Bounds = Rectangle.Empty
            End If
        End Sub

        Protected Overrides Function OwnerRibbon() As Ribbon
            Return Ribbon.OwnerOf(_owner)
        End Function
    End Class

    Public Class RibbonPanelCollection
        Inherits RibbonOwnedCollection(Of RibbonPanel)

        Private ReadOnly _tab As RibbonTab

        Friend Sub New(tab As RibbonTab)
            _tab = tab
        End Sub

        Protected Overrides Sub Hold(item As RibbonPanel, holding As Boolean)
            item.Tab = If(holding, _tab, Nothing)
        End Sub

        Protected Overrides Function OwnerRibbon() As Ribbon
            Return _tab.Owner
        End Function
    End Class

    Public Class RibbonTabCollection
        Inherits RibbonOwnedCollection(Of RibbonTab)

        Private ReadOnly _ribbon As Ribbon

        Friend Sub New(ribbon As Ribbon)
            _ribbon = ribbon
        End Sub

        ''' <summary>The first tab added becomes the active one.</summary>
        Protected Overrides Sub InsertItem(index As Integer, item As RibbonTab)
            MyBase.InsertItem(index, item)
            If _ribbon.ActiveTab Is Nothing Then _ribbon.ActiveTab = item
        End Sub

        Protected Overrides Sub Hold(item As RibbonTab, holding As Boolean)
            item.Owner = If(holding, _ribbon, Nothing)
        End Sub

        Protected Overrides Function OwnerRibbon() As Ribbon
            Return _ribbon
        End Function
    End Class

End Namespace
