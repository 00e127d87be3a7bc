<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesktopPanel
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
        Me.components = New System.ComponentModel.Container
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewEnergyObjectMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NewScenarioMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ArrangeItemsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArrangeAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ChangeBackgroundImageMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveBackgroundImageMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyImageToClipboardMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyShadow = New System.Windows.Forms.PictureBox
        Me.BackgroundPicture = New System.Windows.Forms.PictureBox
        Me.PopUpMenu.SuspendLayout()
        CType(Me.CopyShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackgroundPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewEnergyObjectMenuItem, Me.ToolStripSeparator1, Me.NewScenarioMenuItem, Me.ToolStripSeparator2, Me.ArrangeItemsMenuItem, Me.ArrangeAllMenuItem, Me.ToolStripSeparator3, Me.ChangeBackgroundImageMenuItem, Me.RemoveBackgroundImageMenuItem, Me.ToolStripSeparator4, Me.CopyImageToClipboardMenuItem})
        Me.PopUpMenu.Name = "PopUpMenu"
        Me.PopUpMenu.Size = New System.Drawing.Size(227, 204)
        '
        'NewEnergyObjectMenuItem
        '
        Me.NewEnergyObjectMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WindToolStripMenuItem})
        Me.NewEnergyObjectMenuItem.Name = "NewEnergyObjectMenuItem"
        Me.NewEnergyObjectMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.NewEnergyObjectMenuItem.Text = "Add Energy System"
        '
        'WindToolStripMenuItem
        '
        Me.WindToolStripMenuItem.Name = "WindToolStripMenuItem"
        Me.WindToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.WindToolStripMenuItem.Text = "Wind"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(223, 6)
        '
        'NewScenarioMenuItem
        '
        Me.NewScenarioMenuItem.Name = "NewScenarioMenuItem"
        Me.NewScenarioMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.NewScenarioMenuItem.Text = "Add Scenario"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(223, 6)
        '
        'ArrangeItemsMenuItem
        '
        Me.ArrangeItemsMenuItem.Name = "ArrangeItemsMenuItem"
        Me.ArrangeItemsMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ArrangeItemsMenuItem.Text = "Arrange Items"
        '
        'ArrangeAllMenuItem
        '
        Me.ArrangeAllMenuItem.Name = "ArrangeAllMenuItem"
        Me.ArrangeAllMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ArrangeAllMenuItem.Text = "Arrange Items (All Scenarios)"
        Me.ArrangeAllMenuItem.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(223, 6)
        '
        'ChangeBackgroundImageMenuItem
        '
        Me.ChangeBackgroundImageMenuItem.Name = "ChangeBackgroundImageMenuItem"
        Me.ChangeBackgroundImageMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.ChangeBackgroundImageMenuItem.Text = "Change Background Image"
        '
        'RemoveBackgroundImageMenuItem
        '
        Me.RemoveBackgroundImageMenuItem.Name = "RemoveBackgroundImageMenuItem"
        Me.RemoveBackgroundImageMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.RemoveBackgroundImageMenuItem.Text = "Remove Background Image"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(223, 6)
        '
        'CopyImageToClipboardMenuItem
        '
        Me.CopyImageToClipboardMenuItem.Name = "CopyImageToClipboardMenuItem"
        Me.CopyImageToClipboardMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.CopyImageToClipboardMenuItem.Text = "Copy image to clipboard"
        '
        'CopyShadow
        '
        Me.CopyShadow.BackColor = System.Drawing.Color.Transparent
        Me.CopyShadow.Location = New System.Drawing.Point(0, 0)
        Me.CopyShadow.Name = "CopyShadow"
        Me.CopyShadow.Size = New System.Drawing.Size(100, 50)
        Me.CopyShadow.TabIndex = 1
        Me.CopyShadow.TabStop = False
        Me.CopyShadow.Visible = False
        '
        'BackgroundPicture
        '
        Me.BackgroundPicture.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BackgroundPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundPicture.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPicture.Name = "BackgroundPicture"
        Me.BackgroundPicture.Size = New System.Drawing.Size(146, 146)
        Me.BackgroundPicture.TabIndex = 2
        Me.BackgroundPicture.TabStop = False
        '
        'DesktopPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.CopyShadow)
        Me.Controls.Add(Me.BackgroundPicture)
        Me.DoubleBuffered = True
        Me.Name = "DesktopPanel"
        Me.Size = New System.Drawing.Size(146, 146)
        Me.PopUpMenu.ResumeLayout(False)
        CType(Me.CopyShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackgroundPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeBackgroundImageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewEnergyObjectMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyShadow As System.Windows.Forms.PictureBox
    Friend WithEvents BackgroundPicture As System.Windows.Forms.PictureBox
    Friend WithEvents ArrangeItemsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveBackgroundImageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewScenarioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyImageToClipboardMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeAllMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
