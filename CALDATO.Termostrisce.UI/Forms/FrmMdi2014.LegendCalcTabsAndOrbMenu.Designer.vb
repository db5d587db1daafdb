Imports System.Windows.Forms

Namespace Forms
    Partial Class FrmMdi2014
        Inherits ECTemplate.ECMDIParent2014

        Friend WithEvents btnZoomInRis As System.Windows.Forms.RibbonButton
        Friend WithEvents mnNumeriBocchette As System.Windows.Forms.RibbonButton
        Friend WithEvents mnNumeriNodi As System.Windows.Forms.RibbonButton
        Friend WithEvents RibbbonTabLegende As System.Windows.Forms.RibbonTab
        Friend WithEvents TabStripPageLegende As System.Windows.Forms.RibbonPanel
        Friend WithEvents btnConfigurazione As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuCfgLegendeBocchette As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuCfgLegendeCanali As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuCfgLegendeVentilatore As System.Windows.Forms.RibbonButton
        Friend WithEvents btnInserimento As System.Windows.Forms.RibbonButton
        Friend WithEvents btnLegendeModifica As System.Windows.Forms.RibbonButton
        Friend WithEvents btnLegendeSposta As System.Windows.Forms.RibbonButton
        Friend WithEvents btnCancLegenda As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuInsLegendeBocchette As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuInsLegendeCanali As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuInsLegendeVentilatore As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuDeleteLegendeSingola As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuDeleteLegendeTutte As System.Windows.Forms.RibbonButton
        Friend WithEvents RibbbonTabCalcoli As System.Windows.Forms.RibbonTab
        Friend WithEvents TabStripPageCalcoli As System.Windows.Forms.RibbonPanel
        Friend WithEvents btnCalcola As System.Windows.Forms.RibbonButton
        Friend WithEvents btnRicalcola As System.Windows.Forms.RibbonButton
        Friend WithEvents TabPanelImp_Calcoli As System.Windows.Forms.RibbonPanel
        Friend WithEvents panelModifica As System.Windows.Forms.RibbonPanel
        Friend WithEvents btnModifica As System.Windows.Forms.RibbonButton
        Friend WithEvents btnSostituisci As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuCalcolaImpCorrente As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuCalcolaImpTutti As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuRicalcolaImpCorrente As System.Windows.Forms.RibbonButton
        Friend WithEvents mnuRicalcolaImpTutti As System.Windows.Forms.RibbonButton
        Friend WithEvents RibbonOrbMenuNew As System.Windows.Forms.RibbonOrbMenuItem
        Friend WithEvents RibbonOrbMenuOpen As System.Windows.Forms.RibbonOrbMenuItem
        Friend WithEvents RibbonOrbMenuClose As System.Windows.Forms.RibbonOrbMenuItem
        Friend WithEvents RibbonOrbMenuSave As System.Windows.Forms.RibbonOrbMenuItem
        Friend WithEvents RibbonOrbMenuSaveAs As System.Windows.Forms.RibbonOrbMenuItem
        Friend WithEvents RibbonOrbMenuMailTo As System.Windows.Forms.RibbonOrbMenuItem
        Friend WithEvents rbQuickNew As System.Windows.Forms.RibbonButton
        Friend WithEvents rbQuickOpen As System.Windows.Forms.RibbonButton
        Friend WithEvents rbQuickSave As System.Windows.Forms.RibbonButton
        Friend WithEvents rbExport As System.Windows.Forms.RibbonButton
        Friend WithEvents rbQuickHelp As System.Windows.Forms.RibbonButton
        Friend WithEvents btnZoomOutRis As System.Windows.Forms.RibbonButton
        Friend WithEvents pnlPianiLayersIGA As UserControls.ucIGAPianiLayerPanel
        Friend WithEvents pnlLineColorIGA As Termostrisce.UI.UserControls.ucIGALineColorPanel
        Friend WithEvents rbhImpianticalcoli As System.Windows.Forms.RibbonHost

    End Class
End Namespace
