' Stand-in for the maker's project handling in its MDI template (ECTemplate): the open project's file
' and its lock, and the temporary work folder a project is unpacked into (ECTmpProject).
Imports System.Diagnostics

Namespace ECTemplate

    ''' <summary>The project file of a window: its path and name, whether a project is open, and a
    ''' read lock that keeps other programs from writing the file while it is open.</summary>
    Public Class ECProjectManager
        Private _file As String = ""
        Private _lock As FileStream

        Public Property ProjectOpened As Boolean

        ''' <summary>Full path of the project file; "" for a project never saved.</summary>
        Public Property OriginalDocFile As String
            Get
                Return _file
            End Get
            Set(value As String)
                If value <> _file Then UnlockPrjFile()
                _file = If(value, "")
            End Set
        End Property

        ''' <summary>The project file's name without folder and extension.</summary>
        Public ReadOnly Property OriginalDocName As String
            Get
                Return If(_file = "", "", Path.GetFileNameWithoutExtension(_file))
            End Get
        End Property

        Public Sub LockPrjFile()
            If _lock IsNot Nothing OrElse _file = "" OrElse Not File.Exists(_file) Then Return
            Try
                _lock = New FileStream(_file, FileMode.Open, FileAccess.Read, FileShare.Read)
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        End Sub

        Public Sub UnlockPrjFile()
            If _lock Is Nothing Then Return
            _lock.Dispose()
            _lock = Nothing
        End Sub
    End Class

    ''' <summary>A temporary work folder (under the temporary folder's ECTempFolderName) holding an
    ''' unpacked project. Beside it, "folder.info" names the process using it and the project file, so
    ''' a folder left by a process that has ended can be offered again.</summary>
    Public Class ECTmpProject
        Public ReadOnly Property WorkFolder As String
        Public Property OriginalDocFile As String = ""

        Private Sub New(folder As String)
            WorkFolder = folder
        End Sub

        Public ReadOnly Property Created As Date
            Get
                Return Directory.GetCreationTime(WorkFolder)
            End Get
        End Property

        Private ReadOnly Property InfoFile As String
            Get
                Return WorkFolder & ".info"
            End Get
        End Property

        ''' <summary>A new empty work folder under root, taken by this process.</summary>
        Friend Shared Function Create(root As String) As ECTmpProject
            Dim prj As New ECTmpProject(Path.Combine(root, "PRJ" & Date.Now.ToString("yyyyMMddHHmmss") & "_" & Guid.NewGuid().ToString("N").Substring(0, 6)))
            Directory.CreateDirectory(prj.WorkFolder)
            prj.Save()
            Return prj
        End Function

        ''' <summary>Records this process and the project file beside the folder.</summary>
        Friend Sub Save()
            File.WriteAllLines(InfoFile, {Process.GetCurrentProcess().Id.ToString(), OriginalDocFile})
        End Sub

        Friend Sub Delete()
            Try
                If Directory.Exists(WorkFolder) Then Directory.Delete(WorkFolder, True)
                If File.Exists(InfoFile) Then File.Delete(InfoFile)
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        End Sub

        ''' <summary>The work folders under root whose process has ended.</summary>
        Friend Shared Function LeftOpen(root As String) As List(Of ECTmpProject)
            Dim found As New List(Of ECTmpProject)
            If Not Directory.Exists(root) Then Return found
            For Each info In Directory.GetFiles(root, "*.info")
                Dim folder = info.Substring(0, info.Length - ".info".Length)
                If Not Directory.Exists(folder) Then Continue For
                Dim lines = File.ReadAllLines(info)
                Dim pid As Integer
                If lines.Length > 0 AndAlso Integer.TryParse(lines(0), pid) AndAlso IsRunning(pid) Then Continue For
                found.Add(New ECTmpProject(folder) With {.OriginalDocFile = If(lines.Length > 1, lines(1), "")})
            Next
            Return found
        End Function

        Private Shared Function IsRunning(pid As Integer) As Boolean
            Try
                Using p = Process.GetProcessById(pid)
                    Return Not p.HasExited
                End Using
            Catch ex As ArgumentException
                Return False
            Catch ex As InvalidOperationException
                Return False
            End Try
        End Function
    End Class

End Namespace
