<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCharacteristic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCharacteristic))
        Me.ChtCarbonMixer = New CarbonMixerControls.chtCarbonMixerStdControls()
        Me.SuspendLayout()
        '
        'ChtCarbonMixer
        '
        Me.ChtCarbonMixer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChtCarbonMixer.Location = New System.Drawing.Point(0, 0)
        Me.ChtCarbonMixer.Name = "ChtCarbonMixer"
        Me.ChtCarbonMixer.Size = New System.Drawing.Size(565, 371)
        Me.ChtCarbonMixer.TabIndex = 15
        '
        'frmCharacteristic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 371)
        Me.Controls.Add(Me.ChtCarbonMixer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCharacteristic"
        Me.Text = "Characteristic Chart"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChtCarbonMixer As CarbonMixerControls.chtCarbonMixerStdControls
End Class
