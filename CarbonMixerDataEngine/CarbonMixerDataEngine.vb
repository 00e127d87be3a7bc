''' <summary>
''' Wraps typed dataset rows for SAP building imports, scenarios (site rows) and suppliers as
''' DbObject subclasses, each exposing its underlying row through MyRow and through properties that
''' read and write that row's columns directly. Objects come either from fromDataRow, which wraps an
''' existing row, or from Create, which has DatasetHandler insert a new row first. CreateCopy clones
''' a row's ItemArray, prefixes the name with "Copy of ", takes a fresh ID from
''' clsCmData.IncrementID and adds the clone to its table. Deleting an SAP building or scenario
''' first deletes its dependent energy object or systems, then its own row. MockDataInterface hands
''' out a new clsCmData on every request and discards anything written back.
''' </summary>
Public Class SAPBuilding
    Inherits DbObject
    Implements IDbObject(Of dsCarbonMixerdb.tblSAPBuildingRow, SAPBuilding)

    Public Const DEFAULT_NAME As String = "New SAP Import"

    ''' <summary>
    ''' Gives the object a live row by creating it in a new standalone tblSAPBuildingDataTable
    ''' rather than the shared dataset, setting EnergyObjectName before the row is added to that
    ''' table.
    ''' </summary>
    Private Sub New()
        MyBase.New(New dsCarbonMixerdb.tblSAPBuildingDataTable().NewtblSAPBuildingRow)
        Me.MyRow.EnergyObjectName = ""
        Me._row.Table.Rows.Add(Me._row)
    End Sub

    ''' <summary>
    ''' Wraps an existing row as is, without adding or cloning it.
    ''' </summary>
    Friend Sub New(ByVal row As dsCarbonMixerdb.tblSAPBuildingRow)
        MyBase.New(row)
    End Sub

    ''' <summary>
    ''' The copy always goes into the shared dsCarbonMixer.tblSAPBuilding, whichever table this
    ''' object's own row belongs to.
    ''' </summary>
    Public Function CreateCopy() As SAPBuilding Implements IDbObject(Of dsCarbonMixerdb.tblSAPBuildingRow, SAPBuilding).CreateCopy

        Dim newRow As dsCarbonMixerdb.tblSAPBuildingRow = _
            dsCarbonMixer.tblSAPBuilding.NewtblSAPBuildingRow
        ' ItemArray is copied before the name and ID are set, so those two overrides are not
        ' overwritten by the source values.
        newRow.ItemArray = Me._row.ItemArray

        ' For example, a source named "Loft" yields a copy named "Copy of Loft".
        newRow.EnergyObjectName = "Copy of " & Me.MyRow.EnergyObjectName
        newRow.ID = clsCmData.IncrementID( _
            dsCarbonMixer.tblSAPBuilding, "ID")

        ' The row is added only after its new ID is set, so it never sits in the table with the
        ' source's ID.
        dsCarbonMixer.tblSAPBuilding.Rows.Add(newRow)

        Return New SAPBuilding(newRow)
    End Function

    Public Function MyRow() As dsCarbonMixerdb.tblSAPBuildingRow Implements IDbObject(Of dsCarbonMixerdb.tblSAPBuildingRow, SAPBuilding).MyRow
        Return CType(Me._row, dsCarbonMixerdb.tblSAPBuildingRow)
    End Function

    ''' <summary>
    ''' The linked energy object is deleted first because it is found through EnergyObjectName, and
    ''' a deleted DataRow's current values can no longer be read.
    ''' </summary>
    Public Overrides Sub Delete()
        If Me.EnergyObject IsNot Nothing Then Me.EnergyObject.Delete()
        _row.Delete()
    End Sub

    ''' <summary>
    ''' Looks up the energy object by primary key EnergyObjectName in the shared dsCarbonMixer;
    ''' returns Nothing when no row has that name.
    ''' </summary>
    Private ReadOnly Property EnergyObject() As EnergyObject
        Get
            Dim rw As dsCarbonMixerdb.tblEnergyObjectsRow = _
                dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(Me.EnergyObjectName)
            If rw IsNot Nothing Then
                Return CarbonMixerDataEngine.EnergyObject.fromDataRow(rw)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads the object from XML, gives it the next free ID in ds and attaches it to
    ''' ds.tblSAPBuilding.
    ''' </summary>
    Public Shared Function fromXmlFile(ByVal xmlFilename As String, _
                                       ByVal ds As dsCarbonMixerdb) As SAPBuilding
        Dim obj As SAPBuilding = DbObject.deserialize(Of SAPBuilding)(xmlFilename)
        ' The new ID is one more than the largest existing ID; for existing IDs 3 and 7 it is 8.
        ' At least one row must already exist, because Max over an empty sequence throws.
        obj.ID = (From rw As dsCarbonMixerdb.tblSAPBuildingRow In ds.tblSAPBuilding Select rw.ID).Max + 1
        obj.Attach(ds.tblSAPBuilding, "EnergyObjectName")
        Return obj
    End Function

    ''' <summary>
    ''' Returns Nothing for a Nothing row, so the result of a Find call can be passed straight in.
    ''' </summary>
    Public Shared Function fromDataRow(ByVal row As dsCarbonMixerdb.tblSAPBuildingRow) As SAPBuilding
        If row IsNot Nothing Then
            Return New SAPBuilding(row)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Row creation is delegated to DatasetHandler; the fuel enum is stored as its string form, and
    ''' the trailing arguments are fixed -1 and False values, not caller input.
    ''' </summary>
    Public Shared Function Create(ByVal ds As dsCarbonMixerdb, _
                                  ByVal name As String, _
                                  ByVal TFA As Double, _
                                  ByVal heatingDmd As Double, _
                                  ByVal coolingDmd As Double, _
                                  ByVal hotWaterDmd As Double, _
                                  ByVal pumpsFansDmd As Double, _
                                  ByVal lightingDmd As Double, _
                                  ByVal TER As Double, _
                                  ByVal mainFuel As Common.FuelType, _
                                  ByVal isGasAvailable As Boolean) _
                              As SAPBuilding

        Dim dsh As New DatasetHandler(ds)
        Dim row As dsCarbonMixerdb.tblSAPBuildingRow

        row = dsh.addRowToSapBuildingTable(name, TFA, heatingDmd, coolingDmd, hotWaterDmd, _
                   pumpsFansDmd, lightingDmd, TER, isGasAvailable, _
                   Common.FuelTypes.ToString(mainFuel), -1, -1, -1, _
                   False, -1, -1, -1, -1)

        Return New SAPBuilding(row)
    End Function

    ''' <summary>
    ''' Gas availability takes priority over the stored fuel. Otherwise the MainSpaceHeatingFuel
    ''' string is parsed, and any parse exception also falls back to NaturalGas. For example,
    ''' IsGasAvailable False with an unrecognised stored string yields NaturalGas.
    ''' </summary>
    Public Function GetHeatingFuel() As Common.FuelType
        If Me.IsGasAvailable Then Return Common.FuelType.NaturalGas
        Try
            Return Common.FuelTypes.FromString(Me.MyRow.MainSpaceHeatingFuel)
        Catch ex As Exception
            Return Common.FuelType.NaturalGas
        End Try
    End Function

    ''' <summary>
    ''' Keeps both columns consistent with GetHeatingFuel: NaturalGas sets IsGasAvailable to True,
    ''' and any other fuel clears it so that GetHeatingFuel reads the stored string back.
    ''' </summary>
    Public Sub SetHeatingFuel(ByVal value As Common.FuelType)
        ' The first = assigns and the second compares, so the flag receives the Boolean result of
        ' value = NaturalGas.
        Me.MyRow.IsGasAvailable = value = Common.FuelType.NaturalGas
        Me.MyRow.MainSpaceHeatingFuel = Common.FuelTypes.ToString(value)
    End Sub

