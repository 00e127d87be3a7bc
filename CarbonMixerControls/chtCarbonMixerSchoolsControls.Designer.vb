<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chtCarbonMixerSchoolsControls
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(chtCarbonMixerSchoolsControls))
        Me.btnTableToggle = New System.Windows.Forms.PictureBox()
        Me.btnCopy = New System.Windows.Forms.PictureBox()
        Me.btnZoomOut = New System.Windows.Forms.PictureBox()
        Me.btnZoomIn = New System.Windows.Forms.PictureBox()
        Me.btnZoomToFit = New System.Windows.Forms.PictureBox()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.cmChart = New CarbonMixerControls.chtCarbonMixer()
        CType(Me.btnTableToggle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnZoomOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnZoomIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnZoomToFit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTableToggle
        '
        Me.btnTableToggle.BackgroundImage = My.Resources.Resources.graph_view
        Me.btnTableToggle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnTableToggle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTableToggle.Image = My.Resources.Resources.graph_table_view
        Me.btnTableToggle.Location = New System.Drawing.Point(3, 3)
        Me.btnTableToggle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnTableToggle.Name = "btnTableToggle"
        Me.btnTableToggle.Size = New System.Drawing.Size(37, 37)
        Me.btnTableToggle.TabIndex = 10
        Me.btnTableToggle.TabStop = False
        '
        'btnCopy
        '
        Me.btnCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopy.Image = My.Resources.Resources.graph_copy
        Me.btnCopy.Location = New System.Drawing.Point(3, 155)
        Me.btnCopy.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(37, 37)
        Me.btnCopy.TabIndex = 9
        Me.btnCopy.TabStop = False
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoomOut.Image = My.Resources.Resources.graph_zoom_out
        Me.btnZoomOut.Location = New System.Drawing.Point(3, 117)
        Me.btnZoomOut.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(37, 37)
        Me.btnZoomOut.TabIndex = 8
        Me.btnZoomOut.TabStop = False
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoomIn.Image = My.Resources.Resources.graph_zoom_in
        Me.btnZoomIn.Location = New System.Drawing.Point(3, 79)
        Me.btnZoomIn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(37, 37)
        Me.btnZoomIn.TabIndex = 7
        Me.btnZoomIn.TabStop = False
        '
        'btnZoomToFit
        '
        Me.btnZoomToFit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZoomToFit.Image = My.Resources.Resources.graph_zoom_to_fit
        Me.btnZoomToFit.Location = New System.Drawing.Point(3, 41)
        Me.btnZoomToFit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnZoomToFit.Name = "btnZoomToFit"
        Me.btnZoomToFit.Size = New System.Drawing.Size(37, 37)
        Me.btnZoomToFit.TabIndex = 6
        Me.btnZoomToFit.TabStop = False
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.cmChart)
        Me.C1Sizer1.Controls.Add(Me.btnZoomIn)
        Me.C1Sizer1.Controls.Add(Me.btnZoomToFit)
        Me.C1Sizer1.Controls.Add(Me.btnTableToggle)
        Me.C1Sizer1.Controls.Add(Me.btnCopy)
        Me.C1Sizer1.Controls.Add(Me.btnZoomOut)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Padding = New System.Windows.Forms.Padding(3)
        Me.C1Sizer1.Size = New System.Drawing.Size(566, 244)
        Me.C1Sizer1.SplitterWidth = 1
        Me.C1Sizer1.TabIndex = 11
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'cmChart
        '
        Me.cmChart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmChart.Location = New System.Drawing.Point(41, 3)
        Me.cmChart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmChart.Name = "cmChart"
        Me.cmChart.Size = New System.Drawing.Size(522, 238)
        Me.cmChart.TabIndex = 6
        '
        'chtCarbonMixerSchoolsControls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.C1Sizer1)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "chtCarbonMixerSchoolsControls"
        Me.Size = New System.Drawing.Size(566, 244)
        CType(Me.btnTableToggle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnZoomOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnZoomIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnZoomToFit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents cmChart As chtCarbonMixer
    Friend WithEvents btnZoomToFit As System.Windows.Forms.PictureBox
    Friend WithEvents btnTableToggle As System.Windows.Forms.PictureBox
    Friend WithEvents btnCopy As System.Windows.Forms.PictureBox
    Friend WithEvents btnZoomOut As System.Windows.Forms.PictureBox
    Friend WithEvents btnZoomIn As System.Windows.Forms.PictureBox
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
