' Stand-in for the Office-style Ribbon controls library (namespace System.Windows.Forms): its colour
' theme (Theme.ColorTable) and the ToolStrip renderer in the ribbon's colours (ProToolstripRenderer).
Namespace System.Windows.Forms

    Public Enum RibbonTheme
        Normal
        Blue
    End Enum

    ''' <summary>The colours of the current theme, chosen by Ribbon.ThemeColor.</summary>
    Public NotInheritable Class Theme

        Private Shared _colorTable As New RibbonColorTable(RibbonTheme.Normal)

        Private Sub New()
        End Sub

        Public Shared Property ColorTable As RibbonColorTable
            Get
                Return _colorTable
            End Get
            Friend Set(value As RibbonColorTable)
                _colorTable = value
            End Set
        End Property
    End Class

    Public Class RibbonColorTable

        ''' <summary>The flat blue of the orb button in the 2013 style, also used for captions that match it.</summary>
        Public ReadOnly OrbButton_2013 As Color = Color.FromArgb(43, 87, 154)

        Friend ReadOnly Background As Color
        Friend ReadOnly PanelBackground As Color
        Friend ReadOnly Border As Color
        Friend ReadOnly Text As Color = Color.FromArgb(38, 38, 38)
        Friend ReadOnly Caption As Color = Color.FromArgb(102, 102, 102)
        Friend ReadOnly Hot As Color
        Friend ReadOnly Checked As Color
        Friend ReadOnly CheckedBorder As Color

        Friend Sub New(theme As RibbonTheme)
            If theme = RibbonTheme.Blue Then
                Background = Color.FromArgb(223, 233, 245)
                PanelBackground = Color.FromArgb(245, 249, 254)
                Border = Color.FromArgb(170, 195, 228)
                Hot = Color.FromArgb(205, 228, 250)
                Checked = Color.FromArgb(180, 212, 244)
                CheckedBorder = Color.FromArgb(98, 146, 208)
            Else
                Background = Color.FromArgb(240, 240, 240)
                PanelBackground = Color.FromArgb(252, 252, 252)
                Border = Color.FromArgb(212, 212, 212)
                Hot = Color.FromArgb(222, 236, 249)
                Checked = Color.FromArgb(196, 222, 247)
                CheckedBorder = Color.FromArgb(120, 170, 220)
            End If
        End Sub
    End Class

    ''' <summary>A ToolStrip renderer in the ribbon theme's colours; gripper says whether a strip's grip
    ''' is drawn.</summary>
    Public Class ProToolstripRenderer
        Inherits ToolStripProfessionalRenderer

        Private ReadOnly _gripper As Boolean

        Public Sub New(gripper As Boolean)
            MyBase.New(New RibbonToolStripColors(Theme.ColorTable))
            _gripper = gripper
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderGrip(e As ToolStripGripRenderEventArgs)
            If _gripper Then MyBase.OnRenderGrip(e)
        End Sub
    End Class

    Friend Class RibbonToolStripColors
        Inherits ProfessionalColorTable

        Private ReadOnly _ct As RibbonColorTable

        Friend Sub New(ct As RibbonColorTable)
            _ct = ct
            UseSystemColors = False
        End Sub

        Public Overrides ReadOnly Property ButtonSelectedHighlight As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonSelectedGradientBegin As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonSelectedGradientMiddle As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonSelectedGradientEnd As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonSelectedBorder As Color
            Get
                Return _ct.CheckedBorder
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonPressedGradientBegin As Color
            Get
                Return _ct.Checked
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonPressedGradientMiddle As Color
            Get
                Return _ct.Checked
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonPressedGradientEnd As Color
            Get
                Return _ct.Checked
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonCheckedGradientBegin As Color
            Get
                Return _ct.Checked
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonCheckedGradientMiddle As Color
            Get
                Return _ct.Checked
            End Get
        End Property
        Public Overrides ReadOnly Property ButtonCheckedGradientEnd As Color
            Get
                Return _ct.Checked
            End Get
        End Property
        Public Overrides ReadOnly Property CheckBackground As Color
            Get
                Return _ct.Checked
            End Get
        End Property
        Public Overrides ReadOnly Property CheckSelectedBackground As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property MenuItemSelected As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property MenuItemSelectedGradientBegin As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property MenuItemSelectedGradientEnd As Color
            Get
                Return _ct.Hot
            End Get
        End Property
        Public Overrides ReadOnly Property MenuItemBorder As Color
            Get
                Return _ct.CheckedBorder
            End Get
        End Property
        Public Overrides ReadOnly Property MenuBorder As Color
            Get
                Return _ct.Border
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripDropDownBackground As Color
            Get
                Return _ct.PanelBackground
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientBegin As Color
            Get
                Return _ct.Background
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientMiddle As Color
            Get
                Return _ct.Background
            End Get
        End Property
        Public Overrides ReadOnly Property ImageMarginGradientEnd As Color
            Get
                Return _ct.Background
            End Get
        End Property
    End Class

End Namespace
