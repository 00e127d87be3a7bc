<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dbEdBanner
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
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents SaveAsToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents AddToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents Title As System.Windows.Forms.Label
	Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents btnResize As System.Windows.Forms.Button
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dbEdBanner))
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.btnResize = New System.Windows.Forms.Button
		Me.btnClose = New System.Windows.Forms.Button
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.SaveAsToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.AddToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.Title = New System.Windows.Forms.Label
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Panel2.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.SystemColors.Control
		Me.Panel2.Controls.Add(Me.btnResize)
		Me.Panel2.Controls.Add(Me.btnClose)
		Me.Panel2.Controls.Add(Me.ToolStrip1)
		Me.Panel2.Controls.Add(Me.Title)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel2.Location = New System.Drawing.Point(0, 0)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(647, 25)
		Me.Panel2.TabIndex = 205
		'
		'btnResize
		'
		Me.btnResize.Dock = System.Windows.Forms.DockStyle.Right
		Me.btnResize.Image = My.Resources.Resources.SizeToFit
		Me.btnResize.Location = New System.Drawing.Point(597, 0)
		Me.btnResize.Name = "btnResize"
		Me.btnResize.Size = New System.Drawing.Size(25, 25)
		Me.btnResize.TabIndex = 205
		Me.ToolTip1.SetToolTip(Me.btnResize, "Resize")
		Me.btnResize.UseVisualStyleBackColor = True
		'
		'btnClose
		'
		Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
		Me.btnClose.Location = New System.Drawing.Point(622, 0)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(25, 25)
		Me.btnClose.TabIndex = 204
		Me.btnClose.Text = "X"
		Me.ToolTip1.SetToolTip(Me.btnClose, "Close")
		Me.btnClose.UseVisualStyleBackColor = True
		'
		'ToolStrip1
		'
		Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
		Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.SaveAsToolStripButton, Me.ToolStripSeparator2, Me.AddToolStripButton})
		Me.ToolStrip1.Location = New System.Drawing.Point(10, 0)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(155, 25)
		Me.ToolStrip1.TabIndex = 202
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'NewToolStripButton
		'
		Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
		Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.NewToolStripButton.Name = "NewToolStripButton"
		Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.NewToolStripButton.Text = "&New"
		'
		'OpenToolStripButton
		'
		Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
		Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.OpenToolStripButton.Name = "OpenToolStripButton"
		Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.OpenToolStripButton.Text = "&Open"
		'
		'SaveToolStripButton
		'
		Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
		Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.SaveToolStripButton.Name = "SaveToolStripButton"
		Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.SaveToolStripButton.Text = "&Save"
		'
		'SaveAsToolStripButton
		'
		Me.SaveAsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.SaveAsToolStripButton.Image = My.Resources.Resources.SaveAsSmallImage
		Me.SaveAsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.SaveAsToolStripButton.Name = "SaveAsToolStripButton"
		Me.SaveAsToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.SaveAsToolStripButton.Text = "Save As"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
		'
		'AddToolStripButton
		'
		Me.AddToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.AddToolStripButton.Image = My.Resources.Resources.addScenarioSmall
		Me.AddToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.AddToolStripButton.Name = "AddToolStripButton"
		Me.AddToolStripButton.Size = New System.Drawing.Size(23, 22)
		Me.AddToolStripButton.ToolTipText = "Add item to a project scenario"
		'
		'Title
		'
		Me.Title.BackColor = System.Drawing.Color.Navy
		Me.Title.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Title.ForeColor = System.Drawing.Color.White
		Me.Title.Location = New System.Drawing.Point(0, 0)
		Me.Title.Name = "Title"
		Me.Title.Size = New System.Drawing.Size(647, 25)
		Me.Title.TabIndex = 203
		Me.Title.Text = "                                                Name of my editor - Name" & _
		" of my energy object"
		Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'dbEdBanner
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.Panel2)
		Me.Name = "dbEdBanner"
		Me.Size = New System.Drawing.Size(647, 25)
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

End Class
