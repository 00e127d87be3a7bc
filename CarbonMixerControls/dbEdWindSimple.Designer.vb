<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dbEdWindSimple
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dbEdWindSimple))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.chtCarbonMixer = New CarbonMixerControls.chtCarbonMixerStdControls
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.DbEdCostsGroup1 = New CarbonMixerControls.dbEdCostsGroup
        Me.OutputGroup = New System.Windows.Forms.GroupBox
        Me.OutputPerM2TextBox = New System.Windows.Forms.TextBox
        Me.OutputTextBox = New System.Windows.Forms.TextBox
        Me.OutputPerM2Label = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ShelterAdjustmentTextBox = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.SeasonalVariationLabel = New System.Windows.Forms.Label
        Me.VariationCombo = New System.Windows.Forms.ComboBox
        Me.AdjustedWindSpeedTextBox = New System.Windows.Forms.TextBox
        Me.AdjustedWindSpeedLabel = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ShelterAdjustmentLabel = New System.Windows.Forms.Label
        Me.TerrainDropDown = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.HubHeightUpDown = New System.Windows.Forms.NumericUpDown
        Me.HubHeightLabel = New System.Windows.Forms.Label
        Me.AverageWindSpeedUpDown = New System.Windows.Forms.NumericUpDown
        Me.AverageWindSpeedLabel = New System.Windows.Forms.Label
        Me.SystemParametersGroupBox = New System.Windows.Forms.GroupBox
        Me.PowerTextBox = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.PowerLabel = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SweptAreaUpDown = New System.Windows.Forms.NumericUpDown
        Me.DiameterUpDown = New System.Windows.Forms.NumericUpDown
        Me.ExtractionEfficiencyUpDown = New System.Windows.Forms.NumericUpDown
        Me.LookupEfficiencyCheckBox = New System.Windows.Forms.CheckBox
        Me.LookupEfficiencyLabel = New System.Windows.Forms.Label
        Me.ExtractionEfficiencyLabel = New System.Windows.Forms.Label
        Me.SweptAreaLabel = New System.Windows.Forms.Label
        Me.DiameterLabel = New System.Windows.Forms.Label
        Me.DbEdBanner = New CarbonMixerControls.dbEdBanner
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.OutputGroup.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.HubHeightUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AverageWindSpeedUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SystemParametersGroupBox.SuspendLayout()
        CType(Me.SweptAreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiameterUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtractionEfficiencyUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(679, 422)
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
        Me.C1Sizer1.GridDefinition = "5.92417061611374:False:True;29.8578199052133:False:True;26.303317535545:False:Tr" & _
            "ue;33.175355450237:False:False;" & vbTab & "49.1899852724595:False:False;49.0427098674521:False:T" & _
            "rue;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(679, 422)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 278)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(334, 140)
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
        Me.OutputGroup.Controls.Add(Me.OutputPerM2TextBox)
        Me.OutputGroup.Controls.Add(Me.OutputTextBox)
        Me.OutputGroup.Controls.Add(Me.OutputPerM2Label)
        Me.OutputGroup.Controls.Add(Me.Label8)
        Me.OutputGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.OutputGroup.Location = New System.Drawing.Point(0, 191)
        Me.OutputGroup.Name = "OutputGroup"
        Me.OutputGroup.Size = New System.Drawing.Size(334, 50)
        Me.OutputGroup.TabIndex = 23
        Me.OutputGroup.TabStop = False
        Me.OutputGroup.Text = "Output"
        '
        'OutputPerM2TextBox
        '
        Me.OutputPerM2TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.OutputPerM2TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutputPerM2TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputPerM2TextBox.Location = New System.Drawing.Point(161, 19)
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
        Me.OutputPerM2Label.Location = New System.Drawing.Point(266, 19)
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
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.SystemParametersGroupBox)
        Me.Panel2.Location = New System.Drawing.Point(342, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(333, 385)
        Me.Panel2.TabIndex = 24
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ShelterAdjustmentTextBox)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.SeasonalVariationLabel)
        Me.GroupBox1.Controls.Add(Me.VariationCombo)
        Me.GroupBox1.Controls.Add(Me.AdjustedWindSpeedTextBox)
        Me.GroupBox1.Controls.Add(Me.AdjustedWindSpeedLabel)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ShelterAdjustmentLabel)
        Me.GroupBox1.Controls.Add(Me.TerrainDropDown)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.HubHeightUpDown)
        Me.GroupBox1.Controls.Add(Me.HubHeightLabel)
        Me.GroupBox1.Controls.Add(Me.AverageWindSpeedUpDown)
        Me.GroupBox1.Controls.Add(Me.AverageWindSpeedLabel)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 148)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 190)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Site/Installation"
        '
        'ShelterAdjustmentTextBox
        '
        Me.ShelterAdjustmentTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ShelterAdjustmentTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ShelterAdjustmentTextBox.Location = New System.Drawing.Point(158, 133)
        Me.ShelterAdjustmentTextBox.Name = "ShelterAdjustmentTextBox"
        Me.ShelterAdjustmentTextBox.ReadOnly = True
        Me.ShelterAdjustmentTextBox.Size = New System.Drawing.Size(144, 13)
        Me.ShelterAdjustmentTextBox.TabIndex = 25
        Me.ShelterAdjustmentTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(304, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "m/s"
        '
        'SeasonalVariationLabel
        '
        Me.SeasonalVariationLabel.AutoSize = True
        Me.SeasonalVariationLabel.Location = New System.Drawing.Point(8, 44)
        Me.SeasonalVariationLabel.Name = "SeasonalVariationLabel"
        Me.SeasonalVariationLabel.Size = New System.Drawing.Size(94, 13)
        Me.SeasonalVariationLabel.TabIndex = 23
        Me.SeasonalVariationLabel.Text = "Seasonal variation"
        Me.ToolTips.SetToolTip(Me.SeasonalVariationLabel, "You can bias the wind output by + or - 20% or leave it neutral")
        '
        'VariationCombo
        '
        Me.VariationCombo.FormattingEnabled = True
        Me.VariationCombo.Items.AddRange(New Object() {"Neutral", "Winter Wind", "Summer Wind"})
        Me.VariationCombo.Location = New System.Drawing.Point(160, 41)
        Me.VariationCombo.Name = "VariationCombo"
        Me.VariationCombo.Size = New System.Drawing.Size(142, 21)
        Me.VariationCombo.TabIndex = 6
        Me.ToolTips.SetToolTip(Me.VariationCombo, "You can bias the wind output by + or - 20% or leave it neutra")
        '
        'AdjustedWindSpeedTextBox
        '
        Me.AdjustedWindSpeedTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.AdjustedWindSpeedTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AdjustedWindSpeedTextBox.Location = New System.Drawing.Point(159, 160)
        Me.AdjustedWindSpeedTextBox.Name = "AdjustedWindSpeedTextBox"
        Me.AdjustedWindSpeedTextBox.ReadOnly = True
        Me.AdjustedWindSpeedTextBox.Size = New System.Drawing.Size(144, 13)
        Me.AdjustedWindSpeedTextBox.TabIndex = 22
        Me.AdjustedWindSpeedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AdjustedWindSpeedLabel
        '
        Me.AdjustedWindSpeedLabel.AutoSize = True
        Me.AdjustedWindSpeedLabel.Location = New System.Drawing.Point(8, 160)
        Me.AdjustedWindSpeedLabel.Name = "AdjustedWindSpeedLabel"
        Me.AdjustedWindSpeedLabel.Size = New System.Drawing.Size(105, 13)
        Me.AdjustedWindSpeedLabel.TabIndex = 21
        Me.AdjustedWindSpeedLabel.Text = "Adjusted wind speed"
        Me.ToolTips.SetToolTip(Me.AdjustedWindSpeedLabel, "Wind speed adjusted for the effect of sheltering effect")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(308, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "%"
        '
        'ShelterAdjustmentLabel
        '
        Me.ShelterAdjustmentLabel.AutoSize = True
        Me.ShelterAdjustmentLabel.Location = New System.Drawing.Point(8, 130)
        Me.ShelterAdjustmentLabel.Name = "ShelterAdjustmentLabel"
        Me.ShelterAdjustmentLabel.Size = New System.Drawing.Size(90, 13)
        Me.ShelterAdjustmentLabel.TabIndex = 16
        Me.ShelterAdjustmentLabel.Text = "Wind after shelter"
        Me.ToolTips.SetToolTip(Me.ShelterAdjustmentLabel, "This will be calculated from a table for the UK or you may choose to input your o" & _
                "wn value")
        '
        'TerrainDropDown
        '
        Me.TerrainDropDown.FormattingEnabled = True
        Me.TerrainDropDown.Items.AddRange(New Object() {"Rural", "Suburban", "Urban"})
        Me.TerrainDropDown.Location = New System.Drawing.Point(160, 104)
        Me.TerrainDropDown.Name = "TerrainDropDown"
        Me.TerrainDropDown.Size = New System.Drawing.Size(143, 21)
        Me.TerrainDropDown.TabIndex = 15
        Me.ToolTips.SetToolTip(Me.TerrainDropDown, resources.GetString("TerrainDropDown.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Terrain"
        Me.ToolTips.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(308, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "m"
        Me.ToolTips.SetToolTip(Me.Label6, "Height above effective ground level. Effective ground level is roof height, tree " & _
                "top height or the ground iteself depending on what is obstructing the wind")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(304, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "m/s"
        '
        'HubHeightUpDown
        '
        Me.HubHeightUpDown.DecimalPlaces = 2
        Me.HubHeightUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.HubHeightUpDown.Location = New System.Drawing.Point(160, 82)
        Me.HubHeightUpDown.Name = "HubHeightUpDown"
        Me.HubHeightUpDown.Size = New System.Drawing.Size(143, 20)
        Me.HubHeightUpDown.TabIndex = 12
        Me.HubHeightUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.HubHeightUpDown, "Height above effective ground level. Effective ground level is roof height, tree " & _
                "top height or the ground iteself depending on what is obstructing the wind")
        '
        'HubHeightLabel
        '
        Me.HubHeightLabel.AutoSize = True
        Me.HubHeightLabel.Location = New System.Drawing.Point(8, 84)
        Me.HubHeightLabel.Name = "HubHeightLabel"
        Me.HubHeightLabel.Size = New System.Drawing.Size(126, 13)
        Me.HubHeightLabel.TabIndex = 11
        Me.HubHeightLabel.Text = "Height above roof/terrain"
        Me.ToolTips.SetToolTip(Me.HubHeightLabel, "Height above effective ground level. Effective ground level is roof height, tree " & _
                "top height or the ground iteself depending on what is obstructing the wind")
        '
        'AverageWindSpeedUpDown
        '
        Me.AverageWindSpeedUpDown.DecimalPlaces = 2
        Me.AverageWindSpeedUpDown.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.AverageWindSpeedUpDown.Location = New System.Drawing.Point(160, 19)
        Me.AverageWindSpeedUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.AverageWindSpeedUpDown.Name = "AverageWindSpeedUpDown"
        Me.AverageWindSpeedUpDown.Size = New System.Drawing.Size(142, 20)
        Me.AverageWindSpeedUpDown.TabIndex = 12
        Me.AverageWindSpeedUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.AverageWindSpeedUpDown, resources.GetString("AverageWindSpeedUpDown.ToolTip"))
        '
        'AverageWindSpeedLabel
        '
        Me.AverageWindSpeedLabel.AutoSize = True
        Me.AverageWindSpeedLabel.Location = New System.Drawing.Point(8, 21)
        Me.AverageWindSpeedLabel.Name = "AverageWindSpeedLabel"
        Me.AverageWindSpeedLabel.Size = New System.Drawing.Size(109, 13)
        Me.AverageWindSpeedLabel.TabIndex = 11
        Me.AverageWindSpeedLabel.Text = "Average Wind Speed"
        Me.ToolTips.SetToolTip(Me.AverageWindSpeedLabel, resources.GetString("AverageWindSpeedLabel.ToolTip"))
        '
        'SystemParametersGroupBox
        '
        Me.SystemParametersGroupBox.Controls.Add(Me.PowerTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label10)
        Me.SystemParametersGroupBox.Controls.Add(Me.PowerLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label4)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label3)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label2)
        Me.SystemParametersGroupBox.Controls.Add(Me.SweptAreaUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.DiameterUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ExtractionEfficiencyUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.LookupEfficiencyCheckBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.LookupEfficiencyLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.ExtractionEfficiencyLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.SweptAreaLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.DiameterLabel)
        Me.SystemParametersGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(333, 148)
        Me.SystemParametersGroupBox.TabIndex = 3
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        '
        'PowerTextBox
        '
        Me.PowerTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PowerTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PowerTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerTextBox.Location = New System.Drawing.Point(202, 118)
        Me.PowerTextBox.Name = "PowerTextBox"
        Me.PowerTextBox.ReadOnly = True
        Me.PowerTextBox.Size = New System.Drawing.Size(100, 13)
        Me.PowerTextBox.TabIndex = 23
        Me.PowerTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(307, 118)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "kW"
        Me.ToolTips.SetToolTip(Me.Label10, "Power rating for the wind turbine. This is used e.g. for sizing category in the " & _
                "UK feed-in tariff")
        '
        'PowerLabel
        '
        Me.PowerLabel.AutoSize = True
        Me.PowerLabel.Location = New System.Drawing.Point(8, 118)
        Me.PowerLabel.Name = "PowerLabel"
        Me.PowerLabel.Size = New System.Drawing.Size(37, 13)
        Me.PowerLabel.TabIndex = 20
        Me.PowerLabel.Text = "Power"
        Me.ToolTips.SetToolTip(Me.PowerLabel, "Power rating for the wind turbine. This is used e.g. for sizing category in the " & _
                "UK feed-in tariff")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(308, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(308, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "m2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(308, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "m"
        '
        'SweptAreaUpDown
        '
        Me.SweptAreaUpDown.DecimalPlaces = 2
        Me.SweptAreaUpDown.Location = New System.Drawing.Point(160, 42)
        Me.SweptAreaUpDown.Maximum = New Decimal(New Integer() {-1031185592, 182864, 0, 720896})
        Me.SweptAreaUpDown.Name = "SweptAreaUpDown"
        Me.SweptAreaUpDown.Size = New System.Drawing.Size(142, 20)
        Me.SweptAreaUpDown.TabIndex = 7
        Me.SweptAreaUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.SweptAreaUpDown, "This will be calculated from the diameter, or can be entered directly, e.g. in th" & _
                "e case of a vertical axis turbine")
        '
        'DiameterUpDown
        '
        Me.DiameterUpDown.DecimalPlaces = 2
        Me.DiameterUpDown.Location = New System.Drawing.Point(160, 16)
        Me.DiameterUpDown.Name = "DiameterUpDown"
        Me.DiameterUpDown.Size = New System.Drawing.Size(142, 20)
        Me.DiameterUpDown.TabIndex = 6
        Me.DiameterUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.DiameterUpDown, resources.GetString("DiameterUpDown.ToolTip"))
        '
        'ExtractionEfficiencyUpDown
        '
        Me.ExtractionEfficiencyUpDown.DecimalPlaces = 2
        Me.ExtractionEfficiencyUpDown.Location = New System.Drawing.Point(160, 67)
        Me.ExtractionEfficiencyUpDown.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.ExtractionEfficiencyUpDown.Name = "ExtractionEfficiencyUpDown"
        Me.ExtractionEfficiencyUpDown.Size = New System.Drawing.Size(142, 20)
        Me.ExtractionEfficiencyUpDown.TabIndex = 5
        Me.ExtractionEfficiencyUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.ExtractionEfficiencyUpDown, resources.GetString("ExtractionEfficiencyUpDown.ToolTip"))
        '
        'LookupEfficiencyCheckBox
        '
        Me.LookupEfficiencyCheckBox.AutoSize = True
        Me.LookupEfficiencyCheckBox.Location = New System.Drawing.Point(287, 96)
        Me.LookupEfficiencyCheckBox.Name = "LookupEfficiencyCheckBox"
        Me.LookupEfficiencyCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.LookupEfficiencyCheckBox.TabIndex = 4
        Me.ToolTips.SetToolTip(Me.LookupEfficiencyCheckBox, "Extraction efficiency will use typical values for the diameter of turbine. If you" & _
                " wish to enter your own value, untick this box")
        Me.LookupEfficiencyCheckBox.UseVisualStyleBackColor = True
        '
        'LookupEfficiencyLabel
        '
        Me.LookupEfficiencyLabel.AutoSize = True
        Me.LookupEfficiencyLabel.Location = New System.Drawing.Point(8, 96)
        Me.LookupEfficiencyLabel.Name = "LookupEfficiencyLabel"
        Me.LookupEfficiencyLabel.Size = New System.Drawing.Size(143, 13)
        Me.LookupEfficiencyLabel.TabIndex = 3
        Me.LookupEfficiencyLabel.Text = "Efficiency based on diameter"
        Me.ToolTips.SetToolTip(Me.LookupEfficiencyLabel, "Extraction efficiency will use typical values for the diameter of turbine. If you" & _
                " wish to enter your own value, untick this box")
        '
        'ExtractionEfficiencyLabel
        '
        Me.ExtractionEfficiencyLabel.AutoSize = True
        Me.ExtractionEfficiencyLabel.Location = New System.Drawing.Point(8, 69)
        Me.ExtractionEfficiencyLabel.Name = "ExtractionEfficiencyLabel"
        Me.ExtractionEfficiencyLabel.Size = New System.Drawing.Size(103, 13)
        Me.ExtractionEfficiencyLabel.TabIndex = 2
        Me.ExtractionEfficiencyLabel.Text = "Extraction Efficiency"
        Me.ToolTips.SetToolTip(Me.ExtractionEfficiencyLabel, resources.GetString("ExtractionEfficiencyLabel.ToolTip"))
        '
        'SweptAreaLabel
        '
        Me.SweptAreaLabel.AutoSize = True
        Me.SweptAreaLabel.Location = New System.Drawing.Point(8, 44)
        Me.SweptAreaLabel.Name = "SweptAreaLabel"
        Me.SweptAreaLabel.Size = New System.Drawing.Size(61, 13)
        Me.SweptAreaLabel.TabIndex = 1
        Me.SweptAreaLabel.Text = "Swept area"
        Me.ToolTips.SetToolTip(Me.SweptAreaLabel, "This will be calculated from the diameter, or can be entered directly, e.g. in th" & _
                "e case of a vertical axis turbine")
        '
        'DiameterLabel
        '
        Me.DiameterLabel.AutoSize = True
        Me.DiameterLabel.Location = New System.Drawing.Point(8, 18)
        Me.DiameterLabel.Name = "DiameterLabel"
        Me.DiameterLabel.Size = New System.Drawing.Size(49, 13)
        Me.DiameterLabel.TabIndex = 0
        Me.DiameterLabel.Text = "Diameter"
        Me.ToolTips.SetToolTip(Me.DiameterLabel, resources.GetString("DiameterLabel.ToolTip"))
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
        'dbEdWindSimple
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "HTAddingNewWindTurbine.html")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "dbEdWindSimple"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(679, 422)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.OutputGroup.ResumeLayout(False)
        Me.OutputGroup.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.HubHeightUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AverageWindSpeedUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SystemParametersGroupBox.ResumeLayout(False)
        Me.SystemParametersGroupBox.PerformLayout()
        CType(Me.SweptAreaUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiameterUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtractionEfficiencyUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As CarbonMixerControls.dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As CarbonMixerControls.dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As CarbonMixerControls.dbEdReferenceGroup
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AverageWindSpeedUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents AverageWindSpeedLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents HubHeightUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HubHeightLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TerrainDropDown As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ShelterAdjustmentLabel As System.Windows.Forms.Label
    Friend WithEvents VariationCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AdjustedWindSpeedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AdjustedWindSpeedLabel As System.Windows.Forms.Label
    Friend WithEvents OutputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OutputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents OutputPerM2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents OutputPerM2Label As System.Windows.Forms.Label
    Friend WithEvents SeasonalVariationLabel As System.Windows.Forms.Label
    Friend WithEvents chtCarbonMixer As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SweptAreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents DiameterUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ExtractionEfficiencyUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LookupEfficiencyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LookupEfficiencyLabel As System.Windows.Forms.Label
    Friend WithEvents ExtractionEfficiencyLabel As System.Windows.Forms.Label
    Friend WithEvents SweptAreaLabel As System.Windows.Forms.Label
    Friend WithEvents DiameterLabel As System.Windows.Forms.Label
    Friend WithEvents ShelterAdjustmentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PowerLabel As System.Windows.Forms.Label
    Friend WithEvents PowerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
