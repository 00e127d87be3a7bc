' Shows a Carbon Mixer data set as project, Scenarios and scenario nodes and, as nodes are
' selected, leaves one of three host-supplied grids visible. Assigning CmData rebuilds the tree,
' shows the energy systems grid and selects the current scenario's node; ProjectGrid,
' ScenariosGrid and EnergySystemsGrid must be set first because ShowGrid uses all three. Selecting
' a different scenario raises SetCurrentScenario, and RefreshCurrentScenario reselects the node of
' the current scenario.
Option Strict On
Option Explicit On

Public Class ProjectExplorerTree
    Inherits System.Windows.Forms.TreeView

    Public Enum VISIBLE_GRID
        PROJECT
        SCENARIOS
        ENERGYSYSTEMS
    End Enum

#Region "Delegates and Events"

    Public Sub New()
        MyBase.New()
    End Sub

    Public Event SetCurrentEnergyObject(ByVal siteObjName As String)
    Public Event SetCurrentScenario(ByVal siteID As Integer)
    Private _cmData As CarbonMixerDataEngine.clsCmData
    Private WithEvents scenariosTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteDataTable
    Private WithEvents projectsTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblCarbonMixerProjectDataTable
    Private WithEvents _projectGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Private _scenariosGrid As ctrlScenariosIOGrid
    Private _energySystemsGrid As ctrlEnergySytemsIOGrid
    ''' <summary>
    ''' Kept so a scenario selected from code keeps the grid last shown.
    ''' </summary>
    Private _visibleGrid As VISIBLE_GRID = VISIBLE_GRID.ENERGYSYSTEMS
    Private _rootNode As ProjectTreeNode
    Private _regularFont As Font

    Public Event RunCommand(ByVal cmd As CarbonMixerDataEngine.ICommand)

#End Region
#Region "Membber Variables"

    Public Property ProjectGrid() As C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Get
            Return _projectGrid
        End Get
        Set(ByVal Value As C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            _projectGrid = Value
        End Set
    End Property

    Public Property ScenariosGrid() As ctrlScenariosIOGrid
        Get
            Return _scenariosGrid
        End Get
        Set(ByVal Value As ctrlScenariosIOGrid)
            _scenariosGrid = Value
        End Set
    End Property

    Public Property EnergySystemsGrid() As ctrlEnergySytemsIOGrid
        Get
            Return _energySystemsGrid
        End Get
        Set(ByVal value As ctrlEnergySytemsIOGrid)
            _energySystemsGrid = Value
        End Set
    End Property

    Public Property CmData() As CarbonMixerDataEngine.clsCmData
        Get
            Return _cmData
        End Get
        Set(ByVal Value As CarbonMixerDataEngine.clsCmData)
            _cmData = Value
            _rootNode = Nothing
            Nodes.Clear()
            If CmData Is Nothing Then Exit Property

            projectsTable = CmData.dsCarbonMixer.tblCarbonMixerProject
            scenariosTable = CmData.dsCarbonMixer.tblSite

            _rootNode = New ProjectTreeNode
            ' Setting the root's CmData builds its whole subtree before the root joins the tree.
            _rootNode.CmData = _cmData
            Nodes.Add(_rootNode)

            ' The Regular copy is made once and reused; Dispose frees it.
            If _regularFont Is Nothing Then _regularFont = New Font(Font, FontStyle.Regular)
            SetFont(_regularFont, _rootNode)
            ShowGrid(VISIBLE_GRID.ENERGYSYSTEMS)
            CmData.Refresh_All(True, False)

            ' Nodes(0) is the Scenarios node built by the root, its children carrying SiteIDs in
            ' Tag. Selecting from code gives TreeViewAction.Unknown in AfterSelect, so the energy
            ' systems grid just shown stays visible, and no SetCurrentScenario is raised because
            ' the IDs match.
            For Each scenarioNode As TreeNode In _rootNode.Nodes(0).Nodes
                If CmData.CurrentScenario.SiteID = CInt(scenarioNode.Tag) Then
                    SelectedNode = scenarioNode
                    Exit For
                End If
            Next
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Sets Visible on all three grids, true for the chosen one only, and stores the choice.
    ''' </summary>
    Private Sub ShowGrid(ByVal whichGrid As VISIBLE_GRID)
        _visibleGrid = whichGrid
        Select Case _visibleGrid
            Case VISIBLE_GRID.PROJECT
                _projectGrid.Visible = True
                _scenariosGrid.Visible = False
                _energySystemsGrid.Visible = False
            Case VISIBLE_GRID.SCENARIOS
                _projectGrid.Visible = False
                _scenariosGrid.Visible = True
                _energySystemsGrid.Visible = False

            Case VISIBLE_GRID.ENERGYSYSTEMS
                _projectGrid.Visible = False
                _scenariosGrid.Visible = False
                _energySystemsGrid.Visible = True
        End Select
    End Sub

    Private Sub SetFont(ByVal font As Font, ByVal node As TreeNode)

        node.NodeFont = font
        For Each child As TreeNode In node.Nodes
            SetFont(font, child)
        Next

    End Sub

    ''' <summary>
    ''' The selected node takes the control's own Font and the previous one gets the Regular copy,
    ''' so selection stands out only when the control's Font isn't Regular; a Static local remembers
    ''' the previous node.
    ''' </summary>
    Private Sub ProjectExplorerTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Me.AfterSelect
        Static CurrentlySelectedNode As TreeNode
        If CurrentlySelectedNode IsNot Nothing Then
            If _regularFont Is Nothing Then _regularFont = New Font(Font, FontStyle.Regular)
            CurrentlySelectedNode.NodeFont = _regularFont
        End If
        e.Node.NodeFont = Font
        CurrentlySelectedNode = e.Node
        If TypeOf e.Node Is ProjectTreeNode Then
            ' Rebinds the project grid to the project table each time the project node is chosen.
            _projectGrid.SetDataBinding(CmData.dsCarbonMixer.tblCarbonMixerProject, "", True)
            ShowGrid(VISIBLE_GRID.PROJECT)
        ElseIf TypeOf e.Node Is ScenariosTreeNode Then
            ShowGrid(VISIBLE_GRID.SCENARIOS)
        ElseIf TypeOf e.Node Is ScenarioTreeNode Then
            Dim siteID As Integer = CInt(SelectedNode.Tag)
            ' Raised only when the ID differs, so reselecting the current scenario stays quiet.
            If CmData.CurrentScenario.SiteID <> siteID Then RaiseEvent SetCurrentScenario(siteID)
            ' Unknown marks a selection made in code, which keeps the last grid; a mouse or
            ' keyboard selection shows the energy systems grid.
            If e.Action = TreeViewAction.Unknown Then
                ShowGrid(_visibleGrid)
            Else
                ShowGrid(VISIBLE_GRID.ENERGYSYSTEMS)
            End If
        End If

    End Sub

#Region "Operations"



#End Region


    ''' <summary>
    ''' Needs CmData set, since _rootNode is Nothing otherwise; when no node matches, the selection
    ''' stays as it is.
    ''' </summary>
    Public Sub RefreshCurrentScenario()
        For Each scenarioNode As TreeNode In _rootNode.Nodes(0).Nodes
            If CmData.CurrentScenario.SiteID = CInt(scenarioNode.Tag) Then
                SelectedNode = scenarioNode
                Exit For
            End If
        Next
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the Regular copy made by this control is disposed here, not the control's own Font.
        If disposing AndAlso _regularFont IsNot Nothing Then
            _regularFont.Dispose()
            _regularFont = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub


End Class
