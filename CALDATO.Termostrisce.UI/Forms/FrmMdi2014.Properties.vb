' Exposes the MDI parent form's state to other forms through properties over private fields: child
' form references, a temporary OleDb connection and its folder, the command bars, two SQL database
' providers, and flags such as the reload, new-project and closing indicators. Most accessors only
' return or store their field, so setting a flag has no side effect here. The two file-name
' properties take the name from the project manager's original document when one is set, otherwise
' from the bracketed part of the window caption.
Imports ECTemplate
Imports ECTemplate.ECMDIParent2014
Imports CALDATO.Termostrisce.UI.Helpers
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.UserControls
Imports CALDATO.Termostrisce.ModelsExt
Imports log4net
Imports CALDATO.Termostrisce.Services
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.UI.Models

Namespace Forms
Partial Public Class FrmMdi2014
    Inherits ECTemplate.ECMDIParent2014

#Region "Variabili Form Fields"

#End Region

#Region "PROPRIETA'"
    Public ReadOnly Property ActiveWindow() As Integer
        Get
            Return mActiveWindow
        End Get
    End Property
    ''' <summary>
    ''' The setter only stores the value; nothing here triggers a reload, so the flag matters only
    ''' to code that reads it.
    ''' </summary>
    Public Property ReloadReteImpiantiNedeed() As Boolean
        Get
            Return _bReloadReteImpianti
        End Get
        Set(ByVal Value As Boolean)
            _bReloadReteImpianti = Value
        End Set
    End Property
    Public Property ReloadImpiantiNedeed() As Boolean
        Get
            Return _bReloadimpianti
        End Get
        Set(ByVal Value As Boolean)
            _bReloadimpianti = Value
        End Set
    End Property
    Public ReadOnly Property frmDatiGenerali() As frmDatiGenerali
        Get
            Return mfrmDatiGenerali
        End Get
    End Property
    Public ReadOnly Property frmRisultati() As frmRisultati
        Get
            Return mfrmRisultati
        End Get
    End Property
    Public ReadOnly Property frmRiepilogo() As frmConfiguratoreTabellare
        Get
            Return mfrmRiepilogo
        End Get
    End Property
    ''' <summary>
    ''' Returns the form's own connection object, so callers share it with the form; closing or
    ''' disposing it also affects what this property returns afterwards.
    ''' </summary>
    Public ReadOnly Property TmpTABPrjCnn() As OleDb.OleDbConnection
        Get
            Return m_TmpTABWorkConnection
        End Get
    End Property
    Public ReadOnly Property TmpTabDir() As String
        Get
            Return mTmpTABDir
        End Get
    End Property
    Public Property CommandLineProjectPath() As String
        Get
            Return mstrCommandLineProjectPath
        End Get
        Set(ByVal Value As String)
            mstrCommandLineProjectPath = Value
        End Set
    End Property
    Public ReadOnly Property CmdBar() As FrmCmdBar2014
        Get
            Return mfrmCmdBar
        End Get
    End Property
    Public ReadOnly Property CmdBarIGA() As FrmCmdBarIga
        Get
            Return mfrmCmdBarIGA
        End Get
    End Property

    Public Property IGACmdBar_ActiveGrp() As Integer
        Get
            Return m_IGACmdBar_ActiveGrp
        End Get
        Set(ByVal Value As Integer)
            m_IGACmdBar_ActiveGrp = Value
        End Set
    End Property
    Public Property bNewPrj() As Boolean
        Get
            Return m_bNewPrj
        End Get
        Set(ByVal Value As Boolean)
            m_bNewPrj = Value
        End Set
    End Property
    Public Property ShowFirstTime() As Boolean
        Get
            Return m_bShowFirstTime
        End Get
        Set(ByVal Value As Boolean)
            m_bShowFirstTime = Value
        End Set
    End Property
    Public Property bClosingRisultati() As Boolean
        Get
            Return m_bClosingRisultati
        End Get
        Set(ByVal Value As Boolean)
            m_bClosingRisultati = Value
        End Set
    End Property
    ''' <summary>
    ''' Gives just the file name of the open document, or the caption text when no original document
    ''' name is set.
    ''' </summary>
    Public ReadOnly Property NomeFilexStampa() As String
        Get
            If _PrjManager.OriginalDocName.Length > 0 Then
                Dim sTxt As String = ""

                ' Any exception, such as OriginalDocFile being Nothing, is swallowed and the empty
                ' string is returned.
                Try
                    ' LastIndexOf returns -1 when there is no backslash, so Substring(0) keeps the
                    ' whole string; Prj\a.tsx gives a.tsx.
                    Dim nPos As Integer = _PrjManager.OriginalDocFile.LastIndexOf("\")
                    sTxt = _PrjManager.OriginalDocFile.Substring(nPos + 1)
                Catch ex As Exception
                End Try

                Return sTxt
            Else
                ' Takes the caption text between "[" and its last character, assuming a trailing
                ' "]": for "App [Prog.tsx]" (length 14), InStr gives 5, so Mid starts at 6 for
                ' 14-5-1 = 8 characters, giving "Prog.tsx". With no "[" InStr is 0, and the
                ' caption is returned minus its last character.
                Return Mid(Me.Text, InStr(Me.Text, "[") + 1, Me.Text.Length - InStr(Me.Text, "[") - 1)
            End If
        End Get
    End Property
    Public ReadOnly Property NomeFileInUso() As String
        Get
            If _PrjManager.OriginalDocName.Length > 0 Then
                ' Unlike NomeFilexStampa, this returns OriginalDocName itself rather than the last
                ' segment of OriginalDocFile.
                Return _PrjManager.OriginalDocName
            Else
                Return Mid(Me.Text, InStr(Me.Text, "[") + 1, Me.Text.Length - InStr(Me.Text, "[") - 1)
            End If
        End Get
    End Property
    Public ReadOnly Property ProjectDataGenerali As CALDATO.Termostrisce.UI.Models.ProjectDataGenerali
        Get
            Return _mProjectDataGenerali
        End Get
    End Property

    Public Property CalcoloRete As Boolean
        Get
            Return _calcoloRete
        End Get
        Set(value As Boolean)
            _calcoloRete = value
        End Set
    End Property
    Public ReadOnly Property SqLiteDbManager() As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider
        Get
            Return _sqlDatabaseProvider
        End Get
    End Property
    ''' <summary>
    ''' Backed by a separate provider field from SqLiteDbManager, so callers must pick the one
    ''' matching the database they mean to query.
    ''' </summary>
    Public ReadOnly Property SqLiteDbManagerArchivio() As CALDATO.Termostrisce.UI.Services.SqlDatabaseProvider
        Get
            Return _sqlDatabaseProviderArchivio
        End Get
    End Property

#End Region

End Class
End Namespace
