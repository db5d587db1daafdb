' Stand-in for the enums of the maker's heating-strip CAD plug-in (Termostrisce_net) that the program
' names. Where the program fixes a number (stored rows, command-bar ids, link codes) it is used here.
Namespace Termostrisce_net

    ''' <summary>
    ''' Node kinds as stored in Nodi.TipoNodo: the numbers of DbTermostrisce.Common.TipoNodo
    ''' (KPUNTOISCENTRALE, KPUNTOISTERMOSTRISCIA, KPUNTOISUSP); 0 is no node kind.
    ''' </summary>
    Public Enum enumWhichTERMONTT As Integer
        NTT_Undefined = 0
        NTT_Termostriscia = 3
        NTT_PIniRete = 4
        NTT_UnitaSbarramento = 11
    End Enum

    ''' <summary>The network kinds, numbered as SbConstants.eTipoRete (Nodi.TipoRete, Tratti.TipoRete).</summary>
    Public Enum enumTERMOReteTipo As Integer
        Undefined = -1
        eUnknown = 0
        eAndata = 2
        eRitorno = 4
        eCollegamento_DSerie = 8
        eCollegamento_BSerie = 16
        eCollegamento_BAbbin = 32
    End Enum

    ''' <summary>Command groups; enBMRisultati is the CmdBarLinkCode of the results form.</summary>
    Public Enum enumTERMOGruppiComandi As Integer
        enBMRisultati = 5
    End Enum

    ''' <summary>Where the strips of a zone start from when drawn.</summary>
    Public Enum enumTERMODrawStartAttacco As Integer
        TERMO_StrisciaDAndataDOWN = 0
        TERMO_StrisciaDAndataUP = 1
        TERMO_StrisciaDAndataSX = 2
        TERMO_StrisciaDAndataDX = 3
        TERMO_StrisciaBAbbStartAND = 4
        TERMO_StrisciaBAbbStartRIT = 5
    End Enum

    ''' <summary>Supply/return layouts, numbered as the stored LunghezzaStriscie.TipoAndataRitorno (0 to 4).</summary>
    Public Enum enumTERMOTipoInstArancio As Integer
        ESTRAIMONOLATERALE_DX = 0
        INVIOMONOLATERALE_DX = 1
        INVIOMONOLATERALE_SX = 2
        ESTRAIMONOLATERALE_SX = 3
        INVIOESTRAIBILATERALE = 4
    End Enum

    ''' <summary>Strip connection kinds, numbered as SbConstants.eTipoPosAttTermostriscia.</summary>
    Public Enum enumTERMOStrisciaTipo As Integer
        TERMO_StrisciaDSerie = 1
        TERMO_StrisciaBAbbinati = 3
        TERMO_StrisciaBSerie = 4
    End Enum

    ''' <summary>Folders of the graphic-input command bar (mdlGlobals IGA_CmdBar_*Grp).</summary>
    Public Enum enuBarIgaGruppi As Integer
        G_EDIFICIO = 3000
        G_RETE_COMUNE = 3001
        G_SPLINES = 3005
    End Enum

    ''' <summary>Items of the building folder (mdlGlobals IGA_CmdBar_*ID).</summary>
    Public Enum enuBarIgaItemEdificio As Integer
        PERIMETRO = 1001
        ZONA = 1002
        UNITA_SBARRAMENTO = 1003
    End Enum

    ''' <summary>Items of the network folder (mdlGlobals IGA_CmdBar_*ID).</summary>
    Public Enum enuBarIgaItemRete As Integer
        CENTRALE = 1101
        PRIMARIA_COMUNE = 1102
        MANDATA = 1103
        RITORNO = 1104
        COLLEGAMENTO = 1105
    End Enum

    ''' <summary>Items of the drawing folder (mdlGlobals IGA_CmdBar_Grafica*ID).</summary>
    Public Enum enuBarIgaItemSpline As Integer
        NODO = 1200
        SPLINE = 1201
        BLOCCO = 1202
        TESTO = 1203
    End Enum

    Public Enum enumTipoLegenda As Integer
        enLegendaBocch = 0
        enLegendaVentilatori = 1
    End Enum

    ''' <summary>
    ''' The plug-in's entity-type codes (the nTTType of the drawing events), numbered as the result
    ''' grids test them: zones 3, strips 4, segments 6 to 9; the unit heaters take the free 5.
    ''' </summary>
    Public Enum enumTermoNTTType As Integer
        TERMO_Zone_Terminali = 3
        TERMO_Tratto_Elettrico = 4
        TERMO_Usp_Terminali = 5
        TERMO_Tratto_Mandata = 6
        TERMO_Tratto_Ritorno = 7
        TERMO_Tratto_Ramo_Andata = 8
        TERMO_Tratto_Ramo_Ritorno = 9
    End Enum

End Namespace
