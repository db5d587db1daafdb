' Holds the database base name shared by the path builders.
Option Strict Off
Option Explicit On
Namespace Modules
Public Class CommonDefines

#Region "dBase file "

    Public Const MdbName As String = "DbSbTermostrisce"

#End Region


End Class
End Namespace
