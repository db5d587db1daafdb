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

        '''<summary>
        '''  Looks up a localized string similar to Salvare le modifiche?.
        '''</summary>
        Friend ReadOnly Property strAskForSaving() As String
            Get
                Return ResourceManager.GetString("strAskForSaving", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Annulla.
        '''</summary>
        Friend ReadOnly Property strBtnDelete() As String
            Get
                Return ResourceManager.GetString("strBtnDelete", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Zona.
        '''</summary>
        Friend ReadOnly Property strCol_Text_Zona() As String
            Get
                Return ResourceManager.GetString("strCol_Text_Zona", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Zona dell'edificio.
        '''</summary>
        Friend ReadOnly Property strCol_Text_ZonaExt() As String
            Get
                Return ResourceManager.GetString("strCol_Text_ZonaExt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Accessorio.
        '''</summary>
        Friend ReadOnly Property strColZoneDettAccessory() As String
            Get
                Return ResourceManager.GetString("strColZoneDettAccessory", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Quantità.
        '''</summary>
        Friend ReadOnly Property strColZoneDettQuantity() As String
            Get
                Return ResourceManager.GetString("strColZoneDettQuantity", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to U.M..
        '''</summary>
        Friend ReadOnly Property strColZoneDettUnits() As String
            Get
                Return ResourceManager.GetString("strColZoneDettUnits", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La resa delle linee è inferiore al fabbisogno della zona.\nProcedere comunque?.
        '''</summary>
        Friend ReadOnly Property strErr_EmissionTooLow() As String
            Get
                Return ResourceManager.GetString("strErr_EmissionTooLow", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Errore durante l'invio del messaggio.
        '''</summary>
        Friend ReadOnly Property strErr_SendingEmail() As String
            Get
                Return ResourceManager.GetString("strErr_SendingEmail", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Le sottozone non coprono tutta la zona: lo spazio restante sarà dimensionato con il passo minimo.\nProcedere comunque?.
        '''</summary>
        Friend ReadOnly Property strErr_SubzonesSmall() As String
            Get
                Return ResourceManager.GetString("strErr_SubzonesSmall", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La temperatura di mandata è troppo bassa..
        '''</summary>
        Friend ReadOnly Property strErr_SuppyTemTooLow() As String
            Get
                Return ResourceManager.GetString("strErr_SuppyTemTooLow", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Impossibile creare il database del progetto..
        '''</summary>
        Friend ReadOnly Property strErr_Text_CreazioneDB() As String
            Get
                Return ResourceManager.GetString("strErr_Text_CreazioneDB", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Definire almeno uno sconto..
        '''</summary>
        Friend ReadOnly Property strErr_Text_DefineAtLeastOneDiscount() As String
            Get
                Return ResourceManager.GetString("strErr_Text_DefineAtLeastOneDiscount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Errore nella creazione del progetto dell'input grafico..
        '''</summary>
        Friend ReadOnly Property strErr_Text_ErroreCreazioneProgetto() As String
            Get
                Return ResourceManager.GetString("strErr_Text_ErroreCreazioneProgetto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Eseguire il ricalcolo per poter uscire..
        '''</summary>
        Friend ReadOnly Property strErr_Text_EseguireRicalcoloPerPoterUscire() As String
            Get
                Return ResourceManager.GetString("strErr_Text_EseguireRicalcoloPerPoterUscire", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Impossibile eseguire il calcolo: definire il fabbisogno e l'altezza della zona..
        '''</summary>
        Friend ReadOnly Property strErr_Text_ImpossibileEseguireCalcolo_Fabb_Altezza() As String
            Get
                Return ResourceManager.GetString("strErr_Text_ImpossibileEseguireCalcolo_Fabb_Altezza", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Impossibile eseguire il calcolo: definire la temperatura di mandata e il salto termico nei dati generali..
        '''</summary>
        Friend ReadOnly Property strErr_Text_ImpossibileEseguireCalcolo_Temp_SaltoTermico() As String
            Get
                Return ResourceManager.GetString("strErr_Text_ImpossibileEseguireCalcolo_Temp_SaltoTermico", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Errore durante il salvataggio del progetto..
        '''</summary>
        Friend ReadOnly Property strErr_Text_SalvataggioProgetto() As String
            Get
                Return ResourceManager.GetString("strErr_Text_SalvataggioProgetto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Selezionare almeno un argomento..
        '''</summary>
        Friend ReadOnly Property strErr_Text_SelectAtLeastOneArgument() As String
            Get
                Return ResourceManager.GetString("strErr_Text_SelectAtLeastOneArgument", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Indicare il nome del file da esportare..
        '''</summary>
        Friend ReadOnly Property strErr_Text_SelectFileNameToExport() As String
            Get
                Return ResourceManager.GetString("strErr_Text_SelectFileNameToExport", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Attenzione.
        '''</summary>
        Friend ReadOnly Property strErr_Warning() As String
            Get
                Return ResourceManager.GetString("strErr_Warning", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Versione .
        '''</summary>
        Friend ReadOnly Property strInfoAppVersion() As String
            Get
                Return ResourceManager.GetString("strInfoAppVersion", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Listino aggiornato al .
        '''</summary>
        Friend ReadOnly Property strInfoListVersion() As String
            Get
                Return ResourceManager.GetString("strInfoListVersion", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Altezza.
        '''</summary>
        Friend ReadOnly Property strLab_Altezza() As String
            Get
                Return ResourceManager.GetString("strLab_Altezza", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Arancione.
        '''</summary>
        Friend ReadOnly Property strLab_Arancione() As String
            Get
                Return ResourceManager.GetString("strLab_Arancione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Calcolo dell'impianto in corso....
        '''</summary>
        Friend ReadOnly Property strLab_CalcoloImpiantoProg() As String
            Get
                Return ResourceManager.GetString("strLab_CalcoloImpiantoProg", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Batteria.
        '''</summary>
        Friend ReadOnly Property strLab_CoilMaterial() As String
            Get
                Return ResourceManager.GetString("strLab_CoilMaterial", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Collegamento.
        '''</summary>
        Friend ReadOnly Property strLab_Collegamento() As String
            Get
                Return ResourceManager.GetString("strLab_Collegamento", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Contenuto d'acqua.
        '''</summary>
        Friend ReadOnly Property strLab_ContenutoAcqua() As String
            Get
                Return ResourceManager.GetString("strLab_ContenutoAcqua", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Contenuto d'acqua.
        '''</summary>
        Friend ReadOnly Property strLab_ContH2O() As String
            Get
                Return ResourceManager.GetString("strLab_ContH2O", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Continua.
        '''</summary>
        Friend ReadOnly Property strLab_Continua() As String
            Get
                Return ResourceManager.GetString("strLab_Continua", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to dd/MM/yyyy.
        '''</summary>
        Friend ReadOnly Property strLab_DateFormat() As String
            Get
                Return ResourceManager.GetString("strLab_DateFormat", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Descrizione.
        '''</summary>
        Friend ReadOnly Property strLab_Descrizione() As String
            Get
                Return ResourceManager.GetString("strLab_Descrizione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Descrizione del locale.
        '''</summary>
        Friend ReadOnly Property strLab_DescrizioneLocale() As String
            Get
                Return ResourceManager.GetString("strLab_DescrizioneLocale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dp bilanciamento.
        '''</summary>
        Friend ReadOnly Property strLab_DpBil() As String
            Get
                Return ResourceManager.GetString("strLab_DpBil", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dp accidentali.
        '''</summary>
        Friend ReadOnly Property strLab_DpCurve() As String
            Get
                Return ResourceManager.GetString("strLab_DpCurve", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dp terminale.
        '''</summary>
        Friend ReadOnly Property strLab_DpTerminale() As String
            Get
                Return ResourceManager.GetString("strLab_DpTerminale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dp tratto.
        '''</summary>
        Friend ReadOnly Property strLab_DpTratto() As String
            Get
                Return ResourceManager.GetString("strLab_DpTratto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Dp a valle.
        '''</summary>
        Friend ReadOnly Property strLab_DpValle() As String
            Get
                Return ResourceManager.GetString("strLab_DpValle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Fabbisogno.
        '''</summary>
        Friend ReadOnly Property strLab_Fabbisogno() As String
            Get
                Return ResourceManager.GetString("strLab_Fabbisogno", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Giallo.
        '''</summary>
        Friend ReadOnly Property strLab_Giallo() As String
            Get
                Return ResourceManager.GetString("strLab_Giallo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to H max porta.
        '''</summary>
        Friend ReadOnly Property strLab_HPortaAerot() As String
            Get
                Return ResourceManager.GetString("strLab_HPortaAerot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Larghezza.
        '''</summary>
        Friend ReadOnly Property strLab_Larghezza() As String
            Get
                Return ResourceManager.GetString("strLab_Larghezza", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Livello sonoro.
        '''</summary>
        Friend ReadOnly Property strLab_LivSonoroAerot() As String
            Get
                Return ResourceManager.GetString("strLab_LivSonoroAerot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to L max porta.
        '''</summary>
        Friend ReadOnly Property strLab_LPortaAerot() As String
            Get
                Return ResourceManager.GetString("strLab_LPortaAerot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to m.
        '''</summary>
        Friend ReadOnly Property strLab_M() As String
            Get
                Return ResourceManager.GetString("strLab_M", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Modello.
        '''</summary>
        Friend ReadOnly Property strLab_Modello() As String
            Get
                Return ResourceManager.GetString("strLab_Modello", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Poli motore.
        '''</summary>
        Friend ReadOnly Property strLab_MotorPolarity() As String
            Get
                Return ResourceManager.GetString("strLab_MotorPolarity", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Nodo finale.
        '''</summary>
        Friend ReadOnly Property strLab_NodoFinale() As String
            Get
                Return ResourceManager.GetString("strLab_NodoFinale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Nodo iniziale.
        '''</summary>
        Friend ReadOnly Property strLab_NodoIniziale() As String
            Get
                Return ResourceManager.GetString("strLab_NodoIniziale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Numero.
        '''</summary>
        Friend ReadOnly Property strLab_Numero() As String
            Get
                Return ResourceManager.GetString("strLab_Numero", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to N. linea.
        '''</summary>
        Friend ReadOnly Property strLab_NumeroLinea() As String
            Get
                Return ResourceManager.GetString("strLab_NumeroLinea", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Orientamento.
        '''</summary>
        Friend ReadOnly Property strLab_Orientamento() As String
            Get
                Return ResourceManager.GetString("strLab_Orientamento", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cartella in cui esportare le piante.
        '''</summary>
        Friend ReadOnly Property strLab_PercorsoPiante() As String
            Get
                Return ResourceManager.GetString("strLab_PercorsoPiante", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Piano.
        '''</summary>
        Friend ReadOnly Property strLab_Piano() As String
            Get
                Return ResourceManager.GetString("strLab_Piano", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Portata.
        '''</summary>
        Friend ReadOnly Property strLab_Portata() As String
            Get
                Return ResourceManager.GetString("strLab_Portata", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Portata aria.
        '''</summary>
        Friend ReadOnly Property strLab_PortataAria() As String
            Get
                Return ResourceManager.GetString("strLab_PortataAria", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Potenza fornita.
        '''</summary>
        Friend ReadOnly Property strLab_PotFornita() As String
            Get
                Return ResourceManager.GetString("strLab_PotFornita", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Potenza sufficiente.
        '''</summary>
        Friend ReadOnly Property strLab_PotSufficiente() As String
            Get
                Return ResourceManager.GetString("strLab_PotSufficiente", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Resa.
        '''</summary>
        Friend ReadOnly Property strLab_Resa() As String
            Get
                Return ResourceManager.GetString("strLab_Resa", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tipo andata/ritorno.
        '''</summary>
        Friend ReadOnly Property strLab_RoundTripType() As String
            Get
                Return ResourceManager.GetString("strLab_RoundTripType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Superficie.
        '''</summary>
        Friend ReadOnly Property strLab_Superficie() As String
            Get
                Return ResourceManager.GetString("strLab_Superficie", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Temperatura.
        '''</summary>
        Friend ReadOnly Property strLab_Temperature() As String
            Get
                Return ResourceManager.GetString("strLab_Temperature", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Percentuale totale.
        '''</summary>
        Friend ReadOnly Property strLab_TotPercent() As String
            Get
                Return ResourceManager.GetString("strLab_TotPercent", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Volume totale.
        '''</summary>
        Friend ReadOnly Property strLab_TotVolume() As String
            Get
                Return ResourceManager.GetString("strLab_TotVolume", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Velocità.
        '''</summary>
        Friend ReadOnly Property strLab_Velocita() As String
            Get
                Return ResourceManager.GetString("strLab_Velocita", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Verde acqua.
        '''</summary>
        Friend ReadOnly Property strLab_VerdeAcqua() As String
            Get
                Return ResourceManager.GetString("strLab_VerdeAcqua", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Zona.
        '''</summary>
        Friend ReadOnly Property strLab_ZonaEdificio() As String
            Get
                Return ResourceManager.GetString("strLab_ZonaEdificio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Nessuna sottozona definita.
        '''</summary>
        Friend ReadOnly Property strMsgNoSubzone() As String
            Get
                Return ResourceManager.GetString("strMsgNoSubzone", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Il progetto è stato modificato..
        '''</summary>
        Friend ReadOnly Property strProjectModified() As String
            Get
                Return ResourceManager.GetString("strProjectModified", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cancellare l'unità di sbarramento selezionata?.
        '''</summary>
        Friend ReadOnly Property strQuest_Text_CancellareAerotermoSelezionato() As String
            Get
                Return ResourceManager.GetString("strQuest_Text_CancellareAerotermoSelezionato", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cancellare le termostrisce presenti nella zona?.
        '''</summary>
        Friend ReadOnly Property strQuest_Text_CancellareTermostriscePresenti() As String
            Get
                Return ResourceManager.GetString("strQuest_Text_CancellareTermostriscePresenti", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cancellare la termostriscia selezionata?.
        '''</summary>
        Friend ReadOnly Property strQuest_Text_CancellareTermostrisciaSelezionata() As String
            Get
                Return ResourceManager.GetString("strQuest_Text_CancellareTermostrisciaSelezionata", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cancellare la zona selezionata?.
        '''</summary>
        Friend ReadOnly Property strQuest_Text_CancellareZonaSelezionata() As String
            Get
                Return ResourceManager.GetString("strQuest_Text_CancellareZonaSelezionata", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Procedere senza salvare i dati modificati?.
        '''</summary>
        Friend ReadOnly Property strQuest_Text_ProcedereNoSalvareDatiConfiguratoriModificati() As String
            Get
                Return ResourceManager.GetString("strQuest_Text_ProcedereNoSalvareDatiConfiguratoriModificati", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Salvare i dati modificati?.
        '''</summary>
        Friend ReadOnly Property strQuest_Text_SalvareDatiConfiguraoteModificati() As String
            Get
                Return ResourceManager.GetString("strQuest_Text_SalvareDatiConfiguraoteModificati", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Eseguire il calcolo dell'impianto?.
        '''</summary>
        Friend ReadOnly Property strQuestConfirmCalcolo() As String
            Get
                Return ResourceManager.GetString("strQuestConfirmCalcolo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Iniziare la prima linea con la mandata?.
        '''</summary>
        Friend ReadOnly Property strQuestStartwithSupply() As String
            Get
                Return ResourceManager.GetString("strQuestStartwithSupply", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Mandata con attacco in basso?.
        '''</summary>
        Friend ReadOnly Property strQuestSupplyConnDown() As String
            Get
                Return ResourceManager.GetString("strQuestSupplyConnDown", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Mandata con attacco a sinistra?.
        '''</summary>
        Friend ReadOnly Property strQuestSupplyConnLeft() As String
            Get
                Return ResourceManager.GetString("strQuestSupplyConnLeft", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Attenzione.
        '''</summary>
        Friend ReadOnly Property strQuestWar_Titolo_Attenzione() As String
            Get
                Return ResourceManager.GetString("strQuestWar_Titolo_Attenzione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Il calcolo dell'impianto non è riuscito..
        '''</summary>
        Friend ReadOnly Property strTxt_CalcERR() As String
            Get
                Return ResourceManager.GetString("strTxt_CalcERR", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Calcolo dell'impianto eseguito..
        '''</summary>
        Friend ReadOnly Property strTxt_CalcOK() As String
            Get
                Return ResourceManager.GetString("strTxt_CalcOK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Classe.
        '''</summary>
        Friend ReadOnly Property strTxt_ClasseAerot() As String
            Get
                Return ResourceManager.GetString("strTxt_ClasseAerot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Grandezza.
        '''</summary>
        Friend ReadOnly Property strTxt_GrandezzaAerot() As String
            Get
                Return ResourceManager.GetString("strTxt_GrandezzaAerot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to aerotermo.
        '''</summary>
        Friend ReadOnly Property strTxt_LCAerotermo() As String
            Get
                Return ResourceManager.GetString("strTxt_LCAerotermo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Rango.
        '''</summary>
        Friend ReadOnly Property strTxt_RangoAerot() As String
            Get
                Return ResourceManager.GetString("strTxt_RangoAerot", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Rete di .
        '''</summary>
        Friend ReadOnly Property strTxt_ReteDiPrefix() As String
            Get
                Return ResourceManager.GetString("strTxt_ReteDiPrefix", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to .
        '''</summary>
        Friend ReadOnly Property strTxt_ReteDiSuffix() As String
            Get
                Return ResourceManager.GetString("strTxt_ReteDiSuffix", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Il ricalcolo dell'impianto non è riuscito..
        '''</summary>
        Friend ReadOnly Property strTxt_RiCalcERR() As String
            Get
                Return ResourceManager.GetString("strTxt_RiCalcERR", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Ricalcolo dell'impianto eseguito..
        '''</summary>
        Friend ReadOnly Property strTxt_RiCalcOK() As String
            Get
                Return ResourceManager.GetString("strTxt_RiCalcOK", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tratti (.
        '''</summary>
        Friend ReadOnly Property strTxt_TrattiPrefix() As String
            Get
                Return ResourceManager.GetString("strTxt_TrattiPrefix", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to ).
        '''</summary>
        Friend ReadOnly Property strTxt_TrattiSuffix() As String
            Get
                Return ResourceManager.GetString("strTxt_TrattiSuffix", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Creazione del progetto....
        '''</summary>
        Friend ReadOnly Property strTxtCreatingPrj() As String
            Get
                Return ResourceManager.GetString("strTxtCreatingPrj", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Fabbisogno totale delle zone.
        '''</summary>
        Friend ReadOnly Property strTxtFabbTotZone() As String
            Get
                Return ResourceManager.GetString("strTxtFabbTotZone", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Apertura del progetto....
        '''</summary>
        Friend ReadOnly Property strTxtOpeningPrj() As String
            Get
                Return ResourceManager.GetString("strTxtOpeningPrj", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Lunghezza strisce.
        '''</summary>
        Friend ReadOnly Property strTxtPanelsLength() As String
            Get
                Return ResourceManager.GetString("strTxtPanelsLength", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Percentuale.
        '''</summary>
        Friend ReadOnly Property strTxtPercentuale() As String
            Get
                Return ResourceManager.GetString("strTxtPercentuale", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Percentuale totale delle zone.
        '''</summary>
        Friend ReadOnly Property strTxtPercTotZone() As String
            Get
                Return ResourceManager.GetString("strTxtPercTotZone", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Lunghezza sottozona.
        '''</summary>
        Friend ReadOnly Property strTxtSubzoneLength() As String
            Get
                Return ResourceManager.GetString("strTxtSubzoneLength", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Sottozona.
        '''</summary>
        Friend ReadOnly Property strTxtSubzoneNumber() As String
            Get
                Return ResourceManager.GetString("strTxtSubzoneNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tubazione.
        '''</summary>
        Friend ReadOnly Property strValTubazione() As String
            Get
                Return ResourceManager.GetString("strValTubazione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La zona non è disegnata nell'input grafico..
        '''</summary>
        Friend ReadOnly Property strWar_ErrZoneinIGA() As String
            Get
                Return ResourceManager.GetString("strWar_ErrZoneinIGA", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Il progetto è stato salvato con una versione più recente del programma.\nAprirlo comunque?.
        '''</summary>
        Friend ReadOnly Property strWar_PrjVersionTooRecent() As String
            Get
                Return ResourceManager.GetString("strWar_PrjVersionTooRecent", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Impossibile creare la termostriscia..
        '''</summary>
        Friend ReadOnly Property strWar_Text_CreazioneTermostriscia() As String
            Get
                Return ResourceManager.GetString("strWar_Text_CreazioneTermostriscia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Impossibile creare la zona..
        '''</summary>
        Friend ReadOnly Property strWar_Text_CreazioneZona() As String
            Get
                Return ResourceManager.GetString("strWar_Text_CreazioneZona", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La lingua sarà cambiata al prossimo avvio.\nRiavviare ora il programma?.
        '''</summary>
        Friend ReadOnly Property strWar_Text_LanguageChanged_Restart() As String
            Get
                Return ResourceManager.GetString("strWar_Text_LanguageChanged_Restart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La lunghezza di ogni linea deve essere almeno .
        '''</summary>
        Friend ReadOnly Property strWar_Text_LunghezzaLineaTrmsNulla() As String
            Get
                Return ResourceManager.GetString("strWar_Text_LunghezzaLineaTrmsNulla", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La lunghezza supera il massimo ammesso per le termostrisce di tipo B..
        '''</summary>
        Friend ReadOnly Property strWar_Text_LunghezzaMaxTipoB() As String
            Get
                Return ResourceManager.GetString("strWar_Text_LunghezzaMaxTipoB", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La lunghezza supera il massimo ammesso per le termostrisce di tipo D..
        '''</summary>
        Friend ReadOnly Property strWar_Text_LunghezzaMaxTipoD() As String
            Get
                Return ResourceManager.GetString("strWar_Text_LunghezzaMaxTipoD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Lunghezza della termostriscia non corretta. Lunghezza massima: .
        '''</summary>
        Friend ReadOnly Property strWar_Text_LunghezzaTermostrisciaNonCorretto() As String
            Get
                Return ResourceManager.GetString("strWar_Text_LunghezzaTermostrisciaNonCorretto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Nessun modello di termostriscia adatto ai dati della zona..
        '''</summary>
        Friend ReadOnly Property strWar_Text_NessunModelloTSIndividuato() As String
            Get
                Return ResourceManager.GetString("strWar_Text_NessunModelloTSIndividuato", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Problemi nel ricalcolo delle linee della termostriscia..
        '''</summary>
        Friend ReadOnly Property strWar_Text_ProblemiRicalcoloLineeTS() As String
            Get
                Return ResourceManager.GetString("strWar_Text_ProblemiRicalcoloLineeTS", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Nella zona corrente non sono definite sottozone..
        '''</summary>
        Friend ReadOnly Property strWar_Text_SottozoneNonPresentiInZOnaCorrente() As String
            Get
                Return ResourceManager.GetString("strWar_Text_SottozoneNonPresentiInZOnaCorrente", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Verificare le misure della termostriscia..
        '''</summary>
        Friend ReadOnly Property strWar_Text_VerificareMisureTermostriscia() As String
            Get
                Return ResourceManager.GetString("strWar_Text_VerificareMisureTermostriscia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Non resta spazio nella zona per un'altra sottozona..
        '''</summary>
        Friend ReadOnly Property strWarn_NoSpaceLeft() As String
            Get
                Return ResourceManager.GetString("strWarn_NoSpaceLeft", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tutte le sottozone saranno cancellate e ridefinite dall'input grafico. Procedere?.
        '''</summary>
        Friend ReadOnly Property strWarnDeleteAllSubzones() As String
            Get
                Return ResourceManager.GetString("strWarnDeleteAllSubzones", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Le termostrisce della zona saranno cancellate. Procedere?.
        '''</summary>
        Friend ReadOnly Property strWarnDeletePanels() As String
            Get
                Return ResourceManager.GetString("strWarnDeletePanels", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cancellare la sottozona selezionata?.
        '''</summary>
        Friend ReadOnly Property strWarnDeleteSubzona() As String
            Get
                Return ResourceManager.GetString("strWarnDeleteSubzona", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Indicare una perdita di carico lineare maggiore di zero..
        '''</summary>
        Friend ReadOnly Property strWarnInvalidDpLin() As String
            Get
                Return ResourceManager.GetString("strWarnInvalidDpLin", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to L'incremento del fabbisogno non può essere negativo..
        '''</summary>
        Friend ReadOnly Property strWarnInvalidIncrFabb() As String
            Get
                Return ResourceManager.GetString("strWarnInvalidIncrFabb", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Selezionare una lingua..
        '''</summary>
        Friend ReadOnly Property strWarnSelectLanguage() As String
            Get
                Return ResourceManager.GetString("strWarnSelectLanguage", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Selezionare un listino..
        '''</summary>
        Friend ReadOnly Property strWarnSelectPriceList() As String
            Get
                Return ResourceManager.GetString("strWarnSelectPriceList", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Indicare la descrizione della zona..
        '''</summary>
        Friend ReadOnly Property strWarnZoneDescr() As String
            Get
                Return ResourceManager.GetString("strWarnZoneDescr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Indicare l'altezza della zona..
        '''</summary>
        Friend ReadOnly Property strWarnZoneHeight() As String
            Get
                Return ResourceManager.GetString("strWarnZoneHeight", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Il numero della zona deve essere compreso tra 1 e .
        '''</summary>
        Friend ReadOnly Property strWarnZoneNumber() As String
            Get
                Return ResourceManager.GetString("strWarnZoneNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Indicare la percentuale della zona..
        '''</summary>
        Friend ReadOnly Property strWarnZonePercentage() As String
            Get
                Return ResourceManager.GetString("strWarnZonePercentage", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Indicare il fabbisogno della zona..
        '''</summary>
        Friend ReadOnly Property strWarnZoneRequirement() As String
            Get
                Return ResourceManager.GetString("strWarnZoneRequirement", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Indicare la temperatura della zona..
        '''</summary>
        Friend ReadOnly Property strWarnZoneTemperature() As String
            Get
                Return ResourceManager.GetString("strWarnZoneTemperature", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La portata è inferiore al limite minimo di .
        '''</summary>
        Friend ReadOnly Property strWat_Text_PortataInferioreLimite_1() As String
            Get
                Return ResourceManager.GetString("strWat_Text_PortataInferioreLimite_1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to  kg/h..
        '''</summary>
        Friend ReadOnly Property strWat_Text_PortataInferioreLimite_2() As String
            Get
                Return ResourceManager.GetString("strWat_Text_PortataInferioreLimite_2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Add16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property altri_dati() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("altri_dati", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property arrow_next() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_next", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property arrow_prev() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_prev", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BAbb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BAbb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BSerie() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSerie", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property CollapseAllIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CollapseAllIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property collapseHz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("collapseHz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property copia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("copia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dati_accessori() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dati_accessori", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dati_generali() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dati_generali", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Dati_rete1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dati_rete1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dati_studio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dati_studio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Del16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Del16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DSerie() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DSerie", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property duplica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("duplica", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property elimina() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("elimina", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ElleliaLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ElleliaLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property esci1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("esci1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property expandAllIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expandAllIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property expandHz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("expandHz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Garrerel_SPLASH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Garrerel_SPLASH", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property impostazioni() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("impostazioni", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property informazioni() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("informazioni", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogFolder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogFolder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property manuale1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("manuale1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Misura16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Misura16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property nuovo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nuovo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PallGiallo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PallGiallo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PallRosso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PallRosso", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PallVerde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PallVerde", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SBBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SBBackground", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property VistaNE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VistaNE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property VistaNO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VistaNO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property VistaSE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VistaSE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property VistaSO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VistaSO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomAll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomAll", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomIn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomIn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomOut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomOut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property zoomUndo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoomUndo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ZoomW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZoomW", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Esportazione DXF non riuscita..
        '''</summary>
        Friend ReadOnly Property strErr_Text_EsportazioneDXF() As String
            Get
                Return ResourceManager.GetString("strErr_Text_EsportazioneDXF", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Stampa del disegno non riuscita..
        '''</summary>
        Friend ReadOnly Property strErr_Text_StampaDisegno() As String
            Get
                Return ResourceManager.GetString("strErr_Text_StampaDisegno", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Il report è stato salvato in:\n{0}\nNon è disponibile un programma per aprirlo..
        '''</summary>
        Friend ReadOnly Property strInfo_ReportNotOpened() As String
            Get
                Return ResourceManager.GetString("strInfo_ReportNotOpened", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to La portata è superiore al limite massimo di .
        '''</summary>
        Friend ReadOnly Property strWat_Text_PortataSuperioreLimite_1() As String
            Get
                Return ResourceManager.GetString("strWat_Text_PortataSuperioreLimite_1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to  kg/h..
        '''</summary>
        Friend ReadOnly Property strWat_Text_PortataSuperioreLimite_2() As String
            Get
                Return ResourceManager.GetString("strWat_Text_PortataSuperioreLimite_2", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
