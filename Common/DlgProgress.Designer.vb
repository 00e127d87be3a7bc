<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProgress
	Inherits System.Windows.Forms.Form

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
		Me.ProgressBar = New System.Windows.Forms.ProgressBar()
		Me.lblTaskDescription = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'ProgressBar
		'
		Me.ProgressBar.Location = New System.Drawing.Point(12, 38)
		Me.ProgressBar.Name = "ProgressBar"
		Me.ProgressBar.Size = New System.Drawing.Size(527, 23)
		Me.ProgressBar.TabIndex = 2
		'
		'lblTaskDescription
		'
		Me.lblTaskDescription.AutoEllipsis = True
		Me.lblTaskDescription.AutoSize = True
		Me.lblTaskDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
		Me.lblTaskDescription.Location = New System.Drawing.Point(12, 9)
		Me.lblTaskDescription.Name = "lblTaskDescription"
		Me.lblTaskDescription.Size = New System.Drawing.Size(143, 20)
		Me.lblTaskDescription.TabIndex = 3
		Me.lblTaskDescription.Text = "Task Description ..."
		'
		'dlgProgress
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(551, 73)
		Me.Controls.Add(Me.lblTaskDescription)
		Me.Controls.Add(Me.ProgressBar)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgProgress"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Progress Dialog"
		Me.TopMost = True
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
	Friend WithEvents lblTaskDescription As System.Windows.Forms.Label
End Class
