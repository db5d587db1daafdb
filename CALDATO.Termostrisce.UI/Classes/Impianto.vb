' Keeps the networks of one plant in a list and runs the load, reset, sizing, calculation and save
' steps over them in a fixed order. CaricaReti creates a Rete for each network type that
' ReteManager reports as drawn in the working database. It loads each one into mReti, calls
' AggiornaDpNodi on all of them and then remembers the working database. AzzeraCalcoli,
' DimensionaReti, CalcolaReti and SalvaCalcoliTubazioni all use the same order: the B-abbinati,
' B-serie, D-serie Andata and D-serie Ritorno connection networks first, then Andata, then
' Ritorno. Sizing and calculation finish by calling SalvaCalcoliTubazioni, which saves every
' network and writes the combined totals to DatiGenerali through the remembered database, so
' CaricaReti must succeed before either is used.
Imports System.Reflection
Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules

Namespace Classes
    ''' <summary>
    ''' Networks have no fixed position in mReti, so every access goes through CercaReteRete or
    ''' CercaReteDSerie. The D-serie connection type can appear twice, once for each TipoDSerie.
    ''' </summary>
    <Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class Impianto
        '
        Private mDpLineare As Double = 0
        ''' <summary>
        ''' Filled only by CaricaReti, in load order: Andata, Ritorno, D-serie Andata, D-serie
        ''' Ritorno, B-serie, then B-abbinati, each only if drawn and loaded. The list is never
        ''' cleared, so a second CaricaReti call appends after the existing entries and the lookups
        ''' keep returning the earlier ones.
        ''' </summary>
        Private mReti As List(Of Rete)
        ''' <summary>
        ''' Set by CaricaReti only after a complete load, or by SalvaCalcoliTubazioni from its
        ''' argument. DimensionaReti and CalcolaReti hand this field to SalvaCalcoliTubazioni. While
        ''' it is Nothing, reaching the final UPDATE raises a NullReferenceException.
        ''' </summary>
        Private _sqLiteDBLav As SqlDatabaseProvider = Nothing       ' PER SalvaCalcoliTubazioni()
        '
        '
        Public ReadOnly Property Reti As List(Of Rete)
            Get
                ' Returns the list itself rather than a copy, so entries added or removed through
                ' it change what every lookup and calculation sequence sees.
                Return mReti
            End Get
        End Property
        '
        Public Property DpLineare() As Double
            Get
                ' Not used by CalcolaReti; it is passed only to each DimensionaTubi call in
                ' DimensionaReti.
                Return mDpLineare
            End Get
            Set(ByVal Value As Double)
                ' A new value takes effect on the next DimensionaReti call; results already sized
                ' are not recomputed.
                mDpLineare = Value
            End Set
        End Property
        '
        '
        '
        Public Sub New(ByVal DpLineare As Double)
            mDpLineare = DpLineare
            ' Stays empty until CaricaReti runs, so every sequence before that finds no network
            ' and simply returns True.
            mReti = New List(Of Rete)
        End Sub
        '
        '
        Public Function CaricaReti(sqLiteDBLav As SqlDatabaseProvider, sqLiteDBArch As SqlDatabaseProvider) As Boolean
            ' Each later block runs only while the result is still True, so the first load failure
            ' stops the chain. Networks added before the failure stay in mReti, and _sqLiteDBLav
            ' is left unset. Example: Andata drawn and loaded with Ritorno not drawn gives True
            ' and one network; neither drawn gives False.
            CaricaReti = False
            '
            ' Mi ciclo su tutte le reti e carico tutti i dati di pianificazione e dimensionamento negli oggetti Rete, Colonne, Nodi, Tubi
            '
            Dim ReteManager = New ReteManager
            '
            ' ===================
            ' RETE TIPO ANDATA
            ' ===================
            If ReteManager.DisegnatoRete(SbConstants.eTipoRete.eAndata, SbConstants.eSubTipoDSerie.eUnknown, sqLiteDBLav) Then
                ' Each Rete gets this Impianto in its constructor and both databases before
                ' CaricaRete. It is added to mReti only if CaricaRete returns True.
                Dim ReteAndata As Rete = New Rete(Me)
                ReteAndata.TipoRete = SbConstants.eTipoRete.eAndata
                ReteAndata.TipoDSerie = SbConstants.eSubTipoDSerie.eUnknown
                ReteAndata.SQLiteDBLav = sqLiteDBLav
                ReteAndata.SQLiteDBArch = sqLiteDBArch
                '
                CaricaReti = ReteAndata.CaricaRete()
                ' A failed load leaves the result False, which skips every later network, the
                ' AggiornaDpNodi pass and the storing of the working database.
                If CaricaReti Then
                    mReti.Add(ReteAndata)
                End If
            Else
                ' Const la Rete Mandata è presente, Se però la Rete Andata NON è presente, allora NON carico niente
                CaricaReti = True
            End If
            '
            ' ============================================
            ' RETE TIPO RITORNO (oppure Rete Unica... ) 
            ' ============================================
            If CaricaReti Then
                ' When Ritorno is not drawn, the result becomes False only if mReti is still
                ' empty, so at least one of Andata and Ritorno must be loaded for the plant to
                ' count as loaded.
                If ReteManager.DisegnatoRete(SbConstants.eTipoRete.eRitorno, SbConstants.eSubTipoDSerie.eUnknown, sqLiteDBLav) Then
                    Dim ReteRitorno As Rete = New Rete(Me)
                    ReteRitorno.TipoRete = SbConstants.eTipoRete.eRitorno
                    ReteRitorno.TipoDSerie = SbConstants.eSubTipoDSerie.eUnknown
                    ReteRitorno.SQLiteDBLav = sqLiteDBLav
                    ReteRitorno.SQLiteDBArch = sqLiteDBArch
                    '
                    CaricaReti = ReteRitorno.CaricaRete()
                    If CaricaReti Then
                        mReti.Add(ReteRitorno)
                    End If
                Else
                    ' Const la Rete Mandata è presente, Se però la Rete Andata NON è presente, allora NON carico niente
                    If (mReti.Count = 0) Then CaricaReti = False                        ' 22-05-2023....
                End If
            End If
            '
            ' ============================================
            ' RETE DA COLLEGAMENTO DI DSERIE MANDATA
            ' ============================================
            If CaricaReti Then
                ' Both D-serie connection networks share TipoRete eCollegamento_DSerie and differ
                ' only in TipoDSerie, which is why CercaReteDSerie exists. A connection network
                ' that is not drawn is skipped and leaves the result as it was.
                If ReteManager.DisegnatoRete(SbConstants.eTipoRete.eCollegamento_DSerie, SbConstants.eSubTipoDSerie.eAndata, sqLiteDBLav) Then
                    Dim ReteColleg_DSerieMand As Rete = New Rete(Me)
                    ReteColleg_DSerieMand.TipoRete = SbConstants.eTipoRete.eCollegamento_DSerie
                    ReteColleg_DSerieMand.TipoDSerie = SbConstants.eSubTipoDSerie.eAndata
                    ReteColleg_DSerieMand.SQLiteDBLav = sqLiteDBLav
                    ReteColleg_DSerieMand.SQLiteDBArch = sqLiteDBArch
                    '
                    CaricaReti = ReteColleg_DSerieMand.CaricaRete()
                    If CaricaReti Then
                        mReti.Add(ReteColleg_DSerieMand)
                    End If
                End If
            End If
            '
            ' ============================================
            ' RETE DA COLLEGAMENTO DI DSERIE RITORNO
            ' ============================================
            If CaricaReti Then
                ' Loaded after the D-serie Andata network, so CercaReteRete on
                ' eCollegamento_DSerie never returns this one while the Andata one is present.
                If ReteManager.DisegnatoRete(SbConstants.eTipoRete.eCollegamento_DSerie, SbConstants.eSubTipoDSerie.eRitorno, sqLiteDBLav) Then
                    Dim ReteColleg_DSerieRit As Rete = New Rete(Me)
                    ReteColleg_DSerieRit.TipoRete = SbConstants.eTipoRete.eCollegamento_DSerie
                    ReteColleg_DSerieRit.TipoDSerie = SbConstants.eSubTipoDSerie.eRitorno
                    ReteColleg_DSerieRit.SQLiteDBLav = sqLiteDBLav
                    ReteColleg_DSerieRit.SQLiteDBArch = sqLiteDBArch
                    '
                    CaricaReti = ReteColleg_DSerieRit.CaricaRete()
                    If CaricaReti Then
                        mReti.Add(ReteColleg_DSerieRit)
                    End If
                End If
            End If
            '
            ' ============================================
            ' RETE DA COLLEGAMENTO DI BSERIE 
            ' ============================================
            If CaricaReti Then
                If ReteManager.DisegnatoRete(SbConstants.eTipoRete.eCollegamento_BSerie, SbConstants.eSubTipoDSerie.eUnknown, sqLiteDBLav) Then
                    Dim ReteColleg_BSerie As Rete = New Rete(Me)
                    ReteColleg_BSerie.TipoRete = SbConstants.eTipoRete.eCollegamento_BSerie
                    ReteColleg_BSerie.TipoDSerie = SbConstants.eSubTipoDSerie.eUnknown
                    ReteColleg_BSerie.SQLiteDBLav = sqLiteDBLav
                    ReteColleg_BSerie.SQLiteDBArch = sqLiteDBArch
                    '
                    CaricaReti = ReteColleg_BSerie.CaricaRete()
                    If CaricaReti Then
                        mReti.Add(ReteColleg_BSerie)
                    End If
                End If
            End If
            '
            ' ============================================
            ' RETE DA COLLEGAMENTO DI BABBIN 
            ' ============================================
            If CaricaReti Then
                ' Loaded last, but it comes first in the AggiornaDpNodi pass and in every later
                ' sequence.
                If ReteManager.DisegnatoRete(SbConstants.eTipoRete.eCollegamento_BAbbin, SbConstants.eSubTipoDSerie.eUnknown, sqLiteDBLav) Then
                    Dim ReteColleg_BAbbin As Rete = New Rete(Me)
                    ReteColleg_BAbbin.TipoRete = SbConstants.eTipoRete.eCollegamento_BAbbin
                    ReteColleg_BAbbin.TipoDSerie = SbConstants.eSubTipoDSerie.eUnknown
                    ReteColleg_BAbbin.SQLiteDBLav = sqLiteDBLav
                    ReteColleg_BAbbin.SQLiteDBArch = sqLiteDBArch
                    '
                    CaricaReti = ReteColleg_BAbbin.CaricaRete()
                    If CaricaReti Then
                        mReti.Add(ReteColleg_BAbbin)
                    End If
                End If
            End If
            '
            ' ================================
            '   CALCOLO PARAMETRI DI NODO
            ' ================================
            If CaricaReti Then
                ' 04-09-2023 ..  modalità c#
                ' ===============================================
                Dim ReteColl_BAb = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BAbbin)
                ' AggiornaDpNodi runs on the connection networks first and on Andata and Ritorno
                ' last. This is the same order that the reset, sizing, calculation and save
                ' sequences use, so a new network type has to be added consistently to all of
                ' them.
                If (ReteColl_BAb IsNot Nothing) Then ReteColl_BAb.AggiornaDpNodi()
                Dim ReteColl_BSer = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BSerie)
                If (ReteColl_BSer IsNot Nothing) Then ReteColl_BSer.AggiornaDpNodi()
                ' D-serie networks are looked up by subtype here; CercaReteRete would return only
                ' the first of the two.
                Dim ReteColl_DSer = CercaReteDSerie(SbConstants.eSubTipoDSerie.eAndata)
                If (ReteColl_DSer IsNot Nothing) Then ReteColl_DSer.AggiornaDpNodi
                Dim ReteColl_DSerRit = CercaReteDSerie(SbConstants.eSubTipoDSerie.eRitorno)
                If (ReteColl_DSerRit IsNot Nothing) Then ReteColl_DSerRit.AggiornaDpNodi()
                Dim ReteColl_And = CercaReteRete(SbConstants.eTipoRete.eAndata)
                If (ReteColl_And IsNot Nothing) Then ReteColl_And.AggiornaDpNodi
                Dim ReteColl_Rit = CercaReteRete(SbConstants.eTipoRete.eRitorno)
                ' Once this last update is done, the working database is stored in _sqLiteDBLav,
                ' which the saves at the end of DimensionaReti and CalcolaReti rely on.
                If (ReteColl_Rit IsNot Nothing) Then ReteColl_Rit.AggiornaDpNodi
                '
                _sqLiteDBLav = sqLiteDBLav          ' x 04-09-2023
            End If
        End Function
        '
        ' Chiamo questa fz perchè nella collection le reti NON sono sequenziate con indice fisso
        '
        Public Function CercaReteRete(tipoRete As SbConstants.eTipoRete) As Rete
            ' Returns the first Rete in list order whose TipoRete matches, or Nothing if none
            ' does. For eCollegamento_DSerie with both subtypes loaded, this is the D-serie Andata
            ' network, because it was added first.
            CercaReteRete = Nothing
            '
            If (mReti.Count > 0) Then
                For Each rete In mReti
                    If rete.TipoRete = tipoRete Then
                        CercaReteRete = rete
                        Exit For
                    End If
                Next
            End If
        End Function
        '
        Private Function CercaReteDSerie(tipoDSerie As SbConstants.eSubTipoDSerie) As Rete
            ' A Rete matches only if TipoRete is eCollegamento_DSerie and TipoDSerie equals the
            ' argument. Return exits at the first match; with no match the preset Nothing is
            ' returned.
            CercaReteDSerie = Nothing
            For Each r As Rete In mReti
                If r.TipoRete = SbConstants.eTipoRete.eCollegamento_DSerie AndAlso r.TipoDSerie = tipoDSerie Then
                    Return r
                End If
            Next
        End Function
        '
        Public Function GetDPCollegamenti(ByVal TipoCollegamento As SbConstants.eTipoPosAttTermostriscia,
                                          ByVal NumStriscia As String) As Double
            ' Returns 0 when the matching connection network is not loaded, when no starting node
            ' matches NumStriscia, or when TipoCollegamento is none of the three cases below.
            GetDPCollegamenti = 0
            Dim ReteColleg As Rete = Nothing
            '
            Select Case TipoCollegamento
                Case SbConstants.eTipoPosAttTermostriscia.eBAbbinati
                    ReteColleg = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BAbbin)
                Case SbConstants.eTipoPosAttTermostriscia.eBSerire
                    ReteColleg = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BSerie)
                ' The D-serie lookup goes by TipoRete only, so with both D-serie networks loaded
                ' only the D-serie Andata one is searched for NumStriscia.
                Case SbConstants.eTipoPosAttTermostriscia.eDSerie
                    '
                    ReteColleg = CercaReteRete(SbConstants.eTipoRete.eCollegamento_DSerie)
            End Select
            ' ====================================
            If (ReteColleg IsNot Nothing) Then
                ' CercaPartenza finds the starting node for the given NumStriscia; the result is
                ' that node's GetDPValle.
                Dim NodoPartenza As Nodo = ReteColleg.CercaPartenza(NumStriscia)
                If (NodoPartenza IsNot Nothing) Then
                    GetDPCollegamenti = NodoPartenza.GetDPValle
                End If
            End If
        End Function
        '
        ' -----------------------------------------------
        ' 11-03-19 .. Azzeraomento Calcoli (prima del dimensionamento)
        ' -----------------------------------------------
        Public Function AzzeraCalcoli(bAlsoDiametri As Boolean) As Boolean
            ' A network that is not loaded counts as success, so with nothing loaded the result is
            ' True. The connection networks are always all reset, even after one fails.
            ' Andata is reset only if all of them succeeded, and Ritorno only if Andata did.
            AzzeraCalcoli = True
            Dim bOkColL2 As Boolean = True          ' flag 'ok' collegamento B-Serie
            Dim bOkColL3 As Boolean = True          ' flag 'ok' collegamento D.Serie
            Dim bOkColl2subAbbin As Boolean = True  ' flag 'ok' subReteCollB abbin
            '
            ' ===============================================
            Dim ReteColl_BAb = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BAbbin)
            ' The bAlsoDiametri value is passed unchanged to every network: DimensionaReti passes
            ' True and CalcolaReti passes False.
            If (ReteColl_BAb IsNot Nothing) Then bOkColl2subAbbin = ReteColl_BAb.AzzeraCalcoli(bAlsoDiametri)
            Dim ReteColl_BSer = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BSerie)
            If (ReteColl_BSer IsNot Nothing) Then bOkColL2 = ReteColl_BSer.AzzeraCalcoli(bAlsoDiametri)
            Dim ReteColl_DSer = CercaReteDSerie(SbConstants.eSubTipoDSerie.eAndata)
            If (ReteColl_DSer IsNot Nothing) Then bOkColL3 = ReteColl_DSer.AzzeraCalcoli(bAlsoDiametri)
            Dim ReteColl_DSerRit = CercaReteDSerie(SbConstants.eSubTipoDSerie.eRitorno)
            ' The reset call sits before AndAlso, so the D-serie Ritorno network is reset even
            ' when the D-serie Andata reset failed. Swapping the operands would short-circuit and
            ' skip it. bOkColL3 ends True only if both succeeded.
            If (ReteColl_DSerRit IsNot Nothing) Then bOkColL3 = ReteColl_DSerRit.AzzeraCalcoli(bAlsoDiametri) AndAlso bOkColL3
            '
            AzzeraCalcoli = If(Not bOkColl2subAbbin OrElse Not bOkColL2, False, bOkColL3)
            If (AzzeraCalcoli = True) Then
                ' Rete di Andata 
                ' ==============================================
                Dim ReteColl_Andata = CercaReteRete(SbConstants.eTipoRete.eAndata)
                ' 
                If (ReteColl_Andata IsNot Nothing) Then AzzeraCalcoli = ReteColl_Andata.AzzeraCalcoli(bAlsoDiametri)
                If (AzzeraCalcoli = True) Then
                    ' Rete di Ritorno (oppure Unica )
                    ' ==============================================
                    Dim ReteColl_Ritorno = CercaReteRete(SbConstants.eTipoRete.eRitorno)
                    ' With both main networks present, the final result is Ritorno's reset result,
                    ' because Andata already had to succeed to get here.
                    If (ReteColl_Ritorno IsNot Nothing) Then AzzeraCalcoli = ReteColl_Ritorno.AzzeraCalcoli(bAlsoDiametri)
                End If
            End If
        End Function
        '
        ' ------------------------------------------------
        ' 11-03-19 .. Funzione PRINCIPALE per dimensionamento RETI
        ' ------------------------------------------------
        Public Function DimensionaReti(ByVal tubazioniManager As ArchivioTubazioniManager) As Boolean
            ' Sizing starts from a reset with bAlsoDiametri True, unlike CalcolaReti. A failed
            ' reset returns False before any DimensionaTubi call.
            DimensionaReti = False
            '
            ' Azzera calcoli
            DimensionaReti = AzzeraCalcoli(True)
            '
            If (DimensionaReti = True) Then
                Dim bOkColL2 As Boolean = True          ' flag 'ok' collegamento B-Serie
                Dim bOkColL3 As Boolean = True          ' flag 'ok' collegamento D.Serie
                Dim bOkColl2subAbbin As Boolean = True  ' flag 'ok' subReteCollB abbin
                '
                ' ===============================================
                Dim ReteColl_BAb = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BAbbin)
                ' Every DimensionaTubi call gets the same mDpLineare and tubazioniManager. All
                ' four connection networks are sized even if an earlier one fails, because their
                ' flags are combined only afterwards.
                If (ReteColl_BAb IsNot Nothing) Then bOkColl2subAbbin = ReteColl_BAb.DimensionaTubi(mDpLineare, tubazioniManager)
                Dim ReteColl_BSer = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BSerie)
                If (ReteColl_BSer IsNot Nothing) Then bOkColL2 = ReteColl_BSer.DimensionaTubi(mDpLineare, tubazioniManager)
                Dim ReteColl_DSer = CercaReteDSerie(SbConstants.eSubTipoDSerie.eAndata)
                If (ReteColl_DSer IsNot Nothing) Then bOkColL3 = ReteColl_DSer.DimensionaTubi(mDpLineare, tubazioniManager)
                Dim ReteColl_DSerRit = CercaReteDSerie(SbConstants.eSubTipoDSerie.eRitorno)
                ' As in AzzeraCalcoli, DimensionaTubi comes before AndAlso, so the D-serie Ritorno
                ' network is sized even if the D-serie Andata one failed.
                If (ReteColl_DSerRit IsNot Nothing) Then bOkColL3 = ReteColl_DSerRit.DimensionaTubi(mDpLineare, tubazioniManager) AndAlso bOkColL3
                '
                DimensionaReti = If(Not bOkColl2subAbbin OrElse Not bOkColL2, False, bOkColL3)
                If (DimensionaReti = True) Then
                    ' Rete di Andata 
                    ' ==============================================
                    Dim ReteColl_Andata = CercaReteRete(SbConstants.eTipoRete.eAndata)
                    ' 
                    If (ReteColl_Andata IsNot Nothing) Then DimensionaReti = ReteColl_Andata.DimensionaTubi(mDpLineare, tubazioniManager)
                    If (DimensionaReti = True) Then
                        ' Rete di Ritorno (oppure Unica )
                        ' ==============================================
                        Dim ReteColl_Ritorno = CercaReteRete(SbConstants.eTipoRete.eRitorno)
                        If (ReteColl_Ritorno IsNot Nothing) Then DimensionaReti = ReteColl_Ritorno.DimensionaTubi(mDpLineare, tubazioniManager)
                        ' The save runs only after every network was sized. It uses _sqLiteDBLav,
                        ' so CaricaReti or an earlier SalvaCalcoliTubazioni must already have
                        ' stored the working database.
                        If (DimensionaReti = True) Then
                            ' SALVA Nel DB di lavoro...
                            DimensionaReti = SalvaCalcoliTubazioni(_sqLiteDBLav)
                        End If
                    End If
                End If
            End If
        End Function
        '
        ' ------------------------------------------------
        ' 11-03-19 .. Funzione PRINCIPALE per CALCOLO RETI
        ' ------------------------------------------------
        Public Function CalcolaReti() As Boolean
            ' Follows DimensionaReti step by step, but resets with bAlsoDiametri False and runs
            ' CalcolaTubi, which takes neither mDpLineare nor tubazioniManager.
            CalcolaReti = False
            '
            ' Azzera calcoli
            CalcolaReti = AzzeraCalcoli(False)
            '
            If (CalcolaReti = True) Then
                ' Parto con  Reti di Andata e Ritorno. Se sono abbinate, una volta calcolata la Rete Unica, poi devo sommare le portate..
                Dim bOkColL2 As Boolean = True           ' flag 'ok' collegamento B-Serie
                Dim bOkColL3 As Boolean = True          ' flag 'ok' collegamento D.Serie
                Dim bOkColl2subAbbin As Boolean = True  ' flag 'ok' subReteCollB abbin
                '
                ' 04-09-23 .. modalità c#
                ' =================================================
                Dim ReteColl_BAb = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BAbbin)
                ' Flags keep their initial True when a connection network is missing, so an absent
                ' network does not block the rest.
                If (ReteColl_BAb IsNot Nothing) Then bOkColl2subAbbin = ReteColl_BAb.CalcolaTubi()
                Dim ReteColl_BSer = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BSerie)
                If (ReteColl_BSer IsNot Nothing) Then bOkColL2 = ReteColl_BSer.CalcolaTubi
                Dim ReteColl_DSer = CercaReteDSerie(SbConstants.eSubTipoDSerie.eAndata)
                If (ReteColl_DSer IsNot Nothing) Then bOkColL3 = ReteColl_DSer.CalcolaTubi()
                Dim ReteColl_DSerRit = CercaReteDSerie(SbConstants.eSubTipoDSerie.eRitorno)
                ' CalcolaTubi comes before AndAlso, so the D-serie Ritorno network is calculated
                ' even after a D-serie Andata failure.
                If (ReteColl_DSerRit IsNot Nothing) Then bOkColL3 = ReteColl_DSerRit.CalcolaTubi() AndAlso bOkColL3
                '
                CalcolaReti = If(Not (bOkColl2subAbbin) OrElse Not (bOkColL2), False, bOkColL3)
                If (CalcolaReti = True) Then
                    ' Rete di Andata 
                    ' ==============================================
                    Dim ReteColl_Andata = CercaReteRete(SbConstants.eTipoRete.eAndata)
                    ' 
                    If (ReteColl_Andata IsNot Nothing) Then CalcolaReti = ReteColl_Andata.CalcolaTubi()
                    If (CalcolaReti = True) Then
                        ' Rete di Ritorno ( o Rete Unica)
                        ' ==============================================
                        Dim ReteColl_Ritorno = CercaReteRete(SbConstants.eTipoRete.eRitorno)
                        If (ReteColl_Ritorno IsNot Nothing) Then CalcolaReti = ReteColl_Ritorno.CalcolaTubi()
                        ' The save happens only after Ritorno, or Andata when Ritorno is absent,
                        ' calculated successfully.
                        If (CalcolaReti = True) Then
                            ' SALVA Nel DB di lavoro...
                            CalcolaReti = SalvaCalcoliTubazioni(_sqLiteDBLav)
                        End If
                    End If
                End If
            End If
        End Function
        '
        '=========================================================================
        ' 11-03-19 .. Salvo nel DB di Lavoro dopo calcolo reti 
        ' - dati calcolo in DatiGenerali: portata e prevalenza pompa mandata
        ' - PORTATA e PREVALENZA ZONA (quella max lungo la rete..)
        '=========================================================================
        Public Function SalvaCalcoliTubazioni(sqLiteDBLav As SqlDatabaseProvider) As Boolean
            ' These totals start at 0. A missing Andata writes 0 for PortataPompa and
            ' PrevalenzaPompa_A, and a missing Ritorno writes 0 for PrevalenzaPompa_R.
            Dim PortPompa As Double = 0
            Dim PrevPompa_A As Double = 0
            Dim PrevPompa_R As Double = 0
            Dim ContH2OTot As Double = 0
            '
            _sqLiteDBLav = sqLiteDBLav
            ' Stays True when no network is loaded. Each later step runs only while it is still
            ' True, so the first failing network stops the saving of the rest and skips the
            ' UPDATE.
            SalvaCalcoliTubazioni = True        ' by Default...
            '
            Dim ReteColl_BAb = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BAbbin)
            If (ReteColl_BAb IsNot Nothing) Then
                SalvaCalcoliTubazioni = ReteColl_BAb.SalvaCalcoliTubazioni()
                If (SalvaCalcoliTubazioni = True) Then
                    ' ContH2ORete is added only for networks whose save succeeded. Example:
                    ' B-abbinati 3.2, Andata 14.8 and Ritorno 11.0 give ContH2OTot 29.0.
                    ContH2OTot = ContH2OTot + ReteColl_BAb.ContH2ORete
                End If
            End If
            If (SalvaCalcoliTubazioni = True) Then
                Dim ReteColl_BSer = CercaReteRete(SbConstants.eTipoRete.eCollegamento_BSerie)
                '
                If (ReteColl_BSer IsNot Nothing) Then
                    SalvaCalcoliTubazioni = ReteColl_BSer.SalvaCalcoliTubazioni()
                    If (SalvaCalcoliTubazioni = True) Then
                        ContH2OTot = ContH2OTot + ReteColl_BSer.ContH2ORete
                    End If
                End If
            End If
            If (SalvaCalcoliTubazioni = True) Then
                ' Looked up by subtype, so each D-serie network is saved and counted exactly once.
                Dim ReteColl_DSer = CercaReteDSerie(SbConstants.eSubTipoDSerie.eAndata)
                If (ReteColl_DSer IsNot Nothing) Then
                    SalvaCalcoliTubazioni = ReteColl_DSer.SalvaCalcoliTubazioni()
                    If (SalvaCalcoliTubazioni = True) Then
                        ContH2OTot = ContH2OTot + ReteColl_DSer.ContH2ORete
                    End If
                End If
            End If
            If (SalvaCalcoliTubazioni = True) Then
                Dim ReteColl_DSerRit = CercaReteDSerie(SbConstants.eSubTipoDSerie.eRitorno)
                If (ReteColl_DSerRit IsNot Nothing) Then
                    SalvaCalcoliTubazioni = ReteColl_DSerRit.SalvaCalcoliTubazioni()
                    If (SalvaCalcoliTubazioni = True) Then
                        ContH2OTot = ContH2OTot + ReteColl_DSerRit.ContH2ORete
                    End If
                End If
            End If

            If (SalvaCalcoliTubazioni = True) Then
                ' Rete di Andata 
                ' ==============================================
                Dim ReteColl_Andata = CercaReteRete(SbConstants.eTipoRete.eAndata)
                ' 
                If (ReteColl_Andata IsNot Nothing) Then
                    SalvaCalcoliTubazioni = ReteColl_Andata.SalvaCalcoliTubazioni()
                    If (SalvaCalcoliTubazioni = True) Then
                        ContH2OTot = ContH2OTot + ReteColl_Andata.ContH2ORete
                        '
                        PortPompa = ReteColl_Andata.PortataPompa
                        PrevPompa_A = ReteColl_Andata.PrevalenzaPompa
                    End If
                End If
                If (SalvaCalcoliTubazioni = True) Then
                    ' Rete di Ritorno (oppure Unica )
                    ' ==============================================
                    Dim ReteColl_Ritorno = CercaReteRete(SbConstants.eTipoRete.eRitorno)
                    If (ReteColl_Ritorno IsNot Nothing) Then
                        ' Ritorno is saved only after Andata succeeded, or directly when there is
                        ' no Andata network.
                        SalvaCalcoliTubazioni = ReteColl_Ritorno.SalvaCalcoliTubazioni()
                        If (SalvaCalcoliTubazioni = True) Then
                            ContH2OTot = ContH2OTot + ReteColl_Ritorno.ContH2ORete
                            '
                            PrevPompa_R = ReteColl_Ritorno.PrevalenzaPompa
                        End If
                    End If
                End If
            End If
            If (SalvaCalcoliTubazioni = True) Then
                Dim nRecUpd As Integer = 0
                Dim Sql As String

                ' The statement has no WHERE clause, so it sets these four columns on every row of
                ' DatiGenerali. Each value is converted with ToString and then passed through
                ' modUtils.Float2SQL before being concatenated.
                Sql = "UPDATE DatiGenerali SET PortataPompa = " & modUtils.Float2SQL(PortPompa.ToString) &
                        ", PrevalenzaPompa_A = " & modUtils.Float2SQL(PrevPompa_A.ToString) &
                        ", PrevalenzaPompa_R = " & modUtils.Float2SQL(PrevPompa_R.ToString) &
                        ", ContH2OTot = " & modUtils.Float2SQL(ContH2OTot.ToString)

                ' The outcome of ExecuteNonQuery becomes the method's result, so a failing UPDATE
                ' returns False even though every network was saved.
                SalvaCalcoliTubazioni = _sqLiteDBLav.ExecuteNonQuery(Sql, nRecUpd)
            End If
        End Function
    End Class
End Namespace
