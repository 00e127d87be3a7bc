' Runs the shared workflow for plugins that compare a project's final scenario with
' building-regulation carbon targets. execute calls generateEverything, which finds the
' highest-ordered scenario and its one building, validates them in a modal verify form, and
' deletes every site and building tagged by an earlier run. It then builds a notional building and
' its baseline scenario, and calls the subclass hooks createMyBuildings, createMyScenarios,
' setTargets and showResult in that order. The result form stays open during the work and is
' updated through showProgress on the UI thread. The base scenario, base building, notional
' building, DER and TER values live in fields that reset clears at the start of each run.
Imports System.Windows.Forms
Imports Common
Imports CarbonMixerDataEngine
Imports SAP2005

Public MustInherit Class BuildingRegsPluginBase
    Inherits CarbonMixer.Extensibility.PluginBase

    Public Const TER_PREFIX_STR As String = "TER"
    ''' <summary>
    ''' Used as the label of the notional baseline scenario and, in subclasses, as the column name
    ''' passed to getScenarioTotalCO2, so the scenario name and the query column must stay equal.
    ''' </summary>
    Public Const TER_NOTIONAL_STR As String = "TER Notional"
    Public Const TER_NOTIONAL_PREFIX_STR As String = TER_NOTIONAL_STR & " - "
    Protected Const TER_2006_STR As String = "TER 2006"

    ''' <summary>
    ''' Written to Creator on the scenarios and to SourceOfData on the energy objects this class
    ''' creates; findObjectsForDeletion matches on it to remove the previous run's output, so
    ''' objects written under a different value are not found again.
    ''' </summary>
    Private Const CREATOR_STR As String = "BuildingRegsPluginBase"

    Protected _cmData As clsCmData = Nothing
    Protected _baseBuilding As EnergySystem = Nothing
    Protected _baseScenario As Scenario = Nothing
    ''' <summary>
    ''' Counts the Building-type energy systems in the base scenario; the checks require exactly
    ''' one.
    ''' </summary>
    Protected _buildingCount As Integer = 0

    ''' <summary>
    ''' Built by createNotionalBuilding; createTerBuilding copies it, so it must exist before the
    ''' subclass hooks run.
    ''' </summary>
    Protected _notionalBuilding As EnergyObject

    Private _isInteractive As Boolean = True
    Private _isGasAvailable As Boolean = True
    ''' <summary>
    ''' While this form exists, the check methods record errors on it rather than throwing.
    ''' </summary>
    Private _frmVerify As frmVerify
    Protected _frmResult As frmResult

    ''' <summary>
    ''' Both stay -1 until a subclass's setTargets assigns them from query totals divided by floor
    ''' area.
    ''' </summary>
    Private _DER As Double = -1 ' kgCO2 / m2.year
    Private _TERNotional As Double = -1 ' kgCO2 / m2.year

    ''' <summary>
    ''' Deferred LINQ queries assigned by findObjectsForDeletion; they are evaluated only when
    ''' deleteObjects enumerates them.
    ''' </summary>
    Protected siteIds As EnumerableRowCollection(Of Integer)
    Protected buildingNames As EnumerableRowCollection(Of String)

    Protected MustOverride Sub createMyBuildings()
    Protected MustOverride Sub createMyScenarios()
    Protected MustOverride Sub showResult()
    Protected MustOverride Sub setTargets()

    ''' <summary>
    ''' Only CshPluginException becomes a Failed status with Nothing returned; other exception types
    ''' propagate to the caller. The verify form is disposed in every case, but the result form
    ''' stays open to show the outcome.
    ''' </summary>
    Public Overrides Function execute(ByVal cmDataIn As Global.CarbonMixerDataEngine.clsCmData) As Global.CarbonMixerDataEngine.clsCmData
        Me._status = CarbonMixer.Extensibility.PluginStatus.Busy
        Me._message = ""
        Me._cmData = cmDataIn
        _isInteractive = True
        _frmVerify = New frmVerify()
        _frmResult = New frmResult()
        Try
            generateEverything()
            If Not _frmVerify.HasErrors Then
                _status = CarbonMixer.Extensibility.PluginStatus.Completed
                _cmData.dsCarbonMixer.AcceptChanges()
                Return _cmData
            Else
                Throw New CshPluginException("Unable to generate scenarios.")
            End If
        Catch ex As CshPluginException
            _status = CarbonMixer.Extensibility.PluginStatus.Failed
            _message = ex.Message
            Return Nothing
        Finally
            _frmVerify.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Order matters: old objects must be deleted before new ones are created under the same names,
    ''' and every scenario must exist before UpdateQueries so that setTargets reads totals that
    ''' include them.
    ''' </summary>
    Private Sub generateEverything()
        reset()
        setBaseBuildingAndScenario()
        displayDiagnosticForm()
        displayResultForm()
        showProgress("Deleting old objects...")
        findObjectsForDeletion()
        deleteObjects()
        showProgress("Creating buildings...")
        createNotionalBuilding()
        createMyBuildings()
        showProgress("Creating scenario TER Notional...")
        createScenario(TER_NOTIONAL_STR, _notionalBuilding.EnergyObjectName, True)
        createMyScenarios()
        showProgress()
        _cmData.UpdateQueries()
        setTargets()
        ' createScenario leaves each new scenario current, so the base scenario is made current
        ' again before results are shown.
        _baseScenario.makeCurrent()
        showResultBase()
    End Sub

    ''' <summary>
    ''' Every call advances the progress bar one step, and a non-empty message also updates the
    ''' label. DoEvents lets the form repaint while the work runs on the UI thread.
    ''' </summary>
    Protected Sub showProgress(Optional ByVal msg As String = "")
        If (Not _frmResult Is Nothing) Then
            If (Not msg.Equals("")) Then
                _frmResult.StatusLabel.Visible = True
                _frmResult.TopMost = True
                _frmResult.StatusLabel.Text = msg
            End If
            _frmResult.ProgressBar1.PerformStep()
            _frmResult.PerformLayout()
            Application.DoEvents()
        End If
    End Sub

    Private Sub showResultBase()
        If (Not _frmResult Is Nothing) Then
            _frmResult.TopMost = True
            _frmResult.Panel1.Visible = False
            _frmResult.Panel2.Visible = True
            ' Appends the DER to the title; a new result form is created on each execute, so the
            ' text is not appended twice.
            _frmResult.lblTitle.Text &= formatRate(Me.DER, False)
            showResult()
        End If
    End Sub

    Protected Sub clearResult(ByVal ParamArray numbers As Integer())
        For Each number As Integer In numbers
            setResult(number, True, False, "")
        Next
    End Sub

    ''' <summary>
    ''' Slots 1 to 5 map to fixed picture and label pairs on the result form, and any other number
    ''' is ignored. Hidden clears the slot, otherwise a tick or a cross is shown by passed.
    ''' </summary>
    Protected Sub setResult(ByVal number As Integer, ByVal hidden As Boolean, ByVal passed As Boolean, ByVal text As String)
        Dim pic As PictureBox
        Dim resultLabel As Label
        Select Case number
            Case 1
                pic = _frmResult.PictureBox1
                resultLabel = _frmResult.lblResult1
            Case 2
                pic = _frmResult.PictureBox2
                resultLabel = _frmResult.lblResult2
            Case 3
                pic = _frmResult.PictureBox3
                resultLabel = _frmResult.lblResult3
            Case 4
                pic = _frmResult.PictureBox4
                resultLabel = _frmResult.lblResult4
            Case 5
                pic = _frmResult.PictureBox5
                resultLabel = _frmResult.lblResult5
            Case Else
                Exit Sub
        End Select

        If (hidden) Then
            pic.Image = Nothing
            resultLabel.Text = ""
        Else
            pic.Image = If(passed, My.Resources.tick_green2_small, My.Resources.cross_red_small)
            resultLabel.Text = text
        End If
    End Sub

    ''' <summary>
    ''' The rate is scaled by 1000 for display; for example 0.0245 gives " 24.50 kg CO2/m2/year", or
    ''' " (24.50 kg CO2/m2/year)" with inBrackets.
    ''' </summary>
    Protected Function formatRate(ByVal rate As Double, Optional ByVal inBrackets As Boolean = False) As String
        Return String.Format(If(inBrackets, " ({0:0.00} kg CO2/m2/year)", " {0:0.00} kg CO2/m2/year"), rate * 1000)
    End Function

    ''' <summary>
    ''' Sums one scenario's column over all rows of a query table, skipping DBNull cells; a missing
    ''' column gives 0. For example, cells 1.5, DBNull and 2.0 give 3.5.
    ''' </summary>
    Protected Function getScenarioTotalCO2(ByVal tbl As DataTable, ByVal scenarioName As String) As Double
        Dim tot As Double = 0
        Dim col As DataColumn = tbl.Columns(scenarioName)
        If (Not col Is Nothing) Then
            For Each row As DataRow In tbl.Rows
                If Not IsDBNull(row.Item(col)) Then
                    tot += row.Item(col)
                End If
            Next
        End If
        Return tot
    End Function

    ''' <summary>
    ''' Subclasses that hold their own per-run state override this and call the base first.
    ''' </summary>
    Protected Overridable Sub reset()
        _notionalBuilding = Nothing
        _baseBuilding = Nothing
        _baseScenario = Nothing
        _buildingCount = 0
    End Sub

    Private Sub setBaseBuildingAndScenario()
        setBaseScenario()
        setBaseBuilding()
        setDiagnosticFormStatus()
    End Sub

    ''' <summary>
    ''' Takes the tblSite row with the largest Order as the base scenario and throws when the table
    ''' is empty.
    ''' </summary>
    Private Sub setBaseScenario()
        Dim tblSite As dsCarbonMixerdb.tblSiteDataTable = _cmData.dsCarbonMixer.tblSite
        Dim rows = From row In tblSite
                         Order By row.Order Descending
                         Take 1

        If rows.Count <> 1 Then
            Throw New CshPluginException("No scenarios in current project!")
        Else
            _baseScenario = Scenario.fromDataRow(rows(0))
        End If
    End Sub

    ''' <summary>
    ''' Counts every building in the base scenario. The last one that has a CmBuilding or SAP
    ''' building record becomes the base building, so with more than one building the choice depends
    ''' on enumeration order.
    ''' </summary>
    Private Sub setBaseBuilding()
        Dim energySystems As EnergySystemCollection = _cmData.getEnergySystems(_baseScenario.SiteID)
        For Each energySystem As EnergySystem In energySystems
            If energySystem.EnergyObjectType = EnergyObjectType.Building Then
                Dim buildingManager As New BuildingManager(_cmData.dsCarbonMixer)
                _buildingCount += 1
                If CmBuildingExists(energySystem.EnergyObjectName) Then
                    _baseBuilding = energySystem
                ElseIf SapBuildingExists(energySystem.EnergyObjectName) Then
                    _baseBuilding = energySystem
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' With one building that has extended data, the appliance and TER/HLP checks run; otherwise
    ''' the count and type checks record why the building cannot be used.
    ''' </summary>
    Private Sub setDiagnosticFormStatus()
        If _buildingCount = 1 And (_baseBuilding IsNot Nothing) Then
            checkApplianceLoadsNotIncluded()
            checkTerAndHlpSet()
        Else
            checkBuildingCount()
            checkBuildingIsCmBuildingOrSapBuilding()
        End If
    End Sub

    ''' <summary>
    ''' The CmBuilding record takes precedence. The SAP lookup is not null-checked because
    ''' setBaseBuilding only picks a building that exists in one of the two tables.
    ''' </summary>
    Private Sub checkApplianceLoadsNotIncluded()
        Dim cmBuilding As dsCarbonMixerdb.tblCmBuildingRow = _cmData.dsCarbonMixer.tblCmBuilding.GetBuildingByName(_baseBuilding.EnergyObjectName)
        If (Not cmBuilding Is Nothing) Then
            If cmBuilding.IncludeApplianceLoads Then setErrorApplianceLoads()
        Else
            Dim sapBuilding = _cmData.dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(_baseBuilding.EnergyObjectName)
            If sapBuilding.IsIncludeAppliances Then setErrorApplianceLoads()
        End If
    End Sub

    ''' <summary>
    ''' Like the other check helpers, this throws only when no verify form exists; during execute
    ''' the form always exists, so errors accumulate and surface through HasErrors.
    ''' </summary>
    Private Sub setErrorApplianceLoads()
        If (_frmVerify Is Nothing) Then
            Throw New CshPluginException("Appliance loads included")
        Else
            _frmVerify.setErrorApplianceLoads()
        End If
    End Sub

    Private Sub checkBuildingCount()
        If _buildingCount <> 1 Then
            If (_frmVerify Is Nothing) Then
                Throw New CshPluginException("Cannot generate scenarios because there must be exactly 1 building type in the final scenario")
            Else
                _frmVerify.setErrorNumberOfBuildings()
            End If
        End If
    End Sub

    Private Sub checkBuildingIsCmBuildingOrSapBuilding()
        If _buildingCount = 1 And (_baseBuilding Is Nothing) Then
            If _frmVerify Is Nothing Then
                Throw New CshPluginException("The building cannot be used as there is no extended information on this building")
            Else
                _frmVerify.setErrorTypeOfBuilding()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only SAP buildings are checked; a CmBuilding base passes. A TER or heat loss parameter of
    ''' zero or below is an error.
    ''' </summary>
    Private Sub checkTerAndHlpSet()
        Dim baseSapBuilding As SAPBuilding = getSapBuilding(_baseBuilding.EnergyObjectName)
        If (Not baseSapBuilding Is Nothing) AndAlso (baseSapBuilding.TER <= 0 Or baseSapBuilding.HeatLossParameter <= 0) Then
            If _frmVerify Is Nothing Then
                Throw New CshPluginException("TER or HLP not set")
            Else
                _frmVerify.setErrorTerOrHlpNotSet()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recorded errors stop the run even if the user confirms, and Cancel stops it when there are
    ''' no errors.
    ''' </summary>
    Private Sub displayDiagnosticForm()
        If (Not _frmVerify Is Nothing) Then
            _frmVerify.ShowDialog()
            If _frmVerify.HasErrors Then
                Throw New CshPluginException("Unable to proceed")
            End If
            If _frmVerify.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                Throw New CshPluginException("Cancelled by user")
            End If
        End If
    End Sub

    Private Sub displayResultForm()
        If (Not _frmResult Is Nothing) Then
            _frmResult.Show()
        End If
    End Sub

    Private Function CmBuildingExists(ByVal name As String)
        Return _cmData.dsCarbonMixer.tblCmBuilding.BuildingExists(name)
    End Function

    Private Function SapBuildingExists(ByVal name As String)
        Return _cmData.dsCarbonMixer.tblSAPBuilding.BuildingExists(name)
    End Function

    Protected Sub findObjectsForDeletion()
        siteIds = From row In _cmData.dsCarbonMixer.tblSite Where row.Creator.Equals(CREATOR_STR) Select row.SiteID
        buildingNames = From row In _cmData.dsCarbonMixer.tblEnergyObjects Where row.SourceOfData.Equals(CREATOR_STR) And row.EnergyObjectType.Equals(EnergyObjectType.Building.ToString()) Select row.EnergyObjectName
    End Sub

    Private Sub deleteObjects()
        ' ToArray snapshots the deferred query before rows are removed, so the table is not
        ' modified while it is being enumerated.
        For Each siteId As Integer In siteIds.ToArray()
            _cmData.RemoveScenario(siteId)
        Next
        If buildingNames.Count > 0 Then
            Dim buildingManager As BuildingManager = New BuildingManager(_cmData.dsCarbonMixer)
            For Each buildingName As String In buildingNames.ToArray()
                buildingManager.RemoveBuilding(buildingName)
            Next
        End If
        ' Commits the deletions before any new objects are created.
        _cmData.dsCarbonMixer.AcceptChanges2(_cmData.QueryEngine.DependencyChecker)
    End Sub

    ''' <summary>
    ''' Derives the notional building from the base building's CmBuilding record if there is one,
    ''' otherwise from its SAP record, and names it "TER Notional - " plus the base name.
    ''' </summary>
    Private Sub createNotionalBuilding()
        Dim buildingManager As BuildingManager = New BuildingManager(_cmData.dsCarbonMixer)
        Dim cmBuildingRow As dsCarbonMixerdb.tblCmBuildingRow = _cmData.dsCarbonMixer.tblCmBuilding.GetBuildingByName(_baseBuilding.EnergyObjectName)
        If cmBuildingRow IsNot Nothing Then
            Dim cmBuilding As CmBuilding = CmBuilding.fromDataRow(cmBuildingRow)
            Dim notionalBuilding As CmBuilding = buildingManager.GenerateNotionalBuilding(cmBuilding, TER_NOTIONAL_PREFIX_STR & _baseBuilding.EnergyObjectName)
            _notionalBuilding = buildingManager.GenerateEnergyObject(notionalBuilding, True, True)
        Else
            Dim sapBuildingRow = _cmData.dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(_baseBuilding.EnergyObjectName)
            If (sapBuildingRow IsNot Nothing) Then
                Dim sapBuilding As SAPBuilding = SAPBuilding.fromDataRow(sapBuildingRow)
                Dim notionalBuilding As SAPBuilding = buildingManager.GenerateNotionalBuilding(sapBuilding, TER_NOTIONAL_PREFIX_STR & _baseBuilding.EnergyObjectName)
                _notionalBuilding = buildingManager.GenerateEnergyObject(notionalBuilding, True)
            Else
                Throw New CshPluginException("The building does not have extended information (CmBuilding or SapBuilding)")
            End If
        End If
        ' The tag lets the next run find and delete this building, and clearing IsTemplate keeps
        ' it a normal object.
        With _notionalBuilding
            .SourceOfData = CREATOR_STR
            .IsTemplate = False
        End With

    End Sub

    ''' <summary>
    ''' The new scenario takes the base scenario's order, fuel table, incentives table and build
    ''' date, and is tagged with CREATOR_STR so that it is deleted on the next run.
    ''' </summary>
    Protected Sub createScenario(ByVal label As String, ByVal energyObjectName As String, Optional ByVal isBaseline As Boolean = False)
        With _cmData
            .AddScenario(label, label & " Scenario", False, isCopyCurrentScenario:=False, order:=_baseScenario.Order)
            .CurrentScenario.FuelTable = _baseScenario.FuelTable
            .CurrentScenario.IncentivesTable = _baseScenario.IncentivesTable
            .CurrentScenario.BuildDate = _baseScenario.BuildDate
            .CurrentScenario.Baseline = isBaseline
            .CurrentScenario.Creator = CREATOR_STR

            ' Add energy systems to the new scenario
            .AddEnergySystemToCurrentScenario(energyObjectName)
            ' Each generated scenario gets the given building plus the same fixed supporting
            ' systems: electric heating at quantity 0.1, a gas boiler, grid import and grid
            ' export.
            .AddEnergySystemToCurrentScenario("Electric heating, small, 15 kW", quantity:=0.1)
            .AddEnergySystemToCurrentScenario("Boiler gas domestic, 78% efficient, 15kW")
            .AddEnergySystemToCurrentScenario("Grid")
            .AddEnergySystemToCurrentScenario("Grid Export")
            EnergyObjectArranger.arrange(.getEnergySystems(.CurrentScenario.SiteID))
        End With
    End Sub

    ''' <summary>
    ''' Copies the notional building as "TER &lt;year&gt; - &lt;base name&gt;" and scales its demand
    ''' profiles by the year's improvement factor. Returns Nothing if no notional building has been
    ''' created.
    ''' </summary>
    Protected Function createTerBuilding(ByVal year As SapYear) As EnergyObject
        If (Not _notionalBuilding Is Nothing) Then
            Dim bldg As EnergyObject = (New EnergyObjectManager(_cmData.dsCarbonMixer)).CreateCopy(_notionalBuilding, String.Format("{0} {1} - {2}", TER_PREFIX_STR, year.ToString(), Me._baseBuilding.EnergyObjectName))
            With bldg
                .EnergyObjectDescription = .EnergyObjectName
                .SourceOfData = CREATOR_STR
                .IsTemplate = False
                .EditorType = "" ' prevent the sap editor from launching
            End With

            scaleDownProfiles(bldg, year.ImprovementFactor())

            Return bldg
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Multiplies each monthly value of every Demand profile by the scaling factor; fuel profiles
    ''' are also multiplied by the fuel factor for the heating fuel. With factor 0.8 and fuel factor
    ''' 1.1, a fuel month of 100 becomes 88 and a non-fuel month of 100 becomes 80.
    ''' </summary>
    Private Sub scaleDownProfiles(ByVal terEnObj As EnergyObject, ByVal emissionsScalingFactor As Double)
        Dim ter = New Sap2005.Sap2005Ter()
        Dim ef = ter.EmissionsFactorForUseInNotionalBuilding(HeatingFuel())

        For Each profile As Profile In terEnObj.Profiles()
            If profile.EnergyGroup = EnergyGroup.Demand Then
                Dim scalingFactor As Double = emissionsScalingFactor
                If profile.EnergyType = EnergyType.Fuel Then
                    scalingFactor *= ter.FuelFactor(ef)
                End If
                For m As Integer = 0 To profile.GetMonthlyData.Length - 1
                    profile.Item(m) *= scalingFactor
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' A SAP base building states its own heating fuel; otherwise the fuel is inferred from query
    ''' results.
    ''' </summary>
    Private Function HeatingFuel() As FuelType
        Dim baseSapBuilding As SAPBuilding = getSapBuilding(Me._baseBuilding.EnergyObjectName)

        If baseSapBuilding Is Nothing Then
            Return GetMainHeatingFuelInScenario()
        Else
            Return baseSapBuilding.GetHeatingFuel
        End If
    End Function

    Private Function GetMainHeatingFuelInScenario() As FuelType
        ' Find the fuel that delivers the most heating energy in the current scenario
        Dim maxHeatingEnergy As Double = 0
        ' Stays Nothing when no heating row delivers more than 0 MWh; on ties the first row read
        ' wins, because the comparison is strict.
        Dim mainHeatingFuel As FuelType = Nothing
        Me._cmData.QueryEngine.Make("qryFuelUsage01")
        With Me._cmData.dsQueries.Tables("qryFuelUsage01")
            For Each row In .Rows
                If CStr(row("Produces")) = "Heating" Then
                    If CDbl(row("EnergyDeliveredMWh")) > maxHeatingEnergy Then
                        maxHeatingEnergy = row("EnergyDeliveredMWh")
                        mainHeatingFuel = FuelTypes.FromString(row("Fuel"))
                    End If
                End If
            Next
        End With
        Return mainHeatingFuel
    End Function

    Private Function getSapBuilding(ByVal enObjName As String) As SAPBuilding
        Return _cmData.GetSAPBuilding(enObjName)
    End Function

    Private Function getCmBuilding(ByVal enObjName As String) As CmBuilding
        Return _cmData.GetCmBuilding(enObjName)
    End Function

    ''' <summary>
    ''' The CmBuilding floor area takes precedence over the SAP one. The plain Exception thrown for
    ''' an unknown building is not caught by execute.
    ''' </summary>
    Protected Function getTFA(ByVal enObjName) As Double
        Dim cmBuilding As CmBuilding = getCmBuilding(enObjName)
        If Not cmBuilding Is Nothing Then
            Return cmBuilding.TFA()
        Else
            Dim sapBuilding As SAPBuilding = getSapBuilding(enObjName)
            If Not sapBuilding Is Nothing Then
                Return sapBuilding.TFA
            Else
                Throw New Exception("No such building: " & enObjName)
            End If
        End If
    End Function

    ''' <summary>
    ''' The only exception type that execute converts into a Failed status with its message.
    ''' </summary>
    Private Class CshPluginException
        Inherits Exception

        Public Sub New(ByVal s As String)
            MyBase.new(s)
        End Sub
    End Class

    ''' <summary>
    ''' Assigned by setTargets in subclasses and read by showResultBase and the subclass result
    ''' display.
    ''' </summary>
    Public Property DER() As Double
        Get
            Return _DER
        End Get
        Set(ByVal Value As Double)
            _DER = Value
        End Set
    End Property

    Public Property TERNotional() As Double
        Get
            Return _TERNotional
        End Get
        Set(ByVal Value As Double)
            _TERNotional = Value
        End Set
    End Property
End Class
