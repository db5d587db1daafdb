Imports System.IO.Compression
Imports System.Reflection

''' <summary>
''' The program's start, its command bar, its about box and the drawing of the results, on a graphic
''' project whose plant view the CAD layer has written (IGAView\IGA).
''' </summary>
Public Class ShellJobsTests
    Inherits MainWindowTest

    ''' <summary>
    ''' The project file is made once per test instance, with general data and a single floor
    ''' numbered 0.
    ''' </summary>
    Private ReadOnly _file As String = ProjectFile("capannone.TERMO",
        "INSERT INTO DatiGenerali (Progettista, Edificio, Indirizzo, Note, Data, TemperaturaMandata, SaltoTermico, TipoEsecuzione, TipoDiamTermo, TipoProgetto, IGA_Unit, IGA_NumberFormat, IGA_GridStep, DPLineare) VALUES ('Rossi', 'Capannone', '', '', '15/12/2026', 80, 10, 1, 1, 1, 'm', '%.3f', '0.5', 20);" &
        "INSERT INTO DatiPiani VALUES (0, 'Piano terra', 0);")

    ''' <summary>
    ''' The .TERMO file is opened as a zip archive, and the plant-view settings are added as the
    ''' entry IGAView/IGA/IGA.ini. These settings list one floor whose ID 0 matches the DatiPiani
    ''' row.
    ''' </summary>
    Public Sub New()
        Using zip = ZipFile.Open(_file, ZipArchiveMode.Update)
            ' The writer is closed before the archive, so its text is flushed into the entry
            ' before the zip is written on disposal.
            Using ini As New StreamWriter(zip.CreateEntry("IGAView/IGA/IGA.ini").Open())
                ini.Write("[IMPOSTAZIONI]" & vbCrLf & "PIANI=1" & vbCrLf & "[PIANO1]" & vbCrLf & "ID=0" & vbCrLf)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reads a non-public instance property of the main window by name through reflection.
    ''' </summary>
    Private Shared Function Pulsante(w As FrmMdi2014, nome As String) As RibbonButton
        Return DirectCast(GetType(FrmMdi2014).GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(w), RibbonButton)
    End Function

    Private Shared Function Inside(c As Control) As IEnumerable(Of Control)
        ' Depth-first: each child is followed by all its descendants, and c itself is not
        ' included.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Inside(x)))
    End Function

    <Fact>
    Public Sub StartShowsTheMainWindowWithTheRecentProjectsAndOpensOne()
        ' Listing the file as the first recent entry is what makes it appear on the start page.
        Valvano.EcSystem.IniSet(Manager.INIClass.ININame, "MRU", "File1", _file)
        Answer(Of Splash)(Sub(s) s.Close())
        Manager.Show()
        ' The loop polls for up to 100 x 50 ms, which is 5 seconds, for the main window to appear.
        For i = 1 To 100
            If Manager.Windows.Count > 0 Then Exit For
            Pause(50)
        Next

        Dim w = DirectCast(Manager.Windows.Single(), FrmMdi2014)
        Assert.False(Manager.Visible)
        Assert.True(w.Visible)
        Dim recent = Inside(w).OfType(Of ECUtils.FrameContainer)().SelectMany(Function(f) f.Controls.OfType(Of ECUtils.ActionShortCut)()).ToList()
        ' The caption is the file name without its extension.
        Assert.Equal({"capannone"}, recent.Select(Function(r) r.ActionCaption))

        recent(0).PerformClick()
        Assert.True(w.CmdBar.Visible)
        ' Opening a project shows the command bar docked on the left.
        Assert.Equal(ECDocking.DockState.DockLeft, w.CmdBar.DockState)

        Pause(700)
        Manager.Close()
        Assert.True(w.IsDisposed)
        Assert.True(Manager.IsDisposed)
    End Sub

    <Fact>
    Public Sub NarrowCommandBarIsKeptForTheNextWindow()
        Dim w = ShowWindow()
        Assert.True(w.OpenProject(_file))
        ' The bar starts wide, and cmdSize toggles it to narrow.
        Assert.Equal(CMD_BAR_WIDE_WIDTH, w.CmdBar.Width)
        Find(Of ToolStrip)(w.CmdBar, "pnlCommands").Items("cmdSize").PerformClick()
        Assert.False(w.CmdBar.Wide)
        Assert.Equal(CMD_BAR_TIGHT_WIDTH, w.CmdBar.Width)
        Assert.True(w.CloseCommand())
        Pause(700)
        w.Close()

        ' A new window opening the same file still gets the narrow bar, so the choice outlives the
        ' first window.
        Dim again = ShowWindow()
        Assert.True(again.OpenProject(_file))
        Assert.False(again.CmdBar.Wide)
        Assert.Equal(CMD_BAR_TIGHT_WIDTH, again.CmdBar.Width)
        Assert.True(again.CloseCommand())
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheVersionsOfProgramAndPriceList()
        Dim w = ShowWindow()
        Dim shown As New List(Of String)
        Answer(Of Splash)(Sub(s)
                              shown.Add(Find(Of Label)(s, "lblVersion").Text)
                              shown.Add(Find(Of Label)(s, "lblVersionList").Text)
                              s.Close()
                          End Sub)
        w.ClickRibbon("Informazioni")

        Dim v = GetType(frmMain).Assembly.GetName().Version
        Assert.Equal(2, shown.Count)
        ' Major, Minor and Revision are compared, with the build number left out.
        Assert.EndsWith(v.Major & "." & v.Minor & "." & v.Revision, shown(0))
        ' The catalogue's price list date, and in the about box its version.
        Assert.EndsWith("01/01/2026 (1)", shown(1))
    End Sub

    <Fact>
    Public Sub PlanViewOfTheResultsEndsTheOrbit()
        Dim w = ShowWindow()
        Assert.True(w.OpenProject(_file))
        w.ShowChildForm(IdFrmCalcoliTubi, False)
        Application.DoEvents()

        Pulsante(w, "btnOrbita3D_Ris").PerformClick()
        Assert.True(Pulsante(w, "btnOrbita3D_Ris").Checked)
        ' While the 3D orbit is checked, Calcola is disabled.
        Assert.False(Pulsante(w, "btnCalcola").Enabled)

        ' Switching to the plan view unchecks the orbit and enables Calcola again.
        Pulsante(w, "btnPianta_Ris").PerformClick()
        Assert.False(Pulsante(w, "btnOrbita3D_Ris").Checked)
        Assert.True(Pulsante(w, "btnPianta_Ris").Checked)
        Assert.True(Pulsante(w, "btnCalcola").Enabled)
        Assert.True(w.CloseCommand())
    End Sub
End Class
