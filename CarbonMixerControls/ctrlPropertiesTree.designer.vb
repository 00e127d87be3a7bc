<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlPropertiesTree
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
        Me.C1FlexGridTree = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.C1FlexGridTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1FlexGridTree
        '
        Me.C1FlexGridTree.ColumnInfo = "0,0,0,0,0,85,Columns:"
        Me.C1FlexGridTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridTree.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGridTree.Name = "C1FlexGridTree"
        Me.C1FlexGridTree.Rows.DefaultSize = 17
        Me.C1FlexGridTree.Size = New System.Drawing.Size(358, 263)
        Me.C1FlexGridTree.TabIndex = 0
        '
        'ctrlPropertiesTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.C1FlexGridTree)
        Me.Name = "ctrlPropertiesTree"
        Me.Size = New System.Drawing.Size(358, 263)
        CType(Me.C1FlexGridTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1FlexGridTree As C1.Win.C1FlexGrid.C1FlexGrid

End Class
