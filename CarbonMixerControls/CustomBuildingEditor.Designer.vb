<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomBuildingEditor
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
        Me.components = New System.ComponentModel.Container()
        Dim ColourPickerFromScheme1 As CarbonMixerControls.ColourPickerFromScheme = New CarbonMixerControls.ColourPickerFromScheme()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.PieChart = New CarbonMixerControls.chtPie()
        Me.chtCarbonMixer = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DbEdCostsGroup1 = New CarbonMixerControls.dbEdCostsGroup()
        Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.ThermalTabPage = New C1.Win.C1Command.C1DockingTabPage()
        Me.ThermalBalanceTable = New CarbonMixerControls.ProfileTable()
        Me.HumidificationTabPage = New C1.Win.C1Command.C1DockingTabPage()
        Me.HumidificationTable = New CarbonMixerControls.ProfileTable()
        Me.HotWaterTabPage = New C1.Win.C1Command.C1DockingTabPage()
        Me.HotWaterTable = New CarbonMixerControls.ProfileTable()
        Me.ElectricalTabPage = New C1.Win.C1Command.C1DockingTabPage()
        Me.ElectricTable = New CarbonMixerControls.ProfileTable()
        Me.SizeGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FloorAreaUpDown = New System.Windows.Forms.NumericUpDown()
        Me.FloorAreaLabel = New System.Windows.Forms.Label()
        Me.DbEdBanner = New CarbonMixerControls.dbEdBanner()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.ThermalTabPage.SuspendLayout()
        Me.HumidificationTabPage.SuspendLayout()
        Me.HotWaterTabPage.SuspendLayout()
        Me.ElectricalTabPage.SuspendLayout()
        Me.SizeGroupBox.SuspendLayout()
        CType(Me.FloorAreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(891, 444)
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.C1Sizer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(891, 444)
        Me.Panel1.TabIndex = 2
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.Navy
        Me.C1Sizer1.Controls.Add(Me.PieChart)
        Me.C1Sizer1.Controls.Add(Me.chtCarbonMixer)
        Me.C1Sizer1.Controls.Add(Me.Panel3)
        Me.C1Sizer1.Controls.Add(Me.Panel2)
        Me.C1Sizer1.Controls.Add(Me.DbEdBanner)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "5.63063063063063:False:True;43.9189189189189:False:True;22.2972972972973:True:Fal" & _
            "se;23.6486486486486:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "41.3019079685746:True:False;57.351290684624:True:Fals" & _
            "e;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(891, 444)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'PieChart
        '
        Me.PieChart.ColourPicker = ColourPickerFromScheme1
        Me.PieChart.Location = New System.Drawing.Point(4, 232)
        Me.PieChart.Name = "PieChart"
        Me.PieChart.Size = New System.Drawing.Size(368, 99)
        Me.PieChart.TabIndex = 176
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 335)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(368, 105)
        Me.chtCarbonMixer.TabIndex = 9
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DbEdCostsGroup1)
        Me.Panel3.Controls.Add(Me.DbEdReferenceGroup1)
        Me.Panel3.Location = New System.Drawing.Point(4, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(368, 195)
        Me.Panel3.TabIndex = 25
        '
        'DbEdCostsGroup1
        '
        Me.DbEdCostsGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DbEdCostsGroup1.EnergyObject = Nothing
        Me.DbEdCostsGroup1.Location = New System.Drawing.Point(0, 98)
        Me.DbEdCostsGroup1.Name = "DbEdCostsGroup1"
        Me.DbEdCostsGroup1.Size = New System.Drawing.Size(368, 94)
        Me.DbEdCostsGroup1.TabIndex = 2
        '
        'DbEdReferenceGroup1
        '
        Me.DbEdReferenceGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DbEdReferenceGroup1.EnergyObject = Nothing
        Me.DbEdReferenceGroup1.Location = New System.Drawing.Point(0, 0)
        Me.DbEdReferenceGroup1.Name = "DbEdReferenceGroup1"
        Me.DbEdReferenceGroup1.Size = New System.Drawing.Size(368, 98)
        Me.DbEdReferenceGroup1.SuppliersTable = Nothing
        Me.DbEdReferenceGroup1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.C1DockingTab1)
        Me.Panel2.Controls.Add(Me.SizeGroupBox)
        Me.Panel2.Location = New System.Drawing.Point(376, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(511, 407)
        Me.Panel2.TabIndex = 24
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.ThermalTabPage)
        Me.C1DockingTab1.Controls.Add(Me.HumidificationTabPage)
        Me.C1DockingTab1.Controls.Add(Me.HotWaterTabPage)
        Me.C1DockingTab1.Controls.Add(Me.ElectricalTabPage)
        Me.C1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab1.Location = New System.Drawing.Point(0, 44)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedIndex = 4
        Me.C1DockingTab1.Size = New System.Drawing.Size(511, 363)
        Me.C1DockingTab1.TabIndex = 193
        Me.C1DockingTab1.TabLayout = CType(3, C1.Win.C1Command.ButtonLayoutEnum)
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = CType(6, C1.Win.C1Command.TabStyleEnum)
        Me.C1DockingTab1.VisualStyle = CType(2, C1.Win.C1Command.VisualStyle)
        Me.C1DockingTab1.VisualStyleBase = CType(2, C1.Win.C1Command.VisualStyle)
        '
        'ThermalTabPage
        '
        Me.ThermalTabPage.Controls.Add(Me.ThermalBalanceTable)
        Me.ThermalTabPage.Location = New System.Drawing.Point(1, 24)
        Me.ThermalTabPage.Name = "ThermalTabPage"
        Me.ThermalTabPage.Size = New System.Drawing.Size(509, 338)
        Me.ThermalTabPage.TabIndex = 0
        Me.ThermalTabPage.Text = "Thermal Balance"
        '
        'ThermalBalanceTable
        '
        Me.ThermalBalanceTable.DemandDriven = False
        Me.ThermalBalanceTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThermalBalanceTable.EnergyObject = Nothing
        Me.ThermalBalanceTable.ForcePositiveValues = False
        Me.ThermalBalanceTable.Location = New System.Drawing.Point(0, 0)
        Me.ThermalBalanceTable.Name = "ThermalBalanceTable"
        Me.ThermalBalanceTable.ShowBalance = True
        Me.ThermalBalanceTable.ShowTotals = True
        Me.ThermalBalanceTable.Size = New System.Drawing.Size(509, 338)
        Me.ThermalBalanceTable.TabIndex = 0
        Me.ThermalBalanceTable.Units = "kWh/m2"
        '
        'HumidificationTabPage
        '
        Me.HumidificationTabPage.Controls.Add(Me.HumidificationTable)
        Me.HumidificationTabPage.Location = New System.Drawing.Point(1, 24)
        Me.HumidificationTabPage.Name = "HumidificationTabPage"
        Me.HumidificationTabPage.Size = New System.Drawing.Size(509, 338)
        Me.HumidificationTabPage.TabIndex = 1
        Me.HumidificationTabPage.Text = "Humidification"
        '
        'HumidificationTable
        '
        Me.HumidificationTable.DemandDriven = False
        Me.HumidificationTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HumidificationTable.EnergyObject = Nothing
        Me.HumidificationTable.ForcePositiveValues = False
        Me.HumidificationTable.Location = New System.Drawing.Point(0, 0)
        Me.HumidificationTable.Name = "HumidificationTable"
        Me.HumidificationTable.ShowBalance = False
        Me.HumidificationTable.ShowTotals = True
        Me.HumidificationTable.Size = New System.Drawing.Size(509, 338)
        Me.HumidificationTable.TabIndex = 0
        Me.HumidificationTable.Units = "kWh/m2"
        '
        'HotWaterTabPage
        '
        Me.HotWaterTabPage.Controls.Add(Me.HotWaterTable)
        Me.HotWaterTabPage.Location = New System.Drawing.Point(1, 24)
        Me.HotWaterTabPage.Name = "HotWaterTabPage"
        Me.HotWaterTabPage.Size = New System.Drawing.Size(509, 338)
        Me.HotWaterTabPage.TabIndex = 2
        Me.HotWaterTabPage.Text = "Hot Water"
        '
        'HotWaterTable
        '
        Me.HotWaterTable.DemandDriven = False
        Me.HotWaterTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HotWaterTable.EnergyObject = Nothing
        Me.HotWaterTable.ForcePositiveValues = True
        Me.HotWaterTable.Location = New System.Drawing.Point(0, 0)
        Me.HotWaterTable.Name = "HotWaterTable"
        Me.HotWaterTable.ShowBalance = False
        Me.HotWaterTable.ShowTotals = True
        Me.HotWaterTable.Size = New System.Drawing.Size(509, 338)
        Me.HotWaterTable.TabIndex = 0
        Me.HotWaterTable.Units = "kWh/m2"
        '
        'ElectricalTabPage
        '
        Me.ElectricalTabPage.Controls.Add(Me.ElectricTable)
        Me.ElectricalTabPage.Location = New System.Drawing.Point(1, 24)
        Me.ElectricalTabPage.Name = "ElectricalTabPage"
        Me.ElectricalTabPage.Size = New System.Drawing.Size(509, 338)
        Me.ElectricalTabPage.TabIndex = 3
        Me.ElectricalTabPage.Text = "Electrical"
        '
        'ElectricTable
        '
        Me.ElectricTable.DemandDriven = False
        Me.ElectricTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElectricTable.EnergyObject = Nothing
        Me.ElectricTable.ForcePositiveValues = True
        Me.ElectricTable.Location = New System.Drawing.Point(0, 0)
        Me.ElectricTable.Name = "ElectricTable"
        Me.ElectricTable.ShowBalance = False
        Me.ElectricTable.ShowTotals = True
        Me.ElectricTable.Size = New System.Drawing.Size(509, 338)
        Me.ElectricTable.TabIndex = 0
        Me.ElectricTable.Units = "kWh/m2"
        '
        'SizeGroupBox
        '
        Me.SizeGroupBox.Controls.Add(Me.Label3)
        Me.SizeGroupBox.Controls.Add(Me.FloorAreaUpDown)
        Me.SizeGroupBox.Controls.Add(Me.FloorAreaLabel)
        Me.SizeGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.SizeGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SizeGroupBox.Name = "SizeGroupBox"
        Me.SizeGroupBox.Size = New System.Drawing.Size(511, 44)
        Me.SizeGroupBox.TabIndex = 1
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
        'DbEdBanner
        '
        Me.DbEdBanner.AllowSave = True
        Me.DbEdBanner.EditorName = Nothing
        Me.DbEdBanner.EnergyObjectName = Nothing
        Me.DbEdBanner.Location = New System.Drawing.Point(4, 4)
        Me.DbEdBanner.Name = "DbEdBanner"
        Me.DbEdBanner.Size = New System.Drawing.Size(883, 25)
        Me.DbEdBanner.TabIndex = 0
        '
        'CustomBuildingEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "CustomBuildingEditor"
        Me.Size = New System.Drawing.Size(891, 444)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.ThermalTabPage.ResumeLayout(False)
        Me.HumidificationTabPage.ResumeLayout(False)
        Me.HotWaterTabPage.ResumeLayout(False)
        Me.ElectricalTabPage.ResumeLayout(False)
        Me.SizeGroupBox.ResumeLayout(False)
        Me.SizeGroupBox.PerformLayout()
        CType(Me.FloorAreaUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As dbEdReferenceGroup
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents chtCarbonMixer As chtCarbonMixerStdControls
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ThermalBalanceTable As ProfileTable
    Friend WithEvents HotWaterTable As ProfileTable
    Friend WithEvents HumidificationTable As ProfileTable
    Friend WithEvents ElectricTable As ProfileTable
    Friend WithEvents PieChart As chtPie
    Friend WithEvents SizeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FloorAreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FloorAreaLabel As System.Windows.Forms.Label
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents ThermalTabPage As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents HumidificationTabPage As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents HotWaterTabPage As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents ElectricalTabPage As C1.Win.C1Command.C1DockingTabPage

End Class
