Public Class clsUISetupData
    'Holds data for setting up the user interface - text in window controls such as help balloons, tab titles etc.
    Public UserName As String
    Public UserFirstName As String
    Public Projects As New System.Collections.ObjectModel.Collection(Of clsInputProject)
    Public HelpTopics As New System.Collections.ObjectModel.Collection(Of clsHelpTopicLookup)
    Private _CurrentProject As Integer

    Public Property CurrentProject() As Integer
        Get
            Return _CurrentProject
        End Get
        Set(ByVal value As Integer)
            _CurrentProject = value
        End Set
    End Property

    Public Function findHelpTopic(ByVal EnergyItemLookup As String) As String
        Dim h As clsHelpTopicLookup
        ' Returned when HelpTopics is empty or has no matching item; if an item is listed twice,
        ' the first entry wins.
        findHelpTopic = "ht9999NoHelp.htm"
        For Each h In HelpTopics
            If h.Item = EnergyItemLookup Then
                findHelpTopic = h.HelpTopic
                Exit For
            End If
        Next
    End Function
End Class
