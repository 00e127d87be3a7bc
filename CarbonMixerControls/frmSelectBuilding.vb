' Lets the user pick a building name from a sorted list, or delete one that is not in use.
' prepareData must run before the form loads, because Load fills the list box from the
' name-to-in-use map that prepareData builds. Deletion only updates this form and raises
' DeleteBuilding, which leaves the actual removal to whoever handles the event.
Imports System.Windows.Forms
Imports CarbonMixerDataEngine

Public Class frmSelectBuilding
    ''' <summary>
    ''' Maps each building name to whether it is in use; the sorted keys set the list order.
    ''' </summary>
    Private Buildings As New SortedDictionary(Of String, Boolean)
    Public Event DeleteBuilding(ByVal buildingName As String)

    Private Sub frmSelectBuilding_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        populateListBox()
    End Sub


    Private Sub populateListBox()
        ListBox.Items.Clear()
        For Each buildingName As String In Buildings.Keys
            ListBox.Items.Add(buildingName)
        Next
    End Sub
    Public Sub prepareData(ByRef buildings As ArrayList, ByRef mainDsCarbonMixer As dsCarbonMixerdb)
        Me.Buildings.Clear()
        For Each buildingName As String In buildings
            Dim inUse As Boolean = mainDsCarbonMixer.tblSiteEnergyObjects.EnergyObjectIsInUse(buildingName)
            ' Add throws if the same name appears twice in the list passed in.
            Me.Buildings.Add(buildingName, inUse)
        Next
    End Sub

    ''' <summary>
    ''' Double-clicking the list closes the form with OK, just like the OK button.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click, ListBox.DoubleClick
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyCancelButton.Click
        ' Clearing the selection means a cancelled dialog reports no chosen building.
        ListBox.SelectedIndex = -1
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If ListBox.SelectedIndex >= 0 Then
            Dim buildingName As String = ListBox.SelectedItem.ToString
            ' A building that is in use is refused with a message and stays listed.
            If Me.Buildings(buildingName) Then
                MessageBox.Show("This building cannot be deleted because it is in use in the current project. " & vbCrLf & "Remove it from the project before attempting to delete.", "Cannot delete building")
            Else
                Me.Buildings.Remove(buildingName)
                populateListBox()
                ' The event is raised after the local removal, so the list already omits the name
                ' when handlers run.
                RaiseEvent DeleteBuilding(buildingName)
            End If
        End If

    End Sub
End Class
