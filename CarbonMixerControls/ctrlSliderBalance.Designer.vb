<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlSliderBalance
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.slider = New System.Windows.Forms.TrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.LeftLabel = New System.Windows.Forms.Label
        Me.RightLabel = New System.Windows.Forms.Label
        Me.RightLabel2 = New System.Windows.Forms.Label
        Me.LeftLabel2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        CType(Me.slider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'slider
        '
        Me.slider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.slider.Location = New System.Drawing.Point(2, 4)
        Me.slider.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.slider.Maximum = 100
        Me.slider.Name = "slider"
        Me.slider.Size = New System.Drawing.Size(236, 45)
        Me.slider.TabIndex = 38
        Me.slider.TickFrequency = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(115, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "%"
        '
        'LeftLabel
        '
        Me.LeftLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.LeftLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LeftLabel.Location = New System.Drawing.Point(2, 42)
        Me.LeftLabel.Name = "LeftLabel"
        Me.LeftLabel.Size = New System.Drawing.Size(40, 20)
        Me.LeftLabel.TabIndex = 190
        Me.LeftLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RightLabel
        '
        Me.RightLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.RightLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RightLabel.Location = New System.Drawing.Point(198, 42)
        Me.RightLabel.Name = "RightLabel"
        Me.RightLabel.Size = New System.Drawing.Size(40, 20)
        Me.RightLabel.TabIndex = 191
        Me.RightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RightLabel2
        '
        Me.RightLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.RightLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RightLabel2.Location = New System.Drawing.Point(198, 66)
        Me.RightLabel2.Name = "RightLabel2"
        Me.RightLabel2.Size = New System.Drawing.Size(40, 20)
        Me.RightLabel2.TabIndex = 195
        Me.RightLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LeftLabel2
        '
        Me.LeftLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.LeftLabel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LeftLabel2.Location = New System.Drawing.Point(2, 66)
        Me.LeftLabel2.Name = "LeftLabel2"
        Me.LeftLabel2.Size = New System.Drawing.Size(40, 20)
        Me.LeftLabel2.TabIndex = 194
        Me.LeftLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(93, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 192
        Me.Label8.Text = "Luminaires"
        '
        'ctrlSliderBalance
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.RightLabel2)
        Me.Controls.Add(Me.LeftLabel2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.RightLabel)
        Me.Controls.Add(Me.LeftLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.slider)
        Me.Name = "ctrlSliderBalance"
        Me.Size = New System.Drawing.Size(243, 89)
        CType(Me.slider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents slider As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LeftLabel As System.Windows.Forms.Label
    Friend WithEvents RightLabel As System.Windows.Forms.Label
    Friend WithEvents RightLabel2 As System.Windows.Forms.Label
    Friend WithEvents LeftLabel2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
