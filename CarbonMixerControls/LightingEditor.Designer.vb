<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LightingEditor
    Inherits System.Windows.Forms.UserControl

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
        Me.CostsGroupBox = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PurchaseCostUpDown = New System.Windows.Forms.NumericUpDown
        Me.PurchaseCostLabel = New System.Windows.Forms.Label
        Me.InstallationCostUpDown = New System.Windows.Forms.NumericUpDown
        Me.InstallationCostLabel = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.WattageUpDown = New System.Windows.Forms.NumericUpDown
        Me.WattageLabel = New System.Windows.Forms.Label
        Me.LampLumensLabel = New System.Windows.Forms.Label
        Me.LampLumensUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.CircuitEfficiencyUpDown = New System.Windows.Forms.NumericUpDown
        Me.CircuitEfficiencyLabel = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LifeUpDown = New System.Windows.Forms.NumericUpDown
        Me.LifeLabel = New System.Windows.Forms.Label
        Me.MaintenanceFactorUpDown = New System.Windows.Forms.NumericUpDown
        Me.MaintenenceFactorLabel = New System.Windows.Forms.Label
        Me.DownwardLORLabel = New System.Windows.Forms.Label
        Me.LightingTypeLabel = New System.Windows.Forms.Label
        Me.LightingTypeCombo = New System.Windows.Forms.ComboBox
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox
        Me.ChangeImageButton = New System.Windows.Forms.Button
        Me.URLTextBox = New System.Windows.Forms.TextBox
        Me.DownwardLORUpDown = New System.Windows.Forms.NumericUpDown
        Me.SystemParametersGroupBox = New System.Windows.Forms.GroupBox
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.SupplierCombo = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Banner = New CarbonMixerControls.dbEdBanner
        Me.CostsGroupBox.SuspendLayout()
        CType(Me.PurchaseCostUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InstallationCostUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WattageUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LampLumensUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CircuitEfficiencyUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LifeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaintenanceFactorUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DownwardLORUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SystemParametersGroupBox.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CostsGroupBox
        '
        Me.CostsGroupBox.Controls.Add(Me.Label2)
        Me.CostsGroupBox.Controls.Add(Me.Label1)
        Me.CostsGroupBox.Controls.Add(Me.PurchaseCostUpDown)
        Me.CostsGroupBox.Controls.Add(Me.PurchaseCostLabel)
        Me.CostsGroupBox.Controls.Add(Me.InstallationCostUpDown)
        Me.CostsGroupBox.Controls.Add(Me.InstallationCostLabel)
        Me.CostsGroupBox.Location = New System.Drawing.Point(3, 109)
        Me.CostsGroupBox.Name = "CostsGroupBox"
        Me.CostsGroupBox.Size = New System.Drawing.Size(336, 67)
        Me.CostsGroupBox.TabIndex = 1
        Me.CostsGroupBox.TabStop = False
        Me.CostsGroupBox.Text = "Costs"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "£"
        Me.ToolTip1.SetToolTip(Me.Label2, "Cost of replacing the light, not including the fitting")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(270, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "£"
        Me.ToolTip1.SetToolTip(Me.Label1, "Cost of installing the light including the fitting")
        '
        'PurchaseCostUpDown
        '
        Me.PurchaseCostUpDown.Location = New System.Drawing.Point(144, 38)
        Me.PurchaseCostUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.PurchaseCostUpDown.Name = "PurchaseCostUpDown"
        Me.PurchaseCostUpDown.Size = New System.Drawing.Size(120, 20)
        Me.PurchaseCostUpDown.TabIndex = 5
        Me.PurchaseCostUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.PurchaseCostUpDown, "Cost of purchasing or replacing the light, not including the fitting")
        '
        'PurchaseCostLabel
        '
        Me.PurchaseCostLabel.AutoSize = True
        Me.PurchaseCostLabel.Location = New System.Drawing.Point(6, 40)
        Me.PurchaseCostLabel.Name = "PurchaseCostLabel"
        Me.PurchaseCostLabel.Size = New System.Drawing.Size(76, 13)
        Me.PurchaseCostLabel.TabIndex = 4
        Me.PurchaseCostLabel.Text = "Purchase Cost"
        Me.ToolTip1.SetToolTip(Me.PurchaseCostLabel, "Cost of replacing the light, not including the fitting")
        '
        'InstallationCostUpDown
        '
        Me.InstallationCostUpDown.Location = New System.Drawing.Point(144, 14)
        Me.InstallationCostUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.InstallationCostUpDown.Name = "InstallationCostUpDown"
        Me.InstallationCostUpDown.Size = New System.Drawing.Size(120, 20)
        Me.InstallationCostUpDown.TabIndex = 3
        Me.InstallationCostUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.InstallationCostUpDown, "Cost of installing the light including the fitting")
        '
        'InstallationCostLabel
        '
        Me.InstallationCostLabel.AutoSize = True
        Me.InstallationCostLabel.Location = New System.Drawing.Point(6, 16)
        Me.InstallationCostLabel.Name = "InstallationCostLabel"
        Me.InstallationCostLabel.Size = New System.Drawing.Size(81, 13)
        Me.InstallationCostLabel.TabIndex = 2
        Me.InstallationCostLabel.Text = "Installation Cost"
        Me.ToolTip1.SetToolTip(Me.InstallationCostLabel, "Cost of installing the light including the fitting")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(270, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "w"
        Me.ToolTip1.SetToolTip(Me.Label3, "Wattage of the lamp")
        '
        'WattageUpDown
        '
        Me.WattageUpDown.Location = New System.Drawing.Point(144, 19)
        Me.WattageUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.WattageUpDown.Name = "WattageUpDown"
        Me.WattageUpDown.Size = New System.Drawing.Size(120, 20)
        Me.WattageUpDown.TabIndex = 8
        Me.WattageUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.WattageUpDown, "Wattage of the lamp")
        '
        'WattageLabel
        '
        Me.WattageLabel.AutoSize = True
        Me.WattageLabel.Location = New System.Drawing.Point(6, 21)
        Me.WattageLabel.Name = "WattageLabel"
        Me.WattageLabel.Size = New System.Drawing.Size(48, 13)
        Me.WattageLabel.TabIndex = 7
        Me.WattageLabel.Text = "Wattage"
        Me.ToolTip1.SetToolTip(Me.WattageLabel, "Wattage of the lamp")
        '
        'LampLumensLabel
        '
        Me.LampLumensLabel.AutoSize = True
        Me.LampLumensLabel.Location = New System.Drawing.Point(6, 47)
        Me.LampLumensLabel.Name = "LampLumensLabel"
        Me.LampLumensLabel.Size = New System.Drawing.Size(73, 13)
        Me.LampLumensLabel.TabIndex = 7
        Me.LampLumensLabel.Text = "Lamp Lumens"
        Me.ToolTip1.SetToolTip(Me.LampLumensLabel, "Lumens emitted from the lamp")
        '
        'LampLumensUpDown
        '
        Me.LampLumensUpDown.Location = New System.Drawing.Point(144, 45)
        Me.LampLumensUpDown.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.LampLumensUpDown.Name = "LampLumensUpDown"
        Me.LampLumensUpDown.Size = New System.Drawing.Size(120, 20)
        Me.LampLumensUpDown.TabIndex = 8
        Me.LampLumensUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.LampLumensUpDown, "Lumens emitted from the lamp")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(270, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "lm"
        Me.ToolTip1.SetToolTip(Me.Label5, "Lumens emitted from the lamp")
        '
        'CircuitEfficiencyUpDown
        '
        Me.CircuitEfficiencyUpDown.DecimalPlaces = 2
        Me.CircuitEfficiencyUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.CircuitEfficiencyUpDown.Location = New System.Drawing.Point(144, 71)
        Me.CircuitEfficiencyUpDown.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CircuitEfficiencyUpDown.Name = "CircuitEfficiencyUpDown"
        Me.CircuitEfficiencyUpDown.Size = New System.Drawing.Size(120, 20)
        Me.CircuitEfficiencyUpDown.TabIndex = 11
        Me.CircuitEfficiencyUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.CircuitEfficiencyUpDown, "This will be less than 1.0 for any system with a driver, typically 0.85 - 0.95. T" & _
                "his means that the luminaire will consume more Watts of power than the wattage o" & _
                "f the lamp")
        '
        'CircuitEfficiencyLabel
        '
        Me.CircuitEfficiencyLabel.AutoSize = True
        Me.CircuitEfficiencyLabel.Location = New System.Drawing.Point(6, 73)
        Me.CircuitEfficiencyLabel.Name = "CircuitEfficiencyLabel"
        Me.CircuitEfficiencyLabel.Size = New System.Drawing.Size(85, 13)
        Me.CircuitEfficiencyLabel.TabIndex = 10
        Me.CircuitEfficiencyLabel.Text = "Circuit Efficiency"
        Me.ToolTip1.SetToolTip(Me.CircuitEfficiencyLabel, "This will be less than 1.0 for any system with a driver, typically 0.85 - 0.95. T" & _
                "his means that the luminaire will consume more Watts of power than the wattage o" & _
                "f the lamp")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "hours"
        Me.ToolTip1.SetToolTip(Me.Label4, "Average life of the lamp before a replacement is required")
        '
        'LifeUpDown
        '
        Me.LifeUpDown.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LifeUpDown.Location = New System.Drawing.Point(144, 202)
        Me.LifeUpDown.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.LifeUpDown.Name = "LifeUpDown"
        Me.LifeUpDown.Size = New System.Drawing.Size(120, 20)
        Me.LifeUpDown.TabIndex = 15
        Me.LifeUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.LifeUpDown, "Average life of the lamp before a replacement is required")
        '
        'LifeLabel
        '
        Me.LifeLabel.AutoSize = True
        Me.LifeLabel.Location = New System.Drawing.Point(6, 204)
        Me.LifeLabel.Name = "LifeLabel"
        Me.LifeLabel.Size = New System.Drawing.Size(24, 13)
        Me.LifeLabel.TabIndex = 12
        Me.LifeLabel.Text = "Life"
        Me.ToolTip1.SetToolTip(Me.LifeLabel, "Average life of the lamp before a replacement is required")
        '
        'MaintenanceFactorUpDown
        '
        Me.MaintenanceFactorUpDown.DecimalPlaces = 2
        Me.MaintenanceFactorUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.MaintenanceFactorUpDown.Location = New System.Drawing.Point(144, 176)
        Me.MaintenanceFactorUpDown.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MaintenanceFactorUpDown.Name = "MaintenanceFactorUpDown"
        Me.MaintenanceFactorUpDown.Size = New System.Drawing.Size(120, 20)
        Me.MaintenanceFactorUpDown.TabIndex = 14
        Me.MaintenanceFactorUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.MaintenanceFactorUpDown, "The effect of deterioration of the lamp due to age and dirt. Typically 0.5 - 0.9 " & _
                "depending on how well the lamp is sealed and how dirty the environment.")
        '
        'MaintenenceFactorLabel
        '
        Me.MaintenenceFactorLabel.AutoSize = True
        Me.MaintenenceFactorLabel.Location = New System.Drawing.Point(6, 178)
        Me.MaintenenceFactorLabel.Name = "MaintenenceFactorLabel"
        Me.MaintenenceFactorLabel.Size = New System.Drawing.Size(102, 13)
        Me.MaintenenceFactorLabel.TabIndex = 13
        Me.MaintenenceFactorLabel.Text = "Maintenence Factor"
        Me.ToolTip1.SetToolTip(Me.MaintenenceFactorLabel, "The effect of deterioration of the lamp due to age and dirt. Typically 0.5 - 0.9 " & _
                "depending on how well the lamp is sealed and how dirty the environment.")
        '
        'DownwardLORLabel
        '
        Me.DownwardLORLabel.AutoSize = True
        Me.DownwardLORLabel.Location = New System.Drawing.Point(6, 138)
        Me.DownwardLORLabel.Name = "DownwardLORLabel"
        Me.DownwardLORLabel.Size = New System.Drawing.Size(83, 13)
        Me.DownwardLORLabel.TabIndex = 18
        Me.DownwardLORLabel.Text = "Downward LOR"
        Me.ToolTip1.SetToolTip(Me.DownwardLORLabel, "This will be less than 1.0 for any system with a driver, typically 0.85 - 0.95. T" & _
                "his means that the luminaire will consume more Watts of power than the wattage o" & _
                "f the lamp")
        '
        'LightingTypeLabel
        '
        Me.LightingTypeLabel.AutoSize = True
        Me.LightingTypeLabel.Location = New System.Drawing.Point(6, 108)
        Me.LightingTypeLabel.Name = "LightingTypeLabel"
        Me.LightingTypeLabel.Size = New System.Drawing.Size(71, 13)
        Me.LightingTypeLabel.TabIndex = 10
        Me.LightingTypeLabel.Text = "Lighting Type"
        Me.ToolTip1.SetToolTip(Me.LightingTypeLabel, "Select a lamp type based on how it will light the working plane. See the DLOR bel" & _
                "ow to check that you have chosen the right type")
        '
        'LightingTypeCombo
        '
        Me.LightingTypeCombo.FormattingEnabled = True
        Me.LightingTypeCombo.Items.AddRange(New Object() {"Direct", "Semi-direct", "General diffusing", "Semi-indirect", "Indirect", "Custom"})
        Me.LightingTypeCombo.Location = New System.Drawing.Point(143, 108)
        Me.LightingTypeCombo.Name = "LightingTypeCombo"
        Me.LightingTypeCombo.Size = New System.Drawing.Size(121, 21)
        Me.LightingTypeCombo.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.LightingTypeCombo, "Select a lamp type based on how it will light the working plane. See the DLOR bel" & _
                "ow to check that you have chosen the right type")
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(3, 16)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(327, 20)
        Me.DescriptionTextBox.TabIndex = 181
        Me.DescriptionTextBox.Text = "Description"
        Me.ToolTip1.SetToolTip(Me.DescriptionTextBox, "Brief description of this item")
        '
        'ChangeImageButton
        '
        Me.ChangeImageButton.Location = New System.Drawing.Point(9, 41)
        Me.ChangeImageButton.Name = "ChangeImageButton"
        Me.ChangeImageButton.Size = New System.Drawing.Size(44, 44)
        Me.ChangeImageButton.TabIndex = 180
        Me.ToolTip1.SetToolTip(Me.ChangeImageButton, "Select an image to represent this item")
        Me.ChangeImageButton.UseVisualStyleBackColor = True
        '
        'URLTextBox
        '
        Me.URLTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URLTextBox.ForeColor = System.Drawing.Color.Blue
        Me.URLTextBox.Location = New System.Drawing.Point(59, 40)
        Me.URLTextBox.Name = "URLTextBox"
        Me.URLTextBox.Size = New System.Drawing.Size(271, 20)
        Me.URLTextBox.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.URLTextBox, "CTRL + Click to follow link (more details of this item)")
        '
        'DownwardLORUpDown
        '
        Me.DownwardLORUpDown.DecimalPlaces = 2
        Me.DownwardLORUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.DownwardLORUpDown.Location = New System.Drawing.Point(144, 135)
        Me.DownwardLORUpDown.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DownwardLORUpDown.Name = "DownwardLORUpDown"
        Me.DownwardLORUpDown.Size = New System.Drawing.Size(120, 20)
        Me.DownwardLORUpDown.TabIndex = 21
        Me.DownwardLORUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.DownwardLORUpDown, "This will be less than 1.0 for any system with a driver, typically 0.85 - 0.95. T" & _
                "his means that the luminaire will consume more Watts of power than the wattage o" & _
                "f the lamp")
        '
        'SystemParametersGroupBox
        '
        Me.SystemParametersGroupBox.Controls.Add(Me.DownwardLORUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.LightingTypeCombo)
        Me.SystemParametersGroupBox.Controls.Add(Me.DownwardLORLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label4)
        Me.SystemParametersGroupBox.Controls.Add(Me.LifeUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.LifeLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.MaintenanceFactorUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.MaintenenceFactorLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.LightingTypeLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.CircuitEfficiencyUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.CircuitEfficiencyLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label5)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label3)
        Me.SystemParametersGroupBox.Controls.Add(Me.LampLumensUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.LampLumensLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.WattageUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.WattageLabel)
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(3, 182)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(336, 226)
        Me.SystemParametersGroupBox.TabIndex = 2
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.SupplierCombo)
        Me.GroupBox.Controls.Add(Me.DescriptionTextBox)
        Me.GroupBox.Controls.Add(Me.ChangeImageButton)
        Me.GroupBox.Controls.Add(Me.URLTextBox)
        Me.GroupBox.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(336, 100)
        Me.GroupBox.TabIndex = 24
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Energy System"
        '
        'SupplierCombo
        '
        Me.SupplierCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SupplierCombo.FormattingEnabled = True
        Me.SupplierCombo.Location = New System.Drawing.Point(59, 66)
        Me.SupplierCombo.Name = "SupplierCombo"
        Me.SupplierCombo.Size = New System.Drawing.Size(271, 21)
        Me.SupplierCombo.TabIndex = 182
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(348, 420)
        Me.Panel1.Controls.Add(Me.GroupBox)
        Me.Panel1.Controls.Add(Me.SystemParametersGroupBox)
        Me.Panel1.Controls.Add(Me.CostsGroupBox)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(355, 420)
        Me.Panel1.TabIndex = 25
        '
        'Banner
        '
        Me.Banner.AllowSave = True
        Me.Banner.Dock = System.Windows.Forms.DockStyle.Top
        Me.Banner.EditorName = Nothing
        Me.Banner.EnergyObjectName = Nothing
        Me.Banner.Location = New System.Drawing.Point(0, 0)
        Me.Banner.Name = "Banner"
        Me.Banner.Size = New System.Drawing.Size(355, 25)
        Me.Banner.TabIndex = 23
        '
        'LightingEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Banner)
        Me.Name = "LightingEditor"
        Me.Size = New System.Drawing.Size(355, 445)
        Me.CostsGroupBox.ResumeLayout(False)
        Me.CostsGroupBox.PerformLayout()
        CType(Me.PurchaseCostUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InstallationCostUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WattageUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LampLumensUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CircuitEfficiencyUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LifeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaintenanceFactorUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DownwardLORUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SystemParametersGroupBox.ResumeLayout(False)
        Me.SystemParametersGroupBox.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CostsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents InstallationCostLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PurchaseCostUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents PurchaseCostLabel As System.Windows.Forms.Label
    Friend WithEvents InstallationCostUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LampLumensUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LampLumensLabel As System.Windows.Forms.Label
    Friend WithEvents WattageUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents WattageLabel As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LifeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LifeLabel As System.Windows.Forms.Label
    Friend WithEvents MaintenanceFactorUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MaintenenceFactorLabel As System.Windows.Forms.Label
    Friend WithEvents CircuitEfficiencyUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CircuitEfficiencyLabel As System.Windows.Forms.Label
    Friend WithEvents DownwardLORLabel As System.Windows.Forms.Label
    Friend WithEvents LightingTypeLabel As System.Windows.Forms.Label
    Friend WithEvents LightingTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Banner As CarbonMixerControls.dbEdBanner
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SupplierCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ChangeImageButton As System.Windows.Forms.Button
    Friend WithEvents URLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DownwardLORUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
