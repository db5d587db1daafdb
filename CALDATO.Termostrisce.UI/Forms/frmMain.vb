' Main application window built on the ECAppManager base. The constructor sets the install, work
' and local data paths, the version information and the language, and keeps the first command-line
' argument as a project path. ValoriMDI stores the header values for a new project and raises a
' flag. The next CreateNewMDI call copies those values into a freshly created MDI window and then
' clears the flag. It also hands over and clears the command-line path, so each is used only once.
' Loading the form shows a modal splash dialog.
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Modules.mdlGlobals

Namespace Forms
Public Class frmMain
    Inherits ECTemplate.ECAppManager

    'variabile per aprire direttamente il progetto passato da riga di comando
    Private mstrCommandLineProjectPath As String

#Region "DATI NEW POROGETTO"
    Private _progettista As String
    Private _edificio As String
    Private _indirizzo As String
    Private _note As String
    Private _dataProgetto As String
    Private _bNewPrj As Boolean
    Private _tipoProgetto As eTipoProgetto

#End Region

#Region "PATH PER INSTALLAZIONE ARCHIVI"

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        CheckLic = False

        ' Outside a debugger, reading paths from the INI file is switched off and the executable's
        ' folder becomes the install path. Under a debugger these keep their base values.
        If Not Diagnostics.Debugger.IsAttached Then
            ReadIniPaths = False
            PathInstallazione = My.Application.Info.DirectoryPath
            PathLavori = FolderAndFilePathProvider.CreateFolderLavori
        End If

        ECAppMajor = My.Application.Info.Version.Major
        ECAppMinor = My.Application.Info.Version.Minor
        ECAppRevision = My.Application.Info.Version.Revision
        ECAppDesc = My.Resources.LocalizedResources.strECAppDesc

        'verifica se è stato avviato da terminale il programma passando l'argomento del percorso del file database
        'ad esempio  "...Duck5.exe "C:\Garrerel\Duck5-DB\111_FM-UT-A222_20141124_B\111_FM-UT-A222.Duck5" "
        Dim commandLineArgsCount = My.Application.CommandLineArgs.Count()
        ' Only the first argument is kept. With no arguments the path is empty, which CreateNewMDI
        ' treats as no project to open.
        If commandLineArgsCount > 0 Then
            mstrCommandLineProjectPath = My.Application.CommandLineArgs.Item(0)
        Else
            mstrCommandLineProjectPath = ""
        End If

        'dichiariamo così PathInstallazione dovuto al kick-off che lo cancella
        PathInstallazione = FolderAndFilePathProvider.BuildLocalAppDataPath()

        ECLanguage = IniGetLanguage()

    End Sub

#End Region

#Region "CREAZIONE FORM MDI"
    ''' <summary>
    ''' The header values are written after CreateProject, onto the project it sets up.
    ''' </summary>
    Protected Overrides Function CreateNewMDI() As ECTemplate.ECMDIParent
        Dim frm As New FrmMdi2014()
        frm.CreateProject()
        If _bNewPrj Then
            frm.ProjectDataGenerali.Progettista = _progettista
            frm.ProjectDataGenerali.Edificio = _edificio
            frm.ProjectDataGenerali.Indirizzo = _indirizzo
            frm.ProjectDataGenerali.Note = _note
            frm.ProjectDataGenerali.DataProgetto = _dataProgetto
            frm.ProjectDataGenerali.TipoProgetto = _tipoProgetto
            ' The defaults FrmMdi2014.NewProject gives a project made in an empty window.
            frm.ProjectDataGenerali.DPLineare = 30
            ' For graphic-input projects the background colour comes from the IGABkColor key in
            ' the INI Settings section, falling back to IGA_BkColorBlack. CInt throws if the
            ' stored text is not numeric.
            If _tipoProgetto = eTipoProgetto.eInputGrafico Then frm.ProjectDataGenerali.IgaBackgroundColor = CInt(Valvano.EcSystem.IniGet(INIClass.ININame, "Settings", "IGABkColor", IGA_BkColorBlack.ToString()))
            frm.bNewPrj = True
            ' Clearing the flag makes any later window a plain project unless ValoriMDI is called
            ' again.
            _bNewPrj = False
        End If

        If mstrCommandLineProjectPath <> "" Then
            frm.CommandLineProjectPath = mstrCommandLineProjectPath
            mstrCommandLineProjectPath = ""
        End If

        Return frm
    End Function

    ''' <summary>
    ''' Only stores the values. They take effect when the base next calls CreateNewMDI.
    ''' </summary>
    Public Sub ValoriMDI(progettista As String, edificio As String, indirizzo As String, noteProgetto As String, dataProgetto As String, tipoProgetto As eTipoProgetto)
        _progettista = progettista
        _edificio = edificio
        _indirizzo = indirizzo
        _note = noteProgetto
        _dataProgetto = dataProgetto
        _tipoProgetto = tipoProgetto
        _bNewPrj = True
    End Sub

    Public Overrides Function LoadAppData() As Boolean
        Return True
    End Function
#End Region

#Region "SPLASH"

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' In the designer only the base load runs, so no splash dialog blocks it.
        If Me.DesignMode Then
            MyBase.OnLoad(e)
            Return
        End If
        MyBase.OnLoad(e)
        Using sp As New Splash
            sp.timeoutSec = 5
            sp.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Shows the same dialog in about mode, passing the timeout straight through.
    ''' </summary>
    Public Sub ShowSplashEx(Optional timeout As Integer = 0)
        Using sp As New Splash
            sp.isAbout = True
            sp.timeoutSec = timeout
            sp.ShowDialog()
        End Using
    End Sub

#End Region

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

End Class
End Namespace
