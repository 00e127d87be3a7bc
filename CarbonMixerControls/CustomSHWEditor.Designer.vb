<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomSHWEditor
    Inherits CarbonMixerControls.EnergyObjectEditor

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.chtCarbonMixer = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DbEdCostsGroup1 = New CarbonMixerControls.dbEdCostsGroup()
        Me.OutputGroup = New System.Windows.Forms.GroupBox()
        Me.OutputTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.UsageGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UsageUpDown = New System.Windows.Forms.NumericUpDown()
        Me.LitresPerDayLabel1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AnnualRadiationUpDown = New System.Windows.Forms.NumericUpDown()
        Me.OrientationCombo = New System.Windows.Forms.ComboBox()
        Me.IncilnationLabel = New System.Windows.Forms.Label()
        Me.InclinationCombo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AnnualRadiationLabel = New System.Windows.Forms.Label()
        Me.OrientationLabel = New System.Windows.Forms.Label()
        Me.SystemParametersGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SolarDedicatedUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SolarDedicatedLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TotalStorageUpDown = New System.Windows.Forms.NumericUpDown()
        Me.TotalStorageLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HeatLossCoefficientUpDown = New System.Windows.Forms.NumericUpDown()
        Me.HeatLossCoefficientLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ApertureProportionUpDown = New System.Windows.Forms.NumericUpDown()
        Me.GrossAreaUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ZeroLossEfficiencyUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ZeroLossEfficiencyLabel = New System.Windows.Forms.Label()
        Me.ApertureProportionLabel = New System.Windows.Forms.Label()
        Me.GrossAreaLabel = New System.Windows.Forms.Label()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.ProfileTable = New CarbonMixerControls.ProfileTable()
        Me.DbEdBanner = New CarbonMixerControls.dbEdBanner()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.OutputGroup.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.UsageGroupBox.SuspendLayout()
        CType(Me.UsageUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.AnnualRadiationUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SystemParametersGroupBox.SuspendLayout()
        CType(Me.SolarDedicatedUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalStorageUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeatLossCoefficientUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApertureProportionUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrossAreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZeroLossEfficiencyUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(679, 422)
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.C1Sizer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 424)
        Me.Panel1.TabIndex = 2
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.Navy
        Me.C1Sizer1.Controls.Add(Me.chtCarbonMixer)
        Me.C1Sizer1.Controls.Add(Me.Panel3)
        Me.C1Sizer1.Controls.Add(Me.Panel2)
        Me.C1Sizer1.Controls.Add(Me.DbEdBanner)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "5.89622641509434:False:True;29.7169811320755:False:True;26.1792452830189:False:True;33.4905660377358:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "49.1899852724595:False:False;49.0427098674521:False:True;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(679, 424)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 278)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(334, 142)
        Me.chtCarbonMixer.TabIndex = 9
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DbEdCostsGroup1)
        Me.Panel3.Controls.Add(Me.OutputGroup)
        Me.Panel3.Controls.Add(Me.DbEdReferenceGroup1)
        Me.Panel3.Location = New System.Drawing.Point(4, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(334, 241)
        Me.Panel3.TabIndex = 25
        '
        'DbEdCostsGroup1
        '
        Me.DbEdCostsGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DbEdCostsGroup1.EnergyObject = Nothing
        Me.DbEdCostsGroup1.Location = New System.Drawing.Point(0, 98)
        Me.DbEdCostsGroup1.Name = "DbEdCostsGroup1"
        Me.DbEdCostsGroup1.Size = New System.Drawing.Size(334, 94)
        Me.DbEdCostsGroup1.TabIndex = 2
        '
        'OutputGroup
        '
        Me.OutputGroup.Controls.Add(Me.OutputTextBox)
        Me.OutputGroup.Controls.Add(Me.Label8)
        Me.OutputGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.OutputGroup.Location = New System.Drawing.Point(0, 191)
        Me.OutputGroup.Name = "OutputGroup"
        Me.OutputGroup.Size = New System.Drawing.Size(334, 50)
        Me.OutputGroup.TabIndex = 23
        Me.OutputGroup.TabStop = False
        Me.OutputGroup.Text = "Output"
        '
        'OutputTextBox
        '
        Me.OutputTextBox.BackColor = System.Drawing.Color.FromArgb(234, 241, 250)
        Me.OutputTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutputTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputTextBox.Location = New System.Drawing.Point(6, 19)
        Me.OutputTextBox.Name = "OutputTextBox"
        Me.OutputTextBox.ReadOnly = True
        Me.OutputTextBox.Size = New System.Drawing.Size(100, 13)
        Me.OutputTextBox.TabIndex = 1
        Me.OutputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(112, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "kWh/yr"
        '
        'DbEdReferenceGroup1
        '
        Me.DbEdReferenceGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DbEdReferenceGroup1.EnergyObject = Nothing
        Me.DbEdReferenceGroup1.Location = New System.Drawing.Point(0, 0)
        Me.DbEdReferenceGroup1.Name = "DbEdReferenceGroup1"
        Me.DbEdReferenceGroup1.Size = New System.Drawing.Size(334, 98)
        Me.DbEdReferenceGroup1.SuppliersTable = Nothing
        Me.DbEdReferenceGroup1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.C1DockingTab1)
        Me.Panel2.Location = New System.Drawing.Point(342, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(333, 387)
        Me.Panel2.TabIndex = 24
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab1.Location = New System.Drawing.Point(0, 0)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedIndex = 1
        Me.C1DockingTab1.Size = New System.Drawing.Size(333, 387)
        Me.C1DockingTab1.TabIndex = 6
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2007Blue
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.UsageGroupBox)
        Me.C1DockingTabPage1.Controls.Add(Me.GroupBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.SystemParametersGroupBox)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(331, 362)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "Information"
        '
        'UsageGroupBox
        '
        Me.UsageGroupBox.Controls.Add(Me.Label10)
        Me.UsageGroupBox.Controls.Add(Me.UsageUpDown)
        Me.UsageGroupBox.Controls.Add(Me.LitresPerDayLabel1)
        Me.UsageGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UsageGroupBox.Location = New System.Drawing.Point(0, 292)
        Me.UsageGroupBox.Name = "UsageGroupBox"
        Me.UsageGroupBox.Size = New System.Drawing.Size(331, 70)
        Me.UsageGroupBox.TabIndex = 6
        Me.UsageGroupBox.TabStop = False
        Me.UsageGroupBox.Text = "Usage"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(286, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "litres"
        Me.ToolTips.SetToolTip(Me.Label10, "Hot water that is assumed to be taken from this system each day")
        '
        'UsageUpDown
        '
        Me.UsageUpDown.DecimalPlaces = 2
        Me.UsageUpDown.Location = New System.Drawing.Point(139, 19)
        Me.UsageUpDown.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.UsageUpDown.Name = "UsageUpDown"
        Me.UsageUpDown.Size = New System.Drawing.Size(142, 20)
        Me.UsageUpDown.TabIndex = 16
        Me.UsageUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.UsageUpDown, "Hot water that is assumed to be taken from this system each day")
        '
        'LitresPerDayLabel1
        '
        Me.LitresPerDayLabel1.AutoSize = True
        Me.LitresPerDayLabel1.Location = New System.Drawing.Point(8, 22)
        Me.LitresPerDayLabel1.Name = "LitresPerDayLabel1"
        Me.LitresPerDayLabel1.Size = New System.Drawing.Size(70, 13)
        Me.LitresPerDayLabel1.TabIndex = 20
        Me.LitresPerDayLabel1.Text = "Litres per day"
        Me.ToolTips.SetToolTip(Me.LitresPerDayLabel1, "Hot water that is assumed to be taken from this system each day")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AnnualRadiationUpDown)
        Me.GroupBox1.Controls.Add(Me.OrientationCombo)
        Me.GroupBox1.Controls.Add(Me.IncilnationLabel)
        Me.GroupBox1.Controls.Add(Me.InclinationCombo)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.AnnualRadiationLabel)
        Me.GroupBox1.Controls.Add(Me.OrientationLabel)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 192)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 100)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Installation"
        '
        'AnnualRadiationUpDown
        '
        Me.AnnualRadiationUpDown.DecimalPlaces = 2
        Me.AnnualRadiationUpDown.Location = New System.Drawing.Point(139, 70)
        Me.AnnualRadiationUpDown.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.AnnualRadiationUpDown.Name = "AnnualRadiationUpDown"
        Me.AnnualRadiationUpDown.Size = New System.Drawing.Size(142, 20)
        Me.AnnualRadiationUpDown.TabIndex = 29
        Me.AnnualRadiationUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OrientationCombo
        '
        Me.OrientationCombo.FormattingEnabled = True
        Me.OrientationCombo.Items.AddRange(New Object() {"South", "South East/South West", "East/West", "North East/North West", "North"})
        Me.OrientationCombo.Location = New System.Drawing.Point(139, 13)
        Me.OrientationCombo.Name = "OrientationCombo"
        Me.OrientationCombo.Size = New System.Drawing.Size(142, 21)
        Me.OrientationCombo.TabIndex = 25
        Me.ToolTips.SetToolTip(Me.OrientationCombo, "Optimal orientation in the northern hemisphere is due south")
        '
        'IncilnationLabel
        '
        Me.IncilnationLabel.AutoSize = True
        Me.IncilnationLabel.Location = New System.Drawing.Point(8, 44)
        Me.IncilnationLabel.Name = "IncilnationLabel"
        Me.IncilnationLabel.Size = New System.Drawing.Size(55, 13)
        Me.IncilnationLabel.TabIndex = 23
        Me.IncilnationLabel.Text = "Inclination"
        Me.ToolTips.SetToolTip(Me.IncilnationLabel, "Optimum is generally 30-40 depending on latitude and weather")
        '
        'InclinationCombo
        '
        Me.InclinationCombo.FormattingEnabled = True
        Me.InclinationCombo.Items.AddRange(New Object() {"Horizontal", "30 deg", "45 deg", "60 deg", "Vertical"})
        Me.InclinationCombo.Location = New System.Drawing.Point(139, 40)
        Me.InclinationCombo.Name = "InclinationCombo"
        Me.InclinationCombo.Size = New System.Drawing.Size(142, 21)
        Me.InclinationCombo.TabIndex = 6
        Me.ToolTips.SetToolTip(Me.InclinationCombo, "Optimum is generally 30-40 depending on latitude and weather")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(280, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "kWh/m2"
        Me.ToolTips.SetToolTip(Me.Label6, "This will be calculated from a table for the UK or you may choose to input your own value")
        '
        'AnnualRadiationLabel
        '
        Me.AnnualRadiationLabel.AutoSize = True
        Me.AnnualRadiationLabel.Location = New System.Drawing.Point(8, 70)
        Me.AnnualRadiationLabel.Name = "AnnualRadiationLabel"
        Me.AnnualRadiationLabel.Size = New System.Drawing.Size(108, 13)
        Me.AnnualRadiationLabel.TabIndex = 11
        Me.AnnualRadiationLabel.Text = "Annual solar radiation"
        Me.ToolTips.SetToolTip(Me.AnnualRadiationLabel, "This will be calculated from a table for the UK or you may choose to input your own value")
        '
        'OrientationLabel
        '
        Me.OrientationLabel.AutoSize = True
        Me.OrientationLabel.Location = New System.Drawing.Point(8, 21)
        Me.OrientationLabel.Name = "OrientationLabel"
        Me.OrientationLabel.Size = New System.Drawing.Size(58, 13)
        Me.OrientationLabel.TabIndex = 11
        Me.OrientationLabel.Text = "Orientation"
        Me.ToolTips.SetToolTip(Me.OrientationLabel, "Optimal orientation in the northern hemisphere is due south")
        '
        'SystemParametersGroupBox
        '
        Me.SystemParametersGroupBox.Controls.Add(Me.Label7)
        Me.SystemParametersGroupBox.Controls.Add(Me.SolarDedicatedUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.SolarDedicatedLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label5)
        Me.SystemParametersGroupBox.Controls.Add(Me.TotalStorageUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.TotalStorageLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label1)
        Me.SystemParametersGroupBox.Controls.Add(Me.HeatLossCoefficientUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.HeatLossCoefficientLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label3)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label2)
        Me.SystemParametersGroupBox.Controls.Add(Me.ApertureProportionUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.GrossAreaUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ZeroLossEfficiencyUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ZeroLossEfficiencyLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.ApertureProportionLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.GrossAreaLabel)
        Me.SystemParametersGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(331, 192)
        Me.SystemParametersGroupBox.TabIndex = 5
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(286, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "%"
        Me.ToolTips.SetToolTip(Me.Label7, "Proportion of storage that is only heated by the solar system and not the backup boiler. See help for examples")
        '
        'SolarDedicatedUpDown
        '
        Me.SolarDedicatedUpDown.DecimalPlaces = 2
        Me.SolarDedicatedUpDown.Location = New System.Drawing.Point(139, 168)
        Me.SolarDedicatedUpDown.Name = "SolarDedicatedUpDown"
        Me.SolarDedicatedUpDown.Size = New System.Drawing.Size(142, 20)
        Me.SolarDedicatedUpDown.TabIndex = 18
        Me.SolarDedicatedUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.SolarDedicatedUpDown, "Proportion of storage that is only heated by the solar system and not the backup boiler. See help for examples")
        '
        'SolarDedicatedLabel
        '
        Me.SolarDedicatedLabel.AutoSize = True
        Me.SolarDedicatedLabel.Location = New System.Drawing.Point(8, 170)
        Me.SolarDedicatedLabel.Name = "SolarDedicatedLabel"
        Me.SolarDedicatedLabel.Size = New System.Drawing.Size(122, 13)
        Me.SolarDedicatedLabel.TabIndex = 17
        Me.SolarDedicatedLabel.Text = "of which solar dedicated"
        Me.ToolTips.SetToolTip(Me.SolarDedicatedLabel, "Proportion of storage that is only heated by the solar system and not the backup boiler. See help for examples")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(286, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "litres"
        Me.ToolTips.SetToolTip(Me.Label5, "Total storage that can be used for solar hot water (that can also be heated by boiler). See examples in help.")
        '
        'TotalStorageUpDown
        '
        Me.TotalStorageUpDown.DecimalPlaces = 2
        Me.TotalStorageUpDown.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TotalStorageUpDown.Location = New System.Drawing.Point(139, 142)
        Me.TotalStorageUpDown.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.TotalStorageUpDown.Name = "TotalStorageUpDown"
        Me.TotalStorageUpDown.Size = New System.Drawing.Size(142, 20)
        Me.TotalStorageUpDown.TabIndex = 15
        Me.TotalStorageUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.TotalStorageUpDown, "Total storage that can be used for solar hot water (that can also be heated by boiler). See examples in help.")
        '
        'TotalStorageLabel
        '
        Me.TotalStorageLabel.AutoSize = True
        Me.TotalStorageLabel.Location = New System.Drawing.Point(8, 144)
        Me.TotalStorageLabel.Name = "TotalStorageLabel"
        Me.TotalStorageLabel.Size = New System.Drawing.Size(114, 13)
        Me.TotalStorageLabel.TabIndex = 14
        Me.TotalStorageLabel.Text = "Total available storage"
        Me.ToolTips.SetToolTip(Me.TotalStorageLabel, "Total storage that can be used for solar hot water (that can also be heated by boiler). See examples in help.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(282, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = " W/m2K"
        Me.ToolTips.SetToolTip(Me.Label1, "Measure of the heat losses before captured heat has been stored. Small is good. Typical values: Evacuated tube 3; flat plate glazed 6; unglazed 20")
        '
        'HeatLossCoefficientUpDown
        '
        Me.HeatLossCoefficientUpDown.DecimalPlaces = 2
        Me.HeatLossCoefficientUpDown.Location = New System.Drawing.Point(139, 107)
        Me.HeatLossCoefficientUpDown.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.HeatLossCoefficientUpDown.Name = "HeatLossCoefficientUpDown"
        Me.HeatLossCoefficientUpDown.Size = New System.Drawing.Size(142, 20)
        Me.HeatLossCoefficientUpDown.TabIndex = 12
        Me.HeatLossCoefficientUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.HeatLossCoefficientUpDown, "Measure of the heat losses before captured heat has been stored. Small is good. Typical values: Evacuated tube 3; flat plate glazed 6; unglazed 20")
        '
        'HeatLossCoefficientLabel
        '
        Me.HeatLossCoefficientLabel.AutoSize = True
        Me.HeatLossCoefficientLabel.Location = New System.Drawing.Point(8, 109)
        Me.HeatLossCoefficientLabel.Name = "HeatLossCoefficientLabel"
        Me.HeatLossCoefficientLabel.Size = New System.Drawing.Size(103, 13)
        Me.HeatLossCoefficientLabel.TabIndex = 11
        Me.HeatLossCoefficientLabel.Text = "Heat loss coefficient"
        Me.ToolTips.SetToolTip(Me.HeatLossCoefficientLabel, "Measure of the heat losses before captured heat has been stored. Small is good. Typical values: Evacuated tube 3; flat plate glazed 6; unglazed 20")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(286, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "%"
        Me.ToolTips.SetToolTip(Me.Label3, "Percentage of the gross area that absorbs heat from the sun. Typically: Evacuated tube 72%; Flat plate glazed 90%; Unglazed 100%")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "m2"
        Me.ToolTips.SetToolTip(Me.Label2, "Specify area that the collector will occupy on the roof")
        '
        'ApertureProportionUpDown
        '
        Me.ApertureProportionUpDown.DecimalPlaces = 2
        Me.ApertureProportionUpDown.Location = New System.Drawing.Point(139, 42)
        Me.ApertureProportionUpDown.Name = "ApertureProportionUpDown"
        Me.ApertureProportionUpDown.Size = New System.Drawing.Size(142, 20)
        Me.ApertureProportionUpDown.TabIndex = 7
        Me.ApertureProportionUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.ApertureProportionUpDown, "Percentage of the gross area that absorbs heat from the sun. Typically: Evacuated tube 72%; Flat plate glazed 90%; Unglazed 100%")
        '
        'GrossAreaUpDown
        '
        Me.GrossAreaUpDown.DecimalPlaces = 2
        Me.GrossAreaUpDown.Location = New System.Drawing.Point(139, 16)
        Me.GrossAreaUpDown.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.GrossAreaUpDown.Name = "GrossAreaUpDown"
        Me.GrossAreaUpDown.Size = New System.Drawing.Size(142, 20)
        Me.GrossAreaUpDown.TabIndex = 6
        Me.GrossAreaUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.GrossAreaUpDown, "Specify area that the collector will occupy on the roof")
        '
        'ZeroLossEfficiencyUpDown
        '
        Me.ZeroLossEfficiencyUpDown.DecimalPlaces = 2
        Me.ZeroLossEfficiencyUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.ZeroLossEfficiencyUpDown.Location = New System.Drawing.Point(139, 82)
        Me.ZeroLossEfficiencyUpDown.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ZeroLossEfficiencyUpDown.Name = "ZeroLossEfficiencyUpDown"
        Me.ZeroLossEfficiencyUpDown.Size = New System.Drawing.Size(142, 20)
        Me.ZeroLossEfficiencyUpDown.TabIndex = 5
        Me.ZeroLossEfficiencyUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.ZeroLossEfficiencyUpDown, "Efficiency of collector capturing heat from sun. Typically:  Evacuated tube 0.6; Flat plate glazed 0.75; Unglazed 0.9")
        Me.ZeroLossEfficiencyUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ZeroLossEfficiencyLabel
        '
        Me.ZeroLossEfficiencyLabel.AutoSize = True
        Me.ZeroLossEfficiencyLabel.Location = New System.Drawing.Point(8, 84)
        Me.ZeroLossEfficiencyLabel.Name = "ZeroLossEfficiencyLabel"
        Me.ZeroLossEfficiencyLabel.Size = New System.Drawing.Size(113, 13)
        Me.ZeroLossEfficiencyLabel.TabIndex = 2
        Me.ZeroLossEfficiencyLabel.Text = "Zero loss efficiency n0"
        Me.ToolTips.SetToolTip(Me.ZeroLossEfficiencyLabel, "Efficiency of collector capturing heat from sun. Typically:  Evacuated tube 0.6; Flat plate glazed 0.75; Unglazed 0.9")
        '
        'ApertureProportionLabel
        '
        Me.ApertureProportionLabel.AutoSize = True
        Me.ApertureProportionLabel.Location = New System.Drawing.Point(8, 44)
        Me.ApertureProportionLabel.Name = "ApertureProportionLabel"
        Me.ApertureProportionLabel.Size = New System.Drawing.Size(99, 13)
        Me.ApertureProportionLabel.TabIndex = 1
        Me.ApertureProportionLabel.Text = "of which aperture is"
        Me.ToolTips.SetToolTip(Me.ApertureProportionLabel, "Percentage of the gross area that absorbs heat from the sun. Typically: Evacuated tube 72%; Flat plate glazed 90%; Unglazed 100%")
        '
        'GrossAreaLabel
        '
        Me.GrossAreaLabel.AutoSize = True
        Me.GrossAreaLabel.Location = New System.Drawing.Point(8, 18)
        Me.GrossAreaLabel.Name = "GrossAreaLabel"
        Me.GrossAreaLabel.Size = New System.Drawing.Size(59, 13)
        Me.GrossAreaLabel.TabIndex = 0
        Me.GrossAreaLabel.Text = "Gross Area"
        Me.ToolTips.SetToolTip(Me.GrossAreaLabel, "Specify area that the collector will occupy on the roof")
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.ProfileTable)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(331, 362)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "Output"
        '
        'ProfileTable
        '
        Me.ProfileTable.DemandDriven = False
        Me.ProfileTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProfileTable.EnergyObject = Nothing
        Me.ProfileTable.ForcePositiveValues = False
        Me.ProfileTable.Location = New System.Drawing.Point(0, 0)
        Me.ProfileTable.Name = "ProfileTable"
        Me.ProfileTable.ShowBalance = False
        Me.ProfileTable.ShowTotals = False
        Me.ProfileTable.Size = New System.Drawing.Size(331, 362)
        Me.ProfileTable.TabIndex = 4
        Me.ProfileTable.Units = "kWh"
        '
        'DbEdBanner
        '
        Me.DbEdBanner.AllowSave = True
        Me.DbEdBanner.EditorName = Nothing
        Me.DbEdBanner.EnergyObjectName = Nothing
        Me.DbEdBanner.Location = New System.Drawing.Point(4, 4)
        Me.DbEdBanner.Name = "DbEdBanner"
        Me.DbEdBanner.Size = New System.Drawing.Size(671, 25)
        Me.DbEdBanner.TabIndex = 0
        '
        'CustomSHWEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(234, 241, 250)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "CustomSHWEditor"
        Me.Size = New System.Drawing.Size(679, 424)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.OutputGroup.ResumeLayout(False)
        Me.OutputGroup.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.UsageGroupBox.ResumeLayout(False)
        Me.UsageGroupBox.PerformLayout()
        CType(Me.UsageUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.AnnualRadiationUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SystemParametersGroupBox.ResumeLayout(False)
        Me.SystemParametersGroupBox.PerformLayout()
        CType(Me.SolarDedicatedUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalStorageUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeatLossCoefficientUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApertureProportionUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrossAreaUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZeroLossEfficiencyUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As CarbonMixerControls.dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As CarbonMixerControls.dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As CarbonMixerControls.dbEdReferenceGroup
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents OutputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OutputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chtCarbonMixer As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents ProfileTable As CarbonMixerControls.ProfileTable
    Friend WithEvents UsageGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents UsageUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LitresPerDayLabel1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AnnualRadiationUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents OrientationCombo As System.Windows.Forms.ComboBox
    Friend WithEvents IncilnationLabel As System.Windows.Forms.Label
    Friend WithEvents InclinationCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AnnualRadiationLabel As System.Windows.Forms.Label
    Friend WithEvents OrientationLabel As System.Windows.Forms.Label
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SolarDedicatedUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SolarDedicatedLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TotalStorageUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TotalStorageLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HeatLossCoefficientUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HeatLossCoefficientLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ApertureProportionUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents GrossAreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ZeroLossEfficiencyUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ZeroLossEfficiencyLabel As System.Windows.Forms.Label
    Friend WithEvents ApertureProportionLabel As System.Windows.Forms.Label
    Friend WithEvents GrossAreaLabel As System.Windows.Forms.Label
End Class
