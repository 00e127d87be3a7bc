<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chartSelector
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
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckboxSizer = New C1.Win.C1Sizer.C1Sizer
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        CType(Me.CheckboxSizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CheckboxSizer.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(285, 0)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(91, 16)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(190, 0)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(91, 16)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(95, 0)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(91, 16)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(91, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckboxSizer
        '
        Me.CheckboxSizer.Controls.Add(Me.CheckBox5)
        Me.CheckboxSizer.Controls.Add(Me.CheckBox1)
        Me.CheckboxSizer.Controls.Add(Me.CheckBox4)
        Me.CheckboxSizer.Controls.Add(Me.CheckBox2)
        Me.CheckboxSizer.Controls.Add(Me.CheckBox3)
        Me.CheckboxSizer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckboxSizer.GridDefinition = "100:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "19.3205944798301:False:False;" & _
            "19.3205944798301:False:False;19.3205944798301:False:False;19.3205944798301:False:" & _
            "False;19.3205944798301:False:False;"
        Me.CheckboxSizer.Location = New System.Drawing.Point(0, 0)
        Me.CheckboxSizer.Name = "CheckboxSizer"
        Me.CheckboxSizer.Padding = New System.Windows.Forms.Padding(0)
        Me.CheckboxSizer.Size = New System.Drawing.Size(471, 16)
        Me.CheckboxSizer.TabIndex = 4
        Me.CheckboxSizer.Text = "C1Sizer1"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(380, 0)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(91, 16)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'chartSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.CheckboxSizer)
        Me.Name = "chartSelector"
        Me.Size = New System.Drawing.Size(471, 16)
        CType(Me.CheckboxSizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CheckboxSizer.ResumeLayout(False)
        Me.CheckboxSizer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckboxSizer As C1.Win.C1Sizer.C1Sizer
    Public WithEvents CheckBox5 As System.Windows.Forms.CheckBox

End Class
