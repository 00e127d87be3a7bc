Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblObjectInfoBuildingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoBuildingRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblObjectInfoBuildingRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoBuildingRowDeleting(Me, New tblObjectInfoBuildingRowChangeEvent(CType(e.Row,tblObjectInfoBuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblObjectInfoBuildingRow(ByVal row As tblObjectInfoBuildingRow)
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
            attribute2.FixedValue = "tblObjectInfoBuildingDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblSAPBuildingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSAPBuildingRow)
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnTFA As Global.System.Data.DataColumn
        
        Private columnHeatingDemandKwh As Global.System.Data.DataColumn
        
        Private columnCoolingDemandKwh As Global.System.Data.DataColumn
        
        Private columnHotWaterDemandKwh As Global.System.Data.DataColumn
        
        Private columnPumpsAndFansDemandKwh As Global.System.Data.DataColumn
        
        Private columnLightingDemandKwh As Global.System.Data.DataColumn
        
        Private columnIsIncludeAppliances As Global.System.Data.DataColumn
        
        Private columnHeatLossParameter As Global.System.Data.DataColumn
        
        Private columnTER As Global.System.Data.DataColumn
        
        Private columnIsGasAvailable As Global.System.Data.DataColumn
        
        Private columnMainSpaceHeatingFuel As Global.System.Data.DataColumn
        
        Private columnInternalGainsW As Global.System.Data.DataColumn
        
        Private columnSolarGainsW As Global.System.Data.DataColumn
        
        Private columnUtilisationFactor As Global.System.Data.DataColumn
        
        Private columnVentilationWK As Global.System.Data.DataColumn
        
        Private columnFabricLossWK As Global.System.Data.DataColumn
        
        Private columnThermalBridgesWK As Global.System.Data.DataColumn
        
        Private columnSapYear As Global.System.Data.DataColumn
        
        Public Function GetBuildingByName(ByVal buildingName As String) As tblSAPBuildingRow
            Dim rows = From bldg As tblSAPBuildingRow In Me Where bldg.EnergyObjectName.Equals(buildingName)
            
            If (rows.Count = 1) Then
                Return rows.ElementAtOrDefault(0)
            End If
            Return Nothing
        End Function
        
        Public Function BuildingExists(ByVal buildingName As String) As Boolean
            Dim rows = From bldg As tblSAPBuildingRow In Me Where bldg.EnergyObjectName.Equals(buildingName)
            
            If (rows.Count > 0) Then
                Return True
            End If
            Return False
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblSAPBuilding"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnergyObjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TFAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTFA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeatingDemandKwhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeatingDemandKwh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CoolingDemandKwhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoolingDemandKwh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HotWaterDemandKwhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHotWaterDemandKwh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PumpsAndFansDemandKwhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPumpsAndFansDemandKwh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LightingDemandKwhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLightingDemandKwh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsIncludeAppliancesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsIncludeAppliances
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeatLossParameterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeatLossParameter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsGasAvailableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsGasAvailable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MainSpaceHeatingFuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainSpaceHeatingFuel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InternalGainsWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInternalGainsW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SolarGainsWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSolarGainsW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UtilisationFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUtilisationFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VentilationWKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVentilationWK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FabricLossWKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFabricLossWK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThermalBridgesWKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThermalBridgesWK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SapYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSapYear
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSAPBuildingRow
            Get
                Return CType(Me.Rows(index),tblSAPBuildingRow)
            End Get
        End Property
        
        Public Event tblSAPBuildingRowChanging As tblSAPBuildingRowChangeEventHandler
        
        Public Event tblSAPBuildingRowChanged As tblSAPBuildingRowChangeEventHandler
        
        Public Event tblSAPBuildingRowDeleting As tblSAPBuildingRowChangeEventHandler
        
        Public Event tblSAPBuildingRowDeleted As tblSAPBuildingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblSAPBuildingRow(ByVal row As tblSAPBuildingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblSAPBuildingRow( _
                    ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblSAPBuilding As tblEnergyObjectsRow,  _
                    ByVal TFA As Double,  _
                    ByVal HeatingDemandKwh As Double,  _
                    ByVal CoolingDemandKwh As Double,  _
                    ByVal HotWaterDemandKwh As Double,  _
                    ByVal PumpsAndFansDemandKwh As Double,  _
                    ByVal LightingDemandKwh As Double,  _
                    ByVal IsIncludeAppliances As Boolean,  _
                    ByVal HeatLossParameter As Double,  _
                    ByVal TER As Double,  _
                    ByVal IsGasAvailable As Boolean,  _
                    ByVal MainSpaceHeatingFuel As String,  _
                    ByVal InternalGainsW As Double,  _
                    ByVal SolarGainsW As Double,  _
                    ByVal UtilisationFactor As Double,  _
                    ByVal VentilationWK As Double,  _
                    ByVal FabricLossWK As Double,  _
                    ByVal ThermalBridgesWK As Double,  _
                    ByVal SapYear As String) As tblSAPBuildingRow
            Dim rowtblSAPBuildingRow As tblSAPBuildingRow = CType(Me.NewRow,tblSAPBuildingRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, TFA, HeatingDemandKwh, CoolingDemandKwh, HotWaterDemandKwh, PumpsAndFansDemandKwh, LightingDemandKwh, IsIncludeAppliances, HeatLossParameter, TER, IsGasAvailable, MainSpaceHeatingFuel, InternalGainsW, SolarGainsW, UtilisationFactor, VentilationWK, FabricLossWK, ThermalBridgesWK, SapYear}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblSAPBuilding) Is Nothing) Then
                columnValuesArray(0) = parenttblEnergyObjectsRowBytblEnergyObjectstblSAPBuilding(0)
            End If
            rowtblSAPBuildingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSAPBuildingRow)
            Return rowtblSAPBuildingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblSAPBuildingRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblSAPBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSAPBuildingDataTable = CType(MyBase.Clone,tblSAPBuildingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSAPBuildingDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnID = MyBase.Columns("ID")
            Me.columnTFA = MyBase.Columns("TFA")
            Me.columnHeatingDemandKwh = MyBase.Columns("HeatingDemandKwh")
            Me.columnCoolingDemandKwh = MyBase.Columns("CoolingDemandKwh")
            Me.columnHotWaterDemandKwh = MyBase.Columns("HotWaterDemandKwh")
            Me.columnPumpsAndFansDemandKwh = MyBase.Columns("PumpsAndFansDemandKwh")
            Me.columnLightingDemandKwh = MyBase.Columns("LightingDemandKwh")
            Me.columnIsIncludeAppliances = MyBase.Columns("IsIncludeAppliances")
            Me.columnHeatLossParameter = MyBase.Columns("HeatLossParameter")
            Me.columnTER = MyBase.Columns("TER")
            Me.columnIsGasAvailable = MyBase.Columns("IsGasAvailable")
            Me.columnMainSpaceHeatingFuel = MyBase.Columns("MainSpaceHeatingFuel")
            Me.columnInternalGainsW = MyBase.Columns("InternalGainsW")
            Me.columnSolarGainsW = MyBase.Columns("SolarGainsW")
            Me.columnUtilisationFactor = MyBase.Columns("UtilisationFactor")
            Me.columnVentilationWK = MyBase.Columns("VentilationWK")
            Me.columnFabricLossWK = MyBase.Columns("FabricLossWK")
            Me.columnThermalBridgesWK = MyBase.Columns("ThermalBridgesWK")
            Me.columnSapYear = MyBase.Columns("SapYear")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnTFA = New Global.System.Data.DataColumn("TFA", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTFA)
            Me.columnHeatingDemandKwh = New Global.System.Data.DataColumn("HeatingDemandKwh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeatingDemandKwh)
            Me.columnCoolingDemandKwh = New Global.System.Data.DataColumn("CoolingDemandKwh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoolingDemandKwh)
            Me.columnHotWaterDemandKwh = New Global.System.Data.DataColumn("HotWaterDemandKwh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHotWaterDemandKwh)
            Me.columnPumpsAndFansDemandKwh = New Global.System.Data.DataColumn("PumpsAndFansDemandKwh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPumpsAndFansDemandKwh)
            Me.columnLightingDemandKwh = New Global.System.Data.DataColumn("LightingDemandKwh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLightingDemandKwh)
            Me.columnIsIncludeAppliances = New Global.System.Data.DataColumn("IsIncludeAppliances", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsIncludeAppliances)
            Me.columnHeatLossParameter = New Global.System.Data.DataColumn("HeatLossParameter", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeatLossParameter)
            Me.columnTER = New Global.System.Data.DataColumn("TER", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTER)
            Me.columnIsGasAvailable = New Global.System.Data.DataColumn("IsGasAvailable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsGasAvailable)
            Me.columnMainSpaceHeatingFuel = New Global.System.Data.DataColumn("MainSpaceHeatingFuel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainSpaceHeatingFuel)
            Me.columnInternalGainsW = New Global.System.Data.DataColumn("InternalGainsW", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInternalGainsW)
            Me.columnSolarGainsW = New Global.System.Data.DataColumn("SolarGainsW", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSolarGainsW)
            Me.columnUtilisationFactor = New Global.System.Data.DataColumn("UtilisationFactor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUtilisationFactor)
            Me.columnVentilationWK = New Global.System.Data.DataColumn("VentilationWK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVentilationWK)
            Me.columnFabricLossWK = New Global.System.Data.DataColumn("FabricLossWK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFabricLossWK)
            Me.columnThermalBridgesWK = New Global.System.Data.DataColumn("ThermalBridgesWK", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThermalBridgesWK)
            Me.columnSapYear = New Global.System.Data.DataColumn("SapYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSapYear)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectName}, true))
            Me.columnEnergyObjectName.AllowDBNull = false
            Me.columnEnergyObjectName.Unique = true
            Me.columnEnergyObjectName.MaxLength = 255
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnMainSpaceHeatingFuel.MaxLength = 255
            Me.columnSapYear.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblSAPBuildingRow() As tblSAPBuildingRow
            Return CType(Me.NewRow,tblSAPBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSAPBuildingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSAPBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblSAPBuildingRowChangedEvent) Is Nothing) Then
                RaiseEvent tblSAPBuildingRowChanged(Me, New tblSAPBuildingRowChangeEvent(CType(e.Row,tblSAPBuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblSAPBuildingRowChangingEvent) Is Nothing) Then
                RaiseEvent tblSAPBuildingRowChanging(Me, New tblSAPBuildingRowChangeEvent(CType(e.Row,tblSAPBuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblSAPBuildingRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblSAPBuildingRowDeleted(Me, New tblSAPBuildingRowChangeEvent(CType(e.Row,tblSAPBuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblSAPBuildingRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblSAPBuildingRowDeleting(Me, New tblSAPBuildingRowChangeEvent(CType(e.Row,tblSAPBuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblSAPBuildingRow(ByVal row As tblSAPBuildingRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
