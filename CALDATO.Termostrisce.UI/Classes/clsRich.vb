Namespace Classes

#Region " RichTextBox Support Enums "

''' <summary>
''' Specifies the border of a Rich Text cell to which
''' the border is applied to.
''' </summary>
Public Enum ERtfBorder
    ''' <summary>
    ''' Specifies the left border of the Rich Table.
    ''' </summary>
    Rtfbleft
    ''' <summary>
    ''' Specifies the top border of the Rich Table.
    ''' </summary>
    RtfbTop
    ''' <summary>
    ''' Specifies the right border of the Rich Table.
    ''' </summary>
    RftbRight
    ''' <summary>
    ''' Specifies the bottom border of the Rich Table.
    ''' </summary>
    RtfbBottom
End Enum

''' <summary>
''' Specifies whether the font being used in the Rich Text Box is Arial, Symbol
''' Courier New, or Wingdings.
''' </summary>
Public Enum ERtfFont
    ''' <summary>
    ''' Specifies the font being used in the Rich Text Box is Arial.
    ''' </summary>
    RtfArial
    ''' <summary>
    ''' Specifies the font being used in the Rich Text Box is Symbol.
    ''' </summary>
    RtfSymbol
    ''' <summary>
    ''' Specifies the font being used in the Rich Text Box is Courier New.
    ''' </summary>
    RtfCourierNew
    ''' <summary>
    ''' Specifies the font being used in the Rich Text Box Is Wingdings.
    ''' </summary>
    RtfWingdings
End Enum

''' <summary>
''' Represents the text alignment options for the text inside a Rich Text Box.
''' </summary>
Public Enum ERtfAlignment
    ''' <summary>
    ''' Specifies the text inside the Rich Text Block should be left-aligned.
    ''' </summary>
    RtfALeft
    ''' <summary>
    ''' Specifies the text inside the Rich Text Block should be right-aligned.
    ''' </summary>
    RtfARight
    ''' <summary>
    ''' Specifies the text inside the Rich Text Block is centered.
    ''' </summary>
    RtfACenter
    ''' <summary>
    ''' Specifies the text inside the Rich Text Block is justified.
    ''' </summary>
    RtfAJustified
End Enum

''' <summary>
''' Represents the font indentations that are used in the Rich Text Box.
''' </summary>
Public Enum ERtfIndentation
    ''' <summary>
    ''' Specifies the first line of the paragraph is the one indented to the right.
    ''' </summary>
    RtfFirstLine
    ''' <summary>
    ''' Specifies the rest of the text lines, ignoring the first, should be indented
    ''' by the amount set.
    ''' </summary>
    RtfLeftIndentation
    ''' <summary>
    ''' Specifies all of the lines of text are indented from the right.
    ''' </summary>
    RtfRightIndentation
End Enum

''' <summary>
''' Represents the tabulation stops in a Rich Text Box.
''' </summary>
Public Enum ERtfTab
    ''' <summary>
    ''' Specifies the text following the tab stop should start
    ''' at this location.
    ''' </summary>
    Rtftleft
    ''' <summary>
    ''' Specifies that the text following the tab stop should be
    ''' Centered on this location.
    ''' </summary>
    RtftCenter
    ''' <summary>
    ''' Specifies that the text following the tab stop should be
    ''' ended at this location.
    ''' </summary>
    Rtftright
End Enum

''' <summary>
''' Represents the different colors that a text can be inserted into a Rich Text Box.
''' </summary>
Public Enum ERtfColor
    ''' <summary>
    ''' Black.
    ''' </summary>
    RtfBlack = 1
    ''' <summary>
    ''' Blue.
    ''' </summary>
    RtfBlue
    ''' <summary>
    ''' Cyan.
    ''' </summary>
    RtfCyan
    ''' <summary>
    ''' Green.
    ''' </summary>
    RtfGreen
    ''' <summary>
    ''' Magenta.
    ''' </summary>
    RtfMagenta
    ''' <summary>
    ''' Red.
    ''' </summary>
    RtfRed
    ''' <summary>
    ''' Yellow.
    ''' </summary>
    RtfYellow
    ''' <summary>
    ''' Dark Blue.
    ''' </summary>
    RtfDarkBlue = 9
    ''' <summary>
    ''' Dark Cyan.
    ''' </summary>
    RtfDarkCyan
    ''' <summary>
    ''' Dark Green.
    ''' </summary>
    RtfDarkGreen
    ''' <summary>
    ''' Dark Magenta.
    ''' </summary>
    RtfDarkMagenta
    ''' <summary>
    ''' Dark Red.
    ''' </summary>
    RtfDarkRed
    ''' <summary>
    ''' Dark Yellow.
    ''' </summary>
    RtfDarkYellow
    ''' <summary>
    ''' Dark Gray.
    ''' </summary>
    RtfDarkGray
    ''' <summary>
    ''' Light Gray.
    ''' </summary>
    RtfLightGray
End Enum

''' <summary>
''' Represents the type of footers that can be applied to a Rich Text Box.
''' </summary>
Public Enum ERtfHeaderFooter
    ''' <summary>
    ''' Specifies the Header footer is being changed.
    ''' </summary>
    RtfHeader
    ''' <summary>
    ''' Specifies the footer is being changed.
    ''' </summary>
    RtfFooter
End Enum

''' <summary>
''' Represents the style and alignment that headers or footers can have.
''' </summary>
Public Enum ERtfHeaderFooterStyle
    ''' <summary>
    ''' Specifies the header or footer will occur in all of the pages.
    ''' </summary>
    RtfAllPage
    ''' <summary>
    ''' Specifies the header or footer will appear on the left side of the
    ''' document. This also applies to the right pages of oblique or mirrored
    ''' pages.
    ''' </summary>
    Rtfleft
    ''' <summary>
    ''' Specifies the header or footer will appear on the right side of the
    ''' right hand or oblique pages.
    ''' </summary>
    RtfRight
    ''' <summary>
    ''' Specifies the header or footer will appear only on the left page
    ''' of the first page in the section.
    ''' </summary>
    RtfFirstPage
End Enum
#End Region

End Namespace
