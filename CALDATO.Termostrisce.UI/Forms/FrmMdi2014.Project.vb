' Handles the project lifecycle of the MDI main window: creating, opening, saving and closing
' projects by wrapping the base-class operations with UI work such as swapping the MDI panel for a
' placeholder, driving the status-bar progress item and closing or reloading the results view. The
' working SQLite database is reached through OpenProjectDB, which extracts the master database
' into the work folder when it is missing, connects to it and then compares its stored version,
' upgrading the schema when it is older. ApriConfiguratoreTabellare copies the work folder into a
' temporary directory for the tabular configurator and saves the command-bar dock size to the INI
' file. ChiudiConfiguratoreTabellare must follow it, because it reads that size back, removes the
' configurator child and deletes the temporary directory.
Imports System.Collections.Generic
Imports System.Data.SQLite
Imports System.IO
Imports System.Reflection
Imports Valvano.EcBase
Imports Valvano.EcSystem
Imports ECIGAL
Imports ECUtils
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Models
Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.My.Resources
Imports CALDATO.Termostrisce.UI.Services

Namespace Forms
Partial Public Class FrmMdi2014
    Inherits ECTemplate.ECMDIParent2014


#Region "Privates"

#End Region
#Region "Overrides"


    ''' <summary>
    ''' The results view is closed before the base save and reloaded only when the save is not part
    ''' of closing. The reload happens whatever the base save returned. Exceptions are logged and
    ''' turned into False, so callers only see the Boolean.
    ''' </summary>
    Protected Overrides Function SaveProjectAs(ProjectFile As String, IsClosing As Boolean) As Boolean

        Dim blnRet = True

        Try

            If Not IsNothing(mfrmRisultati) Then mfrmRisultati.CloseIGAView()

            blnRet = MyBase.SaveProjectAs(ProjectFile, IsClosing)

            If Not IsClosing AndAlso Not IsNothing(mfrmRisultati) Then
                mfrmRisultati.LoadIGAView(False)
                mfrmRisultati.ReloadActiveView()
            End If

            ' Reached after a normal save whether it succeeded or failed; an exception jumps to
            ' the Catch and leaves the progress item as it was.
            sbIGA.ResetProgressState(sbItemIndexProgressBar)


        Catch ExcSaveAs As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{MethodBase.GetCurrentMethod()}", ExcSaveAs)
            blnRet = False
        End Try

        Return blnRet

    End Function

    ''' <summary>
    ''' Returns True when the caller must stop (the user chose Cancel, or chose Yes and the save
    ''' failed) and False when it may go on. Traced: unmodified gives False, Yes with a successful
    ''' save gives False, No gives False and drops the changes, Cancel gives True.
    ''' </summary>
    Protected Overrides Function ProjectModified() As Boolean

        ProjectModified = False

        If Modified Then
            Dim answerSave = MessageBox.Show(ECStringFormat(strProjectModified) & ControlChars.NewLine & ECStringFormat(strAskForSaving),
                    ECStringFormat(strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If answerSave = DialogResult.Yes Then
                Dim cancelPressed As Boolean = False
                ProjectModified = Not SaveProject(False, True, cancelPressed)
            ElseIf answerSave = DialogResult.Cancel Then
                ProjectModified = True
            End If
        End If

    End Function

    ''' <summary>
    ''' The results view is closed first. If the base close succeeds, the project ribbon tabs are
    ''' hidden. If it is refused, the view is reloaded so the window returns to its previous state.
    ''' </summary>
    Protected Overrides Function CloseProject() As Boolean

        If Not IsNothing(mfrmRisultati) Then mfrmRisultati.CloseIGAView()

        CloseProject = MyBase.CloseProject

        If CloseProject Then
            ShowTabs(enuTABsTransmission.tabDatiInput, False)

            ShowTabs(enuTABsTransmission.tabComparazione, False)

            ShowTabs(enuTABsTransmission.tabElaborazioneHM, False)

            ShowTabs(enuTABsTransmission.tabConfiguratoreTabellare, False)

            ShowTabs(enuTABsTransmission.tabReportInput, False)
        ElseIf Not IsNothing(mfrmRisultati) Then
            mfrmRisultati.LoadIGAView(False)
            mfrmRisultati.ReloadActiveView()
        End If

    End Function

    ''' <summary>
    ''' Turns on or off the commands that need an open project.
    ''' </summary>
    Private Sub EnableProjectFormFunctionalities(blnEnable As Boolean)

        cmdFileClose.Enabled = blnEnable


        btnSave.Enabled = blnEnable
        btnEsporta.Enabled = blnEnable

        Me.cmdSupportMailTo.Enabled = blnEnable

        mascActionBtns(e_Operation.eSave).Enabled = blnEnable
        mascActionBtns(e_Operation.eSaveAs).Enabled = blnEnable
        mascActionBtns(e_Operation.ePrecedente).Enabled = blnEnable
        mascActionBtns(e_Operation.eSuccessivo).Enabled = blnEnable

        Me.cmdToolsOfficeInfo.Enabled = blnEnable


        ' Quick button index 2 is touched only when the collection exists and has more than two
        ' items, which keeps the index in range.
        If Not QuickButtons Is Nothing Then
            If QuickButtons.Count > 2 Then
                Me.QuickButtons(2).QBEnabled = blnEnable
            End If
        End If

        ' Disabling also clears the help topic, so no project-specific help stays linked once the
        ' commands are off.
        If Not blnEnable Then Me.HelpTopic = ""

        Me.cmdFileProjects.Enabled = blnEnable

    End Sub

    ''' <summary>
    ''' Uses the same progress arguments and panel swap as NewProject and OpenProject, so all three
    ''' entry points show one progress item and hide the MDI panel while the base class builds the
    ''' project UI.
    ''' </summary>
    Public Overrides Function OpenLeftOpenProject(Prj As ECTemplate.ECTmpProject) As Boolean

        sbIGA.SetProgressItem(sbItemIndexProgressBar, 0, 17, 0, ECStringFormat(strTxtOpeningPrj))

        'Tengo nascosto il pnlMDI perchè ci metto i DockingPanel del progetto e lavoro sul PlaceholderPanel.
        'Questo per evitare i Refresh multipli on child form che coprono lo schermo durante l'opening di un
        'progetto dove vengono mostrati molti oggetti (Tabs, TreeView, Comandi, etc.)

        Me.pnlMDI.Visible = False
        ' The placeholder covers the area while pnlMDI is hidden; the two are swapped back in
        ' reverse order after the base call.
        Me.PlaceholderPanel.Visible = True

        Dim r = MyBase.OpenLeftOpenProject(Prj)

        Me.PlaceholderPanel.Visible = False
        Me.pnlMDI.Visible = True

        sbIGA.ResetProgressState(sbItemIndexProgressBar)

        Return r

    End Function


    ''' <summary>
    ''' The dialog instance is created once and reused, so its fields are reset on every call before
    ''' it is shown. Cancelling returns False and changes nothing. On OK the base NewProject runs
    ''' behind the placeholder panel.
    ''' </summary>
    Protected Overrides Function NewProject() As Boolean

        Dim blnRet As Boolean = False

        Dim eTipoPrj As eTipoProgetto

        'Create The instance of the form just the firt time a project is created.
        'it's necessary to avoid the form to be disposed during the close of the main application.
        'The form shound be disposed just by itself when the user close it.
        If mfrmNuovoProgetto Is Nothing Then mfrmNuovoProgetto = New FrmNuovoProgetto(Me)

        'Empty
        mfrmNuovoProgetto.txtProgettista.TextS = ""
        ' Clearing the fields keeps values from a previous project out of the dialog.
        mfrmNuovoProgetto.txtEdificio.TextS = ""
        mfrmNuovoProgetto.txtIndirizzo.TextS = ""
        mfrmNuovoProgetto.txtNote.TextS = ""

        mfrmNuovoProgetto.dtpData.Value = Date.Now

        mfrmNuovoProgetto.rdbInputGrafico.Checked = True

        'final check
        If mfrmNuovoProgetto.ShowDialog() = DialogResult.OK Then
            ' Any state other than the graphic-input radio being checked is treated as tabular
            ' input.
            eTipoPrj = IIf(mfrmNuovoProgetto.rdbInputGrafico.Checked, eTipoProgetto.eInputGrafico, eTipoProgetto.eInputTabellare)
            'ok procediamo
            If Not _PrjManager.ProjectOpened Then

                ' With no project open, the entered values go straight into the general project
                ' data. Otherwise they are handed to the manager form, which must be a frmMain, or
                ' the CType raises an InvalidCastException.
                m_bNewPrj = True

                _mProjectDataGenerali.Progettista = mfrmNuovoProgetto.txtProgettista.TextS
                _mProjectDataGenerali.Edificio = mfrmNuovoProgetto.txtEdificio.TextS
                _mProjectDataGenerali.Indirizzo = mfrmNuovoProgetto.txtIndirizzo.TextS
                _mProjectDataGenerali.Note = mfrmNuovoProgetto.txtNote.TextS
                _mProjectDataGenerali.DataProgetto = mfrmNuovoProgetto.dtpData.Value.ToString(ECStringFormat(strLab_DateFormat))

                _mProjectDataGenerali.TipoProgetto = eTipoPrj
                ' This default is set here when a new project is created; OpenProject does not set
                ' it.
                _mProjectDataGenerali.DPLineare = 30
                If eTipoPrj = eTipoProgetto.eInputGrafico Then
                    ' The background colour is stored only for graphic-input projects; tabular
                    ' projects leave it untouched.
                    _mProjectDataGenerali.IgaBackgroundColor = Me.IGA_BkColor
                End If
            Else
                CType(ManagerForm, frmMain).ValoriMDI(mfrmNuovoProgetto.txtProgettista.TextS,
                                                      mfrmNuovoProgetto.txtEdificio.TextS,
                                                      mfrmNuovoProgetto.txtIndirizzo.TextS,
                                                      mfrmNuovoProgetto.txtNote.TextS,
                                                      mfrmNuovoProgetto.dtpData.Value.ToString(ECStringFormat(strLab_DateFormat)),
                                                      eTipoPrj)
            End If
            sbIGA.SetProgressItem(sbItemIndexProgressBar, 0, 17, 0, ECStringFormat(strTxtCreatingPrj))

            'Tengo nascosto il pnlMDI perchè ci metto i DockingPanel del progetto e lavoro sul PlaceholderPanel.
            'Questo per evitare i Refresh multipli on child form che coprono lo schermo durante l'opening di un
            'progetto dove vengono mostrati molti oggetti (Tabs, TreeView, Comandi, etc.)

            Me.pnlMDI.Visible = False
            Me.PlaceholderPanel.Visible = True

            ' The base creation runs only after the data above is filled, so it sees the type and
            ' fields the user entered.
            blnRet = MyBase.NewProject()


            Me.PlaceholderPanel.Visible = False
            Me.pnlMDI.Visible = True

            sbIGA.ResetProgressState(sbItemIndexProgressBar)

        End If

        Return blnRet

    End Function

    ''' <summary>
    ''' After the base open, graphic projects have their stored background colour overwritten with
    ''' the window's current IGA_BkColor, and the results view applies it. The command bar is then
    ''' set for the project type. These steps run even when the base open returned False.
    ''' </summary>
    Public Overrides Function OpenProject(ProjectPath As String) As Boolean

        sbIGA.SetProgressItem(sbItemIndexProgressBar, 0, 17, 0, ECStringFormat(strTxtOpeningPrj))


        'Tengo nascosto il pnlMDI perchè ci metto i DockingPanel del progetto e lavoro sul PlaceholderPanel.
        'Questo per evitare i Refresh multipli on child form che coprono lo schermo durante l'opening di un
        'progetto dove vengono mostrati molti oggetti (Tabs, TreeView, Comandi, etc.)
        Me.pnlMDI.Visible = False
        Me.PlaceholderPanel.Visible = True

        Dim blnRet As Boolean = MyBase.OpenProject(ProjectPath)

        Me.PlaceholderPanel.Visible = False
        Me.pnlMDI.Visible = True

        sbIGA.ResetProgressState(sbItemIndexProgressBar)

        If _mProjectDataGenerali.TipoProgetto = eTipoProgetto.eInputGrafico Then

            _mProjectDataGenerali.IgaBackgroundColor = Me.IGA_BkColor
            If Not IsNothing(mfrmRisultati) Then mfrmRisultati.SetIGABkColor()
        End If

        SetCommandBar()


        Return blnRet

    End Function


#End Region

    'Index of single progress bars inside StatusBar
    Const sbItemIndexProgressBar = 1


    ''' <summary>
    ''' Does nothing until the command bar exists. Tabular projects show the configurator and
    ''' summary commands and hide graphic input and pipe calculation; graphic projects get the
    ''' opposite.
    ''' </summary>
    Public Sub SetCommandBar()
        If mfrmCmdBar Is Nothing Then Return
        If _mProjectDataGenerali.TipoProgetto = eTipoProgetto.eInputTabellare Then
            mfrmCmdBar.cmdConfigTabellare.Visible = True
            mfrmCmdBar.cmdRiepilogo.Visible = True

            mfrmCmdBar.cmdInputGrafico.Visible = False
            mfrmCmdBar.cmdCalcoliTubi.Visible = False
        Else
            mfrmCmdBar.cmdConfigTabellare.Visible = False
            mfrmCmdBar.cmdRiepilogo.Visible = False

            mfrmCmdBar.cmdInputGrafico.Visible = True
            mfrmCmdBar.cmdCalcoliTubi.Visible = True
        End If

        ' Wide is True only when the rounded left dock portion equals _cmdBarSize exactly. CInt
        ' rounds half to even, so 110.5 becomes 110 and 111.5 becomes 112.
        If CInt(pnlMDI.DockLeftPortion) <> _cmdBarSize Then
            mfrmCmdBar.Wide = False
        Else
            mfrmCmdBar.Wide = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both the connection and the version check succeed. Each failure shows
    ''' its own error message: wrong version or database creation.
    ''' </summary>
    Private Function OpenProjectDB() As Boolean

        Dim resOK = False

        If Me.OpenProjectDbsqLite Then

            If Me.CheckPrjVersion Then

                resOK = True

            Else
                MessageBox.Show(My.Resources.LocalizedResources.strWrongProjectVersion, My.Resources.strErr_Warning, MessageBoxButtons.OK, MessageBoxIcon.Error)

                resOK = False
            End If

        Else

            MessageBox.Show(My.Resources.strErr_Text_CreazioneDB, My.Resources.strErr_Warning, MessageBoxButtons.OK, MessageBoxIcon.Error)
            resOK = resOK

        End If

        OpenProjectDB = resOK

    End Function

    ''' <summary>
    ''' The temporary database in the work folder is extracted from the master archive only if it is
    ''' not already there, so an existing working copy is reused as it is.
    ''' </summary>
    Private Function OpenProjectDbsqLite() As Boolean

        Dim resOK As Boolean = False
        Dim mPrjDir As String = ""
        Dim tmpPrjFile As String = ""
        Try

            mPrjDir = AddSlash(WorkDocFolder)
            tmpPrjFile = FolderAndFilePathProvider.BuildMasterTemporaryDatabaseName(mPrjDir)

            If Not IO.File.Exists(tmpPrjFile) Then
                Unzip(FolderAndFilePathProvider.BuildMasterDatabaseName(), mPrjDir)
            End If

            ' A second existence check turns an unzip that produced no file into an exception,
            ' which is logged and makes the method return False.
            If Not IO.File.Exists(tmpPrjFile) Then
                Throw New System.Exception("Unzip of master database has failed.")
            End If

            _sqlDatabaseProvider = SqlDatabaseProvider.GetInstance(tmpPrjFile, "YOUR_DB_PASSWORD")
            _sqlDatabaseProvider.CreateDatabaseReport("Master")
            resOK = True

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{MethodBase.GetCurrentMethod()}", ex)
        End Try

        Return resOK

    End Function

    ''' <summary>
    ''' The catalogue database is opened in place at its fixed path, with no copy. Any exception is
    ''' logged and gives False.
    ''' </summary>
    Private Function OpenCatalogoDbsqLite() As Boolean

        Dim resOK As Boolean = False

        Dim catalogoDBFile As String = ""
        Try

            catalogoDBFile = FolderAndFilePathProvider.BuildCatalogoDatabaseName()

            _sqlDatabaseProviderArchivio = SqlDatabaseProvider.GetInstance(catalogoDBFile, "YOUR_DB_PASSWORD")
            resOK = True

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{MethodBase.GetCurrentMethod()}", ex)
        End Try

        Return resOK
    End Function

    ''' <summary>
    ''' Compares _Info.Versione with DBVERSION. A newer project is accepted only if the user agrees,
    ''' and then only its version number is rewritten, with no schema change. An older project is
    ''' upgraded first and its version written only if the upgrade succeeds. If the user refuses,
    ''' the method returns False and the caller shows the wrong-version message.
    ''' </summary>
    Private Function CheckPrjVersion() As Boolean
        Dim bRes As Boolean = False

        Dim prjVersion As Double = SQL2Float(_sqlDatabaseProvider.ExecuteScalar("SELECT [_Info].[Versione] FROM [_Info]", Nothing))

        If prjVersion > DBVERSION Then
            If MessageBox.Show(ECStringFormat(strWar_PrjVersionTooRecent), ECStringFormat(strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                bRes = UpdateVersioneDBLavoro()
            End If
        ElseIf prjVersion < DBVERSION Then
            bRes = UpdateDBLavoro(prjVersion)
            If bRes Then
                bRes = UpdateVersioneDBLavoro()
            End If
        Else
            bRes = True
        End If

        Return bRes

    End Function

    ''' <summary>
    ''' Applies a probe-then-add step for each expected column. The SELECT on the column is tried,
    ''' and a False return is treated as the column being missing, which triggers ALTER TABLE ...
    ''' ADD with default 0 and an UPDATE writing 0 to every existing row. Each step runs only while
    ''' bRes is still True, so the first failure skips the rest and the method returns False.
    ''' Columns that are already present are left unchanged, so running it again on an upgraded
    ''' database does nothing.
    ''' </summary>
    Private Function UpdateDBLavoro(prjVersion As Double) As Boolean
        Dim bRes As Boolean
        Dim o As Object = Nothing
        bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [DatiGenerali].[PortataPompa] FROM [DatiGenerali]", o, Nothing)
        If bRes = False Then
            Dim rowsAffected As Integer = 0
            bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [DatiGenerali] ADD [PortataPompa] DOUBLE DEFAULT 0", rowsAffected, Nothing)
            If bRes Then
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [DatiGenerali] SET [PortataPompa]=0", rowsAffected, Nothing)
            End If
        End If
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [DatiGenerali].[PrevalenzaPompa_A] FROM [DatiGenerali]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [DatiGenerali] ADD [PrevalenzaPompa_A] DOUBLE DEFAULT 0", rowsAffected, Nothing)
                If bRes Then
                    bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [DatiGenerali] SET [PrevalenzaPompa_A]=0", rowsAffected, Nothing)
                End If
            End If
        End If
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [DatiGenerali].[PrevalenzaPompa_R] FROM [DatiGenerali]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [DatiGenerali] ADD [PrevalenzaPompa_R] DOUBLE DEFAULT 0", rowsAffected, Nothing)
                If bRes Then
                    bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [DatiGenerali] SET [PrevalenzaPompa_R]=0", rowsAffected, Nothing)
                End If
            End If
        End If
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [DatiGenerali].[ContH2OTot] FROM [DatiGenerali]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [DatiGenerali] ADD [ContH2OTot] DOUBLE DEFAULT 0", rowsAffected, Nothing)
                If bRes Then
                    bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [DatiGenerali] SET [ContH2OTot]=0", rowsAffected, Nothing)
                End If
            End If
        End If
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [DatiGenerali].[IncrFabbisogno] FROM [DatiGenerali]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [DatiGenerali] ADD [IncrFabbisogno] DOUBLE DEFAULT 0", rowsAffected, Nothing)
                If bRes Then
                    bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [DatiGenerali] SET [IncrFabbisogno]=0", rowsAffected, Nothing)
                End If
            End If
        End If
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [Tratti].[DPTermo] FROM [Tratti]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [Tratti] ADD [DPTermo] DOUBLE DEFAULT 0", rowsAffected, Nothing)
                If bRes Then
                    bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [Tratti] SET [DPTermo]=0", rowsAffected, Nothing)
                End If
            End If
        End If
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [Tratti].[DPValle] FROM [Tratti]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [Tratti] ADD [DPValle] DOUBLE DEFAULT 0", rowsAffected, Nothing)
                If bRes Then
                    bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [Tratti] SET [DPValle]=0", rowsAffected, Nothing)
                End If
            End If
        End If
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [DatiUSP].[ContenutoAcqua] FROM [DatiUSP]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("ALTER TABLE [DatiUSP] ADD [ContenutoAcqua] DOUBLE DEFAULT 0", rowsAffected, Nothing)
                If bRes Then
                    bRes = _sqlDatabaseProvider.ExecuteNonQuery("UPDATE [DatiUSP] SET [ContenutoAcqua]=0", rowsAffected, Nothing)
                End If
            End If
        End If
        ' The last step creates the whole DatiAccessori table instead of adding a column. The
        ' result of the CREATE becomes the return value.
        If bRes Then
            bRes = _sqlDatabaseProvider.ExecuteScalar("SELECT [DatiAccessori].[IDAcc] FROM [DatiAccessori]", o, Nothing)
            If bRes = False Then
                Dim rowsAffected As Integer = 0
                bRes = _sqlDatabaseProvider.ExecuteNonQuery("CREATE TABLE [DatiAccessori] (IDAcc INTEGER PRIMARY KEY AUTOINCREMENT," &
                                                            " IDZona INTEGER DEFAULT 0," &
                                                            " IDCategory INTEGER DEFAULT 0," &
                                                            " Quantity DOUBLE DEFAULT 0," &
                                                            " CONSTRAINT vincolo UNIQUE (IDAcc))", rowsAffected, Nothing)
            End If
        End If

        Return bRes
    End Function

    ''' <summary>
    ''' Writes the fixed value shown, formatted with one decimal and passed through Float2SQL, into
    ''' every row of _Info, since the UPDATE has no WHERE clause. Both the upgrade path and the
    ''' accept-newer path end here.
    ''' </summary>
    Private Function UpdateVersioneDBLavoro() As Boolean
        Dim rowsAffected As Integer = 0
        Dim sql As String = "UPDATE [_Info] SET [Versione]=" & Float2SQL((5.1).ToString("0.0"))
        Return _sqlDatabaseProvider.ExecuteNonQuery(sql, rowsAffected, Nothing)
    End Function

    ''' <summary>
    ''' Gets a unique temporary file name from OpenTemp and creates a directory beside it named
    ''' after that file without its extension. For example, Temp\TAB1.tmp gives Temp\TAB1. The work
    ''' folder is copied into that directory and its master temporary database is opened into the
    ''' ByRef provider. Only the directory is kept; its path stays in mTmpTABDir for
    ''' DestroyTabTempProject.
    ''' </summary>
    Public Function CreateTabTempProject(ByRef databaseProvider As SqlDatabaseProvider) As Boolean

        ' Cleared first so that a failure before the path is built leaves nothing for
        ' DestroyTabTempProject to delete.
        mTmpTABDir = ""
        Dim bResult As Boolean = False
        Try
            Dim TempFileName = ""
            bResult = OpenTemp(TempFileName, "TAB")
            If bResult Then
                Dim TempDir As String = Path.GetDirectoryName(TempFileName)
                Dim prefix As String = Path.GetFileNameWithoutExtension(TempFileName)
                mTmpTABDir = Path.Combine(TempDir, prefix)
                Dim oDir As DirectoryInfo = Directory.CreateDirectory(mTmpTABDir)
                If oDir.Exists Then

                    bResult = CopyDirectory(New DirectoryInfo(WorkDocFolder), mTmpTABDir, False)

                    If bResult Then
                        Dim tmpPrjFile As String = FolderAndFilePathProvider.BuildMasterTemporaryDatabaseName(mTmpTABDir)
                        databaseProvider = SqlDatabaseProvider.GetInstance(tmpPrjFile, "YOUR_DB_PASSWORD")
                    End If

                Else
                    bResult = False
                End If

                ' The placeholder file is removed once the directory exists or creation has
                ' failed. An exception thrown earlier skips this line.
                File.Delete(TempFileName)
            End If

        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{MethodBase.GetCurrentMethod()}", ex)
            bResult = False
        End Try

        Return bResult
    End Function

    ''' <summary>
    ''' Deletes the directory recursively only when a path was recorded, then clears it. A second
    ''' call therefore does nothing and still returns True.
    ''' </summary>
    Public Function DestroyTabTempProject() As Boolean
        Dim bResult = False
        Try
            If mTmpTABDir.Length > 0 Then
                Directory.Delete(mTmpTABDir, True)
                mTmpTABDir = ""
            End If
            bResult = True
        Catch ex As Exception
            LogProvider.LogException($"{Me.GetType().Name}.{MethodBase.GetCurrentMethod()}", ex)
            bResult = False
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Each child saves its form data before the work folder is copied below, so the configurator
    ''' works on a copy taken after that save.
    ''' </summary>
    Public Sub ApriConfiguratoreTabellare()
        Try
            For Each child As ECTemplate.ECMDIChild In ECChilds
                child.SaveFormData()
            Next
        Catch ex As Exception

        End Try

        mfrmConfiguratoreTabellare = New frmConfiguratoreTabellare(Me)

        mfrmConfiguratoreTabellare.IsInputMode = True

        mfrmConfiguratoreTabellare.SqLiteDbManagerArchivio = _sqlDatabaseProviderArchivio

        ' The property is passed ByRef, so Visual Basic copies the new provider back into it when
        ' the call returns.
        If CreateTabTempProject(mfrmConfiguratoreTabellare.SqLiteDbManagerTmp) Then

            mfrmConfiguratoreTabellare.WorkDocFolder = WorkDocFolder
            mfrmConfiguratoreTabellare.TmpTABDir = mTmpTABDir

            ' The dock size is stored with a negative sign when the command bar is in any
            ' auto-hide state. For example, 110 while auto-hidden is written as "-110". A size of
            ' 0 is not written. ChiudiConfiguratoreTabellare decodes the sign.
            Dim DockSize As Double = Me.pnlMDI.DockSideDims(ECDocking.DockState.DockLeft)
            Select Case mfrmCmdBar.DockState
                Case ECDocking.DockState.DockTopAutoHide, ECDocking.DockState.DockLeftAutoHide, ECDocking.DockState.DockBottomAutoHide, ECDocking.DockState.DockRightAutoHide
                    DockSize = -DockSize
            End Select

            If DockSize <> 0 Then
                IniSet(ManagerForm.INIClass.ININame, "Settings", "PRJDock", DockSize.ToString)
            End If

            ' The configurator is registered as a child here, and ChiudiConfiguratoreTabellare
            ' removes it.
            Me.ECChilds.Add(mfrmConfiguratoreTabellare)

            'Hide the CDs tab if opened
            Me.ShowTabs(enuTABsTransmission.tabCommand, False)
            ShowTabs(enuTABsTransmission.tabEdificio, False)
            ShowTabs(enuTABsTransmission.tabDatiInput, False)
            ShowTabs(enuTABsTransmission.tabComparazione, False)
            ShowTabs(enuTABsTransmission.tabReportInput, False)

            ' The other project tabs are hidden first so that only the configurator tab remains
            ' active.
            Me.ShowTabs(enuTABsTransmission.tabConfiguratoreTabellare, True)
            Me.uecTabStrip.ActiveTab = Me.RibbonTabConfiguratore
            Me.uecTabStrip.Refresh()

            Me.mfrmConfiguratoreTabellare.Show(pnlMDI)

            Me.mfrmConfiguratoreTabellare.Focus()

            ' The command bar, home window and quick buttons stay hidden while the configurator is
            ' open; the close path restores them.
            Me.mfrmCmdBar.Hide()

            Me.ShowHomeWindow = False
            Me.HandleQuickBtn(False)

            Me.EnableDisable_Form(True)

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the docking layout from the INI value. A negative value means left auto-hide at the
    ''' absolute size; for example, "-150" gives DockLeftAutoHide at 150. Zero falls back to 110,
    ''' and 110 is also the default when the key is missing. Any exception is only written to the
    ''' console.
    ''' </summary>
    Public Sub ChiudiConfiguratoreTabellare()
        Try
            Me.EnableDisable_Form(False)

            Dim DockState As ECDocking.DockState


            DockState = ECDocking.DockState.DockLeft

            Dim DockSize As Integer = IniGet(ManagerForm.INIClass.ININame, "Settings", "PRJDock", "110")

            If DockSize <> 0 Then
                If DockSize < 0 Then
                    DockState = ECDocking.DockState.DockLeftAutoHide
                    DockSize = -DockSize
                End If
            Else
                DockSize = 110
            End If

            ' All four dock portions get the same size, so the command bar keeps its width
            ' whichever side it is docked on.
            Me.pnlMDI.DockBottomPortion = DockSize
            Me.pnlMDI.DockLeftPortion = DockSize
            Me.pnlMDI.DockRightPortion = DockSize
            Me.pnlMDI.DockTopPortion = DockSize


            Me.mfrmCmdBar.AutoHidePortion = DockSize


            Me.mfrmCmdBar.pnlCommands.Dock = DockStyle.Fill

            Dim bWide As Boolean = True
            ' The bar is narrow only when the restored size equals CMD_BAR_TIGHT_WIDTH exactly.
            If DockSize = CMD_BAR_TIGHT_WIDTH Then bWide = False
            Me.mfrmCmdBar.Wide = bWide

            Me.EnableDisable_Form(True)

            Me.ECChilds.Remove(Me.mfrmConfiguratoreTabellare)

            ' The temporary copy is deleted after the configurator child has been removed from
            ' ECChilds.
            Me.DestroyTabTempProject()

            mfrmCmdBar.Show(Me.pnlMDI, DockState)

            SetupStatusBar(True)

            Me.ShowHomeWindow = True

            Me.HandleQuickBtn(True)

            ' The current command is deselected before the summary command is shown and selected,
            ' so only one item stays highlighted.
            Me.mfrmCmdBar.SetSelItem(Me.mfrmCmdBar.SelectedCommand, False)
            ShowChildForm(enuCmdBar.cmdRiepilogoTpl, True)
            Me.mfrmCmdBar.SetSelItem(enuCmdBar.cmdRiepilogoTpl, True)


            Me.mfrmRiepilogo.LoadGridsData(-1)
            Me.ShowTabs(enuTABsTransmission.tabConfiguratoreTabellare, False)
        Catch ex As Exception
            Console.Write("ERRORE --- FrmMDI_2014.ChiudiConfiguratoreTabellare")
        End Try

    End Sub
End Class
End Namespace
