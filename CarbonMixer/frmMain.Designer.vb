Partial Class frmMain
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.C1SizerBalanceAnnual = New C1.Win.C1Sizer.C1Sizer()
        Me.ChartSelectorBalanceAnnual = New CarbonMixerControls.chartSelector()
        Me.chtCO2Annual = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.chtEnergyAnnual = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink()
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.BackgroundFadeSlider = New C1.Win.C1Ribbon.RibbonTrackBar()
        Me.C1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.RibbonApplicationMenu1 = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.rbNew = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbOpen = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbOpenExample = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbSave = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbSaveAs = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbClose = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonConfigToolBar1 = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.helpMenu = New C1.Win.C1Ribbon.RibbonMenu()
        Me.rbHelpMain = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbTaskHelp = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator4 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.rbHelpFamiliarisation = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbHelpSelfAssessment = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator5 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.rbHelpDatabases = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator6 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.rbHelpAbout = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonQat1 = New C1.Win.C1Ribbon.RibbonQat()
        Me.rbUndo = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbRedo = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbEnergyBalance = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTabBuildingSite = New C1.Win.C1Ribbon.RibbonTab()
        Me.rgEnergySystems = New C1.Win.C1Ribbon.RibbonGroup()
        Me.rbAddScenario = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator1 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.EnergySystemsButtonPlaceholder = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator2 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.NewEnergyObjectButton = New C1.Win.C1Ribbon.RibbonButton()
        Me.rgScenarios = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonGroup3 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.rbProductWebPages = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbGetQuotes = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTabData = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup11 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.rbRefreshMainDatabase = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbSelectUserDatabase = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbDetachUserDatabase = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbRefreshUserDatabase = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbImportData = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTab1 = New C1.Win.C1Ribbon.RibbonTab()
        Me.rgBuildingRegs = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonTabReports = New C1.Win.C1Ribbon.RibbonTab()
        Me.ReportButtonsRibbonGroup = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ReportButtonTemplate = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTabSettings = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup10 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.cmScenariosDetails = New frmMain.ctrlScenarioDetailsHost()
        Me.AutoSizeCheckbox = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.AutoRefreshMainDatabaseCheckBox = New C1.Win.C1Ribbon.RibbonCheckBox()
        Me.RibbonTabDeveloperTestArea = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup4 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.rbConvertCdb = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbConvertCmp = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup9 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.rbDatabaseViewer = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbSaveDatabaseAs = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbToggleUndo = New C1.Win.C1Ribbon.RibbonButton()
        Me.rbDatabaseViewer1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.NewVariationBuildingButton = New C1.Win.C1Ribbon.RibbonButton()
        Me.rgPlugins = New C1.Win.C1Ribbon.RibbonGroup()
        Me.rbAppMenu_ImportData = New C1.Win.C1Ribbon.RibbonButton()
        Me.C1CommandDockRight = New C1.Win.C1Command.C1CommandDock()
        Me.C1DockingTabRight = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabComparisons = New C1.Win.C1Command.C1DockingTabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.Summary = New System.Windows.Forms.TabPage()
        Me.C1SizerCompSummary = New C1.Win.C1Sizer.C1Sizer()
        Me.ChtFossilComp = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.chartSelectorCompSummary = New CarbonMixerControls.chartSelector()
        Me.ChtPayback = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChtCO2Comp = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChtCapital = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChtCosts = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.Breakdown = New System.Windows.Forms.TabPage()
        Me.C1SizerCompBreakdown = New C1.Win.C1Sizer.C1Sizer()
        Me.ChtFossilCompBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChartSelectorCompBreakdown = New CarbonMixerControls.chartSelector()
        Me.ChtOverheatingBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChtCO2CompBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChtCapitalBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChtCostsBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.C1DockingTabSite = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1SizerSiteSummary = New C1.Win.C1Sizer.C1Sizer()
        Me.TabControlEnergyBalance = New System.Windows.Forms.TabControl()
        Me.tpMonthly = New System.Windows.Forms.TabPage()
        Me.C1SizerBalanceMonthly = New C1.Win.C1Sizer.C1Sizer()
        Me.ChtThumbnails = New CarbonMixerControls.chtThumbnailComparisons()
        Me.ChartSelectorBalanceMonthly = New CarbonMixerControls.chartSelector()
        Me.chtCO2Monthly = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.chtEnergyMonthly = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.tpBreakdown = New System.Windows.Forms.TabPage()
        Me.C1SizerBalanceBreakdown = New C1.Win.C1Sizer.C1Sizer()
        Me.ChartSelectorBalanceBreakdown = New CarbonMixerControls.chartSelector()
        Me.chtCO2Breakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.chtEnergyBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.C1DockingTabFuel = New C1.Win.C1Command.C1DockingTabPage()
        Me.C1SizerFuel = New C1.Win.C1Sizer.C1Sizer()
        Me.ChtCarbonMixerFeedInTariff = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChartSelectorFuel = New CarbonMixerControls.chartSelector()
        Me.chtCarbonMixerFuel = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.ChtCarbonMixerFuelBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.C1DockingTabProperties = New C1.Win.C1Command.C1DockingTabPage()
        Me.cmPropertiesTree = New CarbonMixerControls.ctrlPropertiesTree()
        Me.C1DockingTabCenter = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabSiteView = New C1.Win.C1Command.C1DockingTabPage()
        Me.UIConsole = New CarbonMixerControls.consoleScenariosAndEnergyObjects()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgOpenDatabase = New System.Windows.Forms.OpenFileDialog()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.HelpSystem = New System.Windows.Forms.HelpProvider()
        Me.dlgImportData = New System.Windows.Forms.OpenFileDialog()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Dim tpAnnual As System.Windows.Forms.TabPage
        tpAnnual = New System.Windows.Forms.TabPage()
        tpAnnual.SuspendLayout()
        CType(Me.C1SizerBalanceAnnual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerBalanceAnnual.SuspendLayout()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandDockRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1CommandDockRight.SuspendLayout()
        CType(Me.C1DockingTabRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabRight.SuspendLayout()
        Me.C1DockingTabComparisons.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.Summary.SuspendLayout()
        CType(Me.C1SizerCompSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerCompSummary.SuspendLayout()
        Me.Breakdown.SuspendLayout()
        CType(Me.C1SizerCompBreakdown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerCompBreakdown.SuspendLayout()
        Me.C1DockingTabSite.SuspendLayout()
        CType(Me.C1SizerSiteSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerSiteSummary.SuspendLayout()
        Me.TabControlEnergyBalance.SuspendLayout()
        Me.tpMonthly.SuspendLayout()
        CType(Me.C1SizerBalanceMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerBalanceMonthly.SuspendLayout()
        Me.tpBreakdown.SuspendLayout()
        CType(Me.C1SizerBalanceBreakdown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerBalanceBreakdown.SuspendLayout()
        Me.C1DockingTabFuel.SuspendLayout()
        CType(Me.C1SizerFuel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerFuel.SuspendLayout()
        Me.C1DockingTabProperties.SuspendLayout()
        CType(Me.C1DockingTabCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabCenter.SuspendLayout()
        Me.C1DockingTabSiteView.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpAnnual
        '
        tpAnnual.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        tpAnnual.Controls.Add(Me.C1SizerBalanceAnnual)
        tpAnnual.Location = New System.Drawing.Point(4, 22)
        tpAnnual.Name = "tpAnnual"
        tpAnnual.Padding = New System.Windows.Forms.Padding(3)
        tpAnnual.Size = New System.Drawing.Size(770, 483)
        tpAnnual.TabIndex = 1
        tpAnnual.Text = "Annual"
        '
        'C1SizerBalanceAnnual
        '
        Me.C1SizerBalanceAnnual.Controls.Add(Me.ChartSelectorBalanceAnnual)
        Me.C1SizerBalanceAnnual.Controls.Add(Me.chtCO2Annual)
        Me.C1SizerBalanceAnnual.Controls.Add(Me.chtEnergyAnnual)
        Me.C1SizerBalanceAnnual.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1SizerBalanceAnnual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerBalanceAnnual.GridDefinition = "3.35429769392034:False:True;46.5408805031447:True:False;46.7505241090147:True:Fal" & _
            "se;	98.9528795811518:False:False;"
        Me.C1SizerBalanceAnnual.Location = New System.Drawing.Point(3, 3)
        Me.C1SizerBalanceAnnual.Name = "C1SizerBalanceAnnual"
        Me.C1SizerBalanceAnnual.Size = New System.Drawing.Size(764, 477)
        Me.C1SizerBalanceAnnual.TabIndex = 1
        Me.C1SizerBalanceAnnual.Text = "C1Sizer4"
        '
        'ChartSelectorBalanceAnnual
        '
        Me.ChartSelectorBalanceAnnual.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChartSelectorBalanceAnnual.Location = New System.Drawing.Point(4, 4)
        Me.ChartSelectorBalanceAnnual.Name = "ChartSelectorBalanceAnnual"
        Me.ChartSelectorBalanceAnnual.Size = New System.Drawing.Size(756, 16)
        Me.ChartSelectorBalanceAnnual.TabIndex = 8
        '
        'chtCO2Annual
        '
        Me.chtCO2Annual.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chtCO2Annual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCO2Annual.Location = New System.Drawing.Point(4, 250)
        Me.chtCO2Annual.Name = "chtCO2Annual"
        Me.chtCO2Annual.Size = New System.Drawing.Size(756, 223)
        Me.chtCO2Annual.TabIndex = 6
        '
        'chtEnergyAnnual
        '
        Me.chtEnergyAnnual.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chtEnergyAnnual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtEnergyAnnual.Location = New System.Drawing.Point(4, 24)
        Me.chtEnergyAnnual.Name = "chtEnergyAnnual"
        Me.chtEnergyAnnual.Size = New System.Drawing.Size(756, 222)
        Me.chtEnergyAnnual.TabIndex = 5
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.LeftPaneItems.Add(Me.BackgroundFadeSlider)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        '
        'BackgroundFadeSlider
        '
        Me.BackgroundFadeSlider.ID = "BackgroundFadeSlider"
        Me.BackgroundFadeSlider.LargeChange = 32
        Me.BackgroundFadeSlider.Maximum = 255
        Me.BackgroundFadeSlider.SmallChange = 8
        Me.BackgroundFadeSlider.ToolTip = "Fade Background"
        '
        'C1Ribbon1
        '
        Me.C1Ribbon1.ApplicationMenuHolder = Me.RibbonApplicationMenu1
        Me.C1Ribbon1.ConfigToolBarHolder = Me.RibbonConfigToolBar1
        Me.C1Ribbon1.HotTransitionEffect = False
        Me.C1Ribbon1.Name = "C1Ribbon1"
        Me.C1Ribbon1.QatHolder = Me.RibbonQat1
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabBuildingSite)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabData)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabReports)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabSettings)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabDeveloperTestArea)
        '
        'RibbonApplicationMenu1
        '
        Me.RibbonApplicationMenu1.ID = "RibbonApplicationMenu1"
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.rbNew)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.rbOpen)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.rbOpenExample)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.rbSave)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.rbSaveAs)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.rbClose)
        Me.RibbonApplicationMenu1.SmallImage = CType(resources.GetObject("RibbonApplicationMenu1.SmallImage"), System.Drawing.Image)
        '
        'rbNew
        '
        Me.rbNew.ID = "rbNew"
        Me.rbNew.LargeImage = CType(resources.GetObject("rbNew.LargeImage"), System.Drawing.Image)
        Me.rbNew.ShortcutKeyDisplayString = "New"
        Me.rbNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.rbNew.SmallImage = CType(resources.GetObject("rbNew.SmallImage"), System.Drawing.Image)
        Me.rbNew.Text = "&New"
        '
        'rbOpen
        '
        Me.rbOpen.ID = "rbOpen"
        Me.rbOpen.LargeImage = CType(resources.GetObject("rbOpen.LargeImage"), System.Drawing.Image)
        Me.rbOpen.SmallImage = CType(resources.GetObject("rbOpen.SmallImage"), System.Drawing.Image)
        Me.rbOpen.Text = "&Open..."
        '
        'rbOpenExample
        '
        Me.rbOpenExample.ID = "rbOpenExample"
        Me.rbOpenExample.LargeImage = CType(resources.GetObject("rbOpenExample.LargeImage"), System.Drawing.Image)
        Me.rbOpenExample.SmallImage = CType(resources.GetObject("rbOpenExample.SmallImage"), System.Drawing.Image)
        Me.rbOpenExample.Text = "Open &Example..."
        '
        'rbSave
        '
        Me.rbSave.ID = "rbSave"
        Me.rbSave.LargeImage = CType(resources.GetObject("rbSave.LargeImage"), System.Drawing.Image)
        Me.rbSave.ShortcutKeyDisplayString = "Save"
        Me.rbSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.rbSave.SmallImage = CType(resources.GetObject("rbSave.SmallImage"), System.Drawing.Image)
        Me.rbSave.Text = "&Save"
        '
        'rbSaveAs
        '
        Me.rbSaveAs.ID = "rbSaveAs"
        Me.rbSaveAs.LargeImage = CType(resources.GetObject("rbSaveAs.LargeImage"), System.Drawing.Image)
        Me.rbSaveAs.SmallImage = CType(resources.GetObject("rbSaveAs.SmallImage"), System.Drawing.Image)
        Me.rbSaveAs.Text = "Save &As..."
        '
        'rbClose
        '
        Me.rbClose.ID = "rbClose"
        Me.rbClose.LargeImage = CType(resources.GetObject("rbClose.LargeImage"), System.Drawing.Image)
        Me.rbClose.SmallImage = CType(resources.GetObject("rbClose.SmallImage"), System.Drawing.Image)
        Me.rbClose.Text = "&Close Project"
        '
        'RibbonConfigToolBar1
        '
        Me.RibbonConfigToolBar1.ID = "RibbonConfigToolBar1"
        Me.RibbonConfigToolBar1.Items.Add(Me.helpMenu)
        '
        'helpMenu
        '
        Me.helpMenu.ID = "helpMenu"
        Me.helpMenu.Items.Add(Me.rbHelpMain)
        Me.helpMenu.Items.Add(Me.rbTaskHelp)
        Me.helpMenu.Items.Add(Me.RibbonSeparator4)
        Me.helpMenu.Items.Add(Me.rbHelpFamiliarisation)
        Me.helpMenu.Items.Add(Me.rbHelpSelfAssessment)
        Me.helpMenu.Items.Add(Me.RibbonSeparator5)
        Me.helpMenu.Items.Add(Me.rbHelpDatabases)
        Me.helpMenu.Items.Add(Me.RibbonSeparator6)
        Me.helpMenu.Items.Add(Me.rbHelpAbout)
        Me.helpMenu.SmallImage = CType(resources.GetObject("helpMenu.SmallImage"), System.Drawing.Image)
        Me.helpMenu.Text = "Help"
        Me.helpMenu.ToolTip = "Press F1 to get context sensitive help"
        '
        'rbHelpMain
        '
        Me.rbHelpMain.ID = "rbHelpMain"
        Me.rbHelpMain.Text = "Carbon Mixer Help (F1)"
        '
        'rbTaskHelp
        '
        Me.rbTaskHelp.ID = "rbTaskHelp"
        Me.rbTaskHelp.Text = "Task Help"
        '
        'RibbonSeparator4
        '
        Me.RibbonSeparator4.ID = "RibbonSeparator4"
        '
        'rbHelpFamiliarisation
        '
        Me.rbHelpFamiliarisation.ID = "rbHelpFamiliarisation"
        Me.rbHelpFamiliarisation.Text = "Getting Started"
        '
        'rbHelpSelfAssessment
        '
        Me.rbHelpSelfAssessment.ID = "rbHelpSelfAssessment"
        Me.rbHelpSelfAssessment.Text = "Self Assessment Quiz"
        '
        'RibbonSeparator5
        '
        Me.RibbonSeparator5.ID = "RibbonSeparator5"
        '
        'rbHelpDatabases
        '
        Me.rbHelpDatabases.ID = "rbHelpDatabases"
        Me.rbHelpDatabases.Text = "Databases Available with Carbon Mixer"
        '
        'RibbonSeparator6
        '
        Me.RibbonSeparator6.ID = "RibbonSeparator6"
        '
        'rbHelpAbout
        '
        Me.rbHelpAbout.ID = "rbHelpAbout"
        Me.rbHelpAbout.Text = "About Carbon Mixer"
        '
        'RibbonQat1
        '
        Me.RibbonQat1.ID = "RibbonQat1"
        Me.RibbonQat1.ItemLinks.Add(Me.rbUndo)
        Me.RibbonQat1.ItemLinks.Add(Me.rbRedo)
        Me.RibbonQat1.ItemLinks.Add(Me.rbSave)
        Me.RibbonQat1.ItemLinks.Add(Me.rbEnergyBalance)
        '
        'rbUndo
        '
        Me.rbUndo.ID = "rbUndo"
        Me.rbUndo.ShortcutKeyDisplayString = "Undo (Ctrl-Z)"
        Me.rbUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.rbUndo.SmallImage = CType(resources.GetObject("rbUndo.SmallImage"), System.Drawing.Image)
        Me.rbUndo.Text = "Undo"
        '
        'rbRedo
        '
        Me.rbRedo.ID = "rbRedo"
        Me.rbRedo.ShortcutKeyDisplayString = "Redo (Ctrl-Y)"
        Me.rbRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.rbRedo.SmallImage = CType(resources.GetObject("rbRedo.SmallImage"), System.Drawing.Image)
        Me.rbRedo.Text = "Redo"
        '
        'rbEnergyBalance
        '
        Me.rbEnergyBalance.ID = "rbEnergyBalance"
        Me.rbEnergyBalance.LargeImage = CType(resources.GetObject("rbEnergyBalance.LargeImage"), System.Drawing.Image)
        Me.rbEnergyBalance.SmallImage = CType(resources.GetObject("rbEnergyBalance.SmallImage"), System.Drawing.Image)
        Me.rbEnergyBalance.Text = "Energy Balance"
        Me.rbEnergyBalance.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbEnergyBalance.ToolTip = "Check energy balance to ensure there is not a supply failure"
        '
        'RibbonTabBuildingSite
        '
        Me.RibbonTabBuildingSite.Groups.Add(Me.rgEnergySystems)
        Me.RibbonTabBuildingSite.Groups.Add(Me.rgScenarios)
        Me.RibbonTabBuildingSite.Groups.Add(Me.RibbonGroup3)
        Me.RibbonTabBuildingSite.ID = "RibbonTabBuildingSite"
        Me.RibbonTabBuildingSite.Image = CType(resources.GetObject("RibbonTabBuildingSite.Image"), System.Drawing.Image)
        Me.RibbonTabBuildingSite.Text = "Project"
        '
        'rgEnergySystems
        '
        Me.rgEnergySystems.ID = "rgEnergySystems"
        Me.rgEnergySystems.Items.Add(Me.rbAddScenario)
        Me.rgEnergySystems.Items.Add(Me.RibbonSeparator1)
        Me.rgEnergySystems.Items.Add(Me.EnergySystemsButtonPlaceholder)
        Me.rgEnergySystems.Items.Add(Me.RibbonSeparator2)
        Me.rgEnergySystems.Items.Add(Me.NewEnergyObjectButton)
        Me.rgEnergySystems.Text = "Add to Project"
        '
        'rbAddScenario
        '
        Me.rbAddScenario.ID = "rbAddScenario"
        Me.rbAddScenario.LargeImage = My.Resources.Resources.add_scenario_32
        Me.rbAddScenario.SmallImage = My.Resources.Resources.addScenarioSmall
        Me.rbAddScenario.Text = "Add Scenario"
        Me.rbAddScenario.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbAddScenario.ToolTip = "Add a new scenario which will initially be a clone" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the currently selected sc" & _
            "enario"
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.ID = "RibbonSeparator1"
        '
        'EnergySystemsButtonPlaceholder
        '
        Me.EnergySystemsButtonPlaceholder.ID = "EnergySystemsButtonPlaceholder"
        Me.EnergySystemsButtonPlaceholder.SmallImage = CType(resources.GetObject("EnergySystemsButtonPlaceholder.SmallImage"), System.Drawing.Image)
        Me.EnergySystemsButtonPlaceholder.Text = "Energy System Buttons Placeholder"
        Me.EnergySystemsButtonPlaceholder.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.ID = "RibbonSeparator2"
        '
        'NewEnergyObjectButton
        '
        Me.NewEnergyObjectButton.ID = "NewEnergyObjectButton"
        Me.NewEnergyObjectButton.LargeImage = My.Resources.Resources.NewEnergySystem
        Me.NewEnergyObjectButton.SmallImage = My.Resources.Resources.NewEnergySystem
        Me.NewEnergyObjectButton.Text = "New Energy Object"
        Me.NewEnergyObjectButton.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'rgScenarios
        '
        Me.rgScenarios.ID = "rgScenarios"
        Me.rgScenarios.Items.Add(Me.rbEnergyBalance)
        Me.rgScenarios.Text = "Check"
        '
        'RibbonGroup3
        '
        Me.RibbonGroup3.ID = "RibbonGroup3"
        Me.RibbonGroup3.Items.Add(Me.rbProductWebPages)
        Me.RibbonGroup3.Items.Add(Me.rbGetQuotes)
        Me.RibbonGroup3.Text = "Supplier"
        '
        'rbProductWebPages
        '
        Me.rbProductWebPages.ID = "rbProductWebPages"
        Me.rbProductWebPages.LargeImage = CType(resources.GetObject("rbProductWebPages.LargeImage"), System.Drawing.Image)
        Me.rbProductWebPages.SmallImage = CType(resources.GetObject("rbProductWebPages.SmallImage"), System.Drawing.Image)
        Me.rbProductWebPages.Text = "Product Web Pages"
        Me.rbProductWebPages.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbProductWebPages.ToolTip = "Open web pages showing details of each of the products used on your project"
        '
        'rbGetQuotes
        '
        Me.rbGetQuotes.ID = "rbGetQuotes"
        Me.rbGetQuotes.LargeImage = CType(resources.GetObject("rbGetQuotes.LargeImage"), System.Drawing.Image)
        Me.rbGetQuotes.SmallImage = CType(resources.GetObject("rbGetQuotes.SmallImage"), System.Drawing.Image)
        Me.rbGetQuotes.Text = "Get Quotes"
        Me.rbGetQuotes.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbGetQuotes.ToolTip = "Email the suppliers of the equipment you have chosen and ask them for a firm quot" & _
            "ation"
        '
        'RibbonTabData
        '
        Me.RibbonTabData.Groups.Add(Me.RibbonGroup11)
        Me.RibbonTabData.ID = "RibbonTabData"
        Me.RibbonTabData.Image = CType(resources.GetObject("RibbonTabData.Image"), System.Drawing.Image)
        Me.RibbonTabData.Text = "Database"
        '
        'RibbonGroup11
        '
        Me.RibbonGroup11.ID = "RibbonGroup11"
        Me.RibbonGroup11.Image = CType(resources.GetObject("RibbonGroup11.Image"), System.Drawing.Image)
        Me.RibbonGroup11.Items.Add(Me.rbRefreshMainDatabase)
        Me.RibbonGroup11.Items.Add(Me.rbSelectUserDatabase)
        Me.RibbonGroup11.Items.Add(Me.rbDetachUserDatabase)
        Me.RibbonGroup11.Items.Add(Me.rbRefreshUserDatabase)
        Me.RibbonGroup11.Items.Add(Me.rbImportData)
        Me.RibbonGroup11.Text = "Data Management"
        '
        'rbRefreshMainDatabase
        '
        Me.rbRefreshMainDatabase.ID = "rbRefreshMainDatabase"
        Me.rbRefreshMainDatabase.LargeImage = CType(resources.GetObject("rbRefreshMainDatabase.LargeImage"), System.Drawing.Image)
        Me.rbRefreshMainDatabase.SmallImage = CType(resources.GetObject("rbRefreshMainDatabase.SmallImage"), System.Drawing.Image)
        Me.rbRefreshMainDatabase.Text = "Refresh from Carbon Mixer Database"
        Me.rbRefreshMainDatabase.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbRefreshMainDatabase.ToolTip = "Project items will be updated from the latest Carbon Mixer database"
        '
        'rbSelectUserDatabase
        '
        Me.rbSelectUserDatabase.ID = "rbSelectUserDatabase"
        Me.rbSelectUserDatabase.LargeImage = CType(resources.GetObject("rbSelectUserDatabase.LargeImage"), System.Drawing.Image)
        Me.rbSelectUserDatabase.SmallImage = CType(resources.GetObject("rbSelectUserDatabase.SmallImage"), System.Drawing.Image)
        Me.rbSelectUserDatabase.Text = "Select User Database"
        Me.rbSelectUserDatabase.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbSelectUserDatabase.ToolTip = "Specify a user database to be available to the project in addition to the Carbon " & _
            "Mixer Database"
        '
        'rbDetachUserDatabase
        '
        Me.rbDetachUserDatabase.ID = "rbDetachUserDatabase"
        Me.rbDetachUserDatabase.LargeImage = CType(resources.GetObject("rbDetachUserDatabase.LargeImage"), System.Drawing.Image)
        Me.rbDetachUserDatabase.SmallImage = CType(resources.GetObject("rbDetachUserDatabase.SmallImage"), System.Drawing.Image)
        Me.rbDetachUserDatabase.Text = "Detach User Database"
        Me.rbDetachUserDatabase.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbDetachUserDatabase.ToolTip = "Detach the currently selected user database from the project"
        '
        'rbRefreshUserDatabase
        '
        Me.rbRefreshUserDatabase.ID = "rbRefreshUserDatabase"
        Me.rbRefreshUserDatabase.LargeImage = CType(resources.GetObject("rbRefreshUserDatabase.LargeImage"), System.Drawing.Image)
        Me.rbRefreshUserDatabase.SmallImage = CType(resources.GetObject("rbRefreshUserDatabase.SmallImage"), System.Drawing.Image)
        Me.rbRefreshUserDatabase.Text = "Refresh from User Database"
        Me.rbRefreshUserDatabase.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbRefreshUserDatabase.ToolTip = "Project items will be updated with the latest changes in the currently selected " & _
            "user database"
        '
        'rbImportData
        '
        Me.rbImportData.ID = "rbImportData"
        Me.rbImportData.LargeImage = CType(resources.GetObject("rbImportData.LargeImage"), System.Drawing.Image)
        Me.rbImportData.SmallImage = CType(resources.GetObject("rbImportData.SmallImage"), System.Drawing.Image)
        Me.rbImportData.Text = "Import to User Database"
        Me.rbImportData.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.rbImportData.ToolTip = "Add data from another database to your currently selected user database"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Groups.Add(Me.rgBuildingRegs)
        Me.RibbonTab1.ID = "RibbonTab1"
        Me.RibbonTab1.Image = CType(resources.GetObject("RibbonTab1.Image"), System.Drawing.Image)
        Me.RibbonTab1.Text = "Analysis"
        '
        'rgBuildingRegs
        '
        Me.rgBuildingRegs.ID = "rgBuildingRegs"
        Me.rgBuildingRegs.Text = "Building Regulations"
        '
        'RibbonTabReports
        '
        Me.RibbonTabReports.Groups.Add(Me.ReportButtonsRibbonGroup)
        Me.RibbonTabReports.ID = "RibbonTabReports"
        Me.RibbonTabReports.Image = CType(resources.GetObject("RibbonTabReports.Image"), System.Drawing.Image)
        Me.RibbonTabReports.Text = "Reports"
        '
        'ReportButtonsRibbonGroup
        '
        Me.ReportButtonsRibbonGroup.ID = "ReportButtonsRibbonGroup"
        Me.ReportButtonsRibbonGroup.Items.Add(Me.ReportButtonTemplate)
        Me.ReportButtonsRibbonGroup.Text = "Reports"
        '
        'ReportButtonTemplate
        '
        Me.ReportButtonTemplate.ID = "ReportButtonTemplate"
        Me.ReportButtonTemplate.LargeImage = CType(resources.GetObject("ReportButtonTemplate.LargeImage"), System.Drawing.Image)
        Me.ReportButtonTemplate.SmallImage = CType(resources.GetObject("ReportButtonTemplate.SmallImage"), System.Drawing.Image)
        Me.ReportButtonTemplate.Text = "Report Button Template"
        Me.ReportButtonTemplate.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'RibbonTabSettings
        '
        Me.RibbonTabSettings.Groups.Add(Me.RibbonGroup10)
        Me.RibbonTabSettings.ID = "RibbonTabSettings"
        Me.RibbonTabSettings.Image = CType(resources.GetObject("RibbonTabSettings.Image"), System.Drawing.Image)
        Me.RibbonTabSettings.Text = "Settings"
        '
        'RibbonGroup10
        '
        Me.RibbonGroup10.ID = "RibbonGroup10"
        Me.RibbonGroup10.Items.Add(Me.cmScenariosDetails)
        Me.RibbonGroup10.Items.Add(Me.AutoSizeCheckbox)
        Me.RibbonGroup10.Items.Add(Me.AutoRefreshMainDatabaseCheckBox)
        Me.RibbonGroup10.Text = "Project Settings"
        '
        'cmScenariosDetails
        '
        Me.cmScenariosDetails.BackColor = System.Drawing.Color.Transparent
        Me.cmScenariosDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmScenariosDetails.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmScenariosDetails.ID = "cmScenariosDetails"
        '
        'AutoSizeCheckbox
        '
        Me.AutoSizeCheckbox.Checked = True
        Me.AutoSizeCheckbox.ID = "AutoSizeCheckbox"
        Me.AutoSizeCheckbox.Text = "Auto-size equipment"
        Me.AutoSizeCheckbox.ToolTip = "Automatically calculate the quantity of each demand driven system specified (e.g" & _
            ". boilers, heat pumps)"
        '
        'AutoRefreshMainDatabaseCheckBox
        '
        Me.AutoRefreshMainDatabaseCheckBox.ID = "AutoRefreshMainDatabaseCheckBox"
        Me.AutoRefreshMainDatabaseCheckBox.Text = "Protect data used in project"
        Me.AutoRefreshMainDatabaseCheckBox.ToolTip = "Project data will not be updated when the master database has been updated. This " & _
            "means project results will not change from the historic results if the master dat" & _
            "abase has been updated."
        '
        'RibbonTabDeveloperTestArea
        '
        Me.RibbonTabDeveloperTestArea.Groups.Add(Me.RibbonGroup4)
        Me.RibbonTabDeveloperTestArea.Groups.Add(Me.RibbonGroup9)
        Me.RibbonTabDeveloperTestArea.Groups.Add(Me.rgPlugins)
        Me.RibbonTabDeveloperTestArea.ID = "RibbonTabDeveloperTestArea"
        Me.RibbonTabDeveloperTestArea.Text = "Developer test area"
        '
        'RibbonGroup4
        '
        Me.RibbonGroup4.ID = "RibbonGroup4"
        Me.RibbonGroup4.Items.Add(Me.rbConvertCdb)
        Me.RibbonGroup4.Items.Add(Me.rbConvertCmp)
        Me.RibbonGroup4.Text = "Conversion"
        '
        'rbConvertCdb
        '
        Me.rbConvertCdb.ID = "rbConvertCdb"
        Me.rbConvertCdb.SmallImage = CType(resources.GetObject("rbConvertCdb.SmallImage"), System.Drawing.Image)
        Me.rbConvertCdb.Text = "Convert cdb to cdbx"
        '
        'rbConvertCmp
        '
        Me.rbConvertCmp.ID = "RibbonButton9"
        Me.rbConvertCmp.SmallImage = CType(resources.GetObject("RibbonButton9.SmallImage"), System.Drawing.Image)
        Me.rbConvertCmp.Text = "Convert cmp to cmpx"
        '
        'RibbonGroup9
        '
        Me.RibbonGroup9.ID = "RibbonGroup9"
        Me.RibbonGroup9.Items.Add(Me.rbDatabaseViewer)
        Me.RibbonGroup9.Items.Add(Me.rbSaveDatabaseAs)
        Me.RibbonGroup9.Items.Add(Me.rbUndo)
        Me.RibbonGroup9.Items.Add(Me.rbRedo)
        Me.RibbonGroup9.Items.Add(Me.rbToggleUndo)
        Me.RibbonGroup9.Items.Add(Me.rbDatabaseViewer1)
        Me.RibbonGroup9.Items.Add(Me.RibbonButton1)
        Me.RibbonGroup9.Items.Add(Me.NewVariationBuildingButton)
        Me.RibbonGroup9.Text = "Tests"
        '
        'rbDatabaseViewer
        '
        Me.rbDatabaseViewer.ID = "rbDatabaseViewer"
        Me.rbDatabaseViewer.LargeImage = CType(resources.GetObject("rbDatabaseViewer.LargeImage"), System.Drawing.Image)
        Me.rbDatabaseViewer.SmallImage = CType(resources.GetObject("rbDatabaseViewer.SmallImage"), System.Drawing.Image)
        Me.rbDatabaseViewer.Text = "Database viewer"
        Me.rbDatabaseViewer.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'rbSaveDatabaseAs
        '
        Me.rbSaveDatabaseAs.ID = "rbSaveDatabaseAs"
        Me.rbSaveDatabaseAs.LargeImage = CType(resources.GetObject("rbSaveDatabaseAs.LargeImage"), System.Drawing.Image)
        Me.rbSaveDatabaseAs.SmallImage = CType(resources.GetObject("rbSaveDatabaseAs.SmallImage"), System.Drawing.Image)
        Me.rbSaveDatabaseAs.Text = "Save Database As"
        Me.rbSaveDatabaseAs.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'rbToggleUndo
        '
        Me.rbToggleUndo.ID = "rbToggleUndo"
        Me.rbToggleUndo.LargeImage = CType(resources.GetObject("rbToggleUndo.LargeImage"), System.Drawing.Image)
        Me.rbToggleUndo.SmallImage = CType(resources.GetObject("rbToggleUndo.SmallImage"), System.Drawing.Image)
        Me.rbToggleUndo.Text = "Disable Undo"
        Me.rbToggleUndo.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'rbDatabaseViewer1
        '
        Me.rbDatabaseViewer1.ID = "rbDatabaseViewer1"
        Me.rbDatabaseViewer1.LargeImage = CType(resources.GetObject("rbDatabaseViewer1.LargeImage"), System.Drawing.Image)
        Me.rbDatabaseViewer1.SmallImage = CType(resources.GetObject("rbDatabaseViewer1.SmallImage"), System.Drawing.Image)
        Me.rbDatabaseViewer1.Text = "New Database Viewer"
        Me.rbDatabaseViewer1.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'RibbonButton1
        '
        Me.RibbonButton1.ID = "RibbonButton1"
        Me.RibbonButton1.SmallImage = CType(resources.GetObject("RibbonButton1.SmallImage"), System.Drawing.Image)
        Me.RibbonButton1.Text = "Button"
        '
        'NewVariationBuildingButton
        '
        Me.NewVariationBuildingButton.ID = "NewVariationBuildingButton"
        Me.NewVariationBuildingButton.SmallImage = CType(resources.GetObject("NewVariationBuildingButton.SmallImage"), System.Drawing.Image)
        Me.NewVariationBuildingButton.Text = "New Variation Building"
        Me.NewVariationBuildingButton.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        '
        'rgPlugins
        '
        Me.rgPlugins.ID = "rgPlugins"
        Me.rgPlugins.Text = "Plugins"
        '
        'rbAppMenu_ImportData
        '
        Me.rbAppMenu_ImportData.ID = "rbAppMenu_ImportData"
        Me.rbAppMenu_ImportData.LargeImage = CType(resources.GetObject("rbAppMenu_ImportData.LargeImage"), System.Drawing.Image)
        Me.rbAppMenu_ImportData.SmallImage = CType(resources.GetObject("rbAppMenu_ImportData.SmallImage"), System.Drawing.Image)
        Me.rbAppMenu_ImportData.Text = "&Import Data..."
        '
        'C1CommandDockRight
        '
        Me.C1CommandDockRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.C1CommandDockRight.Controls.Add(Me.C1DockingTabRight)
        Me.C1CommandDockRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.C1CommandDockRight.Id = 3
        Me.C1CommandDockRight.Location = New System.Drawing.Point(204, 143)
        Me.C1CommandDockRight.Name = "C1CommandDockRight"
        Me.C1CommandDockRight.Size = New System.Drawing.Size(814, 541)
        '
        'C1DockingTabRight
        '
        Me.C1DockingTabRight.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.C1DockingTabRight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1DockingTabRight.CanMoveTabs = True
        Me.C1DockingTabRight.Controls.Add(Me.C1DockingTabComparisons)
        Me.C1DockingTabRight.Controls.Add(Me.C1DockingTabSite)
        Me.C1DockingTabRight.Controls.Add(Me.C1DockingTabFuel)
        Me.C1DockingTabRight.Controls.Add(Me.C1DockingTabProperties)
        Me.C1DockingTabRight.Location = New System.Drawing.Point(0, 0)
        Me.C1DockingTabRight.Name = "C1DockingTabRight"
        Me.C1DockingTabRight.ShowCaption = True
        Me.C1DockingTabRight.Size = New System.Drawing.Size(814, 541)
        Me.C1DockingTabRight.SplitterWidth = 12
        Me.C1DockingTabRight.TabIndex = 0
        Me.C1DockingTabRight.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fit
        Me.C1DockingTabRight.TabsSpacing = 5
        Me.C1DockingTabRight.TabStyle = C1.Win.C1Command.TabStyleEnum.OneNote
        Me.C1DockingTabRight.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Blue
        Me.C1DockingTabRight.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabComparisons
        '
        Me.C1DockingTabComparisons.Controls.Add(Me.TabControl2)
        Me.C1DockingTabComparisons.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1DockingTabComparisons.Location = New System.Drawing.Point(12, 0)
        Me.C1DockingTabComparisons.Name = "C1DockingTabComparisons"
        Me.C1DockingTabComparisons.Size = New System.Drawing.Size(778, 541)
        Me.C1DockingTabComparisons.TabIndex = 1
        Me.C1DockingTabComparisons.Text = "Comparisons"
        Me.ToolTip1.SetToolTip(Me.C1DockingTabComparisons, "Double click to re-size results")
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.Summary)
        Me.TabControl2.Controls.Add(Me.Breakdown)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 20)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(778, 521)
        Me.TabControl2.TabIndex = 0
        '
        'Summary
        '
        Me.Summary.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Summary.Controls.Add(Me.C1SizerCompSummary)
        Me.Summary.Location = New System.Drawing.Point(4, 22)
        Me.Summary.Name = "Summary"
        Me.Summary.Padding = New System.Windows.Forms.Padding(3)
        Me.Summary.Size = New System.Drawing.Size(770, 495)
        Me.Summary.TabIndex = 0
        Me.Summary.Text = "Summary"
        '
        'C1SizerCompSummary
        '
        Me.C1SizerCompSummary.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.C1SizerCompSummary.Controls.Add(Me.ChtFossilComp)
        Me.C1SizerCompSummary.Controls.Add(Me.chartSelectorCompSummary)
        Me.C1SizerCompSummary.Controls.Add(Me.ChtPayback)
        Me.C1SizerCompSummary.Controls.Add(Me.ChtCO2Comp)
        Me.C1SizerCompSummary.Controls.Add(Me.ChtCapital)
        Me.C1SizerCompSummary.Controls.Add(Me.ChtCosts)
        Me.C1SizerCompSummary.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1SizerCompSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerCompSummary.GridDefinition = "3.2719836400818:False:True;28.8343558282209:True:False;16.1554192229039:True:Fals" & _
            "e;15.7464212678937:True:False;15.7464212678937:True:False;15.7464212678937:False:" & _
            "False;	99.738219895288:False:False;"
        Me.C1SizerCompSummary.Location = New System.Drawing.Point(3, 3)
        Me.C1SizerCompSummary.Name = "C1SizerCompSummary"
        Me.C1SizerCompSummary.Padding = New System.Windows.Forms.Padding(1)
        Me.C1SizerCompSummary.Size = New System.Drawing.Size(764, 489)
        Me.C1SizerCompSummary.TabIndex = 0
        Me.C1SizerCompSummary.Text = "C1Sizer5"
        '
        'ChtFossilComp
        '
        Me.ChtFossilComp.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtFossilComp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtFossilComp.Location = New System.Drawing.Point(1, 166)
        Me.ChtFossilComp.Name = "ChtFossilComp"
        Me.ChtFossilComp.Size = New System.Drawing.Size(762, 79)
        Me.ChtFossilComp.TabIndex = 6
        '
        'chartSelectorCompSummary
        '
        Me.chartSelectorCompSummary.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chartSelectorCompSummary.Location = New System.Drawing.Point(1, 1)
        Me.chartSelectorCompSummary.Name = "chartSelectorCompSummary"
        Me.chartSelectorCompSummary.Size = New System.Drawing.Size(762, 16)
        Me.chartSelectorCompSummary.TabIndex = 5
        '
        'ChtPayback
        '
        Me.ChtPayback.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtPayback.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtPayback.Location = New System.Drawing.Point(1, 411)
        Me.ChtPayback.Name = "ChtPayback"
        Me.ChtPayback.Size = New System.Drawing.Size(762, 77)
        Me.ChtPayback.TabIndex = 4
        '
        'ChtCO2Comp
        '
        Me.ChtCO2Comp.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCO2Comp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCO2Comp.Location = New System.Drawing.Point(1, 21)
        Me.ChtCO2Comp.Name = "ChtCO2Comp"
        Me.ChtCO2Comp.Size = New System.Drawing.Size(762, 141)
        Me.ChtCO2Comp.TabIndex = 3
        '
        'ChtCapital
        '
        Me.ChtCapital.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCapital.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCapital.Location = New System.Drawing.Point(1, 249)
        Me.ChtCapital.Name = "ChtCapital"
        Me.ChtCapital.Size = New System.Drawing.Size(762, 77)
        Me.ChtCapital.TabIndex = 2
        '
        'ChtCosts
        '
        Me.ChtCosts.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCosts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCosts.Location = New System.Drawing.Point(1, 330)
        Me.ChtCosts.Name = "ChtCosts"
        Me.ChtCosts.Size = New System.Drawing.Size(762, 77)
        Me.ChtCosts.TabIndex = 1
        '
        'Breakdown
        '
        Me.Breakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Breakdown.Controls.Add(Me.C1SizerCompBreakdown)
        Me.Breakdown.Location = New System.Drawing.Point(4, 22)
        Me.Breakdown.Name = "Breakdown"
        Me.Breakdown.Padding = New System.Windows.Forms.Padding(3)
        Me.Breakdown.Size = New System.Drawing.Size(770, 483)
        Me.Breakdown.TabIndex = 1
        Me.Breakdown.Text = "Breakdown"
        '
        'C1SizerCompBreakdown
        '
        Me.C1SizerCompBreakdown.Controls.Add(Me.ChtFossilCompBreakdown)
        Me.C1SizerCompBreakdown.Controls.Add(Me.ChartSelectorCompBreakdown)
        Me.C1SizerCompBreakdown.Controls.Add(Me.ChtOverheatingBreakdown)
        Me.C1SizerCompBreakdown.Controls.Add(Me.ChtCO2CompBreakdown)
        Me.C1SizerCompBreakdown.Controls.Add(Me.ChtCapitalBreakdown)
        Me.C1SizerCompBreakdown.Controls.Add(Me.ChtCostsBreakdown)
        Me.C1SizerCompBreakdown.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1SizerCompBreakdown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerCompBreakdown.GridDefinition = "3.35429769392034:False:True;18.2389937106918:True:False;18.6582809224319:True:Fal" & _
            "se;18.0293501048218:True:False;18.8679245283019:True:False;18.2389937106918:False" & _
            ":False;	99.738219895288:False:False;"
        Me.C1SizerCompBreakdown.Location = New System.Drawing.Point(3, 3)
        Me.C1SizerCompBreakdown.Name = "C1SizerCompBreakdown"
        Me.C1SizerCompBreakdown.Padding = New System.Windows.Forms.Padding(1)
        Me.C1SizerCompBreakdown.Size = New System.Drawing.Size(764, 477)
        Me.C1SizerCompBreakdown.TabIndex = 1
        Me.C1SizerCompBreakdown.Text = "C1Sizer2"
        '
        'ChtFossilCompBreakdown
        '
        Me.ChtFossilCompBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtFossilCompBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtFossilCompBreakdown.Location = New System.Drawing.Point(1, 112)
        Me.ChtFossilCompBreakdown.Name = "ChtFossilCompBreakdown"
        Me.ChtFossilCompBreakdown.Size = New System.Drawing.Size(762, 89)
        Me.ChtFossilCompBreakdown.TabIndex = 7
        '
        'ChartSelectorCompBreakdown
        '
        Me.ChartSelectorCompBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChartSelectorCompBreakdown.Location = New System.Drawing.Point(1, 1)
        Me.ChartSelectorCompBreakdown.Name = "ChartSelectorCompBreakdown"
        Me.ChartSelectorCompBreakdown.Size = New System.Drawing.Size(762, 16)
        Me.ChartSelectorCompBreakdown.TabIndex = 6
        '
        'ChtOverheatingBreakdown
        '
        Me.ChtOverheatingBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtOverheatingBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtOverheatingBreakdown.Location = New System.Drawing.Point(1, 389)
        Me.ChtOverheatingBreakdown.Name = "ChtOverheatingBreakdown"
        Me.ChtOverheatingBreakdown.Size = New System.Drawing.Size(762, 87)
        Me.ChtOverheatingBreakdown.TabIndex = 4
        '
        'ChtCO2CompBreakdown
        '
        Me.ChtCO2CompBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCO2CompBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCO2CompBreakdown.Location = New System.Drawing.Point(1, 21)
        Me.ChtCO2CompBreakdown.Name = "ChtCO2CompBreakdown"
        Me.ChtCO2CompBreakdown.Size = New System.Drawing.Size(762, 87)
        Me.ChtCO2CompBreakdown.TabIndex = 3
        '
        'ChtCapitalBreakdown
        '
        Me.ChtCapitalBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCapitalBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCapitalBreakdown.Location = New System.Drawing.Point(1, 205)
        Me.ChtCapitalBreakdown.Name = "ChtCapitalBreakdown"
        Me.ChtCapitalBreakdown.Size = New System.Drawing.Size(762, 86)
        Me.ChtCapitalBreakdown.TabIndex = 2
        '
        'ChtCostsBreakdown
        '
        Me.ChtCostsBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCostsBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCostsBreakdown.Location = New System.Drawing.Point(1, 295)
        Me.ChtCostsBreakdown.Name = "ChtCostsBreakdown"
        Me.ChtCostsBreakdown.Size = New System.Drawing.Size(762, 90)
        Me.ChtCostsBreakdown.TabIndex = 1
        '
        'C1DockingTabSite
        '
        Me.C1DockingTabSite.Controls.Add(Me.C1SizerSiteSummary)
        Me.C1DockingTabSite.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1DockingTabSite.Location = New System.Drawing.Point(12, 0)
        Me.C1DockingTabSite.Name = "C1DockingTabSite"
        Me.C1DockingTabSite.Size = New System.Drawing.Size(778, 541)
        Me.C1DockingTabSite.TabIndex = 2
        Me.C1DockingTabSite.Text = "Current Scenario"
        Me.ToolTip1.SetToolTip(Me.C1DockingTabSite, "Double click to re-size results")
        '
        'C1SizerSiteSummary
        '
        Me.C1SizerSiteSummary.Controls.Add(Me.TabControlEnergyBalance)
        Me.C1SizerSiteSummary.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1SizerSiteSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerSiteSummary.GridDefinition = "98.4644913627639:True:False;	98.9717223650386:False:False;"
        Me.C1SizerSiteSummary.Location = New System.Drawing.Point(0, 20)
        Me.C1SizerSiteSummary.Name = "C1SizerSiteSummary"
        Me.C1SizerSiteSummary.Size = New System.Drawing.Size(778, 521)
        Me.C1SizerSiteSummary.TabIndex = 1
        Me.C1SizerSiteSummary.Text = "C1Sizer3"
        '
        'TabControlEnergyBalance
        '
        Me.TabControlEnergyBalance.Controls.Add(Me.tpMonthly)
        Me.TabControlEnergyBalance.Controls.Add(tpAnnual)
        Me.TabControlEnergyBalance.Controls.Add(Me.tpBreakdown)
        Me.TabControlEnergyBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlEnergyBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlEnergyBalance.Location = New System.Drawing.Point(0, 0)
        Me.TabControlEnergyBalance.Name = "TabControlEnergyBalance"
        Me.TabControlEnergyBalance.SelectedIndex = 0
        Me.TabControlEnergyBalance.Size = New System.Drawing.Size(778, 521)
        Me.TabControlEnergyBalance.TabIndex = 2
        '
        'tpMonthly
        '
        Me.tpMonthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tpMonthly.Controls.Add(Me.C1SizerBalanceMonthly)
        Me.tpMonthly.Location = New System.Drawing.Point(4, 22)
        Me.tpMonthly.Name = "tpMonthly"
        Me.tpMonthly.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMonthly.Size = New System.Drawing.Size(770, 495)
        Me.tpMonthly.TabIndex = 0
        Me.tpMonthly.Text = "Monthly"
        '
        'C1SizerBalanceMonthly
        '
        Me.C1SizerBalanceMonthly.Controls.Add(Me.ChtThumbnails)
        Me.C1SizerBalanceMonthly.Controls.Add(Me.ChartSelectorBalanceMonthly)
        Me.C1SizerBalanceMonthly.Controls.Add(Me.chtCO2Monthly)
        Me.C1SizerBalanceMonthly.Controls.Add(Me.chtEnergyMonthly)
        Me.C1SizerBalanceMonthly.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1SizerBalanceMonthly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerBalanceMonthly.GridDefinition = "3.2719836400818:False:True;30.6748466257669:True:False;30.879345603272:True:False;" & _
            "31.0838445807771:True:False;	98.9528795811518:False:False;"
        Me.C1SizerBalanceMonthly.Location = New System.Drawing.Point(3, 3)
        Me.C1SizerBalanceMonthly.Name = "C1SizerBalanceMonthly"
        Me.C1SizerBalanceMonthly.Size = New System.Drawing.Size(764, 489)
        Me.C1SizerBalanceMonthly.TabIndex = 0
        Me.C1SizerBalanceMonthly.Text = "C1Sizer1"
        '
        'ChtThumbnails
        '
        Me.ChtThumbnails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtThumbnails.Location = New System.Drawing.Point(4, 24)
        Me.ChtThumbnails.Name = "ChtThumbnails"
        Me.ChtThumbnails.Size = New System.Drawing.Size(756, 150)
        Me.ChtThumbnails.TabIndex = 8
        '
        'ChartSelectorBalanceMonthly
        '
        Me.ChartSelectorBalanceMonthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChartSelectorBalanceMonthly.Location = New System.Drawing.Point(4, 4)
        Me.ChartSelectorBalanceMonthly.Name = "ChartSelectorBalanceMonthly"
        Me.ChartSelectorBalanceMonthly.Size = New System.Drawing.Size(756, 16)
        Me.ChartSelectorBalanceMonthly.TabIndex = 7
        '
        'chtCO2Monthly
        '
        Me.chtCO2Monthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chtCO2Monthly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCO2Monthly.Location = New System.Drawing.Point(4, 333)
        Me.chtCO2Monthly.Name = "chtCO2Monthly"
        Me.chtCO2Monthly.Size = New System.Drawing.Size(756, 152)
        Me.chtCO2Monthly.TabIndex = 6
        '
        'chtEnergyMonthly
        '
        Me.chtEnergyMonthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chtEnergyMonthly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtEnergyMonthly.Location = New System.Drawing.Point(4, 178)
        Me.chtEnergyMonthly.Name = "chtEnergyMonthly"
        Me.chtEnergyMonthly.Size = New System.Drawing.Size(756, 151)
        Me.chtEnergyMonthly.TabIndex = 5
        '
        'tpBreakdown
        '
        Me.tpBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.tpBreakdown.Controls.Add(Me.C1SizerBalanceBreakdown)
        Me.tpBreakdown.Location = New System.Drawing.Point(4, 22)
        Me.tpBreakdown.Name = "tpBreakdown"
        Me.tpBreakdown.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBreakdown.Size = New System.Drawing.Size(770, 483)
        Me.tpBreakdown.TabIndex = 2
        Me.tpBreakdown.Text = "Breakdown"
        '
        'C1SizerBalanceBreakdown
        '
        Me.C1SizerBalanceBreakdown.Controls.Add(Me.ChartSelectorBalanceBreakdown)
        Me.C1SizerBalanceBreakdown.Controls.Add(Me.chtCO2Breakdown)
        Me.C1SizerBalanceBreakdown.Controls.Add(Me.chtEnergyBreakdown)
        Me.C1SizerBalanceBreakdown.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1SizerBalanceBreakdown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerBalanceBreakdown.GridDefinition = "3.35429769392034:False:True;46.5408805031447:True:False;46.7505241090147:True:Fal" & _
            "se;	98.9528795811518:False:False;"
        Me.C1SizerBalanceBreakdown.Location = New System.Drawing.Point(3, 3)
        Me.C1SizerBalanceBreakdown.Name = "C1SizerBalanceBreakdown"
        Me.C1SizerBalanceBreakdown.Size = New System.Drawing.Size(764, 477)
        Me.C1SizerBalanceBreakdown.TabIndex = 1
        Me.C1SizerBalanceBreakdown.Text = "C1Sizer3"
        '
        'ChartSelectorBalanceBreakdown
        '
        Me.ChartSelectorBalanceBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChartSelectorBalanceBreakdown.Location = New System.Drawing.Point(4, 4)
        Me.ChartSelectorBalanceBreakdown.Name = "ChartSelectorBalanceBreakdown"
        Me.ChartSelectorBalanceBreakdown.Size = New System.Drawing.Size(756, 16)
        Me.ChartSelectorBalanceBreakdown.TabIndex = 8
        '
        'chtCO2Breakdown
        '
        Me.chtCO2Breakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chtCO2Breakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCO2Breakdown.Location = New System.Drawing.Point(4, 250)
        Me.chtCO2Breakdown.Name = "chtCO2Breakdown"
        Me.chtCO2Breakdown.Size = New System.Drawing.Size(756, 223)
        Me.chtCO2Breakdown.TabIndex = 6
        '
        'chtEnergyBreakdown
        '
        Me.chtEnergyBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chtEnergyBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtEnergyBreakdown.Location = New System.Drawing.Point(4, 24)
        Me.chtEnergyBreakdown.Name = "chtEnergyBreakdown"
        Me.chtEnergyBreakdown.Size = New System.Drawing.Size(756, 222)
        Me.chtEnergyBreakdown.TabIndex = 5
        '
        'C1DockingTabFuel
        '
        Me.C1DockingTabFuel.Controls.Add(Me.C1SizerFuel)
        Me.C1DockingTabFuel.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1DockingTabFuel.Location = New System.Drawing.Point(12, 0)
        Me.C1DockingTabFuel.Name = "C1DockingTabFuel"
        Me.C1DockingTabFuel.Size = New System.Drawing.Size(778, 541)
        Me.C1DockingTabFuel.TabIndex = 4
        Me.C1DockingTabFuel.Text = "Fuel Use"
        Me.ToolTip1.SetToolTip(Me.C1DockingTabFuel, "Double click to re-size results")
        '
        'C1SizerFuel
        '
        Me.C1SizerFuel.Controls.Add(Me.ChtCarbonMixerFeedInTariff)
        Me.C1SizerFuel.Controls.Add(Me.ChartSelectorFuel)
        Me.C1SizerFuel.Controls.Add(Me.chtCarbonMixerFuel)
        Me.C1SizerFuel.Controls.Add(Me.ChtCarbonMixerFuelBreakdown)
        Me.C1SizerFuel.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1SizerFuel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerFuel.GridDefinition = "3.07101727447217:False:True;31.0940499040307:True:False;31.0940499040307:True:Fa" & _
            "lse;30.9021113243762:False:False;	98.9717223650386:False:False;"
        Me.C1SizerFuel.Location = New System.Drawing.Point(0, 20)
        Me.C1SizerFuel.Name = "C1SizerFuel"
        Me.C1SizerFuel.Size = New System.Drawing.Size(778, 521)
        Me.C1SizerFuel.TabIndex = 0
        Me.C1SizerFuel.Text = "C1Sizer1"
        '
        'ChtCarbonMixerFeedInTariff
        '
        Me.ChtCarbonMixerFeedInTariff.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCarbonMixerFeedInTariff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCarbonMixerFeedInTariff.Location = New System.Drawing.Point(4, 356)
        Me.ChtCarbonMixerFeedInTariff.Name = "ChtCarbonMixerFeedInTariff"
        Me.ChtCarbonMixerFeedInTariff.Size = New System.Drawing.Size(770, 161)
        Me.ChtCarbonMixerFeedInTariff.TabIndex = 9
        '
        'ChartSelectorFuel
        '
        Me.ChartSelectorFuel.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChartSelectorFuel.Location = New System.Drawing.Point(4, 4)
        Me.ChartSelectorFuel.Name = "ChartSelectorFuel"
        Me.ChartSelectorFuel.Size = New System.Drawing.Size(770, 16)
        Me.ChartSelectorFuel.TabIndex = 8
        '
        'chtCarbonMixerFuel
        '
        Me.chtCarbonMixerFuel.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.chtCarbonMixerFuel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixerFuel.Location = New System.Drawing.Point(4, 24)
        Me.chtCarbonMixerFuel.Name = "chtCarbonMixerFuel"
        Me.chtCarbonMixerFuel.Size = New System.Drawing.Size(770, 162)
        Me.chtCarbonMixerFuel.TabIndex = 7
        '
        'ChtCarbonMixerFuelBreakdown
        '
        Me.ChtCarbonMixerFuelBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChtCarbonMixerFuelBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChtCarbonMixerFuelBreakdown.Location = New System.Drawing.Point(4, 190)
        Me.ChtCarbonMixerFuelBreakdown.Name = "ChtCarbonMixerFuelBreakdown"
        Me.ChtCarbonMixerFuelBreakdown.Size = New System.Drawing.Size(770, 162)
        Me.ChtCarbonMixerFuelBreakdown.TabIndex = 6
        '
        'C1DockingTabProperties
        '
        Me.C1DockingTabProperties.Controls.Add(Me.cmPropertiesTree)
        Me.C1DockingTabProperties.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1DockingTabProperties.Location = New System.Drawing.Point(12, 0)
        Me.C1DockingTabProperties.Name = "C1DockingTabProperties"
        Me.C1DockingTabProperties.Size = New System.Drawing.Size(778, 541)
        Me.C1DockingTabProperties.TabIndex = 3
        Me.C1DockingTabProperties.Text = "Properties"
        Me.ToolTip1.SetToolTip(Me.C1DockingTabProperties, "Double click to re-size results")
        '
        'cmPropertiesTree
        '
        Me.cmPropertiesTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmPropertiesTree.Location = New System.Drawing.Point(0, 20)
        Me.cmPropertiesTree.Name = "cmPropertiesTree"
        Me.cmPropertiesTree.Size = New System.Drawing.Size(778, 521)
        Me.cmPropertiesTree.TabIndex = 0
        '
        'C1DockingTabCenter
        '
        Me.C1DockingTabCenter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1DockingTabCenter.Controls.Add(Me.C1DockingTabSiteView)
        Me.C1DockingTabCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTabCenter.Location = New System.Drawing.Point(0, 143)
        Me.C1DockingTabCenter.Name = "C1DockingTabCenter"
        Me.C1DockingTabCenter.ShowCaption = True
        Me.C1DockingTabCenter.ShowSingleTab = False
        Me.C1DockingTabCenter.Size = New System.Drawing.Size(204, 541)
        Me.C1DockingTabCenter.TabIndex = 16
        Me.C1DockingTabCenter.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fit
        Me.C1DockingTabCenter.TabsSpacing = 5
        Me.C1DockingTabCenter.TabStyle = C1.Win.C1Command.TabStyleEnum.OneNote
        Me.C1DockingTabCenter.VisualStyle = C1.Win.C1Command.VisualStyle.Office2010Blue
        Me.C1DockingTabCenter.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabSiteView
        '
        Me.C1DockingTabSiteView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1DockingTabSiteView.Controls.Add(Me.UIConsole)
        Me.C1DockingTabSiteView.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.C1DockingTabSiteView.ForeColor = System.Drawing.Color.Chartreuse
        Me.C1DockingTabSiteView.Location = New System.Drawing.Point(0, 1)
        Me.C1DockingTabSiteView.Name = "C1DockingTabSiteView"
        Me.C1DockingTabSiteView.Size = New System.Drawing.Size(204, 540)
        Me.C1DockingTabSiteView.TabForeColor = System.Drawing.Color.Chartreuse
        Me.C1DockingTabSiteView.TabForeColorSelected = System.Drawing.Color.Chartreuse
        Me.C1DockingTabSiteView.TabIndex = 0
        Me.C1DockingTabSiteView.Text = "Site View"
        Me.ToolTip1.SetToolTip(Me.C1DockingTabSiteView, "Double click to resize site view")
        '
        'UIConsole
        '
        Me.UIConsole.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.UIConsole.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UIConsole.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UIConsole.Location = New System.Drawing.Point(0, 20)
        Me.UIConsole.Name = "UIConsole"
        Me.UIConsole.Size = New System.Drawing.Size(204, 520)
        Me.UIConsole.TabIndex = 0
        Me.UIConsole.viewLayout = Nothing
        '
        'dlgOpenDatabase
        '
        Me.dlgOpenDatabase.Filter = "Carbon Mixer database files(*.cdbx, *.cdb)|*.cdbx;*.cdb"
        Me.dlgOpenDatabase.Title = "Select user database"
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.ID = "RibbonLabel1"
        Me.RibbonLabel1.Text = "Label"
        '
        'HelpSystem
        '
        Me.HelpSystem.HelpNamespace = "cmHelp.chm"
        '
        'dlgImportData
        '
        Me.dlgImportData.Filter = "Carbon Mixer database (*.cdbx, *.cdb)|*.cdbx;*.cdb"
        Me.dlgImportData.Title = "Select database file to import to user database"
        '
        'RibbonButton2
        '
        Me.RibbonButton2.ID = "RibbonButton2"
        Me.RibbonButton2.SmallImage = CType(resources.GetObject("RibbonButton2.SmallImage"), System.Drawing.Image)
        Me.RibbonButton2.Text = "Button"
        '
        'RibbonButton3
        '
        Me.RibbonButton3.ID = "RibbonButton3"
        Me.RibbonButton3.SmallImage = CType(resources.GetObject("RibbonButton3.SmallImage"), System.Drawing.Image)
        Me.RibbonButton3.Text = "Button"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1018, 706)
        Me.Controls.Add(Me.C1DockingTabCenter)
        Me.Controls.Add(Me.C1CommandDockRight)
        Me.Controls.Add(Me.C1Ribbon1)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.DoubleBuffered = True
        Me.HelpSystem.SetHelpKeyword(Me, "HTCMMain.html")
        Me.HelpSystem.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.HelpSystem.SetShowHelp(Me, True)
        Me.Text = "Carbon Mixer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        tpAnnual.ResumeLayout(False)
        CType(Me.C1SizerBalanceAnnual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerBalanceAnnual.ResumeLayout(False)
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandDockRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1CommandDockRight.ResumeLayout(False)
        CType(Me.C1DockingTabRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabRight.ResumeLayout(False)
        Me.C1DockingTabComparisons.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.Summary.ResumeLayout(False)
        CType(Me.C1SizerCompSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerCompSummary.ResumeLayout(False)
        Me.Breakdown.ResumeLayout(False)
        CType(Me.C1SizerCompBreakdown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerCompBreakdown.ResumeLayout(False)
        Me.C1DockingTabSite.ResumeLayout(False)
        CType(Me.C1SizerSiteSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerSiteSummary.ResumeLayout(False)
        Me.TabControlEnergyBalance.ResumeLayout(False)
        Me.tpMonthly.ResumeLayout(False)
        CType(Me.C1SizerBalanceMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerBalanceMonthly.ResumeLayout(False)
        Me.tpBreakdown.ResumeLayout(False)
        CType(Me.C1SizerBalanceBreakdown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerBalanceBreakdown.ResumeLayout(False)
        Me.C1DockingTabFuel.ResumeLayout(False)
        CType(Me.C1SizerFuel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerFuel.ResumeLayout(False)
        Me.C1DockingTabProperties.ResumeLayout(False)
        CType(Me.C1DockingTabCenter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabCenter.ResumeLayout(False)
        Me.C1DockingTabSiteView.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
