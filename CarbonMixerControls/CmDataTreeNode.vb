' Builds and maintains a project, Scenarios and per-scenario node hierarchy from a Carbon Mixer
' data set, keeping node text, order and selection in step with DataTable events. Assigning CmData
' to any node stores it and then runs that node's Init, which rebuilds its children and hooks
' tables through WithEvents fields. Each parent adds a child to Nodes before assigning the child's
' CmData, because a scenario node's Init walks Parent.Parent. Init calls the handlers directly to
' seed text and children from rows that already exist.
Option Explicit On
Option Strict On

Friend MustInherit Class CmDataTreeNode
    Inherits TreeNode
    Private _cmData As CarbonMixerDataEngine.clsCmData
    Protected MustOverride Sub Init()
    Public Property CmData() As CarbonMixerDataEngine.clsCmData
        Get
            Return _cmData
        End Get
        Set(ByVal Value As CarbonMixerDataEngine.clsCmData)
            _cmData = Value
            ' Init runs on every assignment, Nothing included, and only after the new value is
            ' stored so it can read CmData.
            Init()
        End Set
    End Property
End Class

Friend Class ProjectTreeNode
    Inherits CmDataTreeNode
    Public Sub New()
        MyBase.New()
        ImageKey = "Project"
        SelectedImageKey = "Project"
    End Sub
    Private WithEvents projectTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblCarbonMixerProjectDataTable
    Protected Overrides Sub Init()
        Nodes.Clear()
        If CmData Is Nothing Then Exit Sub
        Dim scenarios As New ScenariosTreeNode
        ' Create Scenario Objects
        Nodes.Add(scenarios)
        scenarios.CmData = CmData
        scenarios.Expand()

        ' Project
        projectTable = CmData.dsCarbonMixer.tblCarbonMixerProject
        ' Calls the handler by hand with the first project row so the text is set now and not only
        ' on the next edit; projectTable(0) needs at least one project row.
        ProjectRowChanging(Me, New CarbonMixerDataEngine.dsCarbonMixerdb.tblCarbonMixerProjectRowChangeEvent(projectTable(0), DataRowAction.Change))

    End Sub
    Private Sub ProjectRowChanging(ByVal sender As Object, ByVal e As CarbonMixerDataEngine.dsCarbonMixerdb.tblCarbonMixerProjectRowChangeEvent) Handles projectTable.tblCarbonMixerProjectRowChanging
        Text = e.Row.ProjectName
    End Sub


End Class

Friend Class ScenariosTreeNode
    Inherits CmDataTreeNode
    Public Sub New()
        MyBase.New()
        Text = "Scenarios"
        ImageKey = "Scenarios"
        SelectedImageKey = "Scenarios"
    End Sub

    Private WithEvents table As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteDataTable
    Protected Overrides Sub Init()
        Nodes.Clear()
        table = CmData.dsCarbonMixer.tblSite
        ' Existing site rows go through the same Add path that later inserts take.
        For Each Row As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRow In table

            ScenarioRowChanged(Me, New CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRowChangeEvent(Row, DataRowAction.Add))
        Next
    End Sub

    ''' <summary>
    ''' Add builds a child tagged with its SiteID; every action, Order edits included, then re-sorts
    ''' the children.
    ''' </summary>
    Private Sub ScenarioRowChanged(ByVal sender As Object, ByVal e As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRowChangeEvent) Handles table.tblSiteRowChanged
        If e.Action = DataRowAction.Add Then
            Dim siteNode As New ScenarioTreeNode(e.Row.SiteID)
            Nodes.Add(siteNode)
            siteNode.CmData = CmData
        End If
        fixOrder()
    End Sub

    ''' <summary>
    ''' Moves each child to its site row's position in tblSite sorted by Order, matching through the
    ''' SiteID Tag. With sorted SiteIDs 7, 3, 5 and children 3, 7, 5, c=0 finds node 7 at index 1,
    ''' removes it and inserts it at 0, giving 7, 3, 5; rows without a node yet match nothing.
    ''' </summary>
    Private Sub fixOrder()
        Dim rows() As DataRow = CmData.dsCarbonMixer.tblSite.Select("", "Order")
        For c As Integer = 0 To rows.Length - 1
            Dim siteid As Integer = rows(c).Field(Of Integer)("SiteID")
            For Each n As TreeNode In Nodes
                If CInt(n.Tag) = siteid Then
                    If n.Index <> c Then
                        Nodes.Remove(n)
                        ' While Init adds the nodes one by one, c can pass the end; .NET then appends, Mono throws.
                        Nodes.Insert(Math.Min(c, Nodes.Count), n)
                    End If
                End If
            Next
        Next
    End Sub

End Class

Friend Class ScenarioTreeNode
    Inherits CmDataTreeNode
    Private _siteID As Integer
    Public Sub New(ByVal siteID As Integer)
        MyBase.New()
        _siteID = siteID
        ImageKey = "Scenario"
        SelectedImageKey = "Scenario"
        ' Tag holds the SiteID so the parent's sort and the explorer control can match nodes to
        ' site rows.
        Tag = siteID
    End Sub

    Private WithEvents scenariosTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteDataTable
    Private WithEvents siteEnergyObjectsTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteEnergyObjectsDataTable

    Protected Overrides Sub Init()
        Nodes.Clear()
        'Scenario Row
        scenariosTable = CmData.dsCarbonMixer.tblSite
        OnRowChange(Me, New CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRowChangeEvent(scenariosTable.FindBySiteID(_siteID), DataRowAction.Change))

        'Energy Systems Node
        siteEnergyObjectsTable = CmData.dsCarbonMixer.tblSiteEnergyObjects

        ' Expanding two ancestors needs this node to sit two levels below the project node
        ' already.
        If CmData.CurrentScenario.SiteID = _siteID Then
            Parent.Parent.Expand()
            Parent.Expand()   'expand to show this scenario
            Expand()
        End If
    End Sub

    ''' <summary>
    ''' Each scenario node hears every site row, so other sites are filtered out; deleted or
    ''' detached rows are skipped because their current values can't be read.
    ''' </summary>
    Private Sub OnRowChange(ByVal sender As Object, ByVal e As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRowChangeEvent) Handles scenariosTable.tblSiteRowChanged
        If e.Row.RowState = DataRowState.Deleted Or e.Row.RowState = DataRowState.Detached Then Exit Sub
        If e.Row.SiteID <> _siteID Then Exit Sub
        Text = e.Row.SiteName
    End Sub
    ''' <summary>
    ''' Runs on RowDeleting, while SiteID is still readable, and takes the node out of the tree.
    ''' </summary>
    Private Sub OnRowDelete(ByVal sender As Object, ByVal e As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRowChangeEvent) Handles scenariosTable.tblSiteRowDeleting
        If e.Row.SiteID <> _siteID Then Exit Sub
        Remove()
    End Sub
