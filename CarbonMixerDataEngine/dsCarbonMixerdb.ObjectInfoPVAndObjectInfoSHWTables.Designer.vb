Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblObjectInfoPVDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoPVRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnEfficiency = New Global.System.Data.DataColumn("Efficiency", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEfficiency)
            Me.columnOrientation = New Global.System.Data.DataColumn("Orientation", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrientation)
            Me.columnInclination = New Global.System.Data.DataColumn("Inclination", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInclination)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnCalculateRadiation = New Global.System.Data.DataColumn("CalculateRadiation", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalculateRadiation)
            Me.columnAnnualRadiation = New Global.System.Data.DataColumn("AnnualRadiation", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnualRadiation)
            Me.columnOvershading = New Global.System.Data.DataColumn("Overshading", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOvershading)
            Me.columnAvailableRadiation = New Global.System.Data.DataColumn("AvailableRadiation", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailableRadiation)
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblObjectInfoPVRow() As tblObjectInfoPVRow
            Return CType(Me.NewRow,tblObjectInfoPVRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblObjectInfoPVRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblObjectInfoPVRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblObjectInfoPVRowChanged(Me, New tblObjectInfoPVRowChangeEvent(CType(e.Row,tblObjectInfoPVRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblObjectInfoPVRowChanging(Me, New tblObjectInfoPVRowChangeEvent(CType(e.Row,tblObjectInfoPVRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblObjectInfoPVRowDeleted(Me, New tblObjectInfoPVRowChangeEvent(CType(e.Row,tblObjectInfoPVRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblObjectInfoPVRowDeleting(Me, New tblObjectInfoPVRowChangeEvent(CType(e.Row,tblObjectInfoPVRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblObjectInfoPVRow(ByVal row As tblObjectInfoPVRow)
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
            attribute2.FixedValue = "tblObjectInfoPVDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblObjectInfoSHWDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoSHWRow)
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnWaterTemp As Global.System.Data.DataColumn
        
        Private columnDailyUsage As Global.System.Data.DataColumn
        
        Private columnOrientation As Global.System.Data.DataColumn
        
        Private columnInclination As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnApertureProportion As Global.System.Data.DataColumn
        
        Private columnZeroLossEfficiency As Global.System.Data.DataColumn
        
        Private columnHeatLossCoefficient As Global.System.Data.DataColumn
        
        Private columnTotalStorage As Global.System.Data.DataColumn
        
        Private columnSolarDedicatedStorageProportion As Global.System.Data.DataColumn
        
        Private columnAnnualSolarRadiation As Global.System.Data.DataColumn
        
        Private columnLookUpRadiation As Global.System.Data.DataColumn
        
        Private columnOvershading As Global.System.Data.DataColumn
        
        Private columnAvailableRadiation As Global.System.Data.DataColumn
        
        Private columnUsageType As Global.System.Data.DataColumn
        
        Private columnUsageParameter As Global.System.Data.DataColumn
        
        Private columnUsage As Global.System.Data.DataColumn
        
        Private columnVariationJan As Global.System.Data.DataColumn
        
        Private columnVariationFeb As Global.System.Data.DataColumn
        
        Private columnVariationMar As Global.System.Data.DataColumn
        
        Private columnVariationApr As Global.System.Data.DataColumn
        
        Private columnVariationMay As Global.System.Data.DataColumn
        
        Private columnVariationJun As Global.System.Data.DataColumn
        
        Private columnVariationJul As Global.System.Data.DataColumn
        
        Private columnVariationAug As Global.System.Data.DataColumn
        
        Private columnVariationSep As Global.System.Data.DataColumn
        
        Private columnVariationOct As Global.System.Data.DataColumn
        
        Private columnVariationNov As Global.System.Data.DataColumn
        
        Private columnVariationDec As Global.System.Data.DataColumn
        
        Private columnCalculateVariations As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblObjectInfoSHW"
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
        Public ReadOnly Property WaterTempColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWaterTemp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DailyUsageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDailyUsage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrientationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrientation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InclinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInclination
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApertureProportionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApertureProportion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZeroLossEfficiencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeroLossEfficiency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeatLossCoefficientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeatLossCoefficient
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalStorageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalStorage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SolarDedicatedStorageProportionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSolarDedicatedStorageProportion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnnualSolarRadiationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualSolarRadiation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LookUpRadiationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLookUpRadiation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OvershadingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOvershading
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AvailableRadiationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailableRadiation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsageTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsageType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsageParameterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsageParameter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationSep
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationOctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationOct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationNovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationNov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VariationDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVariationDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CalculateVariationsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalculateVariations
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblObjectInfoSHWRow
            Get
                Return CType(Me.Rows(index),tblObjectInfoSHWRow)
            End Get
        End Property
        
        Public Event tblObjectInfoSHWRowChanging As tblObjectInfoSHWRowChangeEventHandler
        
        Public Event tblObjectInfoSHWRowChanged As tblObjectInfoSHWRowChangeEventHandler
        
        Public Event tblObjectInfoSHWRowDeleting As tblObjectInfoSHWRowChangeEventHandler
        
        Public Event tblObjectInfoSHWRowDeleted As tblObjectInfoSHWRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblObjectInfoSHWRow(ByVal row As tblObjectInfoSHWRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblObjectInfoSHWRow(ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoSHW As tblEnergyObjectsRow, ByVal Location As String, ByVal WaterTemp As Double, ByVal DailyUsage As Double, ByVal Orientation As Double, ByVal Inclination As Double, ByVal Area As Double, ByVal ApertureProportion As Double, ByVal ZeroLossEfficiency As Double, ByVal HeatLossCoefficient As Double, ByVal TotalStorage As Double, ByVal SolarDedicatedStorageProportion As Double, ByVal AnnualSolarRadiation As Double, ByVal LookUpRadiation As Boolean, ByVal Overshading As Double, ByVal AvailableRadiation As Double, ByVal UsageType As String, ByVal UsageParameter As Double, ByVal Usage As Double, ByVal VariationJan As Double, ByVal VariationFeb As Double, ByVal VariationMar As Double, ByVal VariationApr As Double, ByVal VariationMay As Double, ByVal VariationJun As Double, ByVal VariationJul As Double, ByVal VariationAug As Double, ByVal VariationSep As Double, ByVal VariationOct As Double, ByVal VariationNov As Double, ByVal VariationDec As Double, ByVal CalculateVariations As Boolean) As tblObjectInfoSHWRow
            Dim rowtblObjectInfoSHWRow As tblObjectInfoSHWRow = CType(Me.NewRow,tblObjectInfoSHWRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Location, WaterTemp, DailyUsage, Orientation, Inclination, Area, ApertureProportion, ZeroLossEfficiency, HeatLossCoefficient, TotalStorage, SolarDedicatedStorageProportion, AnnualSolarRadiation, LookUpRadiation, Overshading, AvailableRadiation, UsageType, UsageParameter, Usage, VariationJan, VariationFeb, VariationMar, VariationApr, VariationMay, VariationJun, VariationJul, VariationAug, VariationSep, VariationOct, VariationNov, VariationDec, CalculateVariations}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoSHW) Is Nothing) Then
                columnValuesArray(0) = parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoSHW(0)
            End If
            rowtblObjectInfoSHWRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblObjectInfoSHWRow)
            Return rowtblObjectInfoSHWRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblObjectInfoSHWRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblObjectInfoSHWRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblObjectInfoSHWDataTable = CType(MyBase.Clone,tblObjectInfoSHWDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblObjectInfoSHWDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnWaterTemp = MyBase.Columns("WaterTemp")
            Me.columnDailyUsage = MyBase.Columns("DailyUsage")
            Me.columnOrientation = MyBase.Columns("Orientation")
            Me.columnInclination = MyBase.Columns("Inclination")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnApertureProportion = MyBase.Columns("ApertureProportion")
            Me.columnZeroLossEfficiency = MyBase.Columns("ZeroLossEfficiency")
            Me.columnHeatLossCoefficient = MyBase.Columns("HeatLossCoefficient")
            Me.columnTotalStorage = MyBase.Columns("TotalStorage")
            Me.columnSolarDedicatedStorageProportion = MyBase.Columns("SolarDedicatedStorageProportion")
            Me.columnAnnualSolarRadiation = MyBase.Columns("AnnualSolarRadiation")
            Me.columnLookUpRadiation = MyBase.Columns("LookUpRadiation")
            Me.columnOvershading = MyBase.Columns("Overshading")
            Me.columnAvailableRadiation = MyBase.Columns("AvailableRadiation")
            Me.columnUsageType = MyBase.Columns("UsageType")
            Me.columnUsageParameter = MyBase.Columns("UsageParameter")
            Me.columnUsage = MyBase.Columns("Usage")
            Me.columnVariationJan = MyBase.Columns("VariationJan")
            Me.columnVariationFeb = MyBase.Columns("VariationFeb")
            Me.columnVariationMar = MyBase.Columns("VariationMar")
            Me.columnVariationApr = MyBase.Columns("VariationApr")
            Me.columnVariationMay = MyBase.Columns("VariationMay")
            Me.columnVariationJun = MyBase.Columns("VariationJun")
            Me.columnVariationJul = MyBase.Columns("VariationJul")
            Me.columnVariationAug = MyBase.Columns("VariationAug")
            Me.columnVariationSep = MyBase.Columns("VariationSep")
            Me.columnVariationOct = MyBase.Columns("VariationOct")
            Me.columnVariationNov = MyBase.Columns("VariationNov")
            Me.columnVariationDec = MyBase.Columns("VariationDec")
            Me.columnCalculateVariations = MyBase.Columns("CalculateVariations")
        End Sub
        
    End Class
    
End Class
