<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dbEdCostsGroup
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBoxCosts = New System.Windows.Forms.GroupBox
        Me.InputAnnualCost = New ctrlLabelledTextBox
        Me.InputInstallationCost = New ctrlLabelledTextBox
        Me.InputItemCost = New ctrlLabelledTextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxCosts.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxCosts
        '
        Me.GroupBoxCosts.Controls.Add(Me.InputAnnualCost)
        Me.GroupBoxCosts.Controls.Add(Me.InputInstallationCost)
        Me.GroupBoxCosts.Controls.Add(Me.InputItemCost)
        Me.GroupBoxCosts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxCosts.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxCosts.Name = "GroupBoxCosts"
        Me.GroupBoxCosts.Size = New System.Drawing.Size(335, 91)
        Me.GroupBoxCosts.TabIndex = 3
        Me.GroupBoxCosts.TabStop = False
        Me.GroupBoxCosts.Text = "Costs"
        '
        'InputAnnualCost
        '
        Me.InputAnnualCost.IsReadOnly = False
        Me.InputAnnualCost.Location = New System.Drawing.Point(5, 61)
        Me.InputAnnualCost.MaxValue = 99999999.0R
        Me.InputAnnualCost.Name = "InputAnnualCost"
        Me.InputAnnualCost.Size = New System.Drawing.Size(326, 26)
        Me.InputAnnualCost.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.InputAnnualCost, "Maintenance cost of item")
        Me.InputAnnualCost.Value = 0
        '
        'InputInstallationCost
        '
        Me.InputInstallationCost.IsReadOnly = False
        Me.InputInstallationCost.Location = New System.Drawing.Point(5, 38)
        Me.InputInstallationCost.MaxValue = 99999999.0R
        Me.InputInstallationCost.Name = "InputInstallationCost"
        Me.InputInstallationCost.Size = New System.Drawing.Size(326, 26)
        Me.InputInstallationCost.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.InputInstallationCost, "Cost of installing item")
        Me.InputInstallationCost.Value = 0
        '
        'InputItemCost
        '
        Me.InputItemCost.IsReadOnly = False
        Me.InputItemCost.Location = New System.Drawing.Point(5, 14)
        Me.InputItemCost.MaxValue = 99999999.0R
        Me.InputItemCost.Name = "InputItemCost"
        Me.InputItemCost.Size = New System.Drawing.Size(326, 26)
        Me.InputItemCost.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.InputItemCost, "Purchase cost of item")
        Me.InputItemCost.Value = 0
        '
        'dbEdCostsGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxCosts)
        Me.Name = "dbEdCostsGroup"
        Me.Size = New System.Drawing.Size(335, 91)
        Me.GroupBoxCosts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxCosts As System.Windows.Forms.GroupBox
    Friend WithEvents InputAnnualCost As ctrlLabelledTextBox
    Friend WithEvents InputInstallationCost As ctrlLabelledTextBox
    Friend WithEvents InputItemCost As ctrlLabelledTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
