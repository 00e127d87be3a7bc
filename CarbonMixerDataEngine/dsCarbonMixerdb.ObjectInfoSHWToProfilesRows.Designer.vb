Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblObjectInfoSHWRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAreaNull()
            Me(Me.tabletblObjectInfoSHW.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApertureProportionNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.ApertureProportionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApertureProportionNull()
            Me(Me.tabletblObjectInfoSHW.ApertureProportionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZeroLossEfficiencyNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.ZeroLossEfficiencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZeroLossEfficiencyNull()
            Me(Me.tabletblObjectInfoSHW.ZeroLossEfficiencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeatLossCoefficientNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.HeatLossCoefficientColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeatLossCoefficientNull()
            Me(Me.tabletblObjectInfoSHW.HeatLossCoefficientColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalStorageNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.TotalStorageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalStorageNull()
            Me(Me.tabletblObjectInfoSHW.TotalStorageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSolarDedicatedStorageProportionNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.SolarDedicatedStorageProportionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSolarDedicatedStorageProportionNull()
            Me(Me.tabletblObjectInfoSHW.SolarDedicatedStorageProportionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnnualSolarRadiationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.AnnualSolarRadiationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnnualSolarRadiationNull()
            Me(Me.tabletblObjectInfoSHW.AnnualSolarRadiationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLookUpRadiationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.LookUpRadiationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLookUpRadiationNull()
            Me(Me.tabletblObjectInfoSHW.LookUpRadiationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOvershadingNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.OvershadingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOvershadingNull()
            Me(Me.tabletblObjectInfoSHW.OvershadingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAvailableRadiationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.AvailableRadiationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAvailableRadiationNull()
            Me(Me.tabletblObjectInfoSHW.AvailableRadiationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsageTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.UsageTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsageTypeNull()
            Me(Me.tabletblObjectInfoSHW.UsageTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsageParameterNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.UsageParameterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsageParameterNull()
            Me(Me.tabletblObjectInfoSHW.UsageParameterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsageNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.UsageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsageNull()
            Me(Me.tabletblObjectInfoSHW.UsageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationJanNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationJanNull()
            Me(Me.tabletblObjectInfoSHW.VariationJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationFebNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationFebNull()
            Me(Me.tabletblObjectInfoSHW.VariationFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationMarNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationMarNull()
            Me(Me.tabletblObjectInfoSHW.VariationMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationAprNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationAprNull()
            Me(Me.tabletblObjectInfoSHW.VariationAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationMayNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationMayNull()
            Me(Me.tabletblObjectInfoSHW.VariationMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationJunNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationJunNull()
            Me(Me.tabletblObjectInfoSHW.VariationJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationJulNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationJulNull()
            Me(Me.tabletblObjectInfoSHW.VariationJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationAugNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationAugNull()
            Me(Me.tabletblObjectInfoSHW.VariationAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationSepNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationSepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationSepNull()
            Me(Me.tabletblObjectInfoSHW.VariationSepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationOctNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationOctNull()
            Me(Me.tabletblObjectInfoSHW.VariationOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationNovNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationNovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationNovNull()
            Me(Me.tabletblObjectInfoSHW.VariationNovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationDecNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.VariationDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationDecNull()
            Me(Me.tabletblObjectInfoSHW.VariationDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCalculateVariationsNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.CalculateVariationsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCalculateVariationsNull()
            Me(Me.tabletblObjectInfoSHW.CalculateVariationsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblObjectInfoWindRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblObjectInfoWind As tblObjectInfoWindDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblObjectInfoWind = CType(Me.Table,tblObjectInfoWindDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblObjectInfoWind.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Location() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'tblObjectInfoWind' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diameter() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.DiameterColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diameter' in table 'tblObjectInfoWind' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.DiameterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SweptArea() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.SweptAreaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SweptArea' in table 'tblObjectInfoWind' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.SweptAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Efficiency() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.EfficiencyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Efficiency' in table 'tblObjectInfoWind' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.EfficiencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EfficiencyLookedUp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.EfficiencyLookedUpColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EfficiencyLookedUp' in table 'tblObjectInfoWind' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.EfficiencyLookedUpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HubWindSpeed() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.HubWindSpeedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HubWindSpeed' in table 'tblObjectInfoWind' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.HubWindSpeedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HubHeight() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.HubHeightColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HubHeight' in table 'tblObjectInfoWind' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.HubHeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TerrainType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.TerrainTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TerrainType' in table 'tblObjectInfoWind' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.TerrainTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShelterAdjustment() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.ShelterAdjustmentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShelterAdjustment' in table 'tblObjectInfoWind' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.ShelterAdjustmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShelterAdjustmentLookedUp() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.ShelterAdjustmentLookedUpColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShelterAdjustmentLookedUp' in table 'tblObjectInfoWind' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.ShelterAdjustmentLookedUpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdjustedWindSpeed() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.AdjustedWindSpeedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedWindSpeed' in table 'tblObjectInfoWind' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.AdjustedWindSpeedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SeasonalVariation() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoWind.SeasonalVariationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SeasonalVariation' in table 'tblObjectInfoWind' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoWind.SeasonalVariationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoWind")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoWind"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocationNull()
            Me(Me.tabletblObjectInfoWind.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiameterNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.DiameterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiameterNull()
            Me(Me.tabletblObjectInfoWind.DiameterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSweptAreaNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.SweptAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSweptAreaNull()
            Me(Me.tabletblObjectInfoWind.SweptAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEfficiencyNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.EfficiencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEfficiencyNull()
            Me(Me.tabletblObjectInfoWind.EfficiencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEfficiencyLookedUpNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.EfficiencyLookedUpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEfficiencyLookedUpNull()
            Me(Me.tabletblObjectInfoWind.EfficiencyLookedUpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHubWindSpeedNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.HubWindSpeedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHubWindSpeedNull()
            Me(Me.tabletblObjectInfoWind.HubWindSpeedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHubHeightNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.HubHeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHubHeightNull()
            Me(Me.tabletblObjectInfoWind.HubHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTerrainTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.TerrainTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTerrainTypeNull()
            Me(Me.tabletblObjectInfoWind.TerrainTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShelterAdjustmentNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.ShelterAdjustmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShelterAdjustmentNull()
            Me(Me.tabletblObjectInfoWind.ShelterAdjustmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShelterAdjustmentLookedUpNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.ShelterAdjustmentLookedUpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShelterAdjustmentLookedUpNull()
            Me(Me.tabletblObjectInfoWind.ShelterAdjustmentLookedUpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdjustedWindSpeedNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.AdjustedWindSpeedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdjustedWindSpeedNull()
            Me(Me.tabletblObjectInfoWind.AdjustedWindSpeedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeasonalVariationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoWind.SeasonalVariationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeasonalVariationNull()
            Me(Me.tabletblObjectInfoWind.SeasonalVariationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblProfilesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblProfiles As tblProfilesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblProfiles = CType(Me.Table,tblProfilesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProfileID() As Integer
            Get
                Return CType(Me(Me.tabletblProfiles.ProfileIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblProfiles.ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.TypeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypeID' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.TypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Jan() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.JanColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Jan' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.JanColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
