Partial Class ctrlSliderInsulation
    Inherits CarbonMixerControls.ctrlSlider2

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ctrlSliderInsulation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "ctrlSliderInsulation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
