Partial Class buildingDomestic
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ColourPickerFromScheme1 As CarbonMixerControls.ColourPickerFromScheme = New CarbonMixerControls.ColourPickerFromScheme
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab
        Me.DimensionsTab = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBoxDimensions = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.StoreyHeightUpDown = New System.Windows.Forms.NumericUpDown
        Me.StoreyHeightLabel = New System.Windows.Forms.Label
        Me.StoreysUpDown = New System.Windows.Forms.NumericUpDown
        Me.StoreysLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SouthWallLengthUpDown = New System.Windows.Forms.NumericUpDown
        Me.SouthWallLengthLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.EastWallLengthUpDown = New System.Windows.Forms.NumericUpDown
        Me.EastWallLengthLabel = New System.Windows.Forms.Label
        Me.BuildingTypeTab = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.RoofCheckBox = New System.Windows.Forms.CheckBox
        Me.BuildingTypeLabel = New System.Windows.Forms.Label
        Me.BuildingTypeDropdown = New System.Windows.Forms.ComboBox
        Me.GroundFloorCheckBox = New System.Windows.Forms.CheckBox
        Me.WestWallCheckBox = New System.Windows.Forms.CheckBox
        Me.SouthWallCheckBox = New System.Windows.Forms.CheckBox
        Me.EastWallCheckBox = New System.Windows.Forms.CheckBox
        Me.NorthWallCheckBox = New System.Windows.Forms.CheckBox
        Me.GlazingTab = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBoxAirChanges = New System.Windows.Forms.GroupBox
        Me.GroupBoxGlazingRatios = New System.Windows.Forms.GroupBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GlazingDialogButton = New System.Windows.Forms.Button
        Me.WindowsTypeLabel = New System.Windows.Forms.Label
        Me.FabricTab = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBoxThermalBridging = New System.Windows.Forms.GroupBox
        Me.RadioButtonThermalBridgingStandard = New System.Windows.Forms.RadioButton
        Me.RadioButtonThermalBridgingExcellent = New System.Windows.Forms.RadioButton
        Me.GroupBoxDoors = New System.Windows.Forms.GroupBox
        Me.GroupBoxGroundFloor = New System.Windows.Forms.GroupBox
        Me.GroundFloorInsulationDialogButton = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBoxWalls = New System.Windows.Forms.GroupBox
        Me.WallsInsulationDialogButton = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBoxRoof = New System.Windows.Forms.GroupBox
        Me.RoofInsulationDialogButton = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.LightingTab = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBoxLightingSystem = New System.Windows.Forms.GroupBox
        Me.SecondaryLightingDialogButton = New System.Windows.Forms.Button
        Me.PrimaryLightingDialogButton = New System.Windows.Forms.Button
        Me.LabelPrimaryLighting = New System.Windows.Forms.Label
        Me.LabelSecondaryLighting = New System.Windows.Forms.Label
        Me.GroupBoxLightingUse = New System.Windows.Forms.GroupBox
        Me.OptionsTab = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBoxElectrical = New System.Windows.Forms.GroupBox
        Me.RadioButtonLightingPumpsFansOnly = New System.Windows.Forms.RadioButton
        Me.RadioButtonAllLoads = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButtonCombi = New System.Windows.Forms.RadioButton
        Me.RadioButtonPoorlyInsulated = New System.Windows.Forms.RadioButton
        Me.RadioButtonWellInsulated = New System.Windows.Forms.RadioButton
        Me.SapTab = New C1.Win.C1Command.C1DockingTabPage
        Me.SapGroupBox = New System.Windows.Forms.GroupBox
        Me.Box38NameLabel = New System.Windows.Forms.Label
        Me.Box38ValueLabel = New System.Windows.Forms.Label
        Me.Box32NameLabel = New System.Windows.Forms.Label
        Me.Box32ValueLabel = New System.Windows.Forms.Label
        Me.Box62NameLabel = New System.Windows.Forms.Label
        Me.Box62ValueLabel = New System.Windows.Forms.Label
        Me.Box60NameLabel = New System.Windows.Forms.Label
        Me.Box60ValueLabel = New System.Windows.Forms.Label
        Me.Box58NameLabel = New System.Windows.Forms.Label
        Me.Box58ValueLabel = New System.Windows.Forms.Label
        Me.Box36NameLabel = New System.Windows.Forms.Label
        Me.Box36ValueLabel = New System.Windows.Forms.Label
        Me.Box35NameLabel = New System.Windows.Forms.Label
        Me.Box35ValueLabel = New System.Windows.Forms.Label
        Me.Box34NameLabel = New System.Windows.Forms.Label
        Me.Box34ValueLabel = New System.Windows.Forms.Label
        Me.BoxCsh2NameLabel = New System.Windows.Forms.Label
        Me.CSHEmissionsValueLabel = New System.Windows.Forms.Label
        Me.BoxCsh1NameLabel = New System.Windows.Forms.Label
        Me.CSHNPeopleValueLabel = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.BoxCsh3NameLabel = New System.Windows.Forms.Label
        Me.CSHEnergyValueLabel = New System.Windows.Forms.Label
        Me.BoxTfaNameLabel = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Box6NameLabel = New System.Windows.Forms.Label
        Me.Box6ValueLabel = New System.Windows.Forms.Label
        Me.TotalFloorAreaValue = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.BoxEflNameLabel = New System.Windows.Forms.Label
        Me.Box93aValueLabel = New System.Windows.Forms.Label
        Me.Box87dNameLabel = New System.Windows.Forms.Label
        Me.Box87dValueLabel = New System.Windows.Forms.Label
        Me.Box87NameLabel = New System.Windows.Forms.Label
        Me.Box87ValueLabel = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Box79NameLabel = New System.Windows.Forms.Label
        Me.Box79ValueLabel = New System.Windows.Forms.Label
        Me.Box78NameLabel = New System.Windows.Forms.Label
        Me.Box78ValueLabel = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Box80NameLabel = New System.Windows.Forms.Label
        Me.Box80ValueLabel = New System.Windows.Forms.Label
        Me.Box66NameLabel = New System.Windows.Forms.Label
        Me.Box66ValueLabel = New System.Windows.Forms.Label
        Me.Box68NameLabel = New System.Windows.Forms.Label
        Me.Box68ValueLabel = New System.Windows.Forms.Label
        Me.Box69NameLabel = New System.Windows.Forms.Label
        Me.Box69ValueLabel = New System.Windows.Forms.Label
        Me.Box65NameLabel = New System.Windows.Forms.Label
        Me.Box65ValueLabel = New System.Windows.Forms.Label
        Me.Box56NameLabel = New System.Windows.Forms.Label
        Me.Box56ValueLabel = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Box54NameLabel = New System.Windows.Forms.Label
        Me.Box54ValueLabel = New System.Windows.Forms.Label
        Me.Box53bNameLabel = New System.Windows.Forms.Label
        Me.Box53bValueLabel = New System.Windows.Forms.Label
        Me.Box53aNameLabel = New System.Windows.Forms.Label
        Me.Box53aValueLabel = New System.Windows.Forms.Label
        Me.Box53NameLabel = New System.Windows.Forms.Label
        Me.Box53ValueLabel = New System.Windows.Forms.Label
        Me.Box55NameLabel = New System.Windows.Forms.Label
        Me.Box55ValueLabel = New System.Windows.Forms.Label
        Me.Box30NameLabel = New System.Windows.Forms.Label
        Me.Box30ValueLabel = New System.Windows.Forms.Label
        Me.Box29NameLabel = New System.Windows.Forms.Label
        Me.Box29ValueLabel = New System.Windows.Forms.Label
        Me.Box28NameLabel = New System.Windows.Forms.Label
        Me.Box28ValueLabel = New System.Windows.Forms.Label
        Me.Box27NameLabel = New System.Windows.Forms.Label
        Me.Box27ValueLabel = New System.Windows.Forms.Label
        Me.Box26NameLabel = New System.Windows.Forms.Label
        Me.Box26ValueLabel = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Box52NameLabel = New System.Windows.Forms.Label
        Me.Box52ValueLabel = New System.Windows.Forms.Label
        Me.Box45NameLabel = New System.Windows.Forms.Label
        Me.Box44bNameLabel = New System.Windows.Forms.Label
        Me.Box44bValueLabel = New System.Windows.Forms.Label
        Me.Box45ValueLabel = New System.Windows.Forms.Label
        Me.Box44aNameLabel = New System.Windows.Forms.Label
        Me.Box44aValueLabel = New System.Windows.Forms.Label
        Me.Box44NameLabel = New System.Windows.Forms.Label
        Me.Box44ValueLabel = New System.Windows.Forms.Label
        Me.Box43NameLabel = New System.Windows.Forms.Label
        Me.Box43ValueLabel = New System.Windows.Forms.Label
        Me.Box46NameLabel = New System.Windows.Forms.Label
        Me.Box46ValueLabel = New System.Windows.Forms.Label
        Me.Box37NameLabel = New System.Windows.Forms.Label
        Me.Box37ValueLabel = New System.Windows.Forms.Label
        Me.Box33NameLabel = New System.Windows.Forms.Label
        Me.Box33ValueLabel = New System.Windows.Forms.Label
        Me.Box39NameLabel = New System.Windows.Forms.Label
        Me.Box39ValueLabel = New System.Windows.Forms.Label
        Me.Box73NameLabel = New System.Windows.Forms.Label
        Me.Box77NameLabel = New System.Windows.Forms.Label
        Me.Box77ValueLabel = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Box73ValueLabel = New System.Windows.Forms.Label
        Me.Box75NameLabel = New System.Windows.Forms.Label
        Me.Box75ValueLabel = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Box17NameLabel = New System.Windows.Forms.Label
        Me.Box17ValueLabel = New System.Windows.Forms.Label
        Me.Box10NameLabel = New System.Windows.Forms.Label
        Me.Box10ValueLabel = New System.Windows.Forms.Label
        Me.Box12NameLabel = New System.Windows.Forms.Label
        Me.Box12ValueLabel = New System.Windows.Forms.Label
        Me.Box21NameLabel = New System.Windows.Forms.Label
        Me.Box21ValueLabel = New System.Windows.Forms.Label
        Me.Box22NameLabel = New System.Windows.Forms.Label
        Me.Box22ValueLabel = New System.Windows.Forms.Label
        Me.Box19NameLabel = New System.Windows.Forms.Label
        Me.Box18NameLabel = New System.Windows.Forms.Label
        Me.Box19ValueLabel = New System.Windows.Forms.Label
        Me.Box18ValueLabel = New System.Windows.Forms.Label
        Me.Box25NameLabel = New System.Windows.Forms.Label
        Me.Box25ValueLabel = New System.Windows.Forms.Label
        Me.GroupBoxPieChart = New System.Windows.Forms.GroupBox
        Me.GroupBoxBalanceGraph = New System.Windows.Forms.GroupBox
        Me.GroupBoxResults = New System.Windows.Forms.GroupBox
        Me.ResultsGrid = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup
        Me.DbEdBanner = New CarbonMixerControls.dbEdBanner
        Me.CtrlTotalVolume = New CarbonMixerControls.ctrlLabelledTextBox
        Me.CtrlTfa = New CarbonMixerControls.ctrlLabelledTextBox
        Me.CtrlAirChanges = New CarbonMixerControls.ctrlLabelledTextBox
        Me.AirChangesSlider = New CarbonMixerControls.ctrlSlider
        Me.WestGrSlider = New CarbonMixerControls.ctrlSlider2
        Me.NorthGrSlider = New CarbonMixerControls.ctrlSlider2
        Me.SouthGrSlider = New CarbonMixerControls.ctrlSlider2
        Me.EastGrSlider = New CarbonMixerControls.ctrlSlider2
        Me.GlazingPicker = New CarbonMixerControls.ProductPicker
        Me.CtrlHlp = New CarbonMixerControls.ctrlLabelledTextBox
        Me.DoorsUvalueSlider = New CarbonMixerControls.ctrlSlider
        Me.GroundFloorInsulationPicker = New CarbonMixerControls.ProductPicker
        Me.FloorUvalueSlider = New CarbonMixerControls.ctrlSliderInsulation
        Me.WallsInsulationPicker = New CarbonMixerControls.ProductPicker
        Me.WallsUvalueSlider = New CarbonMixerControls.ctrlSliderInsulation
        Me.RoofInsulationPicker = New CarbonMixerControls.ProductPicker
        Me.RoofUvalueSlider = New CarbonMixerControls.ctrlSliderInsulation
        Me.SecondaryLightingPicker = New CarbonMixerControls.ProductPicker
        Me.PrimaryLightingPicker = New CarbonMixerControls.ProductPicker
        Me.CtrlWm2100lux = New CarbonMixerControls.ctrlLabelledTextBox
        Me.CtrlWm2 = New CarbonMixerControls.ctrlLabelledTextBox
        Me.LightingSlider = New CarbonMixerControls.ctrlSliderBalance
        Me.CtrlLuxLevel = New CarbonMixerControls.ctrlLabelledTextBox
        Me.CtrlEfl = New CarbonMixerControls.ctrlLabelledTextBox
        Me.CtrlAvgHours = New CarbonMixerControls.ctrlLabelledTextBox
        Me.chtThermalBalance = New CarbonMixerControls.chtCarbonMixerStdControls
        Me.ChtPie1 = New CarbonMixerControls.chtPie
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.DimensionsTab.SuspendLayout()
        Me.GroupBoxDimensions.SuspendLayout()
        CType(Me.StoreyHeightUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StoreysUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SouthWallLengthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EastWallLengthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BuildingTypeTab.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GlazingTab.SuspendLayout()
        Me.GroupBoxAirChanges.SuspendLayout()
        Me.GroupBoxGlazingRatios.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FabricTab.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxThermalBridging.SuspendLayout()
        Me.GroupBoxDoors.SuspendLayout()
        Me.GroupBoxGroundFloor.SuspendLayout()
        Me.GroupBoxWalls.SuspendLayout()
        Me.GroupBoxRoof.SuspendLayout()
        Me.LightingTab.SuspendLayout()
        Me.GroupBoxLightingSystem.SuspendLayout()
        Me.GroupBoxLightingUse.SuspendLayout()
        Me.OptionsTab.SuspendLayout()
        Me.GroupBoxElectrical.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SapTab.SuspendLayout()
        Me.SapGroupBox.SuspendLayout()
        Me.GroupBoxPieChart.SuspendLayout()
        Me.GroupBoxBalanceGraph.SuspendLayout()
        Me.GroupBoxResults.SuspendLayout()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.DimensionsTab)
        Me.C1DockingTab1.Controls.Add(Me.BuildingTypeTab)
        Me.C1DockingTab1.Controls.Add(Me.GlazingTab)
        Me.C1DockingTab1.Controls.Add(Me.FabricTab)
        Me.C1DockingTab1.Controls.Add(Me.LightingTab)
        Me.C1DockingTab1.Controls.Add(Me.OptionsTab)
        Me.C1DockingTab1.Controls.Add(Me.SapTab)
        Me.C1DockingTab1.Location = New System.Drawing.Point(326, 33)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.Size = New System.Drawing.Size(424, 474)
        Me.C1DockingTab1.TabIndex = 192
        Me.C1DockingTab1.TabLayout = C1.Win.C1Command.ButtonLayoutEnum.JoinScroll
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2007Blue
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'DimensionsTab
        '
        Me.DimensionsTab.Controls.Add(Me.GroupBoxDimensions)
        Me.DimensionsTab.Location = New System.Drawing.Point(1, 24)
        Me.DimensionsTab.Name = "DimensionsTab"
        Me.DimensionsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DimensionsTab.Size = New System.Drawing.Size(422, 449)
        Me.DimensionsTab.TabIndex = 0
        Me.DimensionsTab.Text = "Size"
        '
        'GroupBoxDimensions
        '
        Me.GroupBoxDimensions.Controls.Add(Me.Label3)
        Me.GroupBoxDimensions.Controls.Add(Me.StoreyHeightUpDown)
        Me.GroupBoxDimensions.Controls.Add(Me.StoreyHeightLabel)
        Me.GroupBoxDimensions.Controls.Add(Me.StoreysUpDown)
        Me.GroupBoxDimensions.Controls.Add(Me.StoreysLabel)
        Me.GroupBoxDimensions.Controls.Add(Me.Label2)
        Me.GroupBoxDimensions.Controls.Add(Me.SouthWallLengthUpDown)
        Me.GroupBoxDimensions.Controls.Add(Me.SouthWallLengthLabel)
        Me.GroupBoxDimensions.Controls.Add(Me.Label1)
        Me.GroupBoxDimensions.Controls.Add(Me.EastWallLengthUpDown)
        Me.GroupBoxDimensions.Controls.Add(Me.EastWallLengthLabel)
        Me.GroupBoxDimensions.Controls.Add(Me.CtrlTotalVolume)
        Me.GroupBoxDimensions.Controls.Add(Me.CtrlTfa)
        Me.GroupBoxDimensions.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxDimensions.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxDimensions.Name = "GroupBoxDimensions"
        Me.GroupBoxDimensions.Size = New System.Drawing.Size(416, 212)
        Me.GroupBoxDimensions.TabIndex = 185
        Me.GroupBoxDimensions.TabStop = False
        Me.GroupBoxDimensions.Text = "Dimensions"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(355, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 212
        Me.Label3.Text = "m"
        Me.ToolTip1.SetToolTip(Me.Label3, "Set the size of the building in the north-south direction")
        '
        'StoreyHeightUpDown
        '
        Me.StoreyHeightUpDown.DecimalPlaces = 1
        Me.StoreyHeightUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.StoreyHeightUpDown.Location = New System.Drawing.Point(229, 112)
        Me.StoreyHeightUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.StoreyHeightUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StoreyHeightUpDown.Name = "StoreyHeightUpDown"
        Me.StoreyHeightUpDown.Size = New System.Drawing.Size(120, 20)
        Me.StoreyHeightUpDown.TabIndex = 211
        Me.StoreyHeightUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.StoreyHeightUpDown, "Set the ceiling height of the building")
        Me.StoreyHeightUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'StoreyHeightLabel
        '
        Me.StoreyHeightLabel.AutoSize = True
        Me.StoreyHeightLabel.Location = New System.Drawing.Point(33, 114)
        Me.StoreyHeightLabel.Name = "StoreyHeightLabel"
        Me.StoreyHeightLabel.Size = New System.Drawing.Size(69, 13)
        Me.StoreyHeightLabel.TabIndex = 210
        Me.StoreyHeightLabel.Text = "Storey height"
        Me.ToolTip1.SetToolTip(Me.StoreyHeightLabel, "Set the size of the building in the east-west direction")
        '
        'StoreysUpDown
        '
        Me.StoreysUpDown.Location = New System.Drawing.Point(229, 81)
        Me.StoreysUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.StoreysUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StoreysUpDown.Name = "StoreysUpDown"
        Me.StoreysUpDown.Size = New System.Drawing.Size(120, 20)
        Me.StoreysUpDown.TabIndex = 209
        Me.StoreysUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.StoreysUpDown, "Set the number of storeys in the building")
        Me.StoreysUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'StoreysLabel
        '
        Me.StoreysLabel.AutoSize = True
        Me.StoreysLabel.Location = New System.Drawing.Point(33, 83)
        Me.StoreysLabel.Name = "StoreysLabel"
        Me.StoreysLabel.Size = New System.Drawing.Size(42, 13)
        Me.StoreysLabel.TabIndex = 208
        Me.StoreysLabel.Text = "Storeys"
        Me.ToolTip1.SetToolTip(Me.StoreysLabel, "Set the number of storeys in the building")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(355, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 207
        Me.Label2.Text = "m"
        Me.ToolTip1.SetToolTip(Me.Label2, "Set the size of the building in the north-south direction")
        '
        'SouthWallLengthUpDown
        '
        Me.SouthWallLengthUpDown.DecimalPlaces = 1
        Me.SouthWallLengthUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.SouthWallLengthUpDown.Location = New System.Drawing.Point(229, 48)
        Me.SouthWallLengthUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.SouthWallLengthUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SouthWallLengthUpDown.Name = "SouthWallLengthUpDown"
        Me.SouthWallLengthUpDown.Size = New System.Drawing.Size(120, 20)
        Me.SouthWallLengthUpDown.TabIndex = 206
        Me.SouthWallLengthUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.SouthWallLengthUpDown, "Set the size of the building in the north-south direction")
        Me.SouthWallLengthUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SouthWallLengthLabel
        '
        Me.SouthWallLengthLabel.AutoSize = True
        Me.SouthWallLengthLabel.Location = New System.Drawing.Point(33, 50)
        Me.SouthWallLengthLabel.Name = "SouthWallLengthLabel"
        Me.SouthWallLengthLabel.Size = New System.Drawing.Size(88, 13)
        Me.SouthWallLengthLabel.TabIndex = 205
        Me.SouthWallLengthLabel.Text = "South wall length"
        Me.ToolTip1.SetToolTip(Me.SouthWallLengthLabel, "Set the size of the building in the east-west direction")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(355, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 204
        Me.Label1.Text = "m"
        Me.ToolTip1.SetToolTip(Me.Label1, "Set the size of the building in the north-south direction")
        '
        'EastWallLengthUpDown
        '
        Me.EastWallLengthUpDown.DecimalPlaces = 1
        Me.EastWallLengthUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.EastWallLengthUpDown.Location = New System.Drawing.Point(229, 17)
        Me.EastWallLengthUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.EastWallLengthUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.EastWallLengthUpDown.Name = "EastWallLengthUpDown"
        Me.EastWallLengthUpDown.Size = New System.Drawing.Size(120, 20)
        Me.EastWallLengthUpDown.TabIndex = 203
        Me.EastWallLengthUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.EastWallLengthUpDown, "Set the size of the building in the north-south direction")
        Me.EastWallLengthUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'EastWallLengthLabel
        '
        Me.EastWallLengthLabel.AutoSize = True
        Me.EastWallLengthLabel.Location = New System.Drawing.Point(33, 19)
        Me.EastWallLengthLabel.Name = "EastWallLengthLabel"
        Me.EastWallLengthLabel.Size = New System.Drawing.Size(81, 13)
        Me.EastWallLengthLabel.TabIndex = 202
        Me.EastWallLengthLabel.Text = "East wall length"
        Me.ToolTip1.SetToolTip(Me.EastWallLengthLabel, "Set the size of the building in the north-south direction")
        '
        'BuildingTypeTab
        '
        Me.BuildingTypeTab.Controls.Add(Me.GroupBox1)
        Me.BuildingTypeTab.Location = New System.Drawing.Point(1, 24)
        Me.BuildingTypeTab.Name = "BuildingTypeTab"
        Me.BuildingTypeTab.Padding = New System.Windows.Forms.Padding(3)
        Me.BuildingTypeTab.Size = New System.Drawing.Size(422, 449)
        Me.BuildingTypeTab.TabIndex = 5
        Me.BuildingTypeTab.Text = "Type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.RoofCheckBox)
        Me.GroupBox1.Controls.Add(Me.BuildingTypeLabel)
        Me.GroupBox1.Controls.Add(Me.BuildingTypeDropdown)
        Me.GroupBox1.Controls.Add(Me.GroundFloorCheckBox)
        Me.GroupBox1.Controls.Add(Me.WestWallCheckBox)
        Me.GroupBox1.Controls.Add(Me.SouthWallCheckBox)
        Me.GroupBox1.Controls.Add(Me.EastWallCheckBox)
        Me.GroupBox1.Controls.Add(Me.NorthWallCheckBox)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 299)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Exposed Surfaces"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(34, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(213, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Select the exposed surfaces of the building:"
        '
        'RoofCheckBox
        '
        Me.RoofCheckBox.AutoSize = True
        Me.RoofCheckBox.Checked = True
        Me.RoofCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RoofCheckBox.Location = New System.Drawing.Point(37, 209)
        Me.RoofCheckBox.Name = "RoofCheckBox"
        Me.RoofCheckBox.Size = New System.Drawing.Size(49, 17)
        Me.RoofCheckBox.TabIndex = 5
        Me.RoofCheckBox.Text = "Roof"
        Me.RoofCheckBox.UseVisualStyleBackColor = True
        '
        'BuildingTypeLabel
        '
        Me.BuildingTypeLabel.AutoSize = True
        Me.BuildingTypeLabel.Location = New System.Drawing.Point(34, 239)
        Me.BuildingTypeLabel.Name = "BuildingTypeLabel"
        Me.BuildingTypeLabel.Size = New System.Drawing.Size(254, 13)
        Me.BuildingTypeLabel.TabIndex = 0
        Me.BuildingTypeLabel.Text = "Or select a standard building type from the list below:"
        '
        'BuildingTypeDropdown
        '
        Me.BuildingTypeDropdown.FormattingEnabled = True
        Me.BuildingTypeDropdown.Location = New System.Drawing.Point(37, 261)
        Me.BuildingTypeDropdown.Name = "BuildingTypeDropdown"
        Me.BuildingTypeDropdown.Size = New System.Drawing.Size(230, 21)
        Me.BuildingTypeDropdown.TabIndex = 1
        '
        'GroundFloorCheckBox
        '
        Me.GroundFloorCheckBox.AutoSize = True
        Me.GroundFloorCheckBox.Checked = True
        Me.GroundFloorCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GroundFloorCheckBox.Location = New System.Drawing.Point(37, 179)
        Me.GroundFloorCheckBox.Name = "GroundFloorCheckBox"
        Me.GroundFloorCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.GroundFloorCheckBox.TabIndex = 4
        Me.GroundFloorCheckBox.Text = "Ground Floor"
        Me.GroundFloorCheckBox.UseVisualStyleBackColor = True
        '
        'WestWallCheckBox
        '
        Me.WestWallCheckBox.AutoSize = True
        Me.WestWallCheckBox.Checked = True
        Me.WestWallCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WestWallCheckBox.Location = New System.Drawing.Point(37, 149)
        Me.WestWallCheckBox.Name = "WestWallCheckBox"
        Me.WestWallCheckBox.Size = New System.Drawing.Size(75, 17)
        Me.WestWallCheckBox.TabIndex = 3
        Me.WestWallCheckBox.Text = "West Wall"
        Me.WestWallCheckBox.UseVisualStyleBackColor = True
        '
        'SouthWallCheckBox
        '
        Me.SouthWallCheckBox.AutoSize = True
        Me.SouthWallCheckBox.Checked = True
        Me.SouthWallCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SouthWallCheckBox.Location = New System.Drawing.Point(37, 119)
        Me.SouthWallCheckBox.Name = "SouthWallCheckBox"
        Me.SouthWallCheckBox.Size = New System.Drawing.Size(78, 17)
        Me.SouthWallCheckBox.TabIndex = 2
        Me.SouthWallCheckBox.Text = "South Wall"
        Me.SouthWallCheckBox.UseVisualStyleBackColor = True
        '
        'EastWallCheckBox
        '
        Me.EastWallCheckBox.AutoSize = True
        Me.EastWallCheckBox.Checked = True
        Me.EastWallCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EastWallCheckBox.Location = New System.Drawing.Point(37, 89)
        Me.EastWallCheckBox.Name = "EastWallCheckBox"
        Me.EastWallCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.EastWallCheckBox.TabIndex = 1
        Me.EastWallCheckBox.Text = "East Wall"
        Me.EastWallCheckBox.UseVisualStyleBackColor = True
        '
        'NorthWallCheckBox
        '
        Me.NorthWallCheckBox.AutoSize = True
        Me.NorthWallCheckBox.Checked = True
        Me.NorthWallCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NorthWallCheckBox.Location = New System.Drawing.Point(37, 59)
        Me.NorthWallCheckBox.Name = "NorthWallCheckBox"
        Me.NorthWallCheckBox.Size = New System.Drawing.Size(76, 17)
        Me.NorthWallCheckBox.TabIndex = 0
        Me.NorthWallCheckBox.Text = "North Wall"
        Me.NorthWallCheckBox.UseVisualStyleBackColor = True
        '
        'GlazingTab
        '
        Me.GlazingTab.Controls.Add(Me.GroupBoxAirChanges)
        Me.GlazingTab.Controls.Add(Me.GroupBoxGlazingRatios)
        Me.GlazingTab.Controls.Add(Me.GroupBox4)
        Me.GlazingTab.Location = New System.Drawing.Point(1, 24)
        Me.GlazingTab.Name = "GlazingTab"
        Me.GlazingTab.Padding = New System.Windows.Forms.Padding(3)
        Me.GlazingTab.Size = New System.Drawing.Size(422, 449)
        Me.GlazingTab.TabIndex = 1
        Me.GlazingTab.Text = "Glazing"
        '
        'GroupBoxAirChanges
        '
        Me.GroupBoxAirChanges.Controls.Add(Me.CtrlAirChanges)
        Me.GroupBoxAirChanges.Controls.Add(Me.AirChangesSlider)
        Me.GroupBoxAirChanges.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxAirChanges.Location = New System.Drawing.Point(3, 272)
        Me.GroupBoxAirChanges.Name = "GroupBoxAirChanges"
        Me.GroupBoxAirChanges.Size = New System.Drawing.Size(416, 94)
        Me.GroupBoxAirChanges.TabIndex = 203
        Me.GroupBoxAirChanges.TabStop = False
        Me.GroupBoxAirChanges.Text = "Air changes"
        '
        'GroupBoxGlazingRatios
        '
        Me.GroupBoxGlazingRatios.Controls.Add(Me.Label74)
        Me.GroupBoxGlazingRatios.Controls.Add(Me.Label73)
        Me.GroupBoxGlazingRatios.Controls.Add(Me.Label72)
        Me.GroupBoxGlazingRatios.Controls.Add(Me.Label70)
        Me.GroupBoxGlazingRatios.Controls.Add(Me.WestGrSlider)
        Me.GroupBoxGlazingRatios.Controls.Add(Me.NorthGrSlider)
        Me.GroupBoxGlazingRatios.Controls.Add(Me.SouthGrSlider)
        Me.GroupBoxGlazingRatios.Controls.Add(Me.EastGrSlider)
        Me.GroupBoxGlazingRatios.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxGlazingRatios.Location = New System.Drawing.Point(3, 72)
        Me.GroupBoxGlazingRatios.Name = "GroupBoxGlazingRatios"
        Me.GroupBoxGlazingRatios.Size = New System.Drawing.Size(416, 200)
        Me.GroupBoxGlazingRatios.TabIndex = 194
        Me.GroupBoxGlazingRatios.TabStop = False
        Me.GroupBoxGlazingRatios.Text = "Glazing Ratios"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(422, 179)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(21, 13)
        Me.Label74.TabIndex = 199
        Me.Label74.Text = "m2"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(422, 131)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(21, 13)
        Me.Label73.TabIndex = 198
        Me.Label73.Text = "m2"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(422, 84)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(21, 13)
        Me.Label72.TabIndex = 197
        Me.Label72.Text = "m2"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(422, 39)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(21, 13)
        Me.Label70.TabIndex = 196
        Me.Label70.Text = "m2"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GlazingDialogButton)
        Me.GroupBox4.Controls.Add(Me.GlazingPicker)
        Me.GroupBox4.Controls.Add(Me.WindowsTypeLabel)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(416, 69)
        Me.GroupBox4.TabIndex = 196
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Windows"
        '
        'GlazingDialogButton
        '
        Me.GlazingDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.GlazingDialogButton.Location = New System.Drawing.Point(367, 13)
        Me.GlazingDialogButton.Name = "GlazingDialogButton"
        Me.GlazingDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.GlazingDialogButton.TabIndex = 203
        Me.GlazingDialogButton.UseVisualStyleBackColor = True
        '
        'WindowsTypeLabel
        '
        Me.WindowsTypeLabel.AutoSize = True
        Me.WindowsTypeLabel.Location = New System.Drawing.Point(7, 29)
        Me.WindowsTypeLabel.Name = "WindowsTypeLabel"
        Me.WindowsTypeLabel.Size = New System.Drawing.Size(69, 13)
        Me.WindowsTypeLabel.TabIndex = 195
        Me.WindowsTypeLabel.Text = "Window type"
        '
        'FabricTab
        '
        Me.FabricTab.Controls.Add(Me.GroupBox2)
        Me.FabricTab.Controls.Add(Me.GroupBoxThermalBridging)
        Me.FabricTab.Controls.Add(Me.GroupBoxDoors)
        Me.FabricTab.Controls.Add(Me.GroupBoxGroundFloor)
        Me.FabricTab.Controls.Add(Me.GroupBoxWalls)
        Me.FabricTab.Controls.Add(Me.GroupBoxRoof)
        Me.FabricTab.Location = New System.Drawing.Point(1, 24)
        Me.FabricTab.Name = "FabricTab"
        Me.FabricTab.Padding = New System.Windows.Forms.Padding(3)
        Me.FabricTab.Size = New System.Drawing.Size(422, 449)
        Me.FabricTab.TabIndex = 2
        Me.FabricTab.Text = "Fabric"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CtrlHlp)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 323)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(416, 42)
        Me.GroupBox2.TabIndex = 206
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Calculated Values"
        '
        'GroupBoxThermalBridging
        '
        Me.GroupBoxThermalBridging.Controls.Add(Me.RadioButtonThermalBridgingStandard)
        Me.GroupBoxThermalBridging.Controls.Add(Me.RadioButtonThermalBridgingExcellent)
        Me.GroupBoxThermalBridging.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxThermalBridging.Location = New System.Drawing.Point(3, 283)
        Me.GroupBoxThermalBridging.Name = "GroupBoxThermalBridging"
        Me.GroupBoxThermalBridging.Size = New System.Drawing.Size(416, 40)
        Me.GroupBoxThermalBridging.TabIndex = 205
        Me.GroupBoxThermalBridging.TabStop = False
        Me.GroupBoxThermalBridging.Text = "Thermal Bridging"
        '
        'RadioButtonThermalBridgingStandard
        '
        Me.RadioButtonThermalBridgingStandard.AutoSize = True
        Me.RadioButtonThermalBridgingStandard.Checked = True
        Me.RadioButtonThermalBridgingStandard.Location = New System.Drawing.Point(29, 15)
        Me.RadioButtonThermalBridgingStandard.Name = "RadioButtonThermalBridgingStandard"
        Me.RadioButtonThermalBridgingStandard.Size = New System.Drawing.Size(115, 17)
        Me.RadioButtonThermalBridgingStandard.TabIndex = 1
        Me.RadioButtonThermalBridgingStandard.TabStop = True
        Me.RadioButtonThermalBridgingStandard.Text = "y = 0.15 (Standard)"
        Me.RadioButtonThermalBridgingStandard.UseVisualStyleBackColor = True
        '
        'RadioButtonThermalBridgingExcellent
        '
        Me.RadioButtonThermalBridgingExcellent.AutoSize = True
        Me.RadioButtonThermalBridgingExcellent.Location = New System.Drawing.Point(164, 15)
        Me.RadioButtonThermalBridgingExcellent.Name = "RadioButtonThermalBridgingExcellent"
        Me.RadioButtonThermalBridgingExcellent.Size = New System.Drawing.Size(115, 17)
        Me.RadioButtonThermalBridgingExcellent.TabIndex = 0
        Me.RadioButtonThermalBridgingExcellent.Text = "y = 0.08 (Excellent)"
        Me.RadioButtonThermalBridgingExcellent.UseVisualStyleBackColor = True
        '
        'GroupBoxDoors
        '
        Me.GroupBoxDoors.Controls.Add(Me.DoorsUvalueSlider)
        Me.GroupBoxDoors.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxDoors.Location = New System.Drawing.Point(3, 231)
        Me.GroupBoxDoors.Name = "GroupBoxDoors"
        Me.GroupBoxDoors.Size = New System.Drawing.Size(416, 52)
        Me.GroupBoxDoors.TabIndex = 204
        Me.GroupBoxDoors.TabStop = False
        Me.GroupBoxDoors.Text = "Doors"
        '
        'GroupBoxGroundFloor
        '
        Me.GroupBoxGroundFloor.Controls.Add(Me.GroundFloorInsulationDialogButton)
        Me.GroupBoxGroundFloor.Controls.Add(Me.GroundFloorInsulationPicker)
        Me.GroupBoxGroundFloor.Controls.Add(Me.FloorUvalueSlider)
        Me.GroupBoxGroundFloor.Controls.Add(Me.Label19)
        Me.GroupBoxGroundFloor.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxGroundFloor.Location = New System.Drawing.Point(3, 155)
        Me.GroupBoxGroundFloor.Name = "GroupBoxGroundFloor"
        Me.GroupBoxGroundFloor.Size = New System.Drawing.Size(416, 76)
        Me.GroupBoxGroundFloor.TabIndex = 203
        Me.GroupBoxGroundFloor.TabStop = False
        Me.GroupBoxGroundFloor.Text = "Ground Floor"
        '
        'GroundFloorInsulationDialogButton
        '
        Me.GroundFloorInsulationDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.GroundFloorInsulationDialogButton.Location = New System.Drawing.Point(367, 19)
        Me.GroundFloorInsulationDialogButton.Name = "GroundFloorInsulationDialogButton"
        Me.GroundFloorInsulationDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.GroundFloorInsulationDialogButton.TabIndex = 205
        Me.GroundFloorInsulationDialogButton.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 13)
        Me.Label19.TabIndex = 196
        Me.Label19.Text = "Insulation type"
        '
        'GroupBoxWalls
        '
        Me.GroupBoxWalls.Controls.Add(Me.WallsInsulationDialogButton)
        Me.GroupBoxWalls.Controls.Add(Me.WallsInsulationPicker)
        Me.GroupBoxWalls.Controls.Add(Me.WallsUvalueSlider)
        Me.GroupBoxWalls.Controls.Add(Me.Label12)
        Me.GroupBoxWalls.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxWalls.Location = New System.Drawing.Point(3, 79)
        Me.GroupBoxWalls.Name = "GroupBoxWalls"
        Me.GroupBoxWalls.Size = New System.Drawing.Size(416, 76)
        Me.GroupBoxWalls.TabIndex = 200
        Me.GroupBoxWalls.TabStop = False
        Me.GroupBoxWalls.Text = "Walls"
        '
        'WallsInsulationDialogButton
        '
        Me.WallsInsulationDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.WallsInsulationDialogButton.Location = New System.Drawing.Point(367, 19)
        Me.WallsInsulationDialogButton.Name = "WallsInsulationDialogButton"
        Me.WallsInsulationDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.WallsInsulationDialogButton.TabIndex = 206
        Me.WallsInsulationDialogButton.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 180
        Me.Label12.Text = "Insulation type"
        '
        'GroupBoxRoof
        '
        Me.GroupBoxRoof.Controls.Add(Me.RoofInsulationDialogButton)
        Me.GroupBoxRoof.Controls.Add(Me.RoofInsulationPicker)
        Me.GroupBoxRoof.Controls.Add(Me.RoofUvalueSlider)
        Me.GroupBoxRoof.Controls.Add(Me.Label25)
        Me.GroupBoxRoof.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxRoof.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxRoof.Name = "GroupBoxRoof"
        Me.GroupBoxRoof.Size = New System.Drawing.Size(416, 76)
        Me.GroupBoxRoof.TabIndex = 202
        Me.GroupBoxRoof.TabStop = False
        Me.GroupBoxRoof.Text = "Roof"
        '
        'RoofInsulationDialogButton
        '
        Me.RoofInsulationDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.RoofInsulationDialogButton.Location = New System.Drawing.Point(367, 20)
        Me.RoofInsulationDialogButton.Name = "RoofInsulationDialogButton"
        Me.RoofInsulationDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.RoofInsulationDialogButton.TabIndex = 204
        Me.RoofInsulationDialogButton.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(14, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 13)
        Me.Label25.TabIndex = 197
        Me.Label25.Text = "Insulation type"
        '
        'LightingTab
        '
        Me.LightingTab.Controls.Add(Me.GroupBoxLightingSystem)
        Me.LightingTab.Controls.Add(Me.GroupBoxLightingUse)
        Me.LightingTab.Location = New System.Drawing.Point(1, 24)
        Me.LightingTab.Name = "LightingTab"
        Me.LightingTab.Padding = New System.Windows.Forms.Padding(3)
        Me.LightingTab.Size = New System.Drawing.Size(422, 449)
        Me.LightingTab.TabIndex = 6
        Me.LightingTab.Text = "Lighting"
        '
        'GroupBoxLightingSystem
        '
        Me.GroupBoxLightingSystem.Controls.Add(Me.SecondaryLightingDialogButton)
        Me.GroupBoxLightingSystem.Controls.Add(Me.PrimaryLightingDialogButton)
        Me.GroupBoxLightingSystem.Controls.Add(Me.SecondaryLightingPicker)
        Me.GroupBoxLightingSystem.Controls.Add(Me.PrimaryLightingPicker)
        Me.GroupBoxLightingSystem.Controls.Add(Me.LabelPrimaryLighting)
        Me.GroupBoxLightingSystem.Controls.Add(Me.CtrlWm2100lux)
        Me.GroupBoxLightingSystem.Controls.Add(Me.CtrlWm2)
        Me.GroupBoxLightingSystem.Controls.Add(Me.LabelSecondaryLighting)
        Me.GroupBoxLightingSystem.Controls.Add(Me.LightingSlider)
        Me.GroupBoxLightingSystem.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxLightingSystem.Location = New System.Drawing.Point(3, 96)
        Me.GroupBoxLightingSystem.Name = "GroupBoxLightingSystem"
        Me.GroupBoxLightingSystem.Size = New System.Drawing.Size(416, 211)
        Me.GroupBoxLightingSystem.TabIndex = 4
        Me.GroupBoxLightingSystem.TabStop = False
        Me.GroupBoxLightingSystem.Text = "Lighting System"
        '
        'SecondaryLightingDialogButton
        '
        Me.SecondaryLightingDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.SecondaryLightingDialogButton.Location = New System.Drawing.Point(335, 62)
        Me.SecondaryLightingDialogButton.Name = "SecondaryLightingDialogButton"
        Me.SecondaryLightingDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.SecondaryLightingDialogButton.TabIndex = 213
        Me.SecondaryLightingDialogButton.UseVisualStyleBackColor = True
        '
        'PrimaryLightingDialogButton
        '
        Me.PrimaryLightingDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PrimaryLightingDialogButton.Location = New System.Drawing.Point(10, 62)
        Me.PrimaryLightingDialogButton.Name = "PrimaryLightingDialogButton"
        Me.PrimaryLightingDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.PrimaryLightingDialogButton.TabIndex = 212
        Me.PrimaryLightingDialogButton.UseVisualStyleBackColor = True
        '
        'LabelPrimaryLighting
        '
        Me.LabelPrimaryLighting.AutoSize = True
        Me.LabelPrimaryLighting.Location = New System.Drawing.Point(71, 18)
        Me.LabelPrimaryLighting.Name = "LabelPrimaryLighting"
        Me.LabelPrimaryLighting.Size = New System.Drawing.Size(41, 13)
        Me.LabelPrimaryLighting.TabIndex = 157
        Me.LabelPrimaryLighting.Text = "Primary"
        '
        'LabelSecondaryLighting
        '
        Me.LabelSecondaryLighting.AutoSize = True
        Me.LabelSecondaryLighting.Location = New System.Drawing.Point(261, 18)
        Me.LabelSecondaryLighting.Name = "LabelSecondaryLighting"
        Me.LabelSecondaryLighting.Size = New System.Drawing.Size(58, 13)
        Me.LabelSecondaryLighting.TabIndex = 163
        Me.LabelSecondaryLighting.Text = "Secondary"
        '
        'GroupBoxLightingUse
        '
        Me.GroupBoxLightingUse.Controls.Add(Me.CtrlLuxLevel)
        Me.GroupBoxLightingUse.Controls.Add(Me.CtrlEfl)
        Me.GroupBoxLightingUse.Controls.Add(Me.CtrlAvgHours)
        Me.GroupBoxLightingUse.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxLightingUse.Location = New System.Drawing.Point(3, 3)
        Me.GroupBoxLightingUse.Name = "GroupBoxLightingUse"
        Me.GroupBoxLightingUse.Size = New System.Drawing.Size(416, 93)
        Me.GroupBoxLightingUse.TabIndex = 161
        Me.GroupBoxLightingUse.TabStop = False
        Me.GroupBoxLightingUse.Text = "Lighting Use"
        '
        'OptionsTab
        '
        Me.OptionsTab.Controls.Add(Me.GroupBoxElectrical)
        Me.OptionsTab.Controls.Add(Me.GroupBox3)
        Me.OptionsTab.Location = New System.Drawing.Point(1, 24)
        Me.OptionsTab.Name = "OptionsTab"
        Me.OptionsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.OptionsTab.Size = New System.Drawing.Size(422, 449)
        Me.OptionsTab.TabIndex = 7
        Me.OptionsTab.Text = "Other"
        '
        'GroupBoxElectrical
        '
        Me.GroupBoxElectrical.Controls.Add(Me.RadioButtonLightingPumpsFansOnly)
        Me.GroupBoxElectrical.Controls.Add(Me.RadioButtonAllLoads)
        Me.GroupBoxElectrical.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxElectrical.Location = New System.Drawing.Point(3, 136)
        Me.GroupBoxElectrical.Name = "GroupBoxElectrical"
        Me.GroupBoxElectrical.Size = New System.Drawing.Size(416, 120)
        Me.GroupBoxElectrical.TabIndex = 3
        Me.GroupBoxElectrical.TabStop = False
        Me.GroupBoxElectrical.Text = "Electrical Loads"
        '
        'RadioButtonLightingPumpsFansOnly
        '
        Me.RadioButtonLightingPumpsFansOnly.AutoSize = True
        Me.RadioButtonLightingPumpsFansOnly.Location = New System.Drawing.Point(47, 77)
        Me.RadioButtonLightingPumpsFansOnly.Name = "RadioButtonLightingPumpsFansOnly"
        Me.RadioButtonLightingPumpsFansOnly.Size = New System.Drawing.Size(192, 17)
        Me.RadioButtonLightingPumpsFansOnly.TabIndex = 1
        Me.RadioButtonLightingPumpsFansOnly.Text = "Lighting and pumps/fans loads only"
        Me.RadioButtonLightingPumpsFansOnly.UseVisualStyleBackColor = True
        '
        'RadioButtonAllLoads
        '
        Me.RadioButtonAllLoads.AutoSize = True
        Me.RadioButtonAllLoads.Checked = True
        Me.RadioButtonAllLoads.Location = New System.Drawing.Point(47, 34)
        Me.RadioButtonAllLoads.Name = "RadioButtonAllLoads"
        Me.RadioButtonAllLoads.Size = New System.Drawing.Size(173, 17)
        Me.RadioButtonAllLoads.TabIndex = 0
        Me.RadioButtonAllLoads.TabStop = True
        Me.RadioButtonAllLoads.Text = "All Loads (including appliances)"
        Me.RadioButtonAllLoads.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButtonCombi)
        Me.GroupBox3.Controls.Add(Me.RadioButtonPoorlyInsulated)
        Me.GroupBox3.Controls.Add(Me.RadioButtonWellInsulated)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(416, 133)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hot Water Cylinder Insulation"
        '
        'RadioButtonCombi
        '
        Me.RadioButtonCombi.AutoSize = True
        Me.RadioButtonCombi.Location = New System.Drawing.Point(47, 98)
        Me.RadioButtonCombi.Name = "RadioButtonCombi"
        Me.RadioButtonCombi.Size = New System.Drawing.Size(83, 17)
        Me.RadioButtonCombi.TabIndex = 2
        Me.RadioButtonCombi.Text = "Combi Boiler"
        Me.RadioButtonCombi.UseVisualStyleBackColor = True
        '
        'RadioButtonPoorlyInsulated
        '
        Me.RadioButtonPoorlyInsulated.AutoSize = True
        Me.RadioButtonPoorlyInsulated.Checked = True
        Me.RadioButtonPoorlyInsulated.Location = New System.Drawing.Point(47, 26)
        Me.RadioButtonPoorlyInsulated.Name = "RadioButtonPoorlyInsulated"
        Me.RadioButtonPoorlyInsulated.Size = New System.Drawing.Size(205, 17)
        Me.RadioButtonPoorlyInsulated.TabIndex = 1
        Me.RadioButtonPoorlyInsulated.TabStop = True
        Me.RadioButtonPoorlyInsulated.Text = "Poorly Insulated system with a cylinder"
        Me.RadioButtonPoorlyInsulated.UseVisualStyleBackColor = True
        '
        'RadioButtonWellInsulated
        '
        Me.RadioButtonWellInsulated.AutoSize = True
        Me.RadioButtonWellInsulated.Location = New System.Drawing.Point(47, 62)
        Me.RadioButtonWellInsulated.Name = "RadioButtonWellInsulated"
        Me.RadioButtonWellInsulated.Size = New System.Drawing.Size(199, 17)
        Me.RadioButtonWellInsulated.TabIndex = 0
        Me.RadioButtonWellInsulated.Text = "Well Insulated System with a cylinder"
        Me.RadioButtonWellInsulated.UseVisualStyleBackColor = True
        '
        'SapTab
        '
        Me.SapTab.Controls.Add(Me.SapGroupBox)
        Me.SapTab.Location = New System.Drawing.Point(1, 24)
        Me.SapTab.Name = "SapTab"
        Me.SapTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SapTab.Size = New System.Drawing.Size(422, 449)
        Me.SapTab.TabIndex = 8
        Me.SapTab.Text = "SAP"
        '
        'SapGroupBox
        '
        Me.SapGroupBox.Controls.Add(Me.Box38NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box38ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box32NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box32ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box62NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box62ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box60NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box60ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box58NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box58ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box36NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box36ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box35NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box35ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box34NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box34ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.BoxCsh2NameLabel)
        Me.SapGroupBox.Controls.Add(Me.CSHEmissionsValueLabel)
        Me.SapGroupBox.Controls.Add(Me.BoxCsh1NameLabel)
        Me.SapGroupBox.Controls.Add(Me.CSHNPeopleValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Label56)
        Me.SapGroupBox.Controls.Add(Me.BoxCsh3NameLabel)
        Me.SapGroupBox.Controls.Add(Me.CSHEnergyValueLabel)
        Me.SapGroupBox.Controls.Add(Me.BoxTfaNameLabel)
        Me.SapGroupBox.Controls.Add(Me.Label27)
        Me.SapGroupBox.Controls.Add(Me.Label28)
        Me.SapGroupBox.Controls.Add(Me.Box6NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box6ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.TotalFloorAreaValue)
        Me.SapGroupBox.Controls.Add(Me.Label54)
        Me.SapGroupBox.Controls.Add(Me.BoxEflNameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box93aValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box87dNameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box87dValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box87NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box87ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Label49)
        Me.SapGroupBox.Controls.Add(Me.Box79NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box79ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box78NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box78ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Label33)
        Me.SapGroupBox.Controls.Add(Me.Box80NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box80ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box66NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box66ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box68NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box68ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box69NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box69ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box65NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box65ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box56NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box56ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Label32)
        Me.SapGroupBox.Controls.Add(Me.Box54NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box54ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box53bNameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box53bValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box53aNameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box53aValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box53NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box53ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box55NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box55ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box30NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box30ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box29NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box29ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box28NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box28ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box27NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box27ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box26NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box26ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Label59)
        Me.SapGroupBox.Controls.Add(Me.Label60)
        Me.SapGroupBox.Controls.Add(Me.Label61)
        Me.SapGroupBox.Controls.Add(Me.Box52NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box52ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box45NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box44bNameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box44bValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box45ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box44aNameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box44aValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box44NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box44ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box43NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box43ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box46NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box46ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box37NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box37ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box33NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box33ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box39NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box39ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box73NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box77NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box77ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Label69)
        Me.SapGroupBox.Controls.Add(Me.Box73ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box75NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box75ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Label24)
        Me.SapGroupBox.Controls.Add(Me.Box17NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box17ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box10NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box10ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box12NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box12ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box21NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box21ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box22NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box22ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box19NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box18NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box19ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box18ValueLabel)
        Me.SapGroupBox.Controls.Add(Me.Box25NameLabel)
        Me.SapGroupBox.Controls.Add(Me.Box25ValueLabel)
        Me.SapGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SapGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.SapGroupBox.Name = "SapGroupBox"
        Me.SapGroupBox.Size = New System.Drawing.Size(416, 437)
        Me.SapGroupBox.TabIndex = 5
        Me.SapGroupBox.TabStop = False
        Me.SapGroupBox.Text = "SAP"
        '
        'Box38NameLabel
        '
        Me.Box38NameLabel.AutoSize = True
        Me.Box38NameLabel.Location = New System.Drawing.Point(57, 339)
        Me.Box38NameLabel.Name = "Box38NameLabel"
        Me.Box38NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box38NameLabel.TabIndex = 338
        Me.Box38NameLabel.Text = "Box 38"
        '
        'Box38ValueLabel
        '
        Me.Box38ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box38ValueLabel.Location = New System.Drawing.Point(11, 337)
        Me.Box38ValueLabel.Name = "Box38ValueLabel"
        Me.Box38ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box38ValueLabel.TabIndex = 337
        Me.Box38ValueLabel.Text = "-"
        '
        'Box32NameLabel
        '
        Me.Box32NameLabel.AutoSize = True
        Me.Box32NameLabel.Location = New System.Drawing.Point(57, 253)
        Me.Box32NameLabel.Name = "Box32NameLabel"
        Me.Box32NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box32NameLabel.TabIndex = 336
        Me.Box32NameLabel.Text = "Box 32"
        '
        'Box32ValueLabel
        '
        Me.Box32ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box32ValueLabel.Location = New System.Drawing.Point(11, 250)
        Me.Box32ValueLabel.Name = "Box32ValueLabel"
        Me.Box32ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box32ValueLabel.TabIndex = 335
        Me.Box32ValueLabel.Text = "-"
        '
        'Box62NameLabel
        '
        Me.Box62NameLabel.AutoSize = True
        Me.Box62NameLabel.Location = New System.Drawing.Point(171, 323)
        Me.Box62NameLabel.Name = "Box62NameLabel"
        Me.Box62NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box62NameLabel.TabIndex = 334
        Me.Box62NameLabel.Text = "Box 62"
        '
        'Box62ValueLabel
        '
        Me.Box62ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box62ValueLabel.Location = New System.Drawing.Point(125, 321)
        Me.Box62ValueLabel.Name = "Box62ValueLabel"
        Me.Box62ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box62ValueLabel.TabIndex = 333
        Me.Box62ValueLabel.Text = "-"
        '
        'Box60NameLabel
        '
        Me.Box60NameLabel.AutoSize = True
        Me.Box60NameLabel.Location = New System.Drawing.Point(171, 310)
        Me.Box60NameLabel.Name = "Box60NameLabel"
        Me.Box60NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box60NameLabel.TabIndex = 332
        Me.Box60NameLabel.Text = "Box 60"
        '
        'Box60ValueLabel
        '
        Me.Box60ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box60ValueLabel.Location = New System.Drawing.Point(125, 307)
        Me.Box60ValueLabel.Name = "Box60ValueLabel"
        Me.Box60ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box60ValueLabel.TabIndex = 331
        Me.Box60ValueLabel.Text = "-"
        '
        'Box58NameLabel
        '
        Me.Box58NameLabel.AutoSize = True
        Me.Box58NameLabel.Location = New System.Drawing.Point(171, 295)
        Me.Box58NameLabel.Name = "Box58NameLabel"
        Me.Box58NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box58NameLabel.TabIndex = 330
        Me.Box58NameLabel.Text = "Box 58"
        '
        'Box58ValueLabel
        '
        Me.Box58ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box58ValueLabel.Location = New System.Drawing.Point(125, 292)
        Me.Box58ValueLabel.Name = "Box58ValueLabel"
        Me.Box58ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box58ValueLabel.TabIndex = 329
        Me.Box58ValueLabel.Text = "-"
        '
        'Box36NameLabel
        '
        Me.Box36NameLabel.AutoSize = True
        Me.Box36NameLabel.Location = New System.Drawing.Point(57, 310)
        Me.Box36NameLabel.Name = "Box36NameLabel"
        Me.Box36NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box36NameLabel.TabIndex = 328
        Me.Box36NameLabel.Text = "Box 36"
        '
        'Box36ValueLabel
        '
        Me.Box36ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box36ValueLabel.Location = New System.Drawing.Point(11, 308)
        Me.Box36ValueLabel.Name = "Box36ValueLabel"
        Me.Box36ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box36ValueLabel.TabIndex = 327
        Me.Box36ValueLabel.Text = "-"
        '
        'Box35NameLabel
        '
        Me.Box35NameLabel.AutoSize = True
        Me.Box35NameLabel.Location = New System.Drawing.Point(57, 295)
        Me.Box35NameLabel.Name = "Box35NameLabel"
        Me.Box35NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box35NameLabel.TabIndex = 326
        Me.Box35NameLabel.Text = "Box 35"
        '
        'Box35ValueLabel
        '
        Me.Box35ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box35ValueLabel.Location = New System.Drawing.Point(11, 293)
        Me.Box35ValueLabel.Name = "Box35ValueLabel"
        Me.Box35ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box35ValueLabel.TabIndex = 325
        Me.Box35ValueLabel.Text = "-"
        '
        'Box34NameLabel
        '
        Me.Box34NameLabel.AutoSize = True
        Me.Box34NameLabel.Location = New System.Drawing.Point(57, 281)
        Me.Box34NameLabel.Name = "Box34NameLabel"
        Me.Box34NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box34NameLabel.TabIndex = 324
        Me.Box34NameLabel.Text = "Box 34"
        '
        'Box34ValueLabel
        '
        Me.Box34ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box34ValueLabel.Location = New System.Drawing.Point(11, 279)
        Me.Box34ValueLabel.Name = "Box34ValueLabel"
        Me.Box34ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box34ValueLabel.TabIndex = 323
        Me.Box34ValueLabel.Text = "-"
        '
        'BoxCsh2NameLabel
        '
        Me.BoxCsh2NameLabel.AutoSize = True
        Me.BoxCsh2NameLabel.Location = New System.Drawing.Point(276, 216)
        Me.BoxCsh2NameLabel.Name = "BoxCsh2NameLabel"
        Me.BoxCsh2NameLabel.Size = New System.Drawing.Size(43, 13)
        Me.BoxCsh2NameLabel.TabIndex = 322
        Me.BoxCsh2NameLabel.Text = "kg CO2"
        '
        'CSHEmissionsValueLabel
        '
        Me.CSHEmissionsValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CSHEmissionsValueLabel.Location = New System.Drawing.Point(230, 214)
        Me.CSHEmissionsValueLabel.Name = "CSHEmissionsValueLabel"
        Me.CSHEmissionsValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.CSHEmissionsValueLabel.TabIndex = 321
        Me.CSHEmissionsValueLabel.Text = "-"
        '
        'BoxCsh1NameLabel
        '
        Me.BoxCsh1NameLabel.AutoSize = True
        Me.BoxCsh1NameLabel.Location = New System.Drawing.Point(276, 201)
        Me.BoxCsh1NameLabel.Name = "BoxCsh1NameLabel"
        Me.BoxCsh1NameLabel.Size = New System.Drawing.Size(50, 13)
        Me.BoxCsh1NameLabel.TabIndex = 320
        Me.BoxCsh1NameLabel.Text = "N people"
        '
        'CSHNPeopleValueLabel
        '
        Me.CSHNPeopleValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CSHNPeopleValueLabel.Location = New System.Drawing.Point(230, 199)
        Me.CSHNPeopleValueLabel.Name = "CSHNPeopleValueLabel"
        Me.CSHNPeopleValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.CSHNPeopleValueLabel.TabIndex = 319
        Me.CSHNPeopleValueLabel.Text = "-"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(227, 186)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(121, 13)
        Me.Label56.TabIndex = 318
        Me.Label56.Text = "Appliance Energy (CSH)"
        '
        'BoxCsh3NameLabel
        '
        Me.BoxCsh3NameLabel.AutoSize = True
        Me.BoxCsh3NameLabel.Location = New System.Drawing.Point(276, 231)
        Me.BoxCsh3NameLabel.Name = "BoxCsh3NameLabel"
        Me.BoxCsh3NameLabel.Size = New System.Drawing.Size(109, 13)
        Me.BoxCsh3NameLabel.TabIndex = 317
        Me.BoxCsh3NameLabel.Text = "Energy for appliances"
        '
        'CSHEnergyValueLabel
        '
        Me.CSHEnergyValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CSHEnergyValueLabel.Location = New System.Drawing.Point(230, 229)
        Me.CSHEnergyValueLabel.Name = "CSHEnergyValueLabel"
        Me.CSHEnergyValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.CSHEnergyValueLabel.TabIndex = 316
        Me.CSHEnergyValueLabel.Text = "-"
        '
        'BoxTfaNameLabel
        '
        Me.BoxTfaNameLabel.AutoSize = True
        Me.BoxTfaNameLabel.Location = New System.Drawing.Point(299, 271)
        Me.BoxTfaNameLabel.Name = "BoxTfaNameLabel"
        Me.BoxTfaNameLabel.Size = New System.Drawing.Size(27, 13)
        Me.BoxTfaNameLabel.TabIndex = 315
        Me.BoxTfaNameLabel.Text = "TFA"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(272, 284)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 13)
        Me.Label27.TabIndex = 314
        Me.Label27.Text = "m3"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(272, 271)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(21, 13)
        Me.Label28.TabIndex = 313
        Me.Label28.Text = "m2"
        '
        'Box6NameLabel
        '
        Me.Box6NameLabel.AutoSize = True
        Me.Box6NameLabel.Location = New System.Drawing.Point(299, 284)
        Me.Box6NameLabel.Name = "Box6NameLabel"
        Me.Box6NameLabel.Size = New System.Drawing.Size(84, 13)
        Me.Box6NameLabel.TabIndex = 312
        Me.Box6NameLabel.Text = "Total Volume (6)"
        '
        'Box6ValueLabel
        '
        Me.Box6ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box6ValueLabel.Location = New System.Drawing.Point(230, 282)
        Me.Box6ValueLabel.Name = "Box6ValueLabel"
        Me.Box6ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box6ValueLabel.TabIndex = 311
        Me.Box6ValueLabel.Text = "-"
        '
        'TotalFloorAreaValue
        '
        Me.TotalFloorAreaValue.BackColor = System.Drawing.SystemColors.Control
        Me.TotalFloorAreaValue.Location = New System.Drawing.Point(230, 269)
        Me.TotalFloorAreaValue.Name = "TotalFloorAreaValue"
        Me.TotalFloorAreaValue.Size = New System.Drawing.Size(40, 15)
        Me.TotalFloorAreaValue.TabIndex = 310
        Me.TotalFloorAreaValue.Text = "-"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(227, 143)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 13)
        Me.Label54.TabIndex = 309
        Me.Label54.Text = "Appendix L"
        '
        'BoxEflNameLabel
        '
        Me.BoxEflNameLabel.AutoSize = True
        Me.BoxEflNameLabel.Location = New System.Drawing.Point(276, 159)
        Me.BoxEflNameLabel.Name = "BoxEflNameLabel"
        Me.BoxEflNameLabel.Size = New System.Drawing.Size(91, 13)
        Me.BoxEflNameLabel.TabIndex = 308
        Me.BoxEflNameLabel.Text = "Energy for lighting"
        '
        'Box93aValueLabel
        '
        Me.Box93aValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box93aValueLabel.Location = New System.Drawing.Point(230, 157)
        Me.Box93aValueLabel.Name = "Box93aValueLabel"
        Me.Box93aValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box93aValueLabel.TabIndex = 307
        Me.Box93aValueLabel.Text = "-"
        '
        'Box87dNameLabel
        '
        Me.Box87dNameLabel.AutoSize = True
        Me.Box87dNameLabel.Location = New System.Drawing.Point(276, 111)
        Me.Box87dNameLabel.Name = "Box87dNameLabel"
        Me.Box87dNameLabel.Size = New System.Drawing.Size(46, 13)
        Me.Box87dNameLabel.TabIndex = 306
        Me.Box87dNameLabel.Text = "Box 87d"
        '
        'Box87dValueLabel
        '
        Me.Box87dValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box87dValueLabel.Location = New System.Drawing.Point(230, 108)
        Me.Box87dValueLabel.Name = "Box87dValueLabel"
        Me.Box87dValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box87dValueLabel.TabIndex = 305
        Me.Box87dValueLabel.Text = "-"
        '
        'Box87NameLabel
        '
        Me.Box87NameLabel.AutoSize = True
        Me.Box87NameLabel.Location = New System.Drawing.Point(276, 125)
        Me.Box87NameLabel.Name = "Box87NameLabel"
        Me.Box87NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box87NameLabel.TabIndex = 304
        Me.Box87NameLabel.Text = "Box 87"
        '
        'Box87ValueLabel
        '
        Me.Box87ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box87ValueLabel.Location = New System.Drawing.Point(230, 123)
        Me.Box87ValueLabel.Name = "Box87ValueLabel"
        Me.Box87ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box87ValueLabel.TabIndex = 303
        Me.Box87ValueLabel.Text = "-"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(227, 95)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(126, 13)
        Me.Label49.TabIndex = 302
        Me.Label49.Text = "9a. Energy Requirements"
        '
        'Box79NameLabel
        '
        Me.Box79NameLabel.AutoSize = True
        Me.Box79NameLabel.Location = New System.Drawing.Point(276, 54)
        Me.Box79NameLabel.Name = "Box79NameLabel"
        Me.Box79NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box79NameLabel.TabIndex = 301
        Me.Box79NameLabel.Text = "Box 79"
        '
        'Box79ValueLabel
        '
        Me.Box79ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box79ValueLabel.Location = New System.Drawing.Point(230, 52)
        Me.Box79ValueLabel.Name = "Box79ValueLabel"
        Me.Box79ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box79ValueLabel.TabIndex = 300
        Me.Box79ValueLabel.Text = "-"
        '
        'Box78NameLabel
        '
        Me.Box78NameLabel.AutoSize = True
        Me.Box78NameLabel.Location = New System.Drawing.Point(276, 40)
        Me.Box78NameLabel.Name = "Box78NameLabel"
        Me.Box78NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box78NameLabel.TabIndex = 299
        Me.Box78NameLabel.Text = "Box 78"
        '
        'Box78ValueLabel
        '
        Me.Box78ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box78ValueLabel.Location = New System.Drawing.Point(230, 37)
        Me.Box78ValueLabel.Name = "Box78ValueLabel"
        Me.Box78ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box78ValueLabel.TabIndex = 298
        Me.Box78ValueLabel.Text = "-"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(227, 24)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 13)
        Me.Label33.TabIndex = 297
        Me.Label33.Text = "8. Degree Days"
        '
        'Box80NameLabel
        '
        Me.Box80NameLabel.AutoSize = True
        Me.Box80NameLabel.Location = New System.Drawing.Point(276, 69)
        Me.Box80NameLabel.Name = "Box80NameLabel"
        Me.Box80NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box80NameLabel.TabIndex = 296
        Me.Box80NameLabel.Text = "Box 80"
        '
        'Box80ValueLabel
        '
        Me.Box80ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box80ValueLabel.Location = New System.Drawing.Point(230, 67)
        Me.Box80ValueLabel.Name = "Box80ValueLabel"
        Me.Box80ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box80ValueLabel.TabIndex = 295
        Me.Box80ValueLabel.Text = "-"
        '
        'Box66NameLabel
        '
        Me.Box66NameLabel.AutoSize = True
        Me.Box66NameLabel.Location = New System.Drawing.Point(171, 354)
        Me.Box66NameLabel.Name = "Box66NameLabel"
        Me.Box66NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box66NameLabel.TabIndex = 294
        Me.Box66NameLabel.Text = "Box 66"
        '
        'Box66ValueLabel
        '
        Me.Box66ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box66ValueLabel.Location = New System.Drawing.Point(125, 351)
        Me.Box66ValueLabel.Name = "Box66ValueLabel"
        Me.Box66ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box66ValueLabel.TabIndex = 293
        Me.Box66ValueLabel.Text = "-"
        '
        'Box68NameLabel
        '
        Me.Box68NameLabel.AutoSize = True
        Me.Box68NameLabel.Location = New System.Drawing.Point(171, 369)
        Me.Box68NameLabel.Name = "Box68NameLabel"
        Me.Box68NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box68NameLabel.TabIndex = 292
        Me.Box68NameLabel.Text = "Box 68"
        '
        'Box68ValueLabel
        '
        Me.Box68ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box68ValueLabel.Location = New System.Drawing.Point(125, 366)
        Me.Box68ValueLabel.Name = "Box68ValueLabel"
        Me.Box68ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box68ValueLabel.TabIndex = 291
        Me.Box68ValueLabel.Text = "-"
        '
        'Box69NameLabel
        '
        Me.Box69NameLabel.AutoSize = True
        Me.Box69NameLabel.Location = New System.Drawing.Point(171, 384)
        Me.Box69NameLabel.Name = "Box69NameLabel"
        Me.Box69NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box69NameLabel.TabIndex = 290
        Me.Box69NameLabel.Text = "Box 69"
        '
        'Box69ValueLabel
        '
        Me.Box69ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box69ValueLabel.Location = New System.Drawing.Point(125, 381)
        Me.Box69ValueLabel.Name = "Box69ValueLabel"
        Me.Box69ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box69ValueLabel.TabIndex = 289
        Me.Box69ValueLabel.Text = "-"
        '
        'Box65NameLabel
        '
        Me.Box65NameLabel.AutoSize = True
        Me.Box65NameLabel.Location = New System.Drawing.Point(171, 339)
        Me.Box65NameLabel.Name = "Box65NameLabel"
        Me.Box65NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box65NameLabel.TabIndex = 288
        Me.Box65NameLabel.Text = "Box 65"
        '
        'Box65ValueLabel
        '
        Me.Box65ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box65ValueLabel.Location = New System.Drawing.Point(125, 336)
        Me.Box65ValueLabel.Name = "Box65ValueLabel"
        Me.Box65ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box65ValueLabel.TabIndex = 287
        Me.Box65ValueLabel.Text = "-"
        '
        'Box56NameLabel
        '
        Me.Box56NameLabel.AutoSize = True
        Me.Box56NameLabel.Location = New System.Drawing.Point(171, 280)
        Me.Box56NameLabel.Name = "Box56NameLabel"
        Me.Box56NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box56NameLabel.TabIndex = 286
        Me.Box56NameLabel.Text = "Box 56"
        '
        'Box56ValueLabel
        '
        Me.Box56ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box56ValueLabel.Location = New System.Drawing.Point(125, 277)
        Me.Box56ValueLabel.Name = "Box56ValueLabel"
        Me.Box56ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box56ValueLabel.TabIndex = 285
        Me.Box56ValueLabel.Text = "-"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(122, 264)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(73, 13)
        Me.Label32.TabIndex = 284
        Me.Label32.Text = "6. Solar Gains"
        '
        'Box54NameLabel
        '
        Me.Box54NameLabel.AutoSize = True
        Me.Box54NameLabel.Location = New System.Drawing.Point(171, 228)
        Me.Box54NameLabel.Name = "Box54NameLabel"
        Me.Box54NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box54NameLabel.TabIndex = 283
        Me.Box54NameLabel.Text = "Box 54"
        '
        'Box54ValueLabel
        '
        Me.Box54ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box54ValueLabel.Location = New System.Drawing.Point(125, 225)
        Me.Box54ValueLabel.Name = "Box54ValueLabel"
        Me.Box54ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box54ValueLabel.TabIndex = 282
        Me.Box54ValueLabel.Text = "-"
        '
        'Box53bNameLabel
        '
        Me.Box53bNameLabel.AutoSize = True
        Me.Box53bNameLabel.Location = New System.Drawing.Point(171, 213)
        Me.Box53bNameLabel.Name = "Box53bNameLabel"
        Me.Box53bNameLabel.Size = New System.Drawing.Size(46, 13)
        Me.Box53bNameLabel.TabIndex = 281
        Me.Box53bNameLabel.Text = "Box 53b"
        '
        'Box53bValueLabel
        '
        Me.Box53bValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box53bValueLabel.Location = New System.Drawing.Point(125, 210)
        Me.Box53bValueLabel.Name = "Box53bValueLabel"
        Me.Box53bValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box53bValueLabel.TabIndex = 280
        Me.Box53bValueLabel.Text = "-"
        '
        'Box53aNameLabel
        '
        Me.Box53aNameLabel.AutoSize = True
        Me.Box53aNameLabel.Location = New System.Drawing.Point(171, 199)
        Me.Box53aNameLabel.Name = "Box53aNameLabel"
        Me.Box53aNameLabel.Size = New System.Drawing.Size(46, 13)
        Me.Box53aNameLabel.TabIndex = 279
        Me.Box53aNameLabel.Text = "Box 53a"
        '
        'Box53aValueLabel
        '
        Me.Box53aValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box53aValueLabel.Location = New System.Drawing.Point(125, 196)
        Me.Box53aValueLabel.Name = "Box53aValueLabel"
        Me.Box53aValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box53aValueLabel.TabIndex = 278
        Me.Box53aValueLabel.Text = "-"
        '
        'Box53NameLabel
        '
        Me.Box53NameLabel.AutoSize = True
        Me.Box53NameLabel.Location = New System.Drawing.Point(171, 184)
        Me.Box53NameLabel.Name = "Box53NameLabel"
        Me.Box53NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box53NameLabel.TabIndex = 277
        Me.Box53NameLabel.Text = "Box 53"
        '
        'Box53ValueLabel
        '
        Me.Box53ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box53ValueLabel.Location = New System.Drawing.Point(125, 181)
        Me.Box53ValueLabel.Name = "Box53ValueLabel"
        Me.Box53ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box53ValueLabel.TabIndex = 276
        Me.Box53ValueLabel.Text = "-"
        '
        'Box55NameLabel
        '
        Me.Box55NameLabel.AutoSize = True
        Me.Box55NameLabel.Location = New System.Drawing.Point(171, 242)
        Me.Box55NameLabel.Name = "Box55NameLabel"
        Me.Box55NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box55NameLabel.TabIndex = 275
        Me.Box55NameLabel.Text = "Box 55"
        '
        'Box55ValueLabel
        '
        Me.Box55ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box55ValueLabel.Location = New System.Drawing.Point(125, 240)
        Me.Box55ValueLabel.Name = "Box55ValueLabel"
        Me.Box55ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box55ValueLabel.TabIndex = 274
        Me.Box55ValueLabel.Text = "-"
        '
        'Box30NameLabel
        '
        Me.Box30NameLabel.AutoSize = True
        Me.Box30NameLabel.Location = New System.Drawing.Point(57, 238)
        Me.Box30NameLabel.Name = "Box30NameLabel"
        Me.Box30NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box30NameLabel.TabIndex = 273
        Me.Box30NameLabel.Text = "Box 30"
        '
        'Box30ValueLabel
        '
        Me.Box30ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box30ValueLabel.Location = New System.Drawing.Point(11, 235)
        Me.Box30ValueLabel.Name = "Box30ValueLabel"
        Me.Box30ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box30ValueLabel.TabIndex = 272
        Me.Box30ValueLabel.Text = "-"
        '
        'Box29NameLabel
        '
        Me.Box29NameLabel.AutoSize = True
        Me.Box29NameLabel.Location = New System.Drawing.Point(57, 225)
        Me.Box29NameLabel.Name = "Box29NameLabel"
        Me.Box29NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box29NameLabel.TabIndex = 271
        Me.Box29NameLabel.Text = "Box 29"
        '
        'Box29ValueLabel
        '
        Me.Box29ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box29ValueLabel.Location = New System.Drawing.Point(11, 222)
        Me.Box29ValueLabel.Name = "Box29ValueLabel"
        Me.Box29ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box29ValueLabel.TabIndex = 270
        Me.Box29ValueLabel.Text = "-"
        '
        'Box28NameLabel
        '
        Me.Box28NameLabel.AutoSize = True
        Me.Box28NameLabel.Location = New System.Drawing.Point(57, 210)
        Me.Box28NameLabel.Name = "Box28NameLabel"
        Me.Box28NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box28NameLabel.TabIndex = 269
        Me.Box28NameLabel.Text = "Box 28"
        '
        'Box28ValueLabel
        '
        Me.Box28ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box28ValueLabel.Location = New System.Drawing.Point(11, 207)
        Me.Box28ValueLabel.Name = "Box28ValueLabel"
        Me.Box28ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box28ValueLabel.TabIndex = 268
        Me.Box28ValueLabel.Text = "-"
        '
        'Box27NameLabel
        '
        Me.Box27NameLabel.AutoSize = True
        Me.Box27NameLabel.Location = New System.Drawing.Point(57, 195)
        Me.Box27NameLabel.Name = "Box27NameLabel"
        Me.Box27NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box27NameLabel.TabIndex = 267
        Me.Box27NameLabel.Text = "Box 27"
        '
        'Box27ValueLabel
        '
        Me.Box27ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box27ValueLabel.Location = New System.Drawing.Point(11, 192)
        Me.Box27ValueLabel.Name = "Box27ValueLabel"
        Me.Box27ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box27ValueLabel.TabIndex = 266
        Me.Box27ValueLabel.Text = "-"
        '
        'Box26NameLabel
        '
        Me.Box26NameLabel.AutoSize = True
        Me.Box26NameLabel.Location = New System.Drawing.Point(57, 180)
        Me.Box26NameLabel.Name = "Box26NameLabel"
        Me.Box26NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box26NameLabel.TabIndex = 265
        Me.Box26NameLabel.Text = "Box 26"
        '
        'Box26ValueLabel
        '
        Me.Box26ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box26ValueLabel.Location = New System.Drawing.Point(11, 177)
        Me.Box26ValueLabel.Name = "Box26ValueLabel"
        Me.Box26ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box26ValueLabel.TabIndex = 264
        Me.Box26ValueLabel.Text = "-"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(122, 168)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(84, 13)
        Me.Label59.TabIndex = 263
        Me.Label59.Text = "5. Internal Gains"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(122, 24)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(86, 13)
        Me.Label60.TabIndex = 262
        Me.Label60.Text = "4. Water heating"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(8, 164)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(78, 13)
        Me.Label61.TabIndex = 261
        Me.Label61.Text = "3. Heat Losses"
        '
        'Box52NameLabel
        '
        Me.Box52NameLabel.AutoSize = True
        Me.Box52NameLabel.Location = New System.Drawing.Point(171, 145)
        Me.Box52NameLabel.Name = "Box52NameLabel"
        Me.Box52NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box52NameLabel.TabIndex = 260
        Me.Box52NameLabel.Text = "Box 52"
        '
        'Box52ValueLabel
        '
        Me.Box52ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box52ValueLabel.Location = New System.Drawing.Point(125, 142)
        Me.Box52ValueLabel.Name = "Box52ValueLabel"
        Me.Box52ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box52ValueLabel.TabIndex = 259
        Me.Box52ValueLabel.Text = "-"
        '
        'Box45NameLabel
        '
        Me.Box45NameLabel.AutoSize = True
        Me.Box45NameLabel.Location = New System.Drawing.Point(171, 114)
        Me.Box45NameLabel.Name = "Box45NameLabel"
        Me.Box45NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box45NameLabel.TabIndex = 258
        Me.Box45NameLabel.Text = "Box 45"
        '
        'Box44bNameLabel
        '
        Me.Box44bNameLabel.AutoSize = True
        Me.Box44bNameLabel.Location = New System.Drawing.Point(171, 99)
        Me.Box44bNameLabel.Name = "Box44bNameLabel"
        Me.Box44bNameLabel.Size = New System.Drawing.Size(46, 13)
        Me.Box44bNameLabel.TabIndex = 257
        Me.Box44bNameLabel.Text = "Box 44b"
        '
        'Box44bValueLabel
        '
        Me.Box44bValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box44bValueLabel.Location = New System.Drawing.Point(125, 97)
        Me.Box44bValueLabel.Name = "Box44bValueLabel"
        Me.Box44bValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box44bValueLabel.TabIndex = 256
        Me.Box44bValueLabel.Text = "-"
        '
        'Box45ValueLabel
        '
        Me.Box45ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box45ValueLabel.Location = New System.Drawing.Point(125, 112)
        Me.Box45ValueLabel.Name = "Box45ValueLabel"
        Me.Box45ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box45ValueLabel.TabIndex = 255
        Me.Box45ValueLabel.Text = "-"
        '
        'Box44aNameLabel
        '
        Me.Box44aNameLabel.AutoSize = True
        Me.Box44aNameLabel.Location = New System.Drawing.Point(171, 84)
        Me.Box44aNameLabel.Name = "Box44aNameLabel"
        Me.Box44aNameLabel.Size = New System.Drawing.Size(46, 13)
        Me.Box44aNameLabel.TabIndex = 254
        Me.Box44aNameLabel.Text = "Box 44a"
        '
        'Box44aValueLabel
        '
        Me.Box44aValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box44aValueLabel.Location = New System.Drawing.Point(125, 82)
        Me.Box44aValueLabel.Name = "Box44aValueLabel"
        Me.Box44aValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box44aValueLabel.TabIndex = 253
        Me.Box44aValueLabel.Text = "-"
        '
        'Box44NameLabel
        '
        Me.Box44NameLabel.AutoSize = True
        Me.Box44NameLabel.Location = New System.Drawing.Point(171, 69)
        Me.Box44NameLabel.Name = "Box44NameLabel"
        Me.Box44NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box44NameLabel.TabIndex = 252
        Me.Box44NameLabel.Text = "Box 44"
        '
        'Box44ValueLabel
        '
        Me.Box44ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box44ValueLabel.Location = New System.Drawing.Point(125, 67)
        Me.Box44ValueLabel.Name = "Box44ValueLabel"
        Me.Box44ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box44ValueLabel.TabIndex = 251
        Me.Box44ValueLabel.Text = "-"
        '
        'Box43NameLabel
        '
        Me.Box43NameLabel.AutoSize = True
        Me.Box43NameLabel.Location = New System.Drawing.Point(171, 54)
        Me.Box43NameLabel.Name = "Box43NameLabel"
        Me.Box43NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box43NameLabel.TabIndex = 250
        Me.Box43NameLabel.Text = "Box 43"
        '
        'Box43ValueLabel
        '
        Me.Box43ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box43ValueLabel.Location = New System.Drawing.Point(125, 52)
        Me.Box43ValueLabel.Name = "Box43ValueLabel"
        Me.Box43ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box43ValueLabel.TabIndex = 249
        Me.Box43ValueLabel.Text = "-"
        '
        'Box46NameLabel
        '
        Me.Box46NameLabel.AutoSize = True
        Me.Box46NameLabel.Location = New System.Drawing.Point(171, 129)
        Me.Box46NameLabel.Name = "Box46NameLabel"
        Me.Box46NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box46NameLabel.TabIndex = 248
        Me.Box46NameLabel.Text = "Box 46"
        '
        'Box46ValueLabel
        '
        Me.Box46ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box46ValueLabel.Location = New System.Drawing.Point(125, 127)
        Me.Box46ValueLabel.Name = "Box46ValueLabel"
        Me.Box46ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box46ValueLabel.TabIndex = 247
        Me.Box46ValueLabel.Text = "-"
        '
        'Box37NameLabel
        '
        Me.Box37NameLabel.AutoSize = True
        Me.Box37NameLabel.Location = New System.Drawing.Point(57, 325)
        Me.Box37NameLabel.Name = "Box37NameLabel"
        Me.Box37NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box37NameLabel.TabIndex = 246
        Me.Box37NameLabel.Text = "Box 37"
        '
        'Box37ValueLabel
        '
        Me.Box37ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box37ValueLabel.Location = New System.Drawing.Point(11, 323)
        Me.Box37ValueLabel.Name = "Box37ValueLabel"
        Me.Box37ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box37ValueLabel.TabIndex = 245
        Me.Box37ValueLabel.Text = "-"
        '
        'Box33NameLabel
        '
        Me.Box33NameLabel.AutoSize = True
        Me.Box33NameLabel.Location = New System.Drawing.Point(57, 266)
        Me.Box33NameLabel.Name = "Box33NameLabel"
        Me.Box33NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box33NameLabel.TabIndex = 244
        Me.Box33NameLabel.Text = "Box 33"
        '
        'Box33ValueLabel
        '
        Me.Box33ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box33ValueLabel.Location = New System.Drawing.Point(11, 265)
        Me.Box33ValueLabel.Name = "Box33ValueLabel"
        Me.Box33ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box33ValueLabel.TabIndex = 243
        Me.Box33ValueLabel.Text = "-"
        '
        'Box39NameLabel
        '
        Me.Box39NameLabel.AutoSize = True
        Me.Box39NameLabel.Location = New System.Drawing.Point(171, 41)
        Me.Box39NameLabel.Name = "Box39NameLabel"
        Me.Box39NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box39NameLabel.TabIndex = 242
        Me.Box39NameLabel.Text = "Box 39"
        '
        'Box39ValueLabel
        '
        Me.Box39ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box39ValueLabel.Location = New System.Drawing.Point(125, 37)
        Me.Box39ValueLabel.Name = "Box39ValueLabel"
        Me.Box39ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box39ValueLabel.TabIndex = 241
        Me.Box39ValueLabel.Text = "-"
        '
        'Box73NameLabel
        '
        Me.Box73NameLabel.AutoSize = True
        Me.Box73NameLabel.Location = New System.Drawing.Point(55, 381)
        Me.Box73NameLabel.Name = "Box73NameLabel"
        Me.Box73NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box73NameLabel.TabIndex = 240
        Me.Box73NameLabel.Text = "Box 73"
        '
        'Box77NameLabel
        '
        Me.Box77NameLabel.AutoSize = True
        Me.Box77NameLabel.Location = New System.Drawing.Point(55, 411)
        Me.Box77NameLabel.Name = "Box77NameLabel"
        Me.Box77NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box77NameLabel.TabIndex = 239
        Me.Box77NameLabel.Text = "Box 77"
        '
        'Box77ValueLabel
        '
        Me.Box77ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box77ValueLabel.Location = New System.Drawing.Point(9, 409)
        Me.Box77ValueLabel.Name = "Box77ValueLabel"
        Me.Box77ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box77ValueLabel.TabIndex = 238
        Me.Box77ValueLabel.Text = "-"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(6, 366)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(114, 13)
        Me.Label69.TabIndex = 237
        Me.Label69.Text = "7. Mean Internal Temp"
        '
        'Box73ValueLabel
        '
        Me.Box73ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box73ValueLabel.Location = New System.Drawing.Point(9, 379)
        Me.Box73ValueLabel.Name = "Box73ValueLabel"
        Me.Box73ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box73ValueLabel.TabIndex = 235
        Me.Box73ValueLabel.Text = "-"
        '
        'Box75NameLabel
        '
        Me.Box75NameLabel.AutoSize = True
        Me.Box75NameLabel.Location = New System.Drawing.Point(55, 396)
        Me.Box75NameLabel.Name = "Box75NameLabel"
        Me.Box75NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box75NameLabel.TabIndex = 234
        Me.Box75NameLabel.Text = "Box 75"
        '
        'Box75ValueLabel
        '
        Me.Box75ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box75ValueLabel.Location = New System.Drawing.Point(9, 394)
        Me.Box75ValueLabel.Name = "Box75ValueLabel"
        Me.Box75ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box75ValueLabel.TabIndex = 233
        Me.Box75ValueLabel.Text = "-"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 13)
        Me.Label24.TabIndex = 143
        Me.Label24.Text = "2. Ventilation"
        '
        'Box17NameLabel
        '
        Me.Box17NameLabel.AutoSize = True
        Me.Box17NameLabel.Location = New System.Drawing.Point(57, 67)
        Me.Box17NameLabel.Name = "Box17NameLabel"
        Me.Box17NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box17NameLabel.TabIndex = 142
        Me.Box17NameLabel.Text = "Box 17"
        '
        'Box17ValueLabel
        '
        Me.Box17ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box17ValueLabel.Location = New System.Drawing.Point(11, 66)
        Me.Box17ValueLabel.Name = "Box17ValueLabel"
        Me.Box17ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box17ValueLabel.TabIndex = 141
        Me.Box17ValueLabel.Text = "-"
        '
        'Box10NameLabel
        '
        Me.Box10NameLabel.AutoSize = True
        Me.Box10NameLabel.Location = New System.Drawing.Point(57, 37)
        Me.Box10NameLabel.Name = "Box10NameLabel"
        Me.Box10NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box10NameLabel.TabIndex = 140
        Me.Box10NameLabel.Text = "Box 10"
        '
        'Box10ValueLabel
        '
        Me.Box10ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box10ValueLabel.Location = New System.Drawing.Point(11, 36)
        Me.Box10ValueLabel.Name = "Box10ValueLabel"
        Me.Box10ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box10ValueLabel.TabIndex = 139
        Me.Box10ValueLabel.Text = "-"
        '
        'Box12NameLabel
        '
        Me.Box12NameLabel.AutoSize = True
        Me.Box12NameLabel.Location = New System.Drawing.Point(57, 52)
        Me.Box12NameLabel.Name = "Box12NameLabel"
        Me.Box12NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box12NameLabel.TabIndex = 138
        Me.Box12NameLabel.Text = "Box 12"
        '
        'Box12ValueLabel
        '
        Me.Box12ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box12ValueLabel.Location = New System.Drawing.Point(11, 51)
        Me.Box12ValueLabel.Name = "Box12ValueLabel"
        Me.Box12ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box12ValueLabel.TabIndex = 137
        Me.Box12ValueLabel.Text = "-"
        '
        'Box21NameLabel
        '
        Me.Box21NameLabel.AutoSize = True
        Me.Box21NameLabel.Location = New System.Drawing.Point(57, 112)
        Me.Box21NameLabel.Name = "Box21NameLabel"
        Me.Box21NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box21NameLabel.TabIndex = 136
        Me.Box21NameLabel.Text = "Box 21"
        '
        'Box21ValueLabel
        '
        Me.Box21ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box21ValueLabel.Location = New System.Drawing.Point(11, 111)
        Me.Box21ValueLabel.Name = "Box21ValueLabel"
        Me.Box21ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box21ValueLabel.TabIndex = 135
        Me.Box21ValueLabel.Text = "-"
        '
        'Box22NameLabel
        '
        Me.Box22NameLabel.AutoSize = True
        Me.Box22NameLabel.Location = New System.Drawing.Point(57, 127)
        Me.Box22NameLabel.Name = "Box22NameLabel"
        Me.Box22NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box22NameLabel.TabIndex = 134
        Me.Box22NameLabel.Text = "Box 22"
        '
        'Box22ValueLabel
        '
        Me.Box22ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box22ValueLabel.Location = New System.Drawing.Point(11, 126)
        Me.Box22ValueLabel.Name = "Box22ValueLabel"
        Me.Box22ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box22ValueLabel.TabIndex = 133
        Me.Box22ValueLabel.Text = "-"
        '
        'Box19NameLabel
        '
        Me.Box19NameLabel.AutoSize = True
        Me.Box19NameLabel.Location = New System.Drawing.Point(57, 97)
        Me.Box19NameLabel.Name = "Box19NameLabel"
        Me.Box19NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box19NameLabel.TabIndex = 132
        Me.Box19NameLabel.Text = "Box 19"
        '
        'Box18NameLabel
        '
        Me.Box18NameLabel.AutoSize = True
        Me.Box18NameLabel.Location = New System.Drawing.Point(57, 82)
        Me.Box18NameLabel.Name = "Box18NameLabel"
        Me.Box18NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box18NameLabel.TabIndex = 131
        Me.Box18NameLabel.Text = "Box 18"
        '
        'Box19ValueLabel
        '
        Me.Box19ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box19ValueLabel.Location = New System.Drawing.Point(11, 96)
        Me.Box19ValueLabel.Name = "Box19ValueLabel"
        Me.Box19ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box19ValueLabel.TabIndex = 130
        Me.Box19ValueLabel.Text = "-"
        '
        'Box18ValueLabel
        '
        Me.Box18ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box18ValueLabel.Location = New System.Drawing.Point(11, 81)
        Me.Box18ValueLabel.Name = "Box18ValueLabel"
        Me.Box18ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box18ValueLabel.TabIndex = 129
        Me.Box18ValueLabel.Text = "-"
        '
        'Box25NameLabel
        '
        Me.Box25NameLabel.AutoSize = True
        Me.Box25NameLabel.Location = New System.Drawing.Point(57, 142)
        Me.Box25NameLabel.Name = "Box25NameLabel"
        Me.Box25NameLabel.Size = New System.Drawing.Size(40, 13)
        Me.Box25NameLabel.TabIndex = 128
        Me.Box25NameLabel.Text = "Box 25"
        '
        'Box25ValueLabel
        '
        Me.Box25ValueLabel.BackColor = System.Drawing.SystemColors.Control
        Me.Box25ValueLabel.Location = New System.Drawing.Point(11, 141)
        Me.Box25ValueLabel.Name = "Box25ValueLabel"
        Me.Box25ValueLabel.Size = New System.Drawing.Size(40, 15)
        Me.Box25ValueLabel.TabIndex = 127
        Me.Box25ValueLabel.Text = "-"
        '
        'GroupBoxPieChart
        '
        Me.GroupBoxPieChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GroupBoxPieChart.Controls.Add(Me.ChtPie1)
        Me.GroupBoxPieChart.Location = New System.Drawing.Point(4, 130)
        Me.GroupBoxPieChart.Name = "GroupBoxPieChart"
        Me.GroupBoxPieChart.Size = New System.Drawing.Size(318, 123)
        Me.GroupBoxPieChart.TabIndex = 198
        Me.GroupBoxPieChart.TabStop = False
        Me.GroupBoxPieChart.Text = "Energy Demands"
        '
        'GroupBoxBalanceGraph
        '
        Me.GroupBoxBalanceGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GroupBoxBalanceGraph.Controls.Add(Me.chtThermalBalance)
        Me.GroupBoxBalanceGraph.Location = New System.Drawing.Point(4, 257)
        Me.GroupBoxBalanceGraph.Name = "GroupBoxBalanceGraph"
        Me.GroupBoxBalanceGraph.Size = New System.Drawing.Size(318, 123)
        Me.GroupBoxBalanceGraph.TabIndex = 199
        Me.GroupBoxBalanceGraph.TabStop = False
        Me.GroupBoxBalanceGraph.Text = "Thermal Balance"
        '
        'GroupBoxResults
        '
        Me.GroupBoxResults.Controls.Add(Me.ResultsGrid)
        Me.GroupBoxResults.Location = New System.Drawing.Point(4, 384)
        Me.GroupBoxResults.Name = "GroupBoxResults"
        Me.GroupBoxResults.Size = New System.Drawing.Size(318, 123)
        Me.GroupBoxResults.TabIndex = 200
        Me.GroupBoxResults.TabStop = False
        Me.GroupBoxResults.Text = "Costs"
        '
        'ResultsGrid
        '
        Me.ResultsGrid.ColumnInfo = "10,1,0,0,0,85,Columns:0{Caption:""£"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.ResultsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultsGrid.Location = New System.Drawing.Point(3, 16)
        Me.ResultsGrid.Name = "ResultsGrid"
        Me.ResultsGrid.Rows.DefaultSize = 17
        Me.ResultsGrid.Size = New System.Drawing.Size(312, 104)
        Me.ResultsGrid.TabIndex = 0
        Me.ResultsGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.Navy
        Me.C1Sizer1.Controls.Add(Me.DbEdReferenceGroup1)
        Me.C1Sizer1.Controls.Add(Me.DbEdBanner)
        Me.C1Sizer1.Controls.Add(Me.GroupBoxResults)
        Me.C1Sizer1.Controls.Add(Me.C1DockingTab1)
        Me.C1Sizer1.Controls.Add(Me.GroupBoxBalanceGraph)
        Me.C1Sizer1.Controls.Add(Me.GroupBoxPieChart)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "4.89236790606654:False:True;18.1996086105675:False:True;24.0704500978474:True:Fal" & _
            "se;24.0704500978474:True:False;24.0704500978474:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "42.1750663129" & _
            "973:False:False;56.2334217506631:False:True;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(754, 511)
        Me.C1Sizer1.TabIndex = 201
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(754, 511)
        Me.Panel1.Controls.Add(Me.C1Sizer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(754, 511)
        Me.Panel1.TabIndex = 202
        '
        'DbEdReferenceGroup1
        '
        Me.DbEdReferenceGroup1.EnergyObject = Nothing
        Me.DbEdReferenceGroup1.Location = New System.Drawing.Point(4, 33)
        Me.DbEdReferenceGroup1.Name = "DbEdReferenceGroup1"
        Me.DbEdReferenceGroup1.Size = New System.Drawing.Size(318, 93)
        Me.DbEdReferenceGroup1.SuppliersTable = Nothing
        Me.DbEdReferenceGroup1.TabIndex = 0
        '
        'DbEdBanner
        '
        Me.DbEdBanner.AllowSave = True
        Me.DbEdBanner.EditorName = Nothing
        Me.DbEdBanner.EnergyObjectName = Nothing
        Me.DbEdBanner.Location = New System.Drawing.Point(4, 4)
        Me.DbEdBanner.Name = "DbEdBanner"
        Me.DbEdBanner.Size = New System.Drawing.Size(746, 25)
        Me.DbEdBanner.TabIndex = 202
        '
        'CtrlTotalVolume
        '
        Me.CtrlTotalVolume.IsReadOnly = False
        Me.CtrlTotalVolume.Location = New System.Drawing.Point(30, 173)
        Me.CtrlTotalVolume.MaxValue = 99999999.0
        Me.CtrlTotalVolume.Name = "CtrlTotalVolume"
        Me.CtrlTotalVolume.Size = New System.Drawing.Size(365, 31)
        Me.CtrlTotalVolume.TabIndex = 201
        Me.CtrlTotalVolume.Value = 0.0R
        '
        'CtrlTfa
        '
        Me.CtrlTfa.IsReadOnly = False
        Me.CtrlTfa.Location = New System.Drawing.Point(30, 140)
        Me.CtrlTfa.MaxValue = 99999999.0
        Me.CtrlTfa.Name = "CtrlTfa"
        Me.CtrlTfa.Size = New System.Drawing.Size(365, 29)
        Me.CtrlTfa.TabIndex = 200
        Me.CtrlTfa.Value = 0.0R
        '
        'CtrlAirChanges
        '
        Me.CtrlAirChanges.IsReadOnly = False
        Me.CtrlAirChanges.Location = New System.Drawing.Point(11, 62)
        Me.CtrlAirChanges.MaxValue = 99999999.0
        Me.CtrlAirChanges.Name = "CtrlAirChanges"
        Me.CtrlAirChanges.Size = New System.Drawing.Size(371, 28)
        Me.CtrlAirChanges.TabIndex = 193
        Me.CtrlAirChanges.Value = 0.0R
        '
        'AirChangesSlider
        '
        Me.AirChangesSlider.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.AirChangesSlider.Location = New System.Drawing.Point(6, 19)
        Me.AirChangesSlider.Name = "AirChangesSlider"
        Me.AirChangesSlider.Size = New System.Drawing.Size(370, 37)
        Me.AirChangesSlider.TabIndex = 192
        Me.AirChangesSlider.Value = 0.0R
        '
        'WestGrSlider
        '
        Me.WestGrSlider.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.WestGrSlider.IsPercentageOfWhat = 1.0R
        Me.WestGrSlider.Location = New System.Drawing.Point(5, 150)
        Me.WestGrSlider.Name = "WestGrSlider"
        Me.WestGrSlider.Size = New System.Drawing.Size(365, 42)
        Me.WestGrSlider.TabIndex = 191
        Me.WestGrSlider.Value = 0.0R
        '
        'NorthGrSlider
        '
        Me.NorthGrSlider.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.NorthGrSlider.IsPercentageOfWhat = 1.0R
        Me.NorthGrSlider.Location = New System.Drawing.Point(5, 16)
        Me.NorthGrSlider.Name = "NorthGrSlider"
        Me.NorthGrSlider.Size = New System.Drawing.Size(365, 36)
        Me.NorthGrSlider.TabIndex = 188
        Me.NorthGrSlider.Value = 0.0R
        '
        'SouthGrSlider
        '
        Me.SouthGrSlider.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.SouthGrSlider.IsPercentageOfWhat = 1.0R
        Me.SouthGrSlider.Location = New System.Drawing.Point(5, 103)
        Me.SouthGrSlider.Name = "SouthGrSlider"
        Me.SouthGrSlider.Size = New System.Drawing.Size(365, 41)
        Me.SouthGrSlider.TabIndex = 190
        Me.SouthGrSlider.Value = 0.0R
        '
        'EastGrSlider
        '
        Me.EastGrSlider.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.EastGrSlider.IsPercentageOfWhat = 1.0R
        Me.EastGrSlider.Location = New System.Drawing.Point(5, 58)
        Me.EastGrSlider.Name = "EastGrSlider"
        Me.EastGrSlider.Size = New System.Drawing.Size(365, 39)
        Me.EastGrSlider.TabIndex = 189
        Me.EastGrSlider.Value = 0.0R
        '
        'GlazingPicker
        '
        Me.GlazingPicker.Location = New System.Drawing.Point(84, 24)
        Me.GlazingPicker.Name = "GlazingPicker"
        Me.GlazingPicker.NameOfProduct = Nothing
        Me.GlazingPicker.Size = New System.Drawing.Size(278, 22)
        Me.GlazingPicker.TabIndex = 197
        '
        'CtrlHlp
        '
        Me.CtrlHlp.IsReadOnly = False
        Me.CtrlHlp.Location = New System.Drawing.Point(11, 11)
        Me.CtrlHlp.MaxValue = 99999999.0
        Me.CtrlHlp.Name = "CtrlHlp"
        Me.CtrlHlp.Size = New System.Drawing.Size(361, 23)
        Me.CtrlHlp.TabIndex = 0
        Me.CtrlHlp.Value = 0.0R
        '
        'DoorsUvalueSlider
        '
        Me.DoorsUvalueSlider.Location = New System.Drawing.Point(3, 11)
        Me.DoorsUvalueSlider.Name = "DoorsUvalueSlider"
        Me.DoorsUvalueSlider.Size = New System.Drawing.Size(369, 37)
        Me.DoorsUvalueSlider.TabIndex = 0
        Me.DoorsUvalueSlider.Value = 0.0R
        '
        'GroundFloorInsulationPicker
        '
        Me.GroundFloorInsulationPicker.Location = New System.Drawing.Point(146, 47)
        Me.GroundFloorInsulationPicker.Name = "GroundFloorInsulationPicker"
        Me.GroundFloorInsulationPicker.NameOfProduct = Nothing
        Me.GroundFloorInsulationPicker.Size = New System.Drawing.Size(198, 22)
        Me.GroundFloorInsulationPicker.TabIndex = 201
        '
        'FloorUvalueSlider
        '
        Me.FloorUvalueSlider.Insulation = Nothing
        Me.FloorUvalueSlider.IsPercentageOfWhat = 1.0R
        Me.FloorUvalueSlider.Location = New System.Drawing.Point(6, 11)
        Me.FloorUvalueSlider.Name = "FloorUvalueSlider"
        Me.FloorUvalueSlider.Size = New System.Drawing.Size(369, 35)
        Me.FloorUvalueSlider.TabIndex = 197
        Me.FloorUvalueSlider.Value = 0.0R
        '
        'WallsInsulationPicker
        '
        Me.WallsInsulationPicker.Location = New System.Drawing.Point(146, 48)
        Me.WallsInsulationPicker.Name = "WallsInsulationPicker"
        Me.WallsInsulationPicker.NameOfProduct = Nothing
        Me.WallsInsulationPicker.Size = New System.Drawing.Size(198, 22)
        Me.WallsInsulationPicker.TabIndex = 200
        '
        'WallsUvalueSlider
        '
        Me.WallsUvalueSlider.Insulation = Nothing
        Me.WallsUvalueSlider.IsPercentageOfWhat = 1.0R
        Me.WallsUvalueSlider.Location = New System.Drawing.Point(6, 11)
        Me.WallsUvalueSlider.Name = "WallsUvalueSlider"
        Me.WallsUvalueSlider.Size = New System.Drawing.Size(369, 35)
        Me.WallsUvalueSlider.TabIndex = 196
        Me.WallsUvalueSlider.Value = 0.0R
        '
        'RoofInsulationPicker
        '
        Me.RoofInsulationPicker.Location = New System.Drawing.Point(146, 48)
        Me.RoofInsulationPicker.Name = "RoofInsulationPicker"
        Me.RoofInsulationPicker.NameOfProduct = Nothing
        Me.RoofInsulationPicker.Size = New System.Drawing.Size(198, 22)
        Me.RoofInsulationPicker.TabIndex = 199
        '
        'RoofUvalueSlider
        '
        Me.RoofUvalueSlider.Insulation = Nothing
        Me.RoofUvalueSlider.IsPercentageOfWhat = 1.0R
        Me.RoofUvalueSlider.Location = New System.Drawing.Point(6, 11)
        Me.RoofUvalueSlider.Name = "RoofUvalueSlider"
        Me.RoofUvalueSlider.Size = New System.Drawing.Size(369, 35)
        Me.RoofUvalueSlider.TabIndex = 198
        Me.RoofUvalueSlider.Value = 0.0R
        '
        'SecondaryLightingPicker
        '
        Me.SecondaryLightingPicker.Location = New System.Drawing.Point(203, 34)
        Me.SecondaryLightingPicker.Name = "SecondaryLightingPicker"
        Me.SecondaryLightingPicker.NameOfProduct = Nothing
        Me.SecondaryLightingPicker.Size = New System.Drawing.Size(176, 22)
        Me.SecondaryLightingPicker.TabIndex = 211
        '
        'PrimaryLightingPicker
        '
        Me.PrimaryLightingPicker.Location = New System.Drawing.Point(10, 34)
        Me.PrimaryLightingPicker.Name = "PrimaryLightingPicker"
        Me.PrimaryLightingPicker.NameOfProduct = Nothing
        Me.PrimaryLightingPicker.Size = New System.Drawing.Size(176, 22)
        Me.PrimaryLightingPicker.TabIndex = 210
        '
        'CtrlWm2100lux
        '
        Me.CtrlWm2100lux.IsReadOnly = False
        Me.CtrlWm2100lux.Location = New System.Drawing.Point(6, 176)
        Me.CtrlWm2100lux.MaxValue = 99999999.0
        Me.CtrlWm2100lux.Name = "CtrlWm2100lux"
        Me.CtrlWm2100lux.Size = New System.Drawing.Size(375, 25)
        Me.CtrlWm2100lux.TabIndex = 209
        Me.CtrlWm2100lux.Value = 0.0R
        '
        'CtrlWm2
        '
        Me.CtrlWm2.IsReadOnly = False
        Me.CtrlWm2.Location = New System.Drawing.Point(6, 153)
        Me.CtrlWm2.MaxValue = 99999999.0
        Me.CtrlWm2.Name = "CtrlWm2"
        Me.CtrlWm2.Size = New System.Drawing.Size(373, 27)
        Me.CtrlWm2.TabIndex = 208
        Me.CtrlWm2.Value = 0.0R
        '
        'LightingSlider
        '
        Me.LightingSlider.HoursPerDay = 1.32
        Me.LightingSlider.IlluminatedArea = 100.0R
        Me.LightingSlider.LeftValue = 0.0R
        Me.LightingSlider.Location = New System.Drawing.Point(71, 54)
        Me.LightingSlider.LuxRequired = 100.0R
        Me.LightingSlider.Name = "LightingSlider"
        Me.LightingSlider.PrimarySystem = Nothing
        Me.LightingSlider.RightValue = 100.0R
        Me.LightingSlider.SecondarySystem = Nothing
        Me.LightingSlider.Size = New System.Drawing.Size(250, 90)
        Me.LightingSlider.TabIndex = 164
        '
        'CtrlLuxLevel
        '
        Me.CtrlLuxLevel.IsReadOnly = False
        Me.CtrlLuxLevel.Location = New System.Drawing.Point(10, 15)
        Me.CtrlLuxLevel.MaxValue = 99999999.0
        Me.CtrlLuxLevel.Name = "CtrlLuxLevel"
        Me.CtrlLuxLevel.Size = New System.Drawing.Size(369, 28)
        Me.CtrlLuxLevel.TabIndex = 206
        Me.CtrlLuxLevel.Value = 0.0R
        '
        'CtrlEfl
        '
        Me.CtrlEfl.IsReadOnly = False
        Me.CtrlEfl.Location = New System.Drawing.Point(10, 62)
        Me.CtrlEfl.MaxValue = 99999999.0
        Me.CtrlEfl.Name = "CtrlEfl"
        Me.CtrlEfl.Size = New System.Drawing.Size(373, 28)
        Me.CtrlEfl.TabIndex = 207
        Me.CtrlEfl.Value = 0.0R
        '
        'CtrlAvgHours
        '
        Me.CtrlAvgHours.IsReadOnly = False
        Me.CtrlAvgHours.Location = New System.Drawing.Point(10, 39)
        Me.CtrlAvgHours.MaxValue = 99999999.0
        Me.CtrlAvgHours.Name = "CtrlAvgHours"
        Me.CtrlAvgHours.Size = New System.Drawing.Size(369, 27)
        Me.CtrlAvgHours.TabIndex = 205
        Me.CtrlAvgHours.Value = 0.0R
        '
        'chtThermalBalance
        '
        Me.chtThermalBalance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.chtThermalBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chtThermalBalance.Location = New System.Drawing.Point(3, 16)
        Me.chtThermalBalance.Name = "chtThermalBalance"
        Me.chtThermalBalance.Size = New System.Drawing.Size(312, 104)
        Me.chtThermalBalance.TabIndex = 173
        '
        'ChtPie1
        '
        Me.ChtPie1.ColourPicker = ColourPickerFromScheme1
        Me.ChtPie1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChtPie1.Location = New System.Drawing.Point(3, 16)
        Me.ChtPie1.Name = "ChtPie1"
        Me.ChtPie1.Size = New System.Drawing.Size(312, 104)
        Me.ChtPie1.TabIndex = 174
        '
        'buildingDomestic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "buildingDomestic"
        Me.Size = New System.Drawing.Size(754, 511)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.DimensionsTab.ResumeLayout(False)
        Me.GroupBoxDimensions.ResumeLayout(False)
        Me.GroupBoxDimensions.PerformLayout()
        CType(Me.StoreyHeightUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StoreysUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SouthWallLengthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EastWallLengthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BuildingTypeTab.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GlazingTab.ResumeLayout(False)
        Me.GroupBoxAirChanges.ResumeLayout(False)
        Me.GroupBoxGlazingRatios.ResumeLayout(False)
        Me.GroupBoxGlazingRatios.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.FabricTab.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBoxThermalBridging.ResumeLayout(False)
        Me.GroupBoxThermalBridging.PerformLayout()
        Me.GroupBoxDoors.ResumeLayout(False)
        Me.GroupBoxGroundFloor.ResumeLayout(False)
        Me.GroupBoxGroundFloor.PerformLayout()
        Me.GroupBoxWalls.ResumeLayout(False)
        Me.GroupBoxWalls.PerformLayout()
        Me.GroupBoxRoof.ResumeLayout(False)
        Me.GroupBoxRoof.PerformLayout()
        Me.LightingTab.ResumeLayout(False)
        Me.GroupBoxLightingSystem.ResumeLayout(False)
        Me.GroupBoxLightingSystem.PerformLayout()
        Me.GroupBoxLightingUse.ResumeLayout(False)
        Me.OptionsTab.ResumeLayout(False)
        Me.GroupBoxElectrical.ResumeLayout(False)
        Me.GroupBoxElectrical.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.SapTab.ResumeLayout(False)
        Me.SapGroupBox.ResumeLayout(False)
        Me.SapGroupBox.PerformLayout()
        Me.GroupBoxPieChart.ResumeLayout(False)
        Me.GroupBoxBalanceGraph.ResumeLayout(False)
        Me.GroupBoxResults.ResumeLayout(False)
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
