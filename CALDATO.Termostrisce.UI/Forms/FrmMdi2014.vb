' Holds the state of an MDI parent form built on ECMDIParent2014: ribbon tabs, panels and buttons,
' a BackgroundWorker, references to the child forms and command bars it hosts, two
' SqlDatabaseProvider instances, an OleDb connection, and flags and settings that its other
' methods share. Two small methods keep the parameter lists of the Windows API functions
' GetPrivateProfileString and WritePrivateProfileString but pass the work to the managed IniGet
' and IniSet of Valvano.EcSystem, so callers written against those signatures need no change.
' Fields declared WithEvents let Handles clauses in the class react to the controls and forms they
' refer to.
Imports System.Data.OleDb
Imports System.Threading
Imports ECCore
Imports ECCore.ExtensionMethods
Imports ECUtils
Imports CALDATO.Termostrisce.UI.Forms.Elements
Imports CALDATO.Termostrisce.UI.Models
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.DAL.Services
Imports CALDATO.Termostrisce.DAL.Archivio
Imports CALDATO.Termostrisce.UI.Print
Imports CALDATO.Termostrisce.UI.UserControls
Imports CALDATO.Termostrisce.Utility.Constants

Imports System.Text
Imports ECTemplate
Imports ECApp
Imports System.Data.SqlClient
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Utility.Functions
Imports CALDATO.Termostrisce.DAL.Constants
Imports CALDATO.Termostrisce.UI.Helper
Imports CALDATO.Termostrisce.DAL
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.UI.Events
Imports System.ComponentModel
Imports ECCore.Enumerations
Imports CALDATO.Termostrisce.UI.Forms.Base
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports CALDATO.Termostrisce.UI.Forms.IGA
Imports CALDATO.Termostrisce.UI.Forms.Inserimento

Namespace Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMdi2014
    Inherits ECMDIParent2014

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlImpiantiCalcoli As ucImpiantiCalcoli
    Friend WithEvents cmdZoomUndoRis As Button
    Friend WithEvents RibbonOrbOptionButtonEsci As RibbonOrbOptionButton
    Friend WithEvents BackgroundWorker1 As BackgroundWorker
    ''' <summary>
    ''' This and _sqlDatabaseProviderArchivio are two separate provider instances. They are plain
    ''' Private fields rather than WithEvents, so no Handles clause can bind to them.
    ''' </summary>
    Private _sqlDatabaseProvider As SqlDatabaseProvider
    Friend WithEvents pnlMDI As DockPanelELLELIA
    Private _sqlDatabaseProviderArchivio As SqlDatabaseProvider
    Friend WithEvents PlaceholderPanel As DockPanelELLELIA
    Friend WithEvents RibbonTabConfiguratore As RibbonTab
    Friend WithEvents rbPanelConfigClose As RibbonPanel
    Friend WithEvents btcChiudiConfig As RibbonButton
    Friend WithEvents btnConfigDelItem As RibbonPanel
    Friend WithEvents btnConfigNewZona As RibbonButton
    Friend WithEvents btnConfigCopyZona As RibbonButton
    Friend WithEvents btnConfigDeleteZona As RibbonButton
    Friend WithEvents rbPanelConfigReti As RibbonPanel
    Friend WithEvents btnConfigEditZona As RibbonButton
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents btnConfigEditTermos As RibbonButton
    Friend WithEvents btnConfigDeleteTermos As RibbonButton
    Friend WithEvents btnConfigNewUnitaS As RibbonButton
    Friend WithEvents btnConfigEditUnitaS As RibbonButton
    Friend WithEvents btnConfigCopyUnitaS As RibbonButton
    Friend WithEvents btnConfigDeleteUnitaS As RibbonButton
    Friend WithEvents btnConfigCalcFabZona As RibbonButton
    Friend WithEvents btnConfigCalcTermos As RibbonButton
    Friend WithEvents cmdLogsFolder As RibbonButton
    Friend WithEvents cmdImportaArchivio As RibbonButton
    Friend WithEvents btnDatiImpianto As RibbonButton
    Friend WithEvents btnDatiAccessori As RibbonButton
