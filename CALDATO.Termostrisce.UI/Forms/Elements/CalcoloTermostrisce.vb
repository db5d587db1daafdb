' Computes, for one zone and its strip calculation record, which catalogue model and how many
' lines cover the zone's Fabbisogno, and derives Resa, flow, pressure drop, spacing and ContH2O
' values from the model's coefficients. The caller first assigns the two database providers, the
' zone, the calculation record and any subzones through the properties. Calcolo then validates the
' project inputs, persists the record, runs the length warning and dispatches on TipoDiCalcolo to
' one of four Case methods. Each Case method runs a worker that fills a Risultato from the archive
' catalogue and copies it into the calculation record. salvaLineeStrisce expands those results
' into per-line records in the working database, RicalcolaRese recomputes existing line records
' one by one, and controllaPortataPerTubo checks the stored per-tube flow against
' temperature-dependent limits.
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Modules

Namespace Forms.Elements
  <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> Public Class CalcoloTermostrisce
    ''' <summary>
    ''' Source of the project-wide inputs (TemperaturaMandata, SaltoTermico, IncrFabbisogno,
    ''' DiamTubiTermo, TipoEsecuzione, TipoProgetto), which the calculations read afresh on each
    ''' call; it is ReadOnly, so it is fixed at construction.
    ''' </summary>
    Private ReadOnly _frmMdiParent As FrmMdi2014
    ''' <summary>
    ''' Working provider: the calculation record is updated through it, and its line records are
    ''' loaded, deleted and saved through it. Both providers start as Nothing and are set only
    ''' through the write-only properties below.
    ''' </summary>
    Private _sqLiteDbManagerTmp As SqlDatabaseProvider
    ''' <summary>
    ''' Archive provider, read for the model catalogue (LoadModelliDuckStrip, LoadModelloDuckStrip)
    ''' and for the orientation table in CaricaLarghezzaZona.
    ''' </summary>
    Private _sqLiteDbManagerArchivio As SqlDatabaseProvider

    ''' <summary>
    ''' Zone and calculation record the class works on; both must be set before Calcolo or the save
    ''' and recalculation methods, which dereference them without checks. The Case methods write
    ''' their results straight into mCurrCalcoloDS, so the caller reads them back through
    ''' CurrTermostriscia.
    ''' </summary>
    Private mCurrZona As Classes.Zona
    Private mCurrCalcoloDS As Classes.CalcoloDuckStrip
    Private mSumVol As Integer
    Private mSumPerc As Integer

    ''' <summary>
    ''' Private copies of the subzones given through Sottozone; Nothing when none were given. Only
    ''' the eDSerie layout needs them: its line length becomes the sum of their LunghTermo and its
    ''' collector water is scaled by their count.
    ''' </summary>
    Private mSottozone() As Sottozona = Nothing

#Region "Property"
    Public WriteOnly Property SqLiteDbManagerTmp As SqlDatabaseProvider
      Set(ByVal sqlDB As SqlDatabaseProvider)
        _sqLiteDbManagerTmp = sqlDB
      End Set
    End Property
    Public WriteOnly Property SqLiteDbManagerArchivio As SqlDatabaseProvider
      Set(ByVal sqlDB As SqlDatabaseProvider)
        _sqLiteDbManagerArchivio = sqlDB
      End Set
    End Property
    ''' <summary>
    ''' Each bound item is cloned into a temporary and then into a new array element, so the array
    ''' holds its own Sottozona objects rather than the bound ones. The array grows by one slot per
    ''' item with ReDim Preserve; a Nothing or empty source leaves mSottozone Nothing, which the
    ''' eDSerie paths treat as having no subzones.
    ''' </summary>
    Public WriteOnly Property Sottozone As BindingSource
      Set(ByVal Value As BindingSource)
        Dim sz As Sottozona
        Dim sz1 As Sottozona
        mSottozone = Nothing
        If Not Value Is Nothing Then
          If Value.Count > 0 Then
            For Each sz1 In Value
              sz = New Sottozona
              sz.Clone(sz1)
              If mSottozone Is Nothing Then
                ReDim mSottozone(0)
              Else
                ReDim Preserve mSottozone(UBound(mSottozone) + 1)
              End If
              mSottozone(UBound(mSottozone)) = New Sottozona
              mSottozone(UBound(mSottozone)).Clone(sz)
            Next
          End If
        End If
      End Set
    End Property
    Public Property CurrZona As Classes.Zona
      Get
        Return Me.mCurrZona
      End Get
      Set(ByVal Value As Classes.Zona)
        Me.mCurrZona = Value
      End Set
    End Property
    Public Property CurrTermostriscia As Classes.CalcoloDuckStrip
      Get
        Return Me.mCurrCalcoloDS
      End Get
      Set(ByVal Value As Classes.CalcoloDuckStrip)
        Me.mCurrCalcoloDS = Value
      End Set
    End Property
    Public Property SumVol As Integer
      Get
        Return Me.mSumVol
      End Get
      Set(ByVal Value As Integer)
        Me.mSumVol = Value
      End Set
    End Property
    Public Property SumPerc As Integer
      Get
        Return Me.mSumPerc
      End Get
      Set(ByVal Value As Integer)
        Me.mSumPerc = Value
      End Set
    End Property
#End Region
    ''' <summary>
    ''' Sums start at zero and both providers at Nothing; the zone, calculation record, providers
    ''' and subzones are left for the caller to assign through the properties.
    ''' </summary>
    Public Sub New(frm As FrmMdi2014)
      _frmMdiParent = frm
      SumVol = 0
      SumPerc = 0
      _sqLiteDbManagerTmp = Nothing
      _sqLiteDbManagerArchivio = Nothing
    End Sub

    ''' <summary>
    ''' Entry point for a calculation. Returns False after an error message when the project
    ''' temperatures, the zone requirement or the strip height are not positive; False when
    ''' TipoDiCalcolo matches none of the four cases or the chosen case finds nothing; True once the
    ''' chosen case has written a result into mCurrCalcoloDS.
    ''' </summary>
    Public Function Calcolo() As Boolean
      Dim TR As Boolean = False
      Dim TempMand As Integer = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata
      Dim DeltaT As Integer = _frmMdiParent.ProjectDataGenerali.SaltoTermico
      ' Both values enter s1 and the division by SaltoTermico in each worker, so zero or negative
      ' values are stopped here before any division.
      If TempMand <= 0 OrElse DeltaT <= 0 Then
        MessageBox.Show(My.Resources.strErr_Text_ImpossibileEseguireCalcolo_Temp_SaltoTermico, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return TR
      End If
      ' Fabbisogno feeds FC, the requirement that line counts are sized against; Altezza bounds
      ' the line spacing accepted in ProponiModello.
      If Me.CurrZona.Fabbisogno <= 0 OrElse Me.CurrTermostriscia.Altezza <= 0.0 Then
        MessageBox.Show(My.Resources.strErr_Text_ImpossibileEseguireCalcolo_Fabb_Altezza, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return TR
      End If
      ' Cleared so that a flag left over from an earlier run does not by itself make
      ' controlloLunghezza skip its check.
      mCurrCalcoloDS.AvvisatoTroppoLunghe = False
      ' When no working provider has been set the record is not persisted, but the calculation
      ' still runs.
      If Not _sqLiteDbManagerTmp Is Nothing Then
        _frmMdiParent.ProjectDataGenerali.PlantInput.UpdateCalcoloDuckStrip(mCurrCalcoloDS, _sqLiteDbManagerTmp)
      End If
      controlloLunghezza()
      ' eAuto chooses both model and line count, eDaNumeroLinee keeps NLinee and chooses the
      ' model, eDalModello keeps Model and derives the line count, and eDaNumeroEModello keeps
      ' both and only computes the outputs.
      Select Case Me.mCurrCalcoloDS.TipoDiCalcolo
        Case SbConstants.ETipoCalcoloTermostriscia.eAuto
          TR = CaseProponiModello()
        Case SbConstants.ETipoCalcoloTermostriscia.eDaNumeroLinee
          TR = CaseProponiModelloDateLinee()
        Case SbConstants.ETipoCalcoloTermostriscia.eDalModello
          TR = CaseProponiLineeDatoModello()
        Case SbConstants.ETipoCalcoloTermostriscia.eDaNumeroEModello
          TR = CaseCalcolaResa()
      End Select
      Return TR
    End Function

    ''' <summary>
    ''' Replaces the stored line records of the current calculation with new ones built from its
    ''' results. Returns False without changes when the user declines to delete existing lines or
    ''' the delete fails; otherwise returns what SaveLineeDuckStrip reports. The Sottozone parameter
    ''' hides the write-only property of the same name, so the list passed in is used here, not
    ''' mSottozone.
    ''' </summary>
    Public Function salvaLineeStrisce(ByVal Sottozone As BindingSource) As Boolean
      Dim saved As Boolean = False
      If canDeleteTermostriscePresenti() Then
        If mCurrCalcoloDS.DeleteLineeDuckStrip(_sqLiteDbManagerTmp) Then
          Dim lneS As LineaDuckStrip
          Dim sz As Sottozona
          Dim sz1 As Sottozona
          ' With NLinee zero no record is built, but SaveLineeDuckStrip is still called after the
          ' delete.
          For nl As Integer = 0 To mCurrCalcoloDS.NLinee - 1
            ' Without subzones one record per line is written, carrying the whole line length and
            ' an equal share of the totals: ResaTot 3000 over NLinee 4 gives ResaStriscia 750.
            If Sottozone Is Nothing Then
              lneS = New LineaDuckStrip
              lneS.IDCalc = mCurrCalcoloDS.IDCalc
              lneS.IDSZona = 0
              lneS.ProgrDSerie = 0
              lneS.Lunghezza = mCurrCalcoloDS.LunghezzaLinee
              lneS.Orientamento = mCurrCalcoloDS.Orientamento
              lneS.TipoAndataRitorno = mCurrCalcoloDS.TipoAndataRitorno
              lneS.Progressivo = nl + 1
              lneS.NumeroLinea = nl + 1
              lneS.Numero = mCurrZona.pz.ToString & "-" & lneS.Progressivo.ToString
              lneS.PortStriscia = mCurrCalcoloDS.PortataLin
              lneS.DpStriscia = mCurrCalcoloDS.DpLinea
              lneS.ResaStriscia = mCurrCalcoloDS.ResaTot / mCurrCalcoloDS.NLinee
              lneS.ContH2OStriscia = mCurrCalcoloDS.ContH2OTot / mCurrCalcoloDS.NLinee
              mCurrCalcoloDS.AddLineaDuckStrip(lneS)
            Else
              ' With subzones each line gets one record per subzone, so NLinee 2 and 3 subzones
              ' give 6 records. Records of the same line share Progressivo and NumeroLinea, which
              ' is how RicalcolaRese later groups them.
              For Each sz1 In Sottozone
                lneS = New LineaDuckStrip
                lneS.IDCalc = mCurrCalcoloDS.IDCalc
                lneS.IDSZona = sz1.IDSZona
                lneS.ProgrDSerie = sz1.Progressivo
                lneS.Lunghezza = sz1.LunghTermo
                lneS.Orientamento = mCurrCalcoloDS.Orientamento
                lneS.TipoAndataRitorno = mCurrCalcoloDS.TipoAndataRitorno
                lneS.Progressivo = nl + 1
                lneS.NumeroLinea = nl + 1
                lneS.Numero = mCurrZona.pz.ToString & "-" & lneS.Progressivo.ToString
                lneS.PortStriscia = mCurrCalcoloDS.PortataLin
                ' Drop and output scale with the subzone's own LunghTermo using the per-metre
                ' values the Case methods stored: DpLineaAlM 0.2 and LunghTermo 15 give 3.
                ' ResaColl is added once to each record.
                lneS.DpStriscia = mCurrCalcoloDS.DpLineaAlM * sz1.LunghTermo
                lneS.ResaStriscia = mCurrCalcoloDS.ResaLin * sz1.LunghTermo + mCurrCalcoloDS.ResaColl
                ' The collector water is split over every record written, Sottozone.Count ×
                ' NLinee. ContH2OColl 6 with 3 subzones and 2 lines adds 1 to each record.
                lneS.ContH2OStriscia = mCurrCalcoloDS.ContH2OAlM * sz1.LunghTermo + mCurrCalcoloDS.ContH2OColl / (Sottozone.Count * mCurrCalcoloDS.NLinee)
                mCurrCalcoloDS.AddLineaDuckStrip(lneS)
              Next
            End If
          Next
          saved = mCurrCalcoloDS.SaveLineeDuckStrip(_sqLiteDbManagerTmp)
        End If
      End If
      Return saved
    End Function

    ''' <summary>
    ''' Recomputes every record in bsLinee from its own Lunghezza through RicalcolaResaStriscia,
    ''' writes the new values back into the records, and returns the totals through the ByRef
    ''' arguments. The result is True on every path, including the early return for eDSerie without
    ''' subzones.
    ''' </summary>
    Public Function RicalcolaRese(ByRef bsLinee As BindingSource, ByRef DpTot As Double, ByRef ResaTot As Double, ByRef ContH2OTot As Double) As Boolean
      Dim TR As Boolean = True
      ' Totals are zeroed first, so they cover only the records of this call.
      ResaTot = 0.0 : DpTot = 0.0 : ContH2OTot = 0.0
      Dim DerivazioneZonaSerie As New Collections.Generic.Dictionary(Of Integer, Double)
      Dim Lline As LineaDuckStrip
      Dim tipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia = mCurrCalcoloDS.TipoAndataRitorno
      If tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie Then
        If mSottozone Is Nothing Then
          ' On this path the records are left untouched and all three totals stay zero.
          MessageBox.Show(My.Resources.strWar_Text_SottozoneNonPresentiInZOnaCorrente, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          Return TR
        Else
          Dim Nsottozone As Int32 = mSottozone.Count
          ' eDSerie is computed with the eDStessoLato branches; the stored layout is still read
          ' from mCurrCalcoloDS for the pressure-drop totals below.
          tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDStessoLato
        End If
      End If
      For Each Lline In bsLinee
        Dim ResaStriscia As Double = 0.0
        Dim ResaColl As Double = 0.0
        Dim DpStriscia As Double = 0.0
        Dim ContH2OStriscia As Double = 0.0
        Dim PortStriscia As Double = 0.0
        ' The locals go in as zeros; if the model cannot be loaded they come back unchanged, so
        ' that record gets zero drop, output and flow. Its water value comes from mCurrCalcoloDS,
        ' not from this call.
        RicalcolaResaStriscia(tipoAndataRitorno, Lline.Lunghezza, ResaStriscia, ResaColl, DpStriscia, ContH2OStriscia, PortStriscia)
        Lline.DpStriscia = DpStriscia
        Lline.ResaStriscia = ResaStriscia * Lline.Lunghezza + ResaColl
        ' Collector water is spread over all records in the list: ContH2OColl 8 over 4 records
        ' adds 2 to each.
        Lline.ContH2OStriscia = mCurrCalcoloDS.ContH2OAlM * Lline.Lunghezza + mCurrCalcoloDS.ContH2OColl / bsLinee.Count
        ' The flow returned is that of one line of this length; here it is divided by NLinee, so
        ' 120 with NLinee 3 stores 40.
        Lline.PortStriscia = PortStriscia / mCurrCalcoloDS.NLinee
        ' In eBSerire every record lies on one path, so drops add up. Otherwise drops are summed
        ' per Progressivo (the subzones of one line) and DpTot is the largest line sum: records
        ' 1:2, 1:3 and 2:4 give sums 5 and 4, so DpTot is 5.
        If mCurrCalcoloDS.TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
          DpTot += Lline.DpStriscia
        Else
          Dim p As Double = 0.0
          Try
            ' A missing key throws and is swallowed, leaving p at zero for the first record of
            ' each Progressivo.
            p = DerivazioneZonaSerie(Lline.Progressivo)
          Catch excp As Exception

          End Try
          p += Lline.DpStriscia
          DerivazioneZonaSerie(Lline.Progressivo) = p
          DpTot = Math.Max(DpTot, DerivazioneZonaSerie(Lline.Progressivo))
        End If
        ResaTot += Lline.ResaStriscia
        ContH2OTot += Lline.ContH2OStriscia
      Next
      Return TR
    End Function

    ''' <summary>
    ''' Checks the stored PortataLin against a lower limit that depends on the return temperature
    ''' and, for eBSerire only, an upper limit of 600. Returns False and sets Eccessiva to False
    ''' (too low) or True (too high), showing a message only when ShowMessage is set; returns True
    ''' and leaves Eccessiva untouched when in range.
    ''' </summary>
    Public Function controllaPortataPerTubo(ByVal ShowMessage As Boolean, ByRef Eccessiva As Boolean) As Boolean
      Dim MSG As String
      Dim tMand As Integer = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata
      Dim dTemp As Integer = _frmMdiParent.ProjectDataGenerali.SaltoTermico
      Dim PortataPerTubo As Double = mCurrCalcoloDS.PortataLin
      Dim PortataUnTubo As Double
      ' In eBSerire the flow compared is twice PortataLin.
      If mCurrCalcoloDS.TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
        PortataUnTubo = PortataPerTubo * 2.0
      Else
        PortataUnTubo = PortataPerTubo
      End If
      ' TA is TemperaturaMandata minus SaltoTermico.
      Dim TA As Double = tMand - dTemp
      Dim PortataMin As Double
      Dim PortataMax As Double
      ' Two straight segments that meet at TA 85 with PortataMin 50. TA 30 gives 110; TA 70 gives
      ' 40 / -0.9167 + 110, about 66.4; TA 96 gives 11 / -2.75 + 50 = 46.
      If TA < 85 Then
        PortataMin = (TA - 30) / -0.9166666666666666 + 110
      Else
        PortataMin = (TA - 85) / -2.75 + 50
      End If
      If mCurrCalcoloDS.TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
        PortataMax = 600.0
      Else
        ' 1E+30 leaves only the lower limit in effect for the layouts other than eBSerire.
        PortataMax = 1.0E+30
      End If
      If PortataUnTubo < PortataMin Then
        If ShowMessage Then
          MSG = My.Resources.strWat_Text_PortataInferioreLimite_1 & Format(PortataMin, "0") & My.Resources.strWat_Text_PortataInferioreLimite_2
          MessageBox.Show(MSG, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Eccessiva = False
        Return False
      ElseIf PortataUnTubo > PortataMax Then
        If ShowMessage Then
          MSG = My.Resources.strWat_Text_PortataSuperioreLimite_1 & Format(PortataMax, "0") & My.Resources.strWat_Text_PortataSuperioreLimite_2
          MessageBox.Show(MSG, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Eccessiva = True
        Return False
      End If
      Return True
    End Function

    ''' <summary>
    ''' Returns True when the calculation has no line records or the user answers Yes to deleting
    ''' them; No, Cancel or closing the dialog give False. When none are in memory they are first
    ''' loaded from the working provider, and a failed load also gives False without asking.
    ''' </summary>
    Private Function canDeleteTermostriscePresenti() As Boolean
      Dim TR As Boolean = True
      If mCurrCalcoloDS.LineeDuckStrip Is Nothing OrElse mCurrCalcoloDS.LineeDuckStrip.Count = 0 Then
        TR = mCurrCalcoloDS.LoadLineeDuckStrip(_sqLiteDbManagerTmp)
      End If
      If TR Then
        If Not mCurrCalcoloDS.LineeDuckStrip Is Nothing AndAlso mCurrCalcoloDS.LineeDuckStrip.Count > 0 Then
          If MessageBox.Show(My.Resources.strQuest_Text_CancellareTermostriscePresenti, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.Yes Then
            TR = False
          End If
        End If
      End If
      Return TR
    End Function

    ''' <summary>
    ''' Warns about long lines unless AvvisatoTroppoLunghe is already set; it only shows messages
    ''' and changes neither the flag nor any result. eDSerie is checked against 50 through
    ''' sumLungZone, the three B layouts against 100 on LunghezzaLinee, and other layouts are not
    ''' checked.
    ''' </summary>
    Public Sub controlloLunghezza()
      If Not mCurrCalcoloDS.AvvisatoTroppoLunghe Then
        Dim Stota As Integer
        Select Case mCurrCalcoloDS.TipoAndataRitorno
          Case SbConstants.eTipoPosAttTermostriscia.eDSerie
            Stota = sumLungZone()
            If Stota > 50 Then
              MessageBox.Show(My.Resources.strWar_Text_LunghezzaMaxTipoD, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
          Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
            If mCurrCalcoloDS.LunghezzaLinee > 100 Then
              MessageBox.Show(My.Resources.strWar_Text_LunghezzaMaxTipoB, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Select
      End If
    End Sub

    ''' <summary>
    ''' Returns LunghezzaLinee for eDStessoLato, and for eDSerie unless the project type is
    ''' eInputGrafico, where it returns 0 so the eDSerie warning cannot fire; any other layout gives
    ''' 0.
    ''' </summary>
    Private Function sumLungZone() As Integer
      Dim Sommatoria As Integer = 0
      Select Case mCurrCalcoloDS.TipoAndataRitorno
        Case SbConstants.eTipoPosAttTermostriscia.eDStessoLato
          Sommatoria = mCurrCalcoloDS.LunghezzaLinee
        Case SbConstants.eTipoPosAttTermostriscia.eDSerie
          If _frmMdiParent.ProjectDataGenerali.TipoProgetto <> mdlGlobals.eTipoProgetto.eInputGrafico Then
            Sommatoria = mCurrCalcoloDS.LunghezzaLinee
          End If
      End Select
      Return Sommatoria
    End Function

    ''' <summary>
    ''' eAuto path: ProponiModello chooses model and line count, then the Risultato is copied into
    ''' mCurrCalcoloDS. Returns False with no message when no catalogue models were loaded and TR1
    ''' stays Nothing, False with a warning when no model was selected, and True otherwise, even
    ''' after the spacing warning.
    ''' </summary>
    Private Function CaseProponiModello() As Boolean
      Dim TR As Boolean = False
      Dim tipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia = mCurrCalcoloDS.TipoAndataRitorno
      ' eDSerie requires subzones; the worker then runs with eDStessoLato while still reading
      ' mCurrCalcoloDS.TipoAndataRitorno to sum the subzone lengths. The other three Case methods
      ' follow the same rule.
      If tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie Then
        If mSottozone Is Nothing Then
          MessageBox.Show(My.Resources.strWar_Text_SottozoneNonPresentiInZOnaCorrente, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          Return TR
        Else
          tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDStessoLato
        End If
      End If
      Dim TR1 As Risultato = Nothing
      ProponiModello(tipoAndataRitorno, mSottozone, TR1)
      If Not TR1 Is Nothing Then
        If TR1.IDModello <= 0 Then
          MessageBox.Show(My.Resources.strWar_Text_NessunModelloTSIndividuato, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
          ' A spacing not larger than the model's width is only warned about; the result is still
          ' stored.
          If TR1.DLin <= TR1.LarghModello Then
            MessageBox.Show(My.Resources.strWar_Text_VerificareMisureTermostriscia, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          End If
          mCurrCalcoloDS.Model = TR1.DescrizioneModello
          mCurrCalcoloDS.IDDatiArch = TR1.IDModello
          mCurrCalcoloDS.GruppoDatiTecnici = TR1.GruppoDatiTecnici
          mCurrCalcoloDS.NLinee = TR1.NLin
          mCurrCalcoloDS.ResaTot = TR1.Resa
          ' Per-metre values are divided by ValoreY, undoing the kcal factor ProponiModello
          ' applied (exactly when ValoreY is whole, since kcal is CInt(ValoreY)): ResaLin 1200
          ' with ValoreY 12 stores 100.
          mCurrCalcoloDS.ResaLin = TR1.ResaLin / mCurrCalcoloDS.ValoreY
          mCurrCalcoloDS.ResaColl = TR1.ResaColl
          mCurrCalcoloDS.DpLinea = TR1.DP
          mCurrCalcoloDS.DpLineaAlM = TR1.DPLin / mCurrCalcoloDS.ValoreY
          mCurrCalcoloDS.InterasseLinee = TR1.DLin
          mCurrCalcoloDS.PortataLin = TR1.GTubo
          mCurrCalcoloDS.PortataTot = TR1.GLin
          mCurrCalcoloDS.ContH2OAlM = TR1.ContH2OTermLin / mCurrCalcoloDS.ValoreY
          ' ContH2OColl from ProponiModello already includes NLin, so it is stored as is, and
          ' ContH2O_Coll divides it back per line and by ValoreY: 48 with 4 lines and ValoreY 12
          ' gives 1.
          mCurrCalcoloDS.ContH2OColl = TR1.ContH2OColl
          mCurrCalcoloDS.ContH2O = TR1.ContH2OTerm
          mCurrCalcoloDS.ContH2O_Coll = TR1.ContH2OColl / TR1.NLin / mCurrCalcoloDS.ValoreY
          mCurrCalcoloDS.ContH2OTot = TR1.ContH2OTerm + TR1.ContH2OColl
          mCurrCalcoloDS.Larghezza = TR1.LarghModello
          mCurrCalcoloDS.DaRicalcolare = False
          TR = True
        End If
      End If
      Return TR
    End Function

    ''' <summary>
    ''' Scans the catalogue models for the project's tube diameter and execution type and keeps one
    ''' in risult, which stays Nothing when none are loaded. The first model with a non-zero line
    ''' count is taken unchecked; a later one replaces it only when it needs strictly fewer lines,
    ''' its spacing is above the current one and not above Altezza, and its total output reaches FC.
    ''' </summary>
    Private Sub ProponiModello(ByVal TipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia, ByVal Sottozone() As Sottozona, ByRef risult As Risultato)
      Dim TempMand As Double = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata
      Dim dTemp As Double = _frmMdiParent.ProjectDataGenerali.SaltoTermico
      Dim TempZona As Double = mCurrZona.Temperatura
      Dim LungLinea As Double = mCurrCalcoloDS.LunghezzaLinee
      Dim LargeZ As Double = CaricaLarghezzaZona()
      Dim Altezza As Double = mCurrCalcoloDS.Altezza
      Dim kcal As Integer = CInt(mCurrCalcoloDS.ValoreY)
      ' FC is Fabbisogno raised by IncrFabbisogno percent: 4000 with 10 gives 4400.
      Dim FC As Double = mCurrZona.Fabbisogno * (1.0 + _frmMdiParent.ProjectDataGenerali.IncrFabbisogno / 100.0)
      Dim LinTerm As Integer
      Dim s1 As Double
      Dim RLLin As Double
      Dim RID As Double
      Dim NLin As Integer
      Dim LTot As Double
      Dim GLin As Double
      Dim GLinTubo As Double
      Dim DPunTerm As Double
      Dim LinMax As Double
      Dim Kfatt As Double = 1.0
      Dim i As Integer
      Dim sz As Integer
      ' Kfatt halves the per-metre output stored for eBAbbinati.
      If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBAbbinati Then Kfatt = 2.0
      Dim x As Double
      Dim KDPunTerm As Double
      Dim espDP As Double
      Dim modelli As New ArchivioProdottiManager
      Dim dttbl As New BindingSource
      Dim ridin As Double
      Dim dpTot As Double
      Dim dpLin As Double
      Dim LunghTot As Double

      sz = 1
      ' Tested on the stored layout because the caller passes eDStessoLato in place of eDSerie.
      ' Subzones of 12, 8 and 10 give LungLinea 30 and sz 3.
      If mCurrCalcoloDS.TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie AndAlso Not Sottozone Is Nothing Then
        LungLinea = 0.0
        For i = LBound(Sottozone) To UBound(Sottozone)
          LungLinea += Sottozone(i).LunghTermo
        Next
        sz = UBound(Sottozone) + 1
      End If

      ' s1 is TemperaturaMandata less half of SaltoTermico less the zone temperature: 70, 10 and
      ' 20 give 45. Each model raises it to its own N1 below.
      s1 = TempMand - dTemp / 2.0 - TempZona
      dttbl = modelli.LoadModelliDuckStrip(_sqLiteDbManagerArchivio, _frmMdiParent.ProjectDataGenerali.DiamTubiTermo, _frmMdiParent.ProjectDataGenerali.TipoEsecuzione) 'Prendo tutti
      If Not dttbl Is Nothing AndAlso dttbl.Count > 0 Then
        risult = New Risultato
        For Each r As DatiTecniciDuckStrip In dttbl
          ' RLLin is the per-metre output already multiplied by kcal; RID is the output of one
          ' whole line.
          RLLin = kcal * r.C1 * s1 ^ Val(r.N1)
          RID = LungLinea * RLLin
          ' Adding 0.5 before CInt, which itself rounds to nearest, rounds up a ratio with a
          ' fractional part: FC 4400 over RID 1000 is 4.4, plus 0.5 gives 4.9, so 5 lines.
          NLin = CInt(FC / RID + 0.5)
          ' DPunTerm is the flow of one line from its output and SaltoTermico; KDPunTerm keeps
          ' that single-line value for the pressure-drop formula, while the stored GLin is
          ' multiplied by the line count in eBSerire.
          DPunTerm = RID * 0.86 / dTemp
          KDPunTerm = DPunTerm
          If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
            DPunTerm *= NLin
          End If
          If NLin <> 0 Then
            ' Spacing is the zone dimension from CaricaLarghezzaZona over NLin times kcal. When
            ' that dimension is 0 every LinMax is 0, so no later model can beat the first.
            LinMax = LargeZ / (NLin * kcal)
            ' ridin stays 0 throughout, so the collector terms in Resa and ResaColl add nothing.
            ridin = 0
            GLin = DPunTerm
            GLinTubo = GLin / r.Ntubi
            ' The first model reaching here is taken without checking Altezza or FC.
            If risult.NLin = 0 Then
              risult.IDModello = r.IDDatiArch
              risult.GruppoDatiTecnici = r.GruppoDatiTecnici
              risult.DescrizioneModello = r.Model
              risult.LarghModello = r.Larghezza
              risult.NLin = NLin
              risult.DLin = LinMax
              risult.Resa = NLin * (RID + ridin * sz)
              risult.ResaLin = RLLin / Kfatt
              risult.ResaColl = ridin
              risult.GLin = GLin
              risult.GTubo = GLinTubo
              Select Case TipoAndataRitorno
                Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
                  x = r.KdpCollB
                Case SbConstants.eTipoPosAttTermostriscia.eDSerie, SbConstants.eTipoPosAttTermostriscia.eDStessoLato
                  x = r.KdpCollD
              End Select
              espDP = r.Espdp
              dpTot = LungLinea
              If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
                dpTot *= NLin
              End If
              ' Per-metre drop from the single-line flow: KdpCollB or KdpCollD by layout family,
              ' times KDPunTerm raised to Espdp, times kcal, over 10. DP then multiplies it by
              ' dpTot, the path length, which in eBSerire runs through all NLin lines.
              risult.DPLin = x * KDPunTerm ^ espDP * kcal / 10.0
              If r.Esecuzione <> SbConstants.eTipoEsecuzione.eStandard Then
                risult.DPLin *= SbConstants.KMOLTIPLICATORE_ESECUZIONESPECIALE 'maggiorata del 50% spessore maggiore
              End If
              risult.DP = risult.DPLin * dpTot
              risult.ContH2OTermLin = r.ContH2O * kcal
              risult.ContH2OTerm = risult.NLin * LungLinea * risult.ContH2OTermLin
              ' Collector water grows with both the line count and the number of subzones.
              risult.ContH2OColl = risult.NLin * (r.ContH2O_Coll * sz) * kcal
            Else
              ' A tie on line count keeps the earlier model, because replacement needs strictly
              ' fewer lines.
              If LinMax <= Altezza And LinMax > risult.DLin Then
                LunghTot = NLin * (RID + ridin * sz)
                If LunghTot >= FC Then
                  If NLin < risult.NLin Then
                    risult.IDModello = r.IDDatiArch
                    risult.GruppoDatiTecnici = r.GruppoDatiTecnici
                    risult.DescrizioneModello = r.Model
                    risult.LarghModello = r.Larghezza
                    risult.NLin = NLin
                    risult.DLin = LinMax
                    risult.Resa = NLin * (RID + ridin * sz)
                    risult.ResaLin = RLLin / Kfatt
                    risult.ResaColl = ridin
                    risult.GLin = GLin
                    risult.GTubo = GLinTubo
                    Select Case TipoAndataRitorno
                      Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
                        x = r.KdpCollB
                      Case SbConstants.eTipoPosAttTermostriscia.eDSerie, SbConstants.eTipoPosAttTermostriscia.eDStessoLato
                        x = r.KdpCollD
                    End Select
                    espDP = r.Espdp
                    dpTot = LungLinea
                    If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
                      dpTot *= NLin
                    End If
                    risult.DPLin = x * KDPunTerm ^ espDP * kcal / 10.0
                    If r.Esecuzione <> SbConstants.eTipoEsecuzione.eStandard Then
                      risult.DPLin *= SbConstants.KMOLTIPLICATORE_ESECUZIONESPECIALE 'maggiorata del 50% spessore maggiore
                    End If
                    risult.DP = risult.DPLin * dpTot
                    risult.ContH2OTermLin = r.ContH2O * kcal
                    risult.ContH2OTerm = risult.NLin * LungLinea * risult.ContH2OTermLin
                    risult.ContH2OColl = risult.NLin * (r.ContH2O_Coll * sz) * kcal
                  End If
                End If
              End If
            End If
          End If
        Next
      End If
    End Sub

    ''' <summary>
    ''' eDaNumeroLinee path: keeps the stored NLinee and lets CalcolaModelloDateLinee choose the
    ''' model. Same eDSerie and return rules as CaseProponiModello, but per-metre values are stored
    ''' without dividing by ValoreY.
    ''' </summary>
    Private Function CaseProponiModelloDateLinee() As Boolean
      Dim TR As Boolean = False
      Dim tipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia = mCurrCalcoloDS.TipoAndataRitorno
      If tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie Then
        If mSottozone Is Nothing Then
          MessageBox.Show(My.Resources.strWar_Text_SottozoneNonPresentiInZOnaCorrente, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          Return TR
        Else
          tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDStessoLato
        End If
      End If
      Dim TR1 As Risultato = Nothing
      CalcolaModelloDateLinee(tipoAndataRitorno, mSottozone, TR1)
      If Not TR1 Is Nothing Then
        If TR1.IDModello <= 0 Then
          MessageBox.Show(My.Resources.strWar_Text_NessunModelloTSIndividuato, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
          If TR1.DLin <= TR1.LarghModello Then
            MessageBox.Show(My.Resources.strWar_Text_VerificareMisureTermostriscia, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          End If
          mCurrCalcoloDS.Model = TR1.DescrizioneModello
          mCurrCalcoloDS.IDDatiArch = TR1.IDModello
          mCurrCalcoloDS.GruppoDatiTecnici = TR1.GruppoDatiTecnici
          mCurrCalcoloDS.NLinee = TR1.NLin
          mCurrCalcoloDS.ResaTot = TR1.Resa
          mCurrCalcoloDS.ResaLin = TR1.ResaLin
          mCurrCalcoloDS.ResaColl = TR1.ResaColl
          mCurrCalcoloDS.DpLinea = TR1.DP
          mCurrCalcoloDS.DpLineaAlM = TR1.DPLin
          mCurrCalcoloDS.InterasseLinee = TR1.DLin
          mCurrCalcoloDS.PortataLin = TR1.GTubo
          mCurrCalcoloDS.PortataTot = TR1.GLin
          mCurrCalcoloDS.ContH2OAlM = TR1.ContH2OTermLin
          ' The worker returns collector water per line, so it is multiplied by NLin here: 2 per
          ' line with 5 lines stores 10, and ContH2OTot adds that total.
          mCurrCalcoloDS.ContH2OColl = TR1.ContH2OColl * CInt(TR1.NLin)
          mCurrCalcoloDS.ContH2O = TR1.ContH2OTerm
          mCurrCalcoloDS.ContH2O_Coll = TR1.ContH2OColl
          mCurrCalcoloDS.ContH2OTot = TR1.ContH2OTerm + mCurrCalcoloDS.ContH2OColl
          mCurrCalcoloDS.Larghezza = TR1.LarghModello
          mCurrCalcoloDS.DaRicalcolare = False
          TR = True
        End If
      End If
      Return TR
    End Function

    ''' <summary>
    ''' Walks the catalogue from last to first with NumLin fixed. The first model visited is taken
    ''' unchecked and sets MassimoResa to its line output; a later one replaces it when its RID lies
    ''' between RidMin and the current MassimoResa, so the choice narrows to the smallest line
    ''' output still covering RidMin.
    ''' </summary>
    Private Sub CalcolaModelloDateLinee(ByVal TipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia, ByVal Sottozone() As Sottozona, ByRef risult As Risultato)
      Dim NumLin As Integer = mCurrCalcoloDS.NLinee
      Dim TempMand As Double = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata
      Dim dTemp As Double = _frmMdiParent.ProjectDataGenerali.SaltoTermico
      Dim TempZona As Double = mCurrZona.Temperatura
      Dim LungLinea As Double = mCurrCalcoloDS.LunghezzaLinee
      Dim LargeZ As Double = CaricaLarghezzaZona()
      Dim kcal As Integer = CInt(mCurrCalcoloDS.ValoreY)
      Dim FC As Double = mCurrZona.Fabbisogno * (1.0 + _frmMdiParent.ProjectDataGenerali.IncrFabbisogno / 100.0)
      Dim Kfatt As Double = 1.0
      Dim s1 As Double
      Dim RLLin As Double
      Dim RID As Double
      Dim RidinMXCOLL As Double
      Dim LunghVero As Double
      Dim GLin As Double
      Dim GLinTubo As Double
      Dim LinMax As Double
      Dim DPunTerm As Double
      Dim AltezzaRad As Double
      Dim MassimoResa As Double
      Dim MinimoMassimoResa As Double
      Dim RidMin As Double
      Dim sz As Integer
      If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBAbbinati Then Kfatt = 2.0
      Dim x As Double
      Dim KDPunTerm As Double
      Dim espDP As Double
      Dim modelli As New ArchivioProdottiManager
      Dim dttbl As New BindingSource
      Dim i As Integer

      ' Soltanto per zone di Tipo D in Serie
      sz = 1
      If mCurrCalcoloDS.TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie AndAlso Not Sottozone Is Nothing Then
        LungLinea = 0.0
        For i = LBound(Sottozone) To UBound(Sottozone)
          LungLinea += Sottozone(i).LunghTermo
        Next
        sz = UBound(Sottozone) + 1
      End If

      s1 = TempMand - dTemp / 2.0 - TempZona
      ' FC 4400 over 4 lines gives RidMin 1100; visiting RIDs 1500, 1200, 1000, 1150 keeps 1500,
      ' then 1200, skips 1000, then keeps 1150. If the first model's RID is below RidMin nothing
      ' replaces it. With NumLin 0 risult.NLin stays 0, so each model re-enters the first branch
      ' and the last visited wins.
      RidMin = FC / NumLin
      MassimoResa = 1.0E+20
      dttbl = modelli.LoadModelliDuckStrip(_sqLiteDbManagerArchivio, _frmMdiParent.ProjectDataGenerali.DiamTubiTermo, _frmMdiParent.ProjectDataGenerali.TipoEsecuzione) 'Prendo tutti
      If Not dttbl Is Nothing AndAlso dttbl.Count > 0 Then
        risult = New Risultato
        For r As Integer = dttbl.Count - 1 To 0 Step -1
          With CType(dttbl.Item(r), DatiTecniciDuckStrip)
            RLLin = kcal * .C1 * s1 ^ Val(.N1)
            RID = LungLinea * RLLin
            DPunTerm = RID * 0.86 / dTemp
            KDPunTerm = DPunTerm
            If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
              DPunTerm *= NumLin
            End If
            RidinMXCOLL = 0
            GLinTubo = DPunTerm / .Ntubi
            LinMax = LargeZ / (NumLin * kcal)
            If risult.NLin = 0 Then
              MassimoResa = RID
              risult.IDModello = .IDDatiArch
              risult.GruppoDatiTecnici = .GruppoDatiTecnici
              risult.DescrizioneModello = .Model
              risult.LarghModello = .Larghezza
              risult.NLin = NumLin
              risult.DLin = LinMax
              risult.Resa = NumLin * (RID + RidinMXCOLL * sz)
              risult.ResaLin = RLLin / Kfatt
              risult.ResaColl = RidinMXCOLL
              risult.GLin = DPunTerm
              risult.GTubo = GLinTubo
              Select Case TipoAndataRitorno
                Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
                  x = .KdpCollB
                Case SbConstants.eTipoPosAttTermostriscia.eDSerie, SbConstants.eTipoPosAttTermostriscia.eDStessoLato
                  x = .KdpCollD
              End Select
              espDP = .Espdp
              Dim dpTot As Double = LungLinea
              If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
                dpTot *= NumLin
              End If
              risult.DPLin = x * KDPunTerm ^ espDP * kcal / 10.0
              If .Esecuzione <> SbConstants.eTipoEsecuzione.eStandard Then
                risult.DPLin *= SbConstants.KMOLTIPLICATORE_ESECUZIONESPECIALE 'maggiorata del 50% spessore maggiore 
              End If
              risult.DP = risult.DPLin * dpTot
              risult.ContH2OTermLin = .ContH2O * kcal
              risult.ContH2OTerm = risult.NLin * LungLinea * risult.ContH2OTermLin
              ' Collector water is per line here, without NumLin; the caller multiplies it.
              risult.ContH2OColl = .ContH2O_Coll * sz * kcal
            Else
              ' On equal RID the later-visited model, nearer the start of the list, wins because
              ' the test uses <=.
              If RID >= RidMin And RID <= MassimoResa Then
                MassimoResa = RID
                risult.IDModello = .IDDatiArch
                risult.GruppoDatiTecnici = .GruppoDatiTecnici
                risult.DescrizioneModello = .Model
                risult.LarghModello = .Larghezza
                risult.NLin = NumLin
                risult.DLin = LinMax
                risult.Resa = NumLin * (RID + RidinMXCOLL * sz)
                risult.ResaLin = RLLin / Kfatt
                risult.ResaColl = RidinMXCOLL
                risult.GLin = DPunTerm
                risult.GTubo = GLinTubo
                Select Case TipoAndataRitorno
                  Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
                    x = .KdpCollB
                  Case SbConstants.eTipoPosAttTermostriscia.eDSerie, SbConstants.eTipoPosAttTermostriscia.eDStessoLato
                    x = .KdpCollD
                End Select
                espDP = .Espdp
                Dim dpTot As Double = LungLinea
                If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
                  dpTot *= NumLin
                End If
                risult.DPLin = x * KDPunTerm ^ espDP * kcal / 10.0
                If .Esecuzione <> SbConstants.eTipoEsecuzione.eStandard Then
                  risult.DPLin *= SbConstants.KMOLTIPLICATORE_ESECUZIONESPECIALE 'maggiorata del 50% spessore maggiore 
                End If
                risult.DP = risult.DPLin * dpTot
                risult.ContH2OTermLin = .ContH2O * kcal
                risult.ContH2OTerm = risult.NLin * LungLinea * risult.ContH2OTermLin
                risult.ContH2OColl = .ContH2O_Coll * sz * kcal
              End If
            End If
          End With
        Next
      End If
    End Sub

    ''' <summary>
    ''' eDalModello path: keeps the stored Model and lets CalcolaLineedatoModello derive the line
    ''' count; storing follows CaseProponiModelloDateLinee. When that model cannot be loaded TR1
    ''' stays Nothing and False is returned with no message.
    ''' </summary>
    Private Function CaseProponiLineeDatoModello() As Boolean
      Dim TR As Boolean = False
      Dim tipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia = mCurrCalcoloDS.TipoAndataRitorno
      If tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie Then
        If mSottozone Is Nothing Then
          MessageBox.Show(My.Resources.strWar_Text_SottozoneNonPresentiInZOnaCorrente, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          Return TR
        Else
          tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDStessoLato
        End If
      End If
      Dim TR1 As Risultato = Nothing
      CalcolaLineedatoModello(tipoAndataRitorno, mSottozone, TR1)
      If Not TR1 Is Nothing Then
        If TR1.IDModello <= 0 Then
          MessageBox.Show(My.Resources.strWar_Text_NessunModelloTSIndividuato, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
          If TR1.DLin <= TR1.LarghModello Then
            MessageBox.Show(My.Resources.strWar_Text_VerificareMisureTermostriscia, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          End If
          mCurrCalcoloDS.Model = TR1.DescrizioneModello
          mCurrCalcoloDS.IDDatiArch = TR1.IDModello
          mCurrCalcoloDS.GruppoDatiTecnici = TR1.GruppoDatiTecnici
          mCurrCalcoloDS.NLinee = TR1.NLin
          mCurrCalcoloDS.ResaTot = TR1.Resa
          mCurrCalcoloDS.ResaLin = TR1.ResaLin
          mCurrCalcoloDS.ResaColl = TR1.ResaColl
          mCurrCalcoloDS.DpLinea = TR1.DP
          mCurrCalcoloDS.DpLineaAlM = TR1.DPLin
          mCurrCalcoloDS.InterasseLinee = TR1.DLin
          mCurrCalcoloDS.PortataLin = TR1.GTubo
          mCurrCalcoloDS.PortataTot = TR1.GLin
          mCurrCalcoloDS.ContH2O = TR1.ContH2OTerm
          mCurrCalcoloDS.ContH2OAlM = TR1.ContH2OTermLin
          mCurrCalcoloDS.ContH2OColl = TR1.ContH2OColl * CInt(TR1.NLin)
          mCurrCalcoloDS.ContH2O_Coll = TR1.ContH2OColl
          mCurrCalcoloDS.ContH2OTot = TR1.ContH2OTerm + mCurrCalcoloDS.ContH2OColl
          mCurrCalcoloDS.Larghezza = TR1.LarghModello
          mCurrCalcoloDS.DaRicalcolare = False
          TR = True
        End If
      End If
      Return TR
    End Function

    ''' <summary>
    ''' Loads only the model named in mCurrCalcoloDS.Model and sizes its line count to FC as
    ''' ProponiModello does, with no comparison between models. Spacing, flows, drops and water
    ''' follow the same formulas, with collector water per line.
    ''' </summary>
    Private Sub CalcolaLineedatoModello(ByVal TipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia, Sottozone() As Sottozona, ByRef risult As Risultato)
      Dim modello As String = mCurrCalcoloDS.Model
      Dim TempMand As Double = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata
      Dim dTemp As Double = _frmMdiParent.ProjectDataGenerali.SaltoTermico
      Dim TempZona As Double = mCurrZona.Temperatura
      Dim LungLinea As Double = mCurrCalcoloDS.LunghezzaLinee
      Dim LargeZ As Double = CaricaLarghezzaZona()
      Dim kcal As Integer = CInt(mCurrCalcoloDS.ValoreY)
      Dim FC As Double = mCurrZona.Fabbisogno * (1.0 + _frmMdiParent.ProjectDataGenerali.IncrFabbisogno / 100.0)
      Dim Kfatt As Double = 1.0
      Dim s1 As Double
      Dim RLLin As Double
      Dim RID As Double
      Dim RidinMXCOLL As Double
      Dim LunghVero As Double
      Dim GLin As Double
      Dim GLinTubo As Double
      Dim LinMax As Double
      Dim DPunTerm As Double
      Dim AltezzaRad As Double
      Dim MassimoResa As Double
      Dim MinimoMassimoResa As Double
      Dim RidMin As Double
      Dim sz As Integer
      If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBAbbinati Then Kfatt = 2.0
      Dim x As Double
      Dim KDPunTerm As Double
      Dim espDP As Double
      Dim modelli As New ArchivioProdottiManager
      Dim d As New DatiTecniciDuckStrip
      Dim i As Integer

      ' d is passed to LoadModelloDuckStrip with only Model set; the coefficients read afterwards
      ' come from that load.
      d.Model = modello

      ' Soltanto per zone di Tipo D in Serie
      sz = 1
      If mCurrCalcoloDS.TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie AndAlso Not Sottozone Is Nothing Then
        LungLinea = 0.0
        For i = LBound(Sottozone) To UBound(Sottozone)
          LungLinea += Sottozone(i).LunghTermo
        Next
        sz = UBound(Sottozone) + 1
      End If

      s1 = TempMand - dTemp / 2.0 - TempZona
      If modelli.LoadModelloDuckStrip(d, _sqLiteDbManagerArchivio) Then
        risult = New Risultato
        RLLin = kcal * d.C1 * s1 ^ Val(d.N1)
        RID = LungLinea * RLLin
        ' Same rounding as ProponiModello: FC 4400 over RID 900 is about 4.89, plus 0.5 gives
        ' 5.39, so 5 lines.
        risult.NLin = CInt(FC / RID + 0.5)
        risult.GLin = RID * 0.86 / dTemp
        KDPunTerm = risult.GLin
        If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
          risult.GLin = risult.GLin * risult.NLin
        End If
        RidinMXCOLL = 0
        risult.GTubo = risult.GLin / d.Ntubi
        risult.DLin = LargeZ / (risult.NLin * kcal)
        risult.IDModello = d.IDDatiArch
        risult.GruppoDatiTecnici = d.GruppoDatiTecnici
        risult.DescrizioneModello = d.Model
        risult.Resa = risult.NLin * (RID + RidinMXCOLL * sz)
        risult.ResaLin = RLLin / Kfatt
        risult.ResaColl = RidinMXCOLL
        risult.LarghModello = d.Larghezza
        Select Case TipoAndataRitorno
          Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
            x = d.KdpCollB
          Case SbConstants.eTipoPosAttTermostriscia.eDSerie, SbConstants.eTipoPosAttTermostriscia.eDStessoLato
            x = d.KdpCollD
        End Select
        espDP = d.Espdp
        Dim dpTot As Double = LungLinea
        If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
          dpTot *= risult.NLin
        End If
        risult.DPLin = x * KDPunTerm ^ espDP * kcal / 10.0
        If d.Esecuzione <> SbConstants.eTipoEsecuzione.eStandard Then
          risult.DPLin *= SbConstants.KMOLTIPLICATORE_ESECUZIONESPECIALE 'maggiorata del 50% spessore maggiore 
        End If
        risult.DP = risult.DPLin * dpTot
        risult.ContH2OTermLin = d.ContH2O * kcal
        risult.ContH2OTerm = risult.NLin * LungLinea * risult.ContH2OTermLin
        risult.ContH2OColl = d.ContH2O_Coll * sz * kcal
      End If
    End Sub

    ''' <summary>
    ''' eDaNumeroEModello path: both Model and NLinee stay as stored and CalcolaResa only computes
    ''' the outputs; storing and return rules match CaseProponiLineeDatoModello.
    ''' </summary>
    Private Function CaseCalcolaResa() As Boolean
      Dim TR As Boolean = False
      Dim tipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia = mCurrCalcoloDS.TipoAndataRitorno
      If tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie Then
        If mSottozone Is Nothing Then
          MessageBox.Show(My.Resources.strWar_Text_SottozoneNonPresentiInZOnaCorrente, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          Return TR
        Else
          tipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDStessoLato
        End If
      End If
      Dim TR1 As Risultato = Nothing
      CalcolaResa(tipoAndataRitorno, mSottozone, TR1)
      If Not TR1 Is Nothing Then
        If TR1.IDModello <= 0 Then
          MessageBox.Show(My.Resources.strWar_Text_NessunModelloTSIndividuato, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
          If TR1.DLin <= TR1.LarghModello Then
            MessageBox.Show(My.Resources.strWar_Text_VerificareMisureTermostriscia, My.Resources.strQuestWar_Titolo_Attenzione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          End If
          mCurrCalcoloDS.Model = TR1.DescrizioneModello
          mCurrCalcoloDS.IDDatiArch = TR1.IDModello
          mCurrCalcoloDS.GruppoDatiTecnici = TR1.GruppoDatiTecnici
          mCurrCalcoloDS.NLinee = TR1.NLin
          mCurrCalcoloDS.ResaTot = TR1.Resa
          mCurrCalcoloDS.ResaLin = TR1.ResaLin
          mCurrCalcoloDS.ResaColl = TR1.ResaColl
          mCurrCalcoloDS.DpLinea = TR1.DP
          mCurrCalcoloDS.DpLineaAlM = TR1.DPLin
          mCurrCalcoloDS.InterasseLinee = TR1.DLin
          mCurrCalcoloDS.PortataLin = TR1.GTubo
          mCurrCalcoloDS.PortataTot = TR1.GLin
          mCurrCalcoloDS.ContH2O = TR1.ContH2OTerm
          mCurrCalcoloDS.ContH2OAlM = TR1.ContH2OTermLin
          mCurrCalcoloDS.ContH2OColl = TR1.ContH2OColl * CInt(TR1.NLin)
          mCurrCalcoloDS.ContH2O_Coll = TR1.ContH2OColl
          mCurrCalcoloDS.ContH2OTot = TR1.ContH2OTerm + mCurrCalcoloDS.ContH2OColl
          mCurrCalcoloDS.Larghezza = TR1.LarghModello
          mCurrCalcoloDS.DaRicalcolare = False
          TR = True
        End If
      End If
      Return TR
    End Function

    ''' <summary>
    ''' Like CalcolaLineedatoModello, but NLin is the stored NLinee rather than sized to FC, so the
    ''' resulting Resa is not checked against the requirement.
    ''' </summary>
    Private Sub CalcolaResa(ByVal TipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia, Sottozone() As Sottozona, ByRef risult As Risultato)
      Dim modello As String = mCurrCalcoloDS.Model
      Dim NumLin As Integer = mCurrCalcoloDS.NLinee
      Dim TempMand As Double = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata
      Dim dTemp As Double = _frmMdiParent.ProjectDataGenerali.SaltoTermico
      Dim TempZona As Double = mCurrZona.Temperatura
      Dim LungLinea As Double = mCurrCalcoloDS.LunghezzaLinee
      Dim LargeZ As Double = CaricaLarghezzaZona()
      Dim kcal As Integer = CInt(mCurrCalcoloDS.ValoreY)
      Dim FC As Double = mCurrZona.Fabbisogno * (1.0 + _frmMdiParent.ProjectDataGenerali.IncrFabbisogno / 100.0)
      Dim Kfatt As Double = 1.0
      Dim s1 As Double
      Dim RLLin As Double
      Dim RID As Double
      Dim RidinMXCOLL As Double
      Dim LunghVero As Double
      Dim GLin As Double
      Dim GLinTubo As Double
      Dim LinMax As Double
      Dim DPunTerm As Double
      Dim AltezzaRad As Double
      Dim MassimoResa As Double
      Dim MinimoMassimoResa As Double
      Dim RidMin As Double
      Dim sz As Integer
      If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBAbbinati Then Kfatt = 2.0
      Dim x As Double
      Dim KDPunTerm As Double
      Dim espDP As Double
      Dim modelli As New ArchivioProdottiManager
      Dim d As New DatiTecniciDuckStrip
      Dim i As Integer

      d.Model = modello

      ' Soltanto per zone di Tipo D in Serie
      sz = 1
      If mCurrCalcoloDS.TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eDSerie AndAlso Not Sottozone Is Nothing Then
        LungLinea = 0.0
        For i = LBound(Sottozone) To UBound(Sottozone)
          LungLinea += Sottozone(i).LunghTermo
        Next
        sz = UBound(Sottozone) + 1
      End If

      s1 = TempMand - dTemp / 2.0 - TempZona
      If modelli.LoadModelloDuckStrip(d, _sqLiteDbManagerArchivio) Then
        risult = New Risultato
        RLLin = kcal * d.C1 * s1 ^ d.N1
        RID = LungLinea * RLLin
        risult.NLin = NumLin
        risult.GLin = RID * 0.86 / dTemp
        KDPunTerm = risult.GLin
        If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
          risult.GLin = risult.GLin * risult.NLin
        End If
        RidinMXCOLL = 0
        risult.GTubo = risult.GLin / d.Ntubi
        risult.DLin = LargeZ / (risult.NLin * kcal)
        risult.IDModello = d.IDDatiArch
        risult.GruppoDatiTecnici = d.GruppoDatiTecnici
        risult.DescrizioneModello = d.Model
        risult.Resa = risult.NLin * (RID + RidinMXCOLL * sz)
        risult.ResaLin = RLLin / Kfatt
        risult.ResaColl = RidinMXCOLL
        risult.LarghModello = d.Larghezza
        Select Case TipoAndataRitorno
          Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
            x = d.KdpCollB
          Case SbConstants.eTipoPosAttTermostriscia.eDSerie, SbConstants.eTipoPosAttTermostriscia.eDStessoLato
            x = d.KdpCollD
        End Select
        espDP = d.Espdp
        Dim dpTot As Double = LungLinea
        If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
          dpTot *= NumLin
        End If
        risult.DPLin = x * KDPunTerm ^ espDP * kcal / 10.0
        If d.Esecuzione <> SbConstants.eTipoEsecuzione.eStandard Then
          risult.DPLin *= SbConstants.KMOLTIPLICATORE_ESECUZIONESPECIALE 'maggiorata del 50% spessore maggiore 
        End If
        risult.DP = risult.DPLin * dpTot
        risult.ContH2OTermLin = d.ContH2O * kcal
        risult.ContH2OTerm = risult.NLin * LungLinea * risult.ContH2OTermLin
        risult.ContH2OColl = d.ContH2O_Coll * sz * kcal
      End If
    End Sub
    ''' <summary>
    ''' Picks which zone dimension the lines are spread across. The orientation table is loaded for
    ''' the current interface language, and the first row whose Valore equals the calculation's
    ''' Orientamento supplies a code: "Larghezza" selects the zone's Larghezza, "Lunghezza" its
    ''' Lunghezza, compared case-sensitively. No match or any other code returns 0, which makes
    ''' every computed spacing 0.
    ''' </summary>
    Private Function CaricaLarghezzaZona() As Double
      Dim LargeZ As Double = 0.0
      Dim Codice As String = ""
      Dim dttbl As BindingSource
      Dim orient As New OrientamentoDuckStripManager
      dttbl = orient.LoadOrientamentoTermostriscie(_sqLiteDbManagerArchivio, modUtils.IniGetLanguage)
      With dttbl
        For Each R As OrientamentoTermostriscia In dttbl
          If R.Valore = CurrTermostriscia.Orientamento Then
            Codice = R.LarghezzaZona
            Exit For
          End If
        Next
      End With
      If Codice.Equals("Larghezza") Then
        LargeZ = CurrZona.Larghezza
      ElseIf Codice.Equals("Lunghezza") Then
        LargeZ = CurrZona.Lunghezza
      End If
      Return LargeZ
    End Function

    ''' <summary>
    ''' Computes the per-metre output for one line of length Lungh, times kcal as in the other
    ''' paths. DpStriscia and ContH2OStriscia cover the whole length, and
    ''' PortStriscia is the single-line flow. If the model cannot be loaded, the ByRef outputs keep
    ''' the values passed in.
    ''' </summary>
    Private Sub RicalcolaResaStriscia(ByVal TipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia, ByVal Lungh As Double, ByRef ResaStriscia As Double, ByRef ResaColl As Double, ByRef DpStriscia As Double, ByRef ContH2OStriscia As Double, ByRef PortStriscia As Double)
      Dim modello As String = mCurrCalcoloDS.Model
      Dim NumLin As Integer = mCurrCalcoloDS.NLinee
      Dim TempMand As Double = _frmMdiParent.ProjectDataGenerali.TemperaturaMandata
      Dim dTemp As Double = _frmMdiParent.ProjectDataGenerali.SaltoTermico
      Dim TempZona As Double = mCurrZona.Temperatura
      Dim kcal As Integer = CInt(mCurrCalcoloDS.ValoreY)
      Dim FC As Double = mCurrZona.Fabbisogno * (1.0 + _frmMdiParent.ProjectDataGenerali.IncrFabbisogno / 100.0)
      Dim modelli As New ArchivioProdottiManager()
      Dim d As New DatiTecniciDuckStrip()
      Dim x As Double, DTrattaTermo As Double, RLLin As Double
      Dim KDPunTerm As Double, DPunTerm As Double, GLinTubo As Double
      Dim espDP As Double
      d.Model = modello
      ' Both Model and IDDatiArch of the stored calculation are set on d before loading, while the
      ' other loaders set only Model.
      d.IDDatiArch = mCurrCalcoloDS.IDDatiArch
      If Not modelli.LoadModelloDuckStrip(d, _sqLiteDbManagerArchivio) Then
        Return
      End If
      DTrattaTermo = TempMand - dTemp / 2.0 - TempZona
      RLLin = kcal * d.C1 * DTrattaTermo ^ Val(d.N1)

      ' Flow through a line of this record's length only, so drop and flow follow each record's
      ' own Lunghezza: Lungh 10, RLLin 100 and SaltoTermico 10 give 86.
      DPunTerm = Lungh * RLLin * 0.86 / dTemp
      KDPunTerm = DPunTerm
      If TipoAndataRitorno = SbConstants.eTipoPosAttTermostriscia.eBSerire Then
        DPunTerm *= NumLin
      End If
      ResaColl = 0
      ResaStriscia = RLLin

      Select Case TipoAndataRitorno
        Case SbConstants.eTipoPosAttTermostriscia.eBSerire, SbConstants.eTipoPosAttTermostriscia.eBAbbinati, SbConstants.eTipoPosAttTermostriscia.eBStessoLato
          x = d.KdpCollB
        Case SbConstants.eTipoPosAttTermostriscia.eDSerie, SbConstants.eTipoPosAttTermostriscia.eDStessoLato
          x = d.KdpCollD
      End Select
      espDP = d.Espdp
      ' Unlike DPLin in the workers, Lungh is applied here, so the result is the drop over the
      ' whole record.
      DpStriscia = x * KDPunTerm ^ espDP * Lungh * kcal / 10.0
      If d.Esecuzione <> SbConstants.eTipoEsecuzione.eStandard Then
        DpStriscia *= SbConstants.KMOLTIPLICATORE_ESECUZIONESPECIALE 'maggiorata del 50% spessore maggiore
      End If
      ContH2OStriscia = Lungh * d.ContH2O * kcal
      ' The single-line flow is returned even for eBSerire; RicalcolaRese divides it by NLinee.
      PortStriscia = KDPunTerm
    End Sub
  End Class
End Namespace
