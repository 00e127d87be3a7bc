''' <summary>
''' Asks for a name. With a table, a name that another row of it already has in the name column (the table's
''' key where no column is given) is refused; the default name itself may be kept.
''' </summary>
Public Class EnergyObjectNameDialog
    Inherits System.Windows.Forms.Form

    Private ReadOnly defaultName As String
    Private ReadOnly table As DataTable
    Private ReadOnly column As String
    Private ReadOnly txtName As New TextBox
    Private ReadOnly lblTitle As New Label With {.AutoSize = True, .Text = "Enter a name:", .Location = New Point(10, 10)}

    Public Sub New(ByVal defaultName As String, ByVal table As DataTable, ByVal column As String)
        Me.defaultName = defaultName
        Me.table = table
        Me.column = If(column = "" AndAlso table IsNot Nothing AndAlso table.PrimaryKey.Length > 0, table.PrimaryKey(0).ColumnName, column)
        Text = "Name"
        ClientSize = New Size(360, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        txtName.SetBounds(10, 32, 340, 22)
        txtName.Text = defaultName
        Dim btnOK As New Button With {.Text = "OK"}
        Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        btnOK.SetBounds(194, 64, 75, 28)
        btnCancel.SetBounds(275, 64, 75, 28)
        Controls.AddRange(New Control() {lblTitle, txtName, btnOK, btnCancel})
        AcceptButton = btnOK
        CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Public Sub SetTitle(ByVal title As String)
        lblTitle.Text = title
    End Sub

    Public ReadOnly Property ChosenName() As String
        Get
            Return txtName.Text.Trim()
        End Get
    End Property

    ''' <summary>
    ''' Why the name can't be taken, or "" when it can.
    ''' </summary>
    Public Function Refusal(ByVal name As String) As String
        If name = "" Then Return "Please enter a name."
        If name <> defaultName AndAlso table IsNot Nothing AndAlso column <> "" AndAlso
           table.Rows.Cast(Of DataRow).Any(Function(row) row.RowState <> DataRowState.Deleted AndAlso name.Equals(row(column).ToString())) Then
            Return "The name " & name & " is already used."
        End If
        Return ""
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim reason As String = Refusal(ChosenName)
        If reason = "" Then
            DialogResult = DialogResult.OK
        Else
            MessageBox.Show(Me, reason, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