End Class

Friend Class SiteEnergyObjectTreeNode
    Inherits CmDataTreeNode
    Private _row As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteEnergyObjectsRow
    Private WithEvents table As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteEnergyObjectsDataTable
    Private WithEvents scenarioTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteDataTable

    Protected Overrides Sub Init()
        table = CmData.dsCarbonMixer.tblSiteEnergyObjects
        scenarioTable = CmData.dsCarbonMixer.tblSite
        ' Re-finds the row by its name in the newly assigned data set, so _row must already hold a
        ' row whose name exists there.
        _row = table.FindBySiteEnergyObjectName(_row.SiteEnergyObjectName)
        Text = _row.Description
    End Sub

    Private Sub RowChanged(ByVal sender As Object, ByVal e As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteEnergyObjectsRowChangeEvent) Handles table.tblSiteEnergyObjectsRowChanged
        If e.Row IsNot _row Then Exit Sub
        If e.Action <> DataRowAction.Change Then Exit Sub
        If e.Row.SiteEnergyObjectID <> _row.SiteEnergyObjectID Then Exit Sub
        Text = e.Row.Description
    End Sub

    Private Sub RowDeleting(ByVal sender As Object, ByVal e As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteEnergyObjectsRowChangeEvent) Handles table.tblSiteEnergyObjectsRowDeleting
        If e.Row IsNot _row Then Exit Sub
        Remove()
    End Sub

    ''' <summary>
    ''' Selects this node when its site row changes, that site is current and its
    ''' CurrentSiteEnergyObjectName names this node's row.
    ''' </summary>
    Private Sub scenarioTable_tblSiteRowChanged(ByVal sender As Object, ByVal e As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRowChangeEvent) Handles scenarioTable.tblSiteRowChanged
        ' The Static flag is per instance and blocks re-entry while setting SelectedNode raises
        ' selection events that may change site rows again.
        Static busy As Boolean = False
        If busy Then Exit Sub
        If _row.RowState = DataRowState.Deleted OrElse _row.RowState = DataRowState.Detached Then Exit Sub
        Dim siteRow As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteRow = e.Row
        If siteRow.RowState = DataRowState.Deleted OrElse siteRow.RowState = DataRowState.Detached Then Exit Sub
        If siteRow.SiteID <> _row.SiteID Then Exit Sub
        If TreeView Is Nothing Then Exit Sub
        If TreeView.SelectedNode Is Me Then Exit Sub
        If e.Action <> DataRowAction.Change Then Exit Sub
        If CmData.CurrentScenario.SiteID <> _row.SiteID Then Exit Sub
        If _row.SiteEnergyObjectName <> siteRow.CurrentSiteEnergyObjectName Then Exit Sub
        busy = True
        TreeView.SelectedNode = Me
        busy = False
    End Sub
End Class
