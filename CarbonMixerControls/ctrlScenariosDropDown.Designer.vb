<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlScenariosDropDown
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
        Me.C1DropDownScenario = New C1.Win.C1Input.C1DropDownControl
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.C1DropDownScenario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1DropDownScenario
        '
        Me.C1DropDownScenario.DropDownFormAlign = C1.Win.C1Input.DropDownFormAlignmentEnum.Left
        Me.C1DropDownScenario.DropDownFormClassName = "CarbonMixerControls.C1DropDownList"
        Me.C1DropDownScenario.InitialSelection = C1.Win.C1Input.InitialSelectionEnum.CaretAtStart
        Me.C1DropDownScenario.Location = New System.Drawing.Point(60, 0)
        Me.C1DropDownScenario.Name = "C1DropDownScenario"
        Me.C1DropDownScenario.Size = New System.Drawing.Size(160, 20)
        Me.C1DropDownScenario.TabIndex = 0
        Me.C1DropDownScenario.Tag = Nothing
        Me.C1DropDownScenario.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        Me.C1DropDownScenario.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Scenario"
        '
        'ctrlScenariosDropDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C1DropDownScenario)
        Me.Name = "ctrlScenariosDropDown"
        Me.Size = New System.Drawing.Size(221, 21)
        CType(Me.C1DropDownScenario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1DropDownScenario As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
