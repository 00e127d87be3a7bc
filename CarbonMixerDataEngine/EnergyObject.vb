''' <summary>
''' Wraps one tblEnergyObjectsRow. Its info row, its profile links (tblEnergyProfiles) and the
''' building and site rows that use it are all keyed by EnergyObjectName.
''' </summary>
Public Class EnergyObject
    Inherits DbObject
    Implements IDbObject(Of dsCarbonMixerdb.tblEnergyObjectsRow, EnergyObject)

    Private Sub New(ByVal row As dsCarbonMixerdb.tblEnergyObjectsRow)
        MyBase.New(row)
    End Sub

    ''' <summary>
    ''' A Nothing row gives Nothing, not a wrapper.
    ''' </summary>
    Public Shared Function fromDataRow(ByVal row As dsCarbonMixerdb.tblEnergyObjectsRow) As EnergyObject
        If row IsNot Nothing Then
            Return New EnergyObject(row)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' The fuel is stored as its text ("Gas", "Demand", ...). DatasetHandler starts the CO2
    ''' totals at zero, so they are set here afterwards.
    ''' </summary>
    Public Shared Function Create(ByVal ds As dsCarbonMixerdb, _
                                  ByVal name As String, _
                                  ByVal type As EnergyObjectType, _
                                  ByVal fuel As Common.FuelType, _
                                  ByVal description As String, _
                                  ByVal efficiency As Double, _
                                  ByVal annualCost As Double, _
                                  ByVal capitalCO2 As Double, _
                                  ByVal capitalCost As Double, _
                                  ByVal serviceCO2 As Double, _
                                  ByVal sourceOfData As String, _
                                  ByVal unitOfMeasure As String, _
                                  ByVal power As Double, _
                                  ByVal installationCost As Double, _
                                  ByVal editorType As String, _
                                  ByVal isTemplate As Boolean, _
                                  ByVal isLegacy As Boolean, _
                                  ByVal url As String, _
                                  ByVal supplierID As Integer, _
                                  ByVal isIncomplete As Boolean) _
                              As EnergyObject
        Dim dsh As New DatasetHandler(ds)
        Dim row As dsCarbonMixerdb.tblEnergyObjectsRow
        row = dsh.addRowToEnergyObjectsTable(name, type, description, capitalCost, annualCost, _
                   sourceOfData, unitOfMeasure, Common.FuelTypes.ToString(fuel), efficiency, power, _
                   installationCost, editorType, isTemplate, isLegacy, url, supplierID, isIncomplete)
        row.CapitalCO2 = capitalCO2
        row.ServiceCO2 = serviceCO2
        Return fromDataRow(row)
    End Function

    ''' <summary>
    ''' The info table for a type of object, or Nothing for a type that has none (unknown). The grid
    ''' and grid export (type "36-Grid") have demand-driven info rows.
    ''' </summary>
    Public Shared Function GetObjectInfoTable(ByVal type As EnergyObjectType, ByVal ds As dsCarbonMixerdb) As DataTable
        Select Case type
            Case CarbonMixerDataEngine.EnergyObjectType.Building
                Return ds.tblObjectInfoBuilding
            Case CarbonMixerDataEngine.EnergyObjectType.PV
                Return ds.tblObjectInfoPV
            Case CarbonMixerDataEngine.EnergyObjectType.SHW
                Return ds.tblObjectInfoSHW
            Case CarbonMixerDataEngine.EnergyObjectType.Wind
                Return ds.tblObjectInfoWind
            Case CarbonMixerDataEngine.EnergyObjectType.Boiler, CarbonMixerDataEngine.EnergyObjectType.HeatPump, _
                 CarbonMixerDataEngine.EnergyObjectType.CHP, CarbonMixerDataEngine.EnergyObjectType.Grid
                Return ds.tblObjectInfoDemandDriven
        End Select
        Return Nothing
    End Function

    Public Function MyRow() As dsCarbonMixerdb.tblEnergyObjectsRow Implements IDbObject(Of dsCarbonMixerdb.tblEnergyObjectsRow, EnergyObject).MyRow
        Return CType(_row, dsCarbonMixerdb.tblEnergyObjectsRow)
    End Function

    ''' <summary>
    ''' Copies this row only, as "Copy of " and the name. The info row and the profiles are
    ''' copied by the caller (EnergyObjectManager.CreateCopy).
    ''' </summary>
    Public Function CreateCopy() As EnergyObject Implements IDbObject(Of dsCarbonMixerdb.tblEnergyObjectsRow, EnergyObject).CreateCopy
        Dim copyRow As dsCarbonMixerdb.tblEnergyObjectsRow = dsCarbonMixer.tblEnergyObjects.NewtblEnergyObjectsRow
        copyRow.ItemArray = MyRow.ItemArray
        copyRow.EnergyObjectName = "Copy of " & MyRow.EnergyObjectName
        dsCarbonMixer.tblEnergyObjects.Rows.Add(copyRow)
        Return fromDataRow(copyRow)
    End Function

    ''' <summary>
    ''' Deletes the info row, the profiles and their links, then this row. The related rows are
    ''' found by name, so they go first. Building and site rows are left to their own owners.
    ''' </summary>
    Public Overrides Sub Delete()
        Dim info As EnergyObjectInfo = ObjectInfo()
        If info IsNot Nothing Then info.Delete()
        For Each link As dsCarbonMixerdb.tblEnergyProfilesRow In profileLinks()
            Dim p As Profile = Profile.fromDataRow(dsCarbonMixer.tblProfiles.FindByProfileID(link.ProfileID))
            If p IsNot Nothing Then p.Delete()
            link.Delete()
        Next
        _row.Delete()
    End Sub

    ''' <summary>
    ''' Renames this row and every row of the dataset keyed by the old name (info, profile links,
    ''' SAP and Cm buildings, site energy objects, ...). The relations carry no constraints, so
    ''' nothing would cascade by itself.
    ''' </summary>
    Public Sub Rename(ByVal newName As String)
        Dim filter As String = "EnergyObjectName='" & Common.Utils.escapeString(EnergyObjectName) & "'"
        For Each table As DataTable In dsCarbonMixer.Tables
            If table.Columns.Contains("EnergyObjectName") Then
                For Each row As DataRow In table.Select(filter)
                    row("EnergyObjectName") = newName
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' The profiles linked to this object through tblEnergyProfiles, in link order.
    ''' </summary>
    Public Function Profiles() As Profile()
        Return (From link As dsCarbonMixerdb.tblEnergyProfilesRow In profileLinks() _
                Let p = Profile.fromDataRow(dsCarbonMixer.tblProfiles.FindByProfileID(link.ProfileID)) _
                Where p IsNot Nothing Select p).ToArray
    End Function

    Public Sub AddProfile(ByVal p As Profile)
        Dim dsh As New DatasetHandler(dsCarbonMixer)
        dsh.addRowToEnergyProfilesTable(EnergyObjectName, p.ProfileID)
    End Sub

    ''' <summary>
    ''' Nothing when the object has no profile of this type and group.
    ''' </summary>
    Public Function GetProfile(ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup) As Profile
        For Each p As Profile In Profiles()
            If p.EnergyType = type AndAlso p.EnergyGroup = group Then Return p
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds the energy type if the dataset lacks it, then a profile named "name: type" linked to
    ''' this object. Nothing for monthly gives twelve zeros.
    ''' </summary>
    Public Function CreateProfile(ByVal type As Common.EnergyType, ByVal group As Common.EnergyGroup, ByVal monthly() As Double) As Profile
        Dim dsh As New DatasetHandler(dsCarbonMixer)
        dsh.addRowToEnergyTypesTableIfNecessary(type, group)
        If monthly Is Nothing Then monthly = New Double(11) {}
        Dim p As Profile = Profile.Create(dsCarbonMixer, EnergyObjectName & ": " & type.ToString, _
                                          dsCarbonMixer.tblEnergyTypes.GetTypeID(type, group), monthly)
        AddProfile(p)
        Return p
    End Function

    ''' <summary>
    ''' The row of this object in the info table of its type; an EnergyObjectInfoBuilding for a
    ''' building. Nothing when the type has no info table or the row is missing.
    ''' </summary>
    Public Function ObjectInfo() As EnergyObjectInfo
        Dim table As DataTable = GetObjectInfoTable(EnergyObjectType, dsCarbonMixer)
        If table Is Nothing Then Return Nothing
        Return EnergyObjectInfo.fromDataRow(table.Rows.Find(EnergyObjectName))
    End Function

    ''' <summary>
    ''' Select leaves out deleted rows, whose names can no longer be read.
    ''' </summary>
    Private Function profileLinks() As DataRow()
        Return dsCarbonMixer.tblEnergyProfiles.Select("EnergyObjectName='" & Common.Utils.escapeString(EnergyObjectName) & "'")
    End Function

#Region "accessors"
    Public Property EnergyObjectName() As String
        Get
            Return MyRow.EnergyObjectName
        End Get
        Set(ByVal value As String)
            MyRow.EnergyObjectName = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text, as in EnergySystem.
    ''' </summary>
    Public Property EnergyObjectType() As EnergyObjectType
        Get
            Return CarbonMixerDataEngine.EnergyObjectType.fromString(MyRow.EnergyObjectType)
        End Get
        Set(ByVal value As EnergyObjectType)
            MyRow.EnergyObjectType = value.ToString
        End Set
    End Property

    Public Property EnergyObjectDescription() As String
        Get
            Return MyRow.EnergyObjectDescription
        End Get
        Set(ByVal value As String)
            MyRow.EnergyObjectDescription = value
        End Set
    End Property

    Public Property Fuel() As String
        Get
            Return MyRow.Fuel
        End Get
        Set(ByVal value As String)
            MyRow.Fuel = value
        End Set
    End Property

    Public Property Efficiency() As Double
        Get
            Return MyRow.Efficiency
        End Get
        Set(ByVal value As Double)
            MyRow.Efficiency = value
        End Set
    End Property

    Public Property AnnualCost() As Double
        Get
            Return MyRow.AnnualCost
        End Get
        Set(ByVal value As Double)
            MyRow.AnnualCost = value
        End Set
    End Property

    Public Property CapitalCost() As Double
        Get
            Return MyRow.CapitalCost
        End Get
        Set(ByVal value As Double)
            MyRow.CapitalCost = value
        End Set
    End Property

    Public Property InstallationCost() As Double
        Get
            Return MyRow.InstallationCost
        End Get
        Set(ByVal value As Double)
            MyRow.InstallationCost = value
        End Set
    End Property

    Public Property CapitalCO2() As Double
        Get
            Return MyRow.CapitalCO2
        End Get
        Set(ByVal value As Double)
            MyRow.CapitalCO2 = value
        End Set
    End Property

    Public Property ServiceCO2() As Double
        Get
            Return MyRow.ServiceCO2
        End Get
        Set(ByVal value As Double)
            MyRow.ServiceCO2 = value
        End Set
    End Property

    Public Property SourceOfData() As String
        Get
            Return MyRow.SourceOfData
        End Get
        Set(ByVal value As String)
            MyRow.SourceOfData = value
        End Set
    End Property

    Public Property UnitOfMeasure() As String
        Get
            Return MyRow.UnitOfMeasure
        End Get
        Set(ByVal value As String)
            MyRow.UnitOfMeasure = value
        End Set
    End Property

    Public Property Power() As Double
        Get
            Return MyRow.Power
        End Get
        Set(ByVal value As Double)
            MyRow.Power = value
        End Set
    End Property

    Public Property EditorType() As String
        Get
            Return MyRow.EditorType
        End Get
        Set(ByVal value As String)
            MyRow.EditorType = value
        End Set
    End Property

    Public Property IsTemplate() As Boolean
        Get
            Return MyRow.IsTemplate
        End Get
        Set(ByVal value As Boolean)
            MyRow.IsTemplate = value
        End Set
    End Property

    Public Property IsLegacy() As Boolean
        Get
            Return MyRow.IsLegacy
        End Get
        Set(ByVal value As Boolean)
            MyRow.IsLegacy = value
        End Set
    End Property

    Public Property IsIncomplete() As Boolean
        Get
            Return MyRow.IsIncomplete
        End Get
        Set(ByVal value As Boolean)
            MyRow.IsIncomplete = value
        End Set
    End Property

    Public Property Url() As String
        Get
            Return MyRow.Url
        End Get
        Set(ByVal value As String)
            MyRow.Url = value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            Return MyRow.SupplierID
        End Get
        Set(ByVal value As Integer)
            MyRow.SupplierID = value
        End Set
    End Property
#End Region
End Class
