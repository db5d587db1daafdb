Namespace Forms
Partial Class FrmMdi2014
    Inherits ECTemplate.ECMDIParent2014

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMdi2014))
        Me.uecTabStrip = New System.Windows.Forms.Ribbon
        Me.RibbonOrbMenuNew = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuOpen = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuClose = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuSave = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuSaveAs = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuMailTo = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbOptionButtonEsci = New System.Windows.Forms.RibbonOrbOptionButton
        Me.rbQuickNew = New System.Windows.Forms.RibbonButton
        Me.rbQuickOpen = New System.Windows.Forms.RibbonButton
        Me.rbQuickSave = New System.Windows.Forms.RibbonButton
        Me.rbExport = New System.Windows.Forms.RibbonButton
        Me.rbQuickHelp = New System.Windows.Forms.RibbonButton
        Me.RibbonTabFile = New System.Windows.Forms.RibbonTab
        Me.rbLavori = New System.Windows.Forms.RibbonPanel
        Me.cmdFileNew = New System.Windows.Forms.RibbonButton
        Me.cmdFileOpen = New System.Windows.Forms.RibbonButton
        Me.cmdFileClose = New System.Windows.Forms.RibbonButton
        Me.btnSave = New System.Windows.Forms.RibbonButton
        Me.rbHomeSave_save = New System.Windows.Forms.RibbonButton
        Me.rbHomeSave_SaveAs = New System.Windows.Forms.RibbonButton
        Me.rbRTF = New System.Windows.Forms.RibbonPanel
        Me.btnEsporta = New System.Windows.Forms.RibbonButton
        Me.mnEsportaRTF = New System.Windows.Forms.RibbonButton
        Me.mnEsportaDXF = New System.Windows.Forms.RibbonButton
        Me.mnEsportaDXFPiano = New System.Windows.Forms.RibbonButton
        Me.mnEsportaDXFAssonometria = New System.Windows.Forms.RibbonButton
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator
        Me.mnStampaDisegno = New System.Windows.Forms.RibbonButton
        Me.rbFinestra = New System.Windows.Forms.RibbonPanel
        Me.cmdFileProjects = New System.Windows.Forms.RibbonButton
        Me.RibbonTabTools = New System.Windows.Forms.RibbonTab
        Me.rbStrumenti = New System.Windows.Forms.RibbonPanel
        Me.cmdToolsOfficeInfo = New System.Windows.Forms.RibbonButton
        Me.cmdToolsPaths = New System.Windows.Forms.RibbonButton
        Me.btnImpostazioni = New System.Windows.Forms.RibbonButton
        Me.btnCopiaDefault = New System.Windows.Forms.RibbonButton
        Me.btnArchiviAcc = New System.Windows.Forms.RibbonButton
        Me.RibbonTabSupport = New System.Windows.Forms.RibbonTab
        Me.rbSupporto = New System.Windows.Forms.RibbonPanel
        Me.cmdSupportMailTo = New System.Windows.Forms.RibbonButton
        Me.cmdSupportHelp = New System.Windows.Forms.RibbonButton
        Me.cmdSupportWebLink = New System.Windows.Forms.RibbonButton
        Me.cmdSupportAbout = New System.Windows.Forms.RibbonButton
        Me.cmdLogsFolder = New System.Windows.Forms.RibbonButton
        Me.cmdImportaArchivio = New System.Windows.Forms.RibbonButton
        Me.RibbonTabHome = New System.Windows.Forms.RibbonTab
        Me.rbEsciIGA = New System.Windows.Forms.RibbonPanel
        Me.btnChiudiIGA = New System.Windows.Forms.RibbonButton
        Me.rbPianiLayers = New System.Windows.Forms.RibbonPanel
        Me.btnGestPiani = New System.Windows.Forms.RibbonButton
        Me.btnGridOsnap = New System.Windows.Forms.RibbonButton
        Me.mnGridSnap = New System.Windows.Forms.RibbonButton
        Me.mnOsnap = New System.Windows.Forms.RibbonButton
        Me.btnGestLayers = New System.Windows.Forms.RibbonButton
        Me.rbhPianiLayers = New System.Windows.Forms.RibbonHost
        Me.pnlPianiLayersIGA = New CALDATO.Termostrisce.UI.UserControls.ucIGAPianiLayerPanel
        Me.rbIGAColoriLinea = New System.Windows.Forms.RibbonPanel
        Me.rbhLineColor = New System.Windows.Forms.RibbonHost
        Me.pnlLineColorIGA = New CALDATO.Termostrisce.UI.UserControls.ucIGALineColorPanel
        Me.RibbonTabUtility = New System.Windows.Forms.RibbonTab
        Me.rbUtility = New System.Windows.Forms.RibbonPanel
        Me.btnCut = New System.Windows.Forms.RibbonButton
        Me.btnCopy = New System.Windows.Forms.RibbonButton
        Me.btnPaste = New System.Windows.Forms.RibbonButton
        Me.btnDelete = New System.Windows.Forms.RibbonButton
        Me.btnUndo = New System.Windows.Forms.RibbonButton
        Me.btnMisura = New System.Windows.Forms.RibbonButton
        Me.mnMisuraDistanza = New System.Windows.Forms.RibbonButton
        Me.mnMisuraPercorso = New System.Windows.Forms.RibbonButton
        Me.mnMisuraArea = New System.Windows.Forms.RibbonButton
        Me.RibbonTabVisualizza = New System.Windows.Forms.RibbonTab
        Me.TabPanelViste = New System.Windows.Forms.RibbonPanel
        Me.btn3DOrbit = New System.Windows.Forms.RibbonButton
        Me.btnPlantView = New System.Windows.Forms.RibbonButton
        Me.btnChooseView = New System.Windows.Forms.RibbonButton
        Me.rbiVistaSE = New System.Windows.Forms.RibbonButton
        Me.rbiVistaSO = New System.Windows.Forms.RibbonButton
        Me.rbiVistaNE = New System.Windows.Forms.RibbonButton
        Me.rbiVistaNO = New System.Windows.Forms.RibbonButton
        Me.TabPanel1 = New System.Windows.Forms.RibbonPanel
        Me.btnZoomIn = New System.Windows.Forms.RibbonButton
        Me.btnZoomOUT = New System.Windows.Forms.RibbonButton
        Me.btnZoomALL = New System.Windows.Forms.RibbonButton
        Me.btnZoomWINDOW = New System.Windows.Forms.RibbonButton
        Me.btnZoomUNDO = New System.Windows.Forms.RibbonButton
        Me.TabVisualizzaRisultati = New System.Windows.Forms.RibbonTab
        Me.TabPanelIGAViste_Ris = New System.Windows.Forms.RibbonPanel
        Me.btnOrbita3D_Ris = New System.Windows.Forms.RibbonButton
        Me.btnPianta_Ris = New System.Windows.Forms.RibbonButton
        Me.cmdDistanzaPiani = New System.Windows.Forms.RibbonButton
        Me.btnViste_Ris = New System.Windows.Forms.RibbonButton
        Me.mnVistaSO = New System.Windows.Forms.RibbonButton
        Me.mnVistaSE = New System.Windows.Forms.RibbonButton
        Me.mnVistaNE = New System.Windows.Forms.RibbonButton
        Me.mnVistaNO = New System.Windows.Forms.RibbonButton
        Me.rbZoomRis = New System.Windows.Forms.RibbonPanel
        Me.mnuZoomIN = New System.Windows.Forms.RibbonButton
        Me.mnuZoomOut = New System.Windows.Forms.RibbonButton
        Me.mnuZoomAll = New System.Windows.Forms.RibbonButton
        Me.mnuZoomWin = New System.Windows.Forms.RibbonButton
        Me.mnuZoomUndo = New System.Windows.Forms.RibbonButton
        Me.TabStripPageVisRis = New System.Windows.Forms.RibbonPanel
        Me.btnNumerazioneNodi = New System.Windows.Forms.RibbonButton
        Me.mnNumeriBocchette = New System.Windows.Forms.RibbonButton
        Me.mnNumeriNodi = New System.Windows.Forms.RibbonButton
        Me.TabPanelIGAZoom_Ris = New System.Windows.Forms.RibbonPanel
        Me.btnZoomInRis = New System.Windows.Forms.RibbonButton
        Me.btnZoomOutRis = New System.Windows.Forms.RibbonButton
        Me.RibbbonTabLegende = New System.Windows.Forms.RibbonTab
        Me.TabStripPageLegende = New System.Windows.Forms.RibbonPanel
        Me.btnConfigurazione = New System.Windows.Forms.RibbonButton
        Me.mnuCfgLegendeBocchette = New System.Windows.Forms.RibbonButton
        Me.mnuCfgLegendeCanali = New System.Windows.Forms.RibbonButton
        Me.mnuCfgLegendeVentilatore = New System.Windows.Forms.RibbonButton
        Me.btnInserimento = New System.Windows.Forms.RibbonButton
        Me.mnuInsLegendeBocchette = New System.Windows.Forms.RibbonButton
        Me.mnuInsLegendeCanali = New System.Windows.Forms.RibbonButton
        Me.mnuInsLegendeVentilatore = New System.Windows.Forms.RibbonButton
        Me.btnLegendeModifica = New System.Windows.Forms.RibbonButton
        Me.btnLegendeSposta = New System.Windows.Forms.RibbonButton
        Me.btnCancLegenda = New System.Windows.Forms.RibbonButton
        Me.mnuDeleteLegendeSingola = New System.Windows.Forms.RibbonButton
        Me.mnuDeleteLegendeTutte = New System.Windows.Forms.RibbonButton
        Me.RibbbonTabCalcoli = New System.Windows.Forms.RibbonTab
        Me.TabStripPageCalcoli = New System.Windows.Forms.RibbonPanel
        Me.btnCalcola = New System.Windows.Forms.RibbonButton
        Me.mnuCalcolaImpCorrente = New System.Windows.Forms.RibbonButton
        Me.mnuCalcolaImpTutti = New System.Windows.Forms.RibbonButton
        Me.btnRicalcola = New System.Windows.Forms.RibbonButton
        Me.mnuRicalcolaImpCorrente = New System.Windows.Forms.RibbonButton
        Me.mnuRicalcolaImpTutti = New System.Windows.Forms.RibbonButton
        Me.btnDatiImpianto = New System.Windows.Forms.RibbonButton
        Me.btnDatiAccessori = New System.Windows.Forms.RibbonButton
        Me.TabPanelImp_Calcoli = New System.Windows.Forms.RibbonPanel
        Me.rbhImpianticalcoli = New System.Windows.Forms.RibbonHost
        Me.pnlImpiantiCalcoli = New CALDATO.Termostrisce.UI.UserControls.ucImpiantiCalcoli
        Me.panelModifica = New System.Windows.Forms.RibbonPanel
        Me.btnModifica = New System.Windows.Forms.RibbonButton
        Me.btnSostituisci = New System.Windows.Forms.RibbonButton
        Me.RibbonTabConfiguratore = New System.Windows.Forms.RibbonTab
        Me.rbPanelConfigClose = New System.Windows.Forms.RibbonPanel
        Me.btcChiudiConfig = New System.Windows.Forms.RibbonButton
        Me.btnConfigDelItem = New System.Windows.Forms.RibbonPanel
        Me.btnConfigNewZona = New System.Windows.Forms.RibbonButton
        Me.btnConfigEditZona = New System.Windows.Forms.RibbonButton
        Me.btnConfigCopyZona = New System.Windows.Forms.RibbonButton
        Me.btnConfigDeleteZona = New System.Windows.Forms.RibbonButton
        Me.btnConfigCalcFabZona = New System.Windows.Forms.RibbonButton
        Me.rbPanelConfigReti = New System.Windows.Forms.RibbonPanel
        Me.btnConfigEditTermos = New System.Windows.Forms.RibbonButton
        Me.btnConfigDeleteTermos = New System.Windows.Forms.RibbonButton
        Me.btnConfigCalcTermos = New System.Windows.Forms.RibbonButton
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel
        Me.btnConfigNewUnitaS = New System.Windows.Forms.RibbonButton
        Me.btnConfigEditUnitaS = New System.Windows.Forms.RibbonButton
        Me.btnConfigCopyUnitaS = New System.Windows.Forms.RibbonButton
        Me.btnConfigDeleteUnitaS = New System.Windows.Forms.RibbonButton
        Me.sbIGA = New AxObriMex.AxEcStatusBar
        Me.tipToolTip = New Valvano.ctlEcStandardTooltip(Me.components)
        Me.txtHiddenSelect = New System.Windows.Forms.TextBox
        Me.cmdZoomUndoRis = New System.Windows.Forms.Button
        Me.pnlMDI = New CALDATO.Termostrisce.UI.Forms.Elements.DockPanelELLELIA
        Me.PlaceholderPanel = New CALDATO.Termostrisce.UI.Forms.Elements.DockPanelELLELIA
        Me.bgWorker = New System.ComponentModel.BackgroundWorker
        Me.tmrFocus = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        CType(Me.sbIGA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uecTabStrip
        '
        resources.ApplyResources(Me.uecTabStrip, "uecTabStrip")
        Me.uecTabStrip.Minimized = False
        Me.uecTabStrip.Name = "uecTabStrip"
        '
        '
        '
        Me.uecTabStrip.OrbDropDown.AccessibleDescription = resources.GetString("uecTabStrip.OrbDropDown.AccessibleDescription")
        Me.uecTabStrip.OrbDropDown.AccessibleName = resources.GetString("uecTabStrip.OrbDropDown.AccessibleName")
        Me.uecTabStrip.OrbDropDown.Anchor = CType(resources.GetObject("uecTabStrip.OrbDropDown.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.uecTabStrip.OrbDropDown.BackgroundImage = CType(resources.GetObject("uecTabStrip.OrbDropDown.BackgroundImage"), System.Drawing.Image)
        Me.uecTabStrip.OrbDropDown.BackgroundImageLayout = CType(resources.GetObject("uecTabStrip.OrbDropDown.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.uecTabStrip.OrbDropDown.BorderRoundness = 8
        Me.uecTabStrip.OrbDropDown.Dock = CType(resources.GetObject("uecTabStrip.OrbDropDown.Dock"), System.Windows.Forms.DockStyle)
        Me.uecTabStrip.OrbDropDown.Font = CType(resources.GetObject("uecTabStrip.OrbDropDown.Font"), System.Drawing.Font)
        Me.uecTabStrip.OrbDropDown.ImeMode = CType(resources.GetObject("uecTabStrip.OrbDropDown.ImeMode"), System.Windows.Forms.ImeMode)
        Me.uecTabStrip.OrbDropDown.Location = CType(resources.GetObject("uecTabStrip.OrbDropDown.Location"), System.Drawing.Point)
        Me.uecTabStrip.OrbDropDown.MaximumSize = CType(resources.GetObject("uecTabStrip.OrbDropDown.MaximumSize"), System.Drawing.Size)
        Me.uecTabStrip.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuNew)
        Me.uecTabStrip.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuOpen)
        Me.uecTabStrip.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuClose)
        Me.uecTabStrip.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuSave)
        Me.uecTabStrip.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuSaveAs)
        Me.uecTabStrip.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuMailTo)
        Me.uecTabStrip.OrbDropDown.Name = ""
        Me.uecTabStrip.OrbDropDown.OptionItems.Add(Me.RibbonOrbOptionButtonEsci)
        Me.uecTabStrip.OrbDropDown.RightToLeft = CType(resources.GetObject("uecTabStrip.OrbDropDown.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.uecTabStrip.OrbDropDown.Size = CType(resources.GetObject("uecTabStrip.OrbDropDown.Size"), System.Drawing.Size)
        Me.uecTabStrip.OrbDropDown.TabIndex = CType(resources.GetObject("uecTabStrip.OrbDropDown.TabIndex"), Integer)
        Me.uecTabStrip.OrbImage = Nothing
        Me.uecTabStrip.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2013
        Me.uecTabStrip.QuickAcessToolbar.DropDownButtonVisible = False
        Me.uecTabStrip.QuickAcessToolbar.Items.Add(Me.rbQuickNew)
        Me.uecTabStrip.QuickAcessToolbar.Items.Add(Me.rbQuickOpen)
        Me.uecTabStrip.QuickAcessToolbar.Items.Add(Me.rbQuickSave)
        Me.uecTabStrip.QuickAcessToolbar.Items.Add(Me.rbExport)
        Me.uecTabStrip.QuickAcessToolbar.Items.Add(Me.rbQuickHelp)
        Me.uecTabStrip.QuickAcessToolbar.Text = resources.GetString("uecTabStrip.QuickAcessToolbar.Text")
        Me.uecTabStrip.QuickAcessToolbar.ToolTip = resources.GetString("uecTabStrip.QuickAcessToolbar.ToolTip")
        Me.uecTabStrip.QuickAcessToolbar.ToolTipImage = CType(resources.GetObject("uecTabStrip.QuickAcessToolbar.ToolTipImage"), System.Drawing.Image)
        Me.uecTabStrip.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.uecTabStrip.Tabs.Add(Me.RibbonTabFile)
        Me.uecTabStrip.Tabs.Add(Me.RibbonTabTools)
        Me.uecTabStrip.Tabs.Add(Me.RibbonTabSupport)
        Me.uecTabStrip.Tabs.Add(Me.RibbonTabHome)
        Me.uecTabStrip.Tabs.Add(Me.RibbonTabUtility)
        Me.uecTabStrip.Tabs.Add(Me.RibbonTabVisualizza)
        Me.uecTabStrip.Tabs.Add(Me.TabVisualizzaRisultati)
        Me.uecTabStrip.Tabs.Add(Me.RibbbonTabLegende)
        Me.uecTabStrip.Tabs.Add(Me.RibbbonTabCalcoli)
        Me.uecTabStrip.Tabs.Add(Me.RibbonTabConfiguratore)
        Me.uecTabStrip.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.uecTabStrip.ThemeColor = System.Windows.Forms.RibbonTheme.Blue
        Me.tipToolTip.SetToolTip(Me.uecTabStrip, resources.GetString("uecTabStrip.ToolTip"))
        '
        'RibbonOrbMenuNew
        '
        CType(Me.RibbonOrbMenuNew, System.Windows.Forms.RibbonButton).DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuNew.Image = CType(resources.GetObject("RibbonOrbMenuNew.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuNew.SmallImage = CType(resources.GetObject("RibbonOrbMenuNew.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbMenuNew, "RibbonOrbMenuNew")
        '
        'RibbonOrbMenuOpen
        '
        CType(Me.RibbonOrbMenuOpen, System.Windows.Forms.RibbonButton).DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuOpen.Image = CType(resources.GetObject("RibbonOrbMenuOpen.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuOpen.SmallImage = CType(resources.GetObject("RibbonOrbMenuOpen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbMenuOpen, "RibbonOrbMenuOpen")
        '
        'RibbonOrbMenuClose
        '
        CType(Me.RibbonOrbMenuClose, System.Windows.Forms.RibbonButton).DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuClose.Image = CType(resources.GetObject("RibbonOrbMenuClose.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuClose.SmallImage = CType(resources.GetObject("RibbonOrbMenuClose.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbMenuClose, "RibbonOrbMenuClose")
        '
        'RibbonOrbMenuSave
        '
        CType(Me.RibbonOrbMenuSave, System.Windows.Forms.RibbonButton).DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuSave.Image = CType(resources.GetObject("RibbonOrbMenuSave.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuSave.SmallImage = CType(resources.GetObject("RibbonOrbMenuSave.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbMenuSave, "RibbonOrbMenuSave")
        '
        'RibbonOrbMenuSaveAs
        '
        CType(Me.RibbonOrbMenuSaveAs, System.Windows.Forms.RibbonButton).DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuSaveAs.Image = CType(resources.GetObject("RibbonOrbMenuSaveAs.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuSaveAs.SmallImage = CType(resources.GetObject("RibbonOrbMenuSaveAs.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbMenuSaveAs, "RibbonOrbMenuSaveAs")
        '
        'RibbonOrbMenuMailTo
        '
        CType(Me.RibbonOrbMenuMailTo, System.Windows.Forms.RibbonButton).DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuMailTo.Image = CType(resources.GetObject("RibbonOrbMenuMailTo.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuMailTo.SmallImage = CType(resources.GetObject("RibbonOrbMenuMailTo.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbMenuMailTo, "RibbonOrbMenuMailTo")
        '
        'RibbonOrbOptionButtonEsci
        '
        Me.RibbonOrbOptionButtonEsci.Image = CType(resources.GetObject("RibbonOrbOptionButtonEsci.Image"), System.Drawing.Image)
        Me.RibbonOrbOptionButtonEsci.SmallImage = CType(resources.GetObject("RibbonOrbOptionButtonEsci.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonOrbOptionButtonEsci, "RibbonOrbOptionButtonEsci")
        '
        'rbQuickNew
        '
        Me.rbQuickNew.Image = CType(resources.GetObject("rbQuickNew.Image"), System.Drawing.Image)
        Me.rbQuickNew.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.rbQuickNew.SmallImage = CType(resources.GetObject("rbQuickNew.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbQuickNew, "rbQuickNew")
        '
        'rbQuickOpen
        '
        Me.rbQuickOpen.Image = CType(resources.GetObject("rbQuickOpen.Image"), System.Drawing.Image)
        Me.rbQuickOpen.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.rbQuickOpen.SmallImage = CType(resources.GetObject("rbQuickOpen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbQuickOpen, "rbQuickOpen")
        '
        'rbQuickSave
        '
        Me.rbQuickSave.Image = CType(resources.GetObject("rbQuickSave.Image"), System.Drawing.Image)
        Me.rbQuickSave.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.rbQuickSave.SmallImage = CType(resources.GetObject("rbQuickSave.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbQuickSave, "rbQuickSave")
        '
        'rbExport
        '
        Me.rbExport.Image = CType(resources.GetObject("rbExport.Image"), System.Drawing.Image)
        Me.rbExport.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.rbExport.SmallImage = CType(resources.GetObject("rbExport.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbExport, "rbExport")
        '
        'rbQuickHelp
        '
        Me.rbQuickHelp.Image = CType(resources.GetObject("rbQuickHelp.Image"), System.Drawing.Image)
        Me.rbQuickHelp.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.rbQuickHelp.SmallImage = CType(resources.GetObject("rbQuickHelp.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbQuickHelp, "rbQuickHelp")
        '
        'RibbonTabFile
        '
        Me.RibbonTabFile.Panels.Add(Me.rbLavori)
        Me.RibbonTabFile.Panels.Add(Me.rbRTF)
        Me.RibbonTabFile.Panels.Add(Me.rbFinestra)
        Me.RibbonTabFile.Tag = "1"
        resources.ApplyResources(Me.RibbonTabFile, "RibbonTabFile")
        '
        'rbLavori
        '
        Me.rbLavori.ButtonMoreEnabled = False
        Me.rbLavori.ButtonMoreVisible = False
        Me.rbLavori.Items.Add(Me.cmdFileNew)
        Me.rbLavori.Items.Add(Me.cmdFileOpen)
        Me.rbLavori.Items.Add(Me.cmdFileClose)
        Me.rbLavori.Items.Add(Me.btnSave)
        resources.ApplyResources(Me.rbLavori, "rbLavori")
        '
        'cmdFileNew
        '
        Me.cmdFileNew.Image = CType(resources.GetObject("cmdFileNew.Image"), System.Drawing.Image)
        Me.cmdFileNew.SmallImage = CType(resources.GetObject("cmdFileNew.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdFileNew, "cmdFileNew")
        '
        'cmdFileOpen
        '
        Me.cmdFileOpen.Image = CType(resources.GetObject("cmdFileOpen.Image"), System.Drawing.Image)
        Me.cmdFileOpen.SmallImage = CType(resources.GetObject("cmdFileOpen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdFileOpen, "cmdFileOpen")
        '
        'cmdFileClose
        '
        Me.cmdFileClose.Image = CType(resources.GetObject("cmdFileClose.Image"), System.Drawing.Image)
        Me.cmdFileClose.SmallImage = CType(resources.GetObject("cmdFileClose.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdFileClose, "cmdFileClose")
        '
        'btnSave
        '
        Me.btnSave.DropDownItems.Add(Me.rbHomeSave_save)
        Me.btnSave.DropDownItems.Add(Me.rbHomeSave_SaveAs)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.SmallImage = CType(resources.GetObject("btnSave.SmallImage"), System.Drawing.Image)
        Me.btnSave.Style = System.Windows.Forms.RibbonButtonStyle.SplitDropDown
        resources.ApplyResources(Me.btnSave, "btnSave")
        '
        'rbHomeSave_save
        '
        Me.rbHomeSave_save.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.rbHomeSave_save.Image = CType(resources.GetObject("rbHomeSave_save.Image"), System.Drawing.Image)
        Me.rbHomeSave_save.SmallImage = CType(resources.GetObject("rbHomeSave_save.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbHomeSave_save, "rbHomeSave_save")
        '
        'rbHomeSave_SaveAs
        '
        Me.rbHomeSave_SaveAs.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.rbHomeSave_SaveAs.Image = CType(resources.GetObject("rbHomeSave_SaveAs.Image"), System.Drawing.Image)
        Me.rbHomeSave_SaveAs.SmallImage = CType(resources.GetObject("rbHomeSave_SaveAs.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbHomeSave_SaveAs, "rbHomeSave_SaveAs")
        '
        'rbRTF
        '
        Me.rbRTF.ButtonMoreEnabled = False
        Me.rbRTF.ButtonMoreVisible = False
        Me.rbRTF.Items.Add(Me.btnEsporta)
        resources.ApplyResources(Me.rbRTF, "rbRTF")
        '
        'btnEsporta
        '
        Me.btnEsporta.DropDownItems.Add(Me.mnEsportaRTF)
        Me.btnEsporta.DropDownItems.Add(Me.mnEsportaDXF)
        Me.btnEsporta.DropDownItems.Add(Me.RibbonSeparator1)
        Me.btnEsporta.DropDownItems.Add(Me.mnStampaDisegno)
        Me.btnEsporta.Image = CType(resources.GetObject("btnEsporta.Image"), System.Drawing.Image)
        Me.btnEsporta.SmallImage = CType(resources.GetObject("btnEsporta.SmallImage"), System.Drawing.Image)
        Me.btnEsporta.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnEsporta, "btnEsporta")
        '
        'mnEsportaRTF
        '
        Me.mnEsportaRTF.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnEsportaRTF.Image = CType(resources.GetObject("mnEsportaRTF.Image"), System.Drawing.Image)
        Me.mnEsportaRTF.SmallImage = CType(resources.GetObject("mnEsportaRTF.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnEsportaRTF, "mnEsportaRTF")
        '
        'mnEsportaDXF
        '
        Me.mnEsportaDXF.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnEsportaDXF.DropDownItems.Add(Me.mnEsportaDXFPiano)
        Me.mnEsportaDXF.DropDownItems.Add(Me.mnEsportaDXFAssonometria)
        Me.mnEsportaDXF.Image = CType(resources.GetObject("mnEsportaDXF.Image"), System.Drawing.Image)
        Me.mnEsportaDXF.SmallImage = CType(resources.GetObject("mnEsportaDXF.SmallImage"), System.Drawing.Image)
        Me.mnEsportaDXF.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.mnEsportaDXF, "mnEsportaDXF")
        '
        'mnEsportaDXFPiano
        '
        Me.mnEsportaDXFPiano.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnEsportaDXFPiano.Image = CType(resources.GetObject("mnEsportaDXFPiano.Image"), System.Drawing.Image)
        Me.mnEsportaDXFPiano.SmallImage = CType(resources.GetObject("mnEsportaDXFPiano.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnEsportaDXFPiano, "mnEsportaDXFPiano")
        '
        'mnEsportaDXFAssonometria
        '
        Me.mnEsportaDXFAssonometria.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnEsportaDXFAssonometria.Image = CType(resources.GetObject("mnEsportaDXFAssonometria.Image"), System.Drawing.Image)
        Me.mnEsportaDXFAssonometria.SmallImage = CType(resources.GetObject("mnEsportaDXFAssonometria.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnEsportaDXFAssonometria, "mnEsportaDXFAssonometria")
        '
        'RibbonSeparator1
        '
        resources.ApplyResources(Me.RibbonSeparator1, "RibbonSeparator1")
        '
        'mnStampaDisegno
        '
        Me.mnStampaDisegno.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnStampaDisegno.Image = CType(resources.GetObject("mnStampaDisegno.Image"), System.Drawing.Image)
        Me.mnStampaDisegno.SmallImage = CType(resources.GetObject("mnStampaDisegno.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnStampaDisegno, "mnStampaDisegno")
        '
        'rbFinestra
        '
        Me.rbFinestra.ButtonMoreEnabled = False
        Me.rbFinestra.ButtonMoreVisible = False
        Me.rbFinestra.Items.Add(Me.cmdFileProjects)
        resources.ApplyResources(Me.rbFinestra, "rbFinestra")
        '
        'cmdFileProjects
        '
        Me.cmdFileProjects.Image = CType(resources.GetObject("cmdFileProjects.Image"), System.Drawing.Image)
        Me.cmdFileProjects.SmallImage = CType(resources.GetObject("cmdFileProjects.SmallImage"), System.Drawing.Image)
        Me.cmdFileProjects.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.cmdFileProjects, "cmdFileProjects")
        '
        'RibbonTabTools
        '
        Me.RibbonTabTools.Panels.Add(Me.rbStrumenti)
        Me.RibbonTabTools.Tag = "1"
        resources.ApplyResources(Me.RibbonTabTools, "RibbonTabTools")
        '
        'rbStrumenti
        '
        Me.rbStrumenti.ButtonMoreEnabled = False
        Me.rbStrumenti.ButtonMoreVisible = False
        Me.rbStrumenti.Items.Add(Me.cmdToolsOfficeInfo)
        Me.rbStrumenti.Items.Add(Me.cmdToolsPaths)
        Me.rbStrumenti.Items.Add(Me.btnImpostazioni)
        Me.rbStrumenti.Items.Add(Me.btnCopiaDefault)
        Me.rbStrumenti.Items.Add(Me.btnArchiviAcc)
        resources.ApplyResources(Me.rbStrumenti, "rbStrumenti")
        '
        'cmdToolsOfficeInfo
        '
        Me.cmdToolsOfficeInfo.Image = CType(resources.GetObject("cmdToolsOfficeInfo.Image"), System.Drawing.Image)
        Me.cmdToolsOfficeInfo.SmallImage = CType(resources.GetObject("cmdToolsOfficeInfo.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdToolsOfficeInfo, "cmdToolsOfficeInfo")
        Me.cmdToolsOfficeInfo.Visible = False
        '
        'cmdToolsPaths
        '
        Me.cmdToolsPaths.Image = CType(resources.GetObject("cmdToolsPaths.Image"), System.Drawing.Image)
        Me.cmdToolsPaths.SmallImage = CType(resources.GetObject("cmdToolsPaths.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdToolsPaths, "cmdToolsPaths")
        '
        'btnImpostazioni
        '
        Me.btnImpostazioni.Image = CType(resources.GetObject("btnImpostazioni.Image"), System.Drawing.Image)
        Me.btnImpostazioni.SmallImage = CType(resources.GetObject("btnImpostazioni.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnImpostazioni, "btnImpostazioni")
        '
        'btnCopiaDefault
        '
        Me.btnCopiaDefault.Image = CType(resources.GetObject("btnCopiaDefault.Image"), System.Drawing.Image)
        Me.btnCopiaDefault.MinimumSize = New System.Drawing.Size(80, 63)
        Me.btnCopiaDefault.SmallImage = CType(resources.GetObject("btnCopiaDefault.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnCopiaDefault, "btnCopiaDefault")
        '
        'btnArchiviAcc
        '
        Me.btnArchiviAcc.Image = CType(resources.GetObject("btnArchiviAcc.Image"), System.Drawing.Image)
        Me.btnArchiviAcc.SmallImage = CType(resources.GetObject("btnArchiviAcc.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnArchiviAcc, "btnArchiviAcc")
        '
        'RibbonTabSupport
        '
        Me.RibbonTabSupport.Panels.Add(Me.rbSupporto)
        Me.RibbonTabSupport.Tag = "1"
        resources.ApplyResources(Me.RibbonTabSupport, "RibbonTabSupport")
        '
        'rbSupporto
        '
        Me.rbSupporto.ButtonMoreEnabled = False
        Me.rbSupporto.ButtonMoreVisible = False
        Me.rbSupporto.Items.Add(Me.cmdSupportMailTo)
        Me.rbSupporto.Items.Add(Me.cmdSupportHelp)
        Me.rbSupporto.Items.Add(Me.cmdSupportWebLink)
        Me.rbSupporto.Items.Add(Me.cmdSupportAbout)
        Me.rbSupporto.Items.Add(Me.cmdLogsFolder)
        Me.rbSupporto.Items.Add(Me.cmdImportaArchivio)
        resources.ApplyResources(Me.rbSupporto, "rbSupporto")
        '
        'cmdSupportMailTo
        '
        Me.cmdSupportMailTo.Image = CType(resources.GetObject("cmdSupportMailTo.Image"), System.Drawing.Image)
        Me.cmdSupportMailTo.MinimumSize = New System.Drawing.Size(80, 63)
        Me.cmdSupportMailTo.SmallImage = CType(resources.GetObject("cmdSupportMailTo.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdSupportMailTo, "cmdSupportMailTo")
        '
        'cmdSupportHelp
        '
        Me.cmdSupportHelp.Image = CType(resources.GetObject("cmdSupportHelp.Image"), System.Drawing.Image)
        Me.cmdSupportHelp.MinimumSize = New System.Drawing.Size(0, 63)
        Me.cmdSupportHelp.SmallImage = CType(resources.GetObject("cmdSupportHelp.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdSupportHelp, "cmdSupportHelp")
        '
        'cmdSupportWebLink
        '
        Me.cmdSupportWebLink.Image = CType(resources.GetObject("cmdSupportWebLink.Image"), System.Drawing.Image)
        Me.cmdSupportWebLink.SmallImage = CType(resources.GetObject("cmdSupportWebLink.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdSupportWebLink, "cmdSupportWebLink")
        '
        'cmdSupportAbout
        '
        Me.cmdSupportAbout.Image = CType(resources.GetObject("cmdSupportAbout.Image"), System.Drawing.Image)
        Me.cmdSupportAbout.SmallImage = CType(resources.GetObject("cmdSupportAbout.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdSupportAbout, "cmdSupportAbout")
        '
        'cmdLogsFolder
        '
        Me.cmdLogsFolder.Image = My.Resources.Resources.LogFolder
        Me.cmdLogsFolder.SmallImage = CType(resources.GetObject("cmdLogsFolder.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdLogsFolder, "cmdLogsFolder")
        Me.cmdLogsFolder.Visible = False
        '
        'cmdImportaArchivio
        '
        Me.cmdImportaArchivio.Image = My.Resources.Resources.impostazioni
        Me.cmdImportaArchivio.SmallImage = CType(resources.GetObject("cmdImportaArchivio.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.cmdImportaArchivio, "cmdImportaArchivio")
        '
        'RibbonTabHome
        '
        Me.RibbonTabHome.Panels.Add(Me.rbEsciIGA)
        Me.RibbonTabHome.Panels.Add(Me.rbPianiLayers)
        Me.RibbonTabHome.Panels.Add(Me.rbIGAColoriLinea)
        Me.RibbonTabHome.Tag = "32"
        resources.ApplyResources(Me.RibbonTabHome, "RibbonTabHome")
        '
        'rbEsciIGA
        '
        Me.rbEsciIGA.ButtonMoreEnabled = False
        Me.rbEsciIGA.ButtonMoreVisible = False
        Me.rbEsciIGA.Items.Add(Me.btnChiudiIGA)
        resources.ApplyResources(Me.rbEsciIGA, "rbEsciIGA")
        '
        'btnChiudiIGA
        '
        Me.btnChiudiIGA.Image = CType(resources.GetObject("btnChiudiIGA.Image"), System.Drawing.Image)
        Me.btnChiudiIGA.MinimumSize = New System.Drawing.Size(80, 0)
        Me.btnChiudiIGA.SmallImage = CType(resources.GetObject("btnChiudiIGA.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnChiudiIGA, "btnChiudiIGA")
        '
        'rbPianiLayers
        '
        Me.rbPianiLayers.ButtonMoreEnabled = False
        Me.rbPianiLayers.ButtonMoreVisible = False
        Me.rbPianiLayers.Items.Add(Me.btnGestPiani)
        Me.rbPianiLayers.Items.Add(Me.btnGridOsnap)
        Me.rbPianiLayers.Items.Add(Me.btnGestLayers)
        Me.rbPianiLayers.Items.Add(Me.rbhPianiLayers)
        resources.ApplyResources(Me.rbPianiLayers, "rbPianiLayers")
        '
        'btnGestPiani
        '
        Me.btnGestPiani.Image = CType(resources.GetObject("btnGestPiani.Image"), System.Drawing.Image)
        Me.btnGestPiani.SmallImage = CType(resources.GetObject("btnGestPiani.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnGestPiani, "btnGestPiani")
        '
        'btnGridOsnap
        '
        Me.btnGridOsnap.DropDownItems.Add(Me.mnGridSnap)
        Me.btnGridOsnap.DropDownItems.Add(Me.mnOsnap)
        Me.btnGridOsnap.Image = CType(resources.GetObject("btnGridOsnap.Image"), System.Drawing.Image)
        Me.btnGridOsnap.SmallImage = CType(resources.GetObject("btnGridOsnap.SmallImage"), System.Drawing.Image)
        Me.btnGridOsnap.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnGridOsnap, "btnGridOsnap")
        '
        'mnGridSnap
        '
        Me.mnGridSnap.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnGridSnap.Image = CType(resources.GetObject("mnGridSnap.Image"), System.Drawing.Image)
        Me.mnGridSnap.SmallImage = CType(resources.GetObject("mnGridSnap.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnGridSnap, "mnGridSnap")
        '
        'mnOsnap
        '
        Me.mnOsnap.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnOsnap.Image = CType(resources.GetObject("mnOsnap.Image"), System.Drawing.Image)
        Me.mnOsnap.SmallImage = CType(resources.GetObject("mnOsnap.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnOsnap, "mnOsnap")
        '
        'btnGestLayers
        '
        Me.btnGestLayers.Image = CType(resources.GetObject("btnGestLayers.Image"), System.Drawing.Image)
        Me.btnGestLayers.SmallImage = CType(resources.GetObject("btnGestLayers.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnGestLayers, "btnGestLayers")
        '
        'rbhPianiLayers
        '
        Me.rbhPianiLayers.HostedControl = Me.pnlPianiLayersIGA
        Me.rbhPianiLayers.HostedControlBugFix = False
        resources.ApplyResources(Me.rbhPianiLayers, "rbhPianiLayers")
        '
        'pnlPianiLayersIGA
        '
        resources.ApplyResources(Me.pnlPianiLayersIGA, "pnlPianiLayersIGA")
        Me.pnlPianiLayersIGA.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPianiLayersIGA.Name = "pnlPianiLayersIGA"
        Me.tipToolTip.SetToolTip(Me.pnlPianiLayersIGA, resources.GetString("pnlPianiLayersIGA.ToolTip"))
        '
        'rbIGAColoriLinea
        '
        Me.rbIGAColoriLinea.ButtonMoreEnabled = False
        Me.rbIGAColoriLinea.ButtonMoreVisible = False
        Me.rbIGAColoriLinea.Items.Add(Me.rbhLineColor)
        resources.ApplyResources(Me.rbIGAColoriLinea, "rbIGAColoriLinea")
        '
        'rbhLineColor
        '
        Me.rbhLineColor.HostedControl = Me.pnlLineColorIGA
        Me.rbhLineColor.HostedControlBugFix = False
        resources.ApplyResources(Me.rbhLineColor, "rbhLineColor")
        '
        'pnlLineColorIGA
        '
        resources.ApplyResources(Me.pnlLineColorIGA, "pnlLineColorIGA")
        Me.pnlLineColorIGA.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLineColorIGA.Name = "pnlLineColorIGA"
        Me.tipToolTip.SetToolTip(Me.pnlLineColorIGA, resources.GetString("pnlLineColorIGA.ToolTip"))
        '
        'RibbonTabUtility
        '
        Me.RibbonTabUtility.Panels.Add(Me.rbUtility)
        Me.RibbonTabUtility.Tag = "32"
        resources.ApplyResources(Me.RibbonTabUtility, "RibbonTabUtility")
        '
        'rbUtility
        '
        Me.rbUtility.ButtonMoreEnabled = False
        Me.rbUtility.ButtonMoreVisible = False
        Me.rbUtility.Items.Add(Me.btnCut)
        Me.rbUtility.Items.Add(Me.btnCopy)
        Me.rbUtility.Items.Add(Me.btnPaste)
        Me.rbUtility.Items.Add(Me.btnDelete)
        Me.rbUtility.Items.Add(Me.btnUndo)
        Me.rbUtility.Items.Add(Me.btnMisura)
        resources.ApplyResources(Me.rbUtility, "rbUtility")
        '
        'btnCut
        '
        Me.btnCut.Image = CType(resources.GetObject("btnCut.Image"), System.Drawing.Image)
        Me.btnCut.SmallImage = CType(resources.GetObject("btnCut.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnCut, "btnCut")
        '
        'btnCopy
        '
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.SmallImage = CType(resources.GetObject("btnCopy.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnCopy, "btnCopy")
        '
        'btnPaste
        '
        Me.btnPaste.Image = CType(resources.GetObject("btnPaste.Image"), System.Drawing.Image)
        Me.btnPaste.SmallImage = CType(resources.GetObject("btnPaste.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnPaste, "btnPaste")
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.SmallImage = CType(resources.GetObject("btnDelete.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        '
        'btnUndo
        '
        Me.btnUndo.Image = CType(resources.GetObject("btnUndo.Image"), System.Drawing.Image)
        Me.btnUndo.SmallImage = CType(resources.GetObject("btnUndo.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnUndo, "btnUndo")
        '
        'btnMisura
        '
        Me.btnMisura.DropDownItems.Add(Me.mnMisuraDistanza)
        Me.btnMisura.DropDownItems.Add(Me.mnMisuraPercorso)
        Me.btnMisura.DropDownItems.Add(Me.mnMisuraArea)
        Me.btnMisura.Image = CType(resources.GetObject("btnMisura.Image"), System.Drawing.Image)
        Me.btnMisura.SmallImage = CType(resources.GetObject("btnMisura.SmallImage"), System.Drawing.Image)
        Me.btnMisura.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnMisura, "btnMisura")
        '
        'mnMisuraDistanza
        '
        Me.mnMisuraDistanza.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnMisuraDistanza.Image = CType(resources.GetObject("mnMisuraDistanza.Image"), System.Drawing.Image)
        Me.mnMisuraDistanza.SmallImage = CType(resources.GetObject("mnMisuraDistanza.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnMisuraDistanza, "mnMisuraDistanza")
        '
        'mnMisuraPercorso
        '
        Me.mnMisuraPercorso.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnMisuraPercorso.Image = CType(resources.GetObject("mnMisuraPercorso.Image"), System.Drawing.Image)
        Me.mnMisuraPercorso.SmallImage = CType(resources.GetObject("mnMisuraPercorso.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnMisuraPercorso, "mnMisuraPercorso")
        '
        'mnMisuraArea
        '
        Me.mnMisuraArea.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnMisuraArea.Image = CType(resources.GetObject("mnMisuraArea.Image"), System.Drawing.Image)
        Me.mnMisuraArea.SmallImage = CType(resources.GetObject("mnMisuraArea.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnMisuraArea, "mnMisuraArea")
        '
        'RibbonTabVisualizza
        '
        Me.RibbonTabVisualizza.Panels.Add(Me.TabPanelViste)
        Me.RibbonTabVisualizza.Panels.Add(Me.TabPanel1)
        Me.RibbonTabVisualizza.Tag = "32"
        resources.ApplyResources(Me.RibbonTabVisualizza, "RibbonTabVisualizza")
        '
        'TabPanelViste
        '
        Me.TabPanelViste.ButtonMoreEnabled = False
        Me.TabPanelViste.ButtonMoreVisible = False
        Me.TabPanelViste.Items.Add(Me.btn3DOrbit)
        Me.TabPanelViste.Items.Add(Me.btnPlantView)
        Me.TabPanelViste.Items.Add(Me.btnChooseView)
        resources.ApplyResources(Me.TabPanelViste, "TabPanelViste")
        '
        'btn3DOrbit
        '
        Me.btn3DOrbit.Image = CType(resources.GetObject("btn3DOrbit.Image"), System.Drawing.Image)
        Me.btn3DOrbit.SmallImage = CType(resources.GetObject("btn3DOrbit.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btn3DOrbit, "btn3DOrbit")
        '
        'btnPlantView
        '
        Me.btnPlantView.Image = CType(resources.GetObject("btnPlantView.Image"), System.Drawing.Image)
        Me.btnPlantView.SmallImage = CType(resources.GetObject("btnPlantView.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnPlantView, "btnPlantView")
        '
        'btnChooseView
        '
        Me.btnChooseView.DropDownItems.Add(Me.rbiVistaSE)
        Me.btnChooseView.DropDownItems.Add(Me.rbiVistaSO)
        Me.btnChooseView.DropDownItems.Add(Me.rbiVistaNE)
        Me.btnChooseView.DropDownItems.Add(Me.rbiVistaNO)
        Me.btnChooseView.Image = CType(resources.GetObject("btnChooseView.Image"), System.Drawing.Image)
        Me.btnChooseView.SmallImage = CType(resources.GetObject("btnChooseView.SmallImage"), System.Drawing.Image)
        Me.btnChooseView.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnChooseView, "btnChooseView")
        '
        'rbiVistaSE
        '
        Me.rbiVistaSE.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.rbiVistaSE.Image = CType(resources.GetObject("rbiVistaSE.Image"), System.Drawing.Image)
        Me.rbiVistaSE.SmallImage = CType(resources.GetObject("rbiVistaSE.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbiVistaSE, "rbiVistaSE")
        '
        'rbiVistaSO
        '
        Me.rbiVistaSO.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.rbiVistaSO.Image = CType(resources.GetObject("rbiVistaSO.Image"), System.Drawing.Image)
        Me.rbiVistaSO.SmallImage = CType(resources.GetObject("rbiVistaSO.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbiVistaSO, "rbiVistaSO")
        '
        'rbiVistaNE
        '
        Me.rbiVistaNE.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.rbiVistaNE.Image = CType(resources.GetObject("rbiVistaNE.Image"), System.Drawing.Image)
        Me.rbiVistaNE.SmallImage = CType(resources.GetObject("rbiVistaNE.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbiVistaNE, "rbiVistaNE")
        '
        'rbiVistaNO
        '
        Me.rbiVistaNO.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.rbiVistaNO.Image = CType(resources.GetObject("rbiVistaNO.Image"), System.Drawing.Image)
        Me.rbiVistaNO.SmallImage = CType(resources.GetObject("rbiVistaNO.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.rbiVistaNO, "rbiVistaNO")
        '
        'TabPanel1
        '
        Me.TabPanel1.ButtonMoreEnabled = False
        Me.TabPanel1.ButtonMoreVisible = False
        Me.TabPanel1.Items.Add(Me.btnZoomIn)
        Me.TabPanel1.Items.Add(Me.btnZoomOUT)
        Me.TabPanel1.Items.Add(Me.btnZoomALL)
        Me.TabPanel1.Items.Add(Me.btnZoomWINDOW)
        Me.TabPanel1.Items.Add(Me.btnZoomUNDO)
        resources.ApplyResources(Me.TabPanel1, "TabPanel1")
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Image = CType(resources.GetObject("btnZoomIn.Image"), System.Drawing.Image)
        Me.btnZoomIn.SmallImage = CType(resources.GetObject("btnZoomIn.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnZoomIn, "btnZoomIn")
        '
        'btnZoomOUT
        '
        Me.btnZoomOUT.Image = CType(resources.GetObject("btnZoomOUT.Image"), System.Drawing.Image)
        Me.btnZoomOUT.SmallImage = CType(resources.GetObject("btnZoomOUT.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnZoomOUT, "btnZoomOUT")
        '
        'btnZoomALL
        '
        Me.btnZoomALL.Image = CType(resources.GetObject("btnZoomALL.Image"), System.Drawing.Image)
        Me.btnZoomALL.SmallImage = CType(resources.GetObject("btnZoomALL.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnZoomALL, "btnZoomALL")
        '
        'btnZoomWINDOW
        '
        Me.btnZoomWINDOW.Image = CType(resources.GetObject("btnZoomWINDOW.Image"), System.Drawing.Image)
        Me.btnZoomWINDOW.SmallImage = CType(resources.GetObject("btnZoomWINDOW.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnZoomWINDOW, "btnZoomWINDOW")
        '
        'btnZoomUNDO
        '
        Me.btnZoomUNDO.Image = CType(resources.GetObject("btnZoomUNDO.Image"), System.Drawing.Image)
        Me.btnZoomUNDO.SmallImage = CType(resources.GetObject("btnZoomUNDO.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnZoomUNDO, "btnZoomUNDO")
        '
        'TabVisualizzaRisultati
        '
        Me.TabVisualizzaRisultati.Panels.Add(Me.TabPanelIGAViste_Ris)
        Me.TabVisualizzaRisultati.Panels.Add(Me.rbZoomRis)
        Me.TabVisualizzaRisultati.Panels.Add(Me.TabStripPageVisRis)
        Me.TabVisualizzaRisultati.Panels.Add(Me.TabPanelIGAZoom_Ris)
        Me.TabVisualizzaRisultati.Tag = "64"
        resources.ApplyResources(Me.TabVisualizzaRisultati, "TabVisualizzaRisultati")
        '
        'TabPanelIGAViste_Ris
        '
        Me.TabPanelIGAViste_Ris.ButtonMoreEnabled = False
        Me.TabPanelIGAViste_Ris.ButtonMoreVisible = False
        Me.TabPanelIGAViste_Ris.Items.Add(Me.btnOrbita3D_Ris)
        Me.TabPanelIGAViste_Ris.Items.Add(Me.btnPianta_Ris)
        Me.TabPanelIGAViste_Ris.Items.Add(Me.cmdDistanzaPiani)
        Me.TabPanelIGAViste_Ris.Items.Add(Me.btnViste_Ris)
        resources.ApplyResources(Me.TabPanelIGAViste_Ris, "TabPanelIGAViste_Ris")
        '
        'btnOrbita3D_Ris
        '
        Me.btnOrbita3D_Ris.Image = CType(resources.GetObject("btnOrbita3D_Ris.Image"), System.Drawing.Image)
        Me.btnOrbita3D_Ris.SmallImage = CType(resources.GetObject("btnOrbita3D_Ris.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnOrbita3D_Ris, "btnOrbita3D_Ris")
        '
        'btnPianta_Ris
        '
        Me.btnPianta_Ris.Image = CType(resources.GetObject("btnPianta_Ris.Image"), System.Drawing.Image)
        Me.btnPianta_Ris.SmallImage = CType(resources.GetObject("btnPianta_Ris.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnPianta_Ris, "btnPianta_Ris")
        '
        'cmdDistanzaPiani
        '
        resources.ApplyResources(Me.cmdDistanzaPiani, "cmdDistanzaPiani")
        '
        'btnViste_Ris
        '
        Me.btnViste_Ris.DropDownItems.Add(Me.mnVistaSO)
        Me.btnViste_Ris.DropDownItems.Add(Me.mnVistaSE)
        Me.btnViste_Ris.DropDownItems.Add(Me.mnVistaNE)
        Me.btnViste_Ris.DropDownItems.Add(Me.mnVistaNO)
        Me.btnViste_Ris.Image = CType(resources.GetObject("btnViste_Ris.Image"), System.Drawing.Image)
        Me.btnViste_Ris.SmallImage = CType(resources.GetObject("btnViste_Ris.SmallImage"), System.Drawing.Image)
        Me.btnViste_Ris.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnViste_Ris, "btnViste_Ris")
        '
        'mnVistaSO
        '
        Me.mnVistaSO.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnVistaSO.Image = CType(resources.GetObject("mnVistaSO.Image"), System.Drawing.Image)
        Me.mnVistaSO.SmallImage = CType(resources.GetObject("mnVistaSO.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnVistaSO, "mnVistaSO")
        '
        'mnVistaSE
        '
        Me.mnVistaSE.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnVistaSE.Image = CType(resources.GetObject("mnVistaSE.Image"), System.Drawing.Image)
        Me.mnVistaSE.SmallImage = CType(resources.GetObject("mnVistaSE.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnVistaSE, "mnVistaSE")
        '
        'mnVistaNE
        '
        Me.mnVistaNE.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnVistaNE.Image = CType(resources.GetObject("mnVistaNE.Image"), System.Drawing.Image)
        Me.mnVistaNE.SmallImage = CType(resources.GetObject("mnVistaNE.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnVistaNE, "mnVistaNE")
        '
        'mnVistaNO
        '
        Me.mnVistaNO.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnVistaNO.Image = CType(resources.GetObject("mnVistaNO.Image"), System.Drawing.Image)
        Me.mnVistaNO.SmallImage = CType(resources.GetObject("mnVistaNO.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnVistaNO, "mnVistaNO")
        '
        'rbZoomRis
        '
        Me.rbZoomRis.ButtonMoreEnabled = False
        Me.rbZoomRis.ButtonMoreVisible = False
        Me.rbZoomRis.Items.Add(Me.mnuZoomIN)
        Me.rbZoomRis.Items.Add(Me.mnuZoomOut)
        Me.rbZoomRis.Items.Add(Me.mnuZoomAll)
        Me.rbZoomRis.Items.Add(Me.mnuZoomWin)
        Me.rbZoomRis.Items.Add(Me.mnuZoomUndo)
        resources.ApplyResources(Me.rbZoomRis, "rbZoomRis")
        '
        'mnuZoomIN
        '
        Me.mnuZoomIN.Image = CType(resources.GetObject("mnuZoomIN.Image"), System.Drawing.Image)
        Me.mnuZoomIN.MaximumSize = New System.Drawing.Size(50, 0)
        Me.mnuZoomIN.SmallImage = CType(resources.GetObject("mnuZoomIN.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuZoomIN, "mnuZoomIN")
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Image = CType(resources.GetObject("mnuZoomOut.Image"), System.Drawing.Image)
        Me.mnuZoomOut.MaximumSize = New System.Drawing.Size(50, 0)
        Me.mnuZoomOut.SmallImage = CType(resources.GetObject("mnuZoomOut.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuZoomOut, "mnuZoomOut")
        '
        'mnuZoomAll
        '
        Me.mnuZoomAll.Image = CType(resources.GetObject("mnuZoomAll.Image"), System.Drawing.Image)
        Me.mnuZoomAll.MaximumSize = New System.Drawing.Size(50, 0)
        Me.mnuZoomAll.SmallImage = CType(resources.GetObject("mnuZoomAll.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuZoomAll, "mnuZoomAll")
        '
        'mnuZoomWin
        '
        Me.mnuZoomWin.Image = CType(resources.GetObject("mnuZoomWin.Image"), System.Drawing.Image)
        Me.mnuZoomWin.MinimumSize = New System.Drawing.Size(50, 0)
        Me.mnuZoomWin.SmallImage = CType(resources.GetObject("mnuZoomWin.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuZoomWin, "mnuZoomWin")
        '
        'mnuZoomUndo
        '
        Me.mnuZoomUndo.Image = CType(resources.GetObject("mnuZoomUndo.Image"), System.Drawing.Image)
        Me.mnuZoomUndo.MinimumSize = New System.Drawing.Size(50, 0)
        Me.mnuZoomUndo.SmallImage = CType(resources.GetObject("mnuZoomUndo.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuZoomUndo, "mnuZoomUndo")
        '
        'TabStripPageVisRis
        '
        Me.TabStripPageVisRis.ButtonMoreEnabled = False
        Me.TabStripPageVisRis.ButtonMoreVisible = False
        Me.TabStripPageVisRis.Items.Add(Me.btnNumerazioneNodi)
        resources.ApplyResources(Me.TabStripPageVisRis, "TabStripPageVisRis")
        Me.TabStripPageVisRis.Visible = False
        '
        'btnNumerazioneNodi
        '
        Me.btnNumerazioneNodi.DropDownItems.Add(Me.mnNumeriBocchette)
        Me.btnNumerazioneNodi.DropDownItems.Add(Me.mnNumeriNodi)
        Me.btnNumerazioneNodi.Image = CType(resources.GetObject("btnNumerazioneNodi.Image"), System.Drawing.Image)
        Me.btnNumerazioneNodi.MinimumSize = New System.Drawing.Size(90, 0)
        Me.btnNumerazioneNodi.SmallImage = CType(resources.GetObject("btnNumerazioneNodi.SmallImage"), System.Drawing.Image)
        Me.btnNumerazioneNodi.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnNumerazioneNodi, "btnNumerazioneNodi")
        '
        'mnNumeriBocchette
        '
        Me.mnNumeriBocchette.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnNumeriBocchette.Image = CType(resources.GetObject("mnNumeriBocchette.Image"), System.Drawing.Image)
        Me.mnNumeriBocchette.SmallImage = CType(resources.GetObject("mnNumeriBocchette.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnNumeriBocchette, "mnNumeriBocchette")
        '
        'mnNumeriNodi
        '
        Me.mnNumeriNodi.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnNumeriNodi.Image = CType(resources.GetObject("mnNumeriNodi.Image"), System.Drawing.Image)
        Me.mnNumeriNodi.SmallImage = CType(resources.GetObject("mnNumeriNodi.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnNumeriNodi, "mnNumeriNodi")
        '
        'TabPanelIGAZoom_Ris
        '
        Me.TabPanelIGAZoom_Ris.ButtonMoreEnabled = False
        Me.TabPanelIGAZoom_Ris.ButtonMoreVisible = False
        Me.TabPanelIGAZoom_Ris.Items.Add(Me.btnZoomInRis)
        Me.TabPanelIGAZoom_Ris.Items.Add(Me.btnZoomOutRis)
        resources.ApplyResources(Me.TabPanelIGAZoom_Ris, "TabPanelIGAZoom_Ris")
        Me.TabPanelIGAZoom_Ris.Visible = False
        '
        'btnZoomInRis
        '
        Me.btnZoomInRis.Image = CType(resources.GetObject("btnZoomInRis.Image"), System.Drawing.Image)
        Me.btnZoomInRis.MinimumSize = New System.Drawing.Size(50, 0)
        Me.btnZoomInRis.SmallImage = CType(resources.GetObject("btnZoomInRis.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnZoomInRis, "btnZoomInRis")
        '
        'btnZoomOutRis
        '
        Me.btnZoomOutRis.Image = CType(resources.GetObject("btnZoomOutRis.Image"), System.Drawing.Image)
        Me.btnZoomOutRis.SmallImage = CType(resources.GetObject("btnZoomOutRis.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnZoomOutRis, "btnZoomOutRis")
        '
        'RibbbonTabLegende
        '
        Me.RibbbonTabLegende.Panels.Add(Me.TabStripPageLegende)
        Me.RibbbonTabLegende.Tag = "64"
        resources.ApplyResources(Me.RibbbonTabLegende, "RibbbonTabLegende")
        '
        'TabStripPageLegende
        '
        Me.TabStripPageLegende.ButtonMoreEnabled = False
        Me.TabStripPageLegende.ButtonMoreVisible = False
        Me.TabStripPageLegende.Items.Add(Me.btnConfigurazione)
        Me.TabStripPageLegende.Items.Add(Me.btnInserimento)
        Me.TabStripPageLegende.Items.Add(Me.btnLegendeModifica)
        Me.TabStripPageLegende.Items.Add(Me.btnLegendeSposta)
        Me.TabStripPageLegende.Items.Add(Me.btnCancLegenda)
        resources.ApplyResources(Me.TabStripPageLegende, "TabStripPageLegende")
        '
        'btnConfigurazione
        '
        Me.btnConfigurazione.DropDownItems.Add(Me.mnuCfgLegendeBocchette)
        Me.btnConfigurazione.DropDownItems.Add(Me.mnuCfgLegendeCanali)
        Me.btnConfigurazione.DropDownItems.Add(Me.mnuCfgLegendeVentilatore)
        Me.btnConfigurazione.Image = CType(resources.GetObject("btnConfigurazione.Image"), System.Drawing.Image)
        Me.btnConfigurazione.SmallImage = CType(resources.GetObject("btnConfigurazione.SmallImage"), System.Drawing.Image)
        Me.btnConfigurazione.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnConfigurazione, "btnConfigurazione")
        '
        'mnuCfgLegendeBocchette
        '
        Me.mnuCfgLegendeBocchette.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuCfgLegendeBocchette.Image = CType(resources.GetObject("mnuCfgLegendeBocchette.Image"), System.Drawing.Image)
        Me.mnuCfgLegendeBocchette.SmallImage = CType(resources.GetObject("mnuCfgLegendeBocchette.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuCfgLegendeBocchette, "mnuCfgLegendeBocchette")
        '
        'mnuCfgLegendeCanali
        '
        Me.mnuCfgLegendeCanali.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuCfgLegendeCanali.Image = CType(resources.GetObject("mnuCfgLegendeCanali.Image"), System.Drawing.Image)
        Me.mnuCfgLegendeCanali.SmallImage = CType(resources.GetObject("mnuCfgLegendeCanali.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuCfgLegendeCanali, "mnuCfgLegendeCanali")
        '
        'mnuCfgLegendeVentilatore
        '
        Me.mnuCfgLegendeVentilatore.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuCfgLegendeVentilatore.Image = CType(resources.GetObject("mnuCfgLegendeVentilatore.Image"), System.Drawing.Image)
        Me.mnuCfgLegendeVentilatore.SmallImage = CType(resources.GetObject("mnuCfgLegendeVentilatore.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuCfgLegendeVentilatore, "mnuCfgLegendeVentilatore")
        '
        'btnInserimento
        '
        Me.btnInserimento.DropDownItems.Add(Me.mnuInsLegendeBocchette)
        Me.btnInserimento.DropDownItems.Add(Me.mnuInsLegendeCanali)
        Me.btnInserimento.DropDownItems.Add(Me.mnuInsLegendeVentilatore)
        Me.btnInserimento.Image = CType(resources.GetObject("btnInserimento.Image"), System.Drawing.Image)
        Me.btnInserimento.SmallImage = CType(resources.GetObject("btnInserimento.SmallImage"), System.Drawing.Image)
        Me.btnInserimento.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnInserimento, "btnInserimento")
        '
        'mnuInsLegendeBocchette
        '
        Me.mnuInsLegendeBocchette.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuInsLegendeBocchette.Image = CType(resources.GetObject("mnuInsLegendeBocchette.Image"), System.Drawing.Image)
        Me.mnuInsLegendeBocchette.SmallImage = CType(resources.GetObject("mnuInsLegendeBocchette.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuInsLegendeBocchette, "mnuInsLegendeBocchette")
        '
        'mnuInsLegendeCanali
        '
        Me.mnuInsLegendeCanali.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuInsLegendeCanali.Image = CType(resources.GetObject("mnuInsLegendeCanali.Image"), System.Drawing.Image)
        Me.mnuInsLegendeCanali.SmallImage = CType(resources.GetObject("mnuInsLegendeCanali.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuInsLegendeCanali, "mnuInsLegendeCanali")
        '
        'mnuInsLegendeVentilatore
        '
        Me.mnuInsLegendeVentilatore.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuInsLegendeVentilatore.Image = CType(resources.GetObject("mnuInsLegendeVentilatore.Image"), System.Drawing.Image)
        Me.mnuInsLegendeVentilatore.SmallImage = CType(resources.GetObject("mnuInsLegendeVentilatore.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuInsLegendeVentilatore, "mnuInsLegendeVentilatore")
        '
        'btnLegendeModifica
        '
        Me.btnLegendeModifica.Image = CType(resources.GetObject("btnLegendeModifica.Image"), System.Drawing.Image)
        Me.btnLegendeModifica.SmallImage = CType(resources.GetObject("btnLegendeModifica.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnLegendeModifica, "btnLegendeModifica")
        '
        'btnLegendeSposta
        '
        Me.btnLegendeSposta.Image = CType(resources.GetObject("btnLegendeSposta.Image"), System.Drawing.Image)
        Me.btnLegendeSposta.SmallImage = CType(resources.GetObject("btnLegendeSposta.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnLegendeSposta, "btnLegendeSposta")
        '
        'btnCancLegenda
        '
        Me.btnCancLegenda.DropDownItems.Add(Me.mnuDeleteLegendeSingola)
        Me.btnCancLegenda.DropDownItems.Add(Me.mnuDeleteLegendeTutte)
        Me.btnCancLegenda.Image = CType(resources.GetObject("btnCancLegenda.Image"), System.Drawing.Image)
        Me.btnCancLegenda.SmallImage = CType(resources.GetObject("btnCancLegenda.SmallImage"), System.Drawing.Image)
        Me.btnCancLegenda.Style = System.Windows.Forms.RibbonButtonStyle.DropDown
        resources.ApplyResources(Me.btnCancLegenda, "btnCancLegenda")
        '
        'mnuDeleteLegendeSingola
        '
        Me.mnuDeleteLegendeSingola.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuDeleteLegendeSingola.Image = CType(resources.GetObject("mnuDeleteLegendeSingola.Image"), System.Drawing.Image)
        Me.mnuDeleteLegendeSingola.SmallImage = CType(resources.GetObject("mnuDeleteLegendeSingola.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuDeleteLegendeSingola, "mnuDeleteLegendeSingola")
        '
        'mnuDeleteLegendeTutte
        '
        Me.mnuDeleteLegendeTutte.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuDeleteLegendeTutte.Image = CType(resources.GetObject("mnuDeleteLegendeTutte.Image"), System.Drawing.Image)
        Me.mnuDeleteLegendeTutte.SmallImage = CType(resources.GetObject("mnuDeleteLegendeTutte.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuDeleteLegendeTutte, "mnuDeleteLegendeTutte")
        '
        'RibbbonTabCalcoli
        '
        Me.RibbbonTabCalcoli.Panels.Add(Me.TabStripPageCalcoli)
        Me.RibbbonTabCalcoli.Panels.Add(Me.TabPanelImp_Calcoli)
        Me.RibbbonTabCalcoli.Panels.Add(Me.panelModifica)
        Me.RibbbonTabCalcoli.Tag = "256"
        resources.ApplyResources(Me.RibbbonTabCalcoli, "RibbbonTabCalcoli")
        '
        'TabStripPageCalcoli
        '
        Me.TabStripPageCalcoli.ButtonMoreEnabled = False
        Me.TabStripPageCalcoli.ButtonMoreVisible = False
        Me.TabStripPageCalcoli.Items.Add(Me.btnCalcola)
        Me.TabStripPageCalcoli.Items.Add(Me.btnRicalcola)
        Me.TabStripPageCalcoli.Items.Add(Me.btnDatiImpianto)
        Me.TabStripPageCalcoli.Items.Add(Me.btnDatiAccessori)
        resources.ApplyResources(Me.TabStripPageCalcoli, "TabStripPageCalcoli")
        '
        'btnCalcola
        '
        Me.btnCalcola.DropDownItems.Add(Me.mnuCalcolaImpCorrente)
        Me.btnCalcola.DropDownItems.Add(Me.mnuCalcolaImpTutti)
        Me.btnCalcola.Image = CType(resources.GetObject("btnCalcola.Image"), System.Drawing.Image)
        Me.btnCalcola.SmallImage = CType(resources.GetObject("btnCalcola.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnCalcola, "btnCalcola")
        '
        'mnuCalcolaImpCorrente
        '
        Me.mnuCalcolaImpCorrente.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuCalcolaImpCorrente.Image = CType(resources.GetObject("mnuCalcolaImpCorrente.Image"), System.Drawing.Image)
        Me.mnuCalcolaImpCorrente.SmallImage = CType(resources.GetObject("mnuCalcolaImpCorrente.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuCalcolaImpCorrente, "mnuCalcolaImpCorrente")
        '
        'mnuCalcolaImpTutti
        '
        Me.mnuCalcolaImpTutti.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuCalcolaImpTutti.Image = CType(resources.GetObject("mnuCalcolaImpTutti.Image"), System.Drawing.Image)
        Me.mnuCalcolaImpTutti.SmallImage = CType(resources.GetObject("mnuCalcolaImpTutti.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuCalcolaImpTutti, "mnuCalcolaImpTutti")
        '
        'btnRicalcola
        '
        Me.btnRicalcola.DropDownItems.Add(Me.mnuRicalcolaImpCorrente)
        Me.btnRicalcola.DropDownItems.Add(Me.mnuRicalcolaImpTutti)
        Me.btnRicalcola.Image = CType(resources.GetObject("btnRicalcola.Image"), System.Drawing.Image)
        Me.btnRicalcola.SmallImage = CType(resources.GetObject("btnRicalcola.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnRicalcola, "btnRicalcola")
        '
        'mnuRicalcolaImpCorrente
        '
        Me.mnuRicalcolaImpCorrente.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuRicalcolaImpCorrente.Image = CType(resources.GetObject("mnuRicalcolaImpCorrente.Image"), System.Drawing.Image)
        Me.mnuRicalcolaImpCorrente.SmallImage = CType(resources.GetObject("mnuRicalcolaImpCorrente.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuRicalcolaImpCorrente, "mnuRicalcolaImpCorrente")
        '
        'mnuRicalcolaImpTutti
        '
        Me.mnuRicalcolaImpTutti.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.mnuRicalcolaImpTutti.Image = CType(resources.GetObject("mnuRicalcolaImpTutti.Image"), System.Drawing.Image)
        Me.mnuRicalcolaImpTutti.SmallImage = CType(resources.GetObject("mnuRicalcolaImpTutti.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.mnuRicalcolaImpTutti, "mnuRicalcolaImpTutti")
        '
        'btnDatiImpianto
        '
        Me.btnDatiImpianto.Image = My.Resources.Resources.dati_generali
        Me.btnDatiImpianto.SmallImage = CType(resources.GetObject("btnDatiImpianto.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnDatiImpianto, "btnDatiImpianto")
        '
        'btnDatiAccessori
        '
        Me.btnDatiAccessori.Image = My.Resources.Resources.dati_accessori
        Me.btnDatiAccessori.SmallImage = CType(resources.GetObject("btnDatiAccessori.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnDatiAccessori, "btnDatiAccessori")
        '
        'TabPanelImp_Calcoli
        '
        Me.TabPanelImp_Calcoli.ButtonMoreEnabled = False
        Me.TabPanelImp_Calcoli.ButtonMoreVisible = False
        Me.TabPanelImp_Calcoli.Items.Add(Me.rbhImpianticalcoli)
        resources.ApplyResources(Me.TabPanelImp_Calcoli, "TabPanelImp_Calcoli")
        '
        'rbhImpianticalcoli
        '
        Me.rbhImpianticalcoli.HostedControl = Me.pnlImpiantiCalcoli
        Me.rbhImpianticalcoli.HostedControlBugFix = False
        resources.ApplyResources(Me.rbhImpianticalcoli, "rbhImpianticalcoli")
        '
        'pnlImpiantiCalcoli
        '
        resources.ApplyResources(Me.pnlImpiantiCalcoli, "pnlImpiantiCalcoli")
        Me.pnlImpiantiCalcoli.BackColor = System.Drawing.SystemColors.Control
        Me.pnlImpiantiCalcoli.Name = "pnlImpiantiCalcoli"
        Me.tipToolTip.SetToolTip(Me.pnlImpiantiCalcoli, resources.GetString("pnlImpiantiCalcoli.ToolTip"))
        '
        'panelModifica
        '
        Me.panelModifica.ButtonMoreEnabled = False
        Me.panelModifica.ButtonMoreVisible = False
        Me.panelModifica.Items.Add(Me.btnModifica)
        Me.panelModifica.Items.Add(Me.btnSostituisci)
        resources.ApplyResources(Me.panelModifica, "panelModifica")
        Me.panelModifica.Visible = False
        '
        'btnModifica
        '
        Me.btnModifica.Image = CType(resources.GetObject("btnModifica.Image"), System.Drawing.Image)
        Me.btnModifica.SmallImage = CType(resources.GetObject("btnModifica.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnModifica, "btnModifica")
        '
        'btnSostituisci
        '
        Me.btnSostituisci.Image = CType(resources.GetObject("btnSostituisci.Image"), System.Drawing.Image)
        Me.btnSostituisci.SmallImage = CType(resources.GetObject("btnSostituisci.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnSostituisci, "btnSostituisci")
        '
        'RibbonTabConfiguratore
        '
        Me.RibbonTabConfiguratore.Panels.Add(Me.rbPanelConfigClose)
        Me.RibbonTabConfiguratore.Panels.Add(Me.btnConfigDelItem)
        Me.RibbonTabConfiguratore.Panels.Add(Me.rbPanelConfigReti)
        Me.RibbonTabConfiguratore.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTabConfiguratore.Tag = "512"
        resources.ApplyResources(Me.RibbonTabConfiguratore, "RibbonTabConfiguratore")
        '
        'rbPanelConfigClose
        '
        Me.rbPanelConfigClose.ButtonMoreEnabled = False
        Me.rbPanelConfigClose.ButtonMoreVisible = False
        Me.rbPanelConfigClose.Items.Add(Me.btcChiudiConfig)
        resources.ApplyResources(Me.rbPanelConfigClose, "rbPanelConfigClose")
        '
        'btcChiudiConfig
        '
        Me.btcChiudiConfig.Image = My.Resources.Resources.esci1
        Me.btcChiudiConfig.SmallImage = CType(resources.GetObject("btcChiudiConfig.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btcChiudiConfig, "btcChiudiConfig")
        '
        'btnConfigDelItem
        '
        Me.btnConfigDelItem.ButtonMoreEnabled = False
        Me.btnConfigDelItem.ButtonMoreVisible = False
        Me.btnConfigDelItem.Items.Add(Me.btnConfigCalcFabZona)
        Me.btnConfigDelItem.Items.Add(Me.btnConfigNewZona)
        Me.btnConfigDelItem.Items.Add(Me.btnConfigEditZona)
        Me.btnConfigDelItem.Items.Add(Me.btnConfigCopyZona)
        Me.btnConfigDelItem.Items.Add(Me.btnConfigDeleteZona)
        resources.ApplyResources(Me.btnConfigDelItem, "btnConfigDelItem")
        '
        'btnConfigNewZona
        '
        Me.btnConfigNewZona.Image = My.Resources.Resources.nuovo
        Me.btnConfigNewZona.SmallImage = CType(resources.GetObject("btnConfigNewZona.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigNewZona, "btnConfigNewZona")
        '
        'btnConfigEditZona
        '
        Me.btnConfigEditZona.Image = My.Resources.Resources.dati_studio
        Me.btnConfigEditZona.SmallImage = CType(resources.GetObject("btnConfigEditZona.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigEditZona, "btnConfigEditZona")
        '
        'btnConfigCopyZona
        '
        Me.btnConfigCopyZona.Image = My.Resources.Resources.duplica
        Me.btnConfigCopyZona.SmallImage = CType(resources.GetObject("btnConfigCopyZona.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigCopyZona, "btnConfigCopyZona")
        '
        'btnConfigDeleteZona
        '
        Me.btnConfigDeleteZona.Image = My.Resources.Resources.elimina
        Me.btnConfigDeleteZona.SmallImage = CType(resources.GetObject("btnConfigDeleteZona.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigDeleteZona, "btnConfigDeleteZona")
        '
        'btnConfigCalcFabZona
        '
        Me.btnConfigCalcFabZona.Image = My.Resources.Resources.Dati_rete1
        Me.btnConfigCalcFabZona.SmallImage = CType(resources.GetObject("btnConfigCalcFabZona.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigCalcFabZona, "btnConfigCalcFabZona")
        '
        'rbPanelConfigReti
        '
        Me.rbPanelConfigReti.ButtonMoreEnabled = False
        Me.rbPanelConfigReti.ButtonMoreVisible = False
        Me.rbPanelConfigReti.Items.Add(Me.btnConfigEditTermos)
        Me.rbPanelConfigReti.Items.Add(Me.btnConfigDeleteTermos)
        Me.rbPanelConfigReti.Items.Add(Me.btnConfigCalcTermos)
        resources.ApplyResources(Me.rbPanelConfigReti, "rbPanelConfigReti")
        '
        'btnConfigEditTermos
        '
        Me.btnConfigEditTermos.Image = My.Resources.Resources.dati_studio
        Me.btnConfigEditTermos.SmallImage = CType(resources.GetObject("btnConfigEditTermos.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigEditTermos, "btnConfigEditTermos")
        '
        'btnConfigDeleteTermos
        '
        Me.btnConfigDeleteTermos.Image = My.Resources.Resources.elimina
        Me.btnConfigDeleteTermos.SmallImage = CType(resources.GetObject("btnConfigDeleteTermos.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigDeleteTermos, "btnConfigDeleteTermos")
        '
        'btnConfigCalcTermos
        '
        Me.btnConfigCalcTermos.Image = My.Resources.Resources.Dati_rete1
        Me.btnConfigCalcTermos.SmallImage = CType(resources.GetObject("btnConfigCalcTermos.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigCalcTermos, "btnConfigCalcTermos")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ButtonMoreEnabled = False
        Me.RibbonPanel1.ButtonMoreVisible = False
        Me.RibbonPanel1.Items.Add(Me.btnConfigNewUnitaS)
        Me.RibbonPanel1.Items.Add(Me.btnConfigEditUnitaS)
        Me.RibbonPanel1.Items.Add(Me.btnConfigCopyUnitaS)
        Me.RibbonPanel1.Items.Add(Me.btnConfigDeleteUnitaS)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'btnConfigNewUnitaS
        '
        Me.btnConfigNewUnitaS.Image = My.Resources.Resources.nuovo
        Me.btnConfigNewUnitaS.SmallImage = CType(resources.GetObject("btnConfigNewUnitaS.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigNewUnitaS, "btnConfigNewUnitaS")
        '
        'btnConfigEditUnitaS
        '
        Me.btnConfigEditUnitaS.Image = My.Resources.Resources.dati_studio
        Me.btnConfigEditUnitaS.SmallImage = CType(resources.GetObject("btnConfigEditUnitaS.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigEditUnitaS, "btnConfigEditUnitaS")
        '
        'btnConfigCopyUnitaS
        '
        Me.btnConfigCopyUnitaS.Image = My.Resources.Resources.copia
        Me.btnConfigCopyUnitaS.SmallImage = CType(resources.GetObject("btnConfigCopyUnitaS.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigCopyUnitaS, "btnConfigCopyUnitaS")
        '
        'btnConfigDeleteUnitaS
        '
        Me.btnConfigDeleteUnitaS.Image = My.Resources.Resources.elimina
        Me.btnConfigDeleteUnitaS.SmallImage = CType(resources.GetObject("btnConfigDeleteUnitaS.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.btnConfigDeleteUnitaS, "btnConfigDeleteUnitaS")
        '
        'sbIGA
        '
        resources.ApplyResources(Me.sbIGA, "sbIGA")
        Me.sbIGA.Name = "sbIGA"
        Me.sbIGA.OcxState = CType(resources.GetObject("sbIGA.OcxState"), System.Windows.Forms.AxHost.State)
        Me.tipToolTip.SetToolTip(Me.sbIGA, resources.GetString("sbIGA.ToolTip"))
        '
        'tipToolTip
        '
        Me.tipToolTip.AutoPopDelay = 32000
        Me.tipToolTip.InitialDelay = 500
        Me.tipToolTip.IsBalloon = True
        Me.tipToolTip.ReshowDelay = 100
        Me.tipToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        resources.ApplyResources(Me.tipToolTip, "tipToolTip")
        '
        'txtHiddenSelect
        '
        resources.ApplyResources(Me.txtHiddenSelect, "txtHiddenSelect")
        Me.txtHiddenSelect.Name = "txtHiddenSelect"
        Me.tipToolTip.SetToolTip(Me.txtHiddenSelect, resources.GetString("txtHiddenSelect.ToolTip"))
        '
        'cmdZoomUndoRis
        '
        resources.ApplyResources(Me.cmdZoomUndoRis, "cmdZoomUndoRis")
        Me.cmdZoomUndoRis.Name = "cmdZoomUndoRis"
        Me.tipToolTip.SetToolTip(Me.cmdZoomUndoRis, resources.GetString("cmdZoomUndoRis.ToolTip"))
        Me.cmdZoomUndoRis.UseVisualStyleBackColor = True
        '
        'pnlMDI
        '
        resources.ApplyResources(Me.pnlMDI, "pnlMDI")
        Me.pnlMDI.ActiveAutoHideContent = Nothing
        Me.pnlMDI.AllowEndUserNestedDocking = False
        Me.pnlMDI.DefaultFloatWindowSize = New System.Drawing.Size(300, 300)
        Me.pnlMDI.DockBottomPortion = 50
        Me.pnlMDI.DockLeftPortion = 200
        Me.pnlMDI.DockRightPortion = 150
        Me.pnlMDI.DockTopPortion = 50
        Me.pnlMDI.DocumentLogo = Nothing
        Me.pnlMDI.FormLayout = ECTemplate.ECMDIParent.eFormLayout.applicazioneStandard
        Me.pnlMDI.Name = "pnlMDI"
        Me.pnlMDI.ShowDocumentTabs = False
        Me.pnlMDI.SplitterBackColor = System.Drawing.SystemColors.Control
        Me.pnlMDI.SplitterFixed = True
        Me.pnlMDI.TabBackgroundColor = System.Drawing.SystemColors.Control
        Me.pnlMDI.TabBackgroundOpacity = CType(255, Byte)
        Me.pnlMDI.TabStripBackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlMDI.TabStripTextColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlMDI.TabStripVisible = False
        Me.tipToolTip.SetToolTip(Me.pnlMDI, resources.GetString("pnlMDI.ToolTip"))
        '
        'PlaceholderPanel
        '
        resources.ApplyResources(Me.PlaceholderPanel, "PlaceholderPanel")
        Me.PlaceholderPanel.ActiveAutoHideContent = Nothing
        Me.PlaceholderPanel.AllowEndUserDocking = False
        Me.PlaceholderPanel.AllowEndUserNestedDocking = False
        Me.PlaceholderPanel.DefaultFloatWindowSize = New System.Drawing.Size(300, 300)
        Me.PlaceholderPanel.DockLeftPortion = 150.0R
        Me.PlaceholderPanel.DocumentLogo = Nothing
        Me.PlaceholderPanel.FormLayout = ECTemplate.ECMDIParent.eFormLayout.applicazioneStandard
        Me.PlaceholderPanel.Name = "PlaceholderPanel"
        Me.PlaceholderPanel.ShowDocumentTabs = False
        Me.PlaceholderPanel.SplitterBackColor = System.Drawing.SystemColors.Control
        Me.PlaceholderPanel.TabBackgroundColor = System.Drawing.SystemColors.Control
        Me.PlaceholderPanel.TabBackgroundOpacity = CType(255, Byte)
        Me.PlaceholderPanel.TabStripBackColor = System.Drawing.SystemColors.ControlLight
        Me.PlaceholderPanel.TabStripTextColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tipToolTip.SetToolTip(Me.PlaceholderPanel, resources.GetString("PlaceholderPanel.ToolTip"))
        '
        'bgWorker
        '
        Me.bgWorker.WorkerReportsProgress = True
        Me.bgWorker.WorkerSupportsCancellation = True
        '
        'tmrFocus
        '
        Me.tmrFocus.Interval = 500
        '
        'FrmMdi2014
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PlaceholderPanel)
        Me.Controls.Add(Me.pnlMDI)
        Me.Controls.Add(Me.cmdZoomUndoRis)
        Me.Controls.Add(Me.pnlLineColorIGA)
        Me.Controls.Add(Me.pnlPianiLayersIGA)
        Me.Controls.Add(Me.sbIGA)
        Me.Controls.Add(Me.txtHiddenSelect)
        Me.Controls.Add(Me.uecTabStrip)
        Me.Controls.Add(Me.pnlImpiantiCalcoli)
        Me.DefaultHeight = 768
        Me.DefaultWidth = 1280
        Me.HelpFileName = ""
        Me.KeyPreview = True
        Me.MasterFileName = "DbSbTermostrisce.mst"
        Me.Name = "FrmMdi2014"
        Me.ShowHomeWindow = True
        Me.ShowStatusBar = False
        Me.StatusBarLinkText = "www.vendor.example"
        Me.StatusBarLinkURL = "http://www.vendor.example"
        Me.SwitchWinBtn2014 = Me.cmdFileProjects
        Me.tipToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.UserManualFileName = ""
        Me.Controls.SetChildIndex(Me.pnlImpiantiCalcoli, 0)
        Me.Controls.SetChildIndex(Me.uecTabStrip, 0)
        Me.Controls.SetChildIndex(Me.txtHiddenSelect, 0)
        Me.Controls.SetChildIndex(Me.sbIGA, 0)
        Me.Controls.SetChildIndex(Me.pnlPianiLayersIGA, 0)
        Me.Controls.SetChildIndex(Me.pnlLineColorIGA, 0)
        Me.Controls.SetChildIndex(Me.cmdZoomUndoRis, 0)
        Me.Controls.SetChildIndex(Me.pnlMDI, 0)
        Me.Controls.SetChildIndex(Me.PlaceholderPanel, 0)
        CType(Me.sbIGA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
