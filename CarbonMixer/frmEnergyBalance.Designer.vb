<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnergyBalance
    Inherits C1.Win.C1Ribbon.C1RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnergyBalance))
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.TextBox1 = New System.Windows.Forms.RichTextBox
        Me.ChartHolder = New CarbonMixerControls.chtCarbonMixerStdControls
        Me.ChartSelector = New CarbonMixerControls.chartSelector
        Me.GridMonthly = New CarbonMixerControls.chtCarbonMixerStdControls
        Me.GridBreakdown = New CarbonMixerControls.chtCarbonMixerStdControls
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.C1Sizer1.Controls.Add(Me.TextBox1)
        Me.C1Sizer1.Controls.Add(Me.ChartHolder)
        Me.C1Sizer1.Controls.Add(Me.ChartSelector)
        Me.C1Sizer1.Controls.Add(Me.GridMonthly)
        Me.C1Sizer1.Controls.Add(Me.GridBreakdown)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.Gradient.BackColor2 = System.Drawing.Color.Black
        Me.C1Sizer1.GridDefinition = "4.41426146010187:False:True;23.2597623089983:True:False;25.6366723259762:True:Fal" & _
            "se;21.3921901528014:False:False;21.2224108658744:True:False;" & vbTab & "10.5666156202" & _
            "144:False:False;87.5957120980092:False:False;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(653, 589)
        Me.C1Sizer1.TabIndex = 2
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Location = New System.Drawing.Point(4, 460)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(645, 125)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = ""
        '
        'ChartHolder
        '
        Me.ChartHolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChartHolder.Location = New System.Drawing.Point(4, 34)
        Me.ChartHolder.Name = "ChartHolder"
        Me.ChartHolder.Size = New System.Drawing.Size(645, 137)
        Me.ChartHolder.TabIndex = 4
        '
        'ChartSelector
        '
        Me.ChartSelector.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ChartSelector.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ChartSelector.Location = New System.Drawing.Point(4, 4)
        Me.ChartSelector.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.ChartSelector.Name = "ChartSelector"
        Me.ChartSelector.Size = New System.Drawing.Size(645, 26)
        Me.ChartSelector.TabIndex = 3
        '
        'GridMonthly
        '
        Me.GridMonthly.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridMonthly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridMonthly.Location = New System.Drawing.Point(4, 330)
        Me.GridMonthly.Name = "GridMonthly"
        Me.GridMonthly.Size = New System.Drawing.Size(645, 126)
        Me.GridMonthly.TabIndex = 2
        '
        'GridBreakdown
        '
        Me.GridBreakdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GridBreakdown.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridBreakdown.Location = New System.Drawing.Point(4, 175)
        Me.GridBreakdown.Name = "GridBreakdown"
        Me.GridBreakdown.Size = New System.Drawing.Size(645, 151)
        Me.GridBreakdown.TabIndex = 1
        '
        'frmEnergyBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(653, 589)
        Me.Controls.Add(Me.C1Sizer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEnergyBalance"
        Me.Text = "frmEnergyBalance"
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridBreakdown As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents GridMonthly As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents ChartSelector As CarbonMixerControls.chartSelector
    Friend WithEvents TextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ChartHolder As CarbonMixerControls.chtCarbonMixerStdControls
End Class
