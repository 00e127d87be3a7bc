<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MasterReportSettingsForm
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Form overrides dispose to clean up the component list.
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New C1.Win.C1Input.C1Button
        Me.btnOK = New C1.Win.C1Input.C1Button
        Me.tbCompanyName = New C1.Win.C1Input.C1TextBox
        Me.tbPhoneNumber = New C1.Win.C1Input.C1TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbUserName = New C1.Win.C1Input.C1TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbEmail = New C1.Win.C1Input.C1TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dlgOpenCompanyLogo = New System.Windows.Forms.OpenFileDialog
        Me.pbCompanyLogo = New System.Windows.Forms.PictureBox
        Me.btnChangeLogo = New C1.Win.C1Input.C1Button
        CType(Me.tbCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company name:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(13, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 26)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(269, 272)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 26)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'tbCompanyName
        '
        Me.tbCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCompanyName.Location = New System.Drawing.Point(118, 7)
        Me.tbCompanyName.Name = "tbCompanyName"
        Me.tbCompanyName.Size = New System.Drawing.Size(238, 18)
        Me.tbCompanyName.TabIndex = 1
        Me.tbCompanyName.Tag = Nothing
        '
        'tbPhoneNumber
        '
        Me.tbPhoneNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPhoneNumber.Location = New System.Drawing.Point(118, 79)
        Me.tbPhoneNumber.Name = "tbPhoneNumber"
        Me.tbPhoneNumber.Size = New System.Drawing.Size(238, 18)
        Me.tbPhoneNumber.TabIndex = 7
        Me.tbPhoneNumber.Tag = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "User phone number:"
        '
        'tbUserName
        '
        Me.tbUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUserName.Location = New System.Drawing.Point(118, 31)
        Me.tbUserName.Name = "tbUserName"
        Me.tbUserName.Size = New System.Drawing.Size(238, 18)
        Me.tbUserName.TabIndex = 3
        Me.tbUserName.Tag = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "User name:"
        '
        'tbEmail
        '
        Me.tbEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEmail.Location = New System.Drawing.Point(118, 55)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(238, 18)
        Me.tbEmail.TabIndex = 5
        Me.tbEmail.Tag = Nothing
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "User email:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Company Logo:"
        '
        'dlgOpenCompanyLogo
        '
        Me.dlgOpenCompanyLogo.Filter = """Image Files(*.BMP;*.JPG;*.PNG;*.GIF)|*.BMP;*.JPG;*.GIF;*.PNG;"""
        '
        'pbCompanyLogo
        '
        Me.pbCompanyLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbCompanyLogo.Location = New System.Drawing.Point(118, 103)
        Me.pbCompanyLogo.Name = "pbCompanyLogo"
        Me.pbCompanyLogo.Size = New System.Drawing.Size(238, 116)
        Me.pbCompanyLogo.TabIndex = 11
        Me.pbCompanyLogo.TabStop = False
        '
        'btnChangeLogo
        '
        Me.btnChangeLogo.Location = New System.Drawing.Point(117, 225)
        Me.btnChangeLogo.Name = "btnChangeLogo"
        Me.btnChangeLogo.Size = New System.Drawing.Size(239, 26)
        Me.btnChangeLogo.TabIndex = 12
        Me.btnChangeLogo.Text = "Change Logo"
        Me.btnChangeLogo.UseVisualStyleBackColor = True
        '
        'MasterReportSettingsForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 310)
        Me.Controls.Add(Me.btnChangeLogo)
        Me.Controls.Add(Me.pbCompanyLogo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbEmail)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbUserName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbPhoneNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbCompanyName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MasterReportSettingsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "My Company Info"
        CType(Me.tbCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As C1.Win.C1Input.C1Button
    Friend WithEvents btnOK As C1.Win.C1Input.C1Button
    Friend WithEvents tbCompanyName As C1.Win.C1Input.C1TextBox
    Friend WithEvents tbPhoneNumber As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbUserName As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbEmail As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dlgOpenCompanyLogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pbCompanyLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnChangeLogo As C1.Win.C1Input.C1Button
End Class
