' Shows a splash or about window that paints a resource image stretched over the whole form and
' labels it with the application version and the price list update date read from the catalogue
' database. The constructor loads the image, sizes the form to it and queries the database, so the
' fields are ready before Load fills the labels. Callers set timeoutSec and isAbout before the
' form loads, since Load reads them only once. A positive timeout starts a timer that closes the
' form. A click on the form or on any of its labels closes it, and the image is released when the
' form is disposed.
Imports Valvano
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services

Namespace Forms
Public Class Splash

    Private _imgSplash As Image

    ''' <summary>
    ''' Stays empty when the list row is missing or the query fails, and an empty value hides the
    ''' list version text in Load.
    ''' </summary>
    Private _dataAggListino As String = ""
    Private _versListino As Long = 0

    ''' <summary>
    ''' Seconds before the form closes itself; zero or less leaves it open until clicked.
    ''' </summary>
    Private _timeoutSec As Integer = 0

    Private _isAbout As Boolean = False

    Private CloseSplashTimer As Timer = Nothing

    Public WriteOnly Property timeoutSec As Integer
        Set(value As Integer)
            _timeoutSec = value
        End Set
    End Property

    Public WriteOnly Property isAbout As Boolean
        Set(value As Boolean)
            _isAbout = value
        End Set
    End Property

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        _imgSplash = My.Resources.Garrerel_SPLASH

        ' The height-to-width ratio keeps the image undistorted: an 800 by 400 image gives 0.5, so
        ' the 600 pixel wide form becomes 300 high.
        Dim scalefactor = _imgSplash.Height / _imgSplash.Width

        Me.Width = 600
        Me.Height = CInt(Me.Width * scalefactor)

        OpenCatalogoDbsqLite()

    End Sub

    Private Sub OpenCatalogoDbsqLite()

        Try

            ' Any failure here, including opening the database, lands in the Catch and resets both
            ' values so the form still opens.
            Dim db As SqlDatabaseProvider = SqlDatabaseProvider.GetInstance(FolderAndFilePathProvider.BuildCatalogoDatabaseName(), "edca")

            Dim ListinoCode As String = IniGetListino()

            Dim strSelect As String

            Dim dt As DataTable
            strSelect = "SELECT Info.Versione FROM Info"
            dt = db.GetDataTable(strSelect)
            If (Not dt Is Nothing) Then
                If dt.Rows.Count > 0 Then
                    ' The list date is queried only when Info has a row; quotes in the code are
                    ' doubled so it fits inside the SQL literal.
                    _versListino = CLng(dt.Rows(0)("Versione"))
                    strSelect = "SELECT Listini.updateDate FROM Listini WHERE (Listini.Code='" & Replace(ListinoCode, "'", "''") & "')"
                    dt = db.GetDataTable(strSelect)
                    If (Not dt Is Nothing) Then
                        If dt.Rows.Count > 0 Then
                            _dataAggListino = CStr(dt.Rows(0)("updateDate"))
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            _versListino = 0
            _dataAggListino = ""
        End Try

    End Sub

    Private Sub CloseSplashTimer_tick(ByVal sender As Object, ByVal e As EventArgs)
        ' Setting the field to Nothing before Close makes FormClosing skip its own stop and
        ' dispose.
        CloseSplashTimer.Stop()
        CloseSplashTimer.Dispose()
        CloseSplashTimer = Nothing
        Me.Close()
    End Sub

    Private Sub Splash_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim r As Rectangle = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
        e.Graphics.DrawImage(_imgSplash, r)
    End Sub

    Private Sub Splash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The version is shown as major.minor.revision, without the build number.
        lblVersion.Text = EcBase.ECStringFormat(My.Resources.strInfoAppVersion) & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Revision.ToString

        If (_dataAggListino.Length > 0) Then
            lblVersionList.Text = EcBase.ECStringFormat(My.Resources.strInfoListVersion) & _dataAggListino
            If _isAbout Then
                If _versListino > 0 Then
                    lblVersionList.Text += " (" & _versListino.ToString & ")"
                End If
            End If
        End If

        ' Interval is in milliseconds: a timeoutSec of 3 gives 3000.
        If (_timeoutSec > 0) Then
            CloseSplashTimer = New Timer
            CloseSplashTimer.Interval = _timeoutSec * 1000
            AddHandler CloseSplashTimer.Tick, AddressOf CloseSplashTimer_tick
            CloseSplashTimer.Start()
        End If

    End Sub

    Private Sub Splash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (Not CloseSplashTimer Is Nothing) Then
            CloseSplashTimer.Stop()
            CloseSplashTimer.Dispose()
        End If
    End Sub

    Private Sub Splash_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If (Not _imgSplash Is Nothing) Then
            _imgSplash.Dispose()
            _imgSplash = Nothing
        End If
    End Sub

    Private Sub lblProductName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductName.Click
        Splash_Click(Nothing, Nothing)
    End Sub

    Private Sub lblVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVersion.Click
        Splash_Click(Nothing, Nothing)
    End Sub

    Private Sub lblVersionList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVersionList.Click
        Splash_Click(Nothing, Nothing)
    End Sub

End Class
End Namespace
