<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class SplashScreen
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen))
        Me.TimerSplashScreen = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LicenceButton = New System.Windows.Forms.Button
        Me.DevelopedByLabel = New System.Windows.Forms.Label
        Me.TrademarkLabel = New System.Windows.Forms.Label
        Me.Copyright = New System.Windows.Forms.Label
        Me.HelpdeskLinkLabel = New System.Windows.Forms.LinkLabel
        Me.CarbonMixerLinkLabel = New System.Windows.Forms.LinkLabel
        Me.ApplicationTitle = New System.Windows.Forms.Label
        Me.Version = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LoadingLabel = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerSplashScreen
        '
        Me.TimerSplashScreen.Interval = 5000
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 360)
        Me.ProgressBar1.Maximum = 8
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(402, 10)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 2
        Me.ProgressBar1.Value = 1
        '
        'LicenceButton
        '
        Me.LicenceButton.Location = New System.Drawing.Point(136, 343)
        Me.LicenceButton.Name = "LicenceButton"
        Me.LicenceButton.Size = New System.Drawing.Size(137, 21)
        Me.LicenceButton.TabIndex = 4
        Me.LicenceButton.Text = "Show licence agreement"
        Me.LicenceButton.UseVisualStyleBackColor = True
        '
        'DevelopedByLabel
        '
        Me.DevelopedByLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DevelopedByLabel.Location = New System.Drawing.Point(0, 233)
        Me.DevelopedByLabel.Name = "DevelopedByLabel"
        Me.DevelopedByLabel.Size = New System.Drawing.Size(402, 17)
        Me.DevelopedByLabel.TabIndex = 4
        Me.DevelopedByLabel.Text = "Carbon Mixer(r) is developed by SelviTec and Associates Ltd"
        Me.DevelopedByLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrademarkLabel
        '
        Me.TrademarkLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrademarkLabel.Location = New System.Drawing.Point(-3, 250)
        Me.TrademarkLabel.Name = "TrademarkLabel"
        Me.TrademarkLabel.Size = New System.Drawing.Size(405, 15)
        Me.TrademarkLabel.TabIndex = 5
        Me.TrademarkLabel.Text = "Carbon Mixer(r) is a registered trade mark No 2482160"
        Me.TrademarkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Copyright
        '
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.Location = New System.Drawing.Point(-3, 267)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(405, 16)
        Me.Copyright.TabIndex = 6
        Me.Copyright.Text = "Copyright"
        Me.Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HelpdeskLinkLabel
        '
        Me.HelpdeskLinkLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpdeskLinkLabel.Location = New System.Drawing.Point(0, 296)
        Me.HelpdeskLinkLabel.Name = "HelpdeskLinkLabel"
        Me.HelpdeskLinkLabel.Size = New System.Drawing.Size(402, 16)
        Me.HelpdeskLinkLabel.TabIndex = 7
        Me.HelpdeskLinkLabel.TabStop = True
        Me.HelpdeskLinkLabel.Text = "support@carbonmixer.example"
        Me.HelpdeskLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CarbonMixerLinkLabel
        '
        Me.CarbonMixerLinkLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CarbonMixerLinkLabel.Location = New System.Drawing.Point(0, 312)
        Me.CarbonMixerLinkLabel.Name = "CarbonMixerLinkLabel"
        Me.CarbonMixerLinkLabel.Size = New System.Drawing.Size(402, 21)
        Me.CarbonMixerLinkLabel.TabIndex = 8
        Me.CarbonMixerLinkLabel.TabStop = True
        Me.CarbonMixerLinkLabel.Text = "www.selvitec.example"
        Me.CarbonMixerLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.Location = New System.Drawing.Point(0, 0)
        Me.ApplicationTitle.Margin = New System.Windows.Forms.Padding(3, 0, 3, 5)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.ApplicationTitle.Size = New System.Drawing.Size(402, 38)
        Me.ApplicationTitle.TabIndex = 9
        Me.ApplicationTitle.Text = "Carbon Mixer®"
        Me.ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Version
        '
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Dock = System.Windows.Forms.DockStyle.Top
        Me.Version.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(0, 38)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(402, 19)
        Me.Version.TabIndex = 1
        Me.Version.Text = "Version {0}.{1:00} r{2}"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(402, 163)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'LoadingLabel
        '
        Me.LoadingLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LoadingLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadingLabel.Location = New System.Drawing.Point(0, 337)
        Me.LoadingLabel.Name = "LoadingLabel"
        Me.LoadingLabel.Size = New System.Drawing.Size(402, 23)
        Me.LoadingLabel.TabIndex = 11
        Me.LoadingLabel.Text = "Loading..."
        Me.LoadingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(402, 370)
        Me.Controls.Add(Me.LoadingLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.Controls.Add(Me.CarbonMixerLinkLabel)
        Me.Controls.Add(Me.HelpdeskLinkLabel)
        Me.Controls.Add(Me.Copyright)
        Me.Controls.Add(Me.TrademarkLabel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.DevelopedByLabel)
        Me.Controls.Add(Me.LicenceButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerSplashScreen As System.Windows.Forms.Timer
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LicenceButton As System.Windows.Forms.Button
    Friend WithEvents DevelopedByLabel As System.Windows.Forms.Label
    Friend WithEvents TrademarkLabel As System.Windows.Forms.Label
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents HelpdeskLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents CarbonMixerLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LoadingLabel As System.Windows.Forms.Label

End Class
