<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnergySystemInput
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New C1.Win.C1Input.C1Button
        Me.btnOK = New C1.Win.C1Input.C1Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbArea = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.sliderQuantity = New System.Windows.Forms.TrackBar
        Me.panelQuantity = New System.Windows.Forms.Panel
        Me.tbArea = New C1.Win.C1Input.C1TextBox
        Me.tbUnit = New C1.Win.C1Input.C1TextBox
        Me.tbQuantity = New C1.Win.C1Input.C1TextBox
        Me.PanelLoad = New System.Windows.Forms.Panel
        Me.tbLoad = New C1.Win.C1Input.C1TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.sliderLoad = New System.Windows.Forms.TrackBar
        Me.tbLabel = New C1.Win.C1Input.C1TextBox
        Me.btnApply = New C1.Win.C1Input.C1Button
        Me.SupplierLabel = New System.Windows.Forms.Label
        Me.SupplierLinkLabel = New System.Windows.Forms.LinkLabel
        Me.ProductLinkLabel = New System.Windows.Forms.LinkLabel
        Me.ProductLabel = New System.Windows.Forms.Label
        Me.chtCarbonMixer = New chtCarbonMixerStdControls
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EditBuildingButton = New C1.Win.C1Input.C1Button
        Me.ApplyToAllScenariosCheckBox = New System.Windows.Forms.CheckBox
        Me.SelectEnergySystemButton = New System.Windows.Forms.Button
        Me.EnergySystemNameLabel = New System.Windows.Forms.TextBox
        CType(Me.sliderQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelQuantity.SuspendLayout()
        CType(Me.tbArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLoad.SuspendLayout()
        CType(Me.tbLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sliderLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(12, 276)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 15)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 26)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(242, 276)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 26)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Energy system:"
        '
        'lbArea
        '
        Me.lbArea.AutoSize = True
        Me.lbArea.Location = New System.Drawing.Point(163, 58)
        Me.lbArea.Name = "lbArea"
        Me.lbArea.Size = New System.Drawing.Size(55, 13)
        Me.lbArea.TabIndex = 8
        Me.lbArea.Text = "Area (m2):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Quantity:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Unit:"
        '
        'sliderQuantity
        '
        Me.sliderQuantity.Location = New System.Drawing.Point(141, 10)
        Me.sliderQuantity.Maximum = 1000
        Me.sliderQuantity.Name = "sliderQuantity"
        Me.sliderQuantity.Size = New System.Drawing.Size(171, 45)
        Me.sliderQuantity.TabIndex = 1
        Me.sliderQuantity.TabStop = False
        Me.sliderQuantity.TickFrequency = 100
        '
        'panelQuantity
        '
        Me.panelQuantity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelQuantity.Controls.Add(Me.tbArea)
        Me.panelQuantity.Controls.Add(Me.tbUnit)
        Me.panelQuantity.Controls.Add(Me.tbQuantity)
        Me.panelQuantity.Controls.Add(Me.Label4)
        Me.panelQuantity.Controls.Add(Me.sliderQuantity)
        Me.panelQuantity.Controls.Add(Me.Label5)
        Me.panelQuantity.Controls.Add(Me.lbArea)
        Me.panelQuantity.Location = New System.Drawing.Point(12, 98)
        Me.panelQuantity.Name = "panelQuantity"
        Me.panelQuantity.Size = New System.Drawing.Size(317, 88)
        Me.panelQuantity.TabIndex = 2
        '
        'tbArea
        '
        Me.tbArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbArea.DataType = GetType(Double)
        Me.tbArea.Location = New System.Drawing.Point(224, 56)
        Me.tbArea.Name = "tbArea"
        Me.tbArea.PostValidation.ErrorMessage = "Value must be >= 0"
        Me.tbArea.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.Minimum
        Me.tbArea.PostValidation.Intervals.AddRange(New C1.Win.C1Input.ValueInterval() {New C1.Win.C1Input.ValueInterval(0, Nothing, True, True)})
        Me.tbArea.PreValidation.ErrorMessage = "Error message"
        Me.tbArea.PreValidation.Inherit = CType((((C1.Win.C1Input.PreValidationInheritFlags.Minimum Or C1.Win.C1Input.PreValidationInheritFlags.IntervalMode) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.IntervalExcludeMin) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.Pattern), C1.Win.C1Input.PreValidationInheritFlags)
        Me.tbArea.Size = New System.Drawing.Size(77, 18)
        Me.tbArea.TabIndex = 3
        Me.tbArea.Tag = Nothing
        '
        'tbUnit
        '
        Me.tbUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUnit.Enabled = False
        Me.tbUnit.Location = New System.Drawing.Point(58, 56)
        Me.tbUnit.Name = "tbUnit"
        Me.tbUnit.PreValidation.ErrorMessage = "Error message"
        Me.tbUnit.PreValidation.Inherit = CType((((C1.Win.C1Input.PreValidationInheritFlags.Minimum Or C1.Win.C1Input.PreValidationInheritFlags.IntervalMode) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.IntervalExcludeMin) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.Pattern), C1.Win.C1Input.PreValidationInheritFlags)
        Me.tbUnit.Size = New System.Drawing.Size(77, 18)
        Me.tbUnit.TabIndex = 2
        Me.tbUnit.TabStop = False
        Me.tbUnit.Tag = Nothing
        '
        'tbQuantity
        '
        Me.tbQuantity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbQuantity.DataType = GetType(Double)
        Me.tbQuantity.Location = New System.Drawing.Point(58, 11)
        Me.tbQuantity.Name = "tbQuantity"
        Me.tbQuantity.NumericInput = False
        Me.tbQuantity.PostValidation.ErrorMessage = "Value must be >= 0"
        Me.tbQuantity.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.Minimum
        Me.tbQuantity.PostValidation.Intervals.AddRange(New C1.Win.C1Input.ValueInterval() {New C1.Win.C1Input.ValueInterval(0, Nothing, True, True)})
        Me.tbQuantity.PreValidation.Inherit = CType((((C1.Win.C1Input.PreValidationInheritFlags.Minimum Or C1.Win.C1Input.PreValidationInheritFlags.IntervalMode) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.IntervalExcludeMin) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.Pattern), C1.Win.C1Input.PreValidationInheritFlags)
        Me.tbQuantity.Size = New System.Drawing.Size(77, 18)
        Me.tbQuantity.TabIndex = 0
        Me.tbQuantity.Tag = Nothing
        '
        'PanelLoad
        '
        Me.PanelLoad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLoad.Controls.Add(Me.tbLoad)
        Me.PanelLoad.Controls.Add(Me.Label7)
        Me.PanelLoad.Controls.Add(Me.sliderLoad)
        Me.PanelLoad.Location = New System.Drawing.Point(12, 192)
        Me.PanelLoad.Name = "PanelLoad"
        Me.PanelLoad.Size = New System.Drawing.Size(317, 51)
        Me.PanelLoad.TabIndex = 3
        '
        'tbLoad
        '
        Me.tbLoad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLoad.DataType = GetType(Double)
        Me.tbLoad.DisplayFormat.CustomFormat = "0%"
        Me.tbLoad.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.CustomFormat
        Me.tbLoad.DisplayFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.Mask Or C1.Win.C1Input.FormatInfoInheritFlags.SecondaryMask) _
                        Or C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat) _
                        Or C1.Win.C1Input.FormatInfoInheritFlags.FormatType), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tbLoad.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.PercentageEdit
        Me.tbLoad.EditFormat.Inherit = CType((((C1.Win.C1Input.FormatInfoInheritFlags.Mask Or C1.Win.C1Input.FormatInfoInheritFlags.SecondaryMask) _
                        Or C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat) _
                        Or C1.Win.C1Input.FormatInfoInheritFlags.FormatType), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.tbLoad.Location = New System.Drawing.Point(58, 11)
        Me.tbLoad.Name = "tbLoad"
        Me.tbLoad.PostValidation.ErrorMessage = "Value must be >= 0"
        Me.tbLoad.PostValidation.Inherit = C1.Win.C1Input.PostValidationInheritFlags.Minimum
        Me.tbLoad.PostValidation.Intervals.AddRange(New C1.Win.C1Input.ValueInterval() {New C1.Win.C1Input.ValueInterval(0, Nothing, True, True)})
        Me.tbLoad.PreValidation.ErrorMessage = "Error message"
        Me.tbLoad.PreValidation.Inherit = CType((((C1.Win.C1Input.PreValidationInheritFlags.Minimum Or C1.Win.C1Input.PreValidationInheritFlags.IntervalMode) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.IntervalExcludeMin) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.Pattern), C1.Win.C1Input.PreValidationInheritFlags)
        Me.tbLoad.Size = New System.Drawing.Size(77, 18)
        Me.tbLoad.TabIndex = 0
        Me.tbLoad.Tag = Nothing
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Load:"
        '
        'sliderLoad
        '
        Me.sliderLoad.Location = New System.Drawing.Point(141, 10)
        Me.sliderLoad.Maximum = 100
        Me.sliderLoad.Name = "sliderLoad"
        Me.sliderLoad.Size = New System.Drawing.Size(171, 45)
        Me.sliderLoad.TabIndex = 1
        Me.sliderLoad.TabStop = False
        Me.sliderLoad.TickFrequency = 10
        '
        'tbLabel
        '
        Me.tbLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLabel.Location = New System.Drawing.Point(105, 7)
        Me.tbLabel.Name = "tbLabel"
        Me.tbLabel.PreValidation.ErrorMessage = "Error message"
        Me.tbLabel.PreValidation.Inherit = CType((((C1.Win.C1Input.PreValidationInheritFlags.Minimum Or C1.Win.C1Input.PreValidationInheritFlags.IntervalMode) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.IntervalExcludeMin) _
                        Or C1.Win.C1Input.PreValidationInheritFlags.Pattern), C1.Win.C1Input.PreValidationInheritFlags)
        Me.tbLabel.Size = New System.Drawing.Size(224, 18)
        Me.tbLabel.TabIndex = 0
        Me.tbLabel.Tag = Nothing
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(194, 276)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(43, 26)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'SupplierLabel
        '
        Me.SupplierLabel.AutoSize = True
        Me.SupplierLabel.Location = New System.Drawing.Point(9, 75)
        Me.SupplierLabel.Name = "SupplierLabel"
        Me.SupplierLabel.Size = New System.Drawing.Size(48, 13)
        Me.SupplierLabel.TabIndex = 9
        Me.SupplierLabel.Text = "Supplier:"
        '
        'SupplierLinkLabel
        '
        Me.SupplierLinkLabel.Location = New System.Drawing.Point(106, 74)
        Me.SupplierLinkLabel.Name = "SupplierLinkLabel"
        Me.SupplierLinkLabel.Size = New System.Drawing.Size(219, 14)
        Me.SupplierLinkLabel.TabIndex = 10
        '
        'ProductLinkLabel
        '
        Me.ProductLinkLabel.AutoEllipsis = True
        Me.ProductLinkLabel.Location = New System.Drawing.Point(106, 56)
        Me.ProductLinkLabel.Name = "ProductLinkLabel"
        Me.ProductLinkLabel.Size = New System.Drawing.Size(219, 14)
        Me.ProductLinkLabel.TabIndex = 12
        Me.ProductLinkLabel.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'ProductLabel
        '
        Me.ProductLabel.AutoSize = True
        Me.ProductLabel.Location = New System.Drawing.Point(9, 57)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(70, 13)
        Me.ProductLabel.TabIndex = 11
        Me.ProductLabel.Text = "Product Link:"
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(351, 7)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(438, 295)
        Me.chtCarbonMixer.TabIndex = 8
        '
        'EditBuildingButton
        '
        Me.EditBuildingButton.Location = New System.Drawing.Point(107, 276)
        Me.EditBuildingButton.Name = "EditBuildingButton"
        Me.EditBuildingButton.Size = New System.Drawing.Size(79, 26)
        Me.EditBuildingButton.TabIndex = 13
        Me.EditBuildingButton.Text = "Edit System"
        Me.EditBuildingButton.UseVisualStyleBackColor = True
        '
        'ApplyToAllScenariosCheckBox
        '
        Me.ApplyToAllScenariosCheckBox.AutoSize = True
        Me.ApplyToAllScenariosCheckBox.Location = New System.Drawing.Point(12, 253)
        Me.ApplyToAllScenariosCheckBox.Name = "ApplyToAllScenariosCheckBox"
        Me.ApplyToAllScenariosCheckBox.Size = New System.Drawing.Size(263, 17)
        Me.ApplyToAllScenariosCheckBox.TabIndex = 14
        Me.ApplyToAllScenariosCheckBox.Text = "Apply change wherever this energy system is used"
        Me.ApplyToAllScenariosCheckBox.UseVisualStyleBackColor = True
        '
        'SelectEnergySystemButton
        '
        Me.SelectEnergySystemButton.Location = New System.Drawing.Point(301, 29)
        Me.SelectEnergySystemButton.Name = "SelectEnergySystemButton"
        Me.SelectEnergySystemButton.Size = New System.Drawing.Size(28, 22)
        Me.SelectEnergySystemButton.TabIndex = 15
        Me.SelectEnergySystemButton.Text = "..."
        Me.SelectEnergySystemButton.UseVisualStyleBackColor = True
        '
        'EnergySystemNameLabel
        '
        Me.EnergySystemNameLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.EnergySystemNameLabel.Location = New System.Drawing.Point(105, 30)
        Me.EnergySystemNameLabel.Name = "EnergySystemNameLabel"
        Me.EnergySystemNameLabel.ReadOnly = True
        Me.EnergySystemNameLabel.Size = New System.Drawing.Size(190, 20)
        Me.EnergySystemNameLabel.TabIndex = 16
        '
        'frmEnergySystemInput
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(801, 307)
        Me.Controls.Add(Me.EnergySystemNameLabel)
        Me.Controls.Add(Me.SelectEnergySystemButton)
        Me.Controls.Add(Me.ApplyToAllScenariosCheckBox)
        Me.Controls.Add(Me.EditBuildingButton)
        Me.Controls.Add(Me.ProductLinkLabel)
        Me.Controls.Add(Me.ProductLabel)
        Me.Controls.Add(Me.SupplierLinkLabel)
        Me.Controls.Add(Me.chtCarbonMixer)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.SupplierLabel)
        Me.Controls.Add(Me.tbLabel)
        Me.Controls.Add(Me.PanelLoad)
        Me.Controls.Add(Me.panelQuantity)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnergySystemInput"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Energy System"
        CType(Me.sliderQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelQuantity.ResumeLayout(False)
        Me.panelQuantity.PerformLayout()
        CType(Me.tbArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLoad.ResumeLayout(False)
        Me.PanelLoad.PerformLayout()
        CType(Me.tbLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sliderLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As C1.Win.C1Input.C1Button
    Friend WithEvents btnOK As C1.Win.C1Input.C1Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbArea As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents sliderQuantity As System.Windows.Forms.TrackBar
    Friend WithEvents panelQuantity As System.Windows.Forms.Panel
    Friend WithEvents PanelLoad As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents sliderLoad As System.Windows.Forms.TrackBar
    Friend WithEvents tbQuantity As C1.Win.C1Input.C1TextBox
    Friend WithEvents tbUnit As C1.Win.C1Input.C1TextBox
    Friend WithEvents tbArea As C1.Win.C1Input.C1TextBox
    Friend WithEvents tbLoad As C1.Win.C1Input.C1TextBox
    Friend WithEvents tbLabel As C1.Win.C1Input.C1TextBox
    Friend WithEvents btnApply As C1.Win.C1Input.C1Button
    Friend WithEvents chtCarbonMixer As chtCarbonMixerStdControls
    Friend WithEvents SupplierLabel As System.Windows.Forms.Label
    Friend WithEvents SupplierLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ProductLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ProductLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EditBuildingButton As C1.Win.C1Input.C1Button
    Friend WithEvents ApplyToAllScenariosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SelectEnergySystemButton As System.Windows.Forms.Button
    Friend WithEvents EnergySystemNameLabel As System.Windows.Forms.TextBox
End Class