#Region "proxy accessors"
    ''' <summary>
    ''' Each property maps one-to-one onto a row column, with no validation or conversion.
    ''' </summary>
    Public Property TFA() As Double
        Get
            Return Me.MyRow.TFA
        End Get
        Set(ByVal value As Double)
            Me.MyRow.TFA = value
        End Set
    End Property

    Public Property EnergyObjectName() As String
        Get
            Return Me.MyRow.EnergyObjectName
        End Get
        Set(ByVal value As String)
            Me.MyRow.EnergyObjectName = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return Me.MyRow.ID
        End Get
        Set(ByVal value As Integer)
            Me.MyRow.ID = value
        End Set
    End Property


    Public Property HeatingDemandKwh() As Double
        Get
            Return Me.MyRow.HeatingDemandKwh
        End Get
        Set(ByVal value As Double)
            Me.MyRow.HeatingDemandKwh = value
        End Set
    End Property

    Public Property CoolingDemandKwh() As Double
        Get
            Return Me.MyRow.CoolingDemandKwh
        End Get
        Set(ByVal value As Double)
            Me.MyRow.CoolingDemandKwh = value
        End Set
    End Property

    Public Property HotWaterDemandKwh() As Double
        Get
            Return Me.MyRow.HotWaterDemandKwh
        End Get
        Set(ByVal value As Double)
            Me.MyRow.HotWaterDemandKwh = value
        End Set
    End Property

    Public Property PumpsAndFansDemandKwh() As Double
        Get
            Return Me.MyRow.PumpsAndFansDemandKwh
        End Get
        Set(ByVal value As Double)
            Me.MyRow.PumpsAndFansDemandKwh = value
        End Set
    End Property

    Public Property LightingDemandKwh() As Double
        Get
            Return Me.MyRow.LightingDemandKwh
        End Get
        Set(ByVal value As Double)
            Me.MyRow.LightingDemandKwh = value
        End Set
    End Property

    Public Property IsIncludeAppliances() As Boolean
        Get
            Return Me.MyRow.IsIncludeAppliances
        End Get
        Set(ByVal value As Boolean)
            Me.MyRow.IsIncludeAppliances = value
        End Set
    End Property

    Public Property HeatLossParameter() As Double
        Get
            Return Me.MyRow.HeatLossParameter
        End Get
        Set(ByVal value As Double)
            Me.MyRow.HeatLossParameter = value
        End Set
    End Property

    Public Property TER() As Double
        Get
            Return Me.MyRow.TER
        End Get
        Set(ByVal value As Double)
            Me.MyRow.TER = value
        End Set
    End Property

    Public Property IsGasAvailable() As Boolean
        Get
            Return Me.MyRow.IsGasAvailable
        End Get
        Set(ByVal value As Boolean)
            Me.MyRow.IsGasAvailable = value
        End Set
    End Property

    Public Property MainSpaceHeatingFuel() As String
        Get
            Return Me.MyRow.MainSpaceHeatingFuel
        End Get
        Set(ByVal value As String)
            Me.MyRow.MainSpaceHeatingFuel = value
        End Set
    End Property

    Public Property InternalGainsW() As Double
        Get
            Return Me.MyRow.InternalGainsW
        End Get
        Set(ByVal value As Double)
            Me.MyRow.InternalGainsW = value
        End Set
    End Property

    Public Property SolarGainsW() As Double
        Get
            Return Me.MyRow.SolarGainsW
        End Get
        Set(ByVal value As Double)
            Me.MyRow.SolarGainsW = value
        End Set
    End Property

    Public Property UtilisationFactor() As Double
        Get
            Return Me.MyRow.UtilisationFactor
        End Get
        Set(ByVal value As Double)
            Me.MyRow.UtilisationFactor = value
        End Set
    End Property

    Public Property VentilationWK() As Double
        Get
            Return Me.MyRow.VentilationWK
        End Get
        Set(ByVal value As Double)
            Me.MyRow.VentilationWK = value
        End Set
    End Property

    Public Property FabricLossWK() As Double
        Get
            Return Me.MyRow.FabricLossWK
        End Get
        Set(ByVal value As Double)
            Me.MyRow.FabricLossWK = value
        End Set
    End Property

    Public Property ThermalBridgesWK() As Double
        Get
            Return Me.MyRow.ThermalBridgesWK
        End Get
        Set(ByVal value As Double)
            Me.MyRow.ThermalBridgesWK = value
        End Set
    End Property

    Public Property SapYear() As String
        Get
            Return Me.MyRow.SapYear
        End Get
        Set(ByVal value As String)
            Me.MyRow.SapYear = value
        End Set
    End Property
#End Region
End Class

''' <summary>
''' Represents a scenario as a tblSiteRow; the row's SiteID is what links it to energy systems and
''' to the project's current site.
''' </summary>
Public Class Scenario
    Inherits DbObject
    Implements IDbObject(Of dsCarbonMixerdb.tblSiteRow, Scenario)

    Private Sub New(ByVal row As dsCarbonMixerdb.tblSiteRow)
        MyBase.New(row)
    End Sub

    Private Function CreateCopy() As Scenario Implements IDbObject(Of dsCarbonMixerdb.tblSiteRow, Scenario).CreateCopy
        Throw New Exception("Not implemented")
    End Function

    Public Function MyRow() As dsCarbonMixerdb.tblSiteRow Implements IDbObject(Of dsCarbonMixerdb.tblSiteRow, Scenario).MyRow
        Return DirectCast(Me._row, dsCarbonMixerdb.tblSiteRow)
    End Function

    ''' <summary>
    ''' Every energy system on this site is deleted before the site row, since SiteID is read from
    ''' the row and would be unreadable after deletion.
    ''' </summary>
    Public Overrides Sub Delete()
        For Each esys As EnergySystem In dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(Me.SiteID)
            esys.Delete()
        Next
        Me._row.Delete()
    End Sub

    Public Shared Function fromDataRow(ByVal row As dsCarbonMixerdb.tblSiteRow) As Scenario
        Return New Scenario(row)
    End Function

    ''' <summary>
    ''' The optional parameters let callers pass only a name; everything is forwarded to
    ''' DatasetHandler.addRowToSiteTable, along with a trailing empty string.
    ''' </summary>
    Public Shared Function Create(ByVal ds As dsCarbonMixerdb,
                                  ByVal scenarioName As String,
                                  Optional ByVal ScnDescription As String = "",
                                  Optional ByVal fuelTableName As String = "",
                                  Optional ByVal isBaseline As Boolean = False,
                                  Optional ByVal baselineName As String = "",
                                  Optional ByVal incentivesTable As String = "UK-FIT-2010",
                                  Optional ByVal buildDate As Date = #4/1/2010#,
                                  Optional ByVal order As Integer = -1) _
                              As Scenario
        Dim dsh As New DatasetHandler(ds)
        Dim row As dsCarbonMixerdb.tblSiteRow
        row = dsh.addRowToSiteTable(scenarioName, ScnDescription, fuelTableName, isBaseline, _
                                    baselineName, incentivesTable, buildDate, order, "")

        Return fromDataRow(row)
    End Function

    ''' <summary>
    ''' Stores this SiteID as CurrentSiteID on the project table of the dataset that owns this row,
    ''' which may differ from the shared dsCarbonMixer.
    ''' </summary>
    Public Sub makeCurrent()
        DirectCast(Me.MyRow.Table.DataSet, dsCarbonMixerdb).tblCarbonMixerProject.CurrentSiteID = Me.SiteID
    End Sub

    ''' <summary>
    ''' NewtblSiteRow creates a row that is never added to tblSite, so the dummy scenario lives
    ''' outside the table.
    ''' </summary>
    Public Shared Function makeDummyScenario(ByRef cmData As clsCmData) As Scenario
        Dim scn As New Scenario(cmData.dsCarbonMixer.tblSite.NewtblSiteRow)
        ' Each field gets a harmless value so the accessors can be read on the dummy. SiteID -1
        ' keeps it apart from real sites.
        With scn
            .ScenarioDescription = ""
            .SiteID = -1
            .FuelTable = ""
            .SiteName = ""
            .Baseline = False
            .BaselineName = ""
            .IncentivesTable = ""
            .BuildDate = Date.Now
            .CurrentSiteEnergyObjectName = ""
        End With
        Return scn
    End Function


#Region "accessors"
    ''' <summary>
    ''' Like SAPBuilding's accessors, these pass straight through to the tblSiteRow columns.
    ''' </summary>
    Public Property SiteID() As Integer
        Get
            Return Me.MyRow.SiteID
        End Get
        Set(ByVal value As Integer)
            Me.MyRow.SiteID = value
        End Set
    End Property

    Public Property SiteName() As String
        Get
            Return Me.MyRow.SiteName
        End Get
        Set(ByVal value As String)
            Me.MyRow.SiteName = value
        End Set
    End Property

    Public Property Order() As Integer
        Get
            Return Me.MyRow.Order
        End Get
        Set(ByVal value As Integer)
            Me.MyRow.Order = value
        End Set
    End Property

    Public Property FuelTable() As String
        Get
            Return Me.MyRow.FuelTable
        End Get
        Set(ByVal value As String)
            Me.MyRow.FuelTable = value
        End Set
    End Property

    Public Property Baseline() As Boolean
        Get
            Return Me.MyRow.Baseline
        End Get
        Set(ByVal value As Boolean)
            Me.MyRow.Baseline = value
        End Set
    End Property

    Public Property BaselineName() As String
        Get
            Return Me.MyRow.BaselineName
        End Get
        Set(ByVal value As String)
            Me.MyRow.BaselineName = value
        End Set
    End Property

    Public Property ScenarioDescription() As String
        Get
            Return Me.MyRow.ScenarioDescription
        End Get
        Set(ByVal value As String)
            Me.MyRow.ScenarioDescription = value
        End Set
    End Property

    Public Property IncentivesTable() As String
        Get
            Return Me.MyRow.IncentivesTable
        End Get
        Set(ByVal value As String)
            Me.MyRow.IncentivesTable = value
        End Set
    End Property

    Public Property BuildDate() As Date
        Get
            Return Me.MyRow.BuildDate
        End Get
        Set(ByVal value As Date)
            Me.MyRow.BuildDate = value
        End Set
    End Property

    Public Property CurrentSiteEnergyObjectName() As String
        Get
            Return Me.MyRow.CurrentSiteEnergyObjectName
        End Get
        Set(ByVal value As String)
            Me.MyRow.CurrentSiteEnergyObjectName = value
        End Set
    End Property

    Public Property Creator() As String
        Get
            Return Me.MyRow.Creator
        End Get
        Set(ByVal value As String)
            Me.MyRow.Creator = value
        End Set
    End Property
