''' <summary>
''' Lets the user pick one of the given rows by the value of its name column.
''' </summary>
Public Class frmSelectEnergyObject
    Inherits System.Windows.Forms.Form

    Private ReadOnly names As New ListBox With {.Dock = DockStyle.Fill, .Sorted = True}

    Public Sub New(ByVal rows As DataRow(), ByVal column As String)
        Text = "Select"
        ClientSize = New Size(320, 360)
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        For Each row As DataRow In rows
            names.Items.Add(row(column).ToString())
        Next
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
        Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        buttons.Controls.AddRange(New Control() {btnCancel, btnOK})
        Controls.Add(names)
        Controls.Add(buttons)
        AcceptButton = btnOK
        CancelButton = btnCancel
        AddHandler names.DoubleClick, Sub() If names.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub

    Public ReadOnly Property SelectedEnergyObjectName() As String
        Get
            Return CStr(names.SelectedItem)
        End Get
    End Property

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        ' OK needs a choice.
        If DialogResult = DialogResult.OK AndAlso names.SelectedItem Is Nothing Then e.Cancel = True
        MyBase.OnFormClosing(e)
    End Sub
End Class
