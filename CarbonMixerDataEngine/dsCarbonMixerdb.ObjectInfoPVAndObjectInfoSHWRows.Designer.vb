Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblObjectInfoPVRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationMarNull()
            Me(Me.tabletblObjectInfoPV.VariationMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationAprNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationAprNull()
            Me(Me.tabletblObjectInfoPV.VariationAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationMayNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationMayNull()
            Me(Me.tabletblObjectInfoPV.VariationMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationJunNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationJunNull()
            Me(Me.tabletblObjectInfoPV.VariationJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationJulNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationJulNull()
            Me(Me.tabletblObjectInfoPV.VariationJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationAugNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationAugNull()
            Me(Me.tabletblObjectInfoPV.VariationAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationSepNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationSepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationSepNull()
            Me(Me.tabletblObjectInfoPV.VariationSepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationOctNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationOctNull()
            Me(Me.tabletblObjectInfoPV.VariationOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationNovNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationNovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationNovNull()
            Me(Me.tabletblObjectInfoPV.VariationNovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationDecNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationDecNull()
            Me(Me.tabletblObjectInfoPV.VariationDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCalculateVariationsNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.CalculateVariationsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCalculateVariationsNull()
            Me(Me.tabletblObjectInfoPV.CalculateVariationsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblObjectInfoSHWRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblObjectInfoSHW As tblObjectInfoSHWDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblObjectInfoSHW = CType(Me.Table,tblObjectInfoSHWDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblObjectInfoSHW.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Location() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WaterTemp() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.WaterTempColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WaterTemp' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.WaterTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DailyUsage() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.DailyUsageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DailyUsage' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.DailyUsageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orientation() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.OrientationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orientation' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.OrientationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inclination() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.InclinationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inclination' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.InclinationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.AreaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Area' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApertureProportion() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.ApertureProportionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ApertureProportion' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.ApertureProportionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZeroLossEfficiency() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.ZeroLossEfficiencyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZeroLossEfficiency' in table 'tblObjectInfoSHW' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.ZeroLossEfficiencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeatLossCoefficient() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.HeatLossCoefficientColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeatLossCoefficient' in table 'tblObjectInfoSHW' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.HeatLossCoefficientColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalStorage() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.TotalStorageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalStorage' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.TotalStorageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SolarDedicatedStorageProportion() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.SolarDedicatedStorageProportionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SolarDedicatedStorageProportion' in table 'tblObjectInfoSH"& _ 
                            "W' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.SolarDedicatedStorageProportionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnnualSolarRadiation() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.AnnualSolarRadiationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualSolarRadiation' in table 'tblObjectInfoSHW' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.AnnualSolarRadiationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LookUpRadiation() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.LookUpRadiationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LookUpRadiation' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.LookUpRadiationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Overshading() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.OvershadingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Overshading' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.OvershadingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AvailableRadiation() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.AvailableRadiationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvailableRadiation' in table 'tblObjectInfoSHW' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.AvailableRadiationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsageType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.UsageTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UsageType' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.UsageTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsageParameter() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.UsageParameterColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UsageParameter' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.UsageParameterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Usage() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.UsageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Usage' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.UsageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationJan() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationJanColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationJan' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationFeb() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationFebColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationFeb' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationMar() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationMarColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationMar' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationApr() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationAprColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationApr' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationMay() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationMayColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationMay' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationJun() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationJunColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationJun' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationJul() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationJulColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationJul' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationJulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationAug() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationAugColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationAug' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationAugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationSep() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationSepColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationSep' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationSepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationOct() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationOctColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationOct' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationOctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationNov() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationNovColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationNov' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationNovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationDec() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.VariationDecColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationDec' in table 'tblObjectInfoSHW' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.VariationDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CalculateVariations() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoSHW.CalculateVariationsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CalculateVariations' in table 'tblObjectInfoSHW' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoSHW.CalculateVariationsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoSHW")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoSHW"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocationNull()
            Me(Me.tabletblObjectInfoSHW.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWaterTempNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.WaterTempColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWaterTempNull()
            Me(Me.tabletblObjectInfoSHW.WaterTempColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDailyUsageNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.DailyUsageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDailyUsageNull()
            Me(Me.tabletblObjectInfoSHW.DailyUsageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrientationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.OrientationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrientationNull()
            Me(Me.tabletblObjectInfoSHW.OrientationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInclinationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.InclinationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInclinationNull()
            Me(Me.tabletblObjectInfoSHW.InclinationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoSHW.AreaColumn)
        End Function
        
    End Class
    
End Class
