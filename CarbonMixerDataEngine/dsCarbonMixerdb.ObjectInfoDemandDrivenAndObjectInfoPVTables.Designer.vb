Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblObjectInfoDemandDrivenDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoDemandDrivenRow)
        
        Public Event tblObjectInfoDemandDrivenRowChanging As tblObjectInfoDemandDrivenRowChangeEventHandler
        
        Public Event tblObjectInfoDemandDrivenRowChanged As tblObjectInfoDemandDrivenRowChangeEventHandler
        
        Public Event tblObjectInfoDemandDrivenRowDeleting As tblObjectInfoDemandDrivenRowChangeEventHandler
        
        Public Event tblObjectInfoDemandDrivenRowDeleted As tblObjectInfoDemandDrivenRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblObjectInfoDemandDrivenRow(ByVal row As tblObjectInfoDemandDrivenRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblObjectInfoDemandDrivenRow(ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoDemandDriven As tblEnergyObjectsRow, ByVal ThermalOutput As Double, ByVal ElectricalOutput As Double, ByVal EfficiencyThermalBased As Boolean, ByVal CHP As Boolean, ByVal HeatPerCooling As Double, ByVal TypicalFullDuty As Double) As tblObjectInfoDemandDrivenRow
            Dim rowtblObjectInfoDemandDrivenRow As tblObjectInfoDemandDrivenRow = CType(Me.NewRow,tblObjectInfoDemandDrivenRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ThermalOutput, ElectricalOutput, EfficiencyThermalBased, CHP, HeatPerCooling, TypicalFullDuty}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoDemandDriven) Is Nothing) Then
                columnValuesArray(0) = parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoDemandDriven(0)
            End If
            rowtblObjectInfoDemandDrivenRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblObjectInfoDemandDrivenRow)
            Return rowtblObjectInfoDemandDrivenRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblObjectInfoDemandDrivenRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblObjectInfoDemandDrivenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblObjectInfoDemandDrivenDataTable = CType(MyBase.Clone,tblObjectInfoDemandDrivenDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblObjectInfoDemandDrivenDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnThermalOutput = MyBase.Columns("ThermalOutput")
            Me.columnElectricalOutput = MyBase.Columns("ElectricalOutput")
            Me.columnEfficiencyThermalBased = MyBase.Columns("EfficiencyThermalBased")
            Me.columnCHP = MyBase.Columns("CHP")
            Me.columnHeatPerCooling = MyBase.Columns("HeatPerCooling")
            Me.columnTypicalFullDuty = MyBase.Columns("TypicalFullDuty")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnThermalOutput = New Global.System.Data.DataColumn("ThermalOutput", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThermalOutput)
            Me.columnElectricalOutput = New Global.System.Data.DataColumn("ElectricalOutput", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnElectricalOutput)
            Me.columnEfficiencyThermalBased = New Global.System.Data.DataColumn("EfficiencyThermalBased", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEfficiencyThermalBased)
            Me.columnCHP = New Global.System.Data.DataColumn("CHP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHP)
            Me.columnHeatPerCooling = New Global.System.Data.DataColumn("HeatPerCooling", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeatPerCooling)
            Me.columnTypicalFullDuty = New Global.System.Data.DataColumn("TypicalFullDuty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypicalFullDuty)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectName}, true))
            Me.columnEnergyObjectName.AllowDBNull = false
            Me.columnEnergyObjectName.Unique = true
            Me.columnEnergyObjectName.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblObjectInfoDemandDrivenRow() As tblObjectInfoDemandDrivenRow
            Return CType(Me.NewRow,tblObjectInfoDemandDrivenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblObjectInfoDemandDrivenRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblObjectInfoDemandDrivenRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblObjectInfoDemandDrivenRowChangedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoDemandDrivenRowChanged(Me, New tblObjectInfoDemandDrivenRowChangeEvent(CType(e.Row,tblObjectInfoDemandDrivenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblObjectInfoDemandDrivenRowChangingEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoDemandDrivenRowChanging(Me, New tblObjectInfoDemandDrivenRowChangeEvent(CType(e.Row,tblObjectInfoDemandDrivenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblObjectInfoDemandDrivenRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoDemandDrivenRowDeleted(Me, New tblObjectInfoDemandDrivenRowChangeEvent(CType(e.Row,tblObjectInfoDemandDrivenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblObjectInfoDemandDrivenRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoDemandDrivenRowDeleting(Me, New tblObjectInfoDemandDrivenRowChangeEvent(CType(e.Row,tblObjectInfoDemandDrivenRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblObjectInfoDemandDrivenRow(ByVal row As tblObjectInfoDemandDrivenRow)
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
            attribute2.FixedValue = "tblObjectInfoDemandDrivenDataTable"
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
    Partial Public Class tblObjectInfoPVDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoPVRow)
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnEfficiency As Global.System.Data.DataColumn
        
        Private columnOrientation As Global.System.Data.DataColumn
        
        Private columnInclination As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnCalculateRadiation As Global.System.Data.DataColumn
        
        Private columnAnnualRadiation As Global.System.Data.DataColumn
        
        Private columnOvershading As Global.System.Data.DataColumn
        
        Private columnAvailableRadiation As Global.System.Data.DataColumn
        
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
            Me.TableName = "tblObjectInfoPV"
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
        Public ReadOnly Property EfficiencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEfficiency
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
        Public ReadOnly Property CalculateRadiationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalculateRadiation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnnualRadiationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualRadiation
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblObjectInfoPVRow
            Get
                Return CType(Me.Rows(index),tblObjectInfoPVRow)
            End Get
        End Property
        
        Public Event tblObjectInfoPVRowChanging As tblObjectInfoPVRowChangeEventHandler
        
        Public Event tblObjectInfoPVRowChanged As tblObjectInfoPVRowChangeEventHandler
        
        Public Event tblObjectInfoPVRowDeleting As tblObjectInfoPVRowChangeEventHandler
        
        Public Event tblObjectInfoPVRowDeleted As tblObjectInfoPVRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblObjectInfoPVRow(ByVal row As tblObjectInfoPVRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblObjectInfoPVRow( _
                    ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoPV As tblEnergyObjectsRow,  _
                    ByVal Location As String,  _
                    ByVal Efficiency As Double,  _
                    ByVal Orientation As Double,  _
                    ByVal Inclination As Double,  _
                    ByVal Area As Double,  _
                    ByVal CalculateRadiation As Boolean,  _
                    ByVal AnnualRadiation As Double,  _
                    ByVal Overshading As Double,  _
                    ByVal AvailableRadiation As Double,  _
                    ByVal VariationJan As Double,  _
                    ByVal VariationFeb As Double,  _
                    ByVal VariationMar As Double,  _
                    ByVal VariationApr As Double,  _
                    ByVal VariationMay As Double,  _
                    ByVal VariationJun As Double,  _
                    ByVal VariationJul As Double,  _
                    ByVal VariationAug As Double,  _
                    ByVal VariationSep As Double,  _
                    ByVal VariationOct As Double,  _
                    ByVal VariationNov As Double,  _
                    ByVal VariationDec As Double,  _
                    ByVal CalculateVariations As Boolean) As tblObjectInfoPVRow
            Dim rowtblObjectInfoPVRow As tblObjectInfoPVRow = CType(Me.NewRow,tblObjectInfoPVRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Location, Efficiency, Orientation, Inclination, Area, CalculateRadiation, AnnualRadiation, Overshading, AvailableRadiation, VariationJan, VariationFeb, VariationMar, VariationApr, VariationMay, VariationJun, VariationJul, VariationAug, VariationSep, VariationOct, VariationNov, VariationDec, CalculateVariations}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoPV) Is Nothing) Then
                columnValuesArray(0) = parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoPV(0)
            End If
            rowtblObjectInfoPVRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblObjectInfoPVRow)
            Return rowtblObjectInfoPVRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblObjectInfoPVRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblObjectInfoPVRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblObjectInfoPVDataTable = CType(MyBase.Clone,tblObjectInfoPVDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblObjectInfoPVDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnEfficiency = MyBase.Columns("Efficiency")
            Me.columnOrientation = MyBase.Columns("Orientation")
            Me.columnInclination = MyBase.Columns("Inclination")
            Me.columnArea = MyBase.Columns("Area")
            Me.columnCalculateRadiation = MyBase.Columns("CalculateRadiation")
            Me.columnAnnualRadiation = MyBase.Columns("AnnualRadiation")
            Me.columnOvershading = MyBase.Columns("Overshading")
            Me.columnAvailableRadiation = MyBase.Columns("AvailableRadiation")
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
