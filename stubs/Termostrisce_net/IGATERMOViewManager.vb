' Stand-in for the heating-strip plug-in's view manager (Termostrisce_net.IGATERMOViewManager): it keeps
' the highlighted entities and the legend objects and passes the highlights on to the drawing control.
Namespace Termostrisce_net

    Public Class IGATERMOViewManager

        Private ReadOnly m_Control As ObriMex._DEcIGA
        Private ReadOnly m_Selected As New List(Of SelectedEntity)
        Private ReadOnly m_Legende As New List(Of SelectedEntity)

        Friend Sub New(control As ObriMex._DEcIGA)
            m_Control = control
        End Sub

        Public Sub Notify3DViewChanged()
            If m_Control IsNot Nothing Then m_Control.IGARefreshDrawArea()
        End Sub

        Public Sub AddSelectedNTT(floorId As Integer, nttDbcId As String)
            SetSelectedNTT(floorId, nttDbcId, 1)
        End Sub

        Public Sub RemoveSelectedNTTEx(floorId As Integer, nttDbcId As String)
            SetSelectedNTT(floorId, nttDbcId, 0)
        End Sub

        ''' <summary>Highlights (selected 1) or clears (0) one entity.</summary>
        Public Sub SetSelectedNTT(floorId As Integer, nttDbcId As String, selected As Integer)
            Dim entity As SelectedEntity = m_Selected.Find(Function(s) s.FloorID = floorId AndAlso s.DbcID = nttDbcId)
            If selected <> 0 AndAlso entity Is Nothing Then
                m_Selected.Add(New SelectedEntity(floorId, nttDbcId))
            ElseIf selected = 0 AndAlso entity IsNot Nothing Then
                m_Selected.Remove(entity)
            Else
                Return
            End If
            ShowSelection(1)
        End Sub

        Public Sub ResetSelectedNTTs(update As Integer)
            m_Selected.Clear()
            ShowSelection(update)
        End Sub

        ''' <summary>Adds an object to the legend list; 0 when added, 1 when it was there already.</summary>
        Public Function AddObjForLegende(objDbcId As String, piano As Integer) As Integer
            If m_Legende.Exists(Function(s) s.FloorID = piano AndAlso s.DbcID = objDbcId) Then Return 1
            m_Legende.Add(New SelectedEntity(piano, objDbcId))
            Return 0
        End Function

        ''' <summary>Selecting in the view needs drawn entities; there are none here.</summary>
        Public Sub StartSelectNTTInView()
        End Sub

        Public Sub EndSelectNTTInView()
        End Sub

        ''' <summary>Hands the highlighted entities to the control again.</summary>
        Private Sub ShowSelection(update As Integer)
            If m_Control Is Nothing Then Return
            m_Control.IGARemoveSelectedNTTEx(update)
            For Each entity As SelectedEntity In m_Selected
                m_Control.IGAAddSelectedNTT(entity)
            Next
        End Sub

        Private Class SelectedEntity
            Public ReadOnly FloorID As Integer
            Public ReadOnly DbcID As String

            Public Sub New(floorId As Integer, dbcId As String)
                Me.FloorID = floorId
                Me.DbcID = dbcId
            End Sub

            Public Overrides Function ToString() As String
                Return DbcID
            End Function
        End Class

    End Class

End Namespace
