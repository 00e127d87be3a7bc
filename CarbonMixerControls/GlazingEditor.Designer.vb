<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GlazingEditor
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.UValueUpDown = New System.Windows.Forms.NumericUpDown
        Me.UValueLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.InstallationCostUpDown = New System.Windows.Forms.NumericUpDown
        Me.InstallationCostLabel = New System.Windows.Forms.Label
        Me.ItemCostUpDown = New System.Windows.Forms.NumericUpDown
        Me.ItemCostLabel = New System.Windows.Forms.Label
        Me.TypeLabel = New System.Windows.Forms.Label
        Me.TypeCombo = New System.Windows.Forms.ComboBox
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox
        Me.ChangeImageButton = New System.Windows.Forms.Button
        Me.URLTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.SystemParametersGroupBox = New System.Windows.Forms.GroupBox
        Me.CostsGroupBox = New System.Windows.Forms.GroupBox
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.SupplierCombo = New System.Windows.Forms.ComboBox
        Me.Banner = New CarbonMixerControls.dbEdBanner
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.UValueUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InstallationCostUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemCostUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SystemParametersGroupBox.SuspendLayout()
        Me.CostsGroupBox.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UValueUpDown
        '
        Me.UValueUpDown.DecimalPlaces = 1
        Me.UValueUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.UValueUpDown.Location = New System.Drawing.Point(144, 19)
        Me.UValueUpDown.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UValueUpDown.Name = "UValueUpDown"
        Me.UValueUpDown.Size = New System.Drawing.Size(120, 20)
        Me.UValueUpDown.TabIndex = 8
        Me.UValueUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.UValueUpDown, "Average U-value for this glazing type")
        '
        'UValueLabel
        '
        Me.UValueLabel.AutoSize = True
        Me.UValueLabel.Location = New System.Drawing.Point(6, 21)
        Me.UValueLabel.Name = "UValueLabel"
        Me.UValueLabel.Size = New System.Drawing.Size(45, 13)
        Me.UValueLabel.TabIndex = 7
        Me.UValueLabel.Text = "U-Value"
        Me.ToolTip1.SetToolTip(Me.UValueLabel, "Average U-value for this glazing type")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "£/m2"
        Me.ToolTip1.SetToolTip(Me.Label2, "Cost of installing the system")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(270, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "£/m2"
        Me.ToolTip1.SetToolTip(Me.Label1, "Cost of buying the system")
        '
        'InstallationCostUpDown
        '
        Me.InstallationCostUpDown.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.InstallationCostUpDown.Location = New System.Drawing.Point(144, 38)
        Me.InstallationCostUpDown.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.InstallationCostUpDown.Name = "InstallationCostUpDown"
        Me.InstallationCostUpDown.Size = New System.Drawing.Size(120, 20)
        Me.InstallationCostUpDown.TabIndex = 5
        Me.InstallationCostUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.InstallationCostUpDown, "Cost of installing the system")
        '
        'InstallationCostLabel
        '
        Me.InstallationCostLabel.AutoSize = True
        Me.InstallationCostLabel.Location = New System.Drawing.Point(6, 40)
        Me.InstallationCostLabel.Name = "InstallationCostLabel"
        Me.InstallationCostLabel.Size = New System.Drawing.Size(81, 13)
        Me.InstallationCostLabel.TabIndex = 4
        Me.InstallationCostLabel.Text = "Installation Cost"
        Me.ToolTip1.SetToolTip(Me.InstallationCostLabel, "Cost of installing the system")
        '
        'ItemCostUpDown
        '
        Me.ItemCostUpDown.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ItemCostUpDown.Location = New System.Drawing.Point(144, 14)
        Me.ItemCostUpDown.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.ItemCostUpDown.Name = "ItemCostUpDown"
        Me.ItemCostUpDown.Size = New System.Drawing.Size(120, 20)
        Me.ItemCostUpDown.TabIndex = 3
        Me.ItemCostUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ItemCostUpDown, "Cost of buying the system")
        '
        'ItemCostLabel
        '
        Me.ItemCostLabel.AutoSize = True
        Me.ItemCostLabel.Location = New System.Drawing.Point(6, 16)
        Me.ItemCostLabel.Name = "ItemCostLabel"
        Me.ItemCostLabel.Size = New System.Drawing.Size(51, 13)
        Me.ItemCostLabel.TabIndex = 2
        Me.ItemCostLabel.Text = "Item Cost"
        Me.ToolTip1.SetToolTip(Me.ItemCostLabel, "Cost of buying the system")
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Location = New System.Drawing.Point(6, 47)
        Me.TypeLabel.Name = "TypeLabel"
        Me.TypeLabel.Size = New System.Drawing.Size(31, 13)
        Me.TypeLabel.TabIndex = 7
        Me.TypeLabel.Text = "Type"
        Me.ToolTip1.SetToolTip(Me.TypeLabel, "Select the nearest equivalent description of this glazing type")
        '
        'TypeCombo
        '
        Me.TypeCombo.FormattingEnabled = True
        Me.TypeCombo.Items.AddRange(New Object() {"Single Glazed", "Double Glazed - Air or argon filled", "Double Glazed - Low-E hard-coat", "Double Glazed - Low-E soft-coat", "Double Glazed - Secondary glazing", "Triple Glazed - Air or argon filled", "Triple Glazed - Low-E hard-coat", "Triple Glazed - Low-E soft-coat"})
        Me.TypeCombo.Location = New System.Drawing.Point(43, 45)
        Me.TypeCombo.Name = "TypeCombo"
        Me.TypeCombo.Size = New System.Drawing.Size(221, 21)
        Me.TypeCombo.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.TypeCombo, "Select the nearest equivalent description of this glazing type")
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(3, 16)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(306, 20)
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
        Me.URLTextBox.Size = New System.Drawing.Size(250, 20)
        Me.URLTextBox.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.URLTextBox, "CTRL + Click to follow link (more details of this item)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(266, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "W/m2K"
        Me.ToolTip1.SetToolTip(Me.Label3, "Cost of installing the system")
        '
        'SystemParametersGroupBox
        '
        Me.SystemParametersGroupBox.Controls.Add(Me.Label3)
        Me.SystemParametersGroupBox.Controls.Add(Me.TypeCombo)
        Me.SystemParametersGroupBox.Controls.Add(Me.TypeLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.UValueUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.UValueLabel)
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(3, 182)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(312, 75)
        Me.SystemParametersGroupBox.TabIndex = 5
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        '
        'CostsGroupBox
        '
        Me.CostsGroupBox.Controls.Add(Me.Label2)
        Me.CostsGroupBox.Controls.Add(Me.Label1)
        Me.CostsGroupBox.Controls.Add(Me.InstallationCostUpDown)
        Me.CostsGroupBox.Controls.Add(Me.InstallationCostLabel)
        Me.CostsGroupBox.Controls.Add(Me.ItemCostUpDown)
        Me.CostsGroupBox.Controls.Add(Me.ItemCostLabel)
        Me.CostsGroupBox.Location = New System.Drawing.Point(3, 109)
        Me.CostsGroupBox.Name = "CostsGroupBox"
        Me.CostsGroupBox.Size = New System.Drawing.Size(312, 67)
        Me.CostsGroupBox.TabIndex = 6
        Me.CostsGroupBox.TabStop = False
        Me.CostsGroupBox.Text = "Costs"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.SupplierCombo)
        Me.GroupBox.Controls.Add(Me.DescriptionTextBox)
        Me.GroupBox.Controls.Add(Me.ChangeImageButton)
        Me.GroupBox.Controls.Add(Me.URLTextBox)
        Me.GroupBox.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(312, 100)
        Me.GroupBox.TabIndex = 22
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Energy System"
        '
        'SupplierCombo
        '
        Me.SupplierCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SupplierCombo.FormattingEnabled = True
        Me.SupplierCombo.Location = New System.Drawing.Point(59, 66)
        Me.SupplierCombo.Name = "SupplierCombo"
        Me.SupplierCombo.Size = New System.Drawing.Size(250, 21)
        Me.SupplierCombo.TabIndex = 182
        '
        'Banner
        '
        Me.Banner.AllowSave = True
        Me.Banner.Dock = System.Windows.Forms.DockStyle.Top
        Me.Banner.EditorName = Nothing
        Me.Banner.EnergyObjectName = Nothing
        Me.Banner.Location = New System.Drawing.Point(0, 0)
        Me.Banner.Name = "Banner"
        Me.Banner.Size = New System.Drawing.Size(329, 25)
        Me.Banner.TabIndex = 23
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(329, 270)
        Me.Panel1.Controls.Add(Me.GroupBox)
        Me.Panel1.Controls.Add(Me.SystemParametersGroupBox)
        Me.Panel1.Controls.Add(Me.CostsGroupBox)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 270)
        Me.Panel1.TabIndex = 24
        '
        'GlazingEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Banner)
        Me.Name = "GlazingEditor"
        Me.Size = New System.Drawing.Size(329, 295)
        CType(Me.UValueUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InstallationCostUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemCostUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SystemParametersGroupBox.ResumeLayout(False)
        Me.SystemParametersGroupBox.PerformLayout()
        Me.CostsGroupBox.ResumeLayout(False)
        Me.CostsGroupBox.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UValueUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents UValueLabel As System.Windows.Forms.Label
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CostsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents InstallationCostUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents InstallationCostLabel As System.Windows.Forms.Label
    Friend WithEvents ItemCostUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ItemCostLabel As System.Windows.Forms.Label
    Friend WithEvents TypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SupplierCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ChangeImageButton As System.Windows.Forms.Button
    Friend WithEvents URLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Banner As CarbonMixerControls.dbEdBanner
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
