' Stand-in for the text box of the maker's helper library (Valvano.uecText): one value seen as Text,
' TextS, TextD and TextL, numbers shown with TextFormat, read-only colours and a command button.
Imports System.Globalization

Namespace Valvano

    Public Class uecText
        Inherits TextBox

        Public Enum eCmdType
            None
            Dialog
        End Enum

        ''' <summary>What a field holds; every kind but Text is a number.</summary>
        Public Enum eTxtType
            Text                        ' free text
            Numerico                    ' a number, with decimals and sign
            TextL                       ' a whole number, with sign
            TextLongPositive            ' a whole number, no sign
            DoubleFloatPositiveNotNull  ' a number with decimals, no sign
        End Enum

        ''' <summary>What a line break in a value written to the field becomes.</summary>
        Public Enum eSubstCR
            None                        ' kept
            Blanck                      ' a blank
        End Enum

        ''' <summary>Raised by the command button (CommandType Dialog).</summary>
        Public Event CommandClick As EventHandler

        Private _controlType As eTxtType = eTxtType.Text
        Private _commandType As eCmdType = eCmdType.None
        Private _textFormat As String = ""
        Private _displayValue As String
        Private _text As String = ""
        Private _number As Double
        Private _showing As Boolean
        Private _readOnlyBackColor As Color = Color.LemonChiffon
        Private _readOnlyForeColor As Color = SystemColors.WindowText
        Private _backColor As Color
        Private _foreColor As Color
        Private WithEvents _button As New Button()

        Public Sub New()
            _button.Text = "..."
            _button.Width = 22
            _button.Dock = DockStyle.Right
            _button.Cursor = Cursors.Default
            _button.TabStop = False
            _button.Visible = False
            Controls.Add(_button)
        End Sub

        Public Property Alarm As Boolean
        Public Property AutoSizeMode As Boolean
        Public Property BorderColor As Color
        Public Property HighLightedBorderColor As Color
        Public Property ComboSql As Object
        Public Property CustomComboCtrl As Object
        Public Property DroppedDown As Boolean
        Public Property MaxDropDownItems As Short
        Public Property Image As Image
        Public Property MaxValue As Single
        Public Property MinValue As Single
        Public Property SelectedIndex As Integer = -1
        Public Property SelectedValue As Object
        Public Property SubstCR As eSubstCR

        ''' <summary>What the field holds: free text or a kind of number.</summary>
        Public Property ControlType As eTxtType
            Get
                Return _controlType
            End Get
            Set(ByVal value As eTxtType)
                If IsNumber Then _text = FormatNumber(_number) Else _number = ParseNumber(_text)
                _controlType = value
                ShowValue(False)
            End Set
        End Property

        Public Property CommandType As eCmdType
            Get
                Return _commandType
            End Get
            Set(ByVal value As eCmdType)
                _commandType = value
                _button.Visible = (value = eCmdType.Dialog)
            End Set
        End Property

        ''' <summary>The format numbers are shown with ("" = as they come).</summary>
        Public Property TextFormat As String
            Get
                Return _textFormat
            End Get
            Set(ByVal value As String)
                _textFormat = If(value, "")
                ShowValue(False)
            End Set
        End Property

        ''' <summary>Shown in place of the value while not Nothing; the value stays as it is.</summary>
        Public Property DisplayValue As String
            Get
                Return _displayValue
            End Get
            Set(ByVal value As String)
                _displayValue = value
                ShowValue(False)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If _showing Then Return MyBase.Text
                If IsNumber Then Return FormatNumber(_number)
                Return _text
            End Get
            Set(ByVal value As String)
                value = If(value, "")
                If SubstCR = eSubstCR.Blanck Then value = value.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
                If IsNumber Then
                    SetNumber(ParseNumber(value))
                Else
                    Dim changed As Boolean = (value <> _text)
                    _text = value
                    ShowValue(changed)
                End If
            End Set
        End Property

        Public Property TextS As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        ''' <summary>The value as a number (0 when the text is not one). A text field keeps its text
        ''' when a number is written to it.</summary>
        Public Property TextD As Double
            Get
                Return If(IsNumber, _number, ParseNumber(_text))
            End Get
            Set(ByVal value As Double)
                If IsNumber Then SetNumber(value)
            End Set
        End Property

        Public Property TextL As Long
            Get
                Return CLng(TextD)
            End Get
            Set(ByVal value As Long)
                TextD = value
            End Set
        End Property

        Public Property ReadOnlyBackColor As Color
            Get
                Return _readOnlyBackColor
            End Get
            Set(ByVal value As Color)
                _readOnlyBackColor = value
                If [ReadOnly] Then MyBase.BackColor = value
            End Set
        End Property

        Public Property ReadOnlyForeColor As Color
            Get
                Return _readOnlyForeColor
            End Get
            Set(ByVal value As Color)
                _readOnlyForeColor = value
                If [ReadOnly] Then MyBase.ForeColor = value
            End Set
        End Property

        Public Property ReadWrite As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        ' The colours set while writable come back when the field turns writable again.
        Protected Overrides Sub OnReadOnlyChanged(ByVal e As EventArgs)
            If [ReadOnly] Then
                _backColor = MyBase.BackColor
                _foreColor = MyBase.ForeColor
                MyBase.BackColor = _readOnlyBackColor
                MyBase.ForeColor = _readOnlyForeColor
            Else
                If Not _backColor.IsEmpty Then MyBase.BackColor = _backColor
                If Not _foreColor.IsEmpty Then MyBase.ForeColor = _foreColor
            End If
            MyBase.OnReadOnlyChanged(e)
        End Sub

        Private ReadOnly Property IsNumber As Boolean
            Get
                Return _controlType <> eTxtType.Text
            End Get
        End Property

        Private Function FormatNumber(ByVal value As Double) As String
            Return If(_textFormat = "", value.ToString(CultureInfo.CurrentCulture), value.ToString(_textFormat, CultureInfo.CurrentCulture))
        End Function

        Friend Shared Function ParseNumber(ByVal s As String) As Double
            Dim value As Double
            If Double.TryParse(s, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, value) Then Return value
            Return 0
        End Function

        Private Sub SetNumber(ByVal value As Double)
            Dim changed As Boolean = (value <> _number)
            _number = value
            ShowValue(changed)
        End Sub

        ' Puts the value (or DisplayValue) on screen; a changed value that looks the same still
        ' raises TextChanged.
        Private Sub ShowValue(ByVal valueChanged As Boolean)
            Dim shown As String = If(_displayValue, If(IsNumber, FormatNumber(_number), _text))
            If MyBase.Text <> shown Then
                _showing = True
                Try
                    MyBase.Text = shown
                Finally
                    _showing = False
                End Try
            ElseIf valueChanged Then
                OnTextChanged(EventArgs.Empty)
            End If
        End Sub

        ' Typing changes the value and replaces a DisplayValue.
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not _showing AndAlso MyBase.Text <> If(_displayValue, If(IsNumber, FormatNumber(_number), _text)) Then
                _displayValue = Nothing
                If IsNumber Then _number = ParseNumber(MyBase.Text) Else _text = MyBase.Text
            End If
            MyBase.OnTextChanged(e)
        End Sub

        ' A number typed in is shown with TextFormat once the field is left.
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If IsNumber Then ShowValue(False)
            MyBase.OnLeave(e)
        End Sub

        ' As on Windows, a field reached with Tab has its text selected, so typing replaces it.
        Protected Overrides Sub [Select](ByVal directed As Boolean, ByVal forward As Boolean)
            MyBase.Select(directed, forward)
            If directed Then SelectAll()
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If IsNumber AndAlso Not IsKeyAllowed(_controlType, MyBase.Text, SelectionStart, SelectionLength, e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>Whether a number field of this type takes the key: digits, the decimal separator
        ''' where decimals are allowed, a leading minus where negatives are.</summary>
        Friend Shared Function IsKeyAllowed(ByVal type As eTxtType, ByVal shown As String, ByVal selStart As Integer, ByVal selLength As Integer, ByVal key As Char) As Boolean
            If Char.IsControl(key) OrElse Char.IsDigit(key) Then Return True
            Dim separator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Dim rest As String = shown.Remove(selStart, selLength)
            If key.ToString() = separator Then
                Return (type = eTxtType.Numerico OrElse type = eTxtType.DoubleFloatPositiveNotNull) AndAlso Not rest.Contains(separator)
            End If
            If key = "-"c Then
                Return (type = eTxtType.Numerico OrElse type = eTxtType.TextL) AndAlso selStart = 0 AndAlso Not rest.Contains("-")
            End If
            Return False
        End Function

        Private Sub _button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _button.Click
            RaiseEvent CommandClick(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
