' A dialog for editing one heating zone: its number, description, floor area, height, ambient
' temperature and requirement. The requirement box is read as watts or as a percentage, depending
' on the calculation mode passed through OpzQZone. Callers set the mode, the building and zone
' totals, the floor height and ModifyMode before showing the form, because the Load handler reads
' them to prefill the requirement, fill the totals box and number a new zone. Height changes
' recompute the volume and, in volume mode, a requirement share proportional to that volume. OK
' closes the dialog only after ControllaValori passes.
Option Explicit On

Imports Valvano.EcBase
Imports CALDATO.Termostrisce.UI.Modules


Namespace Forms
Public Class frmZonaIGA
    ''' <summary>
    ''' When True, Load keeps the values already in the controls instead of prefilling the remaining
    ''' requirement, the remaining percentage and the default height.
    ''' </summary>
    Private _ModifyMode As Boolean = False
    Public Property ModifyMode() As Boolean
        Get
            Return _ModifyMode
        End Get
        Set(ByVal value As Boolean)
            _ModifyMode = value
        End Set
    End Property
    ''' <summary>
    ''' Floor height; its setter prunes the height list, so it should be set after the combo items
    ''' exist, since items added later are not pruned.
    ''' </summary>
    Private _HTotPiano As Double = 0.0
    Public WriteOnly Property HTotPiano() As Double
        Set(ByVal value As Double)
            _HTotPiano = value
            EliminaAltezzeIncompatibili()
        End Set
    End Property
    ''' <summary>
    ''' Highest zone number already in use; Load numbers a new zone one above it, and
    ''' ControllaValori rejects a changed number that is not above it.
    ''' </summary>
    Private _MaxProgrZona As Integer = 0
    Public WriteOnly Property MaxProgrZona() As Integer
        Set(ByVal value As Integer)
            _MaxProgrZona = value
        End Set
    End Property
    ''' <summary>
    ''' Starts in watts mode; only the percentage mode relabels the requirement box, and the labels
    ''' are not restored if the mode is later set back.
    ''' </summary>
    Private _OpzQZone As SbConstants.eTipoCalcoloZona = SbConstants.eTipoCalcoloZona.eQZona
    Public WriteOnly Property OpzQZone() As SbConstants.eTipoCalcoloZona
        Set(ByVal value As SbConstants.eTipoCalcoloZona)
            _OpzQZone = value
            Select Case _OpzQZone
                Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                    Me.lblFabbisogno.Text = ECStringFormat(My.Resources.strTxtPercentuale) & ":"
                    Me.lblFabbisognoUM.Text = "%"
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Holds the stored percentage, which Load shows only when modifying a zone in percentage mode;
    ''' the getter reads the text box instead and returns 0 in every other mode.
    ''' </summary>
    Dim _Percentuale As Double = 0.0
    Public Property Percentuale() As Double
        Get
            Select Case _OpzQZone
                Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                    Return Me.txtFabbisogno.TextD
                Case SbConstants.eTipoCalcoloZona.eQZona
                    Return 0.0
                Case SbConstants.eTipoCalcoloZona.eVolumeZona
                    Return 0.0
                Case Else
                    Return 0.0
            End Select
        End Get
        Set(ByVal value As Double)
            _Percentuale = value
        End Set
    End Property

    ''' <summary>
    ''' Building requirement; a value of 0 or less turns off the prefill, the volume share, the
    ''' derived watts panel and the status lamp.
    ''' </summary>
    Dim _FabbisognoEdif As Double = 0.0
    Public WriteOnly Property FabbisognoEdif() As Double
        Set(ByVal value As Double)
            _FabbisognoEdif = value
        End Set
    End Property

    ''' <summary>
    ''' Requirement of the other zones, since the totals box adds this zone's value to it and Load
    ''' prefills the building requirement minus it.
    ''' </summary>
    Dim _FabbisognoZone As Double = 0.0
    Public WriteOnly Property FabbisognoZone() As Double
        Set(ByVal value As Double)
            _FabbisognoZone = value
        End Set
    End Property

    ''' <summary>
    ''' Volume of the other zones; RicalcolaPotenza adds this zone's volume to it to get the
    ''' divisor.
    ''' </summary>
    Dim _VolumeTotZone As Double = 0.0
    Public WriteOnly Property VolumeTotZone() As Double
        Set(ByVal value As Double)
            _VolumeTotZone = value
        End Set
    End Property

    ''' <summary>
    ''' Percentage already given to the other zones; a new zone is prefilled with 100 minus this.
    ''' </summary>
    Dim _PercTotZone As Double = 0.0
    Public WriteOnly Property PercTotZone() As Double
        Set(ByVal value As Double)
            _PercTotZone = value
        End Set
    End Property

    ''' <summary>
    ''' Zone number captured at Load, so ControllaValori accepts an unchanged number even when it is
    ''' not above the maximum.
    ''' </summary>
    Dim _LastProgressivo As Integer = 0

    Public Property Descrizione() As String
        Get
            Return txtDesc.TextS
        End Get
        Set(ByVal value As String)
            txtDesc.TextS = value
        End Set
    End Property

    Public WriteOnly Property DatiGeomVisible() As Boolean
        Set(ByVal value As Boolean)
            pnlDatiGeom.Visible = value
        End Set
    End Property

    Public WriteOnly Property Superficie() As Double
        Set(ByVal value As Double)
            txtSupPianta.TextD = value
            ' Only the volume is refreshed here; the volume-mode requirement is recomputed on the
            ' next height change.
            CalcolaVolume()
        End Set
    End Property

    Public Property Altezza() As Integer
        Get
            ' Returns 0 when nothing is selected or the selected item does not convert to an
            ' integer.
            Dim iRet As Integer = 0
            Try
                If cmbAltezza.SelectedIndex >= 0 Then
                    iRet = Convert.ToInt32(cmbAltezza.SelectedItem)
                End If
            Catch ex As Exception
                iRet = 0
            End Try
            Return iRet
        End Get
        Set(ByVal value As Integer)
            ' Selects the first item equal to value; with no match the index stays -1, the
            ' selection is cleared and the volume becomes 0.
            Dim iSelIdx As Integer = -1
            For i As Integer = 0 To cmbAltezza.Items.Count - 1
                If Convert.ToInt32(cmbAltezza.Items(i)) = value Then
                    iSelIdx = i
                    Exit For
                End If
            Next
            cmbAltezza.SelectedIndex = iSelIdx
            CalcolaVolume()
        End Set
    End Property

    Public Property TAmbiente() As Integer
        Get
            ' Same pattern as Altezza: 0 when nothing is selected or the item is not an integer,
            ' and no selection when the value is not in the list.
            Dim iRet As Integer = 0
            Try
                If cmbTempAmb.SelectedIndex >= 0 Then
                    iRet = Convert.ToInt32(cmbTempAmb.SelectedItem)
                End If
            Catch ex As Exception
                iRet = 0
            End Try
            Return iRet
        End Get
        Set(ByVal value As Integer)
            Dim iSelIdx As Integer = -1
            For i As Integer = 0 To cmbTempAmb.Items.Count - 1
                If Convert.ToInt32(cmbTempAmb.Items(i)) = value Then
                    iSelIdx = i
                    Exit For
                End If
            Next
            cmbTempAmb.SelectedIndex = iSelIdx
        End Set
    End Property

    Public Property Fabbisogno() As Double
        Get
            ' Percentuale is the complement: this returns 0 in percentage mode and the box value
            ' in the watts and volume modes.
            Select Case _OpzQZone
                Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                    Return 0.0
                Case SbConstants.eTipoCalcoloZona.eQZona
                    Return Me.txtFabbisogno.TextD
                Case SbConstants.eTipoCalcoloZona.eVolumeZona
                    Return Me.txtFabbisogno.TextD
                Case Else
                    Return 0.0
            End Select
        End Get
        Set(ByVal value As Double)
            Me.txtFabbisogno.TextD = value
        End Set
    End Property

    Public Property Progressivo() As Integer
        Get
            Return CInt(Me.txtNumZona.TextL)
        End Get
        Set(ByVal value As Integer)
            Me.txtNumZona.TextL = value
        End Set
    End Property

    Private Sub CalcolaVolume()
        Dim dVolume As Double = 0.0
        Try
            ' Area times the selected integer height, e.g. 20 × 3 = 60; with no height selected
            ' Altezza gives 0, so the volume is 0.
            dVolume = Me.txtSupPianta.TextD * Me.Altezza
        Catch ex As Exception
            dVolume = 0.0
        End Try
        txtVol.TextD = dVolume

    End Sub

    Private Sub RicalcolaPotenza()
        Dim dFab As Double = 0.0
        ' Only volume mode derives the requirement; the other modes leave the box as typed.
        Select Case _OpzQZone
            Case SbConstants.eTipoCalcoloZona.eVolumeZona
                If (Me._FabbisognoEdif > 0) AndAlso (Me.txtVol.TextD > 0) Then

                    ' The building requirement is split in proportion to volume, e.g. 10000 / (400
                    ' + 100) × 100 = 2000 for a zone of 100 among 400 of others.
                    dFab = Me._FabbisognoEdif / (Me._VolumeTotZone + Me.txtVol.TextD) * Me.txtVol.TextD
                    Me.txtFabbisogno.DisplayValue = Nothing
                Else
                    ' Without a building requirement or a positive volume, a dash is shown in
                    ' place of the number and the value is stored as 0.
                    Me.txtFabbisogno.DisplayValue = "-"
                End If
                Me.txtFabbisogno.TextD = dFab
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If validation fails, DialogResult stays unset and the dialog remains open.
        If (ControllaValori()) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmbAltezza_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAltezza.SelectedIndexChanged
        ' Volume must be refreshed first, because RicalcolaPotenza reads txtVol.
        CalcolaVolume()
        RicalcolaPotenza()
    End Sub


    Private Sub frmZonaIGA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case _OpzQZone
            Case SbConstants.eTipoCalcoloZona.eQZona
                If (Not Me._ModifyMode) AndAlso (Me._FabbisognoEdif > 0) Then
                    ' A new zone is prefilled with the remaining requirement, rounded up and never
                    ' negative, e.g. 5000 − 3200.4 = 1799.6 becomes 1800.
                    Me.txtFabbisogno.TextD = Math.Max(0, Math.Ceiling(Me._FabbisognoEdif - Me._FabbisognoZone))
                End If
                Me.pnlFabbisDaPercent.Visible = False

            Case SbConstants.eTipoCalcoloZona.eVolumeZona
                ' In volume mode the requirement is computed, so the box is read-only and shows a
                ' dash while the volume is not positive.
                Me.txtFabbisogno.ReadOnly = True
                If Me.txtVol.TextD <= 0 Then
                    Me.txtFabbisogno.DisplayValue = "-"
                Else
                    If Me.txtFabbisogno.TextD > 0 Then
                        Me.txtFabbisogno.DisplayValue = Nothing
                    End If
                End If
                Me.pnlFabbisDaPercent.Visible = False
            Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                If (Not Me._ModifyMode) Then
                    ' A new zone gets the remaining percentage, e.g. 100 − 65 = 35, never below 0.
                    Me.txtFabbisogno.TextD = Math.Max(0, 100.0 - Me._PercTotZone)
                Else
                    Me.txtFabbisogno.TextD = Me._Percentuale
                End If
                ' Watts derived from the percentage are shown only when a building requirement is
                ' known.
                Me.pnlFabbisDaPercent.Visible = (Me._FabbisognoEdif > 0)
        End Select
        ImpostaTotZone()

        If (Not Me._ModifyMode) Then
            ' A new zone gets the floor height written into the height combo's text.
            Me.cmbAltezza.Text = Me._HTotPiano.ToString()
        End If
        ' The number is captured before defaulting, so a new zone with 0 records 0 and then takes
        ' MaxProgrZona + 1.
        Me._LastProgressivo = CInt(Me.txtNumZona.TextL)
        If (Me.txtNumZona.TextL = 0) Then
            Me.txtNumZona.TextL = Me._MaxProgrZona + 1
        End If
        ' Runs the totals and lamp update once after setup, since ImpostaTotZone wrote only the
        ' other zones' total.
        Me.txtFabbisogno_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub ImpostaTotZone()
        ' Chooses the base total, its label and its unit: watts for the watts and volume modes,
        ' percent for the percentage mode.
        Select Case Me._OpzQZone
            Case SbConstants.eTipoCalcoloZona.eQZona, SbConstants.eTipoCalcoloZona.eVolumeZona
                Me.txtTotZone.TextD = Me._FabbisognoZone
                Me.lblTotZone.Text = ECStringFormat(My.Resources.strTxtFabbTotZone) & ":"
                Me.lblTotZoneUM.Text = "W"

            Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                Me.txtTotZone.TextD = Me._PercTotZone
                Me.lblTotZone.Text = ECStringFormat(My.Resources.strTxtPercTotZone) & ":"
                Me.lblTotZoneUM.Text = "%"
        End Select
    End Sub

    Private Function ControllaValori() As Boolean
        ' The number and description checks always run and can both warn; each later check runs
        ' only if every earlier one passed, so at most one further message appears.
        Dim bRet As Boolean = True
        'Progressivo
        If (Me.txtNumZona.TextL <> Me._LastProgressivo) AndAlso (Me.txtNumZona.TextL <= Me._MaxProgrZona) Then
            System.Windows.Forms.MessageBox.Show(ECStringFormat(My.Resources.strWarnZoneNumber) & _MaxProgrZona.ToString(), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            bRet = False
        End If
        'Descrizione
        If Me.txtDesc.TextS.Length = 0 Then
            System.Windows.Forms.MessageBox.Show(ECStringFormat(My.Resources.strWarnZoneDescr), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            bRet = False
        End If
        'Altezza
        If (bRet) AndAlso (Me.cmbAltezza.Text.Length = 0) Then
            System.Windows.Forms.MessageBox.Show(ECStringFormat(My.Resources.strWarnZoneHeight), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            bRet = False
        End If
        'Temperatura
        If (bRet) AndAlso (Me.cmbTempAmb.Text.Length = 0) Then
            System.Windows.Forms.MessageBox.Show(ECStringFormat(My.Resources.strWarnZoneTemperature), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            bRet = False
        End If
        'Fabbisogno
        If (bRet) AndAlso (Me.txtFabbisogno.TextD <= 0) AndAlso (Not txtFabbisogno.ReadOnly) Then
            Select Case _OpzQZone
                Case SbConstants.eTipoCalcoloZona.eQZona, SbConstants.eTipoCalcoloZona.eVolumeZona
                    System.Windows.Forms.MessageBox.Show(ECStringFormat(My.Resources.strWarnZoneRequirement), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                    System.Windows.Forms.MessageBox.Show(ECStringFormat(My.Resources.strWarnZonePercentage), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Select
            bRet = False
        End If


        Return bRet
    End Function

    Private Sub txtFabbisogno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFabbisogno.TextChanged

        Select Case Me._OpzQZone
            Case SbConstants.eTipoCalcoloZona.eQZona
                ' Watts mode: the total is the other zones plus this zone.
                Me.txtTotZone.TextD = Me._FabbisognoZone + Me.txtFabbisogno.TextD
            Case SbConstants.eTipoCalcoloZona.eVolumeZona
                ' Volume mode: this zone's share completes the split, so the total shown is the
                ' whole building requirement once either this zone or the other zones hold a
                ' requirement.
                If ((_FabbisognoEdif > 0) AndAlso (txtFabbisogno.TextD > 0)) OrElse (_FabbisognoZone > 0) Then
                    Me.txtTotZone.TextD = _FabbisognoEdif
                Else
                    Me.txtTotZone.TextD = 0
                End If

                If Me._FabbisognoEdif > 0 Then
                    ' The lamp turns green once the total reaches the building requirement and is
                    ' left unchanged when that requirement is not positive.
                    If (Me.txtTotZone.TextD >= Me._FabbisognoEdif) Then
                        Me.imgWarFabbisogno.Image = My.Resources.PallVerde
                    Else
                        Me.imgWarFabbisogno.Image = My.Resources.PallRosso
                    End If
                End If

            Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                Me.txtTotZone.TextD = Me._PercTotZone + Me.txtFabbisogno.TextD
                If Me._FabbisognoEdif > 0 Then
                    ' E.g. a building requirement of 10000 at 35 % gives 3500 W for this zone.
                    Me.txtFabbisDaPercent.TextD = Me._FabbisognoEdif * Me.txtFabbisogno.TextD / 100
                End If
                ' Green only when the percentages sum to 100.
                If Math.Abs(Me.txtTotZone.TextD - 100) < 0.000000001 Then
                    Me.imgWarFabbisogno.Image = My.Resources.PallVerde
                Else
                    Me.imgWarFabbisogno.Image = My.Resources.PallRosso
                End If
        End Select
    End Sub

    Private Sub EliminaAltezzeIncompatibili()
        ' With a floor height of 0 or less, no heights are removed.
        If Me._HTotPiano > 0 Then
            Dim bDelFlag As Boolean = True
            While bDelFlag
                bDelFlag = False
                For i = 0 To Me.cmbAltezza.Items.Count - 1
                    ' An item is kept only if it does not exceed the floor height, so 2.5 keeps 2
                    ' but not 3. The scan restarts after each removal because RemoveAt shifts
                    ' the later items while the For bound stays fixed.
                    If Convert.ToInt32(Me.cmbAltezza.Items(i)) > Me._HTotPiano Then
                        Me.cmbAltezza.Items.RemoveAt(i)
                        bDelFlag = True
                        Exit For
                    End If
                Next
            End While

        End If
    End Sub
End Class
End Namespace
