' Estimates a small wind turbine's yearly and monthly energy yield from rotor size, extraction
' efficiency, hub wind speed, a shelter factor and a seasonal pattern. It also moves those
' settings between a wind-info row and an energy object's first profile in the clsCmData dataset.
' Load must run first: it reads the row, binds _profile to the object's first profile and
' calculates the profile. After that, every input setter except EnergyObjectName rewrites the
' twelve monthly values in _profile through CalculateProfile. Before that, the two lookup helpers
' may replace efficiency or shelter adjustment from tables. Save writes Power, the row fields and
' a copy of _profile back.
Imports CarbonMixerDataEngine

Public Class SimpleWindTurbineCalculator

#Region "Private variables"
    ''' <summary>
    ''' Used only by Power, so the rating ignores the site wind settings.
    ''' </summary>
    Private Shared ReadOnly RatedWindSpeed As Double = 12 ' m/s
    Private _energyObjectName As String
    Private _diameter As Double = 7 ' m
    Private _sweptarea As Double = 38.48 ' m^2
    Private _efficiency As Double = 0.24
    ''' <summary>
    ''' When True, the Diameter and LookupEfficiency setters overwrite _efficiency from the diameter
    ''' bands; when False, a value set through ExtractionEfficiency is kept.
    ''' </summary>
    Private _efficiencyLookedUp As Boolean = True
    Private _averageHubWindSpeed As Double = 5 'm/s
    Private _hubHeight As Double = 10 ' m
    Private _terrainType As TerrainTypes = TerrainTypes.Rural
    ''' <summary>
    ''' Starts at 0 until Load, ShelterAdjustment or a lookup sets it, so AdjustedWindSpeed and
    ''' Output are 0 before then.
    ''' </summary>
    Private _shelterAdjustment As Double
    ''' <summary>
    ''' Load does not read this flag from the row and writeTo does not store it, so it keeps its
    ''' current value across both. When True, the HubHeight, TerrainType and LookupShelterAdjustment
    ''' setters replace _shelterAdjustment from the table.
    ''' </summary>
    Private _shelterAdjustmentLookedUp As Boolean = True
    ''' <summary>
    ''' Only copied between the row and the object; the AdjustedWindSpeed property computes its own
    ''' value without reading this field.
    ''' </summary>
    Private _adjustedWindSpeed As Double = 4.9 ' m/s
    Private _variationType As VariationTypes = VariationTypes.WinterWind

    ''' <summary>
    ''' Rows are hub-height bands (below 2, then from 2, 4, 5, 6, 7, 10 and 12 up). Columns run
    ''' Urban, Suburban, Rural, because the column index is 2 minus the TerrainTypes value.
    ''' </summary>
    Private shelterAdjustmentLookupTable(,) As Double = _
        {{0.28, 0.39, 0.82}, _
        {0.4, 0.53, 0.86}, _
        {0.48, 0.61, 0.89}, _
        {0.51, 0.64, 0.91}, _
        {0.53, 0.67, 0.93}, _
        {0.54, 0.67, 0.94}, _
        {0.56, 0.67, 0.98}, _
        {0.56, 0.67, 1}}

    Public Enum TerrainTypes
        Rural
        Suburban
        Urban
    End Enum

    Public Enum VariationTypes
        Neutral
        SummerWind
        WinterWind
    End Enum
#End Region


