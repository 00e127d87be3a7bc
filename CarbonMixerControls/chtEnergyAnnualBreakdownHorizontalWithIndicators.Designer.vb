Partial Class chtEnergyAnnualBreakdownHorizontalWithIndicators
    Inherits chtEnergyAnnualBreakdownHorizontal

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(chtEnergyAnnualBreakdownHorizontalWithIndicators))
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1Chart1
        '
        Me.C1Chart1.PropBag = resources.GetString("C1Chart1.PropBag")
        '
        'chtEnergyAnnualBreakdownHorizontalWithIndicators
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Name = "chtEnergyAnnualBreakdownHorizontalWithIndicators"
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
