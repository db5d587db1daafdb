' Provides the dialog for editing and calculating a heating-strip layout for one zone, and for
' saving or drawing the result. The caller sets the zone, the strip object, the parent form, the
' database providers, the tabular form and an optional drawing manager before the form is shown.
' Load builds the working subzone list, fills the controls and computes the maximum line length.
' Any edit sets modified and disables OK, so Calcola must run first; it runs the calculation,
' reloads the controls and clears modified. OK then saves through handleData and, when a manager
' is set, draws the strips. The isInitialized flag keeps the change handlers from reacting while
' the code sets controls itself.
Imports Valvano
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Modules

Namespace Forms
Public Class frmTermostriscia

    ''' <summary>
    ''' Becomes True only in txtZone_CommandClick, after DefineSottozoneZona returns 0. That handler
    ''' then closes the dialog with OK, so a caller seeing OK can use this flag to tell a subzone
    ''' redefinition apart from a saved calculation.
    ''' </summary>
    Public ReadOnly Property DefineInIGA() As Boolean
        Get
            Return bDefineInIGA
        End Get
    End Property

    ''' <summary>
    ''' Optional drawing manager. When set, Load copies the subzones from the zone object in memory
    ''' instead of loading them from the database. With it, btnOK draws the strips, btnCalcola shows
    ''' a preview and the subzone dialog can update the zone. When Nothing, all of these steps are
    ''' skipped.
    ''' </summary>
    Private _termostrisceManager As Termostrisce_net.IGATERMOManager = Nothing
    Public WriteOnly Property termostrisceManager() As Termostrisce_net.IGATERMOManager
        Set(ByVal value As Termostrisce_net.IGATERMOManager)
            _termostrisceManager = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads: Load, IntReloadData and calcoloLunghezzaMax read its
    ''' fields with no Nothing check.
    ''' </summary>
    Private _zona As Zona
    Public WriteOnly Property CurrentZona() As Zona
        Set(ByVal value As Zona)
            _zona = value
        End Set
    End Property

    ''' <summary>
    ''' Working list of subzones that the calculation, the subzone text box and the save use.
    ''' Nothing stands for no subzones. For connection types other than eDSerie it is cleared, so
    ''' stale subzones never reach the calculation.
    ''' </summary>
    Private bsSottozone As BindingSource

    ''' <summary>
    ''' May be Nothing when the form opens. IntReloadData then creates a new strip with default
    ''' settings, and the caller can read it back through this property after the dialog closes.
    ''' </summary>
    Private _termostriscia As CalcoloDuckStrip
    Public Property CurrentTermostriscia() As CalcoloDuckStrip
        Get
            Return _termostriscia
        End Get
        Set(ByVal Value As CalcoloDuckStrip)
            _termostriscia = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before loading. It supplies the archive manager for the calculation, the project
    ''' pipe diameter and execution type for the model list, and the PlantInput methods used to
    ''' load, delete, save and update the calculation.
    ''' </summary>
    Private _frmMdiParent As FrmMdi2014
    Public WriteOnly Property FrmMdiParent() As FrmMdi2014
        Set(ByVal value As FrmMdi2014)
            _frmMdiParent = value
        End Set
    End Property

    ''' <summary>
    ''' Project database used for loading and saving subzones and calculations. When Nothing,
    ''' handleData skips every database step and reports success.
    ''' </summary>
    Private _sqLitedatabaseProvider As Services.SqlDatabaseProvider = Nothing
    Public WriteOnly Property SQLitedatabaseProvider() As Services.SqlDatabaseProvider
        Set(ByVal value As Services.SqlDatabaseProvider)
            _sqLitedatabaseProvider = value
        End Set
    End Property

    ''' <summary>
    ''' Archive database from which the orientation list and the strip models are loaded.
    ''' </summary>
    Private _sqLiteDbManagerArchivio As Services.SqlDatabaseProvider = Nothing
    Public WriteOnly Property SQLiteDBManagerArchivio() As Services.SqlDatabaseProvider
        Set(ByVal value As Services.SqlDatabaseProvider)
            _sqLiteDbManagerArchivio = value
        End Set
    End Property

    ''' <summary>
    ''' Used only at the end of a successful save in handleData, to store the tabular lines of the
    ''' strip for this zone.
    ''' </summary>
    Private mFrmConfiTab As frmConfiguratoreTabellare
    Public WriteOnly Property FrmConfiTab() As frmConfiguratoreTabellare
        Set(ByVal Value As frmConfiguratoreTabellare)
            mFrmConfiTab = Value
        End Set
    End Property

    Private _currentIndexTermostriscia As Integer
    Public WriteOnly Property CurrIndexTerms() As Integer
        Set(ByVal Value As Integer)
            _currentIndexTermostriscia = Value
        End Set
    End Property

    Private _lastIndexTermostriscia As Integer
    Public WriteOnly Property LastIndexTerms() As Integer
        Set(ByVal Value As Integer)
            _lastIndexTermostriscia = Value
        End Set
    End Property

    Private _tipoCalcoloTermostriscia As Modules.SbConstants.ETipoCalcoloTermostriscia
    Public WriteOnly Property TipoCalcTerms() As Modules.SbConstants.ETipoCalcoloTermostriscia
        Set(ByVal Value As Modules.SbConstants.ETipoCalcoloTermostriscia)
            _tipoCalcoloTermostriscia = Value
        End Set
    End Property

    ''' <summary>
    ''' Resets every reference to Nothing and every flag to its idle value. The defaults here hold
    ''' only until Load and IntReloadData replace them.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        _zona = Nothing
        bsSottozone = Nothing
        _termostriscia = Nothing
        _frmMdiParent = Nothing
        mFrmConfiTab = Nothing
        _currentIndexTermostriscia = 0
        _lastIndexTermostriscia = 0
        _tipoCalcoloTermostriscia = Modules.SbConstants.ETipoCalcoloTermostriscia.eAuto

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        modified = False
        ' Kept False until Load finishes, so that the SelectedIndexChanged and CheckedChanged
        ' events raised while the controls are filled do not run their handlers.
        isInitialized = False
        isNewOne = False
        ' -1 means that calcoloLunghezzaMax has not yet recorded any orientation ID.
        _previousOrientation = -1

        ' Starts False; only a subzone redefinition in the drawing manager sets it.
        bDefineInIGA = False

    End Sub

    ''' <summary>
    ''' True whenever an input has changed since the last successful calculation. handleData refuses
    ''' to save while it is set.
    ''' </summary>
    Private modified As Boolean
    ''' <summary>
    ''' Gate for the control-change handlers. It is also passed by reference into the flow check, so
    ''' that call can change the form's flag.
    ''' </summary>
    Private isInitialized As Boolean
    Private bDefineInIGA As Boolean = False
    ''' <summary>
    ''' Set by IntReloadData when it had to create a new strip. While it is set, calcoloLunghezzaMax
    ''' always overwrites the line length with the maximum.
    ''' </summary>
    Private isNewOne As Boolean

    ''' <summary>
    ''' Holds the ID of the orientation used for the last maximum-length calculation.
    ''' </summary>
    Private _previousOrientation As Integer

    ''' <summary>
    ''' Load order matters. The subzones are prepared first because CaricaSottozoneZona, called from
    ''' IntReloadData, displays them. The strip is linked to the zone only after IntReloadData,
    ''' since that method may create the strip. The maximum length is computed last, from the
    ''' orientation that is then selected.
    ''' </summary>
    Private Sub frmTermostriscia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'lavoro...
        Cursor = Cursors.WaitCursor

        ' Subzones are only prepared for series connections (eDSerie) on an existing strip. Every
        ' other case starts with no subzones.
        If _zona IsNot Nothing AndAlso _termostriscia IsNot Nothing AndAlso _termostriscia.TipoAndataRitorno = eTipoPosAttTermostriscia.eDSerie Then

            'carico le sottozone se presenti...
            If _termostrisceManager IsNot Nothing Then

                ' With a drawing manager, the subzones come from the zone object in memory, not
                ' from the database.
                bsSottozone = Nothing

                'inizializzo i dati utili...
                If _zona.Sottozone IsNot Nothing AndAlso _zona.Sottozone.Count > 0 Then

                    bsSottozone = New BindingSource

                    ' Each subzone is placed in a fresh Sottozona instance filled through Clone,
                    ' so edits to the working list are kept apart from the zone's own list.
                    For Each source As Sottozona In _zona.Sottozone

                        Dim sottoz As New Sottozona
                        sottoz.Clone(source)

                        bsSottozone.Add(sottoz)

                    Next

                End If

            Else
                ' Without a manager, the zone loads its subzones from the project database, with
                ' bsSottozone handed over as the target.
                _zona.LoadSottozone(_sqLitedatabaseProvider, bsSottozone)
            End If

        Else
            bsSottozone = Nothing
        End If

        ' A zone number of zero or less is shown as "-".
        If _zona.pz > 0 Then
            txtNumeroZona.Text = _zona.pz.ToString
        Else
            txtNumeroZona.Text = "-"
        End If
        txtLungZona.Text = _zona.Lunghezza.ToString
        txtLargZona.Text = _zona.Larghezza.ToString
        txtDescZona.Text = _zona.Descrizione
        txtFabZona.Text = _zona.Fabbisogno.ToString

        'istanzio tutto ciò che occorre per poter usare il form...
        IntReloadData()

        ' Done after IntReloadData because a new strip may only exist from that point on.
        _termostriscia.IDZona = _zona.ID

        'calcoliamo la lunghezza della termostriscia per la zona selezionata...
        calcoloLunghezzaMax()

        'è finita l'inizializzazione del Form
        isInitialized = True
        isNewOne = False
        ' OK stays disabled until Calcola succeeds. The select helpers run during loading have
        ' also set modified, so handleData would refuse anyway.
        btnOK.Enabled = False

        'torno alla normalità...
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves first through handleData. If the save succeeds and a drawing manager exists, the user
    ''' is asked where the drawing starts, and the strips are then redrawn in the zone. Cancel in
    ''' that question only skips the drawing and keeps the dialog open; the database save has
    ''' already been done.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'esegue un calcolo delle termostrisce nella zona corrente...
        If handleData() Then

            Dim mOK As Boolean = True

            If _termostrisceManager IsNot Nothing Then

                ' Default start. It stays in effect for eBLatiOpposti, which is asked nothing, and
                ' for any orientation not listed below.
                Dim orientamento As Termostrisce_net.enumTERMODrawStartAttacco = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaDAndataDOWN
                Select Case _termostriscia.TipoAndataRitorno
                    ' Same-side and series connections: for horizontal orientations, Yes means the
                    ' supply starts DOWN and No means UP. For vertical orientations, Yes means SX
                    ' and No means DX.
                    Case eTipoPosAttTermostriscia.eDStessoLato, eTipoPosAttTermostriscia.eDSerie

                        Select Case _termostriscia.Orientamento
                            Case eOrientamentoTermostriscia.eHAttaccoDx, eOrientamentoTermostriscia.eHAttaccoSx

                                Dim result As DialogResult = MessageBox.Show(ECStringFormat(My.Resources.Resources.strQuestSupplyConnDown), ECStringFormat(My.Resources.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                If result = Windows.Forms.DialogResult.Cancel Then
                                    mOK = False
                                Else
                                    mOK = True
                                    If result = Windows.Forms.DialogResult.Yes Then
                                        orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaDAndataDOWN
                                    Else
                                        orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaDAndataUP
                                    End If
                                End If

                            Case eOrientamentoTermostriscia.eVAttaccoButtom, eOrientamentoTermostriscia.eVAttaccoTop

                                Dim result As DialogResult = MessageBox.Show(ECStringFormat(My.Resources.Resources.strQuestSupplyConnLeft), ECStringFormat(My.Resources.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                If result = Windows.Forms.DialogResult.Cancel Then
                                    mOK = False
                                Else
                                    mOK = True
                                    If result = Windows.Forms.DialogResult.Yes Then
                                        orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaDAndataSX
                                    Else
                                        orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaDAndataDX
                                    End If
                                End If

                        End Select

                    ' Paired lines start with the supply (StartAND) on Yes and with the return
                    ' (StartRIT) on No.
                    Case eTipoPosAttTermostriscia.eBAbbinati

                        Dim result As DialogResult = MessageBox.Show(ECStringFormat(My.Resources.Resources.strQuestStartwithSupply), ECStringFormat(My.Resources.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        If result = Windows.Forms.DialogResult.Cancel Then
                            mOK = False
                        Else
                            mOK = True
                            If result = Windows.Forms.DialogResult.Yes Then
                                orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaBAbbStartAND
                            Else
                                orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaBAbbStartRIT
                            End If
                        End If

                    ' Series B gets the same question and the same two outcomes as paired lines.
                    Case eTipoPosAttTermostriscia.eBSerire
                        Dim result As DialogResult = MessageBox.Show(ECStringFormat(My.Resources.Resources.strQuestStartwithSupply), ECStringFormat(My.Resources.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        If result = Windows.Forms.DialogResult.Cancel Then
                            mOK = False
                        Else
                            mOK = True
                            If result = Windows.Forms.DialogResult.Yes Then
                                orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaBAbbStartAND
                            Else
                                orientamento = Termostrisce_net.enumTERMODrawStartAttacco.TERMO_StrisciaBAbbStartRIT
                            End If
                        End If

                End Select

                If mOK Then

                    'comincio una lunga tiritera...
                    Cursor = Cursors.WaitCursor

                    'preparo un ID della sottozona...
                    Dim ID As String = ""

                    ' For series connections the subzones are joined into one string. Each entry
                    ' is the formatted subzone length, a ";" and the strip length, and entries are
                    ' separated by "§". Two subzones give "L1;T1§L2;T2". For other types the
                    ' string stays empty.
                    If _termostriscia.TipoAndataRitorno = eTipoPosAttTermostriscia.eDSerie Then
                        If _zona.Sottozone IsNot Nothing AndAlso _zona.Sottozone.Count > 0 Then
                            For Each sottoz As Sottozona In _zona.Sottozone
                                If ID.Length > 0 Then ID += "§"
                                ID += Float2SQL(sottoz.LunghSZonaFormatted.ToString)
                                ID += ";"
                                ID += sottoz.LunghTermo.ToString
                            Next
                        End If
                    End If

                    'salvo le sottozone sulla ZONA (IGA)...
                    _termostrisceManager.SaveSottozoneZona(_zona.IDUnivoco, _zona.NumPiano, ID)

                    'rimuovo le EVENTUALI termostrisce già presenti in zona...
                    _termostrisceManager.RemoveStrisceFromZona()

                    'disegno le termostrisce...
                    _termostrisceManager.DrawStrisceInZona( _
                              10 _
                              , 6 _
                              , 7 _
                              , 9 _
                              , 9 _
                              , 9 _
                              , 9 _
                              , _termostriscia.IDDatiArch _
                              , _termostriscia.Model _
                              , orientamento _
                              , _termostriscia.PortataTot _
                              , _termostriscia.ContH2OTot _
                              , _termostriscia.DpLinea _
                              , _termostriscia.ResaTot _
                              , _termostriscia.PortataLin _
                              , _termostriscia.ResaLin _
                              , _termostriscia.ResaColl _
                              , _termostriscia.ContH2OAlM _
                              , _termostriscia.ContH2O_Coll _
                              )

                    'torno alla normalità...
                    Cursor = Cursors.Default

                End If
            End If

            'we will quit!
            If mOK Then
                ' Setting DialogResult closes the modal dialog with OK. It is left unset when the
                ' user cancelled the start question or handleData failed.
                DialogResult = Windows.Forms.DialogResult.OK
            End If

        End If

    End Sub

    ''' <summary>
    ''' Closes without saving. Values the validating handlers have already written into the strip
    ''' object are not undone here.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click

        'we will quit!
        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Checks the length and the required fields, runs the calculation and then rebuilds the
    ''' controls from the results. During the rebuild isInitialized is False, so the combo and radio
    ''' events raised by IntReloadData do not feed back into the strip. modified is cleared only
    ''' after IntReloadData, because the select helpers it calls set modified again.
    ''' </summary>
    Private Sub btnCalcola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcola.Click

        'controllo  della lunghezza della termostrisce...
        If ControllaLunghezzaTermostrisce() Then

            If CheckForm() Then

                Cursor = Cursors.WaitCursor

                ' The cursor is switched back to Default after this block whether or not the
                ' calculation succeeded.
                If calcoloTermostrisceZona(_termostriscia) Then

                    'disattivo il controllo dell'esistenza...
                    isInitialized = False

                    'lavoro...
                    Cursor = Cursors.WaitCursor

                    'ricarico tutto...
                    IntReloadData()

                    'torno alla normalità...
                    Cursor = Cursors.Default

                    'posso uscire...
                    btnOK.Enabled = True

                    'controllo tutti i valori...
                    ControllaValori()

                    'ora di nuovo i dati sono salvati...
                    modified = False

                    'aggiunti per il metodo della preview
                    If _termostrisceManager IsNot Nothing Then

                        ' Paired lines (eBAbbinati) are previewed twice over. For example, NLinee
                        ' = 4 gives 8 preview lines, which matches ValoreY = 2 set for that type.
                        Dim lines As Integer = _termostriscia.NLinee

                        If _termostriscia.TipoAndataRitorno = eTipoPosAttTermostriscia.eBAbbinati Then
                            lines = _termostriscia.NLinee * 2
                        End If

                        Dim sottoz As String = ""

                        ' Series connections send the same "length;strip§..." subzone string built
                        ' in btnOK. Other types send the single line length as text.
                        If _termostriscia.TipoAndataRitorno = eTipoPosAttTermostriscia.eDSerie Then

                            'preparo un ID della sottozona...
                            If _zona.Sottozone IsNot Nothing AndAlso _zona.Sottozone.Count > 0 Then
                                For Each subzona As Sottozona In _zona.Sottozone
                                    If sottoz.Length > 0 Then sottoz += "§"
                                    sottoz += Float2SQL(subzona.LunghSZonaFormatted.ToString)
                                    sottoz += ";"
                                    sottoz += subzona.LunghTermo.ToString
                                Next
                            End If
                        Else
                            sottoz = _termostriscia.LunghezzaLinee.ToString()
                        End If

                        _termostrisceManager.PreviewStrisceInZona(lines, sottoz, _termostriscia.Larghezza, _termostriscia.Altezza, _termostriscia.InterasseLinee, _termostriscia.Orientamento, _termostriscia.TipoAndataRitorno)
                    End If

                    'ora attivo nuovamente...
                    isInitialized = True
                End If

                'torno alla normalità...
                Cursor = Cursors.Default

            Else
                'messaggio
                MessageBox.Show(My.Resources.strWar_Text_CreazioneTermostriscia, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a calculation object around the parent form, the archive database, the current zone,
    ''' the strip and the working subzones, and returns its success flag. The accumulators SumVol
    ''' and SumPerc are reset to zero before every run. Afterwards IntReloadData reads NLinee,
    ''' ResaTot and the other results from the strip.
    ''' </summary>
    Private Function calcoloTermostrisceZona(ByRef CurrTermostriscia As CalcoloDuckStrip) As Boolean

        'Questa function si occupa della modalità di calcolo del numero 
        'DI linee e della selezione del modelloTS a partire dalla portata
        'elettrica e totale sulla zona.

        'inizializzazione del calcolo...
        Dim calcolo As New Elements.CalcoloTermostrisce(_frmMdiParent)
        ' No temporary database manager is given to the calculation.
        calcolo.SqLiteDbManagerTmp = Nothing
        calcolo.SqLiteDbManagerArchivio = _frmMdiParent.SqLiteDbManagerArchivio()
        calcolo.CurrZona = _zona
        calcolo.CurrTermostriscia = CurrTermostriscia
        calcolo.Sottozone = bsSottozone

        'resetto le variabili d'utilità...
        calcolo.SumVol = 0
        calcolo.SumPerc = 0

        'torno il valore del giro di calcolo per la termostriscia selezionata...
        Return calcolo.Calcolo()

    End Function

    ''' <summary>
    ''' Same setup as calcoloTermostrisceZona, but without subzones. It runs only the flow-per-pipe
    ''' check. Both flags are passed by reference, so a change the check makes to isInitialized
    ''' reaches the caller's variable, and Eccessiva reports back through the third argument.
    ''' </summary>
    Public Function controllaPortataPerTuboTS(ByRef CurrTermostriscia As CalcoloDuckStrip, ByRef isInitialized As Boolean, ByRef Eccessiva As Boolean) As Boolean

        'inizializzazione del calcolo...
        Dim calcolo As New Elements.CalcoloTermostrisce(_frmMdiParent)
        calcolo.SqLiteDbManagerTmp = Nothing
        calcolo.SqLiteDbManagerArchivio = _frmMdiParent.SqLiteDbManagerArchivio
        calcolo.CurrZona = _zona
        calcolo.CurrTermostriscia = CurrTermostriscia

        'torno il valore del giro di calcolo per la termostrisce selezionata...
        Return calcolo.controllaPortataPerTubo(isInitialized, Eccessiva)
    End Function
    ''' <summary>
    ''' The text is assigned straight to the numeric property through an implicit conversion. Any
    ''' edit invalidates the last calculation: OK is disabled and modified is set.
    ''' </summary>
    Private Sub txtAltezzaTerms_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAltezzaTerms.Validating
        _termostriscia.Altezza = txtAltezzaTerms.Text

        'nuovo calcolo side effect...
        btnOK.Enabled = False
        modified = True
    End Sub

    ''' <summary>
    ''' Runs only after initialization. When the orientation moves between the horizontal family
    ''' (Dx/Sx) and the vertical family (Bottom/Top), the working subzones are dropped; a change
    ''' within the same family keeps them. The maximum length is then recomputed, because it depends
    ''' on which zone dimension the orientation uses.
    ''' </summary>
    Private Sub cmbOrientamentoTermos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrientamentoTermos.SelectedIndexChanged
        If isInitialized Then
            Dim currElem As OrientamentoTermostriscia = CType(cmbOrientamentoTermos.SelectedItem, OrientamentoTermostriscia)

            If ((_termostriscia.Orientamento = eOrientamentoTermostriscia.eHAttaccoDx OrElse _termostriscia.Orientamento = eOrientamentoTermostriscia.eHAttaccoSx) AndAlso (currElem.Valore = eOrientamentoTermostriscia.eVAttaccoButtom OrElse currElem.Valore = eOrientamentoTermostriscia.eVAttaccoTop)) _
                    OrElse ((_termostriscia.Orientamento = eOrientamentoTermostriscia.eVAttaccoButtom OrElse _termostriscia.Orientamento = eOrientamentoTermostriscia.eVAttaccoTop) AndAlso (currElem.Valore = eOrientamentoTermostriscia.eHAttaccoSx OrElse currElem.Valore = eOrientamentoTermostriscia.eHAttaccoDx)) _
                    Then

                bsSottozone = Nothing
            End If

            ' Stored before GestioneSottozone and calcoloLunghezzaMax run, because both read the
            ' current strip state.
            _termostriscia.Orientamento = currElem.Valore
            GestioneSottozone()

            'tolgo tutte le informazioni al ricalcolo...
            calcoloLunghezzaMax()

            'nuovo calcolo side effect...
            btnOK.Enabled = False
            modified = True

        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen model into the strip only after initialization. txtModello always mirrors
    ''' the combo text, because in the auto and line-number modes it is shown in place of the combo.
    ''' </summary>
    Private Sub cmbModello_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbModello.SelectedIndexChanged
        If isInitialized Then
            'selezione del modello...
            selectModello()

            'nuovo calcolo side effect...
            btnOK.Enabled = False
            modified = True
        End If

        txtModello.TextS = cmbModello.Text
    End Sub

    ''' <summary>
    ''' Writes the length and then lets ControllaLunghezzaTermostrisce reset values that are out of
    ''' range, with a warning. Its result is not used here, so the edit always counts as a
    ''' modification.
    ''' </summary>
    Private Sub txtLungLinee_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLungLinee.Validating
        _termostriscia.LunghezzaLinee = txtLungLinee.Text

        'controllo della lunghezza della termostrisce...
        ControllaLunghezzaTermostrisce()

        'nuovo calcolo side effect...
        btnOK.Enabled = False
        modified = True
    End Sub
    ''' <summary>
    ''' The line count is only used by the calculation modes that read NLinee; CheckForm requires it
    ''' to be non-zero in those modes.
    ''' </summary>
    Private Sub txtNumLinee_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumLinee.Validating
        _termostriscia.NLinee = txtNumLinee.Text

        'nuovo calcolo side effect...
        btnOK.Enabled = False
        modified = True
    End Sub

    ''' <summary>
    ''' Rebuilds every control from the strip. It also creates a default strip when none was given.
    ''' It is called from Load and again after each successful calculation.
    ''' </summary>
    Private Sub IntReloadData()

        'intercetto e disegno ciò che occorre...
        txtModello.Location = cmbModello.Location
        txtModello.Size = cmbModello.Size

        'intercetto e disegno ciò che occorre...
        txtZone.Location = pnlLunghLinee.Location
        txtZone.Size = pnlLunghLinee.Size

        'intercetto e disegno ciò che occorre...
        CaricaSottozoneZona()

        ' Change format
        txtResaM.TextFormat = SbConstants.CALCOLO_DS_RESA_LIN_Wm_FORMAT
        txtResaTot.TextFormat = SbConstants.CALCOLO_DS_RESA_TOT_W_FORMAT
        txtDp.TextFormat = SbConstants.CALCOLO_DP_LIN_daPa_FORMAT
        txtInterasse.TextFormat = SbConstants.CALCOLO_INTERASSE_LIN_m_FORMAT
        txtPortata.TextFormat = SbConstants.CALCOLO_PORTATA_TOT_kgh_FORMAT
        txtContH2O.TextFormat = SbConstants.CALCOLO_CONTH2O_TOT_dm3_FORMAT

        ' Tag di ogni radio button che modella il posizionamento degli attacchi idronici
        rbD.Tag = eTipoPosAttTermostriscia.eDStessoLato
        rbDSerie.Tag = eTipoPosAttTermostriscia.eDSerie
        rbB.Tag = eTipoPosAttTermostriscia.eBLatiOpposti
        rbBAbb.Tag = eTipoPosAttTermostriscia.eBAbbinati
        rbBSerie.Tag = eTipoPosAttTermostriscia.eBSerire

        ' Tag radio button per il modello di calcolo
        rbSceltaAuto.Tag = ETipoCalcoloTermostriscia.eAuto
        rbCalcDaNum.Tag = ETipoCalcoloTermostriscia.eDaNumeroLinee
        rbCalcDaMod.Tag = ETipoCalcoloTermostriscia.eDalModello
        rbCalcDaNumMod.Tag = ETipoCalcoloTermostriscia.eDaNumeroEModello

        ' Both combos are reloaded on every call, so the model selection is derived again from the
        ' strip's IDDatiArch.
        loadComboOrientamento()
        loadComboModelliTS()

        ' Selects the first orientation before the branch below. A new strip takes this item, and
        ' an existing strip replaces it with its own.
        cmbOrientamentoTermos.SelectedIndex = 0

        ' A new strip gets the first orientation, same-side connections, automatic calculation and
        ' the zone height. The two select helpers also set modified, so OK cannot save until a
        ' calculation has run.
        If _termostriscia Is Nothing Then
            'sono nella condizione di creare una termostriscia appena creata, imposto i valori di default...
            isNewOne = True
            _termostriscia = New CalcoloDuckStrip
            _termostriscia.Orientamento = CType(cmbOrientamentoTermos.Items.Item(0), OrientamentoTermostriscia).Valore
            selectTipoPosizioneAttacchi(eTipoPosAttTermostriscia.eDStessoLato)
            selectTipoCalcolo(ETipoCalcoloTermostriscia.eAuto)
            txtAltezzaTerms.Text = _zona.Altezza.ToString
            _termostriscia.Altezza = _zona.Altezza

        Else
            'carichiamo le informazioni della termostriscia in uso...

            ' Altezza termostriscia
            If _termostriscia.Altezza > 0 Then
                txtAltezzaTerms.Text = _termostriscia.Altezza.ToString
            Else
                txtAltezzaTerms.Text = _zona.Altezza.ToString
                _termostriscia.Altezza = _zona.Altezza
            End If

            ' Orientamento delle termostrisce
            Dim i As Integer = 0
            Dim currElem As OrientamentoTermostriscia = Nothing
            ' Looks for the combo item whose Valore matches the stored orientation. If none
            ' matches, currElem stays Nothing and the combo ends up with no selection.
            For Each elem As OrientamentoTermostriscia In cmbOrientamentoTermos.Items
                If _termostriscia.Orientamento = elem.Valore Then
                    currElem = elem
                    Exit For
                End If
                i += 1
            Next
            cmbOrientamentoTermos.SelectedItem = currElem
            selectTipoPosizioneAttacchi(_termostriscia.TipoAndataRitorno)

            ' Lunghezza delle linee, la funzione calcoloLunghezzaMax()
            If _termostriscia.LunghezzaLinee >= SbConstants.CALCOLO_MIN_STRISCIA_LENGTH Then
                txtLungLinee.Text = _termostriscia.LunghezzaLinee.ToString
            Else
                calcoloLunghezzaMax()
            End If

            ' Modello di calcolo e num linee
            selectTipoCalcolo(_termostriscia.TipoDiCalcolo)
            ' IDDatiArch > 0 means a model was already assigned, so the stored results are shown
            ' and the indicators are refreshed. Otherwise the result fields keep their current
            ' text.
            If _termostriscia.IDDatiArch > 0 Then
                txtNumLinee.Text = _termostriscia.NLinee.ToString
                cmbModello.SelectedValue = _termostriscia.IDDatiArch
                txtResaM.Text = _termostriscia.ResaLin.ToString
                txtResaTot.Text = _termostriscia.ResaTot.ToString
                txtDp.Text = _termostriscia.DpLinea.ToString
                txtInterasse.Text = _termostriscia.InterasseLinee.ToString
                txtPortata.Text = _termostriscia.PortataTot.ToString
                txtContH2O.Text = _termostriscia.ContH2OTot.ToString

                ControllaValori()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the subzone summary from the zone's ElencoSottolinee on a light background. When the
    ''' list is Nothing or the summary is empty, a no-subzone message is shown in white on red
    ''' instead.
    ''' </summary>
    Private Sub CaricaSottozoneZona()

        Dim sottoz As String = ""
        If bsSottozone IsNot Nothing Then
            sottoz = _zona.ElencoSottolinee(bsSottozone)
        End If

        If sottoz.Length > 0 Then
            txtZone.TextS = sottoz
            txtZone.ReadOnlyBackColor = Color.LemonChiffon
            txtZone.ReadOnlyForeColor = Color.Black
        Else
            txtZone.TextS = ECStringFormat(My.Resources.strMsgNoSubzone)
            txtZone.ReadOnlyBackColor = Color.Red
            txtZone.ReadOnlyForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Only series connections (eDSerie) keep the working subzones. Every other type clears them
    ''' before refreshing the display, so the box then shows the no-subzone message.
    ''' </summary>
    Private Sub GestioneSottozone()
        Select Case _termostriscia.TipoAndataRitorno
            Case eTipoPosAttTermostriscia.eDStessoLato, eTipoPosAttTermostriscia.eBLatiOpposti, eTipoPosAttTermostriscia.eBAbbinati, eTipoPosAttTermostriscia.eBSerire

                'le sottozone sono già piene, facciamole ricaricare...
                bsSottozone = Nothing

                'carichiamo le sottozone...
                CaricaSottozoneZona()

            Case eTipoPosAttTermostriscia.eDSerie

                'carichiamo le sottozone...
                CaricaSottozoneZona()

        End Select

    End Sub

    ''' <summary>
    ''' Applies a connection type. All radios are unchecked and then only the matching one is
    ''' checked; the callers set isInitialized to False around this call, so the resulting
    ''' CheckedChanged events do nothing. ValoreY is 1 except for paired lines, where it is 2. For
    ''' series connections the line-length panel is hidden and the subzone box is shown in its
    ''' place.
    ''' </summary>
    Private Sub selectTipoPosizioneAttacchi(ByVal tipoPosAtt As eTipoPosAttTermostriscia)

        rbD.Checked = False
        rbDSerie.Checked = False
        rbB.Checked = False
        rbBAbb.Checked = False
        rbBSerie.Checked = False
        _termostriscia.TipoAndataRitorno = tipoPosAtt
        _termostriscia.ValoreY = 1

        Select Case tipoPosAtt
            Case eTipoPosAttTermostriscia.eDStessoLato
                rbD.Checked = True
                pbTipoCollegamento.Image = My.Resources.D
            Case eTipoPosAttTermostriscia.eDSerie
                rbDSerie.Checked = True
                pbTipoCollegamento.Image = My.Resources.DSerie
            Case eTipoPosAttTermostriscia.eBLatiOpposti
                rbB.Checked = True
                pbTipoCollegamento.Image = My.Resources.B
            Case eTipoPosAttTermostriscia.eBAbbinati
                rbBAbb.Checked = True
                pbTipoCollegamento.Image = My.Resources.BAbb
                _termostriscia.ValoreY = 2
            Case eTipoPosAttTermostriscia.eBSerire
                rbBSerie.Checked = True
                pbTipoCollegamento.Image = My.Resources.BSerie
        End Select

        'visualizzo l'informazioni...
        pnlLunghLinee.Visible = Not rbDSerie.Checked
        txtZone.Visible = Not pnlLunghLinee.Visible

        'info su le termo doppie...
        lblDoppie.Visible = rbBAbb.Checked

        modified = True

    End Sub

    ''' <summary>
    ''' Applies a calculation mode. The combo is first disabled and the line count made read-only,
    ''' then each mode re-enables what it needs. The modes that start from a line count read NLinee
    ''' from the text box with CInt. selectModello runs in every mode, so IDDatiArch always follows
    ''' the current combo selection, even in auto mode where the combo is hidden.
    ''' </summary>
    Private Sub selectTipoCalcolo(ByVal tipoCalc As ETipoCalcoloTermostriscia)

        rbSceltaAuto.Checked = False
        rbCalcDaNum.Checked = False
        rbCalcDaMod.Checked = False
        rbCalcDaNumMod.Checked = False
        cmbModello.Enabled = False
        txtNumLinee.ReadOnly = True
        _termostriscia.TipoDiCalcolo = tipoCalc

        Select Case tipoCalc
            Case ETipoCalcoloTermostriscia.eAuto
                'scelta auto...
                rbSceltaAuto.Checked = True

                txtModello.Visible = True
                cmbModello.Visible = False

            Case ETipoCalcoloTermostriscia.eDaNumeroLinee
                'calcolo da num linee...
                rbCalcDaNum.Checked = True
                txtNumLinee.ReadOnly = False
                _termostriscia.NLinee = CInt(txtNumLinee.Text)

                txtModello.Visible = True
                cmbModello.Visible = False

            Case ETipoCalcoloTermostriscia.eDalModello
                'calcolo da modello...
                rbCalcDaMod.Checked = True
                cmbModello.Enabled = True

                txtModello.Visible = False
                cmbModello.Visible = True

            Case ETipoCalcoloTermostriscia.eDaNumeroEModello
                'calcolo da modello e numero...
                rbCalcDaNumMod.Checked = True
                cmbModello.Enabled = True
                txtNumLinee.ReadOnly = False
                _termostriscia.NLinee = CInt(txtNumLinee.Text)

                txtModello.Visible = False
                cmbModello.Visible = True

        End Select

        'se è selezionato il modello...
        selectModello()

        modified = True

    End Sub

    ''' <summary>
    ''' Saves the calculation in a chain, and each step runs only if the one before succeeded. It
    ''' refuses while modified is set, then checks the length and the fields. A new calculation
    ''' first looks for an existing calculation in the zone and offers to delete it; an existing one
    ''' has its lines deleted first. The calculation is then saved or updated, followed by the
    ''' subzones and the tabular lines. Any False keeps the dialog open.
    ''' </summary>
    Private Function handleData() As Boolean
        'gestisco l'uscita...
        handleData = False

        If modified Then
            'non posso uscire rsulterebbero tonte variabili senza valore...
            MessageBox.Show(My.Resources.strErr_Text_EseguireRicalcoloPerPoterUscire, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' OK is disabled so that the user has to run Calcola, which clears modified and
            ' enables OK again.
            btnOK.Enabled = False
        Else
            ' verifiche della lunghezza della termostrisce rispetto a quella massima
            handleData = ControllaLunghezzaTermostrisce()
            If handleData Then


                'la form è stata chiusa è necessario aggiornare i dati esistenti se è già stata calcolata la termostriscia...
                'controllo della correttezza dei dati per poter salvare i dati sul database...
                handleData = CheckForm()
                If handleData Then

                    'controllo di instanza dei dati del programma principale...
                    If _sqLitedatabaseProvider IsNot Nothing Then

                        'controllo se è un aggiornamento dati o un insert
                        If _termostriscia.IDCalc <= 0 Then
                            'INSERT

                            'Controllo se la zona è già stata calcolata, in tal caso vengono eliminate le vecchie termostrisce prima di inserirne delle 
                            'nuove...
                            If _termostriscia.IDZona > 0 Then
                                Dim calcoloZona As CalcoloDuckStrip = Nothing
                                'recupero da DB eventuale calcolo termostriscia per la zona selezionata
                                If _frmMdiParent.ProjectDataGenerali.PlantInput.LoadCalcoloDuckStripInZona(_termostriscia.IDZona, _sqLitedatabaseProvider, calcoloZona) Then

                                    If calcoloZona IsNot Nothing Then
                                        'esiste un calcolo precedente per la zona selezionata, elimino eventuali termostrisce appartenenti a questo calcolo
                                        If MessageBox.Show(ECStringFormat(My.Resources.strWarnDeletePanels), _
                                           ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                                            'elimino termostrisce precedenti per la zona selezionata
                                            handleData = _frmMdiParent.ProjectDataGenerali.PlantInput.DeleteCalcoloDuckStrip(calcoloZona, _sqLitedatabaseProvider)
                                        Else
                                            handleData = False
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            'DELETE prima di fare il vero insert...
                            'questo calcolo è già stato effettuato, quindi faccio prima una cancella e poi un re-insert...
                            handleData = _termostriscia.DeleteLineeDuckStrip(_sqLitedatabaseProvider)
                        End If

                        If handleData Then
                            'il suddetto CALCOLO è ancora da salvare sul database...
                            If _termostriscia.IDCalc < 0 Then
                                'il suddetto CALCOLO è ancora da salvare sul database...
                                handleData = _frmMdiParent.ProjectDataGenerali.PlantInput.SaveCalcoloDuckStrip(_termostriscia, _sqLitedatabaseProvider)
                            Else
                                'il suddetto CALCOLO è stato già salvato prima sul database, quindi è da aggornare con i nuovi dati...
                                handleData = _frmMdiParent.ProjectDataGenerali.PlantInput.UpdateCalcoloDuckStrip(_termostriscia, _sqLitedatabaseProvider)
                            End If

                            If handleData Then

                                'salvo le sottozone...
                                handleData = SalvaSottozone()

                                If handleData Then
                                    'salvo il calcolo della tabellare...
                                    handleData = mFrmConfiTab.salvaLineeTermostrisceZona(_termostriscia, bsSottozone)

                                End If

                            End If
                        End If
                    Else
                        'dato positivo...
                        handleData = True
                    End If

                Else
                    'messaggio
                    MessageBox.Show(My.Resources.strWar_Text_CreazioneTermostriscia, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Counts the required values that are still zero. Height and line length are always required;
    ''' NLinee is required only in the two modes where the user types it. Example: auto mode, height
    ''' 0 and length 5 give errCode 1, so the result is False.
    ''' </summary>
    Private Function CheckForm() As Boolean

        CheckForm = False

        Dim errCode As Integer = 0
        If _termostriscia.Altezza = 0 Then errCode += 1
        If _termostriscia.LunghezzaLinee = 0 Then errCode += 1

        If _termostriscia.TipoDiCalcolo = ETipoCalcoloTermostriscia.eDaNumeroLinee Then
            If _termostriscia.NLinee = 0 Then errCode += 1
        ElseIf _termostriscia.TipoDiCalcolo = ETipoCalcoloTermostriscia.eDaNumeroEModello Then
            If _termostriscia.NLinee = 0 Then errCode += 1
        End If

        If errCode = 0 Then
            CheckForm = True
        End If

    End Function

    ''' <summary>
    ''' Loads the orientations from the archive in the language returned by IniGetLanguage.
    ''' Descrizione is displayed and ID is the value. If the load returns Nothing, the combo keeps
    ''' its previous contents.
    ''' </summary>
    Private Sub loadComboOrientamento()

        Dim orientamentoManager As New Managers.OrientamentoDuckStripManager

        Dim bsList As BindingSource = orientamentoManager.LoadOrientamentoTermostriscie(_sqLiteDbManagerArchivio, IniGetLanguage)

        If bsList IsNot Nothing Then
            cmbOrientamentoTermos.DataSource = bsList
            cmbOrientamentoTermos.DisplayMember = "Descrizione"
            cmbOrientamentoTermos.ValueMember = "ID"
        End If

    End Sub

    'calcolo della lunghezza massima di ogni termostrisce sulla zona corrente...
    Private Function calcoloLunghezzaMax() As Boolean

        Dim lung As Integer = 0

        Dim orientamento As New OrientamentoTermostriscia
        orientamento = CType(cmbOrientamentoTermos.SelectedItem, OrientamentoTermostriscia)
        If orientamento IsNot Nothing Then
            'preparo le variabili
            Select Case orientamento.LunghezzaZona
                Case "Lunghezza"
                    lung = _zona.Lunghezza - 2
                Case "Larghezza"
                    lung = _zona.Larghezza - 2
            End Select

            _previousOrientation = orientamento.ID
        End If

        'calcolo la lunghezza max delle linee...
        'now scrivo i dati aggiornati su i controlli...
        txtMaxLungLinee.Text = lung.ToString

        'gestisco o meno il caricamento del campo...
        If isNewOne OrElse _termostriscia.LunghezzaLinee < SbConstants.CALCOLO_MIN_STRISCIA_LENGTH OrElse _termostriscia.LunghezzaLinee > lung + 1 Then
            txtLungLinee.Text = lung.ToString
        End If

        'controllo sulla validità della lunghezza della termostrisce
        If CInt(txtLungLinee.Text) > lung Then
            txtLungLinee.Text = lung.ToString
        End If
        ' The strip value has one unit of tolerance: with max 10, a stored 11 is kept, and only a
        ' value of 12 or more, or one below the minimum, is replaced with 10.
        If _termostriscia.LunghezzaLinee < SbConstants.CALCOLO_MIN_STRISCIA_LENGTH OrElse _termostriscia.LunghezzaLinee > lung + 1 Then
            _termostriscia.LunghezzaLinee = lung
        End If

        ' Always returns True; the callers ignore the result.
        Return True

    End Function

    'controllo la lunghezza della termostriscia con i limiti imposti...
    Private Function ControllaLunghezzaTermostrisce() As Boolean

        ControllaLunghezzaTermostrisce = True

        If _termostriscia IsNot Nothing Then
            If _termostriscia.TipoAndataRitorno = eTipoPosAttTermostriscia.eDSerie Then
                If bsSottozone Is Nothing OrElse bsSottozone.Count = 0 Then
                    MessageBox.Show(My.Resources.strWar_Text_SottozoneNonPresentiInZOnaCorrente, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ControllaLunghezzaTermostrisce = False
                    Exit Function
                End If
            End If

            'controllo sulla validità della lunghezza della termostrisce
            Dim lung As Integer = CInt(txtMaxLungLinee.Text)
            If _termostriscia.LunghezzaLinee > (lung + 1) OrElse _termostriscia.LunghezzaLinee <= 0 Then
                _termostriscia.LunghezzaLinee = lung + 1
                txtLungLinee.Text = _termostriscia.LunghezzaLinee.ToString

                MessageBox.Show(My.Resources.strWar_Text_LunghezzaTermostrisciaNonCorretto & (lung + 1).ToString() & " " & My.Resources.strLab_M, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Function

    ''' <summary>
    ''' Loads only the models that match the project's pipe diameter and execution type, as
    ''' IDDatiArch/Model key-value pairs. The item whose key equals the strip's IDDatiArch is
    ''' selected. If none matches, SelectedIndex -1 leaves the combo empty. An empty or missing
    ''' result leaves the combo as it was.
    ''' </summary>
    Private Sub loadComboModelliTS()

        Dim modelloDsMan As New Managers.ArchivioProdottiManager

        Dim bsList As BindingSource = Nothing

        bsList = modelloDsMan.LoadModelliDuckStrip(_sqLiteDbManagerArchivio, _frmMdiParent.ProjectDataGenerali.DiamTubiTermo, _frmMdiParent.ProjectDataGenerali.TipoEsecuzione)

        If bsList IsNot Nothing AndAlso bsList.Count > 0 Then

            Dim selected As Integer = -1
            Dim bsSource As New BindingSource

            For Each datiTecnici As DatiTecniciDuckStrip In bsList
                Dim kvp As KeyValuePair(Of Integer, String) = New KeyValuePair(Of Integer, String)(datiTecnici.IDDatiArch, datiTecnici.Model)
                Dim i As Integer = bsSource.Add(kvp)

                If _termostriscia IsNot Nothing AndAlso _termostriscia.IDDatiArch = datiTecnici.IDDatiArch Then
                    selected = i
                End If
            Next

            cmbModello.DataSource = bsSource
            cmbModello.DisplayMember = "Value"
            cmbModello.ValueMember = "Key"

            cmbModello.SelectedIndex = selected
            txtModello.TextS = cmbModello.Text

        End If

    End Sub

    ''' <summary>
    ''' Copies the selected pair's key and value into the strip's IDDatiArch and Model. With no
    ''' strip or no selection, the strip is left unchanged.
    ''' </summary>
    Private Sub selectModello()

        If _termostriscia IsNot Nothing AndAlso cmbModello.SelectedItem IsNot Nothing Then
            Dim kvp As KeyValuePair(Of Integer, String) = CType(cmbModello.SelectedItem, KeyValuePair(Of Integer, String))
            _termostriscia.IDDatiArch = kvp.Key
            _termostriscia.Model = kvp.Value
        End If

    End Sub

    ''' <summary>
    ''' Sets the three indicators. Red for output means total output below the zone requirement. Red
    ''' for spacing means line spacing greater than the strip height. Red for flow means the
    ''' calculation's flow-per-pipe check failed.
    ''' </summary>
    Private Sub ControllaValori()

        'fabbisogno
        If _termostriscia.ResaTot < _zona.Fabbisogno Then
            imgWarFabbisogno.Image = My.Resources.PallRosso
        Else
            imgWarFabbisogno.Image = My.Resources.PallVerde
        End If

        'interasse
        If _termostriscia.InterasseLinee > _termostriscia.Altezza Then
            imgWarInterasse.Image = My.Resources.PallRosso
        Else
            imgWarInterasse.Image = My.Resources.PallVerde
        End If

        'portata...
        Dim Eccessiva As Boolean

        If controllaPortataPerTuboTS(_termostriscia, isInitialized, Eccessiva) Then
            imgWarPortata.Image = My.Resources.PallVerde
        Else
            imgWarPortata.Image = My.Resources.PallRosso
        End If

    End Sub

    ''' <summary>
    ''' Shared by all five connection radios. The sender's Tag is applied whether the event came
    ''' from checking or from unchecking. isInitialized is False during the call so that the Checked
    ''' assignments inside selectTipoPosizioneAttacchi do not re-enter here. GestioneSottozone runs
    ''' after the flag is restored, so subzones follow the new type.
    ''' </summary>
    Private Sub rbD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbD.CheckedChanged, rbDSerie.CheckedChanged, rbB.CheckedChanged, rbBAbb.CheckedChanged, rbBSerie.CheckedChanged
        If isInitialized Then

            'non sono inizializzato per obbligare i dati a non uscire...
            isInitialized = False

            selectTipoPosizioneAttacchi(CType(DirectCast(sender, System.Windows.Forms.RadioButton).Tag, Integer))

            'nuovo calcolo side effect...
            btnOK.Enabled = False
            modified = True

            'torno ad essere inizializzato...
            isInitialized = True

            'gestione delle sottozone...
            GestioneSottozone()

        End If
    End Sub

    ''' <summary>
    ''' Shared by the four calculation-mode radios. It uses the same isInitialized guard to block
    ''' re-entry while selectTipoCalcolo resets the radios.
    ''' </summary>
    Private Sub rbSceltaAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalcDaMod.CheckedChanged, rbCalcDaNum.CheckedChanged, rbCalcDaNumMod.CheckedChanged, rbSceltaAuto.CheckedChanged
        If isInitialized Then

            'non sono inizializzato per obbligare i dati a non uscire...
            isInitialized = False

            selectTipoCalcolo(CType(DirectCast(sender, System.Windows.Forms.RadioButton).Tag, Integer))

            'nuovo calcolo side effect...
            btnOK.Enabled = False
            modified = True

            'torno ad essere inizializzato...
            isInitialized = True

        End If
    End Sub


    'GESTIONE SOTTOZONE...
    Private Sub txtZone_CommandClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtZone.CommandClick

        ' The subzone dialog receives the working list itself, the zone, the manager, the provider
        ' and the current orientation. Nothing changes here unless it returns OK.
        Dim frmGestSottozone As New frmGestSottozone

        frmGestSottozone.CurrentZona = _zona
        frmGestSottozone.termostrisceManager = _termostrisceManager
        frmGestSottozone.SQLitedatabaseProvider = _sqLitedatabaseProvider
        frmGestSottozone.Orientamento = _termostriscia.Orientamento

        frmGestSottozone.Sottozone = bsSottozone

        If frmGestSottozone.ShowDialog() = DialogResult.OK Then
            'processiamo solo se la definizione delle sottozone è avvenuta...
            If _termostrisceManager IsNot Nothing Then

                'assegno il valore una assegnazione...
                _zona.Sottozone = Nothing

                'assegnazione delle sottozone...
                If frmGestSottozone.Sottozone IsNot Nothing AndAlso frmGestSottozone.Sottozone.Count > 0 Then

                    _zona.Sottozone = New List(Of Sottozona)

                    'carico le sottozone...
                    For Each sottoz As Sottozona In frmGestSottozone.Sottozone
                        Dim newSottoz As New Sottozona
                        newSottoz.Clone(sottoz)
                        _zona.Sottozone.Add(newSottoz)
                    Next

                End If

                'se devo modificare l'IGA...
                If frmGestSottozone.DefineInIGA Then

                    'devo redisegnare...
                    'determino gli orientamenti...
                    Dim orientamenti(1) As Object

                    orientamenti(0) = 3

                    orientamenti(1) = 1

                    'provvedo a suddividere la zona...
                    If _termostrisceManager.DefineSottozoneZona(_zona.IDUnivoco, _zona.NumPiano, orientamenti) = 0 Then
                        bDefineInIGA = True

                        DialogResult = Windows.Forms.DialogResult.OK

                    Else
                        'messaggio errore creazione sotto zone non riuscita...
                        MessageBox.Show(ECStringFormat(My.Resources.strWar_ErrZoneinIGA), ECStringFormat(My.Resources.strQuestWar_Titolo_Attenzione), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End If

                Else
                    ' Without a redefinition in the manager, only the working list is rebuilt from
                    ' the dialog result and shown again.
                    bsSottozone = Nothing

                    'carico le sottozone...
                    If frmGestSottozone.Sottozone IsNot Nothing AndAlso frmGestSottozone.Sottozone.Count > 0 Then

                        bsSottozone = New BindingSource

                        For Each source As Sottozona In frmGestSottozone.Sottozone
                            Dim sottoz As New Sottozona
                            sottoz.Clone(source)
                            bsSottozone.Add(sottoz)
                        Next

                    End If

                    CaricaSottozoneZona()

                End If
            Else
                ' Without a drawing manager, the zone object is left untouched, and only the
                ' working list and its display follow the dialog result.
                bsSottozone = Nothing

                'carico le sottozone...
                If frmGestSottozone.Sottozone IsNot Nothing AndAlso frmGestSottozone.Sottozone.Count > 0 Then

                    bsSottozone = New BindingSource

                    For Each source As Sottozona In frmGestSottozone.Sottozone
                        Dim sottoz As New Sottozona
                        sottoz.Clone(source)
                        bsSottozone.Add(sottoz)
                    Next

                End If

                CaricaSottozoneZona()

            End If

            'nuovo calcolo side effect...
            btnOK.Enabled = False
            ' Any accepted subzone change requires a new calculation before OK can save.
            modified = True

        End If

    End Sub

    ''' <summary>
    ''' Replaces the zone's saved subzones with the working list. It loads the current ones, deletes
    ''' them all, adds new instances built through Clone from the working list and saves them. The
    ''' working list is then rebuilt from the zone's list, so it matches what was saved. With an
    ''' empty working list, the subzones are only deleted and the result is True.
    ''' </summary>
    Private Function SalvaSottozone() As Boolean

        Dim bRet As Boolean = _zona.LoadSottozone(_sqLitedatabaseProvider)

        If bRet Then
            'rimuovo le sottozone fittizzie...
            bRet = _zona.DeleteSottozone(_sqLitedatabaseProvider)

            If bRet Then

                'aggiungo le sottozone...
                If bsSottozone IsNot Nothing AndAlso bsSottozone.Count > 0 Then

                    'Ora proseguo con il salvataggio della attuale sottozona
                    For Each source As Sottozona In bsSottozone
                        'viene fatto in un secondo in modo da assicurarsi che non ci siano altre sottozone da rimuovere sul database...
                        Dim sourceSelected As New Sottozona
                        sourceSelected.Clone(source)
                        _zona.AddSottozona(sourceSelected)
                    Next

                    'salvo le sottozone...
                    bRet = _zona.SaveSottozone(_sqLitedatabaseProvider)

                    If bRet Then
                        ' Rebuilt only after a successful save; on failure the working list keeps
                        ' its previous contents.
                        bsSottozone = New BindingSource
                        For Each sottoz As Sottozona In _zona.Sottozone
                            Dim newSottoz As New Sottozona
                            newSottoz.Clone(sottoz)
                            bsSottozone.Add(newSottoz)
                        Next
                    End If

                End If
            End If
        End If

        Return bRet

    End Function
End Class
End Namespace
