' Shared enums and constants: node, network and pipe kinds, strip layouts and orientations,
' project and archive table names, numeric display formats, and the allowed lists of flow
' temperatures and thermal gaps. Several enums give extra names to existing values, so different
' names can compare equal. NoTrattoTermico re-exposes one eNttType value under its own enum.
Namespace Modules
Public Module SbConstants


    ''' <summary>
    ''' The values step by 10: strip 10, barrier unit 20, pipe 30.
    ''' </summary>
    Public Enum eTipoNodo
        eTermostriscia = 10
        eUnitaSbarramento = 20
        eTubazione = 30

    End Enum
    Public Enum eTipoRete As Integer
        Undefined = -1
        eUnknown = 0
        ''' <summary>
        ''' Each named network from eAndata to eCollegamento_BAbbin is a distinct bit (2, 4, 8, 16,
        ''' 32). For example, eAndata Or eRitorno is 6.
        ''' </summary>
        eAndata = 2 ^ 1
        eRitorno = 2 ^ 2
        eCollegamento_DSerie = 2 ^ 3
        eCollegamento_BSerie = 2 ^ 4
        eCollegamento_BAbbin = 2 ^ 5

    End Enum

    ''' <summary>
    ''' The numbers do not follow the listing order: ePercentualeZona is 2 and eVolumeZona is 3, and
    ''' it is these numbers that get stored.
    ''' </summary>
    Public Enum eTipoCalcoloZona
        eQZona = 1      'utente inserisce Calore della zona
        eVolumeZona = 3     'utente inserisce Volume della zona e programma calcola Calore raccomandato in base al Volume
        ePercentualeZona = 2 'utente assegna una percentuale di calore di sbarramento
    End Enum

    ''' <summary>
    ''' Each value equals its pole count, for example e8Poli is 8.
    ''' </summary>
    Public Enum eNumeroPoliMotoreUSP
        eSconosciuto = 0
        e6Poli = 6
        e8Poli = 8
    End Enum
    Public Enum eTipoTubiBatteriaUSP
        eSconosciuto = 0
        eRame = 1
        eAcciaio = 2
    End Enum
    ''' <summary>
    ''' eBStessoLato has the same value as eBLatiOpposti (2), so a check for one name also matches
    ''' the other.
    ''' </summary>
    Public Enum eTipoPosAttTermostriscia
        eDStessoLato = 0
        eDSerie = 1
        eBLatiOpposti = 2
        eBAbbinati = 3
        eBSerire = 4
        ' The plain B layout under the name the strip calculation uses.
        eBStessoLato = eBLatiOpposti
    End Enum
    ''' <summary>
    ''' Kind of a drawing element in the result grids (zones are 3, pipe sections 6 to 9).
    ''' </summary>
    Public Enum eNttType
        NTTDS_LINEA = 4
        USP = 5
    End Enum
    ''' <summary>
    ''' Network of a drawing element in the result grids; pipe sections give their eTipoRete.
    ''' </summary>
    Public Enum eNttRete
        NTT_RETE_UNDEFINED = 0
        NTTR_DS = 1
    End Enum
    Public Enum eSubTipoDSerie
        eUnknown = 0
        eAndata = 1
        eRitorno = 2
    End Enum
    ''' <summary>
    ''' The editor names and compass names are aliases of the four base values. For example, NORD,
    ''' VerticaleDx and eVAttaccoButtom are all 3.
    ''' </summary>
    Public Enum eOrientamentoTermostriscia
        eHAttaccoSx = 0
        eHAttaccoDx = 1
        eVAttaccoTop = 2
        eVAttaccoButtom = 3
        ' The same orientations under the names of the subzone and strip-line editors.
        Orizzontale = eHAttaccoSx
        OrizzontaleSup = eHAttaccoDx
        VerticaleSx = eVAttaccoTop
        VerticaleDx = eVAttaccoButtom
        SUD = eHAttaccoSx
        EST = eHAttaccoDx
        OVEST = eVAttaccoTop
        NORD = eVAttaccoButtom
    End Enum
    Public Enum ETipoCalcoloTermostriscia
        eAuto = 0
        eDaNumeroLinee = 1
        eDalModello = 2
        eDaNumeroEModello = 3
    End Enum
    ''' <summary>
    ''' DiamTubiTermo in ProjectDataGenerali turns eDN18 and eDN28 into millimetres and eDNBoth into
    ''' -1.
    ''' </summary>
    Public Enum eTipoDiamTermo
        eDN18 = 1
        eDN28 = 2
        eDNBoth = 3
    End Enum
    Public Enum eTipoEsecuzione
        eUnknown = 0
        ''' <summary>
        ''' The implicit numbering makes eStandard 1 and eSpeciale 2.
        ''' </summary>
        eStandard
        eSpeciale
    End Enum
    Public Enum ETipoAndataRitorno
        KTIPOANDATARITORNO_D = 0
        KTIPOANDATARITORNO_B = 1
        KTIPOANDATARITORNO_BAbb = 2
        KTIPOANDATARITORNO_DSerie = 3
        KTIPOANDATARITORNO_BSerie = 4
    End Enum

    ''' <summary>
    ''' These are pipe type codes numbered 1 to 7.
    ''' </summary>
    Public Const KTIPOTUBOANDATARITORNO As Integer = 1
    Public Const KTIPOTUBOANDATA As Integer = 2
    Public Const KTIPOTUBORITORNO As Integer = 3
    Public Const KTIPOTUBOCOLLEGAMENTO_BAbb As Integer = 4
    Public Const KTIPOTUBOANDATA_DSerie As Integer = 5
    Public Const KTIPOTUBORITORNO_DSerie As Integer = 6
    Public Const KTIPOTUBO_BSerie As Integer = 7


    ''' <summary>
    ''' These constants share names with ETipoAndataRitorno members, but not all their values. Here
    ''' B is 2 and DSerie is 1, while in the enum B is 1 and DSerie is 3. A value must be compared
    ''' against the set it was stored with.
    ''' </summary>
    Public Const KTIPOANDATARITORNO_D As Integer = 0
    Public Const KTIPOANDATARITORNO_B As Integer = 2
    Public Const KTIPOANDATARITORNO_BAbb As Integer = 3
    Public Const KTIPOANDATARITORNO_DSerie As Integer = 1
    Public Const KTIPOANDATARITORNO_BSerie As Integer = 4
    Public Const KMOLTIPLICATORE_ESECUZIONESPECIALE As Double = 1.5

#Region "Database"

#Region "Strings"


    ''' <summary>
    ''' These names match the table names the managers pass to their base class, for example
    ''' "DatiZone" for ZonaManager and "Tratti" for TrattoManager.
    ''' </summary>
    Public Const DB_PROGETTO_DATI_GENERALI As String = "DatiGenerali"
    Public Const DB_PROGETTO_DATI_ZONE As String = "DatiZone"
    Public Const DB_PROGETTO_DATI_PIANI As String = "DatiPiani"
    Public Const DB_PROGETTO_DATI_SOTTOZONE As String = "DatiSottozone"
    Public Const DB_PROGETTO_DATI_TERMOSTRISCE As String = "DatiTermostrisce"
    Public Const DB_PROGETTO_LINEE_TERMOSTRISCE As String = "LunghezzaStriscie"
    Public Const DB_PROGETTO_DATI_AEROTERMI As String = "DatiUSP"
    Public Const DB_PROGETTO_ANALISI_NODI As String = "Nodi"
    Public Const DB_PROGETTO_DATI_INPUT_TABELLARE As String = "DatiInputTabellare"
    Public Const DB_PROGETTO_ANALISI_TRATTI As String = "Tratti"
    Public Const DB_PROGETTO_DATI_ACCESSORI As String = "DatiAccessori"

    Public Const DB_ARCHIVIO_ORIENTAMENTO_TERMOSTRISCE As String = "OrientamentoTermostrisce"
    Public Const DB_ARCHIVIO_PRODOTTI As String = "Prodotti"
    Public Const DB_ARCHIVIO_DATITECNICI_AERO As String = "DatiTecniciAero"
    Public Const DB_ARCHIVIO_DATITECNICI_STRISCE As String = "DatiTecniciDS"
    Public Const DB_ARCHIVIO_TUBAZIONI As String = "Tubazioni"
    Public Const DB_ARCHIVIO_CATEGORIEACC As String = "CategorieAccessori"
    Public Const DB_ARCHIVIO_ACCESSORI As String = "Accessori"
    Public Const DB_ARCHIVIO_LINKACCPROD As String = "LinkAccProd"
    Public Const DB_ARCHIVIO_LISTINI As String = "Listini"
    Public Const DB_ARCHIVIO_INFO As String = "Info"

#End Region

#Region "Misc"

    Public Const PASSWORDDB As String = "<DB_PASSWORD>"
    Public Const DBVERSION As Double = 5.1


#End Region

#End Region

#Region "Calculation halt condition"

#Region "Min objects length"

    Public Const CALCOLO_MIN_STRISCIA_LENGTH As Integer = 2
    Public Const CALCOLO_MIN_SZONA_LENGTH As Integer = 3

#End Region

#Region "Offset to convert W to m"

    Public Const CALCOLO_OFFSET_ZONA As Integer = 2
    Public Const CALCOLO_OFFSET_SUBZONA As Integer = 1

#End Region

#End Region

#Region "Format numeric variables"

    ''' <summary>
    ''' These are .NET custom numeric format strings. "0.0" turns 12.34 into "12.3", and "0" turns
    ''' 12.6 into "13".
    ''' </summary>
    Public Const CALCOLO_DS_RESA_LIN_Wm_FORMAT As String = "0.0"
    Public Const CALCOLO_DS_RESA_TOT_W_FORMAT As String = "0"
    Public Const CALCOLO_DP_LIN_daPa_FORMAT As String = "0"
    Public Const CALCOLO_INTERASSE_LIN_m_FORMAT As String = "0.00"
    Public Const CALCOLO_PORTATA_TOT_kgh_FORMAT As String = "0.00"
    Public Const CALCOLO_CONTH2O_TOT_dm3_FORMAT As String = "0.0"
    Public Const CALCOLO_DP_TOT_daPa_FORMAT As String = "0"


    Public Const SZONA_LUNGH_SZONA_m_FORMAT As String = "0.0"

#End Region

    ''' <summary>
    ''' Holds 19 allowed flow temperatures: 30 to 100 in steps of 5, then 120 to 180 in steps of 20.
    ''' ReadOnly fixes only the array reference; its elements can still be changed.
    ''' </summary>
    Public ReadOnly TemperatureMandata() As Integer = {30, 35, 40, 45, 50, 55, 60, 65, 70, 75, 80, 85, 90, 95, 100, 120, 140, 160, 180}
    ''' <summary>
    ''' The default SaltoTermico of 10 in ProjectDataGenerali is the first entry here.
    ''' </summary>
    Public ReadOnly SaltoTermico() As Integer = {10, 15, 20, 30, 40}

    Public Const LANG_IT_it As String = "it_IT"

    Public Const KCSI_ACCIDENTALITA As Double = 6.332

    Public Const SHOWDb_MANDNumbers As Integer = 1
    Public Const SHOWDb_RITNumbers As Integer = 2
    Public Const ACC_CATEGORY_INSULATION_40 As Integer = 9
    Public Const ACC_CATEGORY_INSULATION_DEFAULT As Integer = 32
End Module

''' <summary>
''' Kinds of the elements of the drawing that are not pipe sections, as the result grids select them.
''' </summary>
Public Class NoTrattoTermico
    Public Enum eNoTrattoTermico
        ''' <summary>
        ''' This takes the eNttType value, so USP is 5 in both enums.
        ''' </summary>
        USP = SbConstants.eNttType.USP
    End Enum
End Class
End Namespace
