' Stand-in for the maker's docking library (ECDocking): the enums the program's docked forms and the
' ECTemplate docking panel use.
Namespace ECDocking

    Public Enum DockState
        Unknown = 0
        Float = 1
        DockTopAutoHide = 2
        DockLeftAutoHide = 3
        DockBottomAutoHide = 4
        DockRightAutoHide = 5
        Document = 6
        DockTop = 7
        DockLeft = 8
        DockBottom = 9
        DockRight = 10
        Hidden = 11
    End Enum

    <Flags>
    Public Enum DockAreas
        Float = 1
        DockLeft = 2
        DockRight = 4
        DockTop = 8
        DockBottom = 16
        Document = 32
    End Enum

    Public Enum DocumentStyle
        DockingMdi = 0
        DockingWindow = 1
        DockingSdi = 2
        SystemMdi = 3
    End Enum

End Namespace
