Imports CALDATO.Termostrisce.UI.Modules
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports CALDATO.Termostrisce.UI.Viste
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.Models
Imports CALDATO.Termostrisce.Services

Imports log4net

Namespace Classes
Partial Public Class ReportBuilder
    ''' <summary>
    ''' Values are set explicitly, so adding or reordering members never shifts the existing
    ''' numbers. 17 is not used, so 16 is followed by 18.
    ''' </summary>
    Private Enum ETipoTabella
        ''' <summary>
        ''' _rtfBuilder_OnCellData reads _currentTableFormatting and uses these values to pick which
        ''' routine fills each data cell.
        ''' </summary>
        TabellaRiepilogoZone = 1
        TabellaRiepilogoTermo = 2
        ''' <summary>
        ''' _rtfBuilder_OnCellData has no case for this member, so while it is current the data
        ''' cells stay empty.
        ''' </summary>
        TabellaCalcoloSemplificatoQZona = 3
        TabellaLunghezzeLinee = 4
        TabellaTubazioni = 5
        TabellaValvoleBil = 6
        TabellaComputoTubazioni = 7
        TabellaComputoTermo = 8
        TabellaComputoTermoDett = 9
        TabellaPrezziTermoDett = 10
        TabellaPrezzoTotaleTermoDett = 11
        ''' <summary>
        ''' Not to be confused with 13: only 13 has a case in _rtfBuilder_OnCellData, which sends it
        ''' to the discounted-total routine.
        ''' </summary>
        TabellaTotaleScontoTermoDett = 12
        TabellaTotaleScontatoTermoDett = 13
        TabellaComputoValvoleAttacchi = 14
        TabellaRiepilogoUSP = 15
        TabellaPrezziUSPDett = 16
        TabellaTotaleScontatoUSPDett = 18
        TabellaComputoTermoAcc = 19
        TabellaPrezziTermoAcc = 20
        ''' <summary>
        ''' Like 3 and 12, this member has no case in _rtfBuilder_OnCellData, so its data cells get
        ''' no text.
        ''' </summary>
        TabellaRiepilogoAccessoriAeraulici = 21
    End Enum

End Class


End Namespace
