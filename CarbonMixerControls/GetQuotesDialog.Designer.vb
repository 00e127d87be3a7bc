<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GetQuotesDialog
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
        Me.RubricLabel = New System.Windows.Forms.Label
        Me.CheckBoxesPanel = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.CheckBoxesPanel.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 286)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(435, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(211, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Generate Emails"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cancel_Button.Location = New System.Drawing.Point(220, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(212, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'RubricLabel
        '
        Me.RubricLabel.AutoSize = True
        Me.RubricLabel.Location = New System.Drawing.Point(5, 5)
        Me.RubricLabel.Name = "RubricLabel"
        Me.RubricLabel.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.RubricLabel.Size = New System.Drawing.Size(404, 33)
        Me.RubricLabel.TabIndex = 0
        Me.RubricLabel.Text = "Tick items you want to get quotes for. Greyed items have no supplier email availa" & _
            "ble."
        '
        'CheckBoxesPanel
        '
        Me.CheckBoxesPanel.AutoScroll = True
        Me.CheckBoxesPanel.Controls.Add(Me.RubricLabel)
        Me.CheckBoxesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckBoxesPanel.Location = New System.Drawing.Point(0, 0)
        Me.CheckBoxesPanel.Name = "CheckBoxesPanel"
        Me.CheckBoxesPanel.Size = New System.Drawing.Size(435, 286)
        Me.CheckBoxesPanel.TabIndex = 2
        '
        'GetQuotesDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 315)
        Me.Controls.Add(Me.CheckBoxesPanel)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GetQuotesDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Get Quotes"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.CheckBoxesPanel.ResumeLayout(False)
        Me.CheckBoxesPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents RubricLabel As System.Windows.Forms.Label
    Friend WithEvents CheckBoxesPanel As System.Windows.Forms.Panel

End Class
