' Stand-in for the tooltip of the maker's helper library (Valvano.ctlEcStandardTooltip): a ToolTip.
Imports System.ComponentModel

Namespace Valvano

    Public Class ctlEcStandardTooltip
        Inherits ToolTip

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

    End Class

End Namespace