#End Region
    ''' <summary>
    ''' mfrmDatiGenerali is a plain field, so no event handler binds to it. The three WithEvents
    ''' form fields that follow let the parent handle events raised by the command bars and the
    ''' graphic input form.
    ''' </summary>
    Private mfrmDatiGenerali As frmDatiGenerali

    Private WithEvents mfrmCmdBar As FrmCmdBar2014

    Private WithEvents mfrmInputGrafico As frmInputGrafico
    Private WithEvents mfrmCmdBarIGA As FrmCmdBarIga
    ''' <summary>
    ''' mfrmConfiguratoreTabellare and mfrmRiepilogo share the type frmConfiguratoreTabellare. They
    ''' hold two independent instances, so a change made to one form object does not show in the
    ''' other.
    ''' </summary>
    Private mfrmConfiguratoreTabellare As Forms.frmConfiguratoreTabellare
    Private mfrmRiepilogo As Forms.frmConfiguratoreTabellare
    Private mfrmRisultati As Forms.frmRisultati
    Private mfrmNuovoProgetto As FrmNuovoProgetto
    Private mfrcMRU As ECUtils.FrameContainer
    Private mascActionBtns As ActionShortCut()
    Private mstrCommandLineProjectPath As String
    Private NomeStudioRTF As String
    Private IndirizzoStudioRTF As String
    Private _ELLELIAMdbName As String
    ''' <summary>
    ''' mActiveWindow, dGridStep, strUnits, strFormat and bReloadIGAView are Public, so code outside
    ''' the form can read and overwrite them at any time.
    ''' </summary>
    Public mActiveWindow As Integer
    Private mF1FromRisultati As Boolean
    Public dGridStep As Double

    Public strUnits As String
    Public strFormat As String

    Private m_bShowFirstTime As Boolean
    Public bReloadIGAView As Boolean
    Private m_bClosingRisultati As Boolean
    Private m_IGACmdBar_ActiveGrp As Integer

    Private _mProjectDataGenerali As ProjectDataGenerali

    Private m_bNewPrj As Boolean
    Private mTmpTABDir As String

    ''' <summary>
    ''' An OleDbConnection held at class level stays open across method calls until something closes
    ''' or disposes it. It is separate from the two SqlDatabaseProvider fields.
    ''' </summary>
    Private m_TmpTABWorkConnection As OleDbConnection

    ''' <summary>
    ''' Reads one key from an INI file into lpReturnedString, through the managed ini helper. If the
    ''' section or key is missing, lpDefault is copied instead; the text is cut to nSize - 1
    ''' characters. The return value is the number of characters copied.
    ''' </summary>
    Private Function GetPrivateProfileString(lpApplicationName As String, lpKeyName As String, lpDefault As String, lpReturnedString As System.Text.StringBuilder, nSize As Integer, lpFileName As String) As Integer
        ' Clear comes first so that text left in a reused builder is dropped. For example, if the
        ' stored value is "abcdefgh" and nSize is 6, Left keeps 5 characters, "abcde", and 5 is
        ' returned. With nSize 1 the result is empty. With nSize 0 the length passed to
        ' Strings.Left is -1, which makes it throw ArgumentException.
        lpReturnedString.Clear().Append(Strings.Left(Valvano.EcSystem.IniGet(lpFileName, lpApplicationName, lpKeyName, lpDefault), nSize - 1))
        ' The builder was just cleared, so its length equals the number of characters copied by
        ' this call.
        Return lpReturnedString.Length
    End Function
    ''' <summary>
    ''' Writes or replaces one key in an INI file, through the managed ini helper; a missing file or
    ''' section is created.
    ''' </summary>
    Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
        ' Any exception thrown by IniSet reaches the caller directly. It is not turned into a
        ' return value.
        Valvano.EcSystem.IniSet(lpFileName, lpApplicationName, lpKeyName, lpString)
        ' The result is the constant 1 on every call that gets past IniSet.
        Return 1
    End Function

    ''' <summary>
    ''' This is a Windows Forms timer, so its Tick event runs on the UI thread and a handler can
    ''' resize controls without marshalling.
    ''' </summary>
    Private timerCmdBarResize As System.Windows.Forms.Timer
    Private _cmdBarSize As Integer
    Private _lastCmdSelected As Integer
    Private _bReloadReteImpianti As Boolean
    Private _bReloadimpianti As Boolean
    Private lastChildFormID As Integer
    Private _calcoloRete As Boolean
    Private IGA_BkColor As Integer
End Class

End Namespace
