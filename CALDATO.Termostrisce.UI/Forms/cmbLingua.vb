' Holds one language choice for a combo box; ToString returns the description, so the list shows
' it while ID and langCode stay attached to the item.
Namespace Forms
    Public Class cmbLingua

        Public ID As Integer = 0
        Public langCode As String = ""
        Public langDescr As String = ""

        Public Sub New(ByVal ID As Integer, ByVal Code As String, ByVal Descr As String)
            Me.ID = ID
            Me.langCode = Code
            Me.langDescr = Descr

        End Sub


        Public Overrides Function ToString() As String
            Return Me.langDescr
        End Function
    End Class
End Namespace
