<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlEnergySytemsIOGrid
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlEnergySytemsIOGrid))
        Me.C1SizerEnergySystems = New C1.Win.C1Sizer.C1Sizer()
        Me.Grid = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.btnEdit = New C1.Win.C1Input.C1Button()
        Me.btnDeleteEnergySystem = New C1.Win.C1Input.C1Button()
        Me.btnMoveDownPriority = New C1.Win.C1Input.C1Button()
        Me.btnMoveUpPriority = New C1.Win.C1Input.C1Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.C1SizerEnergySystems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1SizerEnergySystems.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1SizerEnergySystems
        '
        Me.C1SizerEnergySystems.Border.Color = System.Drawing.Color.DimGray
        Me.C1SizerEnergySystems.Border.Thickness = New System.Windows.Forms.Padding(1)
        Me.C1SizerEnergySystems.Controls.Add(Me.Grid)
        Me.C1SizerEnergySystems.Controls.Add(Me.btnEdit)
        Me.C1SizerEnergySystems.Controls.Add(Me.btnDeleteEnergySystem)
        Me.C1SizerEnergySystems.Controls.Add(Me.btnMoveDownPriority)
        Me.C1SizerEnergySystems.Controls.Add(Me.btnMoveUpPriority)
        Me.C1SizerEnergySystems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1SizerEnergySystems.GridDefinition = "12.1338912133891:False:True;12.1338912133891:False:True;12.1338912133891:False:Tr" & _
            "ue;12.1338912133891:False:True;40.5857740585774:False:False;" & vbTab & "94.82758620689" & _
            "66:False:False;3.44827586206897:False:True;"
        Me.C1SizerEnergySystems.ImageAlignment = CType(8, C1.Win.C1Sizer.ImageAlignment)
        Me.C1SizerEnergySystems.Location = New System.Drawing.Point(0, 0)
        Me.C1SizerEnergySystems.Name = "C1SizerEnergySystems"
        Me.C1SizerEnergySystems.Size = New System.Drawing.Size(812, 239)
        Me.C1SizerEnergySystems.TabIndex = 1
        Me.C1SizerEnergySystems.Text = "C1SizerEnergySystems"
        '
        'Grid
        '
        Me.Grid.AllowSort = False
        Me.Grid.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Grid.EmptyRows = True
        Me.Grid.GroupByCaption = "Drag a column header here to group by that column"
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images1"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images2"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images3"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images4"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images5"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images6"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images7"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images8"), System.Drawing.Image))
        Me.Grid.Images.Add(CType(resources.GetObject("Grid.Images9"), System.Drawing.Image))
        Me.Grid.Location = New System.Drawing.Point(5, 5)
        Me.Grid.Name = "Grid"
        Me.Grid.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.Grid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.Grid.PreviewInfo.ZoomFactor = 75
        Me.Grid.PrintInfo.PageSettings = CType(resources.GetObject("Grid.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.Grid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.Grid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
        Me.Grid.RowHeight = 18
        Me.Grid.Size = New System.Drawing.Size(770, 229)
        Me.Grid.TabIndex = 0
        Me.Grid.Text = "C1TrueDBGrid1"
        Me.Grid.PropBag = resources.GetString("Grid.PropBag")
        '
        'btnEdit
        '
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(779, 5)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(28, 29)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEdit.UseVisualStyleBackColor = True
        Me.btnEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'btnDeleteEnergySystem
        '
        Me.btnDeleteEnergySystem.Image = CType(resources.GetObject("btnDeleteEnergySystem.Image"), System.Drawing.Image)
        Me.btnDeleteEnergySystem.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnDeleteEnergySystem.Location = New System.Drawing.Point(779, 104)
        Me.btnDeleteEnergySystem.Name = "btnDeleteEnergySystem"
        Me.btnDeleteEnergySystem.Size = New System.Drawing.Size(28, 29)
        Me.btnDeleteEnergySystem.TabIndex = 3
        Me.btnDeleteEnergySystem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteEnergySystem.UseVisualStyleBackColor = True
        Me.btnDeleteEnergySystem.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'btnMoveDownPriority
        '
        Me.btnMoveDownPriority.Image = CType(resources.GetObject("btnMoveDownPriority.Image"), System.Drawing.Image)
        Me.btnMoveDownPriority.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnMoveDownPriority.Location = New System.Drawing.Point(779, 71)
        Me.btnMoveDownPriority.Name = "btnMoveDownPriority"
        Me.btnMoveDownPriority.Size = New System.Drawing.Size(28, 29)
        Me.btnMoveDownPriority.TabIndex = 2
        Me.btnMoveDownPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMoveDownPriority.UseVisualStyleBackColor = True
        Me.btnMoveDownPriority.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'btnMoveUpPriority
        '
        Me.btnMoveUpPriority.Image = CType(resources.GetObject("btnMoveUpPriority.Image"), System.Drawing.Image)
        Me.btnMoveUpPriority.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnMoveUpPriority.Location = New System.Drawing.Point(779, 38)
        Me.btnMoveUpPriority.Name = "btnMoveUpPriority"
        Me.btnMoveUpPriority.Size = New System.Drawing.Size(28, 29)
        Me.btnMoveUpPriority.TabIndex = 1
        Me.btnMoveUpPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMoveUpPriority.UseVisualStyleBackColor = True
        Me.btnMoveUpPriority.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.UseAnimation = False
        Me.ToolTip1.UseFading = False
        '
        'ctrlEnergySytemsIOGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.C1SizerEnergySystems)
        Me.Name = "ctrlEnergySytemsIOGrid"
        Me.Size = New System.Drawing.Size(812, 239)
        CType(Me.C1SizerEnergySystems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1SizerEnergySystems.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1SizerEnergySystems As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents btnEdit As C1.Win.C1Input.C1Button
    Friend WithEvents btnDeleteEnergySystem As C1.Win.C1Input.C1Button
    Friend WithEvents btnMoveDownPriority As C1.Win.C1Input.C1Button
    Friend WithEvents btnMoveUpPriority As C1.Win.C1Input.C1Button
    Friend WithEvents Grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
