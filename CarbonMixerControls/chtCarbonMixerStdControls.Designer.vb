<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chtCarbonMixerStdControls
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
        Dim ColourPickerFromScheme1 As CarbonMixerControls.ColourPickerFromScheme = New CarbonMixerControls.ColourPickerFromScheme
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(chtCarbonMixerStdControls))
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.cmChart = New CarbonMixerControls.chtCarbonMixer
        Me.btnZoomFit = New C1.Win.C1Input.C1Button
        Me.btnTableToggle = New C1.Win.C1Input.C1Button
        Me.btnCopy = New C1.Win.C1Input.C1Button
        Me.btnZoomIn = New C1.Win.C1Input.C1Button
        Me.btnZoomOut = New C1.Win.C1Input.C1Button
        Me.PopupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToggleBaselinesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleTableMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ZoomOutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomInMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomFitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomFitAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.PopupMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Border.Color = System.Drawing.Color.DimGray
        Me.C1Sizer1.Controls.Add(Me.cmChart)
        Me.C1Sizer1.Controls.Add(Me.btnZoomFit)
        Me.C1Sizer1.Controls.Add(Me.btnTableToggle)
        Me.C1Sizer1.Controls.Add(Me.btnCopy)
        Me.C1Sizer1.Controls.Add(Me.btnZoomIn)
        Me.C1Sizer1.Controls.Add(Me.btnZoomOut)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "9.75609756097561:False:True;9.75609756097561:False:True;9.75609756097561:False:Tru" & _
            "e;62.6016260162602:False:False;" & vbTab & "4.24028268551237:False:True;93.6395759717314:False:Fal" & _
            "se;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(566, 246)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'cmChart
        '
        Me.cmChart.ColourPicker = ColourPickerFromScheme1
        Me.cmChart.Location = New System.Drawing.Point(32, 4)
        Me.cmChart.Name = "cmChart"
        Me.cmChart.Size = New System.Drawing.Size(530, 238)
        Me.cmChart.TabIndex = 6
        '
        'btnZoomFit
        '
        Me.btnZoomFit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoomFit.Image = My.Resources.Resources.SizeToFit
        Me.btnZoomFit.Location = New System.Drawing.Point(4, 60)
        Me.btnZoomFit.Name = "btnZoomFit"
        Me.btnZoomFit.Size = New System.Drawing.Size(24, 24)
        Me.btnZoomFit.TabIndex = 2
        Me.btnZoomFit.UseVisualStyleBackColor = True
        '
        'btnTableToggle
        '
        Me.btnTableToggle.Location = New System.Drawing.Point(32, 4)
        Me.btnTableToggle.Name = "btnTableToggle"
        Me.btnTableToggle.Size = New System.Drawing.Size(530, 24)
        Me.btnTableToggle.TabIndex = 3
        Me.btnTableToggle.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(32, 32)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(530, 24)
        Me.btnCopy.TabIndex = 4
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Image = CType(resources.GetObject("btnZoomIn.Image"), System.Drawing.Image)
        Me.btnZoomIn.Location = New System.Drawing.Point(4, 4)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(24, 24)
        Me.btnZoomIn.TabIndex = 0
        Me.btnZoomIn.UseVisualStyleBackColor = True
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Image = CType(resources.GetObject("btnZoomOut.Image"), System.Drawing.Image)
        Me.btnZoomOut.Location = New System.Drawing.Point(4, 32)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(24, 24)
        Me.btnZoomOut.TabIndex = 1
        Me.btnZoomOut.UseVisualStyleBackColor = True
        '
        'PopupMenu
        '
        Me.PopupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToggleBaselinesMenuItem, Me.CopyMenuItem, Me.ToggleTableMenuItem, Me.ToolStripSeparator1, Me.ZoomOutMenuItem, Me.ZoomInMenuItem, Me.ZoomFitMenuItem, Me.ZoomFitAllMenuItem})
        Me.PopupMenu.Name = "PopupMenu"
        Me.PopupMenu.Size = New System.Drawing.Size(188, 164)
        '
        'ToggleBaselinesMenuItem
        '
        Me.ToggleBaselinesMenuItem.Name = "ToggleBaselinesMenuItem"
        Me.ToggleBaselinesMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ToggleBaselinesMenuItem.Text = "Show/hide baselines"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CopyMenuItem.Text = "Copy to clipboard"
        '
        'ToggleTableMenuItem
        '
        Me.ToggleTableMenuItem.Name = "ToggleTableMenuItem"
        Me.ToggleTableMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ToggleTableMenuItem.Text = "Table/chart view"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(184, 6)
        '
        'ZoomOutMenuItem
        '
        Me.ZoomOutMenuItem.Name = "ZoomOutMenuItem"
        Me.ZoomOutMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ZoomOutMenuItem.Text = "Zoom out"
        '
        'ZoomInMenuItem
        '
        Me.ZoomInMenuItem.Name = "ZoomInMenuItem"
        Me.ZoomInMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ZoomInMenuItem.Text = "Zoom in"
        '
        'ZoomFitMenuItem
        '
        Me.ZoomFitMenuItem.Name = "ZoomFitMenuItem"
        Me.ZoomFitMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ZoomFitMenuItem.Text = "Zoom to fit"
        '
        'ZoomFitAllMenuItem
        '
        Me.ZoomFitAllMenuItem.Name = "ZoomFitAllMenuItem"
        Me.ZoomFitAllMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ZoomFitAllMenuItem.Text = "Zoom to fit all scenarios"
        '
        'chtCarbonMixerStdControls
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ContextMenuStrip = Me.PopupMenu
        Me.Controls.Add(Me.C1Sizer1)
        Me.Name = "chtCarbonMixerStdControls"
        Me.Size = New System.Drawing.Size(566, 246)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.PopupMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents btnZoomOut As C1.Win.C1Input.C1Button
    Friend WithEvents btnZoomIn As C1.Win.C1Input.C1Button
    Friend WithEvents btnCopy As C1.Win.C1Input.C1Button
    Friend WithEvents btnTableToggle As C1.Win.C1Input.C1Button
    Friend WithEvents btnZoomFit As C1.Win.C1Input.C1Button
    Public WithEvents cmChart As CarbonMixerControls.chtCarbonMixer
    Friend WithEvents PopupMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomFitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomFitAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToggleBaselinesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToggleTableMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