#Region "profile for output"
    Private _profile As Profile
    ''' <summary>
    ''' _energyObjectName must be set first, since both finders key on it. Stored efficiency and
    ''' shelter adjustment are used as saved, because no lookup runs here. A TerrainType or
    ''' SeasonalVariation string matching none of the names leaves the current enum value.
    ''' </summary>
    Public Sub Load(ByVal cmData As clsCmData)
        Dim windInfoRow As dsCarbonMixerdb.tblObjectInfoWindRow = findWindInfoRow(cmData)
        Dim loadedEnergyObject As EnergyObject = findEnergyObject(cmData)
        ' CalculateProfile writes into this profile, so the setters depend on this assignment
        ' having been made.
        _profile = loadedEnergyObject.Profiles()(0)
        _diameter = windInfoRow.Diameter
        _sweptarea = windInfoRow.SweptArea
        _efficiency = windInfoRow.Efficiency
        _efficiencyLookedUp = windInfoRow.EfficiencyLookedUp
        _averageHubWindSpeed = windInfoRow.HubWindSpeed
        _hubHeight = windInfoRow.HubHeight
        If windInfoRow.TerrainType = "Rural" Then Me._terrainType = SimpleWindTurbineCalculator.TerrainTypes.Rural
        If windInfoRow.TerrainType = "Suburban" Then Me._terrainType = SimpleWindTurbineCalculator.TerrainTypes.Suburban
        If windInfoRow.TerrainType = "Urban" Then Me._terrainType = SimpleWindTurbineCalculator.TerrainTypes.Urban
        _shelterAdjustment = windInfoRow.ShelterAdjustment
        _adjustedWindSpeed = windInfoRow.AdjustedWindSpeed
        If windInfoRow.SeasonalVariation = "Neutral" Then Me._variationType = SimpleWindTurbineCalculator.VariationTypes.Neutral
        If windInfoRow.SeasonalVariation = "SummerWind" Then Me._variationType = SimpleWindTurbineCalculator.VariationTypes.SummerWind
        If windInfoRow.SeasonalVariation = "WinterWind" Then Me._variationType = SimpleWindTurbineCalculator.VariationTypes.WinterWind
        CalculateProfile()
    End Sub

    ''' <summary>
    ''' Power comes from the rated speed, not the site wind; the monthly values copied over are the
    ''' ones last computed into _profile.
    ''' </summary>
    Public Sub Save(ByVal cmData As clsCmData)
        Dim windInfoRow As dsCarbonMixerdb.tblObjectInfoWindRow = findWindInfoRow(cmData)
        findEnergyObject(cmData).Power = Power
        writeTo(windInfoRow)

        Dim foundEnergyObject As EnergyObject = findEnergyObject(cmData)
        copyProfile(_profile, foundEnergyObject.Profiles()(0))
    End Sub

    Private Sub copyProfile(ByVal source As Profile, ByVal sink As Profile)
        sink.Jan = source.Jan
        sink.Feb = source.Feb
        sink.Mar = source.Mar
        sink.Apr = source.Apr
        sink.May = source.May
        sink.Jun = source.Jun
        sink.Jul = source.Jul
        sink.Aug = source.Aug
        sink.Sep = source.Sep
        sink.Oct = source.Oct
        sink.Nov = source.Nov
        sink.Dec = source.Dec
    End Sub

    Private Function findEnergyObject(ByVal cmData As clsCmData) As EnergyObject
        Return EnergyObject.fromDataRow(cmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(EnergyObjectName))
    End Function

    Private Function findWindInfoRow(ByVal cmData As clsCmData) As dsCarbonMixerdb.tblObjectInfoWindRow
        Return cmData.dsCarbonMixer.tblObjectInfoWind.FindByEnergyObjectName(_energyObjectName)
    End Function
#End Region

    Public Property EnergyObjectName() As String
        Get
            Return _energyObjectName
        End Get
        Set(ByVal Value As String)
            _energyObjectName = Value
        End Set
    End Property

    ''' <summary>
    ''' Enum values are written as the same names Load parses, so a row written here reads back to
    ''' the same settings.
    ''' </summary>
    Public Sub writeTo(ByVal row As dsCarbonMixerdb.tblObjectInfoWindRow)
        row.EnergyObjectName = _energyObjectName
        row.Diameter = _diameter
        row.SweptArea = _sweptarea
        row.Efficiency = _efficiency
        row.EfficiencyLookedUp = _efficiencyLookedUp
        row.HubWindSpeed = _averageHubWindSpeed
        row.HubHeight = _hubHeight
        If _terrainType = TerrainTypes.Rural Then row.TerrainType = "Rural"
        If _terrainType = TerrainTypes.Suburban Then row.TerrainType = "Suburban"
        If _terrainType = TerrainTypes.Urban Then row.TerrainType = "Urban"
        row.ShelterAdjustment = _shelterAdjustment
        row.AdjustedWindSpeed = _adjustedWindSpeed
        If _variationType = VariationTypes.Neutral Then row.SeasonalVariation = "Neutral"
        If _variationType = VariationTypes.SummerWind Then row.SeasonalVariation = "SummerWind"
        If _variationType = VariationTypes.WinterWind Then row.SeasonalVariation = "WinterWind"
    End Sub

    Public ReadOnly Property Power() As Double
        Get
            ' With the defaults (efficiency 0.24, area 38.48): 0.001 × 0.24 × 38.48 × 0.6125 × 12³
            ' ≈ 9.77.
            Return 0.001 * _efficiency * _sweptarea * 0.6125 * RatedWindSpeed ^ 3
        End Get
    End Property

    Public Property Diameter() As Double

        Get
            Return _diameter
        End Get

        Set(ByVal Value As Double)
            _diameter = Value

            ' Calculate area from diameter
            _sweptarea = Math.PI * ((_diameter * 0.5) ^ 2)

            ' Efficiency bands depend on diameter, so efficiency is refreshed before the profile
            ' is recomputed.
            LookupEfficiencyIfNeeded()
            CalculateProfile()
        End Set
    End Property

    Public Property SweptArea() As Double

        Get
            Return _sweptarea
        End Get

        Set(ByVal Value As Double)
            _sweptarea = Value

            ' Calculate diameter from area
            _diameter = 2 * Math.Sqrt(_sweptarea / Math.PI)

            CalculateProfile()
        End Set
    End Property

    Public Property LookupEfficiency() As Boolean
        Get
            Return _efficiencyLookedUp
        End Get
        Set(ByVal Value As Boolean)
            _efficiencyLookedUp = Value

            ' Turning the flag on applies the diameter band at once; turning it off keeps the last
            ' efficiency.
            LookupEfficiencyIfNeeded()
            CalculateProfile()
        End Set
    End Property

    Public Property ExtractionEfficiency() As Double
        Get
            Return _efficiency
        End Get
        Set(ByVal Value As Double)
            _efficiency = Value

            CalculateProfile()
        End Set
    End Property

    Public Property AverageHubWindSpeed() As Double
        Get
            Return _averageHubWindSpeed
        End Get
        Set(ByVal Value As Double)
            _averageHubWindSpeed = Value

            CalculateProfile()
        End Set
    End Property

    Public Property HubHeight() As Double
        Get
            Return _hubHeight
        End Get
        Set(ByVal Value As Double)
            _hubHeight = Value

            ' Hub height picks the table row, so the adjustment is refreshed before the profile.
            LookupShelterAdjustmentIfNeeded()
            CalculateProfile()
        End Set
    End Property

    Public Property TerrainType() As TerrainTypes
        Get
            Return _terrainType
        End Get
        Set(ByVal Value As TerrainTypes)
            _terrainType = Value

            LookupShelterAdjustmentIfNeeded()
            CalculateProfile()
        End Set
    End Property

    Public Property ShelterAdjustment() As Double
        Get
            Return _shelterAdjustment
        End Get
        Set(ByVal Value As Double)
            _shelterAdjustment = Value
            CalculateProfile()
        End Set
    End Property

    Public Property LookupShelterAdjustment() As Boolean
        Get
            Return _shelterAdjustmentLookedUp
        End Get
        Set(ByVal Value As Boolean)
            _shelterAdjustmentLookedUp = Value
            LookupShelterAdjustmentIfNeeded()
            CalculateProfile()
        End Set
    End Property

    Private Sub LookupShelterAdjustmentIfNeeded()
        If Not _shelterAdjustmentLookedUp Then Exit Sub

        ' Look the value up in a table
        Dim terrainIndex As Integer = 2 - _terrainType

        ' Each later test overrides the earlier ones, so the last threshold passed wins: a 10 m
        ' hub gives row 6 and a 1.5 m hub row 0. Rural at 10 m yields 0.98, and 5 × 0.98 = 4.9.
        Dim hubHeightIndex As Integer = 0
        If HubHeight >= 2 Then hubHeightIndex = 1
        If HubHeight >= 4 Then hubHeightIndex = 2
        If HubHeight >= 5 Then hubHeightIndex = 3
        If HubHeight >= 6 Then hubHeightIndex = 4
        If HubHeight >= 7 Then hubHeightIndex = 5
        If HubHeight >= 10 Then hubHeightIndex = 6
        If HubHeight >= 12 Then hubHeightIndex = 7

        _shelterAdjustment = shelterAdjustmentLookupTable(hubHeightIndex, terrainIndex)
    End Sub

    Private Sub LookupEfficiencyIfNeeded()
        If Not _efficiencyLookedUp Then Exit Sub

        ' Look the value up in a table
        _efficiency = 0.24
        If _diameter >= 3 Then _efficiency = 0.3
        If _diameter >= 15 Then _efficiency = 0.33
    End Sub

    Public Property VariationType() As VariationTypes
        Get
            Return _variationType
        End Get
        Set(ByVal Value As VariationTypes)
            _variationType = Value

            CalculateProfile()
        End Set
    End Property

    Public Function GetVariation(ByVal monthIndex As Integer) As Double
        If _variationType = VariationTypes.Neutral Then Return 1
        ' A cosine of amplitude 0.2 with a half-month offset: month 0 gives 0.2 × cos 15° ≈ 0.193
        ' and month 6 ≈ −0.193. The twelve terms cancel, so the monthly profile still sums to the
        ' annual total.
        Dim seasonalAdjustment As Double = 0.2 * Math.Cos((monthIndex + 0.5) * 2 * Math.PI / 12)
        ' WinterWind subtracts, giving about 0.807 for month 0 and 1.193 for month 6; SummerWind
        ' gives the mirror image.
        If _variationType = VariationTypes.WinterWind Then
            Return 1 - seasonalAdjustment
        Else
            Return 1 + seasonalAdjustment
        End If
    End Function

    Public ReadOnly Property AdjustedWindSpeed() As Double
        Get
            Return _averageHubWindSpeed * _shelterAdjustment
        End Get
    End Property

    Public ReadOnly Property Output() As Double
        Get
            ' The speed is cubed, so a 10% lower speed cuts output by about 27%. With the defaults
            ' after a rural 10 m lookup: 0.24 × 38.48 × 0.6125 × 4.9³ × 1.9 × 8766 × 0.001 ≈
            ' 11084.
            Return _efficiency * _sweptarea * 0.6125 * _
                AdjustedWindSpeed ^ 3 * 1.9 * 8766 * 0.001
        End Get
    End Property

    Public ReadOnly Property OutputPerM2() As Double
        Get
            ' A zero area gives NaN, because Output is then 0 too; Double division raises no
            ' error.
            Return Output / SweptArea
        End Get
    End Property

    Public Sub writeProfile(ByVal targetProfile As Profile)

        ' Calculate totals for profile
        Dim year As Double = Output / 1000
        Dim month As Double = year / 12

        ' Write out annual profile
        targetProfile.Jan = month * GetVariation(0)
        targetProfile.Feb = month * GetVariation(1)
        targetProfile.Mar = month * GetVariation(2)
        targetProfile.Apr = month * GetVariation(3)
        targetProfile.May = month * GetVariation(4)
        targetProfile.Jun = month * GetVariation(5)
        targetProfile.Jul = month * GetVariation(6)
        targetProfile.Aug = month * GetVariation(7)
        targetProfile.Sep = month * GetVariation(8)
        targetProfile.Oct = month * GetVariation(9)
        targetProfile.Nov = month * GetVariation(10)
        targetProfile.Dec = month * GetVariation(11)
    End Sub

    Private Sub CalculateProfile()
        writeProfile(_profile)
    End Sub

End Class
