<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesktopIcon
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
        Me.components = New System.ComponentModel.Container()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.DescriptionEditor = New System.Windows.Forms.TextBox()
        Me.IconPictureBox = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PopUp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RenameMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertiesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopUp.SuspendLayout()
        Me.SuspendLayout()
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(0, 50)
        Me.DescriptionLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(66, 16)
        Me.DescriptionLabel.TabIndex = 0
        Me.DescriptionLabel.Text = "Name"
        Me.DescriptionLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DescriptionEditor
        '
        Me.DescriptionEditor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DescriptionEditor.Location = New System.Drawing.Point(0, 50)
        Me.DescriptionEditor.Margin = New System.Windows.Forms.Padding(0)
        Me.DescriptionEditor.Name = "DescriptionEditor"
        Me.DescriptionEditor.Size = New System.Drawing.Size(66, 13)
        Me.DescriptionEditor.TabIndex = 1
        Me.DescriptionEditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DescriptionEditor.Visible = False
        '
        'IconPictureBox
        '
        Me.IconPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.IconPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.IconPictureBox.Location = New System.Drawing.Point(16, 16)
        Me.IconPictureBox.Margin = New System.Windows.Forms.Padding(0)
        Me.IconPictureBox.Name = "IconPictureBox"
        Me.IconPictureBox.Size = New System.Drawing.Size(32, 32)
        Me.IconPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconPictureBox.TabIndex = 2
        Me.IconPictureBox.TabStop = False
        '
        'PopUp
        '
        Me.PopUp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RenameMenuItem, Me.Separator1, Me.DeleteMenuItem, Me.Separator2, Me.EditMenuItem, Me.PropertiesMenuItem})
        Me.PopUp.Name = "PopUp"
        Me.PopUp.Size = New System.Drawing.Size(153, 126)
        '
        'RenameMenuItem
        '
        Me.RenameMenuItem.Name = "RenameMenuItem"
        Me.RenameMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RenameMenuItem.Text = "Rename"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        Me.Separator1.Size = New System.Drawing.Size(149, 6)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        Me.DeleteMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteMenuItem.Text = "Delete"
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        Me.Separator2.Size = New System.Drawing.Size(149, 6)
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EditMenuItem.Text = "Edit..."
        '
        'PropertiesMenuItem
        '
        Me.PropertiesMenuItem.Name = "PropertiesMenuItem"
        Me.PropertiesMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PropertiesMenuItem.Text = "Properties ..."
        '
        'DesktopIcon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.IconPictureBox)
        Me.Controls.Add(Me.DescriptionEditor)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.DoubleBuffered = True
        Me.Name = "DesktopIcon"
        Me.Size = New System.Drawing.Size(66, 66)
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopUp.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionEditor As System.Windows.Forms.TextBox
    Friend WithEvents IconPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PopUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropertiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
