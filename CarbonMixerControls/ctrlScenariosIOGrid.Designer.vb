<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlScenariosIOGrid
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlScenariosIOGrid))
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.btnEdit = New C1.Win.C1Input.C1Button()
        Me.btnDeleteScenario = New C1.Win.C1Input.C1Button()
        Me.btnMoveDownPriority = New C1.Win.C1Input.C1Button()
        Me.btnMoveUpPriority = New C1.Win.C1Input.C1Button()
        Me.C1TrueDBGridScenarios = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        CType(Me.C1TrueDBGridScenarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Border.Color = System.Drawing.Color.DimGray
        Me.C1Sizer1.Border.Thickness = New System.Windows.Forms.Padding(1)
        Me.C1Sizer1.Controls.Add(Me.btnEdit)
        Me.C1Sizer1.Controls.Add(Me.btnDeleteScenario)
        Me.C1Sizer1.Controls.Add(Me.btnMoveDownPriority)
        Me.C1Sizer1.Controls.Add(Me.btnMoveUpPriority)
        Me.C1Sizer1.Controls.Add(Me.C1TrueDBGridScenarios)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "11.6935483870968:False:True;11.6935483870968:False:True;11.6935483870968:False:Tr" & _
            "ue;11.6935483870968:False:True;42.741935483871:True:False;" & vbTab & "91.9230769230769:False:Fa" & _
            "lse;5.38461538461539:False:True;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(520, 248)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'btnEdit
        '
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(487, 5)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(28, 29)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEdit.UseVisualStyleBackColor = True
        Me.btnEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'btnDeleteScenario
        '
        Me.btnDeleteScenario.Image = CType(resources.GetObject("btnDeleteScenario.Image"), System.Drawing.Image)
        Me.btnDeleteScenario.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnDeleteScenario.Location = New System.Drawing.Point(487, 104)
        Me.btnDeleteScenario.Name = "btnDeleteScenario"
        Me.btnDeleteScenario.Size = New System.Drawing.Size(28, 29)
        Me.btnDeleteScenario.TabIndex = 4
        Me.btnDeleteScenario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteScenario.UseVisualStyleBackColor = True
        Me.btnDeleteScenario.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'btnMoveDownPriority
        '
        Me.btnMoveDownPriority.Image = CType(resources.GetObject("btnMoveDownPriority.Image"), System.Drawing.Image)
        Me.btnMoveDownPriority.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnMoveDownPriority.Location = New System.Drawing.Point(487, 71)
        Me.btnMoveDownPriority.Name = "btnMoveDownPriority"
        Me.btnMoveDownPriority.Size = New System.Drawing.Size(28, 29)
        Me.btnMoveDownPriority.TabIndex = 3
        Me.btnMoveDownPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMoveDownPriority.UseVisualStyleBackColor = True
        Me.btnMoveDownPriority.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'btnMoveUpPriority
        '
        Me.btnMoveUpPriority.Image = CType(resources.GetObject("btnMoveUpPriority.Image"), System.Drawing.Image)
        Me.btnMoveUpPriority.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnMoveUpPriority.Location = New System.Drawing.Point(487, 38)
        Me.btnMoveUpPriority.Name = "btnMoveUpPriority"
        Me.btnMoveUpPriority.Size = New System.Drawing.Size(28, 29)
        Me.btnMoveUpPriority.TabIndex = 2
        Me.btnMoveUpPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMoveUpPriority.UseVisualStyleBackColor = True
        Me.btnMoveUpPriority.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1TrueDBGridScenarios
        '
        Me.C1TrueDBGridScenarios.AllowSort = False
        Me.C1TrueDBGridScenarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.C1TrueDBGridScenarios.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1TrueDBGridScenarios.EmptyRows = True
        Me.C1TrueDBGridScenarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1TrueDBGridScenarios.GroupByCaption = "Drag a column header here to group by that column"
        Me.C1TrueDBGridScenarios.Images.Add(CType(resources.GetObject("C1TrueDBGridScenarios.Images"), System.Drawing.Image))
        Me.C1TrueDBGridScenarios.Location = New System.Drawing.Point(5, 5)
        Me.C1TrueDBGridScenarios.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.C1TrueDBGridScenarios.Name = "C1TrueDBGridScenarios"
        Me.C1TrueDBGridScenarios.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.C1TrueDBGridScenarios.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.C1TrueDBGridScenarios.PreviewInfo.ZoomFactor = 75.0R
        Me.C1TrueDBGridScenarios.PrintInfo.PageSettings = CType(resources.GetObject("C1TrueDBGridScenarios.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.C1TrueDBGridScenarios.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.C1TrueDBGridScenarios.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
        Me.C1TrueDBGridScenarios.RowHeight = 25
        Me.C1TrueDBGridScenarios.Size = New System.Drawing.Size(478, 238)
        Me.C1TrueDBGridScenarios.TabIndex = 0
        Me.C1TrueDBGridScenarios.Text = "C1TrueDBGrid1"
        Me.C1TrueDBGridScenarios.PropBag = resources.GetString("C1TrueDBGridScenarios.PropBag")
        '
        'ctrlScenariosIOGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.C1Sizer1)
        Me.Name = "ctrlScenariosIOGrid"
        Me.Size = New System.Drawing.Size(520, 248)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        CType(Me.C1TrueDBGridScenarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents btnEdit As C1.Win.C1Input.C1Button
    Public WithEvents btnMoveUpPriority As C1.Win.C1Input.C1Button
    Public WithEvents btnMoveDownPriority As C1.Win.C1Input.C1Button
    Public WithEvents btnDeleteScenario As C1.Win.C1Input.C1Button
    Public WithEvents C1TrueDBGridScenarios As C1.Win.C1TrueDBGrid.C1TrueDBGrid

End Class
