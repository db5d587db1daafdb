' Dialog that lets the user choose how a zone's demand is entered: by Q, by volume or by
' percentage. It also shows and returns a total demand value. The caller sets TipoCalcZona,
' SumVol, SumPerc and TotFab before showing the form, and reads TipoCalcZona and TotFab after it
' closes with OK. On load, the radio button matching the mode is checked, and the radio handlers
' store the mode and call setTipoCalcolo to enable or hide the matching controls.
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports Valvano.EcBase

Namespace Forms
Partial Public Class FrmCalcoloFabbisognoZona

    ''' <summary>
    ''' Current calculation mode, eQZona by default. Load, OK and setTipoCalcolo read it, and only
    ''' the three radio handlers change it once the form is open.
    ''' </summary>
    Private mtipoCalcZona As eTipoCalcoloZona = eTipoCalcoloZona.eQZona
    ''' <summary>
    ''' Total demand. In eQZona mode, Load shows 0 and OK stores 0, so any value the caller passed
    ''' in is discarded.
    ''' </summary>
    Private mtotFab As Integer = 0
    Private mSumPerc As Integer = 0
    ''' <summary>
    ''' Sums shown in the panel: SumVol only in volume mode and SumPerc only in percentage mode.
    ''' </summary>
    Private mSumVol As Integer = 0

    Public Property TipoCalcZona() As eTipoCalcoloZona
        Get
            TipoCalcZona = mtipoCalcZona
        End Get
        Set(value As eTipoCalcoloZona)
            mtipoCalcZona = value
        End Set
    End Property

    Public Property SumVol() As Integer
        Get
            SumVol = mSumVol
        End Get
        Set(value As Integer)
            mSumVol = value
        End Set
    End Property
    Public Property SumPerc() As Integer
        Get
            SumPerc = mSumPerc
        End Get
        Set(value As Integer)
            mSumPerc = value
        End Set
    End Property

    Public Property TotFab() As Integer
        Get
            TotFab = mtotFab
        End Get
        Set(value As Integer)
            mtotFab = value
        End Set
    End Property

    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata InitializeComponent().

    End Sub

    ''' <summary>
    ''' Loads TotFab into the box only for volume and percentage modes, after checking the radio
    ''' button that matches the mode.
    ''' </summary>
    Private Sub FrmCalcoloFabbisognoZona_Load(sender As Object, e As EventArgs) Handles Me.Load
        Select Case mtipoCalcZona
            Case eTipoCalcoloZona.eQZona
                Me.rbInsertQ.Checked = True
                txtFabTot.TextL = 0
            Case eTipoCalcoloZona.eVolumeZona
                Me.rbInsertVol.Checked = True
                txtFabTot.TextL = mtotFab
            Case eTipoCalcoloZona.ePercentualeZona
                Me.rbInsertPerc.Checked = True
                txtFabTot.TextL = mtotFab
        End Select

    End Sub
    ''' <summary>
    ''' Volume and percentage modes take the box value through CInt, so text 120 gives TotFab 120,
    ''' while eQZona always gives 0.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Select Case mtipoCalcZona
            Case eTipoCalcoloZona.eQZona
                mtotFab = 0
            Case eTipoCalcoloZona.eVolumeZona, eTipoCalcoloZona.ePercentualeZona
                mtotFab = CInt(txtFabTot.TextL)
        End Select
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Shows the panel and loads SumVol or SumPerc into it, with the matching label and unit. In
    ''' eQZona mode, the total box is disabled and the panel is hidden.
    ''' </summary>
    Private Sub setTipoCalcolo()
        Select Case Me.mtipoCalcZona
            Case eTipoCalcoloZona.eQZona
                txtFabTot.Enabled = False
                pnlVolPerc.Visible = False
            Case eTipoCalcoloZona.eVolumeZona
                txtFabTot.Enabled = True
                txtVolPerc.TextL = mSumVol
                lblVolPercTot.Text = ECStringFormat(My.Resources.strLab_TotVolume)
                lblVolPercUM.Text = "m³"
                pnlVolPerc.Visible = True
            Case eTipoCalcoloZona.ePercentualeZona
                txtFabTot.Enabled = True
                txtVolPerc.TextL = mSumPerc
                lblVolPercTot.Text = ECStringFormat(My.Resources.strLab_TotPercent)
                lblVolPercUM.Text = "%"
                pnlVolPerc.Visible = True
        End Select


    End Sub
    ''' <summary>
    ''' Each radio handler records its own mode, then refreshes the controls for that mode.
    ''' </summary>
    Private Sub rbInsertQ_CheckedChanged(sender As Object, e As EventArgs) Handles rbInsertQ.CheckedChanged
        mtipoCalcZona = eTipoCalcoloZona.eQZona
        setTipoCalcolo()
    End Sub

    Private Sub rbInsertVol_CheckedChanged(sender As Object, e As EventArgs) Handles rbInsertVol.CheckedChanged
        mtipoCalcZona = eTipoCalcoloZona.eVolumeZona
        setTipoCalcolo()
    End Sub

    Private Sub rbInsertPerc_CheckedChanged(sender As Object, e As EventArgs) Handles rbInsertPerc.CheckedChanged
        mtipoCalcZona = eTipoCalcoloZona.ePercentualeZona
        setTipoCalcolo()
    End Sub
End Class
End Namespace