#End Region


End Class

''' <summary>
''' Represents a supplier as a tblSuppliersRow, looked up by exact name or wrapped from an existing
''' row.
''' </summary>
Public Class Supplier
    Inherits DbObject
    Implements IDbObject(Of dsCarbonMixerdb.tblSuppliersRow, Supplier)

    ''' <summary>
    ''' The constructor is private, so instances come only from fromDataRow, Create, CreateCopy or
    ''' FindBySupplierName.
    ''' </summary>
    Private Sub New(ByVal row As dsCarbonMixerdb.tblSuppliersRow)
        MyBase.New(row)
    End Sub

    ''' <summary>
    ''' Deletes only the supplier's own row; no dependent rows are removed here.
    ''' </summary>
    Public Overrides Sub Delete()
        Me._row.Delete()
    End Sub

    ''' <summary>
    ''' Unlike SAPBuilding.CreateCopy, the clone goes into this row's own table rather than the
    ''' shared dataset.
    ''' </summary>
    Public Function CreateCopy() As Supplier Implements IDbObject(Of dsCarbonMixerdb.tblSuppliersRow, Supplier).CreateCopy
        Dim copyRow As dsCarbonMixerdb.tblSuppliersRow
        copyRow = CType(MyRow.Table, dsCarbonMixerdb.tblSuppliersDataTable).NewtblSuppliersRow
        copyRow.ItemArray = MyRow.ItemArray
        copyRow.ID = clsCmData.IncrementID( _
            MyRow.Table, "ID")
        ' copyRow already holds the source name from ItemArray, so "Panels" becomes "Copy of
        ' Panels".
        copyRow.SupplierName = "Copy of " & copyRow.SupplierName
        MyRow.Table.Rows.Add(copyRow)
        Return fromDataRow(copyRow)
    End Function

    ''' <summary>
    ''' Changes only the SupplierName column; rows elsewhere that store the old name are left as
    ''' they are.
    ''' </summary>
    Public Sub Rename(ByVal newName As String)
        Me.SupplierName = newName
    End Sub

    Public Function MyRow() As dsCarbonMixerdb.tblSuppliersRow Implements IDbObject(Of dsCarbonMixerdb.tblSuppliersRow, Supplier).MyRow
        Return CType(Me._row, dsCarbonMixerdb.tblSuppliersRow)
    End Function

    Public Shared Function fromDataRow(ByVal row As dsCarbonMixerdb.tblSuppliersRow) As Supplier
        If row IsNot Nothing Then
            Return New Supplier(row)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The match is an exact, case-sensitive String.Equals. Take(1) caps the result at one row, so
    ''' with duplicate names the first in table order wins, and with no match the result is Nothing.
    ''' </summary>
    Public Shared Function FindBySupplierName(ByVal ds As dsCarbonMixerdb, ByVal name As String) As Supplier
        Dim res = (From rw As dsCarbonMixerdb.tblSuppliersRow In ds.tblSuppliers _
               Where rw.SupplierName.Equals(name)).Take(1)
        If res IsNot Nothing AndAlso res.Count = 1 Then
            Return Supplier.fromDataRow(res.First)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Create a new Supplier object and corresponding row in dataset
    ''' </summary>
    Public Shared Function Create(ByVal ds As dsCarbonMixerdb, _
                                  ByVal supplierName As String, _
                                  ByVal description As String, _
                                  ByVal url As String, _
                                  ByVal email As String, _
                                  ByVal specSheet As String, _
                                  ByVal isIncomplete As Boolean) _
                              As Supplier
        ' DatasetHandler inserts the row, and fromDataRow wraps it.
        Dim dsh As New DatasetHandler(ds)
        Dim row As dsCarbonMixerdb.tblSuppliersRow
        row = dsh.addRowToSuppliersTable(supplierName, description, _
                       url, email, specSheet, isIncomplete)

        Return fromDataRow(row)
    End Function

