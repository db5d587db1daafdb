' Gathers the application-wide definitions that the UI code shares: integer codes for forms, node
' types, archives, legends and command-bar items, numeric defaults and reference values, enums,
' and display labels read from the project resources. The labels are ReadOnly fields filled once
' when the module is first used. GetFormaIDFromDesc and GetFormaPrevalente convert between a shape
' label and its eFormaPrevalente code in both directions. A few small classes carry an ID, values
' and descriptions for menu items and combo boxes. At the end, utility functions cut a string at
' its first NUL, copy a directory tree, and list a grid's selected row indices. Apart from the
' ReadOnly label fields, the module holds no state.
Option Strict Off
Option Explicit On
#Region "Imports"
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Reflection
#End Region

Namespace Modules
''' <summary>
''' Members of a Module are Shared, so they can be used from anywhere in the project without naming
''' the module, although the functions below still qualify their own members with mdlGlobals.
''' </summary>
Public Module mdlGlobals

#Region "Constants"

    ''' <summary>
    ''' A Const is compiled into every place that uses it, so changing this literal takes effect
    ''' only when the referencing code is rebuilt.
    ''' </summary>
    Public Const PASSWORDSTAMPA_ECODOX As String = "<PRINT_PASSWORD>"

    'versione db
    Public Const PRJ_DB_VERSION_v3_0_0 As Integer = 1
    ''' <summary>
    ''' Schema markers for the project database: the current value is 2 and the older named one is
    ''' 1, so a stored value can be compared with PRJ_DB_VERSION to tell the two layouts apart.
    ''' </summary>
    Public Const PRJ_DB_VERSION As Integer = 2

    ''' <summary>
    ''' A bare file name with no folder; any code that opens it must add the directory.
    ''' </summary>
    Public Const DBArchivioUSR As String = "USFile.dat"

    'nomi immagini grafico risultati
    Public Const IMGGraphPressMand As String = "imgGraphPressMand.png"
    ''' <summary>
    ''' Bare file names for the two result graphs, with no path; whoever saves or loads them
    ''' supplies the folder.
    ''' </summary>
    Public Const IMGGraphPressRipr As String = "imgGraphPressRipr.png"
    'Archivi di sistema/utente
    Public Const ARCH_EC As Integer = 0
    ''' <summary>
    ''' The selectors are 0 and 1, the same numbers as eModalitaArchivio but not as eTipoArchivio,
    ''' which uses 1 and 2, so one must not be cast to another without mapping.
    ''' </summary>
    Public Const ARCH_UT As Integer = 1
    'Nome cartella immagini
    Public Const CartellaImmagini As String = "Immagini"

    'PASSWORD archivi
    Public Const PASSWORDARCHIVI As String = "<ARCHIVE_PASSWORD>"

    'lingua
    Public Const LANG_IT_it As String = "it_IT"

    'Id forms
    Public Const IdFrmGenerale As Integer = 1
    ''' <summary>
    ''' Form identifiers are grouped by hundreds: single digits for the main forms, 300 and 400s for
    ''' tabular and graphic input, 500s for result grids. Each is a plain Integer, so a new ID must
    ''' not reuse a number from another group.
    ''' </summary>
    Public Const IdFrmCalcoliTubi As Integer = 5
    Public Const idFrmRiepilogo As Integer = 8

    'input tabellare
    Public Const IdFrmInputGrafico As Integer = 300
    Public Const IdFrmConfigTabellare As Integer = 400
    Public Const IdFrmInputTratti As Integer = 401
    Public Const IdFrmInputNodi As Integer = 402

    'risultati
    Public Const idFrmRisultati_Tratti As Integer = 501
    Public Const idFrmRisultati_Zone As Integer = 502
    Public Const idFrmRisultati_USP As Integer = 503
    Public Const idFrmRisultati_Strisce As Integer = 504

    'nomi file ecodex
    Public Const DescFileNodiInterniNumber As String = "NUMINT"
    ''' <summary>
    ''' Fixed tokens. Unlike the labels further down they are not read from resources, so they stay
    ''' the same in every language.
    ''' </summary>
    Public Const DescFileApparecchiNumber As String = "NUMAPP"

    'show nodes or bocc numbers in network
    Public Const SHOWDb_BocchetteNumbers As Integer = 1
    ''' <summary>
    ''' The values are powers of two, so they can be combined with Or and tested with And: 1 Or 4 =
    ''' 5 turns on outlet numbers and legends, and 5 And 2 = 0 shows that node numbers are off.
    ''' </summary>
    Public Const SHOWDb_NodiNumbers As Integer = 2
    Public Const SHOWDb_Legende As Integer = 4

    'tipi nodo
    Public Const TIPONODO_UNKNOWN As Integer = -1
    ''' <summary>
    ''' -1 marks an unknown type. The network types use 1 to 5 and the internal and floor-change
    ''' nodes jump to 11 and 12. Only 1 to 5 have label fields in the Stringhe region.
    ''' </summary>
    Public Const TIPONODO_INIRETE As Integer = 1
    Public Const TIPONODO_DIRAMAZIONE As Integer = 2
    Public Const TIPONODO_UNITA_VENTILAZIONE As Integer = 3
    Public Const TIPONODO_BOCCHETTA As Integer = 4
    Public Const TIPONODO_PLENUM As Integer = 5
    Public Const TIPONODO_NODOINTERNO As Integer = 11
    Public Const TIPONODO_NODOCAMBIOPIANO As Integer = 12

    'rendimenti di default
    Public Const DEF_RENDIMENTO_VENT As Double = 0.6
    ''' <summary>
    ''' Default values for the efficiency inputs: the two efficiencies are fractions below 1, while
    ''' the duration is a whole number.
    ''' </summary>
    Public Const DEF_RENDIMENTO_MOTEL As Double = 0.85
    Public Const DEF_RENDIMENTO_COEFFMASS As Double = 1.6
    Public Const DEF_RENDIMENTO_DURATAIMP As Integer = 20

    'Valori per vincoli dimensionali
    Public Const _VINCOLO_NESSUNO As Integer = 0
    ''' <summary>
    ''' 0 means no constraint and 1 to 10 each name one kind of dimensional constraint, with no
    ''' gaps, so a new kind would take 11.
    ''' </summary>
    Public Const _VINCOLO_DIAM_TUBO As Integer = 1
    Public Const _VINCOLO_ANELLI_TUBO_FLEX As Integer = 2
    Public Const _VINCOLO_RIDUZIONE_TUBO As Integer = 3

    ''' <summary>
    ''' The numbering carries on from 3 in the block above; together the two blocks form one
    ''' sequence from 0 to 10.
    ''' </summary>
    Public Const _VINCOLO_RACCORDI_EPE As Integer = 4
    Public Const _VINCOLO_TERMINALE_VERT_FALD_TEGOLA_P As Integer = 5
    Public Const _VINCOLO_COLLARE_FISS As Integer = 6
    Public Const _VINCOLO_FALD_SCOSSALINA As Integer = 7
    Public Const _VINCOLO_RACCORDI_FLEX As Integer = 8
    Public Const _VINCOLO_RACCORDI_FLEX_BOCC_A_GRIGLIA As Integer = 9
    Public Const _VINCOLO_ANELLI_CURVE_SEMICIRCOLARI As Integer = 10

    'Valore Fisso Diametro Attacchi Plenum in mm..
    Public Const _DIAMETRO_FISSO_ATTACCHI_PLENUM As Integer = 63

    'bkg color sfondo
    Public Const IGA_BkColorWhite = 0
    ''' <summary>
    ''' These two have no As clause, so with Option Strict Off each takes its type, Integer, from
    ''' the literal.
    ''' </summary>
    Public Const IGA_BkColorBlack = 1
    ''' <summary>
    ''' A two-state switch stored as an Integer, 0 for off and 1 for on, rather than as a Boolean.
    ''' </summary>
    Public Const DisabledPrintEcoDoc As Integer = 0
    Public Const EnabledPrintEcoDoc As Integer = 1

    'affollamenti UNI
    Public Const UNI_AFFOLLAMENTO_EDIFRES_SOGGIORNO As Double = 0.04
    ''' <summary>
    ''' Crowding values for each UNI room type. Each matches, by the same room suffix, a
    ''' UNI_PORTPERS_ constant below and a TIPOLOCALE_UNI_ label.
    ''' </summary>
    Public Const UNI_AFFOLLAMENTO_EDIFRES_CAMERALETTO As Double = 0.04
    Public Const UNI_AFFOLLAMENTO_EDIFUFF_UFFICIOSINGOLO As Double = 0.06
    Public Const UNI_AFFOLLAMENTO_EDIFUFF_UFFICIOOPENSPACE As Double = 0.12
    Public Const UNI_AFFOLLAMENTO_EDIFUFF_LOCALERIUNIONI As Double = 0.6
    Public Const UNI_AFFOLLAMENTO_EDIFUFF_ELABORAZIONEDATI As Double = 0.08
    'portate per persona UNI
    Public Const UNI_PORTPERS_EDIFRES_SOGGIORNO As Integer = 11
    ''' <summary>
    ''' Per-person flow values, paired by name with the crowding constants above. Four room types
    ''' share 11, while meeting rooms and data processing differ.
    ''' </summary>
    Public Const UNI_PORTPERS_EDIFRES_CAMERALETTO As Integer = 11
    Public Const UNI_PORTPERS_EDIFUFF_UFFICIOSINGOLO As Integer = 11
    Public Const UNI_PORTPERS_EDIFUFF_UFFICIOOPENSPACE As Integer = 11
    Public Const UNI_PORTPERS_EDIFUFF_LOCALERIUNIONI As Integer = 10
    Public Const UNI_PORTPERS_EDIFUFF_ELABORAZIONEDATI As Integer = 7
    Public Const UNI_ALTITUDINE_0 As Integer = 1
    Public Const UNI_COSTANTE_MOLT As Integer = 3600
    'ricambi orari UNI
    Public Const UNI_RICAMBIH_EDIFRES_CUCINA As Integer = 4
    ''' <summary>
    ''' Hourly air-change counts for the room types handled by air changes rather than by occupancy.
    ''' </summary>
    Public Const UNI_RICAMBIH_EDIFRES_BAGNOSERVIZI As Integer = 4
    Public Const UNI_RICAMBIH_EDIFUFF_SERVIZI As Integer = 8
    'ventilazione nominale DIN
    Public Const DIN_VENTILAZIONENOM_LAVANDERIARIPOSTIGLIO As Integer = 25
    ''' <summary>
    ''' Nominal DIN values in three tiers of 25, 45 and 100, each matched by name to a
    ''' TIPOLOCALE_DIN_ label.
    ''' </summary>
    Public Const DIN_VENTILAZIONENOM_LOCALEINTERRATO_RISCALDATO As Integer = 25
    Public Const DIN_VENTILAZIONENOM_WC As Integer = 25
    Public Const DIN_VENTILAZIONENOM_CUCINAANGOLOCOTTURA As Integer = 45
    Public Const DIN_VENTILAZIONENOM_BAGNI As Integer = 45
    Public Const DIN_VENTILAZIONENOM_DOCCIA As Integer = 45
    Public Const DIN_VENTILAZIONENOM_SAUNAPALESTRA As Integer = 100

    ''' <summary>
    ''' Selects the data access route. DB_PROVIDER is fixed to eOleDb below.
    ''' </summary>
    Public Enum eDbProvider
        eOleDb = 0
        eSqlCe = 1
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so 0, the default of an unassigned variable, is not a member.
    ''' </summary>
    Public Enum eArchivio
        eArchBocchette = 1
        eArchAccidentalita = 2
        eArchMaterialeCan = 3
        eArchMaterialeIso = 4
        eArchDimensioneCan = 5
    End Enum

    Public Enum eFileReport
        eDocEconomico = 0
        eProgetto = 1
    End Enum

    'RIEPILOGO NODI
    Public Const FLD_START = "\'ab"
    ''' <summary>
    ''' In RTF, \' followed by two hex digits writes one byte-coded character. These two sequences
    ''' mark the start and end of a field in RTF text. Having no As clause, they take String from
    ''' the literal.
    ''' </summary>
    Public Const FLD_END = "\'bb"
    'rtf codes
    Public Const RTF_TAB As String = "\tab "
    ''' <summary>
    ''' Each control word ends in a space because RTF uses the space to end a control word; without
    ''' it, the text that follows would be read as part of the keyword.
    ''' </summary>
    Public Const RTF_BULLET As String = "\bullet "
    Public Const RTF_QUOTE As String = "\rquote "
    Public Const RTF_DBLQUOTE As String = "\rdblquote "
    ''' <summary>
    ''' VB strings do not treat the backslash as an escape, so this is a single backslash character.
    ''' </summary>
    Public Const RTF_ESCAPE As String = "\"
    'fields used when set text (from UPPERCASE)
    Public Const FLD_START_UC As String = "\'AB"
    Public Const FLD_END_UC As String = "\'BB"

