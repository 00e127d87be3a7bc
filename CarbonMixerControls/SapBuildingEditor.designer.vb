<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SapBuildingEditor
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
        Dim ColourPickerFromScheme1 As CarbonMixerControls.ColourPickerFromScheme = New CarbonMixerControls.ColourPickerFromScheme
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab
        Me.SAPContextTabPage = New C1.Win.C1Command.C1DockingTabPage
        Me.SAP2010Radio = New System.Windows.Forms.RadioButton
        Me.SAP2006Radio = New System.Windows.Forms.RadioButton
        Me.SAPYearLabel = New System.Windows.Forms.Label
        Me.HeatLossParameterLabel = New System.Windows.Forms.Label
        Me.MainSpaceHeatingCombo = New System.Windows.Forms.ComboBox
        Me.HeatLossParameterUpDown = New System.Windows.Forms.NumericUpDown
        Me.MainSpaceHeatingLabel = New System.Windows.Forms.Label
        Me.TERLabel = New System.Windows.Forms.Label
        Me.GasAvailableCheckBox = New System.Windows.Forms.CheckBox
        Me.TERUpDown = New System.Windows.Forms.NumericUpDown
        Me.GasAvailableLabel = New System.Windows.Forms.Label
        Me.DemandsTabPage = New C1.Win.C1Command.C1DockingTabPage
        Me.CookingTextBox = New System.Windows.Forms.TextBox
        Me.CookingLabel = New System.Windows.Forms.Label
        Me.HeatingLabel = New System.Windows.Forms.Label
        Me.ElectricalAppliancesTextBox = New System.Windows.Forms.TextBox
        Me.HeatingUpDown = New System.Windows.Forms.NumericUpDown
        Me.ElectricalApplicancesLabel = New System.Windows.Forms.Label
        Me.CoolingLabel = New System.Windows.Forms.Label
        Me.IncludeAppliancesCheckBox = New System.Windows.Forms.CheckBox
        Me.CoolingUpDown = New System.Windows.Forms.NumericUpDown
        Me.IncludAppliancesLabel = New System.Windows.Forms.Label
        Me.HotWaterLabel = New System.Windows.Forms.Label
        Me.LightingUpDown = New System.Windows.Forms.NumericUpDown
        Me.HotWaterUpDown = New System.Windows.Forms.NumericUpDown
        Me.LightingLabel = New System.Windows.Forms.Label
        Me.PumpsAndFansLabel = New System.Windows.Forms.Label
        Me.PumpsAndFansUpDown = New System.Windows.Forms.NumericUpDown
        Me.SizeGroupBox = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.FloorAreaUpDown = New System.Windows.Forms.NumericUpDown
        Me.FloorAreaLabel = New System.Windows.Forms.Label
        Me.PieChart = New CarbonMixerControls.chtPie
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.DbEdCostsGroup1 = New CarbonMixerControls.dbEdCostsGroup
        Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup
        Me.DbEdBanner = New CarbonMixerControls.dbEdBanner
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.SAPContextTabPage.SuspendLayout()
        CType(Me.HeatLossParameterUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TERUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DemandsTabPage.SuspendLayout()
        CType(Me.HeatingUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoolingUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LightingUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HotWaterUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PumpsAndFansUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SizeGroupBox.SuspendLayout()
        CType(Me.FloorAreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(679, 432)
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.C1Sizer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 494)
        Me.Panel1.TabIndex = 2
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.Navy
        Me.C1Sizer1.Controls.Add(Me.Panel2)
        Me.C1Sizer1.Controls.Add(Me.PieChart)
        Me.C1Sizer1.Controls.Add(Me.Panel3)
        Me.C1Sizer1.Controls.Add(Me.DbEdBanner)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "5.06072874493927:False:True;25.5060728744939:False:True;14.9797570850202:False:Tr" & _
            "ue;49.5951417004049:True:False;0:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "49.1899852724595:False:False;49.0427098674521:False:True;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(679, 494)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.C1DockingTab1)
        Me.Panel2.Controls.Add(Me.SizeGroupBox)
        Me.Panel2.Location = New System.Drawing.Point(342, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(333, 457)
        Me.Panel2.TabIndex = 24
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.SAPContextTabPage)
        Me.C1DockingTab1.Controls.Add(Me.DemandsTabPage)
        Me.C1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab1.Location = New System.Drawing.Point(0, 46)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedIndex = 2
        Me.C1DockingTab1.Size = New System.Drawing.Size(333, 411)
        Me.C1DockingTab1.TabIndex = 34
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.OutlookBar
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2007Blue
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'SAPContextTabPage
        '
        Me.SAPContextTabPage.Controls.Add(Me.SAP2010Radio)
        Me.SAPContextTabPage.Controls.Add(Me.SAP2006Radio)
        Me.SAPContextTabPage.Controls.Add(Me.SAPYearLabel)
        Me.SAPContextTabPage.Controls.Add(Me.HeatLossParameterLabel)
        Me.SAPContextTabPage.Controls.Add(Me.MainSpaceHeatingCombo)
        Me.SAPContextTabPage.Controls.Add(Me.HeatLossParameterUpDown)
        Me.SAPContextTabPage.Controls.Add(Me.MainSpaceHeatingLabel)
        Me.SAPContextTabPage.Controls.Add(Me.TERLabel)
        Me.SAPContextTabPage.Controls.Add(Me.GasAvailableCheckBox)
        Me.SAPContextTabPage.Controls.Add(Me.TERUpDown)
        Me.SAPContextTabPage.Controls.Add(Me.GasAvailableLabel)
        Me.SAPContextTabPage.Location = New System.Drawing.Point(1, 24)
        Me.SAPContextTabPage.Name = "SAPContextTabPage"
        Me.SAPContextTabPage.Size = New System.Drawing.Size(331, 386)
        Me.SAPContextTabPage.TabIndex = 0
        Me.SAPContextTabPage.Text = "SAP Context"
        '
        'SAP2010Radio
        '
        Me.SAP2010Radio.AutoSize = True
        Me.SAP2010Radio.Location = New System.Drawing.Point(252, 9)
        Me.SAP2010Radio.Name = "SAP2010Radio"
        Me.SAP2010Radio.Size = New System.Drawing.Size(49, 17)
        Me.SAP2010Radio.TabIndex = 36
        Me.SAP2010Radio.TabStop = True
        Me.SAP2010Radio.Text = "2010"
        Me.ToolTips.SetToolTip(Me.SAP2010Radio, "Tick which version of SAP your data comes from")
        Me.SAP2010Radio.UseVisualStyleBackColor = True
        '
        'SAP2006Radio
        '
        Me.SAP2006Radio.AutoSize = True
        Me.SAP2006Radio.Location = New System.Drawing.Point(186, 9)
        Me.SAP2006Radio.Name = "SAP2006Radio"
        Me.SAP2006Radio.Size = New System.Drawing.Size(49, 17)
        Me.SAP2006Radio.TabIndex = 35
        Me.SAP2006Radio.TabStop = True
        Me.SAP2006Radio.Text = "2006"
        Me.ToolTips.SetToolTip(Me.SAP2006Radio, "Tick which version of SAP your data comes from")
        Me.SAP2006Radio.UseVisualStyleBackColor = True
        '
        'SAPYearLabel
        '
        Me.SAPYearLabel.AutoSize = True
        Me.SAPYearLabel.Location = New System.Drawing.Point(7, 9)
        Me.SAPYearLabel.Name = "SAPYearLabel"
        Me.SAPYearLabel.Size = New System.Drawing.Size(66, 13)
        Me.SAPYearLabel.TabIndex = 34
        Me.SAPYearLabel.Text = "SAP Version"
        Me.ToolTips.SetToolTip(Me.SAPYearLabel, "Tick which version of SAP your data comes from")
        '
        'HeatLossParameterLabel
        '
        Me.HeatLossParameterLabel.AutoSize = True
        Me.HeatLossParameterLabel.Location = New System.Drawing.Point(7, 31)
        Me.HeatLossParameterLabel.Name = "HeatLossParameterLabel"
        Me.HeatLossParameterLabel.Size = New System.Drawing.Size(106, 13)
        Me.HeatLossParameterLabel.TabIndex = 20
        Me.HeatLossParameterLabel.Text = "Heat Loss Parameter"
        Me.ToolTips.SetToolTip(Me.HeatLossParameterLabel, "SAP 2009 box 40 (or SAP 2006 box 38)")
        '
        'MainSpaceHeatingCombo
        '
        Me.MainSpaceHeatingCombo.FormattingEnabled = True
        Me.MainSpaceHeatingCombo.Items.AddRange(New Object() {"Heavy (> 80%)", "Significant (60% - 80%)", "Modest (20% - 60%)", "None or very little (< 20%)"})
        Me.MainSpaceHeatingCombo.Location = New System.Drawing.Point(138, 102)
        Me.MainSpaceHeatingCombo.Name = "MainSpaceHeatingCombo"
        Me.MainSpaceHeatingCombo.Size = New System.Drawing.Size(168, 21)
        Me.MainSpaceHeatingCombo.TabIndex = 33
        Me.ToolTips.SetToolTip(Me.MainSpaceHeatingCombo, "Select the fuel that provides the majority of the heating")
        '
        'HeatLossParameterUpDown
        '
        Me.HeatLossParameterUpDown.DecimalPlaces = 2
        Me.HeatLossParameterUpDown.Location = New System.Drawing.Point(138, 31)
        Me.HeatLossParameterUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.HeatLossParameterUpDown.Name = "HeatLossParameterUpDown"
        Me.HeatLossParameterUpDown.Size = New System.Drawing.Size(168, 20)
        Me.HeatLossParameterUpDown.TabIndex = 21
        Me.HeatLossParameterUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.HeatLossParameterUpDown, "SAP 2009 box 40 (or SAP 2006 box 38)")
        '
        'MainSpaceHeatingLabel
        '
        Me.MainSpaceHeatingLabel.AutoSize = True
        Me.MainSpaceHeatingLabel.Location = New System.Drawing.Point(7, 105)
        Me.MainSpaceHeatingLabel.Name = "MainSpaceHeatingLabel"
        Me.MainSpaceHeatingLabel.Size = New System.Drawing.Size(120, 13)
        Me.MainSpaceHeatingLabel.TabIndex = 32
        Me.MainSpaceHeatingLabel.Text = "Main space heating fuel"
        Me.ToolTips.SetToolTip(Me.MainSpaceHeatingLabel, "Select the fuel that provides the majority of the heating")
        '
        'TERLabel
        '
        Me.TERLabel.AutoSize = True
        Me.TERLabel.Location = New System.Drawing.Point(7, 57)
        Me.TERLabel.Name = "TERLabel"
        Me.TERLabel.Size = New System.Drawing.Size(90, 13)
        Me.TERLabel.TabIndex = 22
        Me.TERLabel.Text = "TER (kgCO2/m2)"
        Me.ToolTips.SetToolTip(Me.TERLabel, "This should be in the header of your SAP report.")
        '
        'GasAvailableCheckBox
        '
        Me.GasAvailableCheckBox.AutoSize = True
        Me.GasAvailableCheckBox.Location = New System.Drawing.Point(290, 81)
        Me.GasAvailableCheckBox.Name = "GasAvailableCheckBox"
        Me.GasAvailableCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.GasAvailableCheckBox.TabIndex = 31
        Me.ToolTips.SetToolTip(Me.GasAvailableCheckBox, "If gas is available for heating or hot water tick this box")
        Me.GasAvailableCheckBox.UseVisualStyleBackColor = True
        '
        'TERUpDown
        '
        Me.TERUpDown.DecimalPlaces = 2
        Me.TERUpDown.Location = New System.Drawing.Point(138, 55)
        Me.TERUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.TERUpDown.Name = "TERUpDown"
        Me.TERUpDown.Size = New System.Drawing.Size(168, 20)
        Me.TERUpDown.TabIndex = 23
        Me.TERUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.TERUpDown, "This should be in the header of your SAP report.")
        '
        'GasAvailableLabel
        '
        Me.GasAvailableLabel.AutoSize = True
        Me.GasAvailableLabel.Location = New System.Drawing.Point(7, 81)
        Me.GasAvailableLabel.Name = "GasAvailableLabel"
        Me.GasAvailableLabel.Size = New System.Drawing.Size(78, 13)
        Me.GasAvailableLabel.TabIndex = 30
        Me.GasAvailableLabel.Text = "Gas Available?"
        Me.ToolTips.SetToolTip(Me.GasAvailableLabel, "If gas is available for heating or hot water tick this box")
        '
        'DemandsTabPage
        '
        Me.DemandsTabPage.Controls.Add(Me.CookingTextBox)
        Me.DemandsTabPage.Controls.Add(Me.CookingLabel)
        Me.DemandsTabPage.Controls.Add(Me.HeatingLabel)
        Me.DemandsTabPage.Controls.Add(Me.ElectricalAppliancesTextBox)
        Me.DemandsTabPage.Controls.Add(Me.HeatingUpDown)
        Me.DemandsTabPage.Controls.Add(Me.ElectricalApplicancesLabel)
        Me.DemandsTabPage.Controls.Add(Me.CoolingLabel)
        Me.DemandsTabPage.Controls.Add(Me.IncludeAppliancesCheckBox)
        Me.DemandsTabPage.Controls.Add(Me.CoolingUpDown)
        Me.DemandsTabPage.Controls.Add(Me.IncludAppliancesLabel)
        Me.DemandsTabPage.Controls.Add(Me.HotWaterLabel)
        Me.DemandsTabPage.Controls.Add(Me.LightingUpDown)
        Me.DemandsTabPage.Controls.Add(Me.HotWaterUpDown)
        Me.DemandsTabPage.Controls.Add(Me.LightingLabel)
        Me.DemandsTabPage.Controls.Add(Me.PumpsAndFansLabel)
        Me.DemandsTabPage.Controls.Add(Me.PumpsAndFansUpDown)
        Me.DemandsTabPage.Location = New System.Drawing.Point(1, 24)
        Me.DemandsTabPage.Name = "DemandsTabPage"
        Me.DemandsTabPage.Size = New System.Drawing.Size(331, 386)
        Me.DemandsTabPage.TabIndex = 1
        Me.DemandsTabPage.Text = "Demands  (kWh/year)"
        '
        'CookingTextBox
        '
        Me.CookingTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CookingTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CookingTextBox.Location = New System.Drawing.Point(138, 176)
        Me.CookingTextBox.Name = "CookingTextBox"
        Me.CookingTextBox.ReadOnly = True
        Me.CookingTextBox.Size = New System.Drawing.Size(168, 13)
        Me.CookingTextBox.TabIndex = 33
        Me.CookingTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.CookingTextBox, "This is a fixed calculation based on floor area")
        '
        'CookingLabel
        '
        Me.CookingLabel.AutoSize = True
        Me.CookingLabel.Location = New System.Drawing.Point(8, 176)
        Me.CookingLabel.Name = "CookingLabel"
        Me.CookingLabel.Size = New System.Drawing.Size(46, 13)
        Me.CookingLabel.TabIndex = 32
        Me.CookingLabel.Text = "Cooking"
        Me.ToolTips.SetToolTip(Me.CookingLabel, "This is a fixed calculation based on floor area")
        '
        'HeatingLabel
        '
        Me.HeatingLabel.AutoSize = True
        Me.HeatingLabel.Location = New System.Drawing.Point(8, 9)
        Me.HeatingLabel.Name = "HeatingLabel"
        Me.HeatingLabel.Size = New System.Drawing.Size(44, 13)
        Me.HeatingLabel.TabIndex = 12
        Me.HeatingLabel.Text = "Heating"
        Me.ToolTips.SetToolTip(Me.HeatingLabel, "SAP 2009 box 98 (or SAP 2005 box 81)")
        '
        'ElectricalAppliancesTextBox
        '
        Me.ElectricalAppliancesTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ElectricalAppliancesTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ElectricalAppliancesTextBox.Location = New System.Drawing.Point(138, 156)
        Me.ElectricalAppliancesTextBox.Name = "ElectricalAppliancesTextBox"
        Me.ElectricalAppliancesTextBox.ReadOnly = True
        Me.ElectricalAppliancesTextBox.Size = New System.Drawing.Size(168, 13)
        Me.ElectricalAppliancesTextBox.TabIndex = 31
        Me.ElectricalAppliancesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.ElectricalAppliancesTextBox, "This is a fixed calculation based on floor area")
        '
        'HeatingUpDown
        '
        Me.HeatingUpDown.DecimalPlaces = 2
        Me.HeatingUpDown.Increment = New Decimal(New Integer() {25, 0, 0, 0})
        Me.HeatingUpDown.Location = New System.Drawing.Point(139, 7)
        Me.HeatingUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.HeatingUpDown.Name = "HeatingUpDown"
        Me.HeatingUpDown.Size = New System.Drawing.Size(168, 20)
        Me.HeatingUpDown.TabIndex = 13
        Me.HeatingUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.HeatingUpDown, "SAP 2009 box 98 (or SAP 2005 box 81)")
        '
        'ElectricalApplicancesLabel
        '
        Me.ElectricalApplicancesLabel.AutoSize = True
        Me.ElectricalApplicancesLabel.Location = New System.Drawing.Point(8, 156)
        Me.ElectricalApplicancesLabel.Name = "ElectricalApplicancesLabel"
        Me.ElectricalApplicancesLabel.Size = New System.Drawing.Size(105, 13)
        Me.ElectricalApplicancesLabel.TabIndex = 30
        Me.ElectricalApplicancesLabel.Text = "Electrical Appliances"
        Me.ToolTips.SetToolTip(Me.ElectricalApplicancesLabel, "This is a fixed calculation based on floor area")
        '
        'CoolingLabel
        '
        Me.CoolingLabel.AutoSize = True
        Me.CoolingLabel.Location = New System.Drawing.Point(8, 34)
        Me.CoolingLabel.Name = "CoolingLabel"
        Me.CoolingLabel.Size = New System.Drawing.Size(42, 13)
        Me.CoolingLabel.TabIndex = 14
        Me.CoolingLabel.Text = "Cooling"
        Me.ToolTips.SetToolTip(Me.CoolingLabel, "SAP 2009 box 107 (or zero)")
        '
        'IncludeAppliancesCheckBox
        '
        Me.IncludeAppliancesCheckBox.AutoSize = True
        Me.IncludeAppliancesCheckBox.Location = New System.Drawing.Point(291, 134)
        Me.IncludeAppliancesCheckBox.Name = "IncludeAppliancesCheckBox"
        Me.IncludeAppliancesCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.IncludeAppliancesCheckBox.TabIndex = 29
        Me.ToolTips.SetToolTip(Me.IncludeAppliancesCheckBox, "If you wish to enter your own value for annual radiation untick this box")
        Me.IncludeAppliancesCheckBox.UseVisualStyleBackColor = True
        '
        'CoolingUpDown
        '
        Me.CoolingUpDown.DecimalPlaces = 2
        Me.CoolingUpDown.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.CoolingUpDown.Location = New System.Drawing.Point(139, 32)
        Me.CoolingUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.CoolingUpDown.Name = "CoolingUpDown"
        Me.CoolingUpDown.Size = New System.Drawing.Size(168, 20)
        Me.CoolingUpDown.TabIndex = 15
        Me.CoolingUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.CoolingUpDown, "SAP 2009 box 107 (or zero)")
        '
        'IncludAppliancesLabel
        '
        Me.IncludAppliancesLabel.AutoSize = True
        Me.IncludAppliancesLabel.Location = New System.Drawing.Point(8, 134)
        Me.IncludAppliancesLabel.Name = "IncludAppliancesLabel"
        Me.IncludAppliancesLabel.Size = New System.Drawing.Size(103, 13)
        Me.IncludAppliancesLabel.TabIndex = 28
        Me.IncludAppliancesLabel.Text = "Include Appliances?"
        Me.ToolTips.SetToolTip(Me.IncludAppliancesLabel, "Only include appliances for code level 6 calculations")
        '
        'HotWaterLabel
        '
        Me.HotWaterLabel.AutoSize = True
        Me.HotWaterLabel.Location = New System.Drawing.Point(8, 59)
        Me.HotWaterLabel.Name = "HotWaterLabel"
        Me.HotWaterLabel.Size = New System.Drawing.Size(56, 13)
        Me.HotWaterLabel.TabIndex = 16
        Me.HotWaterLabel.Text = "Hot Water"
        Me.ToolTips.SetToolTip(Me.HotWaterLabel, "SAP 2009 box 64 (or SAP 2005 box 51)")
        '
        'LightingUpDown
        '
        Me.LightingUpDown.DecimalPlaces = 2
        Me.LightingUpDown.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.LightingUpDown.Location = New System.Drawing.Point(139, 107)
        Me.LightingUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.LightingUpDown.Name = "LightingUpDown"
        Me.LightingUpDown.Size = New System.Drawing.Size(168, 20)
        Me.LightingUpDown.TabIndex = 21
        Me.LightingUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.LightingUpDown, "SAP 2009 box 232 (or SAP 2006 appendix L, or near box 93)")
        '
        'HotWaterUpDown
        '
        Me.HotWaterUpDown.DecimalPlaces = 2
        Me.HotWaterUpDown.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.HotWaterUpDown.Location = New System.Drawing.Point(139, 57)
        Me.HotWaterUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.HotWaterUpDown.Name = "HotWaterUpDown"
        Me.HotWaterUpDown.Size = New System.Drawing.Size(168, 20)
        Me.HotWaterUpDown.TabIndex = 17
        Me.HotWaterUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.HotWaterUpDown, "SAP 2009 box 64 (or SAP 2005 box 51)")
        '
        'LightingLabel
        '
        Me.LightingLabel.AutoSize = True
        Me.LightingLabel.Location = New System.Drawing.Point(8, 109)
        Me.LightingLabel.Name = "LightingLabel"
        Me.LightingLabel.Size = New System.Drawing.Size(44, 13)
        Me.LightingLabel.TabIndex = 20
        Me.LightingLabel.Text = "Lighting"
        Me.ToolTips.SetToolTip(Me.LightingLabel, "SAP 2009 box 232 (or SAP 2006 appendix L, or near box 93)")
        '
        'PumpsAndFansLabel
        '
        Me.PumpsAndFansLabel.AutoSize = True
        Me.PumpsAndFansLabel.Location = New System.Drawing.Point(8, 84)
        Me.PumpsAndFansLabel.Name = "PumpsAndFansLabel"
        Me.PumpsAndFansLabel.Size = New System.Drawing.Size(86, 13)
        Me.PumpsAndFansLabel.TabIndex = 18
        Me.PumpsAndFansLabel.Text = "Pumps and Fans"
        Me.ToolTips.SetToolTip(Me.PumpsAndFansLabel, "SAP 2009 box 231 (or SAP 2005 box 87)")
        '
        'PumpsAndFansUpDown
        '
        Me.PumpsAndFansUpDown.DecimalPlaces = 2
        Me.PumpsAndFansUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.PumpsAndFansUpDown.Location = New System.Drawing.Point(139, 82)
        Me.PumpsAndFansUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.PumpsAndFansUpDown.Name = "PumpsAndFansUpDown"
        Me.PumpsAndFansUpDown.Size = New System.Drawing.Size(168, 20)
        Me.PumpsAndFansUpDown.TabIndex = 19
        Me.PumpsAndFansUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.PumpsAndFansUpDown, "SAP 2009 box 231 (or SAP 2005 box 87)")
        '
        'SizeGroupBox
        '
        Me.SizeGroupBox.Controls.Add(Me.Label3)
        Me.SizeGroupBox.Controls.Add(Me.FloorAreaUpDown)
        Me.SizeGroupBox.Controls.Add(Me.FloorAreaLabel)
        Me.SizeGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SizeGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SizeGroupBox.Name = "SizeGroupBox"
        Me.SizeGroupBox.Size = New System.Drawing.Size(333, 46)
        Me.SizeGroupBox.TabIndex = 0
        Me.SizeGroupBox.TabStop = False
        Me.SizeGroupBox.Text = "Size"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(294, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "m2"
        Me.ToolTips.SetToolTip(Me.Label3, "SAP 2009 box 4 (or SAP 2005 box 5)")
        '
        'FloorAreaUpDown
        '
        Me.FloorAreaUpDown.DecimalPlaces = 2
        Me.FloorAreaUpDown.Location = New System.Drawing.Point(147, 15)
        Me.FloorAreaUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.FloorAreaUpDown.Name = "FloorAreaUpDown"
        Me.FloorAreaUpDown.Size = New System.Drawing.Size(142, 20)
        Me.FloorAreaUpDown.TabIndex = 11
        Me.FloorAreaUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.FloorAreaUpDown, "SAP 2009 box 4 (or SAP 2005 box 5)")
        '
        'FloorAreaLabel
        '
        Me.FloorAreaLabel.AutoSize = True
        Me.FloorAreaLabel.Location = New System.Drawing.Point(16, 17)
        Me.FloorAreaLabel.Name = "FloorAreaLabel"
        Me.FloorAreaLabel.Size = New System.Drawing.Size(55, 13)
        Me.FloorAreaLabel.TabIndex = 10
        Me.FloorAreaLabel.Text = "Floor Area"
        Me.ToolTips.SetToolTip(Me.FloorAreaLabel, "SAP 2009 box 4 (or SAP 2005 box 5)")
        '
        'PieChart
        '
        Me.PieChart.ColourPicker = ColourPickerFromScheme1
        Me.PieChart.Location = New System.Drawing.Point(4, 241)
        Me.PieChart.Name = "PieChart"
        Me.PieChart.Size = New System.Drawing.Size(334, 245)
        Me.PieChart.TabIndex = 175
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DbEdCostsGroup1)
        Me.Panel3.Controls.Add(Me.DbEdReferenceGroup1)
        Me.Panel3.Location = New System.Drawing.Point(4, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(334, 204)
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
        'SapBuildingEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "SapBuildingEditor"
        Me.Size = New System.Drawing.Size(679, 494)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.SAPContextTabPage.ResumeLayout(False)
        Me.SAPContextTabPage.PerformLayout()
        CType(Me.HeatLossParameterUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TERUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DemandsTabPage.ResumeLayout(False)
        Me.DemandsTabPage.PerformLayout()
        CType(Me.HeatingUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoolingUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LightingUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HotWaterUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PumpsAndFansUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SizeGroupBox.ResumeLayout(False)
        Me.SizeGroupBox.PerformLayout()
        CType(Me.FloorAreaUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As dbEdReferenceGroup
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PieChart As CarbonMixerControls.chtPie
    Friend WithEvents CookingTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CookingLabel As System.Windows.Forms.Label
    Friend WithEvents ElectricalAppliancesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ElectricalApplicancesLabel As System.Windows.Forms.Label
    Friend WithEvents IncludeAppliancesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents IncludAppliancesLabel As System.Windows.Forms.Label
    Friend WithEvents LightingUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LightingLabel As System.Windows.Forms.Label
    Friend WithEvents PumpsAndFansUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents PumpsAndFansLabel As System.Windows.Forms.Label
    Friend WithEvents HotWaterUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HotWaterLabel As System.Windows.Forms.Label
    Friend WithEvents CoolingUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CoolingLabel As System.Windows.Forms.Label
    Friend WithEvents HeatingUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HeatingLabel As System.Windows.Forms.Label
    Friend WithEvents SAP2010Radio As System.Windows.Forms.RadioButton
    Friend WithEvents SAP2006Radio As System.Windows.Forms.RadioButton
    Friend WithEvents SAPYearLabel As System.Windows.Forms.Label
    Friend WithEvents MainSpaceHeatingCombo As System.Windows.Forms.ComboBox
    Friend WithEvents MainSpaceHeatingLabel As System.Windows.Forms.Label
    Friend WithEvents GasAvailableCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GasAvailableLabel As System.Windows.Forms.Label
    Friend WithEvents TERUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TERLabel As System.Windows.Forms.Label
    Friend WithEvents HeatLossParameterUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents HeatLossParameterLabel As System.Windows.Forms.Label
    Friend WithEvents SizeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FloorAreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FloorAreaLabel As System.Windows.Forms.Label
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents SAPContextTabPage As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents DemandsTabPage As C1.Win.C1Command.C1DockingTabPage

End Class
