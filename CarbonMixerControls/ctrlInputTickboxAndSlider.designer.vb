<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlInputTickboxAndSlider
    Inherits ctrlInputTickbox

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
        Me.slider = New System.Windows.Forms.TrackBar
        Me.lblMeasure = New System.Windows.Forms.Label
        Me.lblUnitOfMeasure = New System.Windows.Forms.Label
        CType(Me.slider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'slider
        '
        Me.slider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.slider.Location = New System.Drawing.Point(259, -1)
        Me.slider.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.slider.Maximum = 100
        Me.slider.Name = "slider"
        Me.slider.Size = New System.Drawing.Size(239, 42)
        Me.slider.TabIndex = 37
        Me.slider.TickFrequency = 10
        '
        'lblMeasure
        '
        Me.lblMeasure.AutoSize = True
        Me.lblMeasure.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeasure.Location = New System.Drawing.Point(200, 7)
        Me.lblMeasure.Name = "lblMeasure"
        Me.lblMeasure.Size = New System.Drawing.Size(34, 15)
        Me.lblMeasure.TabIndex = 38
        Me.lblMeasure.Text = "Label1"
        '
        'lblUnitOfMeasure
        '
        Me.lblUnitOfMeasure.AutoSize = True
        Me.lblUnitOfMeasure.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitOfMeasure.Location = New System.Drawing.Point(514, 7)
        Me.lblUnitOfMeasure.Name = "lblUnitOfMeasure"
        Me.lblUnitOfMeasure.Size = New System.Drawing.Size(34, 15)
        Me.lblUnitOfMeasure.TabIndex = 39
        Me.lblUnitOfMeasure.Text = "Label2"
        '
        'ctrlInputTickboxAndSlider
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblUnitOfMeasure)
        Me.Controls.Add(Me.lblMeasure)
        Me.Controls.Add(Me.slider)
        Me.Name = "ctrlInputTickboxAndSlider"
        Me.Controls.SetChildIndex(Me.EnergyItem, 0)
        Me.Controls.SetChildIndex(Me.slider, 0)
        Me.Controls.SetChildIndex(Me.lblMeasure, 0)
        Me.Controls.SetChildIndex(Me.lblUnitOfMeasure, 0)
        CType(Me.slider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents slider As System.Windows.Forms.TrackBar
    Friend WithEvents lblMeasure As System.Windows.Forms.Label
    Friend WithEvents lblUnitOfMeasure As System.Windows.Forms.Label


End Class