#End Region

#Region "Stringhe"

    'tipi nodo
    Public ReadOnly TIPONODO_INIRETE_STR As String = My.Resources.strLab_InizioRete
    ''' <summary>
    ''' ReadOnly fields are filled from My.Resources once, when the module is first used, so they
    ''' keep the culture active at that moment. A later change of UI culture does not refresh them.
    ''' </summary>
    Public ReadOnly TIPONODO_DIRAMAZIONE_STR As String = My.Resources.strLab_DiramazioneLW
    Public ReadOnly TIPONODO_UNITA_VENTILAZIONE_STR As String = My.Resources.strLab_UnitaVentilazioneLC
    Public ReadOnly TIPONODO_BOCCHETTA_STR As String = My.Resources.strLab_BocchettaLC
    Public ReadOnly TIPONODO_PLENUM_STR As String = My.Resources.strLab_PlenumLC

    'tipi edificio
    Public ReadOnly TIPOEDIFICIO_RESIDENZIALE As String = My.Resources.strLab_Residenziale
    ''' <summary>
    ''' Labels for the two building types, in the same order as eTipologiaEdificio (0 residential, 1
    ''' offices).
    ''' </summary>
    Public ReadOnly TIPOEDIFICIO_UFFICI As String = My.Resources.strLab_Uffici

    'tipi locale UNI
    Public ReadOnly TIPOLOCALE_UNI_SALOTTO As String = My.Resources.strLab_Salotto
    ''' <summary>
    ''' Several labels here and in the DIN group read the same resource (Salotto, CameraDaLetto,
    ''' Altro), so the UNI and DIN fields hold equal strings and cannot be told apart by comparing
    ''' text.
    ''' </summary>
    Public ReadOnly TIPOLOCALE_UNI_CAMERALETTO As String = My.Resources.strLab_CameraDaLetto
    Public ReadOnly TIPOLOCALE_UNI_BAGNO As String = My.Resources.strLab_Bagno
    Public ReadOnly TIPOLOCALE_UNI_CUCINA As String = My.Resources.strLab_Cucine
    Public ReadOnly TIPOLOCALE_UNI_UFFICISINGOLI As String = My.Resources.strLab_UfficiSingoli
    Public ReadOnly TIPOLOCALE_UNI_UFFICIOPENSPACE As String = My.Resources.strLab_UfficiOpenSpace
    Public ReadOnly TIPOLOCALE_UNI_UFFICILOCALERIUNIONI As String = My.Resources.strlab_LocaleRiunioni
    Public ReadOnly TIPOLOCALE_UNI_UFFICIELABORAZIONEDATI As String = My.Resources.strLab_CentroElaborazioneDati
    Public ReadOnly TIPOLOCALE_UNI_EDIFUFF_SERVIZI As String = My.Resources.strLab_Servizi
    Public ReadOnly TIPOLOCALE_UNI_ALTRO As String = My.Resources.strLab_Altro

    'tipi locale DIN
    Public ReadOnly TIPOLOCALE_DIN_LAVANDERIARIPOSTIGLIO As String = My.Resources.strLab_LavanderiaRipostiglio
    Public ReadOnly TIPOLOCALE_DIN_LOCALEINTERRATO_RISCALDATO As String = My.Resources.strLab_LocaleInterratoRiscaldato
    Public ReadOnly TIPOLOCALE_DIN_WC As String = My.Resources.strLab_WC
    Public ReadOnly TIPOLOCALE_DIN_CUCINAANGOLOCOTTURA As String = My.Resources.strLab_CucinaAngoloCottura
    Public ReadOnly TIPOLOCALE_DIN_BAGNI As String = My.Resources.strLab_BagniConSenzaWC
    Public ReadOnly TIPOLOCALE_DIN_DOCCIA As String = My.Resources.strLab_LocaleDoccia
    Public ReadOnly TIPOLOCALE_DIN_SAUNAPALESTRA As String = My.Resources.strLab_SaunaPalestra
    ''' <summary>
    ''' Same resources as the matching UNI fields above, so these strings are equal to them.
    ''' </summary>
    Public ReadOnly TIPOLOCALE_DIN_SALOTTO As String = My.Resources.strLab_Salotto
    Public ReadOnly TIPOLOCALE_DIN_CAMERALETTO As String = My.Resources.strLab_CameraDaLetto
    Public ReadOnly TIPOLOCALE_DIN_ALTRO As String = My.Resources.strLab_Altro

    'tipi calcolo
    Public ReadOnly TIPO_CALC_DP_COST_STR As String = My.Resources.strLab_PerditaCaricoCostante
    ''' <summary>
    ''' Labels for eTipoCalcolo, where eDPCostante is 1 and eRecuperoStatica is 2.
    ''' </summary>
    Public ReadOnly TIPO_CALC_RECUPERO_STATICA_STR As String = My.Resources.strLab_RecuperoStatica

    'forma prevalente
    Public ReadOnly FORMA_PREV_CIRC_STR As String = My.Resources.strLab_Circolare
    ''' <summary>
    ''' These two labels are the only texts GetFormaIDFromDesc recognises. Changing either resource
    ''' changes which inputs map to a shape code.
    ''' </summary>
    Public ReadOnly FORMA_PREV_RETT_STR As String = My.Resources.strLab_Rettangolare

    'tipi rete
    Public ReadOnly TIPO_RETE_MANDATA_STR As String = My.Resources.strLab_MandataUC
    ''' <summary>
    ''' Labels for the three network types. There is no matching enum in this module.
    ''' </summary>
    Public ReadOnly TIPO_RETE_RIPRESA_STR As String = My.Resources.strLab_RipresaUC
    Public ReadOnly TIPO_RETE_MANDATA_RIPRESA_STR As String = My.Resources.strLab_MandataRipresaUC

    'tipi impianto
    Public ReadOnly TIPO_IMPIANTO_AP_ESTIVA_STR As String = My.Resources.strLab_AriaPrimaria
    ''' <summary>
    ''' Listed in the same order as eTipoImpianto 1 to 6, so the nth label belongs to code n.
    ''' </summary>
    Public ReadOnly TIPO_IMPIANTO_AP_INVERNALE_STR As String = My.Resources.str_LabAriaPrimariaInvernale
    Public ReadOnly TIPO_IMPIANTO_AP_ESTIVA_INVERNALE_STR As String = My.Resources.str_LabAriaPrimariaEstivaInvernale
    Public ReadOnly TIPO_IMPIANTO_TA_ESTIVA_STR As String = My.Resources.strLab_TuttaAriaEstiva
    Public ReadOnly TIPO_IMPIANTO_TA_INV_PORTATE_EST_STR As String = My.Resources.strLab_TuttaAriaInvernaleConPortateEstive
    Public ReadOnly TIPO_IMPIANTO_TA_INV_PORTATE_PROP_STR As String = My.Resources.strLab_TuttaAriaInvernaleConPortateProprie

    'rete su plenum
    Public ReadOnly TIPO_RETE_SU_PLENUM_A_MONTE As String = My.Resources.strLab_ReteMontePlenum
    ''' <summary>
    ''' Labels exist for eTipoRetePlenum 0 and 1 only. eReteMonteMacchina (2) has no label here.
    ''' </summary>
    Public ReadOnly TIPO_RETE_SU_PLENUM_A_VALLE As String = My.Resources.strLab_ReteVallePlenum

    'dimensionamento tutt'aria estivo
    Public ReadOnly TUUTARIA_ESTIVO_TIPO_DIMENS_ZONA_STR As String = My.Resources.strLab_DimensionamentoOraMaxCaricoZona
    ''' <summary>
    ''' Labels for eTipoDimensionamentoTuttAria: zone maximum is 1, room maximum is 2.
    ''' </summary>
    Public ReadOnly TUUTARIA_ESTIVO_TIPO_DIMENS_LOCALE_STR As String = My.Resources.strLab_DimensionamentoOraMaxCaricoLocali

    'descrizioni accidentalita
    Public ReadOnly TIPO_ACC_DESC_CURVA As String = My.Resources.strLab_Curva
    ''' <summary>
    ''' eTipoAccidentalita has no member for a plain cross, and its numbering skips 6, so
    ''' TIPO_ACC_DESC_CROCE has no direct enum counterpart.
    ''' </summary>
    Public ReadOnly TIPO_ACC_DESC_DIRAMAZIONE As String = My.Resources.strLab_DiramazioneUC
    Public ReadOnly TIPO_ACC_DESC_PDRITTO As String = My.Resources.strLab_PassaggioDiritto
    Public ReadOnly TIPO_ACC_DESC_DIVERGENZA As String = My.Resources.strLab_Divergenza
    Public ReadOnly TIPO_ACC_DESC_ALTRO As String = My.Resources.strLab_Altro
    Public ReadOnly TIPO_ACC_DESC_CROCE As String = My.Resources.strLab_Croce
    Public ReadOnly TIPO_ACC_DESC_CROCE_DIRAMAZIONE As String = My.Resources.strLab_CroceDiramamzione
    Public ReadOnly TIPO_ACC_DESC_CROCE_PDIRITTO As String = My.Resources.strLab_CrocePassaggioDritto

    'nomi tabelle
    Public ReadOnly _TABELLA_ACC_AUTO As String = "AccidentalitaAuto"
    ''' <summary>
    ''' Table names are literals rather than resources, so they stay the same whatever the UI
    ''' language, unlike the TAB_ARCH_ fields below.
    ''' </summary>
    Public ReadOnly _TABELLA_ACC_MANU As String = "AccidentalitaManu"
    Public ReadOnly _TABELLA_COMPONENTI As String = "Componenti"

    'archivi
    Public ReadOnly ARCH_STR As String = My.Resources.strLab_ArchiviUC
    ''' <summary>
    ''' ARCH_ACCIDENTALITA_CURVE_STR and ARCH_CURVE_STR read the same resource, as do
    ''' ARCH_ACCIDENTALITA_ALTRO_STR and TIPO_ACC_DESC_ALTRO, so text comparisons treat each pair as
    ''' one value.
    ''' </summary>
    Public ReadOnly ARCH_BOCCHETTE_STR As String = My.Resources.strLab_Bocchette
    Public ReadOnly ARCH_ACCIDENTALITA_STR As String = My.Resources.strLab_Raccordi
    Public ReadOnly ARCH_ACCIDENTALITA_CURVE_STR As String = My.Resources.strLab_Curve
    Public ReadOnly ARCH_ACCIDENTALITA_DIRAMAZIONI_STR As String = My.Resources.strLab_Diramazioni
    Public ReadOnly ARCH_ACCIDENTALITA_PASSAGGIODRITTO_STR As String = My.Resources.strLab_PassaggiDiritti
    Public ReadOnly ARCH_ACCIDENTALITA_DIVERGENZE_STR As String = My.Resources.strLab_DivergenzeConfluenze
    Public ReadOnly ARCH_ACCIDENTALITA_ALTRO_STR As String = My.Resources.strLab_Altro
    Public ReadOnly ARCH_ACCIDENTALITA_CROCE_STR As String = My.Resources.strLab_Croci
    Public ReadOnly ARCH_ACCIDENTALITA_CROCE_DIRAMAZIONE_STR As String = My.Resources.strLab_CrociDiramazione
    Public ReadOnly ARCH_ACCIDENTALITA_CROCE_PASSAGGIODRITTO_STR As String = My.Resources.strLab_CrociPassaggiDiritti
    Public ReadOnly ARCH_MATERIALE_CAN_STR As String = My.Resources.strLab_MaterialeCanali
    Public ReadOnly ARCH_MATERIALE_ISO_STR As String = My.Resources.strLab_MaterialeIsolante
    Public ReadOnly ARCH_DIMCANALI_STR As String = My.Resources.strLab_DimensioniCanali
    Public ReadOnly ARCH_GRIGLIE_STR As String = My.Resources.strLab_Griglie
    Public ReadOnly ARCH_CURVE_STR As String = My.Resources.strLab_Curve
    Public ReadOnly ARCH_PLENUM_STR As String = My.Resources.strLab_PlenumUC
    Public ReadOnly ARCH_TUBI_STR As String = My.Resources.strLab_Tubi

    'tabelle archivi
    Public ReadOnly TAB_ARCH_BOCCHETTE As String = My.Resources.strLab_Bocchette
    ''' <summary>
    ''' These names come from resources, so they change with localisation. Any lookup keyed on them
    ''' must use the same resource set.
    ''' </summary>
    Public ReadOnly TAB_ARCH_BOCCHETTE_USR As String = My.Resources.strLab_BocchetteUser
    Public ReadOnly TAB_ARCH_GRIGLIE As String = My.Resources.strLab_Griglie
    Public ReadOnly TAB_ARCH_GRIGLIE_USR As String = My.Resources.strLab_GriglieUser
    Public ReadOnly TAB_ARCH_CURVE As String = My.Resources.strLab_Curve
    Public ReadOnly TAB_ARCH_DIRAMAZIONI As String = My.Resources.strLab_Diramazioni
    Public ReadOnly TAB_ARCH_PLENUM As String = My.Resources.strLab_PlenumUC
    Public ReadOnly TAB_ARCH_TUBI As String = My.Resources.strLab_Tubi

    'metodi calcolo portate
    Public ReadOnly METODO_CALCOLO_PORTATE_INSERIMENTI As String = My.Resources.strLab_InserimentoPortateNote
    ''' <summary>
    ''' These labels are not in the same order as eMetodoCalcoloPorata (Manuale 0, UNI 1, DIN 2,
    ''' VolumiOra 3), so they must be matched by name, not by position.
    ''' </summary>
    Public ReadOnly METODO_CALCOLO_PORTATE_VOLUMIORA As String = My.Resources.sreLab_CalcoloSecondoVolumiOra
    Public ReadOnly METODO_CALCOLO_PORTATE_UNI As String = My.Resources.strLab_UNI1039
    Public ReadOnly METODO_CALCOLO_PORTATE_DIN As String = My.Resources.strLab_DIN19466

#End Region


#Region "Helper Class"

    ''' <summary>
    ''' helper class to add an ID and a descrition to a ToolStripMenuItem
    ''' </summary>
    ''' <remarks>
    ''' used to remember the ID in an archive MRU (most recent used) menu.
    ''' </remarks>
    Public Class ToolstripMenuItemEx
        Inherits System.Windows.Forms.ToolStripMenuItem
        ''' <summary>
        ''' Auto-properties: ID starts at 0 and Descrizione at Nothing until the code that builds
        ''' the menu sets them.
        ''' </summary>
        Public Property ID As Integer
        Public Property Descrizione As String
        ''' <summary>
        ''' Defers to the base item, so ID and Descrizione play no part in the text this returns.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return MyBase.ToString()
        End Function
    End Class

    ''' <summary>
    ''' helper class to add value and descr to a combobox
    ''' </summary>
    <Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class CComboItem
        ''' <summary>
        ''' Two numeric and two text slots per item. Only m_Descr drives the displayed text, through
        ''' ToString.
        ''' </summary>
        Private m_Value As Double
        Private m_Value2 As Double
        Private m_Descr As String
        Private m_Descr2 As String
        Public Property Valore() As Double
            Get
                Return m_Value
            End Get
            Set(ByVal Value As Double)
                m_Value = Value
            End Set
        End Property
        Public Property Valore2() As Double
            Get
                Return m_Value2
            End Get
            Set(ByVal Value As Double)
                m_Value2 = Value
            End Set
        End Property
        Public Property Descrizione() As String
            Get
                Return m_Descr
            End Get
            Set(ByVal Value As String)
                m_Descr = Value
            End Set
        End Property
        Public Property Descrizione2() As String
            Get
                Return m_Descr2
            End Get
            Set(ByVal Value As String)
                m_Descr2 = Value
            End Set
        End Property
        ''' <summary>
        ''' A ComboBox with no DisplayMember shows each item's ToString, so the list shows
        ''' Descrizione. An item whose Descrizione was never set returns Nothing.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Descrizione
        End Function
    End Class
    ''' <summary>
    ''' helper class to add value and descr to a combobox
    ''' </summary>
    <Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class CLocaleCmbItem
        ''' <summary>
        ''' Pairs a room identifier with its flow, Portata, and its label. The label is what a
        ''' ComboBox shows, through ToString.
        ''' </summary>
        Private m_ID As Integer
        Private m_Descr As String
        Private m_Portata As Double
        Public Property ID() As Integer
            Get
                Return m_ID
            End Get
            Set(ByVal Value As Integer)
                m_ID = Value
            End Set
        End Property
        Public Property Portata() As Double
            Get
                Return m_Portata
            End Get
            Set(ByVal Value As Double)
                m_Portata = Value
            End Set
        End Property
        Public Property Descrizione() As String
            Get
                Return m_Descr
            End Get
            Set(ByVal Value As String)
                m_Descr = Value
            End Set
        End Property
        ''' <summary>
        ''' Returns the label, so the ComboBox shows the description while ID and Portata travel
        ''' with the selected item.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Descrizione
        End Function
    End Class
    ''' <summary>
    ''' helper class to add value and descr to a combobox
    ''' </summary>
    <Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class C4ValueComboItem
        ''' <summary>
        ''' A main value and two extra value/description pairs. There is no ToString override, so
        ''' unless a DisplayMember is set a ComboBox shows the class's type name.
        ''' </summary>
        Private m_Value As Double
        Private m_Descr As String
        Private m_dato1 As Double
        Private m_dato1Desc As String
        Private m_dato2 As Double
        Private m_dato2Desc As String
        Public Property Valore() As Double
            Get
                Return m_Value
            End Get
            Set(ByVal Value As Double)
                m_Value = Value
            End Set
        End Property
        Public Property Descrizione() As String
            Get
                Return m_Descr
            End Get
            Set(ByVal Value As String)
                m_Descr = Value
            End Set
        End Property
        Public Property Dato1() As Double
            Get
                Return m_dato1
            End Get
            Set(ByVal Value As Double)
                m_dato1 = Value
            End Set
        End Property
        Public Property Dato1Desc() As String
            Get
                Return m_dato1Desc
            End Get
            Set(ByVal Value As String)
                m_dato1Desc = Value
            End Set
        End Property
        Public Property Dato2() As Double
            Get
                Return m_dato2
            End Get
            Set(ByVal Value As Double)
                m_dato2 = Value
            End Set
        End Property
        Public Property Dato2Desc() As String
            Get
                Return m_dato2Desc
            End Get
            Set(ByVal Value As String)
                m_dato2Desc = Value
            End Set
        End Property
    End Class
#End Region

#Region "Enums"
    ''' <summary>
    ''' Values step by 10 but jump from 30 to 60, and eLocAltro is 60 here as well as in
    ''' eTipologialocaleUffUNI, so "other" has the same number in both UNI enums.
    ''' </summary>
    Public Enum eTipologialocaleResUNI
        eLocSalotto = 0
        eLocCameraLetto = 10
        eLocBagno = 20
        eLocCucina = 30
        eLocAltro = 60
    End Enum
    ''' <summary>
    ''' Numbering starts at 10, so 0, the default of an unassigned variable, is not a listed value.
    ''' </summary>
    Public Enum eTipologialocaleResDIN
        eLocLavanderiaRipostiglio = 10
        eLocInterratoRisc = 20
        eLocWC = 30
        eLocCucina = 40
        eLocBagno = 50
        eLocDoccia = 60
        eLocSaunaPalestra = 60
        eLocSalotto = 70
        eLocCameraLetto = 80
        eLocAltro = 90
    End Enum
    ''' <summary>
    ''' Office room types from 10 to 60 in steps of 10; 0 is not a member.
    ''' </summary>
    Public Enum eTipologialocaleUffUNI
        eLocUfficiSingoli = 10
        eLocUfficiOpenSpace = 20
        eLocUfficiLocaleRiunioni = 30
        eLocUfficiElaborazioneDati = 40
        eLocUfficiServizi = 50
        eLocAltro = 60
    End Enum

    ''' <summary>
    ''' Two families of ductwork, 0 and 1. The same two-way split appears in eModalitaArchivio.
    ''' </summary>
    Public Enum eTipoCanalizzazioni
        eCanalizGarrerel = 0
        eCanalizPersonal = 1
    End Enum

    ''' <summary>
    ''' Grille families numbered from 0.
    ''' </summary>
    Public Enum eFamigliaGriglieMtPlm
        ePareteBianche = 0
        ePareteNere = 1
        eTerminaliVert = 2
    End Enum

    ''' <summary>
    ''' Every value is explicit and not in declared order. A member added without a value would take
    ''' the previous one plus 1, so a new member after eCompBox would get 9 and clash with
    ''' eCompCondottoCircVP.
    ''' </summary>
    Public Enum eTipoComponente
        eCompGriglia = 0
        eCompValvola = 1
        eCompBochetta = 11
        eCompCondottoMP = 2
        eCompCondottoCircVP = 9
        eCompCondottoSemicircVP = 10
        eCompCurvaSemicicVP_Orizz = 100
        eCompCurvaSemicicVP_Vert = 101
        eCompAdattatoreValv_attaccoLaterale_S = 102
        eCompAdattatoreValv_attaccoPosterire_S = 103
        eCompCurva = 3
        eCompRaccordo = 4
        eCompAnello = 5
        eCompAdattatore = 6
        eCompTappo = 7
        eCompBox = 8
#Region "Componenti accessori canali Ottone e Plastica"
        ''' <summary>
        ''' Accessory codes sit in the 200 to 450 band, out of order (350 follows 450), so a new
        ''' code must avoid both the listed ones and the 800 block below.
        ''' </summary>
        eCollareFiss = 200
        eCompRosone = 300
        eCompScossalina = 400
        eCompFaldaleTegolaP = 450
        eCompRiduttoreEPE = 350

#End Region

#Region "Componenti tutt'aria"
        ''' <summary>
        ''' The all-air component sits alone at 800, clear of every other block.
        ''' </summary>
        eCompFluxRegulator = 800
#End Region
    End Enum

#Region "Enum Comp Accessori"
    ''' <summary>
    ''' Unit accessories from 1 to 4. 0 is not a member.
    ''' </summary>
    Public Enum eTipoAccessorioUnita
        eResistenza = 1
        ePiedinoSupporto = 2
        eSensorePressione = 3
        eSensoreUmidita = 4
    End Enum
#End Region

    ''' <summary>
    ''' 0 and 1 have labels in the Stringhe region; 2 has none.
    ''' </summary>
    Public Enum eTipoRetePlenum
        eReteMontePlenum = 0
        eReteVallePlenum = 1
        eReteMonteMacchina = 2
    End Enum
#Region "Enum Legende"
    ''' <summary>
    ''' Stored as a Byte, so values must stay within 0 to 255. None is another name for
    ''' NoActionMode, so both names compare equal to 0.
    ''' </summary>
    Public Enum NetworkEditingMode As Byte
        NoActionMode = 0                '<Nessun'azione
        None = NoActionMode
        LegendaBocchetteMode = 1        '<Inserimento legenda bocchette
        LegendaCanaliMode = 2           '<Inserimento legenda canali
        LegendaVentilatoreMode = 3
        LegendaPompeMode = 4
        LegendaCollettoriMode = 5
        LegendaContatoriMode = 6
        LegendaValvoleMode = 7
        LegendaPreparatoriMode = 8
        ModifyLegendaMode = 9           '<Modifica legenda
        MoveLegendeMode = 10            '<Shift legende
        DeleteLegendeMode = 11          '<Cancella legende
        MovingLegendeMode = 12          '<Moving Legende
    End Enum
#End Region
#Region "ENUM OGGETTY PER LISTVIEW GRAFICA"
    ''' <summary>
    ''' The numbers are the reverse of eTipoAccidentalita, where eDiramazione is 2 and
    ''' ePassaggioDritto is 3, so values must not be cast between the two enums.
    ''' </summary>
    Public Enum eTipoTrattoCalcoloAcc
        ePDritto = 2
        eDiramazione = 1

    End Enum
#End Region

#Region "ENUM PER PARAMETRI SCELTE"
    ''' <summary>
    ''' Flow input is either manual (1) or taken from another source (2). 0 is not a member.
    ''' </summary>
    Public Enum eTipoInputPortate
        eManuale = 1
        eDaEC706 = 2
    End Enum
    ''' <summary>
    ''' No explicit values, so the members are 0 to 3 in the order listed: eMetodoManuale is 0 and
    ''' eMetodoVolumiOra is 3.
    ''' </summary>
    Public Enum eMetodoCalcoloPorata
        eMetodoManuale
        eMetodoUNI10339
        eMetodoDIN1946
        eMetodoVolumiOra
    End Enum
    Public Enum eTipoMacchina
        eVericale = 0
        eOrizzonrale = 1
    End Enum
    Public Enum eTipologiaEdificio
        eEdifResidenziali = 0
        eEdifUffici = 1
    End Enum
    ''' <summary>
    ''' Only 1 and 2 exist. The conversion functions below return -1 or an empty string for anything
    ''' else.
    ''' </summary>
    Public Enum eFormaPrevalente
        eCircolare = 1
        eRettangolare = 2
    End Enum
    Public Enum eTipoCalcolo
        eDPCostante = 1
        eRecuperoStatica = 2
    End Enum
    Public Enum eTipoDimensionamentoTuttAria
        eCaricoMaxZona = 1
        ecaricoMaxLocale = 2
    End Enum
    ''' <summary>
    ''' 0 marks a project whose input mode has not been chosen yet.
    ''' </summary>
    Public Enum eTipoProgetto
        eInputUndefined = 0
        eInputGrafico = 1
        eInputTabellare = 2
    End Enum
#End Region

#Region "Enum Calcoli Accidentalita"
    ''' <summary>
    ''' Numbering skips 6. eTutte (9) is a selector meaning every kind rather than a kind of its
    ''' own.
    ''' </summary>
    Public Enum eTipoAccidentalita
        eCurva = 1
        eDiramazione = 2
        ePassaggioDritto = 3
        eDivergenza = 4
        eAltro = 5
        eCroceDiramazione = 7
        eCroceDiritto = 8
        eTutte = 9
    End Enum
    ''' <summary>
    ''' Only the first member is set, so the rest count up from it: eProcedura5 is 5 and eProcedura8
    ''' is 8.
    ''' </summary>
    Public Enum eProcedureCalcoloAccidentalita
        eProcedura1 = 1
        eProcedura2
        eProcedura3
        eProcedura4
        eProcedura5
        eProcedura6
        eProcedura7
        eProcedura8
    End Enum
    ''' <summary>
    ''' Error codes 1 to 6. The three procedure 5 errors take the consecutive codes 4, 5 and 6.
    ''' </summary>
    Public Enum eMsgErrAccAuto
        eErrProc7 = 1
        eErrProc8 = 2
        eErrProc4 = 3
        eErrProc5_1 = 4
        eErrProc5_2 = 5
        eErrProc5_3 = 6
    End Enum
    ''' <summary>
    ''' The values 2, 50 and 30 are numbers in their own right, not sequential codes, and are not in
    ''' ascending order.
    ''' </summary>
    Public Enum eDividendoLunghezzaCondotto
        eEPE = 2
        eFlex = 50
        eFlexSemicirc60 = 30
    End Enum
#End Region

#Region "Enum Archivi"
    ''' <summary>
    ''' 1 and 2, unlike ARCH_EC/ARCH_UT and eModalitaArchivio, which use 0 and 1 for the same
    ''' two-way split.
    ''' </summary>
    Public Enum eTipoArchivio
        eValvano = 1
        eUtente = 2
    End Enum
    Public Enum eModalitaArchivio
        eModArchivioGarrerel = 0
        eModArchivioUtente = 1
    End Enum
    ''' <summary>
    ''' 0 selects the complete archive and the members after it count up to 6 for the single
    ''' archives.
    ''' </summary>
    Public Enum eTipoArchivioGarrerel
        eArchivioCompleto = 0
        eArchivioBocchette
        eArchivioGriglie
        eArchivioCurve
        eArchivioDiramazioni
        eArchivioPlenum
        eArchivioTubi
    End Enum


    ''' <summary>
    ''' Compares desc with the two shape labels using VB string equality. If neither matches, the
    ''' result stays -1. Passing FORMA_PREV_RETT_STR returns 2. Both tests always run, so the code
    ''' does not depend on their order unless the two labels were equal.
    ''' </summary>
    Public Function GetFormaIDFromDesc(ByVal desc As String) As Integer
        Dim iResult As Integer = -1
        If desc = mdlGlobals.FORMA_PREV_CIRC_STR Then iResult = mdlGlobals.eFormaPrevalente.eCircolare
        If desc = mdlGlobals.FORMA_PREV_RETT_STR Then iResult = mdlGlobals.eFormaPrevalente.eRettangolare

        Return iResult
    End Function
    ''' <summary>
    ''' The reverse of GetFormaIDFromDesc: 1 gives the circular label, 2 the rectangular one, and
    ''' any other value an empty string. Each label therefore converts to its code and back
    ''' unchanged.
    ''' </summary>
    Public Function GetFormaPrevalente(idForma As Integer) As String
        Dim strResult As String = ""

        Select Case idForma
            Case mdlGlobals.eFormaPrevalente.eCircolare
                strResult = mdlGlobals.FORMA_PREV_CIRC_STR
            Case mdlGlobals.eFormaPrevalente.eRettangolare
                strResult = mdlGlobals.FORMA_PREV_RETT_STR
        End Select

        Return strResult
    End Function

    Public Function ApriArchivioEC(ByVal Filtro As Integer, Optional ByVal VecchioID As Integer = -1) As Integer
        Return -1
    End Function
    Public Function ApriArchivioUT(ByVal Filtro As Integer, Optional ByVal VecchioID As Integer = -1) As Integer
        Return -1
    End Function

    Private Function Xnull(ByVal Obj As String) As String
        Xnull = ""
        If Not Obj Is System.DBNull.Value Then Xnull = Convert.ToString(Obj)
    End Function

#End Region

    Public Const CMD_BAR_DEFAULT_LPOS As Integer = 100
    Public Const CMD_BAR_DEFAULT_TPOS As Integer = 100
    Public Const CMD_BAR_DEFAULT_HDIM As Integer = 200
    Public Const CMD_BAR_DEFAULT_VDIM As Integer = 600

    ''' <summary>
    ''' The wide and tight widths are the two widths a command bar can take. The IGA variant below
    ''' uses a wider bar.
    ''' </summary>
    Public Const CMD_BAR_WIDE_WIDTH As Integer = 210
    Public Const CMD_BAR_TIGHT_WIDTH As Integer = 45
    '
    Public Const CMD_BAR_FLOAT_WIDTH_OFFSET As Integer = 20
    ''' <summary>
    ''' Size adjustments applied when a command bar floats: extra width and the height above it.
    ''' </summary>
    Public Const CMD_BAR_FLOAT_UP_HEIGHT As Integer = 80

    Public Const CMD_BAR_IGA_WIDE_WIDTH As Integer = 250

    'legedendoggetti grafici

    Public Const LEGENDA_BOCC_DESC As Integer = 6          'left-base
    ''' <summary>
    ''' Outlet legend codes use 1 to 12, channel codes 200 to 211 and fan codes 301 to 306, so codes
    ''' from different groups do not clash.
    ''' </summary>
    Public Const LEGENDA_BOCC_QNOM As Integer = 1
    Public Const LEGENDA_BOCC_Q As Integer = 10
    Public Const LEGENDA_BOCC_NNODO As Integer = 7        'EX-IGA_LEGENDA_BOCCNNODO
    Public Const LEGENDA_BOCC_QUOTA As Integer = 8
    Public Const LEGENDA_BOCC_PIANO As Integer = 9        'EX-IGA_LEGENDA_BOCCNPIANO
    ' Legende perdite carico bocchette
    Public Const LEGENDA_BOCC_DPNOM As Integer = 2
    Public Const LEGENDA_BOCC_DP As Integer = 11
    Public Const LEGENDA_BOCC_DPNODO As Integer = 12      'EX-IGA_LEGENDA_BOCCNDP

    ' Legende canali
    Public Const LEGENDA_CAN_NODOINI As Integer = 200      'EX-IGA_LEGENDA_CANNINI
    Public Const LEGENDA_CAN_NODOFIN As Integer = 201      'EX-IGA_LEGENDA_CANNFIN
    Public Const LEGENDA_CAN_LUNG As Integer = 203      'EX-IGA_LEGENDA_CANL
    Public Const LEGENDA_CAN_MAT As Integer = 211      'EX-IGA_LEGENDA_CANMAT
    Public Const LEGENDA_CAN_FORMA As Integer = 207      'EX-IGA_LEGENDA_CANFORMA
    Public Const LEGENDA_CAN_DIM As Integer = 208      'EX-IGA_LEGENDA_CANDIM
    Public Const LEGENDA_CAN_Q As Integer = 209      'EX-IGA_LEGENDA_CANQ
    Public Const LEGENDA_CAN_VEL As Integer = 204      'EX-IGA_LEGENDA_CANVEL
    Public Const LEGENDA_CAN_DP As Integer = 205      'EX-IGA_LEGENDA_CANDP
    Public Const LEGENDA_CAN_DPNODO As Integer = 202      'EX-IGA_LEGENDA_CANNDP

    'legende unita ventilanti
    Public Const IGA_LEGENDA_BOCCHETTA As Integer = 1
    ''' <summary>
    ''' A separate numbering for the legend families, unrelated to the per-field codes above: 1 here
    ''' is not LEGENDA_BOCC_QNOM.
    ''' </summary>
    Public Const IGA_LEGENDA_CANALI As Integer = 3
    Public Const IGA_LEGENDA_VENTILATORE As Integer = 4
    ''' <summary>
    ''' No As clause, so with Option Strict Off each constant is typed Integer from its literal.
    ''' </summary>
    Public Const LEGENDA_VENT_MARCAMOD = 301
    Public Const LEGENDA_VENT_PORTATA = 302
    Public Const LEGENDA_VENT_BASEATTACCO = 303
    Public Const LEGENDA_VENT_POT_ELE = 304
    Public Const LEGENDA_VENT_PRESS_TOT = 305
    Public Const LEGENDA_VENT_ALTEZZAATTACCO = 306
#End Region

#Region "Const"
    'to check compatibility false settings...
    Public Const ECError As Byte = 1
    ''' <summary>
    ''' A Byte status flag in which 0 means success and 1 means error.
    ''' </summary>
    Public Const ECSuccess As Byte = 0

#End Region

#Region "DB Costants"
    '
    '   NOTE:
    ' DB provider constants:
    '   Don't use "As Type" (i.e. DB_PROVIDER As eDbProvider)!
    ' This will work in the ide, but not in the publish SETUP!

    ' to prevent error with SqlConnections build from this constants
    ' ----------------------------------------------------------------------
    Public Const DB_PROVIDER = eDbProvider.eOleDb 'As eDbProvider
    ' ----------------------------------------------------------------------

#Region "OleDb Constants"

    ''' <summary>
    ''' Provider names for OLE DB connection strings. The ACE provider can open the .accdb file
    ''' named by DB_PRINCIPALE_EC700, while the Jet provider opens only the older format matching
    ''' DB_FILE_EXTENSION.
    ''' </summary>
    Public Const DB_PROVIDEROLEDB_STRING_EC700 As String = "Microsoft.ACE.OLEDB.12.0"
    Public Const DB_PROVIDEROLEDB_STRING As String = "Microsoft.Jet.OLEDB.4.0"
    Public Const DB_PWD_STRING_EC700 As String = "<DB_PASSWORD>"
    Public Const DB_FILE_EXTENSION As String = "mdb"

#End Region

#Region "Database archivi usato in ec700"
    '
    '   Archivi standard EC700
    Public Const DB_PRINCIPALE_EC700 As String = "EC700.accdb"


#End Region
#End Region

#Region "Common Variables"

    ' Elenco dei macro Oggetti identificati con thag
    Public Const GruppoOggettiGrafici As Integer = 1
    ''' <summary>
    ''' Group tags for the graphic objects, from 1 to 10 with no gaps.
    ''' </summary>
    Public Const GruppoPerimEdificio As Integer = 2
    Public Const GruppoZonaEdificio As Integer = 3
    Public Const GruppoPartenzaImpianto As Integer = 4
    Public Const GruppoUnitaSbarramento As Integer = 5
    Public Const GruppoReteCalda As Integer = 6
    Public Const GruppoReteFredda As Integer = 7
    Public Const GruppoReteComune As Integer = 8
    Public Const GruppoReteCollegamento As Integer = 9
    Public Const GruppoTermostrisce As Integer = 10

    ' Menu popup istanza classe grafica
    Public Const IGA_CmdBar_EdificioGrp As Integer = 3000         ' Edificio condominiale
    ''' <summary>
    ''' Popup group identifiers in the 3000s. Item identifiers below use 1000s, 1100s and 1200s for
    ''' building, network and graphics, so groups and items never share a number.
    ''' </summary>
    Public Const IGA_CmdBar_ReteGrp As Integer = 3001         ' tratti di rete(impianto e utenza)
    Public Const IGA_CmdBar_GraficaGrp As Integer = 3005         ' Oggetti grafici: Linee, Testi, Finestre...

    ' Item del Popup che crea le istanze classe grafiche
    Public Const IGA_CmdBar_PerimEdificioID As Integer = 1001            ' Edificio condominiale
    Public Const IGA_CmdBar_ZonaEdificioID As Integer = 1002            ' Zona/edificio appartenente a cdominio
    Public Const IGA_CmdBar_UnitaSbarramentoID As Integer = 1003            ' Unita di sbarramento di una reteottica

    Public Const IGA_CmdBar_PIniReteID As Integer = 1101
    Public Const IGA_CmdBar_TrattoComuneID As Integer = 1102
    Public Const IGA_CmdBar_TrattoCaldoID As Integer = 1103
    Public Const IGA_CmdBar_TrattoFreddoID As Integer = 1104
    Public Const IGA_CmdBar_TrattoCollegamentoID As Integer = 1105

    Public Const IGA_CmdBar_GraficaPuntoID As Integer = 1200            ' Punto generico di rotazione tratto
    Public Const IGA_CmdBar_GraficaLineaID As Integer = 1201            ' Linea generica
    Public Const IGA_CmdBar_GraficaBloccoID As Integer = 1202            ' Blocco finestra, pra, etc
    Public Const IGA_CmdBar_GraficaTestoID As Integer = 1203

#End Region


#Region "Impianto"
    ''' <summary>
    ''' Codes 1 to 6 in the same order as the TIPO_IMPIANTO_ labels, so code n goes with the nth
    ''' label.
    ''' </summary>
    Public Enum eTipoImpianto
        eAriaPrimariaEstiva = 1                         'aria primaria estiva
        eAriaPrimariaInvernale = 2                      'aria primaria invernale
        eAriaPrimariaEstivaInvernale = 3               ' Ariaprimaria Estiva/invernale
        eTuttAriaEstiva = 4                  'Tutt'aria estiva
        eTuttAriaInvernalePortateEstive = 5         'Tutt'aria invernale + portate estive
        eTuttAriaInvernalePortateProprie = 6             'Tutt'aria invernale + portate proprie
    End Enum

#End Region

#Region "Utilities"

    ''' <summary>
    ''' Copies characters until the first NUL or the end of the string: "AB" followed by NUL and
    ''' "CD" gives "AB", and a string with no NUL comes back whole. A Nothing argument fails on
    ''' strFrom.Length.
    ''' </summary>
    Public Function ConvertStringCOM2NET(ByVal strFrom As String) As String
        Dim strResult As String = ""
        ' Starts at 0 by default. AndAlso tests the length before the index is read, so a string
        ' with no NUL stops at its end rather than past it.
        Dim i As Integer
        '
        While i < strFrom.Length AndAlso strFrom(i) <> ControlChars.NullChar
            strResult = strResult & CType(strFrom(i), String)
            i += 1
        End While
        '
        Return strResult
    End Function


    ''' <summary>
    ''' Copies the files of DirectoryToCopy and, recursively, its subfolders. The result is True
    ''' only when every file and subfolder is copied.
    ''' </summary>
    Public Function CopyDirectory(ByVal DirectoryToCopy As IO.DirectoryInfo, ByVal DestinationPath As String, ByVal bCreateDestDir As Boolean) As Boolean
        Dim bResult As Boolean = False
        Dim sDestDir As String


        ' With bCreateDestDir False, the files go straight into DestinationPath.
        sDestDir = DestinationPath
        '
        If bCreateDestDir = True Then
            ' The folder name is appended with no separator, so DestinationPath must end with one:
            ' "D:\dest\" plus "img" gives "D:\dest\img".
            sDestDir = DestinationPath & DirectoryToCopy.Name
            If System.IO.Directory.Exists(sDestDir) = False Then
                System.IO.Directory.CreateDirectory(sDestDir)
            End If
            '
        End If
        '
        ' ---- Copy file...
        '
        If System.IO.Directory.Exists(sDestDir) = True Then
            ' Makes sure the path ends in a separator before file names are appended to it below.
            sDestDir = Valvano.EcSystem.AddSlash(sDestDir)
        Else
            ' The destination neither exists nor was created, so the function returns False
            ' without copying anything.
            Return bResult
        End If

        Try
            For Each NextFile As System.IO.FileInfo In DirectoryToCopy.GetFiles
                ' True overwrites files that already exist at the destination.
                NextFile.CopyTo(sDestDir & NextFile.Name, True)
            Next

            For Each NextDir As System.IO.DirectoryInfo In DirectoryToCopy.GetDirectories
                ' Each subfolder is copied with bCreateDestDir True and a separator-ended parent
                ' path, so the subfolder is recreated under the destination. The first failure
                ' stops the loop and leaves what was already copied in place.
                bResult = CopyDirectory(NextDir, sDestDir, True)
                If bResult = False Then
                    Return bResult
                End If

            Next

            ' Reached only after every file and subfolder was copied, which covers a source with
            ' no subfolders.
            bResult = True
        Catch ex As Exception
            ' Any exception during the copy gives False, and files copied before it remain.
            bResult = False

        End Try

        Return bResult
    End Function

    ''' <summary>
    ''' Joins the indices of the selected rows with separator, in the order of the SelectedRows
    ''' collection: rows 2 and 5 with "," give "2,5". With no selection the result is an empty
    ''' string.
    ''' </summary>
    Public Function GetSelectedRows_(ByVal separator As String, ByVal grid As Valvano.ECGrid.UecDataGridView) As String
        Dim strResult As String = ""
        Dim selRows As DataGridViewSelectedRowCollection
        '
        selRows = grid.SelectedRows
        If selRows.Count > 0 Then
            For i As Integer = 0 To selRows.Count - 1
                strResult = strResult & selRows.Item(i).Index.ToString()  'Legge indice di riga 
                ' The separator goes only between entries, never after the last one.
                If i < selRows.Count - 1 Then strResult = strResult & separator
            Next
        End If

        Return strResult
    End Function

#End Region

End Module
End Namespace
