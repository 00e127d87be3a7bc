Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblCmBuildingRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StoreyHeight() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.StoreyHeightColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StoreyHeight' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.StoreyHeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NorthWallExposed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.NorthWallExposedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NorthWallExposed' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.NorthWallExposedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EastWallExposed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.EastWallExposedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EastWallExposed' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.EastWallExposedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SouthWallExposed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.SouthWallExposedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SouthWallExposed' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.SouthWallExposedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WestWallExposed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.WestWallExposedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WestWallExposed' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.WestWallExposedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RoofExposed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.RoofExposedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoofExposed' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.RoofExposedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FloorExposed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.FloorExposedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FloorExposed' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.FloorExposedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GlazingType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.GlazingTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GlazingType' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.GlazingTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NorthGlazingRatio() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.NorthGlazingRatioColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NorthGlazingRatio' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.NorthGlazingRatioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EastGlazingRatio() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.EastGlazingRatioColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EastGlazingRatio' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.EastGlazingRatioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SouthGlazingRatio() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.SouthGlazingRatioColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SouthGlazingRatio' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.SouthGlazingRatioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WestGlazingRatio() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.WestGlazingRatioColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WestGlazingRatio' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.WestGlazingRatioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WallsUValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.WallsUValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WallsUValue' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.WallsUValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RoofUValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.RoofUValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoofUValue' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.RoofUValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FloorUValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.FloorUValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FloorUValue' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.FloorUValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoorsUValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.DoorsUValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DoorsUValue' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.DoorsUValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThermalBridgingExcellent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.ThermalBridgingExcellentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThermalBridgingExcellent' in table 'tblCmBuilding' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.ThermalBridgingExcellentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AirChanges() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.AirChangesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AirChanges' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.AirChangesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncludeApplianceLoads() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.IncludeApplianceLoadsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncludeApplianceLoads' in table 'tblCmBuilding' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.IncludeApplianceLoadsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CylinderInsulationThickness() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.CylinderInsulationThicknessColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CylinderInsulationThickness' in table 'tblCmBuilding' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.CylinderInsulationThicknessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CylinderInsulationType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.CylinderInsulationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CylinderInsulationType' in table 'tblCmBuilding' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.CylinderInsulationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HotWaterSystem() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.HotWaterSystemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HotWaterSystem' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.HotWaterSystemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UseAdvancedLightingAlgorithm() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.UseAdvancedLightingAlgorithmColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UseAdvancedLightingAlgorithm' in table 'tblCmBuilding' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.UseAdvancedLightingAlgorithmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrimaryLightingSystem() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.PrimaryLightingSystemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrimaryLightingSystem' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.PrimaryLightingSystemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondaryLightingSystem() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.SecondaryLightingSystemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecondaryLightingSystem' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.SecondaryLightingSystemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PercentagePrimaryLighting() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.PercentagePrimaryLightingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PercentagePrimaryLighting' in table 'tblCmBuilding' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.PercentagePrimaryLightingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WallsInsulationType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.WallsInsulationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WallsInsulationType' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.WallsInsulationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FloorInsulationType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.FloorInsulationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FloorInsulationType' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.FloorInsulationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RoofInsulationType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.RoofInsulationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RoofInsulationType' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.RoofInsulationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AvgLuxLevel() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.AvgLuxLevelColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvgLuxLevel' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.AvgLuxLevelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AvgHoursPerDayLightsOn() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.AvgHoursPerDayLightsOnColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvgHoursPerDayLightsOn' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.AvgHoursPerDayLightsOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostOfLostFloorArea() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblCmBuilding.CostOfLostFloorAreaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostOfLostFloorArea' in table 'tblCmBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblCmBuilding.CostOfLostFloorAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabletblCmBuilding.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLengthNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.LengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLengthNull()
            Me(Me.tabletblCmBuilding.LengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.WidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWidthNull()
            Me(Me.tabletblCmBuilding.WidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStoreysNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.StoreysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStoreysNull()
            Me(Me.tabletblCmBuilding.StoreysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStoreyHeightNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.StoreyHeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStoreyHeightNull()
            Me(Me.tabletblCmBuilding.StoreyHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNorthWallExposedNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.NorthWallExposedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNorthWallExposedNull()
            Me(Me.tabletblCmBuilding.NorthWallExposedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEastWallExposedNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.EastWallExposedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEastWallExposedNull()
            Me(Me.tabletblCmBuilding.EastWallExposedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSouthWallExposedNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.SouthWallExposedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSouthWallExposedNull()
            Me(Me.tabletblCmBuilding.SouthWallExposedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWestWallExposedNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.WestWallExposedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWestWallExposedNull()
            Me(Me.tabletblCmBuilding.WestWallExposedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRoofExposedNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.RoofExposedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRoofExposedNull()
            Me(Me.tabletblCmBuilding.RoofExposedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFloorExposedNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.FloorExposedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFloorExposedNull()
            Me(Me.tabletblCmBuilding.FloorExposedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGlazingTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.GlazingTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGlazingTypeNull()
            Me(Me.tabletblCmBuilding.GlazingTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNorthGlazingRatioNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.NorthGlazingRatioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNorthGlazingRatioNull()
            Me(Me.tabletblCmBuilding.NorthGlazingRatioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEastGlazingRatioNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.EastGlazingRatioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEastGlazingRatioNull()
            Me(Me.tabletblCmBuilding.EastGlazingRatioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSouthGlazingRatioNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.SouthGlazingRatioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSouthGlazingRatioNull()
            Me(Me.tabletblCmBuilding.SouthGlazingRatioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWestGlazingRatioNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.WestGlazingRatioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWestGlazingRatioNull()
            Me(Me.tabletblCmBuilding.WestGlazingRatioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWallsUValueNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.WallsUValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWallsUValueNull()
            Me(Me.tabletblCmBuilding.WallsUValueColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
