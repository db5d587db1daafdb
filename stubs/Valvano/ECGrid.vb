' Stand-in for the grid of the maker's helper library (Valvano.ECGrid): a DataGridView with the
' designer's extra properties (column widths kept in an ini file) and a numeric cell editor.
Imports System.Globalization

Namespace Valvano.ECGrid

    ''' <summary>
    ''' Adds designer-style options to a DataGridView and a numeric text cell. In the grid, AutoEdit
    ''' switches the edit mode, GrayOnDisable saves the default cell text colour and shows gray text
    ''' while the grid is disabled, and column widths persist when SaveColumnsWidth, IniName and
    ''' IniSection are all set. Widths are read through EcSystem.IniGet when a named column is added
    ''' and written back on every width change. A relative IniName is placed under the user's
    ''' application data folder. The cell counts as read-only when either flag is set, and Clone
    ''' copies its extra settings. While it is edited, it filters keys through uecText.IsKeyAllowed
    ''' and formats non-string numbers with TextFormat.
    ''' </summary>
    Public Class UecDataGridView
        Inherits DataGridView

        Private _autoEdit As Boolean
        Private _grayOnDisable As Boolean
        Private _enabledForeColor As Color

        Public Property AllowDrag As Boolean
        Public Property PaintOnlySelected As Boolean
        Public Property RowsHeaderColumn As List(Of String)
        Public Property RowsHeaderColumnImage As List(Of Image)
        Public Property RowsHeaderColumnTip As List(Of String)
        Public Property RowsHeaderImageAlign As DataGridViewContentAlignment
        Public Property RowsHeaderTextAlign As DataGridViewContentAlignment

        ''' <summary>Column widths are kept in IniName (a file name is taken in the user's application
        ''' data folder), section IniSection, one key per column.</summary>
        Public Property SaveColumnsWidth As Boolean
        Public Property IniName As String = ""
        Public Property IniSection As String = ""

        Public Property AllowReorder As Boolean
            Get
                Return AllowUserToOrderColumns
            End Get
            Set(ByVal value As Boolean)
                AllowUserToOrderColumns = value
            End Set
        End Property

        ''' <summary>A cell goes into edit as soon as it is entered.</summary>
        Public Property AutoEdit As Boolean
            Get
                Return _autoEdit
            End Get
            Set(ByVal value As Boolean)
                _autoEdit = value
                EditMode = If(value, DataGridViewEditMode.EditOnEnter, DataGridViewEditMode.EditOnKeystrokeOrF2)
            End Set
        End Property

        ''' <summary>The cells' text turns gray while the grid is disabled.</summary>
        Public Property GrayOnDisable As Boolean
            Get
                Return _grayOnDisable
            End Get
            Set(ByVal value As Boolean)
                _grayOnDisable = value
                OnEnabledChanged(EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            If Not Enabled AndAlso _grayOnDisable AndAlso _enabledForeColor.IsEmpty Then
                _enabledForeColor = DefaultCellStyle.ForeColor
                DefaultCellStyle.ForeColor = SystemColors.GrayText
            ElseIf (Enabled OrElse Not _grayOnDisable) AndAlso Not _enabledForeColor.IsEmpty Then
                DefaultCellStyle.ForeColor = _enabledForeColor
                _enabledForeColor = Color.Empty
            End If
            MyBase.OnEnabledChanged(e)
        End Sub

        Private ReadOnly Property LayoutFile As String
            Get
                If Path.IsPathRooted(IniName) Then Return IniName
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), IniName)
            End Get
        End Property

        Private ReadOnly Property KeepsWidths As Boolean
            Get
                Return SaveColumnsWidth AndAlso IniName <> "" AndAlso IniSection <> ""
            End Get
        End Property

        Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            If KeepsWidths AndAlso e.Column.Name <> "" Then
                Dim width As Integer
                If Integer.TryParse(EcSystem.IniGet(LayoutFile, IniSection, e.Column.Name, ""), width) AndAlso width > 0 Then e.Column.Width = width
            End If
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            If KeepsWidths AndAlso e.Column.Name <> "" Then
                EcSystem.IniSet(LayoutFile, IniSection, e.Column.Name, e.Column.Width.ToString(CultureInfo.InvariantCulture))
            End If
        End Sub

    End Class

    ''' <summary>A text cell edited as a number of its TextType, shown with TextFormat.</summary>
    Public Class UecTextDataGridViewCell
        Inherits DataGridViewTextBoxCell

        Public Property CommandType As uecText.eCmdType
        Public Property TextType As uecText.eTxtType
        Public Property TextFormat As String = ""
        Public Property UecReadOnly As Boolean
        Public Property TextAlign As HorizontalAlignment

        Public Overrides Property [ReadOnly] As Boolean
            Get
                Return UecReadOnly OrElse MyBase.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                MyBase.ReadOnly = value
            End Set
        End Property

        Public Overrides Function Clone() As Object
            Dim cell As UecTextDataGridViewCell = CType(MyBase.Clone(), UecTextDataGridViewCell)
            cell.CommandType = CommandType
            cell.TextType = TextType
            cell.TextFormat = TextFormat
            cell.UecReadOnly = UecReadOnly
            cell.TextAlign = TextAlign
            Return cell
        End Function

        ' The grid's text editor (which other columns may share) filters keys while one of these
        ' cells is being edited.
        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim editor As TextBox = TryCast(DataGridView.EditingControl, TextBox)
            If editor IsNot Nothing Then
                editor.TextAlign = TextAlign
                RemoveHandler editor.KeyPress, AddressOf EditorKeyPress
                AddHandler editor.KeyPress, AddressOf EditorKeyPress
            End If
        End Sub

        Private Shared Sub EditorKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Dim editor As TextBox = CType(sender, TextBox)
            Dim grid As DataGridView = CType(sender, IDataGridViewEditingControl).EditingControlDataGridView
            Dim cell As UecTextDataGridViewCell = If(grid Is Nothing, Nothing, TryCast(grid.CurrentCell, UecTextDataGridViewCell))
            If cell IsNot Nothing AndAlso cell.TextType <> uecText.eTxtType.Text AndAlso
               Not uecText.IsKeyAllowed(cell.TextType, editor.Text, editor.SelectionStart, editor.SelectionLength, e.KeyChar) Then
                e.Handled = True
            End If
        End Sub

        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
            If TextFormat <> "" AndAlso value IsNot Nothing AndAlso Not TypeOf value Is String AndAlso IsNumeric(value) Then
                Return CDbl(value).ToString(TextFormat, CultureInfo.CurrentCulture)
            End If
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function

    End Class

End Namespace
