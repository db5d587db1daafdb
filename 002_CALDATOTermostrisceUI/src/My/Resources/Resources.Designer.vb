Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CALDATO.Termostrisce.UI.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Calcolo secondo i volumi/ora.
        '''</summary>
        Friend ReadOnly Property sreLab_CalcoloSecondoVolumiOra() As String
            Get
                Return ResourceManager.GetString("sreLab_CalcoloSecondoVolumiOra", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Aria primaria estiva e invernale.
        '''</summary>
        Friend ReadOnly Property str_LabAriaPrimariaEstivaInvernale() As String
            Get
                Return ResourceManager.GetString("str_LabAriaPrimariaEstivaInvernale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Aria primaria invernale.
        '''</summary>
        Friend ReadOnly Property str_LabAriaPrimariaInvernale() As String
            Get
                Return ResourceManager.GetString("str_LabAriaPrimariaInvernale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Altro.
        '''</summary>
        Friend ReadOnly Property strLab_Altro() As String
            Get
                Return ResourceManager.GetString("strLab_Altro", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Archivi.
        '''</summary>
        Friend ReadOnly Property strLab_ArchiviUC() As String
            Get
                Return ResourceManager.GetString("strLab_ArchiviUC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Aria primaria.
        '''</summary>
        Friend ReadOnly Property strLab_AriaPrimaria() As String
            Get
                Return ResourceManager.GetString("strLab_AriaPrimaria", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bagni con o senza WC.
        '''</summary>
        Friend ReadOnly Property strLab_BagniConSenzaWC() As String
            Get
                Return ResourceManager.GetString("strLab_BagniConSenzaWC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bagno.
        '''</summary>
        Friend ReadOnly Property strLab_Bagno() As String
            Get
                Return ResourceManager.GetString("strLab_Bagno", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to bocchetta.
        '''</summary>
        Friend ReadOnly Property strLab_BocchettaLC() As String
            Get
                Return ResourceManager.GetString("strLab_BocchettaLC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bocchette.
        '''</summary>
        Friend ReadOnly Property strLab_Bocchette() As String
            Get
                Return ResourceManager.GetString("strLab_Bocchette", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bocchette utente.
        '''</summary>
        Friend ReadOnly Property strLab_BocchetteUser() As String
            Get
                Return ResourceManager.GetString("strLab_BocchetteUser", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Camera da letto.
        '''</summary>
        Friend ReadOnly Property strLab_CameraDaLetto() As String
            Get
                Return ResourceManager.GetString("strLab_CameraDaLetto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Centro elaborazione dati.
        '''</summary>
        Friend ReadOnly Property strLab_CentroElaborazioneDati() As String
            Get
                Return ResourceManager.GetString("strLab_CentroElaborazioneDati", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Circolare.
        '''</summary>
        Friend ReadOnly Property strLab_Circolare() As String
            Get
                Return ResourceManager.GetString("strLab_Circolare", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Croce.
        '''</summary>
        Friend ReadOnly Property strLab_Croce() As String
            Get
                Return ResourceManager.GetString("strLab_Croce", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Croce di diramazione.
        '''</summary>
        Friend ReadOnly Property strLab_CroceDiramamzione() As String
            Get
                Return ResourceManager.GetString("strLab_CroceDiramamzione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Croce con passaggio diritto.
        '''</summary>
        Friend ReadOnly Property strLab_CrocePassaggioDritto() As String
            Get
                Return ResourceManager.GetString("strLab_CrocePassaggioDritto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Croci.
        '''</summary>
        Friend ReadOnly Property strLab_Croci() As String
            Get
                Return ResourceManager.GetString("strLab_Croci", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Croci di diramazione.
        '''</summary>
        Friend ReadOnly Property strLab_CrociDiramazione() As String
            Get
                Return ResourceManager.GetString("strLab_CrociDiramazione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Croci con passaggio diritto.
        '''</summary>
        Friend ReadOnly Property strLab_CrociPassaggiDiritti() As String
            Get
                Return ResourceManager.GetString("strLab_CrociPassaggiDiritti", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cucina / angolo cottura.
        '''</summary>
        Friend ReadOnly Property strLab_CucinaAngoloCottura() As String
            Get
                Return ResourceManager.GetString("strLab_CucinaAngoloCottura", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cucine.
        '''</summary>
        Friend ReadOnly Property strLab_Cucine() As String
            Get
                Return ResourceManager.GetString("strLab_Cucine", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Curva.
        '''</summary>
        Friend ReadOnly Property strLab_Curva() As String
            Get
                Return ResourceManager.GetString("strLab_Curva", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Curve.
        '''</summary>
        Friend ReadOnly Property strLab_Curve() As String
            Get
                Return ResourceManager.GetString("strLab_Curve", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dimensionamento all'ora di massimo carico dei locali.
        '''</summary>
        Friend ReadOnly Property strLab_DimensionamentoOraMaxCaricoLocali() As String
            Get
                Return ResourceManager.GetString("strLab_DimensionamentoOraMaxCaricoLocali", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dimensionamento all'ora di massimo carico della zona.
        '''</summary>
        Friend ReadOnly Property strLab_DimensionamentoOraMaxCaricoZona() As String
            Get
                Return ResourceManager.GetString("strLab_DimensionamentoOraMaxCaricoZona", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dimensioni canali.
        '''</summary>
        Friend ReadOnly Property strLab_DimensioniCanali() As String
            Get
                Return ResourceManager.GetString("strLab_DimensioniCanali", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DIN 1946-6.
        '''</summary>
        Friend ReadOnly Property strLab_DIN19466() As String
            Get
                Return ResourceManager.GetString("strLab_DIN19466", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to diramazione.
        '''</summary>
        Friend ReadOnly Property strLab_DiramazioneLW() As String
            Get
                Return ResourceManager.GetString("strLab_DiramazioneLW", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Diramazione.
        '''</summary>
        Friend ReadOnly Property strLab_DiramazioneUC() As String
            Get
                Return ResourceManager.GetString("strLab_DiramazioneUC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Diramazioni.
        '''</summary>
        Friend ReadOnly Property strLab_Diramazioni() As String
            Get
                Return ResourceManager.GetString("strLab_Diramazioni", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Divergenza.
        '''</summary>
        Friend ReadOnly Property strLab_Divergenza() As String
            Get
                Return ResourceManager.GetString("strLab_Divergenza", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Divergenze e confluenze.
        '''</summary>
        Friend ReadOnly Property strLab_DivergenzeConfluenze() As String
            Get
                Return ResourceManager.GetString("strLab_DivergenzeConfluenze", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Griglie.
        '''</summary>
        Friend ReadOnly Property strLab_Griglie() As String
            Get
                Return ResourceManager.GetString("strLab_Griglie", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Griglie utente.
        '''</summary>
        Friend ReadOnly Property strLab_GriglieUser() As String
            Get
                Return ResourceManager.GetString("strLab_GriglieUser", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Inizio rete.
        '''</summary>
        Friend ReadOnly Property strLab_InizioRete() As String
            Get
                Return ResourceManager.GetString("strLab_InizioRete", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Inserimento portate note.
        '''</summary>
        Friend ReadOnly Property strLab_InserimentoPortateNote() As String
            Get
                Return ResourceManager.GetString("strLab_InserimentoPortateNote", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Lavanderia / ripostiglio.
        '''</summary>
        Friend ReadOnly Property strLab_LavanderiaRipostiglio() As String
            Get
                Return ResourceManager.GetString("strLab_LavanderiaRipostiglio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Locale doccia.
        '''</summary>
        Friend ReadOnly Property strLab_LocaleDoccia() As String
            Get
                Return ResourceManager.GetString("strLab_LocaleDoccia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Locale interrato riscaldato.
        '''</summary>
        Friend ReadOnly Property strLab_LocaleInterratoRiscaldato() As String
            Get
                Return ResourceManager.GetString("strLab_LocaleInterratoRiscaldato", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Sala riunioni.
        '''</summary>
        Friend ReadOnly Property strlab_LocaleRiunioni() As String
            Get
                Return ResourceManager.GetString("strlab_LocaleRiunioni", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Lunghezza.
        '''</summary>
        Friend ReadOnly Property strLab_Lunghezza() As String
            Get
                Return ResourceManager.GetString("strLab_Lunghezza", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Mandata e ripresa.
        '''</summary>
        Friend ReadOnly Property strLab_MandataRipresaUC() As String
            Get
                Return ResourceManager.GetString("strLab_MandataRipresaUC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Mandata.
        '''</summary>
        Friend ReadOnly Property strLab_MandataUC() As String
            Get
                Return ResourceManager.GetString("strLab_MandataUC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Materiale canali.
        '''</summary>
        Friend ReadOnly Property strLab_MaterialeCanali() As String
            Get
                Return ResourceManager.GetString("strLab_MaterialeCanali", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Materiale isolante.
        '''</summary>
        Friend ReadOnly Property strLab_MaterialeIsolante() As String
            Get
                Return ResourceManager.GetString("strLab_MaterialeIsolante", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Orizzontale, attacchi a destra.
        '''</summary>
        Friend ReadOnly Property strLab_OrientamentoTermos_HDX() As String
            Get
                Return ResourceManager.GetString("strLab_OrientamentoTermos_HDX", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Orizzontale, attacchi a sinistra.
        '''</summary>
        Friend ReadOnly Property strLab_OrientamentoTermos_HSX() As String
            Get
                Return ResourceManager.GetString("strLab_OrientamentoTermos_HSX", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Verticale, attacchi in basso.
        '''</summary>
        Friend ReadOnly Property strLab_OrientamentoTermos_VButtom() As String
            Get
                Return ResourceManager.GetString("strLab_OrientamentoTermos_VButtom", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Verticale, attacchi in alto.
        '''</summary>
        Friend ReadOnly Property strLab_OrientamentoTermos_VTop() As String
            Get
                Return ResourceManager.GetString("strLab_OrientamentoTermos_VTop", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Passaggi diritti.
        '''</summary>
        Friend ReadOnly Property strLab_PassaggiDiritti() As String
            Get
                Return ResourceManager.GetString("strLab_PassaggiDiritti", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Passaggio diritto.
        '''</summary>
        Friend ReadOnly Property strLab_PassaggioDiritto() As String
            Get
                Return ResourceManager.GetString("strLab_PassaggioDiritto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Perdita di carico costante.
        '''</summary>
        Friend ReadOnly Property strLab_PerditaCaricoCostante() As String
            Get
                Return ResourceManager.GetString("strLab_PerditaCaricoCostante", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to plenum.
        '''</summary>
        Friend ReadOnly Property strLab_PlenumLC() As String
            Get
                Return ResourceManager.GetString("strLab_PlenumLC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Plenum.
        '''</summary>
        Friend ReadOnly Property strLab_PlenumUC() As String
            Get
                Return ResourceManager.GetString("strLab_PlenumUC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Raccordi.
        '''</summary>
        Friend ReadOnly Property strLab_Raccordi() As String
            Get
                Return ResourceManager.GetString("strLab_Raccordi", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Recupero di pressione statica.
        '''</summary>
        Friend ReadOnly Property strLab_RecuperoStatica() As String
            Get
                Return ResourceManager.GetString("strLab_RecuperoStatica", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Residenziale.
        '''</summary>
        Friend ReadOnly Property strLab_Residenziale() As String
            Get
                Return ResourceManager.GetString("strLab_Residenziale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Rete a monte del plenum.
        '''</summary>
        Friend ReadOnly Property strLab_ReteMontePlenum() As String
            Get
                Return ResourceManager.GetString("strLab_ReteMontePlenum", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Rete a valle del plenum.
        '''</summary>
        Friend ReadOnly Property strLab_ReteVallePlenum() As String
            Get
                Return ResourceManager.GetString("strLab_ReteVallePlenum", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Rettangolare.
        '''</summary>
        Friend ReadOnly Property strLab_Rettangolare() As String
            Get
                Return ResourceManager.GetString("strLab_Rettangolare", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Ripresa.
        '''</summary>
        Friend ReadOnly Property strLab_RipresaUC() As String
            Get
                Return ResourceManager.GetString("strLab_RipresaUC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Soggiorno.
        '''</summary>
        Friend ReadOnly Property strLab_Salotto() As String
            Get
                Return ResourceManager.GetString("strLab_Salotto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Sauna / palestra.
        '''</summary>
        Friend ReadOnly Property strLab_SaunaPalestra() As String
            Get
                Return ResourceManager.GetString("strLab_SaunaPalestra", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Servizi.
        '''</summary>
        Friend ReadOnly Property strLab_Servizi() As String
            Get
                Return ResourceManager.GetString("strLab_Servizi", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to B abbinati.
        '''</summary>
        Friend ReadOnly Property strLab_TipoPosAttTermost_BAbbinati() As String
            Get
                Return ResourceManager.GetString("strLab_TipoPosAttTermost_BAbbinati", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to B lati opposti.
        '''</summary>
        Friend ReadOnly Property strLab_TipoPosAttTermost_BLatiOpposti() As String
            Get
                Return ResourceManager.GetString("strLab_TipoPosAttTermost_BLatiOpposti", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to B serie.
        '''</summary>
        Friend ReadOnly Property strLab_TipoPosAttTermost_BSerie() As String
            Get
                Return ResourceManager.GetString("strLab_TipoPosAttTermost_BSerie", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to D serie.
        '''</summary>
        Friend ReadOnly Property strLab_TipoPosAttTermost_DSerie() As String
            Get
                Return ResourceManager.GetString("strLab_TipoPosAttTermost_DSerie", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to D stesso lato.
        '''</summary>
        Friend ReadOnly Property strLab_TipoPosAttTermostriscia_DStessoLato() As String
            Get
                Return ResourceManager.GetString("strLab_TipoPosAttTermostriscia_DStessoLato", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tubi.
        '''</summary>
        Friend ReadOnly Property strLab_Tubi() As String
            Get
                Return ResourceManager.GetString("strLab_Tubi", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tutt'aria estiva.
        '''</summary>
        Friend ReadOnly Property strLab_TuttaAriaEstiva() As String
            Get
                Return ResourceManager.GetString("strLab_TuttaAriaEstiva", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tutt'aria invernale con portate estive.
        '''</summary>
        Friend ReadOnly Property strLab_TuttaAriaInvernaleConPortateEstive() As String
            Get
                Return ResourceManager.GetString("strLab_TuttaAriaInvernaleConPortateEstive", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tutt'aria invernale con portate proprie.
        '''</summary>
        Friend ReadOnly Property strLab_TuttaAriaInvernaleConPortateProprie() As String
            Get
                Return ResourceManager.GetString("strLab_TuttaAriaInvernaleConPortateProprie", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Uffici.
        '''</summary>
        Friend ReadOnly Property strLab_Uffici() As String
            Get
                Return ResourceManager.GetString("strLab_Uffici", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Uffici open space.
        '''</summary>
        Friend ReadOnly Property strLab_UfficiOpenSpace() As String
            Get
                Return ResourceManager.GetString("strLab_UfficiOpenSpace", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Uffici singoli.
        '''</summary>
        Friend ReadOnly Property strLab_UfficiSingoli() As String
            Get
                Return ResourceManager.GetString("strLab_UfficiSingoli", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to UNI 10339.
        '''</summary>
        Friend ReadOnly Property strLab_UNI1039() As String
            Get
                Return ResourceManager.GetString("strLab_UNI1039", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to unità di ventilazione.
        '''</summary>
        Friend ReadOnly Property strLab_UnitaVentilazioneLC() As String
            Get
                Return ResourceManager.GetString("strLab_UnitaVentilazioneLC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to WC.
        '''</summary>
        Friend ReadOnly Property strLab_WC() As String
            Get
                Return ResourceManager.GetString("strLab_WC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Collegamento B abbinati.
        '''</summary>
        Friend ReadOnly Property strTxt_TipoReteBAbbin() As String
            Get
                Return ResourceManager.GetString("strTxt_TipoReteBAbbin", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Collegamento B serie.
        '''</summary>
        Friend ReadOnly Property strTxt_TipoReteBSerie() As String
            Get
                Return ResourceManager.GetString("strTxt_TipoReteBSerie", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Collegamento D serie.
        '''</summary>
        Friend ReadOnly Property strTxt_TipoReteDSerie() As String
            Get
                Return ResourceManager.GetString("strTxt_TipoReteDSerie", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Mandata.
        '''</summary>
        Friend ReadOnly Property strTxt_TipoReteMandata() As String
            Get
                Return ResourceManager.GetString("strTxt_TipoReteMandata", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Ritorno.
        '''</summary>
        Friend ReadOnly Property strTxt_TipoReteRitorno() As String
            Get
                Return ResourceManager.GetString("strTxt_TipoReteRitorno", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to B abbinati.
        '''</summary>
        Friend ReadOnly Property strValBCoupled() As String
            Get
                Return ResourceManager.GetString("strValBCoupled", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to B lati opposti.
        '''</summary>
        Friend ReadOnly Property strValBOpposite() As String
            Get
                Return ResourceManager.GetString("strValBOpposite", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to B serie.
        '''</summary>
        Friend ReadOnly Property strValBSeries() As String
            Get
                Return ResourceManager.GetString("strValBSeries", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to D stesso lato.
        '''</summary>
        Friend ReadOnly Property strValDSameSide() As String
            Get
                Return ResourceManager.GetString("strValDSameSide", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to D serie.
        '''</summary>
        Friend ReadOnly Property strValDSeries() As String
            Get
                Return ResourceManager.GetString("strValDSeries", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
