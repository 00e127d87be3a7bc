Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblObjectInfoSHWDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoSHWRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnWaterTemp = New Global.System.Data.DataColumn("WaterTemp", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWaterTemp)
            Me.columnDailyUsage = New Global.System.Data.DataColumn("DailyUsage", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDailyUsage)
            Me.columnOrientation = New Global.System.Data.DataColumn("Orientation", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrientation)
            Me.columnInclination = New Global.System.Data.DataColumn("Inclination", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInclination)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnApertureProportion = New Global.System.Data.DataColumn("ApertureProportion", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApertureProportion)
            Me.columnZeroLossEfficiency = New Global.System.Data.DataColumn("ZeroLossEfficiency", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeroLossEfficiency)
            Me.columnHeatLossCoefficient = New Global.System.Data.DataColumn("HeatLossCoefficient", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeatLossCoefficient)
            Me.columnTotalStorage = New Global.System.Data.DataColumn("TotalStorage", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalStorage)
            Me.columnSolarDedicatedStorageProportion = New Global.System.Data.DataColumn("SolarDedicatedStorageProportion", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSolarDedicatedStorageProportion)
            Me.columnAnnualSolarRadiation = New Global.System.Data.DataColumn("AnnualSolarRadiation", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnualSolarRadiation)
            Me.columnLookUpRadiation = New Global.System.Data.DataColumn("LookUpRadiation", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLookUpRadiation)
            Me.columnOvershading = New Global.System.Data.DataColumn("Overshading", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOvershading)
            Me.columnAvailableRadiation = New Global.System.Data.DataColumn("AvailableRadiation", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailableRadiation)
            Me.columnUsageType = New Global.System.Data.DataColumn("UsageType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsageType)
            Me.columnUsageParameter = New Global.System.Data.DataColumn("UsageParameter", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsageParameter)
            Me.columnUsage = New Global.System.Data.DataColumn("Usage", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsage)
            Me.columnVariationJan = New Global.System.Data.DataColumn("VariationJan", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationJan)
            Me.columnVariationFeb = New Global.System.Data.DataColumn("VariationFeb", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationFeb)
            Me.columnVariationMar = New Global.System.Data.DataColumn("VariationMar", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationMar)
            Me.columnVariationApr = New Global.System.Data.DataColumn("VariationApr", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationApr)
            Me.columnVariationMay = New Global.System.Data.DataColumn("VariationMay", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationMay)
            Me.columnVariationJun = New Global.System.Data.DataColumn("VariationJun", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationJun)
            Me.columnVariationJul = New Global.System.Data.DataColumn("VariationJul", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationJul)
            Me.columnVariationAug = New Global.System.Data.DataColumn("VariationAug", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationAug)
            Me.columnVariationSep = New Global.System.Data.DataColumn("VariationSep", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationSep)
            Me.columnVariationOct = New Global.System.Data.DataColumn("VariationOct", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationOct)
            Me.columnVariationNov = New Global.System.Data.DataColumn("VariationNov", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationNov)
            Me.columnVariationDec = New Global.System.Data.DataColumn("VariationDec", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariationDec)
            Me.columnCalculateVariations = New Global.System.Data.DataColumn("CalculateVariations", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalculateVariations)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectName}, true))
            Me.columnEnergyObjectName.AllowDBNull = false
            Me.columnEnergyObjectName.Unique = true
            Me.columnEnergyObjectName.MaxLength = 255
            Me.columnLocation.MaxLength = 255
            Me.columnUsageType.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblObjectInfoSHWRow() As tblObjectInfoSHWRow
            Return CType(Me.NewRow,tblObjectInfoSHWRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblObjectInfoSHWRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblObjectInfoSHWRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblObjectInfoSHWRowChangedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoSHWRowChanged(Me, New tblObjectInfoSHWRowChangeEvent(CType(e.Row,tblObjectInfoSHWRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblObjectInfoSHWRowChangingEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoSHWRowChanging(Me, New tblObjectInfoSHWRowChangeEvent(CType(e.Row,tblObjectInfoSHWRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblObjectInfoSHWRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoSHWRowDeleted(Me, New tblObjectInfoSHWRowChangeEvent(CType(e.Row,tblObjectInfoSHWRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblObjectInfoSHWRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoSHWRowDeleting(Me, New tblObjectInfoSHWRowChangeEvent(CType(e.Row,tblObjectInfoSHWRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblObjectInfoSHWRow(ByVal row As tblObjectInfoSHWRow)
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
            attribute2.FixedValue = "tblObjectInfoSHWDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblObjectInfoWindDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoWindRow)
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnDiameter As Global.System.Data.DataColumn
        
        Private columnSweptArea As Global.System.Data.DataColumn
        
        Private columnEfficiency As Global.System.Data.DataColumn
        
        Private columnEfficiencyLookedUp As Global.System.Data.DataColumn
        
        Private columnHubWindSpeed As Global.System.Data.DataColumn
        
        Private columnHubHeight As Global.System.Data.DataColumn
        
        Private columnTerrainType As Global.System.Data.DataColumn
        
        Private columnShelterAdjustment As Global.System.Data.DataColumn
        
        Private columnShelterAdjustmentLookedUp As Global.System.Data.DataColumn
        
        Private columnAdjustedWindSpeed As Global.System.Data.DataColumn
        
        Private columnSeasonalVariation As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblObjectInfoWind"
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
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiameterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiameter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SweptAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSweptArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EfficiencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEfficiency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EfficiencyLookedUpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEfficiencyLookedUp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HubWindSpeedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHubWindSpeed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HubHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHubHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TerrainTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerrainType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShelterAdjustmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShelterAdjustment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShelterAdjustmentLookedUpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShelterAdjustmentLookedUp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdjustedWindSpeedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdjustedWindSpeed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeasonalVariationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeasonalVariation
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblObjectInfoWindRow
            Get
                Return CType(Me.Rows(index),tblObjectInfoWindRow)
            End Get
        End Property
        
        Public Event tblObjectInfoWindRowChanging As tblObjectInfoWindRowChangeEventHandler
        
        Public Event tblObjectInfoWindRowChanged As tblObjectInfoWindRowChangeEventHandler
        
        Public Event tblObjectInfoWindRowDeleting As tblObjectInfoWindRowChangeEventHandler
        
        Public Event tblObjectInfoWindRowDeleted As tblObjectInfoWindRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblObjectInfoWindRow(ByVal row As tblObjectInfoWindRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblObjectInfoWindRow(ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoWind As tblEnergyObjectsRow, ByVal Location As String, ByVal Diameter As Double, ByVal SweptArea As Double, ByVal Efficiency As Double, ByVal EfficiencyLookedUp As Boolean, ByVal HubWindSpeed As Double, ByVal HubHeight As Double, ByVal TerrainType As String, ByVal ShelterAdjustment As Double, ByVal ShelterAdjustmentLookedUp As Boolean, ByVal AdjustedWindSpeed As Double, ByVal SeasonalVariation As String) As tblObjectInfoWindRow
            Dim rowtblObjectInfoWindRow As tblObjectInfoWindRow = CType(Me.NewRow,tblObjectInfoWindRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Location, Diameter, SweptArea, Efficiency, EfficiencyLookedUp, HubWindSpeed, HubHeight, TerrainType, ShelterAdjustment, ShelterAdjustmentLookedUp, AdjustedWindSpeed, SeasonalVariation}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoWind) Is Nothing) Then
                columnValuesArray(0) = parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoWind(0)
            End If
            rowtblObjectInfoWindRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblObjectInfoWindRow)
            Return rowtblObjectInfoWindRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblObjectInfoWindRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblObjectInfoWindRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblObjectInfoWindDataTable = CType(MyBase.Clone,tblObjectInfoWindDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblObjectInfoWindDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnDiameter = MyBase.Columns("Diameter")
            Me.columnSweptArea = MyBase.Columns("SweptArea")
            Me.columnEfficiency = MyBase.Columns("Efficiency")
            Me.columnEfficiencyLookedUp = MyBase.Columns("EfficiencyLookedUp")
            Me.columnHubWindSpeed = MyBase.Columns("HubWindSpeed")
            Me.columnHubHeight = MyBase.Columns("HubHeight")
            Me.columnTerrainType = MyBase.Columns("TerrainType")
            Me.columnShelterAdjustment = MyBase.Columns("ShelterAdjustment")
            Me.columnShelterAdjustmentLookedUp = MyBase.Columns("ShelterAdjustmentLookedUp")
            Me.columnAdjustedWindSpeed = MyBase.Columns("AdjustedWindSpeed")
            Me.columnSeasonalVariation = MyBase.Columns("SeasonalVariation")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnDiameter = New Global.System.Data.DataColumn("Diameter", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiameter)
            Me.columnSweptArea = New Global.System.Data.DataColumn("SweptArea", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSweptArea)
            Me.columnEfficiency = New Global.System.Data.DataColumn("Efficiency", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEfficiency)
            Me.columnEfficiencyLookedUp = New Global.System.Data.DataColumn("EfficiencyLookedUp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEfficiencyLookedUp)
            Me.columnHubWindSpeed = New Global.System.Data.DataColumn("HubWindSpeed", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHubWindSpeed)
            Me.columnHubHeight = New Global.System.Data.DataColumn("HubHeight", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHubHeight)
            Me.columnTerrainType = New Global.System.Data.DataColumn("TerrainType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerrainType)
            Me.columnShelterAdjustment = New Global.System.Data.DataColumn("ShelterAdjustment", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShelterAdjustment)
            Me.columnShelterAdjustmentLookedUp = New Global.System.Data.DataColumn("ShelterAdjustmentLookedUp", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShelterAdjustmentLookedUp)
            Me.columnAdjustedWindSpeed = New Global.System.Data.DataColumn("AdjustedWindSpeed", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustedWindSpeed)
            Me.columnSeasonalVariation = New Global.System.Data.DataColumn("SeasonalVariation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeasonalVariation)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectName}, true))
            Me.columnEnergyObjectName.AllowDBNull = false
            Me.columnEnergyObjectName.Unique = true
            Me.columnEnergyObjectName.MaxLength = 255
            Me.columnLocation.MaxLength = 255
            Me.columnTerrainType.MaxLength = 255
            Me.columnSeasonalVariation.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblObjectInfoWindRow() As tblObjectInfoWindRow
            Return CType(Me.NewRow,tblObjectInfoWindRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblObjectInfoWindRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblObjectInfoWindRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblObjectInfoWindRowChangedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoWindRowChanged(Me, New tblObjectInfoWindRowChangeEvent(CType(e.Row,tblObjectInfoWindRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblObjectInfoWindRowChangingEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoWindRowChanging(Me, New tblObjectInfoWindRowChangeEvent(CType(e.Row,tblObjectInfoWindRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblObjectInfoWindRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoWindRowDeleted(Me, New tblObjectInfoWindRowChangeEvent(CType(e.Row,tblObjectInfoWindRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
