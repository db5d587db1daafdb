' Stand-in for the system helpers of the maker's helper library (Valvano.EcSystem): ini files, paths,
' zip archives, temporary files and the desktop's opener for files, web addresses and mail.
Imports System.Diagnostics
Imports System.IO.Compression
Imports System.Text

Namespace Valvano

    Public Module EcSystem

        ''' <summary>The value of key in [section] of the ini file, or vstrDefault when the file, the
        ''' section or the key is missing. Section and key names ignore case.</summary>
        Public Function IniGet(ByVal vstrFile As String, ByVal vstrSection As String, ByVal vstrKey As String, ByVal vstrDefault As String) As String
            If Not File.Exists(vstrFile) Then Return vstrDefault
            Dim inSection As Boolean = False
            For Each line As String In File.ReadAllLines(vstrFile)
                Dim t As String = line.Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    inSection = String.Equals(t.Substring(1, t.Length - 2).Trim(), vstrSection, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso t.Contains("=") AndAlso Not t.StartsWith(";") Then
                    Dim pos As Integer = t.IndexOf("="c)
                    If String.Equals(t.Substring(0, pos).Trim(), vstrKey, StringComparison.OrdinalIgnoreCase) Then
                        Return t.Substring(pos + 1).Trim()
                    End If
                End If
            Next
            Return vstrDefault
        End Function

        ''' <summary>Writes key=value in [section] of the ini file, replacing the key if present and
        ''' adding the section if missing; the file and its folder are created when absent.</summary>
        Public Sub IniSet(ByVal vstrFile As String, ByVal vstrSection As String, ByVal vstrKey As String, ByVal vstrValue As String)
            Dim lines As New List(Of String)
            If File.Exists(vstrFile) Then lines.AddRange(File.ReadAllLines(vstrFile))
            Dim entry As String = vstrKey & "=" & vstrValue
            Dim sectionStart As Integer = -1
            Dim insertAt As Integer = -1
            For i As Integer = 0 To lines.Count - 1
                Dim t As String = lines(i).Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    If sectionStart >= 0 Then Exit For
                    If String.Equals(t.Substring(1, t.Length - 2).Trim(), vstrSection, StringComparison.OrdinalIgnoreCase) Then
                        sectionStart = i
                        insertAt = i + 1
                    End If
                ElseIf sectionStart >= 0 AndAlso t.Length > 0 Then
                    Dim pos As Integer = t.IndexOf("="c)
                    If pos > 0 AndAlso String.Equals(t.Substring(0, pos).Trim(), vstrKey, StringComparison.OrdinalIgnoreCase) Then
                        lines(i) = entry
                        WriteIni(vstrFile, lines)
                        Return
                    End If
                    insertAt = i + 1
                End If
            Next
            If sectionStart >= 0 Then
                lines.Insert(insertAt, entry)
            Else
                lines.Add("[" & vstrSection & "]")
                lines.Add(entry)
            End If
            WriteIni(vstrFile, lines)
        End Sub

        Private Sub WriteIni(ByVal vstrFile As String, ByVal lines As List(Of String))
            Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(vstrFile))
            If Not Directory.Exists(folder) Then Directory.CreateDirectory(folder)
            File.WriteAllLines(vstrFile, lines)
        End Sub

        ''' <summary>The path with a directory separator at its end.</summary>
        Public Function AddSlash(ByVal vstrPath As String) As String
            If String.IsNullOrEmpty(vstrPath) OrElse vstrPath.EndsWith("\") OrElse vstrPath.EndsWith("/") Then Return vstrPath
            Return vstrPath & Path.DirectorySeparatorChar
        End Function

        ''' <summary>Extracts every entry of the zip archive into the folder, overwriting files.</summary>
        Public Sub Unzip(ByVal vstrZipFile As String, ByVal vstrFolder As String)
            Using archive As ZipArchive = ZipFile.OpenRead(vstrZipFile)
                For Each entry As ZipArchiveEntry In archive.Entries
                    Dim target As String = Path.Combine(vstrFolder, entry.FullName)
                    If entry.FullName.EndsWith("/") Then
                        Directory.CreateDirectory(target)
                    Else
                        Directory.CreateDirectory(Path.GetDirectoryName(target))
                        entry.ExtractToFile(target, True)
                    End If
                Next
            End Using
        End Sub

        ''' <summary>Creates a new empty file with a unique name, starting with vstrPrefix, in the
        ''' temporary folder and returns its path in rstrFile.</summary>
        Public Function OpenTemp(ByRef rstrFile As String, ByVal vstrPrefix As String) As Boolean
            Try
                rstrFile = Path.Combine(Path.GetTempPath(), vstrPrefix & Guid.NewGuid().ToString("N").Substring(0, 12) & ".tmp")
                Using New FileStream(rstrFile, FileMode.CreateNew)
                End Using
                Return True
            Catch ex As IOException
                Return False
            Catch ex As UnauthorizedAccessException
                Return False
            End Try
        End Function

        ''' <summary>Opens a file or a web address with the desktop's opener; tells the user when
        ''' there is none.</summary>
        Public Sub OpenApps(ByVal vstrTarget As String)
            If Not StartWithOpener(vstrTarget) Then
                MessageBox.Show("No program is available to open:" & vbCrLf & vstrTarget, "Open", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Sub

        ''' <summary>Opens the user's mail program on a new message to vstrTo naming the project file
        ''' (to be attached); tells the user when there is no mail program.</summary>
        Public Sub MailTo(ByVal vstrFile As String, ByVal vstrAppDesc As String, ByVal vstrMessage As String, ByVal vstrTo As String, ByVal vstrTag As String)
            Dim subject As String = "[" & vstrTag & "] " & vstrAppDesc & " - " & Path.GetFileName(vstrFile)
            Dim body As New StringBuilder()
            If Not String.IsNullOrEmpty(vstrMessage) Then body.AppendLine(vstrMessage).AppendLine()
            body.Append("Project: ").Append(vstrFile)
            Dim address As String = "mailto:" & vstrTo & "?subject=" & Uri.EscapeDataString(subject) & "&body=" & Uri.EscapeDataString(body.ToString())
            If Not StartWithOpener(address) Then
                MessageBox.Show("No mail program is available. Please write to " & vstrTo & " and attach:" & vbCrLf & vstrFile, "Mail", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Sub

        ' Windows opens documents and addresses through the shell; elsewhere xdg-open does it (Mono
        ' cannot start a document itself). An opener that ends at once with an error counts as none.
        Private Function StartWithOpener(ByVal target As String) As Boolean
            Try
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                    Process.Start(New ProcessStartInfo(target) With {.UseShellExecute = True})
                    Return True
                End If
                Dim opener As Process = Process.Start(New ProcessStartInfo("xdg-open", """" & target.Replace("""", "\""") & """") With {.UseShellExecute = False})
                Return Not (opener.WaitForExit(3000) AndAlso opener.ExitCode <> 0)
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Module

End Namespace
