' Stand-in for the maker's drawings plug-in of the CAD control (IGADrawings_net.IGADrawingsManager): it
' registers on the control and keeps the working database path it is given.
Namespace IGADrawings_net

    Public Class IGADrawingsManager

        Private m_Control As ObriMex._DEcIGA
        Private m_NTTDBPath As String = ""

        Public Property IGAControl As Object
            Get
                Return m_Control
            End Get
            Set(value As Object)
                m_Control = CType(value, ObriMex._DEcIGA)
                If m_Control IsNot Nothing Then m_Control.IGAAddPlugin(Me)
            End Set
        End Property

        Public Sub IGASetNTTDBPath(path As String)
            m_NTTDBPath = path
        End Sub

    End Class

End Namespace
