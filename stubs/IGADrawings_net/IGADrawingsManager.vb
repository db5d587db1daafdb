' Stand-in for the maker's drawings plug-in of the CAD control (IGADrawings_net.IGADrawingsManager): it
' registers on the control and keeps the working database path it is given.
Namespace IGADrawings_net

    Public Class IGADrawingsManager

        Private m_Control As ObriMex._DEcIGA
        Private m_NTTDBPath As String = ""
        Private m_Command As Integer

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

        ''' <summary>
        ''' Starts a drawing command (node, line, block, text: its command-bar item id); the user places
        ''' the object in the drawing, which is not drawn here. 0 when started, 1 with no control.
        ''' </summary>
        Public Function IGAExecCommand(cmdID As Integer) As Integer
            If m_Control Is Nothing Then Return 1
            m_Command = cmdID
            Return 0
        End Function

    End Class

End Namespace
