<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlInputProjectName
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
        Me.lblProjectName = New System.Windows.Forms.Label
        Me.lblProjectDescription = New System.Windows.Forms.Label
        Me.btnStartProject = New System.Windows.Forms.Button
        Me.ClientPicture = New System.Windows.Forms.PictureBox
        CType(Me.ClientPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProjectName.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.Location = New System.Drawing.Point(75, 1)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(106, 20)
        Me.lblProjectName.TabIndex = 3
        Me.lblProjectName.Text = "Project Name"
        '
        'lblProjectDescription
        '
        Me.lblProjectDescription.AutoSize = True
        Me.lblProjectDescription.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectDescription.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblProjectDescription.Location = New System.Drawing.Point(76, 21)
        Me.lblProjectDescription.Name = "lblProjectDescription"
        Me.lblProjectDescription.Size = New System.Drawing.Size(311, 18)
        Me.lblProjectDescription.TabIndex = 4
        Me.lblProjectDescription.Text = "Description of the project in  the form of a question?"
        '
        'btnStartProject
        '
        Me.btnStartProject.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnStartProject.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartProject.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartProject.ForeColor = System.Drawing.Color.White
        Me.btnStartProject.Location = New System.Drawing.Point(79, 41)
        Me.btnStartProject.Name = "btnStartProject"
        Me.btnStartProject.Size = New System.Drawing.Size(102, 31)
        Me.btnStartProject.TabIndex = 13
        Me.btnStartProject.Text = "start project"
        Me.btnStartProject.UseVisualStyleBackColor = False
        '
        'ClientPicture
        '
        Me.ClientPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientPicture.Location = New System.Drawing.Point(0, 0)
        Me.ClientPicture.Name = "ClientPicture"
        Me.ClientPicture.Size = New System.Drawing.Size(68, 78)
        Me.ClientPicture.TabIndex = 14
        Me.ClientPicture.TabStop = False
        '
        'ctrlInputProjectName
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.ClientPicture)
        Me.Controls.Add(Me.btnStartProject)
        Me.Controls.Add(Me.lblProjectDescription)
        Me.Controls.Add(Me.lblProjectName)
        Me.Name = "ctrlInputProjectName"
        Me.Size = New System.Drawing.Size(380, 78)
        CType(Me.ClientPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents lblProjectDescription As System.Windows.Forms.Label
    Friend WithEvents ClientPicture As System.Windows.Forms.PictureBox
    Public WithEvents btnStartProject As System.Windows.Forms.Button

End Class
