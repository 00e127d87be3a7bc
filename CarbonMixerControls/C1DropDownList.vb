Public Class C1DropDownList

    ''' <summary>
    ''' IndexFromPoint gives -1 below the last item, so hovering there clears the selection.
    ''' </summary>
    Private Sub ListBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseMove
        ' This code needed as without it the mouse and keyboard interact on ListBox1
        ' in a wierd way.
        ListBox1.SelectedIndex = ListBox1.IndexFromPoint(e.X, e.Y)
    End Sub

    ' We want to respond to down arrow presses as so far c1dropdown seems 
    ' to respond to mouse only
    Private Sub C1DropDownList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' If only up pressed and not combined with e.g. ctrl, then up in list

        If e.Modifiers = 0 And e.KeyCode = Keys.Up Then
            ' At index 0, or with nothing selected (-1), Up leaves the selection and the owner
            ' text unchanged.
            If ListBox1.SelectedIndex > 0 Then
                ListBox1.SelectedIndex = ListBox1.SelectedIndex - 1
                OwnerControl.Text = ListBox1.Text
                OwnerControl.SelectAll()
            End If
            ' The key is consumed even when the selection cannot move.
            e.Handled = True
        End If

        If e.Modifiers = 0 And e.KeyCode = Keys.Down Then
            ' At the last item, or with an empty list, Down changes nothing.
            If ListBox1.SelectedIndex < ListBox1.Items.Count - 1 Then
                ListBox1.SelectedIndex = ListBox1.SelectedIndex + 1
                OwnerControl.Text = ListBox1.Text
                OwnerControl.SelectAll()
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Set the property, close the drop down
        ListBox1.SelectedIndex = ListBox1.IndexFromPoint(e.X, e.Y)
        OwnerControl.Value = ListBox1.Text
        CloseDropDown(True)
    End Sub

    Private Sub C1DropDownList_PostChanges(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PostChanges
        ' With no selection the owner's value is left as it was.
        If ListBox1.SelectedIndex >= 0 Then
            OwnerControl.Value = ListBox1.Text
        End If
    End Sub
End Class
