' Handles the main MDI form's email, help, log-folder, archive-import and tabular-configurator
' commands, and checks whether a network has been drawn. Most configurator buttons pass straight
' to the configurator form held in mfrmConfiguratoreTabellare. Its delete buttons first need a
' current selection and a Yes answer. Sending email first saves the project, then releases the
' project file lock for the mail call, then takes the lock again. Result-view commands go to
' whichever results document is active.
Imports System.Runtime.InteropServices
Imports ECTemplate
Imports Valvano.EcBase
Imports Valvano
Imports CALDATO.Termostrisce.Models.Models
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Services
Imports Point = System.Drawing.Point

Namespace Forms
Partial Public Class FrmMdi2014
    Inherits ECMDIParent2014

    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function SendMessage(hWnd As IntPtr, msg As Integer, wParam As IntPtr, lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Runs only when SaveProject returns True and the cancel flag is still False afterwards, so a
    ''' failed or cancelled save sends nothing.
    ''' </summary>
    Public Overrides Sub MailTo()

        Dim bCancel As Boolean = False
        If (SaveProject(False, False, bCancel)) Then
            If bCancel = False Then
                _PrjManager.UnlockPrjFile()
                Try

                    Dim strAppDesc As String
                    strAppDesc = _ManagerForm.ECAppDesc
                    ' CR becomes a space and LF is dropped, so a CR LF pair turns into one space:
                    ' "A" CR LF "B" gives "A B". This keeps the description on one line.
                    strAppDesc = strAppDesc.Replace(ControlChars.Cr, " ")
                    strAppDesc = strAppDesc.Replace(ControlChars.Lf, "")

                    Valvano.EcSystem.MailTo(_PrjManager.OriginalDocFile, strAppDesc, "", "info@vendor.example", "DUCKSTRIP")
                Catch ex As Exception
                    MessageBox.Show(ECStringFormat(My.Resources.Resources.strErr_SendingEmail) & ": " & ex.Message, ECStringFormat(My.Resources.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                _PrjManager.LockPrjFile()
            End If
        End If

    End Sub

    Public Overrides Sub Help()
        MyBase.Help()
    End Sub
    ''' <summary>
    ''' Passes the topic to the base class along with the help file path, which is HelpFileName
    ''' joined to the installation folder through AddSlash.
    ''' </summary>
    Public Overrides Sub Help(vstrTopic As String)
        MyBase.Help(vstrTopic, Valvano.EcSystem.AddSlash(_ManagerForm.PathInstallazione) & HelpFileName)
    End Sub

    ''' <summary>
    ''' Opens the same help file as the topic-based Help overload, built from the installation
    ''' folder.
    ''' </summary>
    Public Overrides Sub UserManual()
        MyBase.UserManual(Valvano.EcSystem.AddSlash(_ManagerForm.PathInstallazione) & HelpFileName)
    End Sub

#Region "Gestione Configurazioni"

    ''' <summary>
    ''' Sends messages 516 and then 517 to this form's own window handle. It then turns the timer
    ''' off, so each enabling gives exactly one send.
    ''' </summary>
    Private Sub tmrFocus_Tick(sender As Object, e As EventArgs) Handles tmrFocus.Tick


        Dim screenPoint = Me.PointToScreen(New Point(100, 100))

        SendMessage(Me.Handle, 516, IntPtr.Zero, IntPtr.Zero)
        SendMessage(Me.Handle, 517, IntPtr.Zero, IntPtr.Zero)
        Me.tmrFocus.Enabled = False

    End Sub


    ''' <summary>
    ''' Does nothing when no configurator form is held.
    ''' </summary>
    Private Sub btcChiudiConfig_Click(sender As Object, e As EventArgs) Handles btcChiudiConfig.Click
        If Not mfrmConfiguratoreTabellare Is Nothing Then
            mfrmConfiguratoreTabellare.Close()
        End If
    End Sub

    Private Sub btnConfigNewZona_Click(sender As Object, e As EventArgs) Handles btnConfigNewZona.Click

        mfrmConfiguratoreTabellare.newZona()

    End Sub
    Private Sub btnConfigEditZona_Click(sender As Object, e As EventArgs) Handles btnConfigEditZona.Click

        mfrmConfiguratoreTabellare.editZona()

    End Sub
    ''' <summary>
    ''' With no zone selected the click does nothing. Otherwise the zone is deleted only when the
    ''' user answers Yes.
    ''' </summary>
    Private Sub btnConfigDeleteZona_Click(sender As Object, e As EventArgs) Handles btnConfigDeleteZona.Click

        If (Not mfrmConfiguratoreTabellare.getCurrZonaSelected() Is Nothing) Then

            Dim dlg As DialogResult = MessageBox.Show(My.Resources.Resources.strQuest_Text_CancellareZonaSelezionata,
                                                                         My.Resources.Resources.strQuestWar_Titolo_Attenzione,
                                                                         MessageBoxButtons.YesNo,
                                                                         MessageBoxIcon.Warning)

            If dlg = Windows.Forms.DialogResult.Yes Then
                mfrmConfiguratoreTabellare.deleteZona()
            End If

        End If

    End Sub
    Private Sub btnConfigCopyZona_Click(sender As Object, e As EventArgs) Handles btnConfigCopyZona.Click

        mfrmConfiguratoreTabellare.CopyZona()

    End Sub
    Private Sub btnConfigCalcTermos_Click(sender As Object, e As EventArgs) Handles btnConfigCalcTermos.Click

        mfrmConfiguratoreTabellare.newTermos()

    End Sub
    Private Sub btnConfigEditTermos_Click(sender As Object, e As EventArgs) Handles btnConfigEditTermos.Click

        mfrmConfiguratoreTabellare.editLineeTermostrisce()

    End Sub
    ''' <summary>
    ''' Same confirm-then-delete pattern as for zones, gated on the currently selected calculation.
    ''' </summary>
    Private Sub btnConfigDeleteTermos_Click(sender As Object, e As EventArgs) Handles btnConfigDeleteTermos.Click

        If (Not mfrmConfiguratoreTabellare.getCurrCalcoloDSSelected() Is Nothing) Then

            Dim dlg As DialogResult = MessageBox.Show(My.Resources.Resources.strQuest_Text_CancellareTermostrisciaSelezionata,
                                                                         My.Resources.Resources.strQuestWar_Titolo_Attenzione,
                                                                         MessageBoxButtons.YesNo,
                                                                         MessageBoxIcon.Warning)

            If dlg = Windows.Forms.DialogResult.Yes Then
                mfrmConfiguratoreTabellare.deleteTermos()
            End If

        End If

    End Sub
    Private Sub btnConfigNewUnitaS_Click(sender As Object, e As EventArgs) Handles btnConfigNewUnitaS.Click

        mfrmConfiguratoreTabellare.newAerot()

    End Sub
    Private Sub btnConfigEditUnitaS_Click(sender As Object, e As EventArgs) Handles btnConfigEditUnitaS.Click

        mfrmConfiguratoreTabellare.editAerot()

    End Sub
    Private Sub btnConfigCopyUnitaS_Click(sender As Object, e As EventArgs) Handles btnConfigCopyUnitaS.Click

        mfrmConfiguratoreTabellare.copyAerot()

    End Sub
    ''' <summary>
    ''' Same confirm-then-delete pattern, gated on the currently selected unit.
    ''' </summary>
    Private Sub btnConfigDeleteUnitaS_Click(sender As Object, e As EventArgs) Handles btnConfigDeleteUnitaS.Click

        If (Not mfrmConfiguratoreTabellare.getCurrAerotSelected() Is Nothing) Then
            Dim dlg As DialogResult = MessageBox.Show(My.Resources.Resources.strQuest_Text_CancellareAerotermoSelezionato,
                                                                         My.Resources.Resources.strQuestWar_Titolo_Attenzione,
                                                                         MessageBoxButtons.YesNo,
                                                                         MessageBoxIcon.Warning)

            If dlg = Windows.Forms.DialogResult.Yes Then
                mfrmConfiguratoreTabellare.deleteAerot()
            End If
        End If

    End Sub

    Private Sub btnConfigCalcFabZona_Click(sender As Object, e As EventArgs) Handles btnConfigCalcFabZona.Click

        mfrmConfiguratoreTabellare.CalcoloFabbisognoZone()

    End Sub

#End Region
    Private Sub cmdLogsFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogsFolder.Click
        ' Passes the local Logs folder path to Process.Start, which opens the folder with the
        ' shell's default handler.
        Process.Start(FolderAndFilePathProvider.GetLocal("Logs"))
    End Sub
    Private Sub cmdImportaArchivio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportaArchivio.Click

        ' The archive database provider must be set before ShowDialog so the dialog can use it.
        ' Dispose is called explicitly because a form shown with ShowDialog is not disposed when
        ' it closes.
        Dim lobj As New frmAggiornaArchivio()

        lobj.SQLiteDBManagerArchivio = _sqlDatabaseProviderArchivio

        lobj.ShowDialog()
        lobj.Dispose()

    End Sub

    ''' <summary>
    ''' Lets the results form react to the new network first, then recalculates which navigation and
    ''' calculation controls are enabled.
    ''' </summary>
    Private Sub selectedReteChanged(sender As Object, e As EventArgs)
        mfrmRisultati.selectedReteChanged()
        EnableNavImpianti_Calc_Ctrl()
    End Sub

    Private Sub btnDatiImpianto_Click(sender As Object, e As EventArgs) Handles btnDatiImpianto.Click
        mfrmRisultati.MostraDatiImpianto()
    End Sub

    Private Sub btnDatiAccessori_Click(sender As Object, e As EventArgs) Handles btnDatiAccessori.Click
        ' Only the active document gets the request, and only when it is the results or the
        ' summary form; otherwise nothing happens.
        If pnlMDI.ActiveDocument Is mfrmRisultati Then
            mfrmRisultati.ShowAccessoriZona()
        ElseIf pnlMDI.ActiveDocument Is mfrmRiepilogo Then
            mfrmRiepilogo.ShowAccessoriZona()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the Tratti table holds at least one segment: a count of 0 gives False and
    ''' a count of 3 gives True. Any exception, from the query or from the conversion, also gives
    ''' False.
    ''' </summary>
    Private Function ReteDisegnata() As Boolean

        Dim bRes As Boolean = False

        Try

            Dim strSql As String = "SELECT COUNT(IDTratto) AS NumTratti FROM Tratti"
            Dim lintRes As Integer = CInt(_sqlDatabaseProvider.ExecuteScalar(strSql, Nothing))

            bRes = (lintRes > 0)

        Catch ex As Exception
            bRes = False
        End Try

        Return bRes

    End Function
End Class
End Namespace
