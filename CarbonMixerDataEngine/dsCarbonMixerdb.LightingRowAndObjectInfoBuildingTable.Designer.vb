Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblLightingRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchaseCost() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.PurchaseCostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseCost' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.PurchaseCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UtilisationFactor() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.UtilisationFactorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UtilisationFactor' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.UtilisationFactorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LightLossFactor() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.LightLossFactorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LightLossFactor' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.LightLossFactorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InstallationCost() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.InstallationCostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InstallationCost' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.InstallationCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SupplierID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.SupplierIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SupplierID' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.SupplierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URL() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.URLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URL' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTemplate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.IsTemplateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsTemplate' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.IsTemplateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsLegacy() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.IsLegacyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsLegacy' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.IsLegacyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsIncomplete() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.IsIncompleteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsIncomplete' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.IsIncompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblSuppliersRow() As tblSuppliersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblSupplierstblLighting")),tblSuppliersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblSupplierstblLighting"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblLighting.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWattageNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.WattageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWattageNull()
            Me(Me.tabletblLighting.WattageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLampLumensNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.LampLumensColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLampLumensNull()
            Me(Me.tabletblLighting.LampLumensColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCircuitEfficiencyNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.CircuitEfficiencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCircuitEfficiencyNull()
            Me(Me.tabletblLighting.CircuitEfficiencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLifeNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.LifeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLifeNull()
            Me(Me.tabletblLighting.LifeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchaseCostNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.PurchaseCostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchaseCostNull()
            Me(Me.tabletblLighting.PurchaseCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUtilisationFactorNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.UtilisationFactorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUtilisationFactorNull()
            Me(Me.tabletblLighting.UtilisationFactorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLightLossFactorNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.LightLossFactorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLightLossFactorNull()
            Me(Me.tabletblLighting.LightLossFactorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInstallationCostNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.InstallationCostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInstallationCostNull()
            Me(Me.tabletblLighting.InstallationCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupplierIDNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.SupplierIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupplierIDNull()
            Me(Me.tabletblLighting.SupplierIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.URLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURLNull()
            Me(Me.tabletblLighting.URLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabletblLighting.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsTemplateNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.IsTemplateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsTemplateNull()
            Me(Me.tabletblLighting.IsTemplateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsLegacyNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.IsLegacyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsLegacyNull()
            Me(Me.tabletblLighting.IsLegacyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsIncompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblLighting.IsIncompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsIncompleteNull()
            Me(Me.tabletblLighting.IsIncompleteColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblObjectInfoBuildingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblObjectInfoBuildingRow)
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnTreatedArea As Global.System.Data.DataColumn
        
        Private columnRoofArea As Global.System.Data.DataColumn
        
        Private columnOccupants As Global.System.Data.DataColumn
        
        Private columnOverheating As Global.System.Data.DataColumn
        
        Private columnLightingUse As Global.System.Data.DataColumn
        
        Private columnIlluminanceRequired As Global.System.Data.DataColumn
        
        Private columnRefurbishmentInterval As Global.System.Data.DataColumn
        
        Private columnFloorAreaSaleValue As Global.System.Data.DataColumn
        
        Public Function GetBuildingInfo(ByVal enObjName As String) As tblObjectInfoBuildingRow
            Dim matchingRows = Me.Where(Function(buildingRow) buildingRow.EnergyObjectName = enObjName)
            If matchingRows.Count() = 1 Then
                Return matchingRows.ElementAtOrDefault(0)
            End If
            Return Nothing
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblObjectInfoBuilding"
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
        Public ReadOnly Property TreatedAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTreatedArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RoofAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRoofArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OccupantsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupants
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverheatingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverheating
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LightingUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLightingUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IlluminanceRequiredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIlluminanceRequired
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefurbishmentIntervalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefurbishmentInterval
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FloorAreaSaleValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFloorAreaSaleValue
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblObjectInfoBuildingRow
            Get
                Return CType(Me.Rows(index),tblObjectInfoBuildingRow)
            End Get
        End Property
        
        Public Event tblObjectInfoBuildingRowChanging As tblObjectInfoBuildingRowChangeEventHandler
        
        Public Event tblObjectInfoBuildingRowChanged As tblObjectInfoBuildingRowChangeEventHandler
        
        Public Event tblObjectInfoBuildingRowDeleting As tblObjectInfoBuildingRowChangeEventHandler
        
        Public Event tblObjectInfoBuildingRowDeleted As tblObjectInfoBuildingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblObjectInfoBuildingRow(ByVal row As tblObjectInfoBuildingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblObjectInfoBuildingRow( _
                    ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoBuilding As tblEnergyObjectsRow,  _
                    ByVal Location As String,  _
                    ByVal TreatedArea As Double,  _
                    ByVal RoofArea As Double,  _
                    ByVal Occupants As Double,  _
                    ByVal Overheating As Double,  _
                    ByVal LightingUse As Double,  _
                    ByVal IlluminanceRequired As Double,  _
                    ByVal RefurbishmentInterval As Double,  _
                    ByVal FloorAreaSaleValue As Double) As tblObjectInfoBuildingRow
            Dim rowtblObjectInfoBuildingRow As tblObjectInfoBuildingRow = CType(Me.NewRow,tblObjectInfoBuildingRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Location, TreatedArea, RoofArea, Occupants, Overheating, LightingUse, IlluminanceRequired, RefurbishmentInterval, FloorAreaSaleValue}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoBuilding) Is Nothing) Then
                columnValuesArray(0) = parenttblEnergyObjectsRowBytblEnergyObjectstblObjectInfoBuilding(0)
            End If
            rowtblObjectInfoBuildingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblObjectInfoBuildingRow)
            Return rowtblObjectInfoBuildingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblObjectInfoBuildingRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblObjectInfoBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblObjectInfoBuildingDataTable = CType(MyBase.Clone,tblObjectInfoBuildingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblObjectInfoBuildingDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnTreatedArea = MyBase.Columns("TreatedArea")
            Me.columnRoofArea = MyBase.Columns("RoofArea")
            Me.columnOccupants = MyBase.Columns("Occupants")
            Me.columnOverheating = MyBase.Columns("Overheating")
            Me.columnLightingUse = MyBase.Columns("LightingUse")
            Me.columnIlluminanceRequired = MyBase.Columns("IlluminanceRequired")
            Me.columnRefurbishmentInterval = MyBase.Columns("RefurbishmentInterval")
            Me.columnFloorAreaSaleValue = MyBase.Columns("FloorAreaSaleValue")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnTreatedArea = New Global.System.Data.DataColumn("TreatedArea", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTreatedArea)
            Me.columnRoofArea = New Global.System.Data.DataColumn("RoofArea", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoofArea)
            Me.columnOccupants = New Global.System.Data.DataColumn("Occupants", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOccupants)
            Me.columnOverheating = New Global.System.Data.DataColumn("Overheating", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverheating)
            Me.columnLightingUse = New Global.System.Data.DataColumn("LightingUse", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLightingUse)
            Me.columnIlluminanceRequired = New Global.System.Data.DataColumn("IlluminanceRequired", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIlluminanceRequired)
            Me.columnRefurbishmentInterval = New Global.System.Data.DataColumn("RefurbishmentInterval", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefurbishmentInterval)
            Me.columnFloorAreaSaleValue = New Global.System.Data.DataColumn("FloorAreaSaleValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFloorAreaSaleValue)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectName}, true))
            Me.columnEnergyObjectName.AllowDBNull = false
            Me.columnEnergyObjectName.Unique = true
            Me.columnEnergyObjectName.MaxLength = 255
            Me.columnLocation.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblObjectInfoBuildingRow() As tblObjectInfoBuildingRow
            Return CType(Me.NewRow,tblObjectInfoBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblObjectInfoBuildingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblObjectInfoBuildingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblObjectInfoBuildingRowChangedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoBuildingRowChanged(Me, New tblObjectInfoBuildingRowChangeEvent(CType(e.Row,tblObjectInfoBuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblObjectInfoBuildingRowChangingEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoBuildingRowChanging(Me, New tblObjectInfoBuildingRowChangeEvent(CType(e.Row,tblObjectInfoBuildingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblObjectInfoBuildingRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblObjectInfoBuildingRowDeleted(Me, New tblObjectInfoBuildingRowChangeEvent(CType(e.Row,tblObjectInfoBuildingRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
