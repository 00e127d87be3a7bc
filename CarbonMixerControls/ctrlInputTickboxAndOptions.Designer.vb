<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlInputTickboxAndOptions
    Inherits ctrlInputTickbox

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
        Me.Option1 = New System.Windows.Forms.CheckBox
        Me.Option3 = New System.Windows.Forms.CheckBox
        Me.Option2 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Option1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.Location = New System.Drawing.Point(206, 6)
        Me.Option1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(46, 19)
        Me.Option1.TabIndex = 37
        Me.Option1.Text = "opt 1"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Option3.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option3.Location = New System.Drawing.Point(460, 6)
        Me.Option3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(46, 19)
        Me.Option3.TabIndex = 38
        Me.Option3.Text = "opt 3"
        Me.Option3.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Option2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.Location = New System.Drawing.Point(336, 6)
        Me.Option2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(46, 19)
        Me.Option2.TabIndex = 39
        Me.Option2.Text = "opt 2"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'ctrlInputTickboxAndOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.Option3)
        Me.Controls.Add(Me.Option1)
        Me.Name = "ctrlInputTickboxAndOptions"
        Me.Controls.SetChildIndex(Me.Option1, 0)
        Me.Controls.SetChildIndex(Me.Option3, 0)
        Me.Controls.SetChildIndex(Me.Option2, 0)
        Me.Controls.SetChildIndex(Me.EnergyItem, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Option1 As System.Windows.Forms.CheckBox
    Friend WithEvents Option3 As System.Windows.Forms.CheckBox
    Friend WithEvents Option2 As System.Windows.Forms.CheckBox

End Class
