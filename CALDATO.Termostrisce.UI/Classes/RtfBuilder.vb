Imports System.IO
Imports System.Text

Namespace Classes

    ''' <summary>
    ''' Writes a Rich Text Format document to a file, piece by piece: groups (sections), paragraphs
    ''' with spacing, tab stops and indentation, text with size, bold, colour and alignment, and
    ''' tables whose cells are filled by the handlers of OnCellHeader, OnCellData and
    ''' OnCellMoveNext. Lengths are in twips; table widths are percentages of the text width.
    ''' </summary>
    Public Class RtfBuilder

        ''' <summary>A4 page with 2 cm margins: 11906 - 2 × 1134 twips of text width.</summary>
        Private Const PageWidth As Integer = 11906
        Private Const PageHeight As Integer = 16838
        Private Const Margin As Integer = 1134
        Private Const TextWidth As Integer = PageWidth - 2 * Margin

        ''' <summary>The colour table in the order of ERtfColor (entry 8, not in the enum, is white).</summary>
        Private Const ColorTable As String = "{\colortbl ;\red0\green0\blue0;\red0\green0\blue255;\red0\green255\blue255;\red0\green255\blue0;" &
            "\red255\green0\blue255;\red255\green0\blue0;\red255\green255\blue0;\red255\green255\blue255;\red0\green0\blue128;" &
            "\red0\green128\blue128;\red0\green128\blue0;\red128\green0\blue128;\red128\green0\blue0;\red128\green128\blue0;" &
            "\red128\green128\blue128;\red192\green192\blue192;}"

        Private ReadOnly _targetFile As String
        Private _writer As StreamWriter
        Private _openSections As Integer
        ''' <summary>True once text or a tab has been written in the current paragraph.</summary>
        Private _paragraphText As Boolean

        ''' <summary>Raised for each header cell of a table, numbered from 1.</summary>
        Public Event OnCellHeader(nCell As Integer)
        ''' <summary>Raised for each data cell of the current row, numbered from 1.</summary>
        Public Event OnCellData(nCell As Integer)
        ''' <summary>Raised before each data row; the handler sets valid to True while a row exists.</summary>
        Public Event OnCellMoveNext(ByRef valid As Boolean)

        Private Sub New(targetFile As String)
            _targetFile = targetFile
        End Sub

        Public Shared Function GetInstance(targetFile As String) As RtfBuilder
            Return New RtfBuilder(targetFile)
        End Function

        ''' <summary>
        ''' Creates (or overwrites) the file and writes the document header. Returns False when the
        ''' file cannot be written.
        ''' </summary>
        Public Function Create() As Boolean
            Try
                _writer = New StreamWriter(_targetFile, False, Encoding.ASCII)
            Catch ex As Exception
                Return False
            End Try
            _openSections = 0
            _paragraphText = False
            Dim header As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0\uc1")
            header.Append("{\fonttbl{\f0\fswiss Arial;}{\f1\froman\fcharset2 Symbol;}{\f2\fmodern Courier New;}{\f3\fnil\fcharset2 Wingdings;}}")
            header.Append(ColorTable)
            header.AppendFormat("\paperw{0}\paperh{1}\margl{2}\margr{2}\margt{2}\margb{2}", PageWidth, PageHeight, Margin)
            header.AppendLine("\pard\plain\f0\fs20 ")
            _writer.Write(header.ToString())
            Return True
        End Function

        ''' <summary>Closes the groups still open, ends the document and closes the file.</summary>
        Public Sub Close()
            If _writer Is Nothing Then Return
            CloseAllSections()
            _writer.Write("\par}")
            _writer.Close()
            _writer = Nothing
        End Sub

        Public Sub OpenSection()
            Emit("{")
            _openSections += 1
        End Sub

        Public Sub CloseSection()
            If _openSections = 0 Then Return
            Emit("}")
            _openSections -= 1
        End Sub

        Public Sub CloseAllSections()
            While _openSections > 0
                CloseSection()
            End While
        End Sub

        Public Sub AddSpaceBefore(twips As Integer)
            Emit("\sb" & twips & " ")
        End Sub

        Public Sub AddSpaceAfter(twips As Integer)
            Emit("\sa" & twips & " ")
        End Sub

        Public Sub InsertTab(kind As ERtfTab, position As Integer)
            Select Case kind
                Case ERtfTab.RtftCenter
                    Emit("\tqc")
                Case ERtfTab.Rtftright
                    Emit("\tqr")
            End Select
            Emit("\tx" & position & " ")
        End Sub

        Public Sub AddTab()
            Emit("\tab ")
            _paragraphText = True
        End Sub

        Public Sub SetIndentation(kind As ERtfIndentation, twips As Integer)
            Select Case kind
                Case ERtfIndentation.RtfFirstLine
                    Emit("\fi" & twips & " ")
                Case ERtfIndentation.RtfLeftIndentation
                    Emit("\li" & twips & " ")
                Case ERtfIndentation.RtfRightIndentation
                    Emit("\ri" & twips & " ")
            End Select
        End Sub

        Public Sub SetAlignment(alignment As ERtfAlignment)
            Select Case alignment
                Case ERtfAlignment.RtfARight
                    Emit("\qr ")
                Case ERtfAlignment.RtfACenter
                    Emit("\qc ")
                Case ERtfAlignment.RtfAJustified
                    Emit("\qj ")
                Case Else
                    Emit("\ql ")
            End Select
        End Sub

        ''' <summary>
        ''' Writes text in the given size (points), colour and weight. Bold stays on until EndBold
        ''' or the next paragraph.
        ''' </summary>
        Public Sub AddText(text As String, fontSize As Single, bold As Boolean, color As ERtfColor)
            Emit(String.Format("\fs{0}\cf{1}{2} ", CInt(fontSize * 2), CInt(color), If(bold, "\b", "\b0")))
            Emit(Escape(text))
            _paragraphText = True
        End Sub

        Public Sub EndBold()
            Emit("\b0 ")
        End Sub

        ''' <summary>
        ''' With newParagraph the paragraph ends and the next one starts from default settings,
        ''' so spacing, tab stops and text settings are given again for it; otherwise a line break.
        ''' </summary>
        Public Sub NewLine(Optional newParagraph As Boolean = False)
            If newParagraph Then
                Emit("\par\pard\plain\f0\fs20" & Environment.NewLine)
                _paragraphText = False
            Else
                Emit("\line ")
            End If
        End Sub

        ''' <summary>
        ''' Writes a table whose column widths are percentages of the text width: a header row (when
        ''' withHeader) with OnCellHeader for each cell, then one row per OnCellMoveNext that sets
        ''' valid, with OnCellData for each cell.
        ''' </summary>
        Public Sub CreateTable(widths As Integer(), withHeader As Boolean)
            If _paragraphText Then Emit("\par")
            _paragraphText = False
            Dim rowDefinition As New StringBuilder("\trowd\trgaph70\trleft0")
            If withHeader Then rowDefinition.Append("\trhdr")
            Dim percent As Integer = 0
            For Each w In widths
                percent += w
                rowDefinition.Append("\clvertalc\clbrdrt\brdrs\brdrw10\clbrdrl\brdrs\brdrw10\clbrdrb\brdrs\brdrw10\clbrdrr\brdrs\brdrw10")
                rowDefinition.Append("\cellx" & CInt(TextWidth * percent / 100))
            Next
            If withHeader Then
                EmitRow(rowDefinition.ToString(), widths.Length, Sub(nCell) RaiseEvent OnCellHeader(nCell))
                rowDefinition.Replace("\trhdr", "")
            End If
            Dim valid As Boolean
            Do
                valid = False
                RaiseEvent OnCellMoveNext(valid)
                If Not valid Then Exit Do
                EmitRow(rowDefinition.ToString(), widths.Length, Sub(nCell) RaiseEvent OnCellData(nCell))
            Loop
            Emit("\pard\plain\f0\fs20 ")
        End Sub

        ''' <summary>One table row of the given definition, its cells written in turn by fill (1-based).</summary>
        Private Sub EmitRow(rowDefinition As String, cells As Integer, fill As Action(Of Integer))
            Emit(rowDefinition & Environment.NewLine)
            For nCell = 1 To cells
                Emit("\pard\intbl\plain\f0\fs20 ")
                fill(nCell)
                Emit("\cell" & Environment.NewLine)
            Next
            Emit("\row" & Environment.NewLine)
        End Sub

        ''' <summary>
        ''' Escapes the RTF specials \ { }, writes characters beyond ASCII as \uN? (N the signed
        ''' 16-bit code), tabs as \tab and line breaks as \line.
        ''' </summary>
        Public Shared Function Escape(text As String) As String
            If String.IsNullOrEmpty(text) Then Return ""
            Dim sb As New StringBuilder(text.Length)
            Dim i As Integer = 0
            While i < text.Length
                Dim ch = text(i)
                Select Case ch
                    Case "\"c, "{"c, "}"c
                        sb.Append("\"c).Append(ch)
                    Case ControlChars.Tab
                        sb.Append("\tab ")
                    Case ControlChars.Cr, ControlChars.Lf
                        If ch = ControlChars.Cr AndAlso i + 1 < text.Length AndAlso text(i + 1) = ControlChars.Lf Then i += 1
                        sb.Append("\line ")
                    Case Else
                        Dim code = AscW(ch)
                        If code > 127 Then
                            sb.Append("\u").Append(If(code > 32767, code - 65536, code)).Append("?"c)
                        ElseIf code >= 32 Then
                            sb.Append(ch)
                        End If
                End Select
                i += 1
            End While
            Return sb.ToString()
        End Function

        Private Sub Emit(rtf As String)
            If _writer IsNot Nothing Then _writer.Write(rtf)
        End Sub

    End Class

End Namespace
