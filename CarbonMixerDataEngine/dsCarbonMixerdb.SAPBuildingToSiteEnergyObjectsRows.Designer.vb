Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblSAPBuildingRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHotWaterDemandKwhNull()
            Me(Me.tabletblSAPBuilding.HotWaterDemandKwhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPumpsAndFansDemandKwhNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.PumpsAndFansDemandKwhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPumpsAndFansDemandKwhNull()
            Me(Me.tabletblSAPBuilding.PumpsAndFansDemandKwhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLightingDemandKwhNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.LightingDemandKwhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLightingDemandKwhNull()
            Me(Me.tabletblSAPBuilding.LightingDemandKwhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsIncludeAppliancesNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.IsIncludeAppliancesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsIncludeAppliancesNull()
            Me(Me.tabletblSAPBuilding.IsIncludeAppliancesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeatLossParameterNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.HeatLossParameterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeatLossParameterNull()
            Me(Me.tabletblSAPBuilding.HeatLossParameterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTERNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.TERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTERNull()
            Me(Me.tabletblSAPBuilding.TERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsGasAvailableNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.IsGasAvailableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsGasAvailableNull()
            Me(Me.tabletblSAPBuilding.IsGasAvailableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMainSpaceHeatingFuelNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.MainSpaceHeatingFuelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMainSpaceHeatingFuelNull()
            Me(Me.tabletblSAPBuilding.MainSpaceHeatingFuelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInternalGainsWNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.InternalGainsWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInternalGainsWNull()
            Me(Me.tabletblSAPBuilding.InternalGainsWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSolarGainsWNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.SolarGainsWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSolarGainsWNull()
            Me(Me.tabletblSAPBuilding.SolarGainsWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUtilisationFactorNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.UtilisationFactorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUtilisationFactorNull()
            Me(Me.tabletblSAPBuilding.UtilisationFactorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVentilationWKNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.VentilationWKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVentilationWKNull()
            Me(Me.tabletblSAPBuilding.VentilationWKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFabricLossWKNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.FabricLossWKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFabricLossWKNull()
            Me(Me.tabletblSAPBuilding.FabricLossWKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThermalBridgesWKNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.ThermalBridgesWKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThermalBridgesWKNull()
            Me(Me.tabletblSAPBuilding.ThermalBridgesWKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSapYearNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.SapYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSapYearNull()
            Me(Me.tabletblSAPBuilding.SapYearColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblSiteRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSite As tblSiteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSite = CType(Me.Table,tblSiteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteID() As Integer
            Get
                Return CType(Me(Me.tabletblSite.SiteIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblSite.SiteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.SiteNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteName' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.SiteNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Order() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.OrderColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Order' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.OrderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FuelTable() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.FuelTableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FuelTable' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.FuelTableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Baseline() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.BaselineColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Baseline' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.BaselineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaselineName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.BaselineNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaselineName' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.BaselineNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentSite() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.CurrentSiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentSite' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.CurrentSiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScenarioDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.ScenarioDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScenarioDescription' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.ScenarioDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncentivesTable() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.IncentivesTableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncentivesTable' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.IncentivesTableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuildDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.BuildDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuildDate' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.BuildDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentSiteEnergyObjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.CurrentSiteEnergyObjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentSiteEnergyObjectName' in table 'tblSite' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.CurrentSiteEnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Creator() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSite.CreatorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Creator' in table 'tblSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSite.CreatorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblFuelTablesRow() As tblFuelTablesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblFuelTablestblSite")),tblFuelTablesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblFuelTablestblSite"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteNameNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.SiteNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteNameNull()
            Me(Me.tabletblSite.SiteNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrderNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.OrderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrderNull()
            Me(Me.tabletblSite.OrderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFuelTableNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.FuelTableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFuelTableNull()
            Me(Me.tabletblSite.FuelTableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaselineNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.BaselineColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaselineNull()
            Me(Me.tabletblSite.BaselineColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaselineNameNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.BaselineNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaselineNameNull()
            Me(Me.tabletblSite.BaselineNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentSiteNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.CurrentSiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentSiteNull()
            Me(Me.tabletblSite.CurrentSiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScenarioDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.ScenarioDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScenarioDescriptionNull()
            Me(Me.tabletblSite.ScenarioDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncentivesTableNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.IncentivesTableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncentivesTableNull()
            Me(Me.tabletblSite.IncentivesTableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuildDateNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.BuildDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuildDateNull()
            Me(Me.tabletblSite.BuildDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentSiteEnergyObjectNameNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.CurrentSiteEnergyObjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentSiteEnergyObjectNameNull()
            Me(Me.tabletblSite.CurrentSiteEnergyObjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreatorNull() As Boolean
            Return Me.IsNull(Me.tabletblSite.CreatorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreatorNull()
            Me(Me.tabletblSite.CreatorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblSiteEnergyObjectsRows() As tblSiteEnergyObjectsRow()
            If (Me.Table.ChildRelations("tblSitetblSiteEnergyObjects") Is Nothing) Then
                Return New tblSiteEnergyObjectsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblSitetblSiteEnergyObjects")),tblSiteEnergyObjectsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblSiteEnergyObjectsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSiteEnergyObjects As tblSiteEnergyObjectsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSiteEnergyObjects = CType(Me.Table,tblSiteEnergyObjectsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteEnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblSiteEnergyObjects.SiteEnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.SiteEnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteEnergyObjectID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.SiteEnergyObjectIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteEnergyObjectID' in table 'tblSiteEnergyObjects' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.SiteEnergyObjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.EnergyObjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectName' in table 'tblSiteEnergyObjects' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.EnergyObjectTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectType' in table 'tblSiteEnergyObjects' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.EnergyObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.QuantityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Priority() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.PriorityColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Priority' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.PriorityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Load() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.LoadColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Load' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.LoadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.SiteIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteID' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.SiteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property xPos() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.xPosColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'xPos' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.xPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property yPos() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.yPosColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'yPos' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.yPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zPos() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSiteEnergyObjects.zPosColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zPos' in table 'tblSiteEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSiteEnergyObjects.zPosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblSiteEnergyObjects")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblSiteEnergyObjects"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblSiteRow() As tblSiteRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblSitetblSiteEnergyObjects")),tblSiteRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblSitetblSiteEnergyObjects"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteEnergyObjectIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSiteEnergyObjects.SiteEnergyObjectIDColumn)
        End Function
        
    End Class
    
End Class
