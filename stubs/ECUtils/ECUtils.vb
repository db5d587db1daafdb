' Stand-in for the maker's drawing utilities (ECUtils): the home page's action shortcut, the framed
' container that groups shortcuts (the recent-projects list) and their click arguments.
Imports System.Drawing.Drawing2D

Namespace ECUtils

    Public Class FrameControlClickEventArgs
        Inherits EventArgs

        Public Sub New(mouseBtn As MouseButtons, controlID As Integer)
            Me.MouseBtn = mouseBtn
            Me.ControlID = controlID
        End Sub

        Public ReadOnly Property MouseBtn As MouseButtons
        Public ReadOnly Property ControlID As Integer
    End Class

    ''' <summary>A clickable caption with an optional image; the image changes while the mouse is over
    ''' it (ONImage) and while it is pressed (CLICKImage). A click raises FrameControlClick.</summary>
    Public Class ActionShortCut
        Inherits Control

        Private _image, _onImage, _clickImage As Image
        Private _homeCaption As String = ""
        Private _actionCaption As String = ""
        Private _drawBorder As Boolean
        Private _over, _pressed As Boolean

        Public Event FrameControlClick(sender As Object, e As FrameControlClickEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
            Cursor = Cursors.Hand
            Size = New Size(320, 32)
        End Sub

        Public Property ControlID As Integer

        ''' <summary>Position and size in the area that holds the shortcut.</summary>
        Public Property ControlRect As Rectangle
            Get
                Return Bounds
            End Get
            Set(value As Rectangle)
                Bounds = value
            End Set
        End Property

        ''' <summary>The caption shown on the home page; ActionCaption is used when it is empty.</summary>
        Public Property HOMECaption As String
            Get
                Return _homeCaption
            End Get
            Set(value As String)
                _homeCaption = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property ActionCaption As String
            Get
                Return _actionCaption
            End Get
            Set(value As String)
                _actionCaption = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property DrawBorder As Boolean
            Get
                Return _drawBorder
            End Get
            Set(value As Boolean)
                _drawBorder = value
                Invalidate()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Invalidate()
            End Set
        End Property

        Public Property ONImage As Image
            Get
                Return _onImage
            End Get
            Set(value As Image)
                _onImage = value
                Invalidate()
            End Set
        End Property

        Public Property CLICKImage As Image
            Get
                Return _clickImage
            End Get
            Set(value As Image)
                _clickImage = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            If Enabled AndAlso (_over OrElse _pressed) Then
                Using b As New SolidBrush(Color.FromArgb(If(_pressed, 90, 50), Color.White))
                    g.FillRectangle(b, r)
                End Using
            End If
            If _drawBorder Then
                Using p As New Pen(Color.FromArgb(160, ForeColor))
                    g.DrawRectangle(p, r)
                End Using
            End If
            Dim img = If(_pressed AndAlso _clickImage IsNot Nothing, _clickImage, If(_over AndAlso _onImage IsNot Nothing, _onImage, _image))
            Dim x = 6
            If img IsNot Nothing Then
                Dim s = Math.Min(Height - 6, 32)
                g.DrawImage(img, New Rectangle(x, (Height - s) \ 2, s, s))
                x += s + 8
            End If
            Dim caption = If(_homeCaption <> "", _homeCaption, _actionCaption)
            Dim textColor = ForeColor
            If Not Enabled Then
                Dim bg = If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control)
                textColor = Color.FromArgb((CInt(textColor.R) + bg.R) \ 2, (CInt(textColor.G) + bg.G) \ 2, (CInt(textColor.B) + bg.B) \ 2)
            End If
            TextRenderer.DrawText(g, caption, Font, New Rectangle(x, 0, Width - x - 4, Height), textColor,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Cursor = If(Enabled, Cursors.Hand, Cursors.Default)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            _over = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _over = False
            _pressed = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _pressed = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim wasPressed = _pressed
            _pressed = False
            Invalidate()
            If wasPressed AndAlso Enabled AndAlso ClientRectangle.Contains(e.Location) Then
                PerformClick(e.Button)
            End If
        End Sub

        ''' <summary>Raises FrameControlClick as a click with the given button does.</summary>
        Public Sub PerformClick(Optional button As MouseButtons = MouseButtons.Left)
            RaiseEvent FrameControlClick(Me, New FrameControlClickEventArgs(button, ControlID))
        End Sub
    End Class

    ''' <summary>A rounded frame with a caption bar (a gradient from HigherCaptionBarColor to
    ''' LowerCaptionBarColor) holding shortcuts below it.</summary>
    Public Class FrameContainer
        Inherits Panel

        Private _caption As String = ""
        Private _higher As Color = SystemColors.ActiveCaption
        Private _lower As Color = SystemColors.ActiveCaption
        Private _radius As Integer = 6
        Private _captionHeight As Integer = 20
        Private _opacity As Integer = 255

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
            ForeColor = Color.Black
            AutoScroll = True
        End Sub

        Public Property FormLayout As ECTemplate.ECMDIParent.eFormLayout
        Public Property FrameID As Integer

        Public Property FrameRect As Rectangle
            Get
                Return Bounds
            End Get
            Set(value As Rectangle)
                Bounds = value
            End Set
        End Property

        Public Property FrameCaption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property HigherCaptionBarColor As Color
            Get
                Return _higher
            End Get
            Set(value As Color)
                _higher = value
                Invalidate()
            End Set
        End Property

        Public Property LowerCaptionBarColor As Color
            Get
                Return _lower
            End Get
            Set(value As Color)
                _lower = value
                Invalidate()
            End Set
        End Property

        Public Property FrameRadius As Integer
            Get
                Return _radius
            End Get
            Set(value As Integer)
                _radius = Math.Max(0, value)
                Invalidate()
            End Set
        End Property

        Public Property CaptionHeight As Integer
            Get
                Return _captionHeight
            End Get
            Set(value As Integer)
                _captionHeight = Math.Max(0, value)
                Invalidate()
            End Set
        End Property

        ''' <summary>Alpha (0-255) of the frame's body.</summary>
        Public Property Opacity As Integer
            Get
                Return _opacity
            End Get
            Set(value As Integer)
                _opacity = Math.Max(0, Math.Min(255, value))
                Invalidate()
            End Set
        End Property

        ''' <summary>Where the shortcuts go: the frame less its caption bar.</summary>
        Public ReadOnly Property BodyRect As Rectangle
            Get
                Return New Rectangle(0, _captionHeight, Width, Math.Max(0, Height - _captionHeight))
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            Using path = RoundRect(r, _radius)
                Using b As New SolidBrush(Color.FromArgb(_opacity, Color.White))
                    g.FillPath(b, path)
                End Using
                If _captionHeight > 0 Then
                    Dim cap As New Rectangle(0, 0, Width, _captionHeight)
                    Using lg As New LinearGradientBrush(cap, _higher, _lower, LinearGradientMode.Vertical)
                        Dim old = g.Clip
                        g.SetClip(cap)
                        g.FillPath(lg, path)
                        g.Clip = old
                    End Using
                    TextRenderer.DrawText(g, _caption, Font, New Rectangle(8, 0, Width - 16, _captionHeight), Color.White,
                                          TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                End If
                Using p As New Pen(_higher)
                    g.DrawPath(p, path)
                End Using
            End Using
        End Sub

        Private Shared Function RoundRect(r As Rectangle, radius As Integer) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim d = Math.Min(radius * 2, Math.Min(r.Width, r.Height))
            If d <= 0 Then
                path.AddRectangle(r)
                Return path
            End If
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function
    End Class

End Namespace
