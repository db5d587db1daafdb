' Plain data holder: a folder name defaulting to empty and an unset string array.
Namespace Forms
Public Class FloorViewFiles

    Public FloorFolderName As String = ""

    Public lm As String()

End Class
End Namespace
