' Builds folder and file paths for the project databases. Per-user documents and local-data
' folders named SBTermostrisce are created on demand. The master (.mst) and catalogue (.dat)
' databases are taken from a Database folder under the application base directory. Working copies
' get a .sqlite extension inside a folder the caller supplies.
Option Strict On
Imports System.IO
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Services

Namespace Modules
Friend Module FolderAndFilePathProvider
    Private Const DbWorkingName As String = "DbSbTermostrisce"
    Private Const DbMasterName As String = "DbSbTermostrisce"
    Private Const DbCatalogoName As String = "DbSbCatalogo"
    Private Const DbMasterExtension As String = "mst"
    Private Const DbCatalogoExtension As String = "dat"
    Private Const DbTemporaryExtension As String = "sqlite"

    ''' <summary>
    ''' Creates the SBTermostrisce folder under the user's documents if it is missing, then returns
    ''' its path.
    ''' </summary>
    Public Function CreateFolderLavori() As String
        Dim folderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "SBTermostrisce")

        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        Return folderPath
    End Function
    ''' <summary>
    ''' Unlike the other folder builders, this one only combines paths and never creates the folder.
    ''' </summary>
    Public Function GetLocal(relativePath As String) As String
        Return Path.Combine(
            Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
                         "SBTermostrisce"), relativePath)
    End Function
    ''' <summary>
    ''' With folder "C:\p" this gives "C:\p\DbSbTermostrisce.sqlite".
    ''' BuildMasterTemporaryDatabaseName returns the same path for the same folder.
    ''' </summary>
    Public Function BuildWorkingDatabaseName(folder As String) As String
        Return Path.Combine(folder, $"{Modules.CommonDefines.MdbName}.{DbTemporaryExtension}")
    End Function
    Public Function BuildMasterDatabaseName() As String
        ' The file name comes from CommonDefines.MdbName plus the "mst" extension, not from this
        ' module's own name constants.
        Return Path.Combine(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database"), $"{Modules.CommonDefines.MdbName}.{DbMasterExtension}")
    End Function
    Public Function BuildCatalogoDatabaseName() As String
        Return Path.Combine(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database"), $"{DbCatalogoName}.{DbCatalogoExtension}")
    End Function
    Public Function BuildMasterTemporaryDatabaseName(folder As String) As String
        Return Path.Combine(folder, $"{Modules.CommonDefines.MdbName}.{DbTemporaryExtension}")
    End Function
    ''' <summary>
    ''' Same create-if-missing pattern as CreateFolderLavori, but under the local application data
    ''' folder.
    ''' </summary>
    Public Function BuildLocalAppDataPath() As String

        Dim folderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "SBTermostrisce")

        If Not Directory.Exists(folderPath) Then

            Directory.CreateDirectory(folderPath)

        End If

        Return folderPath
    End Function
End Module
End Namespace
