' Stand-in for the base helpers of the maker's helper library (Valvano.EcBase): the text of a
' resource string made ready for display.
Imports System.Runtime.CompilerServices

Namespace Valvano

    Public Module EcBase

        ''' <summary>The text with its written escapes \r\n, \n and \r turned into line breaks.</summary>
        <Extension()>
        Public Function ECStringFormat(ByVal s As String) As String
            If s Is Nothing Then Return ""
            Return s.Replace("\r\n", vbCrLf).Replace("\n", vbCrLf).Replace("\r", vbCrLf)
        End Function

    End Module

End Namespace
