''' <summary>The drawing settings' values the settings dialog reads and writes.</summary>
Public Class myEnums
    ''' <summary>Drawing background, as the CAD control's IGABkColorBlack takes it.</summary>
    Public Enum eIGABKColor
        White = 0
        Black = 1
    End Enum
End Class

''' <summary>
''' Whether the project has its results drawing: Settings.InputGrafico is given the Boolean, so True
''' arrives as -1.
''' </summary>
Public Enum eInputGrafico
    None = 0
    True_ = -1
End Enum