#Region "accessors"
    ''' <summary>
    ''' These properties read and write the tblSuppliersRow columns directly.
    ''' </summary>
    Public Property SupplierName() As String
        Get
            Return Me.MyRow.SupplierName
        End Get
        Set(ByVal value As String)
            Me.MyRow.SupplierName = value
        End Set
    End Property

    Public Property Url() As String
        Get
            Return Me.MyRow.Url
        End Get
        Set(ByVal value As String)
            Me.MyRow.Url = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me.MyRow.Description
        End Get
        Set(ByVal value As String)
            Me.MyRow.Description = value
        End Set
    End Property

    Public Property ID() As Integer
        Get
            Return Me.MyRow.ID
        End Get
        Set(ByVal value As Integer)
            Me.MyRow.ID = value
        End Set
    End Property

    Public Property SpecSheet() As String
        Get
            Return Me.MyRow.SpecSheet
        End Get
        Set(ByVal value As String)
            Me.MyRow.SpecSheet = value
        End Set
    End Property

    Public Property EMail() As String
        Get
            Return Me.MyRow.EMail
        End Get
        Set(ByVal value As String)
            Me.MyRow.EMail = value
        End Set
    End Property

    Public Property IsIncomplete() As Boolean
        Get
            Return Me.MyRow.IsIncomplete
        End Get
        Set(ByVal value As Boolean)
            Me.MyRow.IsIncomplete = value
        End Set
    End Property

#End Region
End Class

''' <summary>
''' Stands in for a data plugin: GetCmData returns a new clsCmData on each call, and PutCmData keeps
''' nothing.
''' </summary>
Public Class MockDataInterface
    Implements PluginInterface

    Public Function GetCmData() As clsCmData Implements PluginInterface.GetCmData
        Return New clsCmData
    End Function

    Public Sub PutCmData(ByVal cmDataIn As clsCmData) Implements PluginInterface.PutCmData
        'fake update
    End Sub

    ''' <summary>
    ''' Compares with the fresh state that GetCmData hands out.
    ''' </summary>
    Public Function EqualsCurrentState(ByVal otherState As clsCmData) As Boolean Implements PluginInterface.EqualsCurrentState
        ' Nothing passed to PutCmData is kept, so the result never depends on earlier writes, only
        ' on how clsCmData.Equals treats a new instance.
        Return GetCmData().Equals(otherState)
    End Function
End Class
