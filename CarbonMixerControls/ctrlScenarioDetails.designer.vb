<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlScenarioDetails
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
        Me.C1DropDownFeedInTariff = New C1.Win.C1Input.C1DropDownControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.C1DropDownFuel = New C1.Win.C1Input.C1DropDownControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.BuildDatePicker = New C1.Win.C1Input.C1DateEdit
        CType(Me.C1DropDownFeedInTariff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DropDownFuel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuildDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1DropDownFeedInTariff
        '
        Me.C1DropDownFeedInTariff.DropDownFormAlign = C1.Win.C1Input.DropDownFormAlignmentEnum.LeftRight
        Me.C1DropDownFeedInTariff.DropDownFormClassName = "CarbonMixerControls.C1DropDownList"
        Me.C1DropDownFeedInTariff.InitialSelection = C1.Win.C1Input.InitialSelectionEnum.AllText
        Me.C1DropDownFeedInTariff.Location = New System.Drawing.Point(60, 21)
        Me.C1DropDownFeedInTariff.Name = "C1DropDownFeedInTariff"
        Me.C1DropDownFeedInTariff.Size = New System.Drawing.Size(200, 20)
        Me.C1DropDownFeedInTariff.TabIndex = 0
        Me.C1DropDownFeedInTariff.Tag = Nothing
        Me.C1DropDownFeedInTariff.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.C1DropDownFeedInTariff.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Incentives"
        '
        'C1DropDownFuel
        '
        Me.C1DropDownFuel.DropDownFormAlign = C1.Win.C1Input.DropDownFormAlignmentEnum.LeftRight
        Me.C1DropDownFuel.DropDownFormClassName = "CarbonMixerControls.C1DropDownList"
        Me.C1DropDownFuel.InitialSelection = C1.Win.C1Input.InitialSelectionEnum.AllText
        Me.C1DropDownFuel.Location = New System.Drawing.Point(60, -1)
        Me.C1DropDownFuel.Name = "C1DropDownFuel"
        Me.C1DropDownFuel.Size = New System.Drawing.Size(200, 20)
        Me.C1DropDownFuel.TabIndex = 2
        Me.C1DropDownFuel.Tag = Nothing
        Me.C1DropDownFuel.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.C1DropDownFuel.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Fuel Table"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Build Date"
        '
        'BuildDatePicker
        '
        Me.BuildDatePicker.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.BuildDatePicker.DisplayFormat.Inherit = CType(((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat Or C1.Win.C1Input.FormatInfoInheritFlags.NullText) _
                    Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
                    Or C1.Win.C1Input.FormatInfoInheritFlags.TrimStart) _
                    Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.BuildDatePicker.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.BuildDatePicker.Location = New System.Drawing.Point(60, 43)
        Me.BuildDatePicker.Name = "BuildDatePicker"
        Me.BuildDatePicker.Size = New System.Drawing.Size(200, 20)
        Me.BuildDatePicker.TabIndex = 9
        Me.BuildDatePicker.Tag = Nothing
        Me.BuildDatePicker.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.BuildDatePicker.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ctrlScenarioDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BuildDatePicker)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.C1DropDownFuel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1DropDownFeedInTariff)
        Me.Name = "ctrlScenarioDetails"
        Me.Size = New System.Drawing.Size(266, 64)
        CType(Me.C1DropDownFeedInTariff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DropDownFuel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuildDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1DropDownFeedInTariff As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1DropDownFuel As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BuildDatePicker As C1.Win.C1Input.C1DateEdit

End Class
