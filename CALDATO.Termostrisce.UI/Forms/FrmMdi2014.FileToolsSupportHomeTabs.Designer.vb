Namespace Forms
Partial Class FrmMdi2014
    Inherits ECTemplate.ECMDIParent2014

    Friend WithEvents uecTabStrip As System.Windows.Forms.Ribbon
    Friend WithEvents sbIGA As AxObriMex.AxEcStatusBar
    Friend WithEvents tipToolTip As Valvano.ctlEcStandardTooltip
    Friend WithEvents bgWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrFocus As System.Windows.Forms.Timer
    Friend WithEvents RibbonTabFile As System.Windows.Forms.RibbonTab
    Friend WithEvents rbLavori As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbRTF As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbFinestra As System.Windows.Forms.RibbonPanel
    Friend WithEvents cmdFileNew As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdFileOpen As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdFileClose As System.Windows.Forms.RibbonButton
    Friend WithEvents btnSave As System.Windows.Forms.RibbonButton
    Friend WithEvents rbHomeSave_save As System.Windows.Forms.RibbonButton
    Friend WithEvents rbHomeSave_SaveAs As System.Windows.Forms.RibbonButton
    Friend WithEvents btnEsporta As System.Windows.Forms.RibbonButton
    Friend WithEvents mnEsportaRTF As System.Windows.Forms.RibbonButton
    Friend WithEvents mnEsportaDXF As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator1 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents mnStampaDisegno As System.Windows.Forms.RibbonButton
    Friend WithEvents mnEsportaDXFPiano As System.Windows.Forms.RibbonButton
    Friend WithEvents mnEsportaDXFAssonometria As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTabTools As System.Windows.Forms.RibbonTab
    Friend WithEvents rbStrumenti As System.Windows.Forms.RibbonPanel
    Friend WithEvents cmdToolsOfficeInfo As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdToolsPaths As System.Windows.Forms.RibbonButton
    Friend WithEvents btnImpostazioni As System.Windows.Forms.RibbonButton
    Friend WithEvents btnCopiaDefault As System.Windows.Forms.RibbonButton
    Friend WithEvents btnArchiviAcc As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTabSupport As System.Windows.Forms.RibbonTab
    Friend WithEvents rbSupporto As System.Windows.Forms.RibbonPanel
    Friend WithEvents cmdSupportMailTo As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdSupportHelp As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdSupportWebLink As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdSupportAbout As System.Windows.Forms.RibbonButton
    Friend WithEvents cmdFileProjects As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTabHome As System.Windows.Forms.RibbonTab
    Friend WithEvents rbEsciIGA As System.Windows.Forms.RibbonPanel
    Friend WithEvents btnChiudiIGA As System.Windows.Forms.RibbonButton
    Friend WithEvents rbPianiLayers As System.Windows.Forms.RibbonPanel
    Friend WithEvents btnGestPiani As System.Windows.Forms.RibbonButton
    Friend WithEvents btnGridOsnap As System.Windows.Forms.RibbonButton
    Friend WithEvents mnGridSnap As System.Windows.Forms.RibbonButton
    Friend WithEvents mnOsnap As System.Windows.Forms.RibbonButton
    Friend WithEvents btnGestLayers As System.Windows.Forms.RibbonButton
    Friend WithEvents rbhPianiLayers As System.Windows.Forms.RibbonHost
    Friend WithEvents rbIGAColoriLinea As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbhLineColor As System.Windows.Forms.RibbonHost
End Class
End Namespace
