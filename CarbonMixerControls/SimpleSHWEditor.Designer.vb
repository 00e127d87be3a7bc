<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SimpleSHWEditor
      Inherits CarbonMixerControls.EnergyObjectEditor

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Me.Panel1 = New System.Windows.Forms.Panel
      Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
      Me.chtCarbonMixer = New CarbonMixerControls.chtCarbonMixerStdControls
      Me.Panel3 = New System.Windows.Forms.Panel
      Me.DbEdCostsGroup1 = New CarbonMixerControls.dbEdCostsGroup
      Me.OutputGroup = New System.Windows.Forms.GroupBox
      Me.PercentRequirementMetTextBox = New System.Windows.Forms.TextBox
      Me.Label11 = New System.Windows.Forms.Label
      Me.OutputPerM2TextBox = New System.Windows.Forms.TextBox
      Me.OutputTextBox = New System.Windows.Forms.TextBox
      Me.OutputPerM2Label = New System.Windows.Forms.Label
      Me.Label8 = New System.Windows.Forms.Label
      Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup
      Me.Panel2 = New System.Windows.Forms.Panel
      Me.UsageGroupBox = New System.Windows.Forms.GroupBox
      Me.UsageTextBox = New System.Windows.Forms.TextBox
      Me.Label10 = New System.Windows.Forms.Label
      Me.UsageParameterUpDown = New System.Windows.Forms.NumericUpDown
      Me.LitresPerDayLabel1 = New System.Windows.Forms.Label
      Me.UsageTypeCombo = New System.Windows.Forms.ComboBox
      Me.GroupBox1 = New System.Windows.Forms.GroupBox
      Me.AnnualRadiationUpDown = New System.Windows.Forms.NumericUpDown
      Me.OvershadingCombo = New System.Windows.Forms.ComboBox
      Me.CalculateRadiationCheckBox = New System.Windows.Forms.CheckBox
      Me.OrientationCombo = New System.Windows.Forms.ComboBox
      Me.Label9 = New System.Windows.Forms.Label
      Me.IncilnationLabel = New System.Windows.Forms.Label
      Me.InclinationCombo = New System.Windows.Forms.ComboBox
      Me.AvailableRadiationTextBox = New System.Windows.Forms.TextBox
      Me.AvailableRadiationLabel = New System.Windows.Forms.Label
      Me.OvershadingLabel = New System.Windows.Forms.Label
      Me.CalculateRadiationLabel = New System.Windows.Forms.Label
      Me.Label6 = New System.Windows.Forms.Label
      Me.AnnualRadiationLabel = New System.Windows.Forms.Label
      Me.OrientationLabel = New System.Windows.Forms.Label
      Me.SystemParametersGroupBox = New System.Windows.Forms.GroupBox
      Me.Label7 = New System.Windows.Forms.Label
      Me.SolarDedicatedUpDown = New System.Windows.Forms.NumericUpDown
      Me.SolarDedicatedLabel = New System.Windows.Forms.Label
      Me.Label5 = New System.Windows.Forms.Label
      Me.TotalStorageUpDown = New System.Windows.Forms.NumericUpDown
      Me.TotalStorageLabel = New System.Windows.Forms.Label
      Me.Label1 = New System.Windows.Forms.Label
      Me.HeatLossCoefficientUpDown = New System.Windows.Forms.NumericUpDown
      Me.HeatLossCoefficientLabel = New System.Windows.Forms.Label
      Me.Label3 = New System.Windows.Forms.Label
      Me.Label2 = New System.Windows.Forms.Label
      Me.ApertureProportionUpDown = New System.Windows.Forms.NumericUpDown
      Me.GrossAreaUpDown = New System.Windows.Forms.NumericUpDown
      Me.ZeroLossEfficiencyUpDown = New System.Windows.Forms.NumericUpDown
      Me.ZeroLossEfficiencyLabel = New System.Windows.Forms.Label
      Me.ApertureProportionLabel = New System.Windows.Forms.Label
      Me.GrossAreaLabel = New System.Windows.Forms.Label
      Me.DbEdBanner = New CarbonMixerControls.dbEdBanner
      Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
      Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
      Me.Panel1.SuspendLayout()
      CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.C1Sizer1.SuspendLayout()
      Me.Panel3.SuspendLayout()
      Me.OutputGroup.SuspendLayout()
      Me.Panel2.SuspendLayout()
      Me.UsageGroupBox.SuspendLayout()
      CType(Me.UsageParameterUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.GroupBox1.SuspendLayout()
      CType(Me.AnnualRadiationUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SystemParametersGroupBox.SuspendLayout()
      CType(Me.SolarDedicatedUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.TotalStorageUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.HeatLossCoefficientUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.ApertureProportionUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.GrossAreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.ZeroLossEfficiencyUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'Panel1
      '
      Me.Panel1.AutoScroll = True
      Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(679, 478)
      Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
      Me.Panel1.Controls.Add(Me.C1Sizer1)
      Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.Panel1.Location = New System.Drawing.Point(0, 0)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(679, 478)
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
      Me.C1Sizer1.GridDefinition = "5.23012552301255:False:True;26.3598326359833:False:True;29.0794979079498:False:Tr" & _
          "ue;35.1464435146444:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "49.1899852724595:False:False;49.0427098674521:Fa" & _
          "lse:True;"
      Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
      Me.C1Sizer1.Name = "C1Sizer1"
      Me.C1Sizer1.Size = New System.Drawing.Size(679, 478)
      Me.C1Sizer1.TabIndex = 0
      Me.C1Sizer1.Text = "C1Sizer1"
      '
      'chtCarbonMixer
      '
      Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 306)
      Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
      Me.chtCarbonMixer.Name = "chtCarbonMixer"
      Me.chtCarbonMixer.Size = New System.Drawing.Size(334, 168)
      Me.chtCarbonMixer.TabIndex = 9
      '
      'Panel3
      '
      Me.Panel3.Controls.Add(Me.DbEdCostsGroup1)
      Me.Panel3.Controls.Add(Me.OutputGroup)
      Me.Panel3.Controls.Add(Me.DbEdReferenceGroup1)
      Me.Panel3.Location = New System.Drawing.Point(4, 33)
      Me.Panel3.Name = "Panel3"
      Me.Panel3.Size = New System.Drawing.Size(334, 269)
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
      Me.OutputGroup.Controls.Add(Me.PercentRequirementMetTextBox)
      Me.OutputGroup.Controls.Add(Me.Label11)
      Me.OutputGroup.Controls.Add(Me.OutputPerM2TextBox)
      Me.OutputGroup.Controls.Add(Me.OutputTextBox)
      Me.OutputGroup.Controls.Add(Me.OutputPerM2Label)
      Me.OutputGroup.Controls.Add(Me.Label8)
      Me.OutputGroup.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.OutputGroup.Location = New System.Drawing.Point(0, 192)
      Me.OutputGroup.Name = "OutputGroup"
      Me.OutputGroup.Size = New System.Drawing.Size(334, 77)
      Me.OutputGroup.TabIndex = 23
      Me.OutputGroup.TabStop = False
      Me.OutputGroup.Text = "Output"
      '
      'PercentRequirementMetTextBox
      '
      Me.PercentRequirementMetTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
      Me.PercentRequirementMetTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.PercentRequirementMetTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.PercentRequirementMetTextBox.Location = New System.Drawing.Point(7, 53)
      Me.PercentRequirementMetTextBox.Name = "PercentRequirementMetTextBox"
      Me.PercentRequirementMetTextBox.ReadOnly = True
      Me.PercentRequirementMetTextBox.Size = New System.Drawing.Size(100, 13)
      Me.PercentRequirementMetTextBox.TabIndex = 3
      Me.PercentRequirementMetTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'Label11
      '
      Me.Label11.AutoSize = True
      Me.Label11.Location = New System.Drawing.Point(112, 53)
      Me.Label11.Name = "Label11"
      Me.Label11.Size = New System.Drawing.Size(98, 13)
      Me.Label11.TabIndex = 2
      Me.Label11.Text = "% Requirement met"
      '
      'OutputPerM2TextBox
      '
      Me.OutputPerM2TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
      Me.OutputPerM2TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.OutputPerM2TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.OutputPerM2TextBox.Location = New System.Drawing.Point(7, 37)
      Me.OutputPerM2TextBox.Name = "OutputPerM2TextBox"
      Me.OutputPerM2TextBox.ReadOnly = True
      Me.OutputPerM2TextBox.Size = New System.Drawing.Size(100, 13)
      Me.OutputPerM2TextBox.TabIndex = 1
      Me.OutputPerM2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'OutputTextBox
      '
      Me.OutputTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
      Me.OutputTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.OutputTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.OutputTextBox.Location = New System.Drawing.Point(6, 19)
      Me.OutputTextBox.Name = "OutputTextBox"
      Me.OutputTextBox.ReadOnly = True
      Me.OutputTextBox.Size = New System.Drawing.Size(100, 13)
      Me.OutputTextBox.TabIndex = 1
      Me.OutputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'OutputPerM2Label
      '
      Me.OutputPerM2Label.AutoSize = True
      Me.OutputPerM2Label.Location = New System.Drawing.Point(112, 37)
      Me.OutputPerM2Label.Name = "OutputPerM2Label"
      Me.OutputPerM2Label.Size = New System.Drawing.Size(62, 13)
      Me.OutputPerM2Label.TabIndex = 0
      Me.OutputPerM2Label.Text = "kWh/yr/m2"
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
      Me.Panel2.Controls.Add(Me.UsageGroupBox)
      Me.Panel2.Controls.Add(Me.GroupBox1)
      Me.Panel2.Controls.Add(Me.SystemParametersGroupBox)
      Me.Panel2.Location = New System.Drawing.Point(342, 33)
      Me.Panel2.Name = "Panel2"
      Me.Panel2.Size = New System.Drawing.Size(333, 441)
      Me.Panel2.TabIndex = 24
      '
      'UsageGroupBox
      '
      Me.UsageGroupBox.Controls.Add(Me.UsageTextBox)
      Me.UsageGroupBox.Controls.Add(Me.Label10)
      Me.UsageGroupBox.Controls.Add(Me.UsageParameterUpDown)
      Me.UsageGroupBox.Controls.Add(Me.LitresPerDayLabel1)
      Me.UsageGroupBox.Controls.Add(Me.UsageTypeCombo)
      Me.UsageGroupBox.Dock = System.Windows.Forms.DockStyle.Top
      Me.UsageGroupBox.Location = New System.Drawing.Point(0, 364)
      Me.UsageGroupBox.Name = "UsageGroupBox"
      Me.UsageGroupBox.Size = New System.Drawing.Size(333, 77)
      Me.UsageGroupBox.TabIndex = 3
      Me.UsageGroupBox.TabStop = False
      Me.UsageGroupBox.Text = "Usage"
      '
      'UsageTextBox
      '
      Me.UsageTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
      Me.UsageTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.UsageTextBox.Location = New System.Drawing.Point(139, 47)
      Me.UsageTextBox.Name = "UsageTextBox"
      Me.UsageTextBox.ReadOnly = True
      Me.UsageTextBox.Size = New System.Drawing.Size(142, 13)
      Me.UsageTextBox.TabIndex = 23
      Me.UsageTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me.ToolTips.SetToolTip(Me.UsageTextBox, "Hot water that is assumed to be taken from this system each day")
      '
      'Label10
      '
      Me.Label10.AutoSize = True
      Me.Label10.Location = New System.Drawing.Point(286, 47)
      Me.Label10.Name = "Label10"
      Me.Label10.Size = New System.Drawing.Size(9, 13)
      Me.Label10.TabIndex = 22
      Me.Label10.Text = "l"
      Me.ToolTips.SetToolTip(Me.Label10, "Hot water that is assumed to be taken from this system each day")
      '
      'UsageParameterUpDown
      '
      Me.UsageParameterUpDown.DecimalPlaces = 2
      Me.UsageParameterUpDown.Location = New System.Drawing.Point(139, 19)
      Me.UsageParameterUpDown.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
      Me.UsageParameterUpDown.Name = "UsageParameterUpDown"
      Me.UsageParameterUpDown.Size = New System.Drawing.Size(142, 20)
      Me.UsageParameterUpDown.TabIndex = 16
      Me.UsageParameterUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me.ToolTips.SetToolTip(Me.UsageParameterUpDown, "Value from which the usage of hot water each day will be calculated. Calculation " & _
              "will depend on what you choose this number to represent")
      '
      'LitresPerDayLabel1
      '
      Me.LitresPerDayLabel1.AutoSize = True
      Me.LitresPerDayLabel1.Location = New System.Drawing.Point(8, 47)
      Me.LitresPerDayLabel1.Name = "LitresPerDayLabel1"
      Me.LitresPerDayLabel1.Size = New System.Drawing.Size(70, 13)
      Me.LitresPerDayLabel1.TabIndex = 20
      Me.LitresPerDayLabel1.Text = "Litres per day"
      Me.ToolTips.SetToolTip(Me.LitresPerDayLabel1, "Hot water that is assumed to be taken from this system each day")
      '
      'UsageTypeCombo
      '
      Me.UsageTypeCombo.FormattingEnabled = True
      Me.UsageTypeCombo.Items.AddRange(New Object() {"Domestic floor area (m2)", "Number of people", "Hot water usage (l/day)"})
      Me.UsageTypeCombo.Location = New System.Drawing.Point(9, 19)
      Me.UsageTypeCombo.Name = "UsageTypeCombo"
      Me.UsageTypeCombo.Size = New System.Drawing.Size(121, 21)
      Me.UsageTypeCombo.TabIndex = 0
      Me.ToolTips.SetToolTip(Me.UsageTypeCombo, "Usage can be calculated based on size of a house, or number of people in a dwelli" & _
              "ng, or entered directly for non-domestic applications")
      '
      'GroupBox1
      '
      Me.GroupBox1.Controls.Add(Me.AnnualRadiationUpDown)
      Me.GroupBox1.Controls.Add(Me.OvershadingCombo)
      Me.GroupBox1.Controls.Add(Me.CalculateRadiationCheckBox)
      Me.GroupBox1.Controls.Add(Me.OrientationCombo)
      Me.GroupBox1.Controls.Add(Me.Label9)
      Me.GroupBox1.Controls.Add(Me.IncilnationLabel)
      Me.GroupBox1.Controls.Add(Me.InclinationCombo)
      Me.GroupBox1.Controls.Add(Me.AvailableRadiationTextBox)
      Me.GroupBox1.Controls.Add(Me.AvailableRadiationLabel)
      Me.GroupBox1.Controls.Add(Me.OvershadingLabel)
      Me.GroupBox1.Controls.Add(Me.CalculateRadiationLabel)
      Me.GroupBox1.Controls.Add(Me.Label6)
      Me.GroupBox1.Controls.Add(Me.AnnualRadiationLabel)
      Me.GroupBox1.Controls.Add(Me.OrientationLabel)
      Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
      Me.GroupBox1.Location = New System.Drawing.Point(0, 192)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(333, 172)
      Me.GroupBox1.TabIndex = 4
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
      Me.ToolTips.SetToolTip(Me.AnnualRadiationUpDown, "This will be calculated from a table for the UK or you may choose to input your o" & _
              "wn value")
      '
      'OvershadingCombo
      '
      Me.OvershadingCombo.FormattingEnabled = True
      Me.OvershadingCombo.Items.AddRange(New Object() {"Heavy (> 80%)", "Significant (60% - 80%)", "Modest (20% - 60%)", "None or very little (< 20%)"})
      Me.OvershadingCombo.Location = New System.Drawing.Point(139, 116)
      Me.OvershadingCombo.Name = "OvershadingCombo"
      Me.OvershadingCombo.Size = New System.Drawing.Size(142, 21)
      Me.OvershadingCombo.TabIndex = 28
      Me.ToolTips.SetToolTip(Me.OvershadingCombo, "Select overshading based on % of sky blocked by obstacles")
      '
      'CalculateRadiationCheckBox
      '
      Me.CalculateRadiationCheckBox.AutoSize = True
      Me.CalculateRadiationCheckBox.Location = New System.Drawing.Point(266, 96)
      Me.CalculateRadiationCheckBox.Name = "CalculateRadiationCheckBox"
      Me.CalculateRadiationCheckBox.Size = New System.Drawing.Size(15, 14)
      Me.CalculateRadiationCheckBox.TabIndex = 27
      Me.ToolTips.SetToolTip(Me.CalculateRadiationCheckBox, "If you wish to enter your own value for annual radiation untick this box")
      Me.CalculateRadiationCheckBox.UseVisualStyleBackColor = True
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
      'Label9
      '
      Me.Label9.AutoSize = True
      Me.Label9.Location = New System.Drawing.Point(290, 147)
      Me.Label9.Name = "Label9"
      Me.Label9.Size = New System.Drawing.Size(15, 13)
      Me.Label9.TabIndex = 24
      Me.Label9.Text = "%"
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
      'AvailableRadiationTextBox
      '
      Me.AvailableRadiationTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
      Me.AvailableRadiationTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.AvailableRadiationTextBox.Location = New System.Drawing.Point(139, 146)
      Me.AvailableRadiationTextBox.Name = "AvailableRadiationTextBox"
      Me.AvailableRadiationTextBox.ReadOnly = True
      Me.AvailableRadiationTextBox.Size = New System.Drawing.Size(142, 13)
      Me.AvailableRadiationTextBox.TabIndex = 22
      Me.AvailableRadiationTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'AvailableRadiationLabel
      '
      Me.AvailableRadiationLabel.AutoSize = True
      Me.AvailableRadiationLabel.Location = New System.Drawing.Point(8, 146)
      Me.AvailableRadiationLabel.Name = "AvailableRadiationLabel"
      Me.AvailableRadiationLabel.Size = New System.Drawing.Size(118, 13)
      Me.AvailableRadiationLabel.TabIndex = 21
      Me.AvailableRadiationLabel.Text = "Available solar radiation"
      '
      'OvershadingLabel
      '
      Me.OvershadingLabel.AutoSize = True
      Me.OvershadingLabel.Location = New System.Drawing.Point(8, 116)
      Me.OvershadingLabel.Name = "OvershadingLabel"
      Me.OvershadingLabel.Size = New System.Drawing.Size(67, 13)
      Me.OvershadingLabel.TabIndex = 16
      Me.OvershadingLabel.Text = "Overshading"
      Me.ToolTips.SetToolTip(Me.OvershadingLabel, "Select overshading based on % of sky blocked by obstacles")
      '
      'CalculateRadiationLabel
      '
      Me.CalculateRadiationLabel.AutoSize = True
      Me.CalculateRadiationLabel.Location = New System.Drawing.Point(8, 96)
      Me.CalculateRadiationLabel.Name = "CalculateRadiationLabel"
      Me.CalculateRadiationLabel.Size = New System.Drawing.Size(161, 13)
      Me.CalculateRadiationLabel.TabIndex = 14
      Me.CalculateRadiationLabel.Text = "Calculate radiation from UK table"
      Me.ToolTips.SetToolTip(Me.CalculateRadiationLabel, "If you wish to enter your own value for annual radiation untick this box")
      '
      'Label6
      '
      Me.Label6.AutoSize = True
      Me.Label6.Location = New System.Drawing.Point(282, 73)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(49, 13)
      Me.Label6.TabIndex = 13
      Me.Label6.Text = "kWh/m2"
      Me.ToolTips.SetToolTip(Me.Label6, "Height above effective ground level. Effective ground level is roof height, tree" & _
              " top height or the ground iteself depending on what is obstructing the wind")
      '
      'AnnualRadiationLabel
      '
      Me.AnnualRadiationLabel.AutoSize = True
      Me.AnnualRadiationLabel.Location = New System.Drawing.Point(8, 70)
      Me.AnnualRadiationLabel.Name = "AnnualRadiationLabel"
      Me.AnnualRadiationLabel.Size = New System.Drawing.Size(108, 13)
      Me.AnnualRadiationLabel.TabIndex = 11
      Me.AnnualRadiationLabel.Text = "Annual solar radiation"
      Me.ToolTips.SetToolTip(Me.AnnualRadiationLabel, "This will be calculated from a table for the UK or you may choose to input your o" & _
              "wn value")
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
      Me.SystemParametersGroupBox.Size = New System.Drawing.Size(333, 192)
      Me.SystemParametersGroupBox.TabIndex = 3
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
      Me.ToolTips.SetToolTip(Me.Label7, "Proportion of storage that is only heated by the solar system and not the backup" & _
              " boiler. See help for examples")
      '
      'SolarDedicatedUpDown
      '
      Me.SolarDedicatedUpDown.DecimalPlaces = 2
      Me.SolarDedicatedUpDown.Location = New System.Drawing.Point(139, 168)
      Me.SolarDedicatedUpDown.Name = "SolarDedicatedUpDown"
      Me.SolarDedicatedUpDown.Size = New System.Drawing.Size(142, 20)
      Me.SolarDedicatedUpDown.TabIndex = 18
      Me.SolarDedicatedUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me.ToolTips.SetToolTip(Me.SolarDedicatedUpDown, "Proportion of storage that is only heated by the solar system and not the backup" & _
              " boiler. See help for examples")
      '
      'SolarDedicatedLabel
      '
      Me.SolarDedicatedLabel.AutoSize = True
      Me.SolarDedicatedLabel.Location = New System.Drawing.Point(8, 170)
      Me.SolarDedicatedLabel.Name = "SolarDedicatedLabel"
      Me.SolarDedicatedLabel.Size = New System.Drawing.Size(122, 13)
      Me.SolarDedicatedLabel.TabIndex = 17
      Me.SolarDedicatedLabel.Text = "of which solar dedicated"
      Me.ToolTips.SetToolTip(Me.SolarDedicatedLabel, "Proportion of storage that is only heated by the solar system and not the backup" & _
              " boiler. See help for examples")
      '
      'Label5
      '
      Me.Label5.AutoSize = True
      Me.Label5.Location = New System.Drawing.Point(286, 144)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(9, 13)
      Me.Label5.TabIndex = 16
      Me.Label5.Text = "l"
      Me.ToolTips.SetToolTip(Me.Label5, "Total storage that can be used for solar hot water (that can also be heated by b" & _
              "oiler). See examples in help.")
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
      Me.ToolTips.SetToolTip(Me.TotalStorageUpDown, "Total storage that can be used for solar hot water (that can also be heated by bo" & _
              "iler). See examples in help.")
      '
      'TotalStorageLabel
      '
      Me.TotalStorageLabel.AutoSize = True
      Me.TotalStorageLabel.Location = New System.Drawing.Point(8, 144)
      Me.TotalStorageLabel.Name = "TotalStorageLabel"
      Me.TotalStorageLabel.Size = New System.Drawing.Size(114, 13)
      Me.TotalStorageLabel.TabIndex = 14
      Me.TotalStorageLabel.Text = "Total available storage"
      Me.ToolTips.SetToolTip(Me.TotalStorageLabel, "Total storage that can be used for solar hot water (that can also be heated by bo" & _
              "iler). See examples in help.")
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Location = New System.Drawing.Point(282, 109)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(47, 13)
      Me.Label1.TabIndex = 13
      Me.Label1.Text = " W/m2K"
      Me.ToolTips.SetToolTip(Me.Label1, "Measure of the heat losses before captured heat has been stored. Small is good. T" & _
              "ypical values: Evacuated tube 3; flat plate glazed 6; unglazed 20")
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
      Me.ToolTips.SetToolTip(Me.HeatLossCoefficientUpDown, "Measure of the heat losses before captured heat has been stored. Small is good. T" & _
              "ypical values: Evacuated tube 3; flat plate glazed 6; unglazed 20")
      '
      'HeatLossCoefficientLabel
      '
      Me.HeatLossCoefficientLabel.AutoSize = True
      Me.HeatLossCoefficientLabel.Location = New System.Drawing.Point(8, 109)
      Me.HeatLossCoefficientLabel.Name = "HeatLossCoefficientLabel"
      Me.HeatLossCoefficientLabel.Size = New System.Drawing.Size(103, 13)
      Me.HeatLossCoefficientLabel.TabIndex = 11
      Me.HeatLossCoefficientLabel.Text = "Heat loss coefficient"
      Me.ToolTips.SetToolTip(Me.HeatLossCoefficientLabel, "Measure of the heat losses before captured heat has been stored. Small is good. T" & _
              "ypical values: Evacuated tube 3; flat plate glazed 6; unglazed 20")
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Location = New System.Drawing.Point(286, 44)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(15, 13)
      Me.Label3.TabIndex = 9
      Me.Label3.Text = "%"
      Me.ToolTips.SetToolTip(Me.Label3, "Percentage of the gross area that absorbs heat from the sun. Typically: Evacuate" & _
              "d tube 72%; Flat plate glazed 90%; Unglazed 100%")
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
      Me.ToolTips.SetToolTip(Me.ApertureProportionUpDown, "Percentage of the gross area that absorbs heat from the sun. Typically: Evacuate" & _
              "d tube 72%; Flat plate glazed 90%; Unglazed 100%")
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
      Me.ZeroLossEfficiencyUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 131072})
      Me.ZeroLossEfficiencyUpDown.Name = "ZeroLossEfficiencyUpDown"
      Me.ZeroLossEfficiencyUpDown.Size = New System.Drawing.Size(142, 20)
      Me.ZeroLossEfficiencyUpDown.TabIndex = 5
      Me.ZeroLossEfficiencyUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me.ToolTips.SetToolTip(Me.ZeroLossEfficiencyUpDown, "Efficiency of collector capturing heat from sun. Typically:  Evacuated tube 0.6; " & _
              "Flat plate glazed 0.75; Unglazed 0.9")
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
      Me.ToolTips.SetToolTip(Me.ZeroLossEfficiencyLabel, "Efficiency of collector capturing heat from sun. Typically:  Evacuated tube 0.6; " & _
              "Flat plate glazed 0.75; Unglazed 0.9")
      '
      'ApertureProportionLabel
      '
      Me.ApertureProportionLabel.AutoSize = True
      Me.ApertureProportionLabel.Location = New System.Drawing.Point(8, 44)
      Me.ApertureProportionLabel.Name = "ApertureProportionLabel"
      Me.ApertureProportionLabel.Size = New System.Drawing.Size(99, 13)
      Me.ApertureProportionLabel.TabIndex = 1
      Me.ApertureProportionLabel.Text = "of which aperture is"
      Me.ToolTips.SetToolTip(Me.ApertureProportionLabel, "Percentage of the gross area that absorbs heat from the sun. Typically: Evacuate" & _
              "d tube 72%; Flat plate glazed 90%; Unglazed 100%")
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
      'HelpProvider1
      '
      Me.HelpProvider1.HelpNamespace = "cmHelp.chm"
      '
      'SimpleSHWEditor
      '
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
      Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
      Me.Controls.Add(Me.Panel1)
      Me.HelpProvider1.SetHelpKeyword(Me, "HTAddingNewSHW.html")
      Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
      Me.Name = "SimpleSHWEditor"
      Me.HelpProvider1.SetShowHelp(Me, True)
      Me.Size = New System.Drawing.Size(679, 478)
      Me.Panel1.ResumeLayout(False)
      CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.C1Sizer1.ResumeLayout(False)
      Me.Panel3.ResumeLayout(False)
      Me.OutputGroup.ResumeLayout(False)
      Me.OutputGroup.PerformLayout()
      Me.Panel2.ResumeLayout(False)
      Me.UsageGroupBox.ResumeLayout(False)
      Me.UsageGroupBox.PerformLayout()
      CType(Me.UsageParameterUpDown, System.ComponentModel.ISupportInitialize).EndInit()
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
      Me.ResumeLayout(False)

  End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As CarbonMixerControls.dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As CarbonMixerControls.dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As CarbonMixerControls.dbEdReferenceGroup
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ApertureProportionLabel As System.Windows.Forms.Label
    Friend WithEvents GrossAreaLabel As System.Windows.Forms.Label
    Friend WithEvents ZeroLossEfficiencyLabel As System.Windows.Forms.Label
    Friend WithEvents ZeroLossEfficiencyUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ApertureProportionUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents GrossAreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OrientationLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AnnualRadiationLabel As System.Windows.Forms.Label
    Friend WithEvents CalculateRadiationLabel As System.Windows.Forms.Label
    Friend WithEvents OvershadingLabel As System.Windows.Forms.Label
    Friend WithEvents InclinationCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AvailableRadiationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AvailableRadiationLabel As System.Windows.Forms.Label
    Friend WithEvents OutputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OutputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents OutputPerM2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents OutputPerM2Label As System.Windows.Forms.Label
    Friend WithEvents IncilnationLabel As System.Windows.Forms.Label
    Friend WithEvents chtCarbonMixer As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OrientationCombo As System.Windows.Forms.ComboBox
    Friend WithEvents CalculateRadiationCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OvershadingCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AnnualRadiationUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HeatLossCoefficientUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HeatLossCoefficientLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TotalStorageUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TotalStorageLabel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SolarDedicatedUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SolarDedicatedLabel As System.Windows.Forms.Label
    Friend WithEvents UsageGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents UsageParameterUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents UsageTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LitresPerDayLabel1 As System.Windows.Forms.Label
    Friend WithEvents UsageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PercentRequirementMetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
