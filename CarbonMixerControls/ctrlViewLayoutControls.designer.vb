<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlViewLayoutControls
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlViewLayoutControls))
        Me.EnergyButton = New CarbonMixerControls.ctrlViewToggleButton()
        Me.ScenariosButton = New CarbonMixerControls.ctrlViewToggleButton()
        Me.SiteLayoutButton = New CarbonMixerControls.ctrlViewToggleButton()
        Me.ResultsButton = New CarbonMixerControls.ctrlViewToggleButton()
        Me.SuspendLayout()
        '
        'EnergyButton
        '
        Me.EnergyButton.BackColor = System.Drawing.Color.White
        Me.EnergyButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.EnergyButton.ButtonText = ""
        Me.EnergyButton.Image = CType(resources.GetObject("EnergyButton.Image"), System.Drawing.Image)
        Me.EnergyButton.Location = New System.Drawing.Point(62, 27)
        Me.EnergyButton.Name = "EnergyButton"
        Me.EnergyButton.Pressed = False
        Me.EnergyButton.Size = New System.Drawing.Size(57, 22)
        Me.EnergyButton.TabIndex = 13
        Me.EnergyButton.ToolTipText = "Click to view or hide the project explorer grid . Double click to maximise or min" & _
            "imise "
        '
        'ScenariosButton
        '
        Me.ScenariosButton.BackColor = System.Drawing.Color.White
        Me.ScenariosButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ScenariosButton.ButtonText = ""
        Me.ScenariosButton.Image = CType(resources.GetObject("ScenariosButton.Image"), System.Drawing.Image)
        Me.ScenariosButton.Location = New System.Drawing.Point(3, 27)
        Me.ScenariosButton.Name = "ScenariosButton"
        Me.ScenariosButton.Pressed = False
        Me.ScenariosButton.Size = New System.Drawing.Size(57, 22)
        Me.ScenariosButton.TabIndex = 12
        Me.ScenariosButton.ToolTipText = "Click to view or hide the project explorer tree . Double click to maximise or mi" & _
            "nimise "
        '
        'SiteLayoutButton
        '
        Me.SiteLayoutButton.BackColor = System.Drawing.Color.White
        Me.SiteLayoutButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SiteLayoutButton.ButtonText = "Site Layout"
        Me.SiteLayoutButton.Image = Nothing
        Me.SiteLayoutButton.Location = New System.Drawing.Point(3, 3)
        Me.SiteLayoutButton.Name = "SiteLayoutButton"
        Me.SiteLayoutButton.Pressed = False
        Me.SiteLayoutButton.Size = New System.Drawing.Size(116, 22)
        Me.SiteLayoutButton.TabIndex = 11
        Me.SiteLayoutButton.ToolTipText = "Click to view or hide site layout. Double click to maximise or minimise site layo" & _
            "ut"
        '
        'ResultsButton
        '
        Me.ResultsButton.BackColor = System.Drawing.Color.White
        Me.ResultsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ResultsButton.ButtonText = "Results"
        Me.ResultsButton.Image = CType(resources.GetObject("ResultsButton.Image"), System.Drawing.Image)
        Me.ResultsButton.Location = New System.Drawing.Point(122, 3)
        Me.ResultsButton.Name = "ResultsButton"
        Me.ResultsButton.Pressed = False
        Me.ResultsButton.Size = New System.Drawing.Size(48, 46)
        Me.ResultsButton.TabIndex = 10
        Me.ResultsButton.ToolTipText = "Click to view or hide results. Double click to maximise or minimise results"
        '
        'ctrlViewLayoutControls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.EnergyButton)
        Me.Controls.Add(Me.ScenariosButton)
        Me.Controls.Add(Me.SiteLayoutButton)
        Me.Controls.Add(Me.ResultsButton)
        Me.Name = "ctrlViewLayoutControls"
        Me.Size = New System.Drawing.Size(175, 53)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ResultsButton As CarbonMixerControls.ctrlViewToggleButton
    Friend WithEvents SiteLayoutButton As CarbonMixerControls.ctrlViewToggleButton
    Friend WithEvents ScenariosButton As CarbonMixerControls.ctrlViewToggleButton
    Friend WithEvents EnergyButton As CarbonMixerControls.ctrlViewToggleButton

End Class
