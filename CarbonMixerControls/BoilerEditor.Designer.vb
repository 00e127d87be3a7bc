<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BoilerEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BoilerEditor))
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
        Me.FuelInputTextBox = New System.Windows.Forms.TextBox
        Me.FuelInputPercentageTextBox = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.FuelInputLabel = New System.Windows.Forms.Label
        Me.WasteTextBox = New System.Windows.Forms.TextBox
        Me.WastePercentageTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.WasteLabel = New System.Windows.Forms.Label
        Me.ThermalOutputPercentageTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ThermalOutputUpDown = New System.Windows.Forms.NumericUpDown
        Me.ThermalOutputLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.EfficiencyUpDown = New System.Windows.Forms.NumericUpDown
        Me.EfficiencyLabel = New System.Windows.Forms.Label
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
        CType(Me.EfficiencyUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.C1Sizer1.GridDefinition = "5.1975051975052:False:True;26.1954261954262:False:True;13.0977130977131:False:Tr" & _
            "ue;51.3513513513514:False:False;" & vbTab & "49.1899852724595:False:False;49.0427098674521:False:Tr" & _
            "ue;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(679, 481)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 230)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(334, 247)
        Me.chtCarbonMixer.TabIndex = 9
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DbEdCostsGroup1)
        Me.Panel3.Controls.Add(Me.DbEdReferenceGroup1)
        Me.Panel3.Location = New System.Drawing.Point(4, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(334, 193)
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
        Me.C1DockingTab1.TabIndex = 13
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2003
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
        Me.GroupBox1.TabIndex = 6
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
        Me.SystemParametersGroupBox.Controls.Add(Me.FuelInputTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.FuelInputPercentageTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label9)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label10)
        Me.SystemParametersGroupBox.Controls.Add(Me.FuelInputLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.WasteTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.WastePercentageTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label6)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label7)
        Me.SystemParametersGroupBox.Controls.Add(Me.WasteLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThermalOutputPercentageTextBox)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label4)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label5)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThermalOutputUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThermalOutputLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label2)
        Me.SystemParametersGroupBox.Controls.Add(Me.EfficiencyUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.EfficiencyLabel)
        Me.SystemParametersGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(331, 151)
        Me.SystemParametersGroupBox.TabIndex = 5
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        '
        'FuelCombo
        '
        Me.FuelCombo.FormattingEnabled = True
        Me.FuelCombo.Location = New System.Drawing.Point(139, 119)
        Me.FuelCombo.Name = "FuelCombo"
        Me.FuelCombo.Size = New System.Drawing.Size(142, 21)
        Me.FuelCombo.TabIndex = 3
        Me.ToolTips.SetToolTip(Me.FuelCombo, "Fuel used")
        '
        'FuelLabel
        '
        Me.FuelLabel.AutoSize = True
        Me.FuelLabel.Location = New System.Drawing.Point(8, 118)
        Me.FuelLabel.Name = "FuelLabel"
        Me.FuelLabel.Size = New System.Drawing.Size(27, 13)
        Me.FuelLabel.TabIndex = 31
        Me.FuelLabel.Text = "Fuel"
        Me.ToolTips.SetToolTip(Me.FuelLabel, "Fuel used")
        '
        'FuelInputTextBox
        '
        Me.FuelInputTextBox.Location = New System.Drawing.Point(139, 93)
        Me.FuelInputTextBox.Name = "FuelInputTextBox"
        Me.FuelInputTextBox.ReadOnly = True
        Me.FuelInputTextBox.Size = New System.Drawing.Size(62, 20)
        Me.FuelInputTextBox.TabIndex = 30
        Me.FuelInputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.FuelInputTextBox, "Calculated fuel input for rated outputs at this efficiency")
        '
        'FuelInputPercentageTextBox
        '
        Me.FuelInputPercentageTextBox.Location = New System.Drawing.Point(240, 94)
        Me.FuelInputPercentageTextBox.Name = "FuelInputPercentageTextBox"
        Me.FuelInputPercentageTextBox.ReadOnly = True
        Me.FuelInputPercentageTextBox.Size = New System.Drawing.Size(41, 20)
        Me.FuelInputPercentageTextBox.TabIndex = 29
        Me.FuelInputPercentageTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'FuelInputLabel
        '
        Me.FuelInputLabel.AutoSize = True
        Me.FuelInputLabel.Location = New System.Drawing.Point(8, 96)
        Me.FuelInputLabel.Name = "FuelInputLabel"
        Me.FuelInputLabel.Size = New System.Drawing.Size(54, 13)
        Me.FuelInputLabel.TabIndex = 26
        Me.FuelInputLabel.Text = "Fuel Input"
        Me.ToolTips.SetToolTip(Me.FuelInputLabel, "Calculated fuel input for rated outputs at this efficiency")
        '
        'WasteTextBox
        '
        Me.WasteTextBox.Location = New System.Drawing.Point(139, 67)
        Me.WasteTextBox.Name = "WasteTextBox"
        Me.WasteTextBox.ReadOnly = True
        Me.WasteTextBox.Size = New System.Drawing.Size(62, 20)
        Me.WasteTextBox.TabIndex = 25
        Me.WasteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.WasteTextBox, "Waste output calculated so that total output 100% of the fuel energy input")
        '
        'WastePercentageTextBox
        '
        Me.WastePercentageTextBox.Location = New System.Drawing.Point(240, 68)
        Me.WastePercentageTextBox.Name = "WastePercentageTextBox"
        Me.WastePercentageTextBox.ReadOnly = True
        Me.WastePercentageTextBox.Size = New System.Drawing.Size(41, 20)
        Me.WastePercentageTextBox.TabIndex = 24
        Me.WastePercentageTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'WasteLabel
        '
        Me.WasteLabel.AutoSize = True
        Me.WasteLabel.Location = New System.Drawing.Point(8, 70)
        Me.WasteLabel.Name = "WasteLabel"
        Me.WasteLabel.Size = New System.Drawing.Size(38, 13)
        Me.WasteLabel.TabIndex = 20
        Me.WasteLabel.Text = "Waste"
        Me.ToolTips.SetToolTip(Me.WasteLabel, "Waste output calculated so that total output 100% of the fuel energy input")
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
        Me.ThermalOutputUpDown.Name = "ThermalOutputUpDown"
        Me.ThermalOutputUpDown.Size = New System.Drawing.Size(62, 20)
        Me.ThermalOutputUpDown.TabIndex = 16
        Me.ThermalOutputUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.ThermalOutputUpDown, "Rated thermal output")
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "%"
        Me.ToolTips.SetToolTip(Me.Label2, "Thermal output per kWh of fuel consumed - typically 60% - 95%")
        '
        'EfficiencyUpDown
        '
        Me.EfficiencyUpDown.DecimalPlaces = 2
        Me.EfficiencyUpDown.Location = New System.Drawing.Point(139, 16)
        Me.EfficiencyUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.EfficiencyUpDown.Name = "EfficiencyUpDown"
        Me.EfficiencyUpDown.Size = New System.Drawing.Size(142, 20)
        Me.EfficiencyUpDown.TabIndex = 6
        Me.EfficiencyUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.EfficiencyUpDown, "Thermal output per kWh of fuel consumed - typically 60% - 95%")
        Me.EfficiencyUpDown.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'EfficiencyLabel
        '
        Me.EfficiencyLabel.AutoSize = True
        Me.EfficiencyLabel.Location = New System.Drawing.Point(8, 18)
        Me.EfficiencyLabel.Name = "EfficiencyLabel"
        Me.EfficiencyLabel.Size = New System.Drawing.Size(53, 13)
        Me.EfficiencyLabel.TabIndex = 0
        Me.EfficiencyLabel.Text = "Efficiency"
        Me.ToolTips.SetToolTip(Me.EfficiencyLabel, "Thermal output per kWh of fuel consumed - typically 60% - 95%")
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
        Me.GroupBox2.TabIndex = 13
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
        'BoilerEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "HTAddingNewBoiler.html")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "BoilerEditor"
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
        CType(Me.EfficiencyUpDown, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents EnergySpreadUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents EnergySpreadLabel As System.Windows.Forms.Label
    Friend WithEvents RunProfileComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RunProfileLabel As System.Windows.Forms.Label
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FuelInputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FuelInputPercentageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FuelInputLabel As System.Windows.Forms.Label
    Friend WithEvents WasteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WastePercentageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents WasteLabel As System.Windows.Forms.Label
    Friend WithEvents ThermalOutputPercentageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ThermalOutputUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThermalOutputLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EfficiencyUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents EfficiencyLabel As System.Windows.Forms.Label
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DemandsToMeetTable As CarbonMixerControls.ProfileTable
    Friend WithEvents FuelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FuelLabel As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider


End Class
