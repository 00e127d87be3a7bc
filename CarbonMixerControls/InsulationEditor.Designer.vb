<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsulationEditor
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
        Me.InstallationCostUpDown = New System.Windows.Forms.NumericUpDown
        Me.InstallationCostLabel = New System.Windows.Forms.Label
        Me.ThinExampleLabel = New System.Windows.Forms.Label
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox
        Me.ChangeImageButton = New System.Windows.Forms.Button
        Me.URLTextBox = New System.Windows.Forms.TextBox
        Me.SystemParametersGroupBox = New System.Windows.Forms.GroupBox
        Me.ThickCostUpDown = New System.Windows.Forms.NumericUpDown
        Me.ThickUValueUpDown = New System.Windows.Forms.NumericUpDown
        Me.ThickThicknessUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label = New System.Windows.Forms.Label
        Me.ThinCostUpDown = New System.Windows.Forms.NumericUpDown
        Me.ThinUValueUpDown = New System.Windows.Forms.NumericUpDown
        Me.ThinThicknessUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.SupplierCombo = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Banner = New CarbonMixerControls.dbEdBanner
        CType(Me.InstallationCostUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SystemParametersGroupBox.SuspendLayout()
        CType(Me.ThickCostUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThickUValueUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThickThicknessUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThinCostUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThinUValueUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThinThicknessUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'InstallationCostUpDown
        '
        Me.InstallationCostUpDown.DecimalPlaces = 2
        Me.InstallationCostUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.InstallationCostUpDown.Location = New System.Drawing.Point(107, 19)
        Me.InstallationCostUpDown.Name = "InstallationCostUpDown"
        Me.InstallationCostUpDown.Size = New System.Drawing.Size(120, 20)
        Me.InstallationCostUpDown.TabIndex = 8
        Me.InstallationCostUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.InstallationCostUpDown, "Cost of installing the system")
        '
        'InstallationCostLabel
        '
        Me.InstallationCostLabel.AutoSize = True
        Me.InstallationCostLabel.Location = New System.Drawing.Point(6, 21)
        Me.InstallationCostLabel.Name = "InstallationCostLabel"
        Me.InstallationCostLabel.Size = New System.Drawing.Size(81, 13)
        Me.InstallationCostLabel.TabIndex = 7
        Me.InstallationCostLabel.Text = "Installation Cost"
        Me.ToolTip1.SetToolTip(Me.InstallationCostLabel, "Cost of installing the system")
        '
        'ThinExampleLabel
        '
        Me.ThinExampleLabel.AutoSize = True
        Me.ThinExampleLabel.Location = New System.Drawing.Point(6, 76)
        Me.ThinExampleLabel.Name = "ThinExampleLabel"
        Me.ThinExampleLabel.Size = New System.Drawing.Size(70, 13)
        Me.ThinExampleLabel.TabIndex = 7
        Me.ThinExampleLabel.Text = "Thin example"
        Me.ToolTip1.SetToolTip(Me.ThinExampleLabel, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(3, 16)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(399, 20)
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
        Me.URLTextBox.Size = New System.Drawing.Size(343, 20)
        Me.URLTextBox.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.URLTextBox, "CTRL + Click to follow link (more details of this item)")
        '
        'SystemParametersGroupBox
        '
        Me.SystemParametersGroupBox.Controls.Add(Me.ThickCostUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThickUValueUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThickThicknessUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label4)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label3)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label2)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThinCostUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThinUValueUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThinThicknessUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.Label1)
        Me.SystemParametersGroupBox.Controls.Add(Me.ThinExampleLabel)
        Me.SystemParametersGroupBox.Controls.Add(Me.InstallationCostUpDown)
        Me.SystemParametersGroupBox.Controls.Add(Me.InstallationCostLabel)
        Me.SystemParametersGroupBox.Location = New System.Drawing.Point(3, 109)
        Me.SystemParametersGroupBox.Name = "SystemParametersGroupBox"
        Me.SystemParametersGroupBox.Size = New System.Drawing.Size(408, 129)
        Me.SystemParametersGroupBox.TabIndex = 5
        Me.SystemParametersGroupBox.TabStop = False
        Me.SystemParametersGroupBox.Text = "System Parameters"
        Me.ToolTip1.SetToolTip(Me.SystemParametersGroupBox, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'ThickCostUpDown
        '
        Me.ThickCostUpDown.DecimalPlaces = 2
        Me.ThickCostUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.ThickCostUpDown.Location = New System.Drawing.Point(281, 100)
        Me.ThickCostUpDown.Name = "ThickCostUpDown"
        Me.ThickCostUpDown.Size = New System.Drawing.Size(80, 20)
        Me.ThickCostUpDown.TabIndex = 32
        Me.ThickCostUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ThickCostUpDown, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'ThickUValueUpDown
        '
        Me.ThickUValueUpDown.DecimalPlaces = 1
        Me.ThickUValueUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ThickUValueUpDown.Location = New System.Drawing.Point(195, 100)
        Me.ThickUValueUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ThickUValueUpDown.Name = "ThickUValueUpDown"
        Me.ThickUValueUpDown.Size = New System.Drawing.Size(80, 20)
        Me.ThickUValueUpDown.TabIndex = 31
        Me.ThickUValueUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ThickUValueUpDown, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'ThickThicknessUpDown
        '
        Me.ThickThicknessUpDown.DecimalPlaces = 2
        Me.ThickThicknessUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.ThickThicknessUpDown.Location = New System.Drawing.Point(109, 100)
        Me.ThickThicknessUpDown.Name = "ThickThicknessUpDown"
        Me.ThickThicknessUpDown.Size = New System.Drawing.Size(80, 20)
        Me.ThickThicknessUpDown.TabIndex = 30
        Me.ThickThicknessUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ThickThicknessUpDown, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Thick example"
        Me.ToolTip1.SetToolTip(Me.Label4, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(278, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Cost per m2"
        Me.ToolTip1.SetToolTip(Me.Label3, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(192, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "U-value W/m2K"
        Me.ToolTip1.SetToolTip(Me.Label2, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(106, 58)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(79, 13)
        Me.Label.TabIndex = 26
        Me.Label.Text = "Thickness (m2)"
        Me.ToolTip1.SetToolTip(Me.Label, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'ThinCostUpDown
        '
        Me.ThinCostUpDown.DecimalPlaces = 2
        Me.ThinCostUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.ThinCostUpDown.Location = New System.Drawing.Point(281, 74)
        Me.ThinCostUpDown.Name = "ThinCostUpDown"
        Me.ThinCostUpDown.Size = New System.Drawing.Size(80, 20)
        Me.ThinCostUpDown.TabIndex = 25
        Me.ThinCostUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ThinCostUpDown, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'ThinUValueUpDown
        '
        Me.ThinUValueUpDown.DecimalPlaces = 1
        Me.ThinUValueUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ThinUValueUpDown.Location = New System.Drawing.Point(195, 74)
        Me.ThinUValueUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ThinUValueUpDown.Name = "ThinUValueUpDown"
        Me.ThinUValueUpDown.Size = New System.Drawing.Size(80, 20)
        Me.ThinUValueUpDown.TabIndex = 24
        Me.ThinUValueUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ThinUValueUpDown, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'ThinThicknessUpDown
        '
        Me.ThinThicknessUpDown.DecimalPlaces = 2
        Me.ThinThicknessUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.ThinThicknessUpDown.Location = New System.Drawing.Point(109, 74)
        Me.ThinThicknessUpDown.Name = "ThinThicknessUpDown"
        Me.ThinThicknessUpDown.Size = New System.Drawing.Size(80, 20)
        Me.ThinThicknessUpDown.TabIndex = 23
        Me.ThinThicknessUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ThinThicknessUpDown, "Carbon Mixer requires a thick example and a thick example of the insulation so th" & _
                "at it can extrapolate thickness and cost for any U-value.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(233, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "£/m2"
        Me.ToolTip1.SetToolTip(Me.Label1, "Cost of installing the light including the fitting")
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.SupplierCombo)
        Me.GroupBox.Controls.Add(Me.DescriptionTextBox)
        Me.GroupBox.Controls.Add(Me.ChangeImageButton)
        Me.GroupBox.Controls.Add(Me.URLTextBox)
        Me.GroupBox.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(408, 100)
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
        Me.SupplierCombo.Size = New System.Drawing.Size(343, 21)
        Me.SupplierCombo.TabIndex = 182
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(426, 252)
        Me.Panel1.Controls.Add(Me.GroupBox)
        Me.Panel1.Controls.Add(Me.SystemParametersGroupBox)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(426, 252)
        Me.Panel1.TabIndex = 24
        '
        'Banner
        '
        Me.Banner.AllowSave = True
        Me.Banner.Dock = System.Windows.Forms.DockStyle.Top
        Me.Banner.EditorName = Nothing
        Me.Banner.EnergyObjectName = Nothing
        Me.Banner.Location = New System.Drawing.Point(0, 0)
        Me.Banner.Name = "Banner"
        Me.Banner.Size = New System.Drawing.Size(426, 25)
        Me.Banner.TabIndex = 23
        '
        'InsulationEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Banner)
        Me.Name = "InsulationEditor"
        Me.Size = New System.Drawing.Size(426, 277)
        CType(Me.InstallationCostUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SystemParametersGroupBox.ResumeLayout(False)
        Me.SystemParametersGroupBox.PerformLayout()
        CType(Me.ThickCostUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThickUValueUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThickThicknessUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThinCostUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThinUValueUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThinThicknessUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents InstallationCostUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents InstallationCostLabel As System.Windows.Forms.Label
    Friend WithEvents SystemParametersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ThinExampleLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SupplierCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ChangeImageButton As System.Windows.Forms.Button
    Friend WithEvents URLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Banner As CarbonMixerControls.dbEdBanner
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ThickCostUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThickUValueUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThickThicknessUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents ThinCostUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThinUValueUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThinThicknessUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
