<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FuelTableEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FuelTableEditor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox
        Me.ChangeImageButton = New System.Windows.Forms.Button
        Me.URLTextBox = New System.Windows.Forms.TextBox
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.SupplierCombo = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.flex = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Banner = New CarbonMixerControls.dbEdBanner
        Me.GroupBox.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.flex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Location = New System.Drawing.Point(3, 16)
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(327, 20)
        Me.DescriptionTextBox.TabIndex = 181
        Me.DescriptionTextBox.Text = "Description"
        Me.ToolTip1.SetToolTip(Me.DescriptionTextBox, "Brief description of this item")
        '
        'ChangeImageButton
        '
        Me.ChangeImageButton.Location = New System.Drawing.Point(9, 41)
        Me.ChangeImageButton.Name = "ChangeImageButton"
        Me.ChangeImageButton.Size = New System.Drawing.Size(44, 44)
        Me.ChangeImageButton.TabIndex = 180
        Me.ToolTip1.SetToolTip(Me.ChangeImageButton, "Select an image to represent this item")
        Me.ChangeImageButton.UseVisualStyleBackColor = True
        '
        'URLTextBox
        '
        Me.URLTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URLTextBox.ForeColor = System.Drawing.Color.Blue
        Me.URLTextBox.Location = New System.Drawing.Point(59, 40)
        Me.URLTextBox.Name = "URLTextBox"
        Me.URLTextBox.Size = New System.Drawing.Size(271, 20)
        Me.URLTextBox.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.URLTextBox, "CTRL + Click to follow link (more details of this item)")
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.SupplierCombo)
        Me.GroupBox.Controls.Add(Me.DescriptionTextBox)
        Me.GroupBox.Controls.Add(Me.ChangeImageButton)
        Me.GroupBox.Controls.Add(Me.URLTextBox)
        Me.GroupBox.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(534, 100)
        Me.GroupBox.TabIndex = 24
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Energy System"
        '
        'SupplierCombo
        '
        Me.SupplierCombo.FormattingEnabled = True
        Me.SupplierCombo.Location = New System.Drawing.Point(59, 66)
        Me.SupplierCombo.Name = "SupplierCombo"
        Me.SupplierCombo.Size = New System.Drawing.Size(271, 21)
        Me.SupplierCombo.TabIndex = 182
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(348, 420)
        Me.Panel1.Controls.Add(Me.flex)
        Me.Panel1.Controls.Add(Me.GroupBox)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(540, 424)
        Me.Panel1.TabIndex = 25
        '
        'flex
        '
        Me.flex.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.flex.ColumnInfo = resources.GetString("flex.ColumnInfo")
        Me.flex.Location = New System.Drawing.Point(0, 109)
        Me.flex.Name = "flex"
        Me.flex.Rows.DefaultSize = 17
        Me.flex.Size = New System.Drawing.Size(537, 308)
        Me.flex.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.flex, "Edit fuel table data")
        '
        'Banner
        '
        Me.Banner.AllowSave = True
        Me.Banner.Dock = System.Windows.Forms.DockStyle.Top
        Me.Banner.EditorName = Nothing
        Me.Banner.EnergyObjectName = Nothing
        Me.Banner.Location = New System.Drawing.Point(0, 0)
        Me.Banner.Name = "Banner"
        Me.Banner.Size = New System.Drawing.Size(540, 25)
        Me.Banner.TabIndex = 23
        '
        'FuelTableEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Banner)
        Me.Name = "FuelTableEditor"
        Me.Size = New System.Drawing.Size(540, 449)
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.flex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Banner As CarbonMixerControls.dbEdBanner
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SupplierCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ChangeImageButton As System.Windows.Forms.Button
    Friend WithEvents URLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents flex As C1.Win.C1FlexGrid.C1FlexGrid

End Class
