Imports CarbonMixerDataEngine
Imports Common

''' <summary>
''' Read-only tree of the site's energy items. Initialise must run first, because RefreshData does
''' nothing while cmData is unset.
''' </summary>
Public Class ctrlPropertiesTree

    Private cmData As clsCmData

    ''' <summary>
    ''' initialise form and declare public variables
    ''' </summary>
    ''' <param name="cmDataPassedIn"></param>
    ''' <remarks></remarks>
    Public Sub Initialise(ByRef cmDataPassedIn As clsCmData)
        cmData = cmDataPassedIn
        'Main grid
        C1FlexGridTree.Rows.Count = 1
        ' Two columns, Item and Details. Row 0 stays as the header row and everything below it is
        ' built by PopulateEnergyObjectsTree.
        C1FlexGridTree.Cols.Count = 2
        ' With no fixed column, the tree outline can sit in column 0 as an ordinary column.
        C1FlexGridTree.Cols.Fixed = 0
        C1FlexGridTree.ExtendLastCol = True
        C1FlexGridTree(0, 0) = "Item"
        C1FlexGridTree(0, 1) = "Details"
        C1FlexGridTree.Tree.Column = 0
        C1FlexGridTree.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Complete
        C1FlexGridTree.Cols(0).AllowEditing = False
        C1FlexGridTree.Cols(1).AllowEditing = False
        C1FlexGridTree.Cols(0).AllowSorting = False
        C1FlexGridTree.Cols(1).AllowSorting = False
        C1FlexGridTree.Styles.Normal.Border.Style = C1.Win.C1FlexGrid.BorderStyleEnum.None
        C1FlexGridTree.Styles.Normal.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        C1FlexGridTree.Styles.Normal.WordWrap = False
    End Sub

    ''' <summary>
    ''' Refresh controls on data change
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshData()
        If cmData Is Nothing Then Exit Sub
        ' A hidden grid is skipped. VisibleChanged fires again when it is shown and fills it then.
        If C1FlexGridTree.Visible Then
            cmData.PopulateEnergyObjectsTree(C1FlexGridTree)
        End If
    End Sub

    ''' <summary>
    ''' Try to populate the tree whenever it becomes visible. Populating on load was causing message boxes to be shown during preliminary loadup
    ''' which caused Citrix crashes.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridTree_VisibleChanged(sender As Object, e As System.EventArgs) Handles C1FlexGridTree.VisibleChanged
        Try
            RefreshData()
        Catch ex As Exception
            ' Errors raised while filling the tree are shown to the user instead of escaping the
            ' event handler.
            DisplayError(ex, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Expand the tree node under the cursor - needed to make the + work
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridTree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGridTree.DoubleClick
        ' Only a double-click in the tree column toggles. A double-click on Details does nothing.
        If (C1FlexGridTree.MouseCol = 0) Then ToggleNodeState()
    End Sub

    ''' <summary>
    ''' If the user has pressed the Enter key, photologic wise they probably meant to collapse/expand the node the cursor is in.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridTree_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1FlexGridTree.KeyPress
        ' The Enter key arrives here as a carriage return character.
        If e.KeyChar = vbCr Then ToggleNodeState()
    End Sub

    ''' <summary>
    ''' Prevent user from editing on the tree top level node which are headings.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridTree_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridTree.BeforeEdit
        Dim r As C1.Win.C1FlexGrid.Row
        r = C1FlexGridTree.Rows(C1FlexGridTree.Row)
        ' Heading (node) rows always cancel the edit. Both columns are already set to disallow
        ' editing.
        If r.IsNode Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Expand or collapse the tree node under the cursor
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ToggleNodeState()
        Dim r As C1.Win.C1FlexGrid.Row
        r = C1FlexGridTree.Rows(C1FlexGridTree.Row)
        ' Detail rows have no Node to toggle.
        If Not r.IsNode Then Exit Sub
        r.Node.Collapsed = Not r.Node.Collapsed
    End Sub
End Class
