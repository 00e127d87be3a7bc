Imports System.Collections

''' <summary>
''' Scenarios are held twice, in the list for order and in the hashtable by SiteName, so add,
''' remove and Clear must update both.
''' </summary>
Public Class ScenarioCollection
    Inherits System.Collections.CollectionBase
    Private _scenarioObjectNameHashTable As New Hashtable

    Public ReadOnly Property scenarioObjectNameHashTable() As Hashtable
        Get
            Return _scenarioObjectNameHashTable
        End Get
    End Property

    Friend Sub add(ByVal newScenario As Scenario)
        ' Hashtable.Add throws on a duplicate or null SiteName before the list is touched, so
        ' the two stay in step.
        scenarioObjectNameHashTable.Add(newScenario.SiteName, newScenario)
        List.Add(newScenario)
    End Sub

    Friend Sub remove(ByVal removeScenario As Scenario)
        List.Remove(removeScenario)
        scenarioObjectNameHashTable.Remove(removeScenario.SiteName)
    End Sub

    ''' <summary>
    '''  We need to define this so we can have both this implementation and the built-in
    '''  implementation with a parameter of Integer.
    ''' </summary>
    ''' <param name="index"></param>
    ''' <remarks></remarks>
    Friend Sub RemoveAt(ByVal index As Integer)
        remove(Me.Item(index))
    End Sub
    Default Public Property Item(ByVal index As Integer) As Scenario
        Get
            Return CType(List.Item(index), Scenario)
        End Get
        Set(ByVal Value As Scenario)
            List.Item(index) = Value
        End Set
    End Property

    Default Public ReadOnly Property Item(ByVal scenarioObjectName As String) As Scenario
        Get
            ' Returns Nothing when no scenario has that SiteName; matching is case-sensitive.
            Return CType(Me.scenarioObjectNameHashTable.Item(scenarioObjectName), Scenario)
        End Get
    End Property

    ''' <summary>
    ''' Returns the scenario with the given sitID
    ''' </summary>
    ''' <param name="siteID"></param>
    ''' <value>the scenario with the given sitID</value>
    ''' <returns>the scenario with the given sitID or null if not found</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ItemBySiteID(ByVal siteID As Integer) As Scenario
        Get
            For Each s As Scenario In Me.List
                If s.SiteID = siteID Then
                    Return s
                End If
            Next
            'Site was not found
            Return Nothing
        End Get
    End Property

#Region "Sort Stuff"

    Public Overloads Sub Clear()
        ' MyBase.Clear empties only the list; without clearing the name index, re-adding in
        ' sort would fail as duplicates.
        MyBase.Clear()
        Me.scenarioObjectNameHashTable.Clear()
    End Sub

    Private Shared scenarioComparator As New ScenarioOrderComparer

    ''' <summary>
    ''' Clearing and re-adding refills the name index; List.Sort is unstable, so scenarios with
    ''' equal Order may swap.
    ''' </summary>
    Public Sub sort()
        Dim sList As New List(Of Scenario)
        For Each s As Scenario In Me.List
            sList.Add(s)
        Next
        Me.Clear()
        sList.Sort(scenarioComparator)
        For Each s As Scenario In sList
            Me.add(s)
        Next
    End Sub
#End Region
End Class

Friend Class ScenarioOrderComparer
    Implements IComparer(Of Scenario)

    Public Function Compare(ByVal x As Scenario, ByVal y As Scenario) As Integer Implements IComparer(Of Scenario).Compare
        Return x.Order.CompareTo(y.Order)
    End Function
End Class
