<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HeatPumpEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HeatPumpEditor))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.chtCarbonMixer = New CarbonMixerControls.chtCarbonMixerStdControls
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.DbEdCostsGroup1 = New CarbonMixerControls.dbEdCostsGroup
        Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.EnergySpreadUpDown = New System.Windows.Forms.NumericUpDown
        Me.EnergySpreadLabel = New System.Windows.Forms.Label
        Me.RunProfileComboBox = New System.Windows.Forms.ComboBox
        Me.RunProfileLabel = New System.Windows.Forms.Label
        Me.SystemParametersGroupBox = New System.Windows.Forms.GroupBox
        Me.FuelCombo = New System.Windows.Forms.ComboBox
        Me.FuelLabel = New System.Windows.Forms.Label
        Me.NetRenewableInputTextBox = New System.Windows.Forms.TextBox
        Me.NetRenewableInputPercentageTextBox = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.NetRenewableInputLabel = New System.Windows.Forms.Label
        Me.ElectricalInputTextBox = New System.Windows.Forms.TextBox
        Me.ElectricalInputPercentageTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ElectricalInputLabel = New System.Windows.Forms.Label
        Me.ThermalOutputPercentageTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ThermalOutputUpDown = New System.Windows.Forms.NumericUpDown
        Me.ThermalOutputLabel = New System.Windows.Forms.Label
        Me.CoefficientOfPerformanceUpDown = New System.Windows.Forms.NumericUpDown
        Me.CoefficientOfPerformanceabel = New System.Windows.Forms.Label
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DemandsToMeetTable = New CarbonMixerControls.ProfileTable
        Me.DbEdBanner = New CarbonMixerControls.dbEdBanner
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.EnergySpreadUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SystemParametersGroupBox.SuspendLayout()
        CType(Me.ThermalOutputUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoefficientOfPerformanceUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.C1Sizer1.BackColor = System.Drawing.Color.Navy
        Me.C1Sizer1.Controls.Add(Me.chtCarbonMixer)
        Me.C1Sizer1.Controls.Add(Me.Panel3)
        Me.C1Sizer1.Controls.Add(Me.Panel2)
        Me.C1Sizer1.Controls.Add(Me.DbEdBanner)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "5.1975051975052:False:True;26.1954261954262:False:True;12.8898128898129:False:Tr" & _
            "ue;51.5592515592516:False:False;" & vbTab & "49.1899852724595:False:False;49.0427098674521:False:T" & _
            "rue;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(679, 481)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 229)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(334, 248)
        Me.chtCarbonMixer.TabIndex = 9
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DbEdCostsGroup1)
        Me.Panel3.Controls.Add(Me.DbEdReferenceGroup1)
        Me.Panel3.Location = New System.Drawing.Point(4, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(334, 192)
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.C1DockingTab1)
        Me.Panel2.Location = New System.Drawing.Point(342, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(333, 444)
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
        Me.C1DockingTab1.Size = New System.Drawing.Size(333, 444)
        Me.C1DockingTab1.TabIndex = 27
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Office2007Blue
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.GroupBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.SystemParametersGroupBox)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(331, 419)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "Information"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.EnergySpreadUpDown)
        Me.GroupBox1.Controls.Add(Me.EnergySpreadLabel)
        Me.GroupBox1.Controls.Add(Me.RunProfileComboBox)
        Me.GroupBox1.Controls.Add(Me.RunProfileLabel)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 151)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 268)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sizing Assumptions"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(286, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "%"
        Me.ToolTips.SetToolTip(Me.Label12, "Efficiency as an electrical generator assuming all heat is wasted - typically 10%" & _
                " - 40%. Larger systems are usually more efficient")
        '
        'EnergySpreadUpDown
        '
        Me.EnergySpreadUpDown.Location = New System.Drawing.Point(139, 50)
        Me.EnergySpreadUpDown.Name = "EnergySpreadUpDown"
        Me.EnergySpreadUpDown.Size = New System.Drawing.Size(142, 20)
        Me.EnergySpreadUpDown.TabIndex = 10
        Me.EnergySpreadUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.EnergySpreadUpDown, "Used to convert an energy demand into a power requirement")
        '
        'EnergySpreadLabel
        '
        Me.EnergySpreadLabel.AutoSize = True
        Me.EnergySpreadLabel.Location = New System.Drawing.Point(8, 52)
        Me.EnergySpreadLabel.Name = "EnergySpreadLabel"
        Me.EnergySpreadLabel.Size = New System.Drawing.Size(108, 13)
        Me.EnergySpreadLabel.TabIndex = 9
        Me.EnergySpreadLabel.Text = "Max % of day running"
        Me.ToolTips.SetToolTip(Me.EnergySpreadLabel, "Used to convert an energy demand into a power requirement")
        '
        'RunProfileComboBox
        '
        Me.RunProfileComboBox.FormattingEnabled = True
        Me.RunProfileComboBox.Items.AddRange(New Object() {"Continuous", "Normal", "High power", "Custom"})
        Me.RunProfileComboBox.Location = New System.Drawing.Point(139, 23)
        Me.RunProfileComboBox.Name = "RunProfileComboBox"
        Me.RunProfileComboBox.Size = New System.Drawing.Size(142, 21)
        Me.RunProfileComboBox.TabIndex = 2
        Me.ToolTips.SetToolTip(Me.RunProfileComboBox, resources.GetString("RunProfileComboBox.ToolTip"))
        '
        'RunProfileLabel
        '
        Me.RunProfileLabel.AutoSize = True
        Me.RunProfileLabel.Location = New System.Drawing.Point(8, 26)
        Me.RunProfileLabel.Name = "RunProfileLabel"
        Me.RunProfileLabel.Size = New System.Drawing.Size(59, 13)
        Me.RunProfileLabel.TabIndex = 1
        Me.RunProfileLabel.Text = "Run Profile"
        Me.ToolTips.SetToolTip(Me.RunProfileLabel, resources.GetString("RunProfileLabel.ToolTip"))
        '
        'SystemParametersGroupBox
        '
        Me.SystemParametersGroupBox.Controls.Add(Me.FuelCombo)
        Me.SystemParametersGroupBox.Controls.Add(Me.FuelLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.NetRenewableInputTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.NetRenewableInputPercentageTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label9)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label10)
        Me.SystemParametersGroupBox.Controls.Add(Me.NetRenewableInputLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.ElectricalInputTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.ElectricalInputPercentageTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label6)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label7)
        Me.SystemParametersGroupBox.Controls.Add(Me.ElectricalInputLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThermalOutputPercentageTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label4)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label5)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThermalOutputUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThermalOutputLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.CoefficientOfPerformanceUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.CoefficientOfPerformanceabel)
        Me.SystemParametersGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(331, 151)
        Me.SystemParametersGroupBox.TabIndex = 4
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        '
        'FuelCombo
        '
        Me.FuelCombo.Enabled = False
        Me.FuelCombo.FormattingEnabled = True
        Me.FuelCombo.Location = New System.Drawing.Point(139, 120)
        Me.FuelCombo.Name = "FuelCombo"
        Me.FuelCombo.Size = New System.Drawing.Size(142, 21)
        Me.FuelCombo.TabIndex = 32
        Me.ToolTips.SetToolTip(Me.FuelCombo, "Fuel used")
        '
        'FuelLabel
        '
        Me.FuelLabel.AutoSize = True
        Me.FuelLabel.Location = New System.Drawing.Point(8, 119)
        Me.FuelLabel.Name = "FuelLabel"
        Me.FuelLabel.Size = New System.Drawing.Size(27, 13)
        Me.FuelLabel.TabIndex = 33
        Me.FuelLabel.Text = "Fuel"
        Me.ToolTips.SetToolTip(Me.FuelLabel, "Fuel used")
        '
        'NetRenewableInputTextBox
        '
        Me.NetRenewableInputTextBox.Location = New System.Drawing.Point(139, 93)
        Me.NetRenewableInputTextBox.Name = "NetRenewableInputTextBox"
        Me.NetRenewableInputTextBox.ReadOnly = True
        Me.NetRenewableInputTextBox.Size = New System.Drawing.Size(62, 20)
        Me.NetRenewableInputTextBox.TabIndex = 30
        Me.NetRenewableInputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.NetRenewableInputTextBox, resources.GetString("NetRenewableInputTextBox.ToolTip"))
        '
        'NetRenewableInputPercentageTextBox
        '
        Me.NetRenewableInputPercentageTextBox.Location = New System.Drawing.Point(240, 94)
        Me.NetRenewableInputPercentageTextBox.Name = "NetRenewableInputPercentageTextBox"
        Me.NetRenewableInputPercentageTextBox.ReadOnly = True
        Me.NetRenewableInputPercentageTextBox.Size = New System.Drawing.Size(41, 20)
        Me.NetRenewableInputPercentageTextBox.TabIndex = 29
        Me.NetRenewableInputPercentageTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(207, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "kW"
        Me.ToolTips.SetToolTip(Me.Label9, "Calculated fuel input for rated outputs at this efficiency")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(286, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "%"
        Me.ToolTips.SetToolTip(Me.Label10, "Rated thermal output")
        '
        'NetRenewableInputLabel
        '
        Me.NetRenewableInputLabel.AutoSize = True
        Me.NetRenewableInputLabel.Location = New System.Drawing.Point(8, 96)
        Me.NetRenewableInputLabel.Name = "NetRenewableInputLabel"
        Me.NetRenewableInputLabel.Size = New System.Drawing.Size(108, 13)
        Me.NetRenewableInputLabel.TabIndex = 26
        Me.NetRenewableInputLabel.Text = "Net Renewable Input"
        Me.ToolTips.SetToolTip(Me.NetRenewableInputLabel, resources.GetString("NetRenewableInputLabel.ToolTip"))
        '
        'ElectricalInputTextBox
        '
        Me.ElectricalInputTextBox.Location = New System.Drawing.Point(139, 67)
        Me.ElectricalInputTextBox.Name = "ElectricalInputTextBox"
        Me.ElectricalInputTextBox.ReadOnly = True
        Me.ElectricalInputTextBox.Size = New System.Drawing.Size(62, 20)
        Me.ElectricalInputTextBox.TabIndex = 25
        Me.ElectricalInputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.ElectricalInputTextBox, "Electrical input calculated from the coefficient of performance")
        '
        'ElectricalInputPercentageTextBox
        '
        Me.ElectricalInputPercentageTextBox.Location = New System.Drawing.Point(240, 68)
        Me.ElectricalInputPercentageTextBox.Name = "ElectricalInputPercentageTextBox"
        Me.ElectricalInputPercentageTextBox.ReadOnly = True
        Me.ElectricalInputPercentageTextBox.Size = New System.Drawing.Size(41, 20)
        Me.ElectricalInputPercentageTextBox.TabIndex = 24
        Me.ElectricalInputPercentageTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(207, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "kW"
        Me.ToolTips.SetToolTip(Me.Label6, "Waste output calculated so that total output 100% of the fuel energy input")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(286, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "%"
        Me.ToolTips.SetToolTip(Me.Label7, "Rated thermal output")
        '
        'ElectricalInputLabel
        '
        Me.ElectricalInputLabel.AutoSize = True
        Me.ElectricalInputLabel.Location = New System.Drawing.Point(8, 70)
        Me.ElectricalInputLabel.Name = "ElectricalInputLabel"
        Me.ElectricalInputLabel.Size = New System.Drawing.Size(77, 13)
        Me.ElectricalInputLabel.TabIndex = 20
        Me.ElectricalInputLabel.Text = "Electrical Input"
        Me.ElectricalInputLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTips.SetToolTip(Me.ElectricalInputLabel, "Electrical input calculated from the coefficient of performance")
        '
        'ThermalOutputPercentageTextBox
        '
        Me.ThermalOutputPercentageTextBox.Location = New System.Drawing.Point(240, 42)
        Me.ThermalOutputPercentageTextBox.Name = "ThermalOutputPercentageTextBox"
        Me.ThermalOutputPercentageTextBox.ReadOnly = True
        Me.ThermalOutputPercentageTextBox.Size = New System.Drawing.Size(41, 20)
        Me.ThermalOutputPercentageTextBox.TabIndex = 19
        Me.ThermalOutputPercentageTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(207, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "kW"
        Me.ToolTips.SetToolTip(Me.Label4, "Rated thermal output")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(286, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "%"
        Me.ToolTips.SetToolTip(Me.Label5, "Rated thermal output")
        '
        'ThermalOutputUpDown
        '
        Me.ThermalOutputUpDown.DecimalPlaces = 2
        Me.ThermalOutputUpDown.Location = New System.Drawing.Point(139, 42)
        Me.ThermalOutputUpDown.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.ThermalOutputUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ThermalOutputUpDown.Name = "ThermalOutputUpDown"
        Me.ThermalOutputUpDown.Size = New System.Drawing.Size(62, 20)
        Me.ThermalOutputUpDown.TabIndex = 16
        Me.ThermalOutputUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.ThermalOutputUpDown, "Rated thermal output")
        Me.ThermalOutputUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ThermalOutputLabel
        '
        Me.ThermalOutputLabel.AutoSize = True
        Me.ThermalOutputLabel.Location = New System.Drawing.Point(8, 44)
        Me.ThermalOutputLabel.Name = "ThermalOutputLabel"
        Me.ThermalOutputLabel.Size = New System.Drawing.Size(80, 13)
        Me.ThermalOutputLabel.TabIndex = 15
        Me.ThermalOutputLabel.Text = "Thermal Output"
        Me.ToolTips.SetToolTip(Me.ThermalOutputLabel, "Rated thermal output")
        '
        'CoefficientOfPerformanceUpDown
        '
        Me.CoefficientOfPerformanceUpDown.DecimalPlaces = 2
        Me.CoefficientOfPerformanceUpDown.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.CoefficientOfPerformanceUpDown.Location = New System.Drawing.Point(139, 16)
        Me.CoefficientOfPerformanceUpDown.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CoefficientOfPerformanceUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CoefficientOfPerformanceUpDown.Name = "CoefficientOfPerformanceUpDown"
        Me.CoefficientOfPerformanceUpDown.Size = New System.Drawing.Size(142, 20)
        Me.CoefficientOfPerformanceUpDown.TabIndex = 6
        Me.CoefficientOfPerformanceUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.CoefficientOfPerformanceUpDown, "kWh's of thermal output for every kWh of electrical input. Typically 2.0 to 3.5. G" & _
                "round source heat pumps typically have a slightly higher COP then air source")
        Me.CoefficientOfPerformanceUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CoefficientOfPerformanceabel
        '
        Me.CoefficientOfPerformanceabel.AutoSize = True
        Me.CoefficientOfPerformanceabel.Location = New System.Drawing.Point(8, 18)
        Me.CoefficientOfPerformanceabel.Name = "CoefficientOfPerformanceabel"
        Me.CoefficientOfPerformanceabel.Size = New System.Drawing.Size(132, 13)
        Me.CoefficientOfPerformanceabel.TabIndex = 0
        Me.CoefficientOfPerformanceabel.Text = "Coefficient of Performance"
        Me.ToolTips.SetToolTip(Me.CoefficientOfPerformanceabel, "kWh's of thermal output for every kWh of electrical input. Typically 2.0 to 3.5. G" & _
                "round source heat pumps typically have a slightly higher COP then air source")
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.GroupBox2)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(331, 419)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "Output"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DemandsToMeetTable)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(331, 419)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Demands to meet"
        '
        'DemandsToMeetTable
        '
        Me.DemandsToMeetTable.DemandDriven = True
        Me.DemandsToMeetTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DemandsToMeetTable.EnergyObject = Nothing
        Me.DemandsToMeetTable.ForcePositiveValues = False
        Me.DemandsToMeetTable.Location = New System.Drawing.Point(3, 16)
        Me.DemandsToMeetTable.Name = "DemandsToMeetTable"
        Me.DemandsToMeetTable.ShowBalance = False
        Me.DemandsToMeetTable.ShowTotals = False
        Me.DemandsToMeetTable.Size = New System.Drawing.Size(325, 400)
        Me.DemandsToMeetTable.TabIndex = 26
        Me.DemandsToMeetTable.Units = ""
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
        'HeatPumpEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "HTAddingNewHeatPump.html")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "HeatPumpEditor"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(679, 481)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.EnergySpreadUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SystemParametersGroupBox.ResumeLayout(False)
        Me.SystemParametersGroupBox.PerformLayout()
        CType(Me.ThermalOutputUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoefficientOfPerformanceUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As CarbonMixerControls.dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As CarbonMixerControls.dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As CarbonMixerControls.dbEdReferenceGroup
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents chtCarbonMixer As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CoefficientOfPerformanceUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CoefficientOfPerformanceabel As System.Windows.Forms.Label
    Friend WithEvents ThermalOutputPercentageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ThermalOutputUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThermalOutputLabel As System.Windows.Forms.Label
    Friend WithEvents ElectricalInputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ElectricalInputPercentageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ElectricalInputLabel As System.Windows.Forms.Label
    Friend WithEvents NetRenewableInputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NetRenewableInputPercentageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NetRenewableInputLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RunProfileComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RunProfileLabel As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents EnergySpreadUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents EnergySpreadLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DemandsToMeetTable As CarbonMixerControls.ProfileTable
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents FuelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FuelLabel As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
