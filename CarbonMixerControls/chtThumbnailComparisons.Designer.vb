<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chtThumbnailComparisons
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
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.ChtNonRenReduction = New CarbonMixerControls.chtFossilFuel
        Me.ChtCO2Reduction = New CarbonMixerControls.chtCO2Emissions
        Me.ChtRunningCosts = New CarbonMixerControls.chtRunningCosts
        Me.ChtCapitalCosts = New CarbonMixerControls.chtBuildCosts
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.ChtNonRenReduction)
        Me.C1Sizer1.Controls.Add(Me.ChtCO2Reduction)
        Me.C1Sizer1.Controls.Add(Me.ChtRunningCosts)
        Me.C1Sizer1.Controls.Add(Me.ChtCapitalCosts)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "45.1327433628319:False:False;44.2477876106195:False:False;" & vbTab & _
            "48.4419263456091:False:False;48.1586402266289:False:False;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(353, 113)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'ChtNonRenReduction
        '
        Me.ChtNonRenReduction.Location = New System.Drawing.Point(4, 59)
        Me.ChtNonRenReduction.Name = "ChtNonRenReduction"
        Me.ChtNonRenReduction.Size = New System.Drawing.Size(171, 50)
        Me.ChtNonRenReduction.TabIndex = 28
        '
        'ChtCO2Reduction
        '
        Me.ChtCO2Reduction.Location = New System.Drawing.Point(4, 4)
        Me.ChtCO2Reduction.Name = "ChtCO2Reduction"
        Me.ChtCO2Reduction.Size = New System.Drawing.Size(171, 51)
        Me.ChtCO2Reduction.TabIndex = 27
        '
        'ChtRunningCosts
        '
        Me.ChtRunningCosts.Location = New System.Drawing.Point(179, 59)
        Me.ChtRunningCosts.Name = "ChtRunningCosts"
        Me.ChtRunningCosts.Size = New System.Drawing.Size(170, 50)
        Me.ChtRunningCosts.TabIndex = 26
        '
        'ChtCapitalCosts
        '
        Me.ChtCapitalCosts.Location = New System.Drawing.Point(179, 4)
        Me.ChtCapitalCosts.Name = "ChtCapitalCosts"
        Me.ChtCapitalCosts.Size = New System.Drawing.Size(170, 51)
        Me.ChtCapitalCosts.TabIndex = 25
        '
        'chtThumbnailComparisons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.C1Sizer1)
        Me.Name = "chtThumbnailComparisons"
        Me.Size = New System.Drawing.Size(353, 113)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents ChtNonRenReduction As CarbonMixerControls.chtFossilFuel
    Friend WithEvents ChtCO2Reduction As CarbonMixerControls.chtCO2Emissions
    Friend WithEvents ChtRunningCosts As CarbonMixerControls.chtRunningCosts
    Friend WithEvents ChtCapitalCosts As CarbonMixerControls.chtBuildCosts

End Class
