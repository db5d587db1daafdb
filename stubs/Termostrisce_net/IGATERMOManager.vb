' Stand-in for the maker's heating-strip plug-in of the CAD control (Termostrisce_net.IGATERMOManager):
' it registers on the control and keeps what it is given; with no drawing behind it, it draws nothing.
Namespace Termostrisce_net

    Public Class IGATERMOManager

        Private m_Control As ObriMex._DEcIGA
        Private m_ModuleID As Integer
        Private m_NTTDBPath As String = ""
        Private m_ZonaID As String = ""
        Private m_ZonaPiano As Integer
        Private m_Command As Integer
        ' Sub-zone string and drawn strip model of each zone, by "zone id|floor".
        Private ReadOnly m_Sottozone As New Dictionary(Of String, String)
        Private ReadOnly m_Strisce As New Dictionary(Of String, String)

        ''' <summary>
        ''' The drawing control (the OCX of AxEcIGA). Setting it registers this module on the control,
        ''' which hands back the module id its events carry.
        ''' </summary>
        Public Property IGAControl As Object
            Get
                Return m_Control
            End Get
            Set(value As Object)
                m_Control = CType(value, ObriMex._DEcIGA)
                m_ModuleID = If(m_Control Is Nothing, 0, m_Control.IGAAddPlugin(Me))
            End Set
        End Property

        ''' <summary>The working database of the project, where the plant's entities are kept.</summary>
        Public Sub IGASetNTTDBPath(path As String)
            m_NTTDBPath = path
        End Sub

        Public Function IGAGetOwnerModuleID() As Integer
            Return m_ModuleID
        End Function

        Public Function CreateTERMOViewManager() As IGATERMOViewManager
            Return New IGATERMOViewManager(m_Control)
        End Function

        ''' <summary>Stores the sub-zone string ("a;b§c;d") on the zone, which becomes the current zone.</summary>
        Public Sub SaveSottozoneZona(zonaId As String, numPiano As Integer, sottozoneId As String)
            m_ZonaID = zonaId
            m_ZonaPiano = numPiano
            m_Sottozone(ZonaKey()) = sottozoneId
        End Sub

        ''' <summary>Removes the strips drawn in the current zone.</summary>
        Public Sub RemoveStrisceFromZona()
            m_Strisce.Remove(ZonaKey())
            RefreshControl()
        End Sub

        ''' <summary>Records the strip model drawn in the current zone (arg1 to arg7: drawing codes the program passes as constants).</summary>
        Public Sub DrawStrisceInZona(arg1 As Integer, arg2 As Integer, arg3 As Integer, arg4 As Integer, arg5 As Integer, arg6 As Integer, arg7 As Integer,
                                     idDatiArch As Integer, model As String, orientamento As enumTERMODrawStartAttacco,
                                     portataTot As Double, contH2OTot As Double, dpLinea As Double, resaTot As Double, portataLin As Double,
                                     resaLin As Double, resaColl As Double, contH2OAlM As Double, contH2OColl As Double)
            m_Strisce(ZonaKey()) = model
            RefreshControl()
        End Sub

        ''' <summary>The preview is drawn in the zone's drawing, of which there is none here.</summary>
        Public Sub PreviewStrisceInZona(lines As Integer, sottozone As String, larghezza As Double, altezza As Double, interasse As Double, orientamento As Integer, tipoAndataRitorno As Integer)
            RefreshControl()
        End Sub

        ''' <summary>
        ''' Splits the zone's drawn outline into sub-zones. No zone outline is drawn here, so the split
        ''' fails (1); 0 would mean done.
        ''' </summary>
        Public Function DefineSottozoneZona(zonaId As String, numPiano As Integer, orientamenti As Object()) As Integer
            Return 1
        End Function

        ''' <summary>
        ''' Starts one of the plug-in's drawing commands, named by its command-bar item id (start node,
        ''' common/supply/return/connection sections, building perimeter, zone, unit heater), for the
        ''' given network group and strip connection kind; automatico lets the plug-in lay the sections
        ''' itself. The user places the entity in the drawing, which is not drawn here, so the command
        ''' only becomes the one in progress. 0 when started, 1 with no control.
        ''' </summary>
        Public Function IGAExecCommand(cmdID As Integer, gruppo As Integer, tipo As Integer, automatico As Boolean) As Integer
            If m_Control Is Nothing Then Return 1
            m_Command = cmdID
            Return 0
        End Function

        ''' <summary>The command-bar item id of the last command started, 0 before any.</summary>
        Public ReadOnly Property IGACurrentCommand As Integer
            Get
                Return m_Command
            End Get
        End Property

        Private Function ZonaKey() As String
            Return m_ZonaID & "|" & m_ZonaPiano.ToString()
        End Function

        Private Sub RefreshControl()
            If m_Control IsNot Nothing Then m_Control.IGARefreshDrawArea()
        End Sub

    End Class

End Namespace
