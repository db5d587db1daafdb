' Stand-in for the maker's ribbon-style controls (EcRibbonStyle): the shaded panel that holds the
' command buttons of the dialogs, and the arguments of a strip button press.
Imports System.Drawing.Drawing2D

Namespace EcRibbonStyle

    Public Class StripBntPressedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>A panel painted in ribbon style: a vertical shade from BaseColor (BaseColorOn while the
    ''' mouse is over it) to the lower colours, an optional soft ellipse along its bottom edge and a
    ''' caption centred at the bottom. It hosts the dialog's buttons as ordinary child controls.</summary>
    Public Class RibbonPanel
        Inherits Panel

        Private _baseColor As Color = Color.FromArgb(215, 227, 242)
        Private _baseColorOn As Color = Color.FromArgb(215, 227, 242)
        Private _external As Color = Color.FromArgb(216, 233, 248)
        Private _internal As Color = Color.FromArgb(219, 230, 245)
        Private _lowerTop, _lowerBottom As Color
        Private _caption As String = ""
        Private _opacity As Integer = 255
        Private _showEllipsed As Boolean = True
        Private _over As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property BaseColor As Color
            Get
                Return _baseColor
            End Get
            Set(value As Color)
                _baseColor = value
                Invalidate()
            End Set
        End Property

        Public Property BaseColorOn As Color
            Get
                Return _baseColorOn
            End Get
            Set(value As Color)
                _baseColorOn = value
                Invalidate()
            End Set
        End Property

        Public Property ExternalEllipsedColor As Color
            Get
                Return _external
            End Get
            Set(value As Color)
                _external = value
                Invalidate()
            End Set
        End Property

        Public Property InternalEllipsedColor As Color
            Get
                Return _internal
            End Get
            Set(value As Color)
                _internal = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Top colour of the lower half; Color.Empty gives a shade of the base colour.</summary>
        Public Property LowerTopColor As Color
            Get
                Return _lowerTop
            End Get
            Set(value As Color)
                _lowerTop = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Bottom colour of the lower half; Color.Empty gives a shade of the base colour.</summary>
        Public Property LowerBottomColor As Color
            Get
                Return _lowerBottom
            End Get
            Set(value As Color)
                _lowerBottom = value
                Invalidate()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Alpha (0-255) of the shading.</summary>
        Public Property Opacity As Integer
            Get
                Return _opacity
            End Get
            Set(value As Integer)
                _opacity = Math.Max(0, Math.Min(255, value))
                Invalidate()
            End Set
        End Property

        Public Property ShowEllipsed As Boolean
            Get
                Return _showEllipsed
            End Get
            Set(value As Boolean)
                _showEllipsed = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Speed of the hover change; the colour here changes at once.</summary>
        Public Property Speed As Integer = 8

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim upper = If(_over, _baseColorOn, _baseColor)
            Dim lowTop = If(_lowerTop.IsEmpty, ControlPaint.Light(upper, 0.3F), _lowerTop)
            Dim lowBottom = If(_lowerBottom.IsEmpty, ControlPaint.Dark(upper, 0.05F), _lowerBottom)
            g.Clear(If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control))
            If Width <= 0 OrElse Height <= 0 Then Return
            Dim half = Math.Max(1, Height \ 2)
            Using b As New LinearGradientBrush(New Rectangle(0, 0, Width, half + 1), Color.FromArgb(_opacity, ControlPaint.Light(upper, 0.5F)), Color.FromArgb(_opacity, upper), LinearGradientMode.Vertical)
                g.FillRectangle(b, 0, 0, Width, half)
            End Using
            Using b As New LinearGradientBrush(New Rectangle(0, half - 1, Width, Height - half + 1), Color.FromArgb(_opacity, lowTop), Color.FromArgb(_opacity, lowBottom), LinearGradientMode.Vertical)
                g.FillRectangle(b, 0, half, Width, Height - half)
            End Using
            If _showEllipsed Then
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim ell As New Rectangle(-Width \ 4, half, Width + Width \ 2, Height)
                Using path As New GraphicsPath()
                    path.AddEllipse(ell)
                    Using pb As New PathGradientBrush(path)
                        pb.CenterColor = Color.FromArgb(_opacity \ 2, _internal)
                        pb.SurroundColors = {Color.FromArgb(0, _external)}
                        g.FillRectangle(pb, 0, half, Width, Height - half)
                    End Using
                End Using
            End If
            Using p As New Pen(ControlPaint.Dark(upper, 0.1F))
                g.DrawLine(p, 0, 0, Width, 0)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _caption <> "" Then
                TextRenderer.DrawText(e.Graphics, _caption, Font, New Rectangle(0, Height - Font.Height - 4, Width, Font.Height + 2),
                                      ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            _over = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _over = False
            Invalidate()
        End Sub

    End Class

End Namespace
