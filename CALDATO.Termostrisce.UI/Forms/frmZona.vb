' Edits one zone in a dialog. It loads the zone's fields into the boxes, recomputes floor area and
' volume as length, width or height change, and derives the zone's demand according to the
' calculation mode. The caller must set the write-only properties before showing the form, above
' all the configurator form and the MDI parent, because loading and the change handlers call into
' them for the running volume and percentage totals and for the demand calculation. OK checks and
' then saves or updates the zone through the plant input. The previous and next buttons save the
' current zone and reload the form with the neighbouring zone that the configurator returns.
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Modules
Namespace Forms
Public Class frmZona


    ''' <summary>
    ''' Used only when no zone was passed in, as the number shown for the new zone.
    ''' </summary>
    Private mNumeroZona As Integer
    ''' <summary>
    ''' The zone being edited; the handlers write the boxes' values straight into it.
    ''' </summary>
    Private mZona As Zona
    ''' <summary>
    ''' Total demand; it is only displayed.
    ''' </summary>
    Private mtotFab As Integer

    ''' <summary>
    ''' The zone's percentage and volume as counted in the configurator's totals at load; the change
    ''' handlers subtract them before adding the new value, so the zone is not counted twice.
    ''' </summary>
    Private oldPercZona As Int32
    Private oldVolZona As Int32

    Private _sqLitedatabaseProvider As SqlDatabaseProvider = Nothing
    Private _frmMdiParent As FrmMdi2014
    Private mFrmConfiTab As frmConfiguratoreTabellare

    ''' <summary>
    ''' The zone's position and the last position in the configurator's list; handleMoveButtons
    ''' enables the navigation buttons from these two values.
    ''' </summary>
    Private mCurrIndexZone As Integer
    Private mLastIndexZone As Integer
    ''' <summary>
    ''' The mode applied to the zone at load; the constructor defaults it to eQZona.
    ''' </summary>
    Private mtipoCalcZona As SbConstants.eTipoCalcoloZona
    ''' <summary>
    ''' Set only by the volume and percentage change handlers; when set, navigation asks before
    ''' leaving.
    ''' </summary>
    Private modified As Boolean
    ''' <summary>
    ''' False while load fills the boxes, so the TextChanged handlers ignore those programmatic
    ''' changes.
    ''' </summary>
    Private isInitialized As Boolean
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mZona = Nothing
        _frmMdiParent = Nothing
        mFrmConfiTab = Nothing
        mCurrIndexZone = 0
        mLastIndexZone = 0
        mtipoCalcZona = SbConstants.eTipoCalcoloZona.eQZona
        modified = False
        isInitialized = False
    End Sub

    Public WriteOnly Property CurrZona() As Zona
        Set(ByVal value As Zona)
            mZona = value
        End Set
    End Property

    Public WriteOnly Property NumeroZona() As Integer
        Set(ByVal value As Integer)
            mNumeroZona = value
        End Set
    End Property

    Public WriteOnly Property FrmMdiParent() As FrmMdi2014
        Set(ByVal value As FrmMdi2014)
            _frmMdiParent = value
        End Set
    End Property

    Public WriteOnly Property SqLitedatabaseProvider() As SqlDatabaseProvider
        Set(ByVal value As SqlDatabaseProvider)
            _sqLitedatabaseProvider = value
        End Set
    End Property

    Public WriteOnly Property TotFab() As Integer
        Set(ByVal value As Integer)
            mtotFab = value
        End Set
    End Property

    Public WriteOnly Property FrmConfiTab() As frmConfiguratoreTabellare
        Set(ByVal value As frmConfiguratoreTabellare)
            mFrmConfiTab = value
        End Set
    End Property

    Public WriteOnly Property CurrIndexZone() As Integer
        Set(ByVal value As Integer)
            mCurrIndexZone = value
        End Set
    End Property

    Public WriteOnly Property LastIndexZone() As Integer
        Set(ByVal value As Integer)
            mLastIndexZone = value
        End Set
    End Property

    Public WriteOnly Property TipoCalcZona() As SbConstants.eTipoCalcoloZona
        Set(ByVal value As SbConstants.eTipoCalcoloZona)
            mtipoCalcZona = value
        End Set
    End Property

    ''' <summary>
    ''' Runs at first show and again from moveToZona for each zone reached by navigation, so it must
    ''' rebuild every box from mZona.
    ''' </summary>
    Private Sub frmZona_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Dim oldVal As Int32
        Me.moveCalcPanel()
        If (mZona Is Nothing) Then
            'nella costante passata non viene caricato in currZona
            'l'oggetto zona. Istanzio e popolo quindi l'oggetto
            'con i dati della maschera visti l'utente clicca annulla
            'conserverò la stessa costante

            mZona = New Zona()

            ' A new zone shows the number passed in. Setting the combos to their first entries
            ' also fires their selection handlers, which store the first temperature in the zone.
            Me.txtNumero.Text = mNumeroZona.ToString()

            Me.cmbAltezza.SelectedIndex = 0
            Me.cmbTempAmb.SelectedIndex = 0

        Else
            oldVal = mZona.Pz
            Me.txtNumero.Text = oldVal.ToString()
            Me.txtDesc.Text = mZona.Descrizione

            oldVal = mZona.Lunghezza
            Me.txtLung.Text = oldVal.ToString()

            oldVal = mZona.Larghezza
            Me.txtLarg.Text = oldVal.ToString()


            oldVal = mZona.Fabbisogno
            Me.txtFabZona.Text = oldVal.ToString()

            oldVal = mZona.Altezza
            Dim stroldVal = oldVal.ToString()
            ' Heights and temperatures are matched by text against the combo items; a value not in
            ' the list leaves the previous selection.
            Me.selectComboValue(Me.cmbAltezza, stroldVal)

            oldVal = mZona.Temperatura
            stroldVal = oldVal.ToString()
            Me.selectComboValue(Me.cmbTempAmb, stroldVal)
        End If

        ' Rereads length and width from their boxes into the zone and recomputes the area and,
        ' when both sides are non-zero, the volume. isInitialized is still false, so the resulting
        ' change to the volume box does not touch the totals.
        Me.calcolaSuperficie()
        'init values
        oldVolZona = mZona.Volume
        oldPercZona = mZona.Percentuale
        mZona.TipoDiCalcolo = mtipoCalcZona
        Me.txtFabTot.Text = mtotFab.ToString()

        ' mFrmConfiTab must be set before the form loads, or these calls fail.
        Me.txtVol_SumVol.Text = mFrmConfiTab.getSumVol().ToString()
        Me.txtPerc_SumPerc.Text = mFrmConfiTab.getSumPerc().ToString()

        Me.txtVol_Zona.Text = mZona.Volume.ToString()
        Me.txtPerc_Zona.Text = mZona.Percentuale.ToString()

        Me.selectTipoCalcoloFab()
        Me.handleMoveButtons()

        ' Handlers are enabled only once every box holds the zone's values.
        isInitialized = True
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The dialog closes with OK only when the zone passed CheckForm and was saved; otherwise
        ' it stays open after the warning.
        If Me.handleData() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Fires whenever calcolaVolume writes the volume box, and checks the plant-level mode rather
    ''' than the zone's own. Example: a total of 200 with this zone counted as 50 and a new volume
    ''' of 60 gives 200 - 50 + 60 = 210. oldVolZona then becomes 60, so a later change replaces 60
    ''' rather than 50.
    ''' </summary>
    Private Sub txtVolume_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVol.TextChanged
        If Me.isInitialized Then
            If _frmMdiParent.ProjectDataGenerali.PlantInput.TipoCalcZona = SbConstants.eTipoCalcoloZona.eVolumeZona Then


                Me.txtVol_Zona.Text = CStr(mZona.Volume())

                Dim sumVol = mFrmConfiTab.getSumVol()
                sumVol = sumVol - oldVolZona
                sumVol = sumVol + mZona.Volume
                oldVolZona = mZona.Volume
                ' The configurator derives the zone's demand from its volume and the new total;
                ' the result is read back into the read-only demand box.
                mFrmConfiTab.calcFabVolItem(mZona, sumVol)

                Me.txtFabZona.Text = CStr(mZona.Fabbisogno())
                txtVol_SumVol.Text = sumVol.ToString()

                Me.modified = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Example: a total of 80 with this zone at 30 and a new entry of 40 gives 80 - 30 + 40 = 90.
    ''' When the total is not above the zone's old share, the remainder is taken as 0 and the new
    ''' entry alone is shown. oldPercZona is not advanced here, so each edit is measured against the
    ''' value at load.
    ''' </summary>
    Private Sub txtPerc_Zona_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerc_Zona.TextChanged
        If Me.isInitialized Then
            If _frmMdiParent.ProjectDataGenerali.PlantInput.TipoCalcZona = SbConstants.eTipoCalcoloZona.ePercentualeZona Then
                Dim sumPerc As Integer = 0

                Dim curSumPerc As Integer = mFrmConfiTab.getSumPerc()

                If curSumPerc > oldPercZona Then
                    sumPerc = curSumPerc - oldPercZona
                End If

                ' The box must hold a number, because CInt and CDbl raise an exception on empty or
                ' non-numeric text.
                sumPerc = sumPerc + CInt(Me.txtPerc_Zona.Text)
                mZona.Percentuale = CDbl(Me.txtPerc_Zona.Text)
                mFrmConfiTab.calcFabPercItem(mZona)
                Me.txtFabZona.Text = CStr(mZona.Fabbisogno())
                txtPerc_SumPerc.Text = sumPerc.ToString()
                Me.modified = True
            End If
        End If
    End Sub

    Private Sub btnPrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrec.Click
        Me.handleMoveToZona(-1)
    End Sub

    Private Sub btnSuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuc.Click
        Me.handleMoveToZona(1)
    End Sub


    ''' <summary>
    ''' Stored on Validated, after focus leaves the box; handleData reads the box again for new
    ''' zones.
    ''' </summary>
    Private Sub txtNumero_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero.Validated
        mZona.Pz = CInt(Me.txtNumero.Text)
    End Sub

    Private Sub txtDesc_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDesc.Validating
        mZona.Descrizione = Me.txtDesc.Text
    End Sub

    ''' <summary>
    ''' Length and width reach the zone only through calcolaSuperficie, which rereads both boxes.
    ''' </summary>
    Private Sub txtLung_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLung.Validating
        Me.calcolaSuperficie()
    End Sub

    Private Sub txtLarg_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLarg.Validating
        Me.calcolaSuperficie()
    End Sub


    ''' <summary>
    ''' A height choice recomputes the volume only when both sides are non-zero; otherwise the
    ''' height reaches the zone at the next volume calculation.
    ''' </summary>
    Private Sub cmbAltezza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAltezza.SelectedIndexChanged
        If mZona.Lunghezza <> 0 AndAlso mZona.Larghezza <> 0 Then
            Me.calcolaVolume()
        End If

    End Sub

    ''' <summary>
    ''' Items are converted with CInt, so every temperature entry must be numeric.
    ''' </summary>
    Private Sub cmbTempAmb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTempAmb.SelectedIndexChanged
        mZona.Temperatura = CInt(Me.cmbTempAmb.SelectedItem)

    End Sub

    ''' <summary>
    ''' Editable only in eQZona mode; in the other modes the box is read-only and filled by the
    ''' configurator's calculation.
    ''' </summary>
    Private Sub txtFabZona_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFabZona.Validating
        mZona.Fabbisogno = CInt(Me.txtFabZona.Text)
    End Sub

    ''' <summary>
    ''' Stacks the volume and percentage labels on the manual label, and the percentage panel on the
    ''' volume panel, so whichever one selectTipoCalcoloFab shows sits in the same place.
    ''' </summary>
    Private Sub moveCalcPanel()
        Me.lblCalcVol.Left = Me.lblCalcQ.Location.X
        Me.lblCalcVol.Top = Me.lblCalcQ.Location.Y
        Me.lblCalcPerc.Left = Me.lblCalcQ.Location.X
        Me.lblCalcPerc.Top = Me.lblCalcQ.Location.Y


        Me.pnlCalcPerc.Left = Me.pnlCalcVol.Location.X
        Me.pnlCalcPerc.Top = Me.pnlCalcVol.Location.Y

    End Sub

    ''' <summary>
    ''' Manual mode (eQZona) leaves demand editable. Volume and percentage modes make it read-only
    ''' and show the panel holding the totals it is derived from.
    ''' </summary>
    Private Sub selectTipoCalcoloFab()
        Me.pnlCalcVol.Visible = False
        Me.pnlCalcPerc.Visible = False
        Select Case mZona.TipoDiCalcolo
            Case SbConstants.eTipoCalcoloZona.eQZona
                Me.lblCalcQ.Visible = True
                Me.txtFabZona.ReadOnly = False
                Me.lblCalcVol.Visible = False
                Me.pnlCalcVol.Visible = False
                Me.lblCalcPerc.Visible = False
                Me.pnlCalcPerc.Visible = False

            Case SbConstants.eTipoCalcoloZona.eVolumeZona
                Me.lblCalcQ.Visible = False
                Me.txtFabZona.ReadOnly = True
                Me.lblCalcVol.Visible = True
                Me.pnlCalcVol.Visible = True
                Me.lblCalcPerc.Visible = False
                Me.pnlCalcPerc.Visible = False

            Case SbConstants.eTipoCalcoloZona.ePercentualeZona
                Me.lblCalcQ.Visible = False
                Me.txtFabZona.ReadOnly = True
                Me.lblCalcVol.Visible = False
                Me.pnlCalcVol.Visible = False
                Me.lblCalcPerc.Visible = True
                Me.pnlCalcPerc.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Example: a length of 5 and a width of 4 give an area of 20; with a height of 3 the volume is
    ''' 60.
    ''' </summary>
    Private Sub calcolaSuperficie()
        Dim currSup As Double = 0


        ' Both boxes must hold numbers, because CInt raises an exception otherwise.
        mZona.Lunghezza = CInt(Me.txtLung.Text)
        mZona.Larghezza = CInt(Me.txtLarg.Text)

        currSup = mZona.Lunghezza * mZona.Larghezza
        mZona.SupPianta = CInt(currSup)

        Me.txtSupPianta.Text = currSup.ToString()
        ' With a zero side the volume is not recomputed, and the zone keeps its previous volume.
        If mZona.Lunghezza <> 0 AndAlso mZona.Larghezza <> 0 Then
            Me.calcolaVolume()
        End If

    End Sub

    Private Sub calcolaVolume()

        mZona.Altezza = CInt(Me.cmbAltezza.SelectedItem)
        ' Uses the stored SupPianta, so calcolaSuperficie must run first. Writing txtVol then
        ' triggers txtVolume_TextChanged.
        Dim currVol As Double = mZona.SupPianta * mZona.Altezza
        mZona.Volume = CInt(currVol)
        Me.txtVol.Text = CInt(currVol).ToString
    End Sub

    ''' <summary>
    ''' Returns True only when both floor area and demand are non-zero; either one being zero blocks
    ''' saving.
    ''' </summary>
    Private Function CheckForm() As Boolean
        Dim noerrors As Boolean = False
        Dim countErrors As Integer = 0

        If mZona.SupPianta = 0 Then
            countErrors = countErrors + 1
        End If

        If mZona.Fabbisogno = 0 Then
            countErrors = countErrors + 1
        End If

        If countErrors = 0 Then
            noerrors = True
        End If

        Return noerrors
    End Function

    ''' <summary>
    ''' Leaves the selection unchanged when no item's text equals the value.
    ''' </summary>
    Private Sub selectComboValue(ByRef combo As ComboBox, ByRef value As String)
        Dim idx As Integer = 0
        For idx = 0 To combo.Items.Count - 1
            If CStr(combo.Items(idx)) = value Then
                combo.SelectedIndex = idx
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Saves a zone with a negative ID as new and updates any other zone. Returns False and shows a
    ''' warning when CheckForm fails.
    ''' </summary>
    Private Function handleData() As Boolean
        Dim success As Boolean = False
        If Me.CheckForm Then


            If mZona.ID < 0 Then

                ' Reread from the box so the saved number matches what is shown, even if its
                ' Validated event has not run.
                mZona.Pz = CInt(Me.txtNumero.Text)
                _frmMdiParent.ProjectDataGenerali.PlantInput.SaveZona(mZona, _sqLitedatabaseProvider)

            Else
                _frmMdiParent.ProjectDataGenerali.PlantInput.UpdateZona(mZona, _sqLitedatabaseProvider)

            End If

            success = True

        Else
            MessageBox.Show(My.Resources.strWar_Text_CreazioneZona, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

        Return success

    End Function

    ''' <summary>
    ''' New zones (negative ID) hide navigation. Examples: index 0 of last 3 disables previous only;
    ''' index 3 of last 3 disables next only; 0 of 0 disables both; 0 of 1 disables previous. Any
    ''' other position enables both.
    ''' </summary>
    Private Sub handleMoveButtons()
        If mZona.ID < 0 Then
            Me.btnPrec.Visible = False
            Me.btnSuc.Visible = False
            Return
        End If

        Me.btnPrec.Visible = True
        Me.btnSuc.Visible = True

        If mCurrIndexZone = 0 AndAlso mLastIndexZone > 1 Then
            Me.btnPrec.Enabled = False
            Me.btnSuc.Enabled = True
            Return
        End If

        If mCurrIndexZone = 0 AndAlso mLastIndexZone = 0 Then
            Me.btnPrec.Enabled = False
            Me.btnSuc.Enabled = False
            Return
        End If

        If mCurrIndexZone > 0 AndAlso mLastIndexZone = mCurrIndexZone Then
            Me.btnPrec.Enabled = True
            Me.btnSuc.Enabled = False
            Return
        End If

        If mCurrIndexZone = 0 AndAlso mLastIndexZone = 1 Then
            Me.btnPrec.Enabled = False
            Me.btnSuc.Enabled = True
            Return
        End If

        Me.btnPrec.Enabled = True
        Me.btnSuc.Enabled = True

    End Sub

    ''' <summary>
    ''' An unmodified zone moves at once, and moveToZona still saves it through handleData first.
    ''' With changes, Yes saves and refreshes the configurator's grids before moving, No asks for a
    ''' second confirmation before moving, and Cancel stays on the zone.
    ''' </summary>
    Private Sub handleMoveToZona(ByVal direction As Integer)

        If Not Me.modified Then
            Me.moveToZona(direction)
        Else
            Select Case MessageBox.Show(My.Resources.strQuest_Text_SalvareDatiConfiguraoteModificati, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                Case Windows.Forms.DialogResult.Yes
                    Me.handleData()
                    mFrmConfiTab.LoadGridsData(-1)
                    Me.moveToZona(direction)
                Case Windows.Forms.DialogResult.No
                    If MessageBox.Show(My.Resources.strQuest_Text_ProcedereNoSalvareDatiConfiguratoriModificati, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                        Me.moveToZona(direction)
                    End If
                Case Windows.Forms.DialogResult.Cancel


            End Select

        End If

    End Sub

    ''' <summary>
    ''' Moves only when the current zone passes CheckForm and is saved. The configurator returns the
    ''' zone at the new position from the current ID, the direction and the current index.
    ''' </summary>
    Private Sub moveToZona(ByVal direction As Integer)

        If Me.handleData() Then
            mZona = mFrmConfiTab.moveToZona(mZona.ID, direction, mCurrIndexZone)
            ' Reloads the form with the zone returned for the new position, as at the first load,
            ' so filling the boxes does not recompute the demand from the previous zone's volume.
            isInitialized = False
            Me.frmZona_Load(Nothing, Nothing)
        End If

    End Sub

End Class
End Namespace
