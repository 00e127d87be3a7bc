<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimplePVEditor
    Inherits EnergyObjectEditor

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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.AreaUpDown = New System.Windows.Forms.NumericUpDown
        Me.EfficiencyUpDown = New System.Windows.Forms.NumericUpDown
        Me.kWPeakUpDown = New System.Windows.Forms.NumericUpDown
        Me.kwPeakLabel = New System.Windows.Forms.Label
        Me.AreaLabel = New System.Windows.Forms.Label
        Me.EfficiencyLabel = New System.Windows.Forms.Label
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
        CType(Me.AnnualRadiationUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SystemParametersGroupBox.SuspendLayout()
        CType(Me.AreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EfficiencyUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kWPeakUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(679, 481)
        Me.Panel1.TabIndex = 2
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.Gray
        Me.C1Sizer1.Controls.Add(Me.chtCarbonMixer)
        Me.C1Sizer1.Controls.Add(Me.Panel3)
        Me.C1Sizer1.Controls.Add(Me.Panel2)
        Me.C1Sizer1.Controls.Add(Me.DbEdBanner)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "5.1975051975052:False:True;26.1954261954262:False:True;23.0769230769231:False:True;" & _
            "41.3721413721414:False:False;" & vbTab & "49.1899852724595:False:False;49.0427098674521:False:True" & _
            ";"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(679, 481)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 278)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(334, 199)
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
        Me.OutputPerM2TextBox.Size = New System.Drawing.Size(83, 13)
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
        Me.OutputTextBox.Size = New System.Drawing.Size(83, 13)
        Me.OutputTextBox.TabIndex = 1
        Me.OutputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputPerM2Label
        '
        Me.OutputPerM2Label.AutoSize = True
        Me.OutputPerM2Label.Location = New System.Drawing.Point(252, 19)
        Me.OutputPerM2Label.Name = "OutputPerM2Label"
        Me.OutputPerM2Label.Size = New System.Drawing.Size(71, 13)
        Me.OutputPerM2Label.TabIndex = 0
        Me.OutputPerM2Label.Text = "kWh/yr/kWp"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(95, 19)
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
        Me.Panel2.Size = New System.Drawing.Size(333, 444)
        Me.Panel2.TabIndex = 24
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
        Me.GroupBox1.Location = New System.Drawing.Point(0, 98)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 169)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Site/Installation"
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
        Me.ToolTips.SetToolTip(Me.AnnualRadiationUpDown, "This will be calculated from a table for the UK or you may choose to input your ow" & _
                "n value")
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
        Me.ToolTips.SetToolTip(Me.Label6, "Height above effective ground level. Effective ground level is roof height, tree " & _
                "top height or the ground iteself depending on what is obstructing the wind")
        '
        'AnnualRadiationLabel
        '
        Me.AnnualRadiationLabel.AutoSize = True
        Me.AnnualRadiationLabel.Location = New System.Drawing.Point(8, 70)
        Me.AnnualRadiationLabel.Name = "AnnualRadiationLabel"
        Me.AnnualRadiationLabel.Size = New System.Drawing.Size(108, 13)
        Me.AnnualRadiationLabel.TabIndex = 11
        Me.AnnualRadiationLabel.Text = "Annual solar radiation"
        Me.ToolTips.SetToolTip(Me.AnnualRadiationLabel, "This will be calculated from a table for the UK or you may choose to input your ow" & _
                "n value")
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
        Me.SystemParametersGroupBox.Controls.Add(Me.Label4)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label3)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label2)
        Me.SystemParametersGroupBox.Controls.Add(Me.AreaUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.EfficiencyUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.kWPeakUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.kwPeakLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.AreaLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.EfficiencyLabel)
        Me.SystemParametersGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(333, 98)
        Me.SystemParametersGroupBox.TabIndex = 3
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(286, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "kW"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(286, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "m2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "%"
        '
        'AreaUpDown
        '
        Me.AreaUpDown.DecimalPlaces = 2
        Me.AreaUpDown.Location = New System.Drawing.Point(139, 42)
        Me.AreaUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.AreaUpDown.Name = "AreaUpDown"
        Me.AreaUpDown.Size = New System.Drawing.Size(142, 20)
        Me.AreaUpDown.TabIndex = 7
        Me.AreaUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.AreaUpDown, "Specify area of the array and the kWp will be calculated from the efficiency")
        '
        'EfficiencyUpDown
        '
        Me.EfficiencyUpDown.DecimalPlaces = 2
        Me.EfficiencyUpDown.Location = New System.Drawing.Point(139, 16)
        Me.EfficiencyUpDown.Name = "EfficiencyUpDown"
        Me.EfficiencyUpDown.Size = New System.Drawing.Size(142, 20)
        Me.EfficiencyUpDown.TabIndex = 6
        Me.EfficiencyUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.EfficiencyUpDown, "Typically 10% to 15% or less for glazed systems If unsure use 12%. Efficiency can " & _
                "be calculated from kWpeak/m2 if these are known")
        '
        'kWPeakUpDown
        '
        Me.kWPeakUpDown.DecimalPlaces = 2
        Me.kWPeakUpDown.Location = New System.Drawing.Point(139, 67)
        Me.kWPeakUpDown.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.kWPeakUpDown.Name = "kWPeakUpDown"
        Me.kWPeakUpDown.Size = New System.Drawing.Size(142, 20)
        Me.kWPeakUpDown.TabIndex = 5
        Me.kWPeakUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.kWPeakUpDown, "Specify kW peak of the array and the area will be calculated from the efficiency")
        '
        'kwPeakLabel
        '
        Me.kwPeakLabel.AutoSize = True
        Me.kwPeakLabel.Location = New System.Drawing.Point(8, 69)
        Me.kwPeakLabel.Name = "kwPeakLabel"
        Me.kwPeakLabel.Size = New System.Drawing.Size(52, 13)
        Me.kwPeakLabel.TabIndex = 2
        Me.kwPeakLabel.Text = "kW Peak"
        Me.ToolTips.SetToolTip(Me.kwPeakLabel, "Specify kW peak of the array and the area will be calculated from the efficiencys" & _
                "hould use a slightly smaller number")
        '
        'AreaLabel
        '
        Me.AreaLabel.AutoSize = True
        Me.AreaLabel.Location = New System.Drawing.Point(8, 44)
        Me.AreaLabel.Name = "AreaLabel"
        Me.AreaLabel.Size = New System.Drawing.Size(29, 13)
        Me.AreaLabel.TabIndex = 1
        Me.AreaLabel.Text = "Area"
        Me.ToolTips.SetToolTip(Me.AreaLabel, "Specify area of the array and the kWp will be calculated from the efficiency")
        '
        'EfficiencyLabel
        '
        Me.EfficiencyLabel.AutoSize = True
        Me.EfficiencyLabel.Location = New System.Drawing.Point(8, 18)
        Me.EfficiencyLabel.Name = "EfficiencyLabel"
        Me.EfficiencyLabel.Size = New System.Drawing.Size(53, 13)
        Me.EfficiencyLabel.TabIndex = 0
        Me.EfficiencyLabel.Text = "Efficiency"
        Me.ToolTips.SetToolTip(Me.EfficiencyLabel, "Typically 10% to 15% or less for glazed systems If unsure use 12%. Efficiency can " & _
                "be calculated from kWpeak/m2 if these are known")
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
        'SimplePVEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "HTAddingNewPV.html")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "SimplePVEditor"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(679, 481)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.OutputGroup.ResumeLayout(False)
        Me.OutputGroup.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.AnnualRadiationUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SystemParametersGroupBox.ResumeLayout(False)
        Me.SystemParametersGroupBox.PerformLayout()
        CType(Me.AreaUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EfficiencyUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kWPeakUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As CarbonMixerControls.dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As CarbonMixerControls.dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As dbEdReferenceGroup
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AreaLabel As System.Windows.Forms.Label
    Friend WithEvents EfficiencyLabel As System.Windows.Forms.Label
    Friend WithEvents kwPeakLabel As System.Windows.Forms.Label
    Friend WithEvents kWPeakUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents AreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents EfficiencyUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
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
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
