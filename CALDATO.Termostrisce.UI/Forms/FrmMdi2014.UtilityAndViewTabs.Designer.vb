Namespace Forms
Partial Class FrmMdi2014
    Inherits ECTemplate.ECMDIParent2014

    Friend WithEvents RibbonTabUtility As System.Windows.Forms.RibbonTab
    Friend WithEvents txtHiddenSelect As System.Windows.Forms.TextBox
    Friend WithEvents rbUtility As System.Windows.Forms.RibbonPanel
    Friend WithEvents btnCut As System.Windows.Forms.RibbonButton
    Friend WithEvents btnCopy As System.Windows.Forms.RibbonButton
    Friend WithEvents btnPaste As System.Windows.Forms.RibbonButton
    Friend WithEvents btnDelete As System.Windows.Forms.RibbonButton
    Friend WithEvents btnUndo As System.Windows.Forms.RibbonButton
    Friend WithEvents btnMisura As System.Windows.Forms.RibbonButton
    Friend WithEvents mnMisuraDistanza As System.Windows.Forms.RibbonButton
    Friend WithEvents mnMisuraPercorso As System.Windows.Forms.RibbonButton
    Friend WithEvents mnMisuraArea As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTabVisualizza As System.Windows.Forms.RibbonTab
    Friend WithEvents TabPanelViste As System.Windows.Forms.RibbonPanel
    Friend WithEvents btn3DOrbit As System.Windows.Forms.RibbonButton
    Friend WithEvents btnPlantView As System.Windows.Forms.RibbonButton
    Friend WithEvents btnChooseView As System.Windows.Forms.RibbonButton
    Friend WithEvents rbiVistaSE As System.Windows.Forms.RibbonButton
    Friend WithEvents rbiVistaSO As System.Windows.Forms.RibbonButton
    Friend WithEvents rbiVistaNE As System.Windows.Forms.RibbonButton
    Friend WithEvents rbiVistaNO As System.Windows.Forms.RibbonButton
    Friend WithEvents TabPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents btnZoomIn As System.Windows.Forms.RibbonButton
    Friend WithEvents btnZoomOUT As System.Windows.Forms.RibbonButton
    Friend WithEvents btnZoomALL As System.Windows.Forms.RibbonButton
    Friend WithEvents btnZoomWINDOW As System.Windows.Forms.RibbonButton
    Friend WithEvents btnZoomUNDO As System.Windows.Forms.RibbonButton
    Friend WithEvents TabVisualizzaRisultati As System.Windows.Forms.RibbonTab
    Friend WithEvents TabPanelIGAViste_Ris As System.Windows.Forms.RibbonPanel
    Friend WithEvents btnOrbita3D_Ris As System.Windows.Forms.RibbonButton
    Friend WithEvents btnPianta_Ris As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdDistanzaPiani As System.Windows.Forms.RibbonButton
    Friend WithEvents btnViste_Ris As System.Windows.Forms.RibbonButton
    Friend WithEvents mnVistaSO As System.Windows.Forms.RibbonButton
    Friend WithEvents mnVistaSE As System.Windows.Forms.RibbonButton
    Friend WithEvents mnVistaNE As System.Windows.Forms.RibbonButton
    Friend WithEvents mnVistaNO As System.Windows.Forms.RibbonButton
    Friend WithEvents rbZoomRis As System.Windows.Forms.RibbonPanel
    Friend WithEvents mnuZoomIN As System.Windows.Forms.RibbonButton
    Friend WithEvents mnuZoomOut As System.Windows.Forms.RibbonButton
    Friend WithEvents mnuZoomAll As System.Windows.Forms.RibbonButton
    Friend WithEvents mnuZoomWin As System.Windows.Forms.RibbonButton
    Friend WithEvents mnuZoomUndo As System.Windows.Forms.RibbonButton
    Friend WithEvents TabStripPageVisRis As System.Windows.Forms.RibbonPanel
    Friend WithEvents btnNumerazioneNodi As System.Windows.Forms.RibbonButton
    Friend WithEvents TabPanelIGAZoom_Ris As System.Windows.Forms.RibbonPanel

End Class
End Namespace
