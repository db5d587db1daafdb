''' <summary>The drawing settings' values the settings dialog reads and writes.</summary>
Public Class myEnums
    ''' <summary>Drawing background, as the CAD control's IGABkColorBlack takes it.</summary>
    Public Enum eIGABKColor
        White = 0
        Black = 1
    End Enum
End Class

''' <summary>
''' Settings.InputGrafico is given the Boolean "the results view exists", so True arrives as -1: the
''' colour and the calculation values are offered; None (no results view) leaves the calculation
''' values as they are; True_ does not offer the colour.
''' </summary>
Public Enum eInputGrafico
    None = 0
    True_ = 1
End Enum
