''' <summary>
''' Compares two scenarios and determines any differences between the systems 
''' added, removed, modified, reordered, etc.
''' </summary>
''' <remarks></remarks>
Public Class ScenarioComparison
    Private _baseline As Scenario
    Private baselineSystems As EnergySystemCollection
    Private comparedSystems As EnergySystemCollection
    ''' <summary>
    ''' Filled by checkForAdditions and read by checkForChanges; may contain Nothing when an
    ''' added system has no priority child.
    ''' </summary>
    Private priorityChildrenUsedInAdd As New ObjectModel.Collection(Of EnergySystem)
    Private addedSystems As New ObjectModel.Collection(Of EnergySystem)
    Private _compared As Scenario
    Private _differences As New ObjectModel.Collection(Of Difference)

    Private cmData As clsCmData


    ''' <summary>
    ''' Compares each scenario with the one before it and determines any differences between the systems 
    ''' added, removed, modified, reordered, etc.
    ''' </summary>
    ''' <param name="cmData">The clsCmData holding the scenarios</param>
    ''' <remarks></remarks>
    Public Shared Function compareAll(ByVal cmData As clsCmData) As ObjectModel.Collection(Of ScenarioComparison)
        Dim comparisons As New ObjectModel.Collection(Of ScenarioComparison)
        Dim dsCm As dsCarbonMixerdb = cmData.dsCarbonMixer
        Dim tblSite As dsCarbonMixerdb.tblSiteDataTable = dsCm.tblSite
        Dim prev As Scenario = Nothing
        ' Each scenario is compared with the one before it in GetScenarios order, so the first
        ' gets a Nothing baseline; no scenarios gives an empty result.
        For Each current As Scenario In tblSite.GetScenarios
            comparisons.Add(New ScenarioComparison(prev, current, cmData))
            prev = current
        Next
        Return comparisons
    End Function


    ''' <summary>
    ''' Compares two scenarios and determines any differences between the systems 
    ''' added, removed, modified, reordered, etc.
    ''' </summary>
    ''' <param name="baseline">The scenario treated as the base or first in the series</param>
    ''' <param name="compared">The scenario that is being compared to the baseline Scenario</param>
    ''' <param name="cmData">The clsCmData associated with these two scenarios</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal baseline As Scenario, ByVal compared As Scenario, ByVal cmData As clsCmData)
        _baseline = baseline
        _compared = compared
        Me.cmData = cmData
        ' With no baseline the only entry is an "Initial Scenario" difference whose two
        ' systems are both Nothing.
        If baseline Is Nothing Then
            'this is the first scenario
            _differences.Add(New Difference(Nothing, Nothing, "Initial Scenario"))
        Else
            Dim dsCM As dsCarbonMixerdb = cmData.dsCarbonMixer
            Dim tblSiteEO As dsCarbonMixerdb.tblSiteEnergyObjectsDataTable = dsCM.tblSiteEnergyObjects
            Dim baselineSiteID As Integer = baseline.SiteID
            Dim comparedSiteID As Integer = compared.SiteID
            'get the EnergySystems
            baselineSystems = tblSiteEO.GetEnergySystemsOnSite(baselineSiteID)
            comparedSystems = tblSiteEO.GetEnergySystemsOnSite(comparedSiteID)
            'Check for deletions, changes, additions
            Me.checkForRemovals()
            Me.checkForAdditions()
            Me.checkForChanges()
        End If
    End Sub

    Private Sub checkForRemovals()
        For Each bSystem As EnergySystem In baselineSystems
            Dim qualifiedName As String = getQualifiedName(bSystem, baselineSystems)
            Dim csystem As EnergySystem = findSystemWithQualifiedName(qualifiedName, comparedSystems)
            If csystem Is Nothing Then
                removed(bSystem)
            End If
        Next
    End Sub

    Private Sub checkForAdditions()
        For Each cSystem As EnergySystem In comparedSystems
            Dim comparedName As String = getQualifiedName(cSystem, comparedSystems)
            Dim bSystem As EnergySystem = findSystemWithQualifiedName(comparedName, baselineSystems)
            Dim newPriorityChild As EnergySystem = getPriorityChild(cSystem, comparedSystems)
            If bSystem Is Nothing Then
                addedSystems.Add(cSystem)
                priorityChildrenUsedInAdd.Add(newPriorityChild)
                added(cSystem, newPriorityChild)
            End If
        Next
    End Sub

    Private Sub checkForChanges()
        For Each cSystem As EnergySystem In Me.comparedSystems
            If addedSystems.Contains(cSystem) Then
                'this system did not exist in the baseline
                'so there should be no changes to this system
            Else
                'qualified names disambiguate names as they differ between the two runs
                Dim comparedName As String = getQualifiedName(cSystem, comparedSystems)
                'this is the matched system if found
                Dim bSystem As EnergySystem = findSystemWithQualifiedName(comparedName, baselineSystems)
                ' cSystem was not added, so its qualified name matched a baseline system and
                ' bSystem is not Nothing here.
                Dim newPriorityChild As EnergySystem = getPriorityChild(cSystem, comparedSystems)
                Dim oldPriorityChild As EnergySystem = getPriorityChild(bSystem, baselineSystems)

                ' Skips the priority check when the new priority child is itself newly added,
                ' or is a priority child of an added system, so an addition is not reported
                ' again as a priority change. Contains(Nothing) is True if any added system
                ' had no priority child.
                If Not priorityChildrenUsedInAdd.Contains(newPriorityChild) _
                    AndAlso Not addedSystems.Contains(newPriorityChild) Then
                    'This priority child of the system being compared existed in the baseline so these changes 
                    'are real changes
                    'check priority changes
                    Dim newChildName As String = getQualifiedName(newPriorityChild, comparedSystems)
                    Dim oldChildName As String = getQualifiedName(oldPriorityChild, baselineSystems)
                    ' VB string comparison treats Nothing as empty, so two missing priority
                    ' children count as unchanged.
                    If newChildName <> oldChildName Then
                        priorityChildChanged(bSystem, cSystem, newPriorityChild)
                    End If
                End If
                'check quantity
                If bSystem.Quantity <> cSystem.Quantity Then
                    quantityChanged(bSystem, cSystem)
                End If
                'check load
                If bSystem.Load <> cSystem.Load Then
                    loadChanged(bSystem, cSystem)
                End If
                'check energyObject
                If bSystem.EnergyObjectName <> cSystem.EnergyObjectName Then
                    energyObjectChanged(bSystem, cSystem)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the other system with the lowest Priority that is still at or above this
    ''' system's Priority, the first found on ties, or Nothing when there is none. Example: for
    ''' Priority 2 among others at 1, 4 and 6, the child is the one at 4.
    ''' </summary>
    Private Function getPriorityChild(ByVal system As EnergySystem, ByVal scenarioSystems As EnergySystemCollection) As EnergySystem
        Dim isFirst As Boolean = False
        Dim priorityChild As EnergySystem = Nothing
        For Each s As EnergySystem In scenarioSystems
            If s IsNot system Then
                If s.Priority >= system.Priority Then
                    'other system at same level or prioritised above
                    If priorityChild Is Nothing OrElse s.Priority < priorityChild.Priority Then
                        priorityChild = s
                    End If
                End If
            End If
        Next
        Return priorityChild
    End Function

    Private Function getQualifiedName(ByVal system As EnergySystem, ByVal scenarioSystems As EnergySystemCollection) As String
        If system Is Nothing Then
            ' Nothing in gives Nothing out, which is how a missing priority child is compared.
            Return Nothing
        End If
        ' Numbers systems sharing a Description by their position in the collection, starting
        ' at 1: three systems described "Boiler" become "Boiler1", "Boiler2" and "Boiler3".
        ' Matching is positional, so swapping two such systems swaps their matches.
        Dim sameDescCount As Integer = 1
        For Each s As EnergySystem In scenarioSystems
            If s Is system Then
                Exit For
            Else
                If s.Description = system.Description Then
                    sameDescCount += 1
                End If
            End If
        Next
        getQualifiedName = system.Description & sameDescCount
    End Function

    Private Function findSystemWithQualifiedName(ByVal qualifiedName As String, _
                                    ByVal scenarioSystems As EnergySystemCollection) As EnergySystem
        For Each s As EnergySystem In scenarioSystems
            ' Recomputes each candidate's qualified name, so each lookup scans the collection
            ' once per system.
            If qualifiedName = getQualifiedName(s, scenarioSystems) Then
                Return s
            End If
        Next
        Return Nothing
    End Function

    Public ReadOnly Property Baseline() As Scenario
        Get
            Return _baseline
        End Get
    End Property

    Public ReadOnly Property Compared() As Scenario
        Get
            Return _compared
        End Get
    End Property

    Public ReadOnly Property Differences() As ObjectModel.Collection(Of Difference)
        Get
            Return _differences
        End Get
    End Property


    Private Sub added(ByVal addedSystem As EnergySystem, ByVal newPriorityChild As EnergySystem)
        _differences.Add(New Difference(Nothing, addedSystem, "added"))

    End Sub

    Private Sub quantityChanged(ByVal baselineSystem As EnergySystem, ByVal modifiedSystem As EnergySystem)
        Dim oldQuantity As Double = baselineSystem.Quantity
        Dim changeDescription As String
        Dim newQuantity As Double = modifiedSystem.Quantity
        Dim direction As String = "increased"
        ' Equal quantities never reach here, so anything not lower counts as an increase.
        If newQuantity < oldQuantity Then
            direction = "decreased"
        End If
        ' FindByEnergyObjectName returns Nothing when the energy object has no row in
        ' tblEnergyObjects, and reading UnitOfMeasure then throws.
        Dim units As String = cmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(modifiedSystem.EnergyObjectName).UnitOfMeasure
        ' Example: 2 to 3 with units "kW" gives "quantity increased from 2 x kW to 3 x kW
        ' units".
        changeDescription = String.Format("quantity {0} from {1} x {3} to {2} x {3} units", direction, oldQuantity, newQuantity, units)
        _differences.Add(New Difference(baselineSystem, modifiedSystem, changeDescription))
    End Sub

    Private Sub priorityChildChanged(ByVal baselineSystem As EnergySystem, ByVal modifiedSystem As EnergySystem, _
        ByVal newPriorityChild As EnergySystem)
        ' "All" stands in when the system has no priority child.
        Dim pName As String = "All"
        If newPriorityChild IsNot Nothing Then
            pName = newPriorityChild.Description
        End If
        Dim changeDescription As String = String.Format("is now prioritised above {0}", pName)
        _differences.Add(New Difference(baselineSystem, modifiedSystem, changeDescription))
    End Sub

    Private Sub energyObjectChanged(ByVal baselineSystem As EnergySystem, ByVal modifiedSystem As EnergySystem)
        Dim oldSystemName As String = baselineSystem.EnergyObjectName
        Dim newSystemName As String = modifiedSystem.EnergyObjectName
        Dim changeDescription As String = String.Format("changed from {0} to {1}", oldSystemName, newSystemName)
        _differences.Add(New Difference(baselineSystem, modifiedSystem, changeDescription))
    End Sub

    Private Sub loadChanged(ByVal baselineSystem As EnergySystem, ByVal modifiedSystem As EnergySystem)
        Dim oldLoad As Double = baselineSystem.Load
        Dim changeDescription As String
        Dim newLoad As Double = modifiedSystem.Load
        Dim direction As String = "increased"
        If newLoad < oldLoad Then
            direction = "decreased"
        End If
        ' The p format multiplies by 100, so a Load of 0.25 shows as about 25%, with digits
        ' and spacing set by the current culture.
        changeDescription = String.Format("load {0} from {1:p} to {2:p}", direction, oldLoad, newLoad)
        _differences.Add(New Difference(baselineSystem, modifiedSystem, changeDescription))
    End Sub

    Private Sub removed(ByVal removedSystem As EnergySystem)
        _differences.Add(New Difference(removedSystem, Nothing, "removed"))

    End Sub

End Class

Public Class Difference
    Private _baselineSystem As EnergySystem
    Private _comparedSystem As EnergySystem
    Private _changeDescription As String

    Public Sub New(ByVal baselineSystem As EnergySystem, ByVal comparedSystem As EnergySystem, _
                   ByVal changeDescription As String)
        _baselineSystem = baselineSystem
        _comparedSystem = comparedSystem
        _changeDescription = changeDescription
    End Sub

    Public ReadOnly Property BaselineSystem() As EnergySystem
        Get
            Return _baselineSystem
        End Get
    End Property

    Public ReadOnly Property ComparedSystem() As EnergySystem
        Get
            Return _comparedSystem
        End Get
    End Property

    Public ReadOnly Property ChangeDescription() As String
        Get
            Return _changeDescription
        End Get
    End Property

    ''' <summary>
    ''' When adding a system this should return the added system which is present in the compared scenario
    ''' but not the baseline.  When removing a system, this should return the removed system.
    ''' </summary>
    ''' <value></value>
    ''' <returns>A system in the comparison that does not exist in the baseline (added) or a 
    ''' system in the baseline that is not present in the compared scenario (removed)</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AffectedSystem() As EnergySystem
        Get
            ' Returns the compared system when there is one, so changes and additions point at
            ' it, removals at the baseline system, and the initial entry at Nothing.
            If ComparedSystem Is Nothing Then
                Return BaselineSystem
            End If
            Return ComparedSystem
        End Get
    End Property

End Class
