<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dbEdReferenceGroup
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ComboSupplier = New System.Windows.Forms.ComboBox
        Me.textBoxDescription = New System.Windows.Forms.TextBox
        Me.btnChangeImage = New System.Windows.Forms.Button
        Me.TextBoxURL = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ComboSupplier)
        Me.GroupBox5.Controls.Add(Me.textBoxDescription)
        Me.GroupBox5.Controls.Add(Me.btnChangeImage)
        Me.GroupBox5.Controls.Add(Me.TextBoxURL)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(272, 95)
        Me.GroupBox5.TabIndex = 203
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Description"
        '
        'ComboSupplier
        '
        Me.ComboSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSupplier.FormattingEnabled = True
        Me.ComboSupplier.Location = New System.Drawing.Point(59, 68)
        Me.ComboSupplier.Name = "ComboSupplier"
        Me.ComboSupplier.Size = New System.Drawing.Size(207, 21)
        Me.ComboSupplier.TabIndex = 178
        '
        'textBoxDescription
        '
        Me.textBoxDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.textBoxDescription.Location = New System.Drawing.Point(3, 16)
        Me.textBoxDescription.Name = "textBoxDescription"
        Me.textBoxDescription.Size = New System.Drawing.Size(266, 20)
        Me.textBoxDescription.TabIndex = 177
        Me.textBoxDescription.Text = "Description"
        Me.ToolTip1.SetToolTip(Me.textBoxDescription, "Brief description of this item")
        '
        'btnChangeImage
        '
        Me.btnChangeImage.Location = New System.Drawing.Point(9, 43)
        Me.btnChangeImage.Name = "btnChangeImage"
        Me.btnChangeImage.Size = New System.Drawing.Size(44, 44)
        Me.btnChangeImage.TabIndex = 176
        Me.ToolTip1.SetToolTip(Me.btnChangeImage, "Select an image to represent this item")
        Me.btnChangeImage.UseVisualStyleBackColor = True
        '
        'TextBoxURL
        '
        Me.TextBoxURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxURL.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxURL.Location = New System.Drawing.Point(59, 42)
        Me.TextBoxURL.Name = "TextBoxURL"
        Me.TextBoxURL.Size = New System.Drawing.Size(210, 20)
        Me.TextBoxURL.TabIndex = 174
        Me.ToolTip1.SetToolTip(Me.TextBoxURL, "CTRL + Click to follow link (more details of this item)")
        '
        'dbEdReferenceGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox5)
        Me.Name = "dbEdReferenceGroup"
        Me.Size = New System.Drawing.Size(272, 95)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxURL As System.Windows.Forms.TextBox
    Friend WithEvents btnChangeImage As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents textBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents ComboSupplier As System.Windows.Forms.ComboBox

End Class
