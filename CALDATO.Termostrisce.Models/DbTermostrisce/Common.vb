Namespace DbTermostrisce
    ''' <summary>
    ''' Lista dei Valori delle Costanti di utilizzo comune
    ''' </summary>
    Public Module Common
        ''' <summary>
        ''' Definizione della soglia di tolleranza per il controllo di uguaglianza fra due quantita' di tipo Double
        ''' </summary>
        Public Const DoubleTolerance As Double = 0.001

        ''' <summary>
        ''' Tipologie associabili a ciascun nodo
        ''' </summary>
        Public Enum TipoNodo As Integer
            ''' <summary>
            ''' Numbering starts at 1, so an Integer left at its default of 0 matches no node type.
            ''' </summary>
            KPUNTOISNELVUOTO = 1
            KPUNTOISTERMOSTRISCIA_ABB = 2    ' Termostrisce Abb e Doppia serie
            KPUNTOISTERMOSTRISCIA = 3
            KPUNTOISCENTRALE = 4
            KPUNTOISTUBAZIONE_AR = 5    ' Tubo Andata + Tubo Ritorno (Abb)
            KPUNTOISTUBAZIONE_A = 6  ' Tubo Andata (Abb)
            KPUNTOISTUBAZIONE_R = 7  ' Tubo Ritorno (Abb)
            KPUNTOISTERMOSTRISCIA_DSA = 8    ' Termostriscia Ramo Andata (ID Fittizio)
            KPUNTOISTERMOSTRISCIA_DSR = 9    ' Termostriscia Ramo Ricircolo (ID Fittizio)
            KPUNTOISTERMOSTRISCIA_BSE = 10   ' Termostriscia estremita' Pubblica
            KPUNTOISUSP = 11  ' Termostriscia doppia serie senza rete primaria
        End Enum

        ''' <summary>
        ''' Tipologie associabili a ciascun tubo
        ''' </summary>
        Public Enum TipoTubo As Integer
            ''' <summary>
            ''' Values start at 1 here too, so 0 is not a valid pipe type.
            ''' </summary>
            KTIPOTUBOANDATARITORNO = 1
            KTIPOTUBOANDATA = 2
            KTIPOTUBORITORNO = 3
            KTIPOTUBOCOLLEGAMENTO_BAbb = 4
            KTIPOTUBOANDATA_DSerie = 5     ' Tubo Andata Rete Pubblica allacciato con
            KTIPOTUBORITORNO_DSerie = 6     '  collegamento a doppia serie 
            KTIPOTUBO_BSerie = 7      ' Tubo Reale Nodo BSE
        End Enum

        ''' <summary>
        ''' Definizione dei valori da assegnare alla variabile globale quando la si va a inizializzare
        ''' </summary>
        Public Enum ZoneTipoDiCalcolo As Integer
            KQZONANOTO = 1
            ''' <summary>
            ''' VOLUME (3) is declared before PERC (2), but [Enum].GetValues returns members sorted
            ''' by value, so PERC comes first there.
            ''' </summary>
            KQZONAVOLUME = 3
            KQZONAPERC = 2
            ''' <summary>
            ''' The jump from 3 to 10 leaves 4 to 9 unassigned; an Integer in that range converts to
            ''' this type without error but matches no member.
            ''' </summary>
            KQZONACALCOLO = 10
        End Enum
    End Module
End Namespace
