' Hosts a command bar docked inside the main MDI window and turns its clicks into drawing commands
' on that window. Each handler looks up the parent through DockPanel.Parent and calls one of its
' insert or automatic-routing methods. Some bar items run a command straight away; the supply,
' return and connection items instead open a context menu beside the clicked item. The connection
' menu shows entries only for the strip types already drawn. When a menu closes, the bar's
' selection on its item is cleared.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports AxObriMex
Imports Termostrisce_net

Namespace Forms
Public Class FrmCmdBarIga
    Inherits ECTemplate.ECMDIChild
#Region "Dichiarazioni private"
    ''' <summary>
    ''' Flag exposed through CmdInProgress. It is cleared on load and otherwise changes only through
    ''' the property setter.
    ''' </summary>
    Private m_bCmdInProgress As Boolean
#End Region
#Region "Proprieta pubbliche"
    Public Property CmdInProgress() As Boolean
        Get
            Return m_bCmdInProgress
        End Get
        Set(ByVal value As Boolean)
            m_bCmdInProgress = value
        End Set
    End Property
#End Region
    Private Sub frmCmdBarIGA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the command bar's two background colours when the form loads, before the user can
        ' click any item.
        cmdBar.SetBackColors(12632256, 8421504)

        ' Each time the form loads it starts with no command marked as running, whatever value was
        ' set earlier.
        m_bCmdInProgress = False
    End Sub

    Private Sub cmdBar_CmdBarFolderChanged(ByVal sender As Object, ByVal e As AxObriMex._DEcCmdBarEvents_CmdBarFolderChangedEvent) Handles cmdBar.CmdBarFolderChanged
        Dim objForm As FrmMdi2014

        ' The parent is converted implicitly to FrmMdi2014, so this form must be docked in that
        ' window or the conversion throws. Every handler below relies on the same lookup.
        objForm = DockPanel.Parent
        ' Stores the newly opened folder id on the parent as its active group.
        objForm.IGACmdBar_ActiveGrp = e.folderItemID
    End Sub

    Private Sub cmdBar_CmdBarItemClicked(ByVal sender As Object, ByVal e As AxObriMex._DEcCmdBarEvents_CmdBarItemClickedEvent) Handles cmdBar.CmdBarItemClicked
        Dim objForm As FrmMdi2014
        Dim lKeyL As Integer
        Dim lKeyR As Integer
        Dim lKeyT As Integer
        Dim lKeyB As Integer
        Dim lLeft As Integer
        Dim lTop As Integer
        Dim lRight As Integer
        Dim lBottom As Integer
        Dim lCollLeft As Integer = 0
        Dim lCollTop As Integer = 0
        Dim lCollRight As Integer = 0
        Dim lCollBottom As Integer = 0

        objForm = DockPanel.Parent

        ' Dispatches first on the folder and then on the item inside it. A folder or item id
        ' without a matching Case does nothing.
        Select Case e.folderItemID

            Case enuBarIgaGruppi.G_EDIFICIO
                Select Case e.itemID
                    Case enuBarIgaItemEdificio.PERIMETRO
                        objForm.InsertNewPerimEdificio()
                    Case enuBarIgaItemEdificio.ZONA
                        objForm.InsertNewZonaEdificio()
                    Case enuBarIgaItemEdificio.UNITA_SBARRAMENTO
                        objForm.InsertNewUnitaSbarramento()
                End Select

            Case enuBarIgaGruppi.G_RETE_COMUNE
                Select Case e.itemID
                    Case enuBarIgaItemRete.CENTRALE
                        objForm.InsertNewPIniRete()
                    Case enuBarIgaItemRete.PRIMARIA_COMUNE
                        ' The same constant 1 is passed to every insert and automatic-routing call
                        ' made from this form.
                        objForm.InsertNewTrattoComune(1)
                    Case enuBarIgaItemRete.MANDATA
                        ' GetItemRect returns the item's bounds through its last four arguments in
                        ' left, top, right, bottom order. The menu opens at right+1, top+1 in the
                        ' bar's coordinates. For example, an item with right 120 and top 40 opens
                        ' the menu at (121, 41), just beside the item and level with its top.
                        cmdBar.GetItemRect(enuBarIgaGruppi.G_RETE_COMUNE, enuBarIgaItemRete.MANDATA, lKeyL, lKeyT, lKeyR, lKeyB)
                        cmsMandata.Show(cmdBar, New Point(lKeyR + 1, lKeyT + 1))
                    Case enuBarIgaItemRete.RITORNO
                        cmdBar.GetItemRect(enuBarIgaGruppi.G_RETE_COMUNE, enuBarIgaItemRete.RITORNO, lLeft, lTop, lRight, lBottom)
                        cmsRitorno.Show(cmdBar, New Point(lRight + 1, lTop + 1))
                    Case enuBarIgaItemRete.COLLEGAMENTO
                        cmdBar.GetItemRect(enuBarIgaGruppi.G_RETE_COMUNE, enuBarIgaItemRete.COLLEGAMENTO, lCollLeft, lCollTop, lCollRight, lCollBottom)
                        cmsCollegamenti.Show(cmdBar, New Point(lCollRight + 1, lCollTop + 1))
                End Select
            Case enuBarIgaGruppi.G_SPLINES
                Select Case e.itemID
                    Case enuBarIgaItemSpline.NODO
                        objForm.InsertNewNode()
                    Case enuBarIgaItemSpline.SPLINE
                        objForm.InsertNewLine()
                    Case enuBarIgaItemSpline.BLOCCO
                        objForm.InsertNewBlock()
                    Case enuBarIgaItemSpline.TESTO
                        objForm.InsertNewText()
                End Select
        End Select
    End Sub

    Private Sub cmsCollegamenti_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsCollegamenti.Opening
        Dim objForm As FrmMdi2014
        Dim numStripsD As Integer = 0
        Dim numStripsB As Integer = 0
        Dim numStripsBAbbinati As Integer = 0

        ' A wait cursor is shown while the parent counts strips, because that count is worked out
        ' before the menu can open.
        Me.Cursor = Cursors.WaitCursor

        objForm = DockPanel.Parent
        ' The three strip counts come back by reference, one for each connection type.
        objForm.GetNumStrisceDisegnate(numStripsD, numStripsB, numStripsBAbbinati)

        ' The menu opens only if at least one strip is drawn, and each auto/manual pair follows
        ' its own count. For example, counts D=0, B=2, paired=0 open the menu with only the two
        ' B-series entries visible.
        If (numStripsD + numStripsB + numStripsBAbbinati > 0) Then
            e.Cancel = False

            mnAutoDSerie.Visible = (numStripsD > 0)
            mnManuDSerie.Visible = (numStripsD > 0)
            mnAutoBSerie.Visible = (numStripsB > 0)
            mnManuBSerie.Visible = (numStripsB > 0)
            mnAutoBAbb.Visible = (numStripsBAbbinati > 0)
            mnManuBAbb.Visible = (numStripsBAbbinati > 0)
        Else
            e.Cancel = True
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnManuDSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnManuDSerie.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        ' Manual connection for D-series strips. The matching automatic handler below passes the
        ' same strip type to CollegamentoAutomatico.
        objForm.InsertNewTrattoCollegamento(1, enumTERMOStrisciaTipo.TERMO_StrisciaDSerie)
    End Sub

    Private Sub mnManuBSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnManuBSerie.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        objForm.InsertNewTrattoCollegamento(1, enumTERMOStrisciaTipo.TERMO_StrisciaBSerie)
    End Sub

    Private Sub mnManuBAbb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnManuBAbb.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        objForm.InsertNewTrattoCollegamento(1, enumTERMOStrisciaTipo.TERMO_StrisciaBAbbinati)
    End Sub

    Private Sub mnMandataManu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMandataManu.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        ' Manual counterpart of mnMandataAuto, which calls TrattiCaldiAuto instead.
        objForm.InsertNewTrattoCaldo(1)
    End Sub

    Private Sub mnRitornoManu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRitornoManu.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        ' Manual counterpart of mnRitornoAuto, which calls TrattiFreddiAuto instead.
        objForm.InsertNewTrattoFreddo(1)
    End Sub

    Private Sub cmsCollegamenti_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmsCollegamenti.Closed
        ' Passing 0 clears the bar's selection on the connection item once its menu closes,
        ' whether or not an entry was chosen.
        cmdBar.SetSelItem(enuBarIgaGruppi.G_RETE_COMUNE, enuBarIgaItemRete.COLLEGAMENTO, 0)
    End Sub

    Private Sub cmsMandata_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmsMandata.Closed
        cmdBar.SetSelItem(enuBarIgaGruppi.G_RETE_COMUNE, enuBarIgaItemRete.MANDATA, 0)
    End Sub

    Private Sub cmsRitorno_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmsRitorno.Closed
        cmdBar.SetSelItem(enuBarIgaGruppi.G_RETE_COMUNE, enuBarIgaItemRete.RITORNO, 0)
    End Sub

    Private Sub mnAutoDSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAutoDSerie.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        ' Automatic connection for D-series strips. The entry is visible only when the opening
        ' check found D-series strips drawn.
        objForm.CollegamentoAutomatico(1, enumTERMOStrisciaTipo.TERMO_StrisciaDSerie)
    End Sub

    Private Sub mnAutoBSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAutoBSerie.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        objForm.CollegamentoAutomatico(1, enumTERMOStrisciaTipo.TERMO_StrisciaBSerie)
    End Sub

    Private Sub mnAutoBAbb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAutoBAbb.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        objForm.CollegamentoAutomatico(1, enumTERMOStrisciaTipo.TERMO_StrisciaBAbbinati)
    End Sub

    Private Sub mnMandataAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMandataAuto.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        ' Automatic routing of supply segments, the counterpart of the manual entry above.
        objForm.TrattiCaldiAuto(1)

    End Sub

    Private Sub mnRitornoAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRitornoAuto.Click
        Dim objForm As FrmMdi2014

        objForm = DockPanel.Parent
        ' Automatic routing of return segments, the counterpart of the manual entry above.
        objForm.TrattiFreddiAuto(1)

    End Sub
End Class
End Namespace
