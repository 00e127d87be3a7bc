Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblCmBuildingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblCmBuildingRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RoofInsulationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRoofInsulationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AvgLuxLevelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvgLuxLevel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AvgHoursPerDayLightsOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvgHoursPerDayLightsOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostOfLostFloorAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostOfLostFloorArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblCmBuildingRow
            Get
                Return CType(Me.Rows(index),tblCmBuildingRow)
            End Get
        End Property
        
        Public Event tblCmBuildingRowChanging As tblCmBuildingRowChangeEventHandler
        
        Public Event tblCmBuildingRowChanged As tblCmBuildingRowChangeEventHandler
        
        Public Event tblCmBuildingRowDeleting As tblCmBuildingRowChangeEventHandler
        
        Public Event tblCmBuildingRowDeleted As tblCmBuildingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblCmBuildingRow(ByVal row As tblCmBuildingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblCmBuildingRow( _
                    ByVal EnergyObjectName As String,  _
                    ByVal Description As String,  _
                    ByVal Length As Double,  _
                    ByVal Width As Double,  _
                    ByVal Storeys As Integer,  _
                    ByVal StoreyHeight As Double,  _
                    ByVal NorthWallExposed As Boolean,  _
                    ByVal EastWallExposed As Boolean,  _
                    ByVal SouthWallExposed As Boolean,  _
                    ByVal WestWallExposed As Boolean,  _
                    ByVal RoofExposed As Boolean,  _
                    ByVal FloorExposed As Boolean,  _
                    ByVal GlazingType As String,  _
                    ByVal NorthGlazingRatio As Double,  _
                    ByVal EastGlazingRatio As Double,  _
                    ByVal SouthGlazingRatio As Double,  _
                    ByVal WestGlazingRatio As Double,  _
                    ByVal WallsUValue As Double,  _
                    ByVal RoofUValue As Double,  _
                    ByVal FloorUValue As Double,  _
                    ByVal DoorsUValue As Double,  _
                    ByVal ThermalBridgingExcellent As Boolean,  _
                    ByVal AirChanges As Double,  _
                    ByVal IncludeApplianceLoads As Boolean,  _
                    ByVal CylinderInsulationThickness As Double,  _
                    ByVal CylinderInsulationType As String,  _
                    ByVal HotWaterSystem As String,  _
                    ByVal UseAdvancedLightingAlgorithm As Boolean,  _
                    ByVal PrimaryLightingSystem As String,  _
                    ByVal SecondaryLightingSystem As String,  _
                    ByVal PercentagePrimaryLighting As Double,  _
                    ByVal WallsInsulationType As String,  _
                    ByVal FloorInsulationType As String,  _
                    ByVal RoofInsulationType As String,  _
                    ByVal AvgLuxLevel As Double,  _
                    ByVal AvgHoursPerDayLightsOn As Double,  _
                    ByVal CostOfLostFloorArea As Double) As tblCmBuildingRow
            Dim rowtblCmBuildingRow As tblCmBuildingRow = CType(Me.NewRow,tblCmBuildingRow)
            Dim columnValuesArray() As Object = New Object() {EnergyObjectName, Description, Length, Width, Storeys, StoreyHeight, NorthWallExposed, EastWallExposed, SouthWallExposed, WestWallExposed, RoofExposed, FloorExposed, GlazingType, NorthGlazingRatio, EastGlazingRatio, SouthGlazingRatio, WestGlazingRatio, WallsUValue, RoofUValue, FloorUValue, DoorsUValue, ThermalBridgingExcellent, AirChanges, IncludeApplianceLoads, CylinderInsulationThickness, CylinderInsulationType, HotWaterSystem, UseAdvancedLightingAlgorithm, PrimaryLightingSystem, SecondaryLightingSystem, PercentagePrimaryLighting, WallsInsulationType, FloorInsulationType, RoofInsulationType, AvgLuxLevel, AvgHoursPerDayLightsOn, CostOfLostFloorArea}
            rowtblCmBuildingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblCmBuildingRow)
            Return rowtblCmBuildingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblCmBuildingRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblCmBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblCmBuildingDataTable = CType(MyBase.Clone,tblCmBuildingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblCmBuildingDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnLength = MyBase.Columns("Length")
            Me.columnWidth = MyBase.Columns("Width")
            Me.columnStoreys = MyBase.Columns("Storeys")
            Me.columnStoreyHeight = MyBase.Columns("StoreyHeight")
            Me.columnNorthWallExposed = MyBase.Columns("NorthWallExposed")
            Me.columnEastWallExposed = MyBase.Columns("EastWallExposed")
            Me.columnSouthWallExposed = MyBase.Columns("SouthWallExposed")
            Me.columnWestWallExposed = MyBase.Columns("WestWallExposed")
            Me.columnRoofExposed = MyBase.Columns("RoofExposed")
            Me.columnFloorExposed = MyBase.Columns("FloorExposed")
            Me.columnGlazingType = MyBase.Columns("GlazingType")
            Me.columnNorthGlazingRatio = MyBase.Columns("NorthGlazingRatio")
            Me.columnEastGlazingRatio = MyBase.Columns("EastGlazingRatio")
            Me.columnSouthGlazingRatio = MyBase.Columns("SouthGlazingRatio")
            Me.columnWestGlazingRatio = MyBase.Columns("WestGlazingRatio")
            Me.columnWallsUValue = MyBase.Columns("WallsUValue")
            Me.columnRoofUValue = MyBase.Columns("RoofUValue")
            Me.columnFloorUValue = MyBase.Columns("FloorUValue")
            Me.columnDoorsUValue = MyBase.Columns("DoorsUValue")
            Me.columnThermalBridgingExcellent = MyBase.Columns("ThermalBridgingExcellent")
            Me.columnAirChanges = MyBase.Columns("AirChanges")
            Me.columnIncludeApplianceLoads = MyBase.Columns("IncludeApplianceLoads")
            Me.columnCylinderInsulationThickness = MyBase.Columns("CylinderInsulationThickness")
            Me.columnCylinderInsulationType = MyBase.Columns("CylinderInsulationType")
            Me.columnHotWaterSystem = MyBase.Columns("HotWaterSystem")
            Me.columnUseAdvancedLightingAlgorithm = MyBase.Columns("UseAdvancedLightingAlgorithm")
            Me.columnPrimaryLightingSystem = MyBase.Columns("PrimaryLightingSystem")
            Me.columnSecondaryLightingSystem = MyBase.Columns("SecondaryLightingSystem")
            Me.columnPercentagePrimaryLighting = MyBase.Columns("PercentagePrimaryLighting")
            Me.columnWallsInsulationType = MyBase.Columns("WallsInsulationType")
            Me.columnFloorInsulationType = MyBase.Columns("FloorInsulationType")
            Me.columnRoofInsulationType = MyBase.Columns("RoofInsulationType")
            Me.columnAvgLuxLevel = MyBase.Columns("AvgLuxLevel")
            Me.columnAvgHoursPerDayLightsOn = MyBase.Columns("AvgHoursPerDayLightsOn")
            Me.columnCostOfLostFloorArea = MyBase.Columns("CostOfLostFloorArea")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnLength = New Global.System.Data.DataColumn("Length", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLength)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWidth)
            Me.columnStoreys = New Global.System.Data.DataColumn("Storeys", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStoreys)
            Me.columnStoreyHeight = New Global.System.Data.DataColumn("StoreyHeight", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStoreyHeight)
            Me.columnNorthWallExposed = New Global.System.Data.DataColumn("NorthWallExposed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNorthWallExposed)
            Me.columnEastWallExposed = New Global.System.Data.DataColumn("EastWallExposed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEastWallExposed)
            Me.columnSouthWallExposed = New Global.System.Data.DataColumn("SouthWallExposed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSouthWallExposed)
            Me.columnWestWallExposed = New Global.System.Data.DataColumn("WestWallExposed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWestWallExposed)
            Me.columnRoofExposed = New Global.System.Data.DataColumn("RoofExposed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoofExposed)
            Me.columnFloorExposed = New Global.System.Data.DataColumn("FloorExposed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFloorExposed)
            Me.columnGlazingType = New Global.System.Data.DataColumn("GlazingType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGlazingType)
            Me.columnNorthGlazingRatio = New Global.System.Data.DataColumn("NorthGlazingRatio", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNorthGlazingRatio)
            Me.columnEastGlazingRatio = New Global.System.Data.DataColumn("EastGlazingRatio", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEastGlazingRatio)
            Me.columnSouthGlazingRatio = New Global.System.Data.DataColumn("SouthGlazingRatio", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSouthGlazingRatio)
            Me.columnWestGlazingRatio = New Global.System.Data.DataColumn("WestGlazingRatio", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWestGlazingRatio)
            Me.columnWallsUValue = New Global.System.Data.DataColumn("WallsUValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWallsUValue)
            Me.columnRoofUValue = New Global.System.Data.DataColumn("RoofUValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoofUValue)
            Me.columnFloorUValue = New Global.System.Data.DataColumn("FloorUValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFloorUValue)
            Me.columnDoorsUValue = New Global.System.Data.DataColumn("DoorsUValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoorsUValue)
            Me.columnThermalBridgingExcellent = New Global.System.Data.DataColumn("ThermalBridgingExcellent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThermalBridgingExcellent)
            Me.columnAirChanges = New Global.System.Data.DataColumn("AirChanges", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAirChanges)
            Me.columnIncludeApplianceLoads = New Global.System.Data.DataColumn("IncludeApplianceLoads", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeApplianceLoads)
            Me.columnCylinderInsulationThickness = New Global.System.Data.DataColumn("CylinderInsulationThickness", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCylinderInsulationThickness)
            Me.columnCylinderInsulationType = New Global.System.Data.DataColumn("CylinderInsulationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCylinderInsulationType)
            Me.columnHotWaterSystem = New Global.System.Data.DataColumn("HotWaterSystem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHotWaterSystem)
            Me.columnUseAdvancedLightingAlgorithm = New Global.System.Data.DataColumn("UseAdvancedLightingAlgorithm", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUseAdvancedLightingAlgorithm)
            Me.columnPrimaryLightingSystem = New Global.System.Data.DataColumn("PrimaryLightingSystem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryLightingSystem)
            Me.columnSecondaryLightingSystem = New Global.System.Data.DataColumn("SecondaryLightingSystem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondaryLightingSystem)
            Me.columnPercentagePrimaryLighting = New Global.System.Data.DataColumn("PercentagePrimaryLighting", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentagePrimaryLighting)
            Me.columnWallsInsulationType = New Global.System.Data.DataColumn("WallsInsulationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWallsInsulationType)
            Me.columnFloorInsulationType = New Global.System.Data.DataColumn("FloorInsulationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFloorInsulationType)
            Me.columnRoofInsulationType = New Global.System.Data.DataColumn("RoofInsulationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoofInsulationType)
            Me.columnAvgLuxLevel = New Global.System.Data.DataColumn("AvgLuxLevel", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgLuxLevel)
            Me.columnAvgHoursPerDayLightsOn = New Global.System.Data.DataColumn("AvgHoursPerDayLightsOn", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgHoursPerDayLightsOn)
            Me.columnCostOfLostFloorArea = New Global.System.Data.DataColumn("CostOfLostFloorArea", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostOfLostFloorArea)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectName}, true))
            Me.columnEnergyObjectName.AllowDBNull = false
            Me.columnEnergyObjectName.Unique = true
            Me.columnEnergyObjectName.MaxLength = 255
            Me.columnDescription.MaxLength = 255
            Me.columnGlazingType.MaxLength = 255
            Me.columnCylinderInsulationType.MaxLength = 255
            Me.columnHotWaterSystem.MaxLength = 255
            Me.columnPrimaryLightingSystem.MaxLength = 255
            Me.columnSecondaryLightingSystem.MaxLength = 255
            Me.columnWallsInsulationType.MaxLength = 255
            Me.columnFloorInsulationType.MaxLength = 255
            Me.columnRoofInsulationType.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblCmBuildingRow() As tblCmBuildingRow
            Return CType(Me.NewRow,tblCmBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblCmBuildingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblCmBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblCmBuildingRowChanged(Me, New tblCmBuildingRowChangeEvent(CType(e.Row,tblCmBuildingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblCmBuildingRowChanging(Me, New tblCmBuildingRowChangeEvent(CType(e.Row,tblCmBuildingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblCmBuildingRowDeleted(Me, New tblCmBuildingRowChangeEvent(CType(e.Row,tblCmBuildingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblCmBuildingRowDeleting(Me, New tblCmBuildingRowChangeEvent(CType(e.Row,tblCmBuildingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblCmBuildingRow(ByVal row As tblCmBuildingRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCarbonMixerdb = New dsCarbonMixerdb()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblCmBuildingDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblCmBuildingRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblCmBuilding As tblCmBuildingDataTable
        
        Public Function LookupPrimaryLighting() As tblLightingRow
            Dim DataSet As dsCarbonMixerdb = CType(Me.Table.DataSet,dsCarbonMixerdb)
            Return DataSet.tblLighting.GetLightingByName(Me.PrimaryLightingSystem)
        End Function
        
        Public Function LookupSecondaryLighting() As tblLightingRow
            Dim DataSet As dsCarbonMixerdb = CType(Me.Table.DataSet,dsCarbonMixerdb)
            Return DataSet.tblLighting.GetLightingByName(Me.SecondaryLightingSystem)
        End Function
        
        Public Function LookupGlazing() As tblGlazingRow
            Dim DataSet As dsCarbonMixerdb = CType(Me.Table.DataSet,dsCarbonMixerdb)
            Return DataSet.tblGlazing.GetGlazingByName(Me.GlazingType)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblCmBuilding = CType(Me.Table,tblCmBuildingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblCmBuilding.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblCmBuilding.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Length() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.LengthColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Length' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.LengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Width() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.WidthColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Width' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.WidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Storeys() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.StoreysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Storeys' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.StoreysColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
