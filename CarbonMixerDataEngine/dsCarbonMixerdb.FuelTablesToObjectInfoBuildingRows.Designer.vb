Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblFuelTablesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URL() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblFuelTables.URLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URL' in table 'tblFuelTables' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuelTables.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsIncomplete() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblFuelTables.IsIncompleteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsIncomplete' in table 'tblFuelTables' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuelTables.IsIncompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblSuppliersRow() As tblSuppliersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblSupplierstblFuelTables")),tblSuppliersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblSupplierstblFuelTables"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblFuelTables.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabletblFuelTables.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupplierIDNull() As Boolean
            Return Me.IsNull(Me.tabletblFuelTables.SupplierIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupplierIDNull()
            Me(Me.tabletblFuelTables.SupplierIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tabletblFuelTables.URLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURLNull()
            Me(Me.tabletblFuelTables.URLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsIncompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblFuelTables.IsIncompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsIncompleteNull()
            Me(Me.tabletblFuelTables.IsIncompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblFuelRows() As tblFuelRow()
            If (Me.Table.ChildRelations("tblFuelTablestblFuel") Is Nothing) Then
                Return New tblFuelRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblFuelTablestblFuel")),tblFuelRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblSiteRows() As tblSiteRow()
            If (Me.Table.ChildRelations("tblFuelTablestblSite") Is Nothing) Then
                Return New tblSiteRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblFuelTablestblSite")),tblSiteRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblFuelTypesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblFuelTypes As tblFuelTypesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblFuelTypes = CType(Me.Table,tblFuelTypesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fuel() As String
            Get
                Return CType(Me(Me.tabletblFuelTypes.FuelColumn),String)
            End Get
            Set
                Me(Me.tabletblFuelTypes.FuelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblBonusCO2Rows() As tblBonusCO2Row()
            If (Me.Table.ChildRelations("tblFuelTypestblBonusCO2") Is Nothing) Then
                Return New tblBonusCO2Row(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblFuelTypestblBonusCO2")),tblBonusCO2Row())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblEnergyObjectsRows() As tblEnergyObjectsRow()
            If (Me.Table.ChildRelations("tblFuelTypestblEnergyObjects") Is Nothing) Then
                Return New tblEnergyObjectsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblFuelTypestblEnergyObjects")),tblEnergyObjectsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblFuelRows() As tblFuelRow()
            If (Me.Table.ChildRelations("tblFuelTypestblFuel") Is Nothing) Then
                Return New tblFuelRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblFuelTypestblFuel")),tblFuelRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblGenEnergyObjectRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblGenEnergyObject As tblGenEnergyObjectDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblGenEnergyObject = CType(Me.Table,tblGenEnergyObjectDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblGenEnergyObject.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblGenEnergyObject.EnergyObjectNameColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblIncentivesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblIncentives As tblIncentivesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblIncentives = CType(Me.Table,tblIncentivesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletblIncentives.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblIncentives.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncentivesTable() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.IncentivesTableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncentivesTable' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.IncentivesTableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.EnergyObjectTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectType' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.EnergyObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GenTariff() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.GenTariffColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GenTariff' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.GenTariffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExportTariff() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.ExportTariffColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExportTariff' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.ExportTariffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property minSize() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.minSizeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'minSize' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.minSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxSize() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.maxSizeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxSize' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.maxSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StartDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.StartDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartDate' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.StartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.EndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDate' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.EndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearsDuration() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblIncentives.YearsDurationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YearsDuration' in table 'tblIncentives' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblIncentives.YearsDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncentivesTableNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.IncentivesTableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncentivesTableNull()
            Me(Me.tabletblIncentives.IncentivesTableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyObjectTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.EnergyObjectTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyObjectTypeNull()
            Me(Me.tabletblIncentives.EnergyObjectTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenTariffNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.GenTariffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenTariffNull()
            Me(Me.tabletblIncentives.GenTariffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExportTariffNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.ExportTariffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExportTariffNull()
            Me(Me.tabletblIncentives.ExportTariffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsminSizeNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.minSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetminSizeNull()
            Me(Me.tabletblIncentives.minSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxSizeNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.maxSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxSizeNull()
            Me(Me.tabletblIncentives.maxSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.StartDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStartDateNull()
            Me(Me.tabletblIncentives.StartDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.EndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndDateNull()
            Me(Me.tabletblIncentives.EndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearsDurationNull() As Boolean
            Return Me.IsNull(Me.tabletblIncentives.YearsDurationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearsDurationNull()
            Me(Me.tabletblIncentives.YearsDurationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblObjectInfoBuildingRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblObjectInfoBuilding As tblObjectInfoBuildingDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblObjectInfoBuilding = CType(Me.Table,tblObjectInfoBuildingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblObjectInfoBuilding.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Location() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'tblObjectInfoBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TreatedArea() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.TreatedAreaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TreatedArea' in table 'tblObjectInfoBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.TreatedAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RoofArea() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.RoofAreaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoofArea' in table 'tblObjectInfoBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.RoofAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupants() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.OccupantsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Occupants' in table 'tblObjectInfoBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.OccupantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Overheating() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.OverheatingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Overheating' in table 'tblObjectInfoBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.OverheatingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LightingUse() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.LightingUseColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LightingUse' in table 'tblObjectInfoBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.LightingUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IlluminanceRequired() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.IlluminanceRequiredColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IlluminanceRequired' in table 'tblObjectInfoBuilding' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.IlluminanceRequiredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefurbishmentInterval() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.RefurbishmentIntervalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefurbishmentInterval' in table 'tblObjectInfoBuilding' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.RefurbishmentIntervalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FloorAreaSaleValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoBuilding.FloorAreaSaleValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FloorAreaSaleValue' in table 'tblObjectInfoBuilding' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoBuilding.FloorAreaSaleValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoBuilding")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoBuilding"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocationNull()
            Me(Me.tabletblObjectInfoBuilding.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTreatedAreaNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.TreatedAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTreatedAreaNull()
            Me(Me.tabletblObjectInfoBuilding.TreatedAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRoofAreaNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.RoofAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRoofAreaNull()
            Me(Me.tabletblObjectInfoBuilding.RoofAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupantsNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.OccupantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupantsNull()
            Me(Me.tabletblObjectInfoBuilding.OccupantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverheatingNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.OverheatingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverheatingNull()
            Me(Me.tabletblObjectInfoBuilding.OverheatingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLightingUseNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.LightingUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLightingUseNull()
            Me(Me.tabletblObjectInfoBuilding.LightingUseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIlluminanceRequiredNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.IlluminanceRequiredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIlluminanceRequiredNull()
            Me(Me.tabletblObjectInfoBuilding.IlluminanceRequiredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefurbishmentIntervalNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.RefurbishmentIntervalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefurbishmentIntervalNull()
            Me(Me.tabletblObjectInfoBuilding.RefurbishmentIntervalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFloorAreaSaleValueNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoBuilding.FloorAreaSaleValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFloorAreaSaleValueNull()
            Me(Me.tabletblObjectInfoBuilding.FloorAreaSaleValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
