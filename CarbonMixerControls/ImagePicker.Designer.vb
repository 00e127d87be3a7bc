<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImagePicker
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SmallPictureBox = New System.Windows.Forms.PictureBox
        Me.MediumPictureBox = New System.Windows.Forms.PictureBox
        Me.LargePictureBox = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.SmallPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MediumPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 158)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(197, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(93, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'SmallPictureBox
        '
        Me.SmallPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SmallPictureBox.Location = New System.Drawing.Point(3, 25)
        Me.SmallPictureBox.Name = "SmallPictureBox"
        Me.SmallPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.SmallPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SmallPictureBox.TabIndex = 1
        Me.SmallPictureBox.TabStop = False
        '
        'MediumPictureBox
        '
        Me.MediumPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MediumPictureBox.Location = New System.Drawing.Point(25, 25)
        Me.MediumPictureBox.Name = "MediumPictureBox"
        Me.MediumPictureBox.Size = New System.Drawing.Size(32, 32)
        Me.MediumPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MediumPictureBox.TabIndex = 2
        Me.MediumPictureBox.TabStop = False
        '
        'LargePictureBox
        '
        Me.LargePictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LargePictureBox.Location = New System.Drawing.Point(63, 25)
        Me.LargePictureBox.Name = "LargePictureBox"
        Me.LargePictureBox.Size = New System.Drawing.Size(128, 128)
        Me.LargePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LargePictureBox.TabIndex = 3
        Me.LargePictureBox.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Click on image to change ..."
        '
        'ImagePicker
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(197, 187)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LargePictureBox)
        Me.Controls.Add(Me.MediumPictureBox)
        Me.Controls.Add(Me.SmallPictureBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImagePicker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose Images"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.SmallPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MediumPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SmallPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents MediumPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents LargePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
