''' <summary>
''' Lighting energy and product costs of a CmBuilding. Glazing is costed by window area,
''' insulation by the area of each element and the thickness its U-value needs, and lighting by
''' the luminaires each system needs for the building's lux level over its share of the floor.
''' Costs of products are per m² (glazing, insulation) or per luminaire (lighting).
''' </summary>
Public Class BuildingCalculator

    ''' <summary>
    ''' kWh a year: the lighting power density over the floor area for the hours the lights are
    ''' on, e.g. 10 W/m² × 100 m² × 1.32 h × 365.25 / 1000 = 482 kWh.
    ''' </summary>
    Public Function EnergyForLighting(ByVal b As CmBuilding) As Double
        Return BuildingCalc.W_m2(b) * b.TFA * b.AvgHoursPerDayLightsOn * 365.25 / 1000
    End Function

    Public Function PurchaseCost(ByVal b As CmBuilding) As Double
        Return PurchaseCostGlazing(b) + PurchaseCostLightingPrimary(b) + PurchaseCostLightingSecondary(b) _
            + PurchaseCostInsulationRoof(b) + PurchaseCostInsulationWalls(b) + PurchaseCostInsulationFloor(b)
    End Function

    ''' <summary>
    ''' Includes fitting the glazing, which has no row of its own in the costs grid.
    ''' </summary>
    Public Function InstallationCost(ByVal b As CmBuilding) As Double
        Return windowArea(b) * b.GetGlazingType.InstallationCost _
            + InstallationCostLightingPrimary(b) + InstallationCostLightingSecondary(b) _
            + InstallationCostInsulationRoof(b) + InstallationCostInsulationWalls(b) + InstallationCostInsulationFloor(b)
    End Function

    Public Function AnnualCostLighting(ByVal b As CmBuilding) As Double
        Return AnnualCostLightingPrimary(b) + AnnualCostLightingSecondary(b)
    End Function

    Public Function PurchaseCostGlazing(ByVal b As CmBuilding) As Double
        Return windowArea(b) * b.GetGlazingType.Cost
    End Function

#Region "lighting"
    Public Function PurchaseCostLightingPrimary(ByVal b As CmBuilding) As Double
        Return primary(b).LuminairesRequired * b.GetPrimaryLightingSystem.PurchaseCost
    End Function

    Public Function PurchaseCostLightingSecondary(ByVal b As CmBuilding) As Double
        Return secondary(b).LuminairesRequired * b.GetSecondaryLightingSystem.PurchaseCost
    End Function

    Public Function InstallationCostLightingPrimary(ByVal b As CmBuilding) As Double
        Return primary(b).LuminairesRequired * b.GetPrimaryLightingSystem.InstallationCost
    End Function

    Public Function InstallationCostLightingSecondary(ByVal b As CmBuilding) As Double
        Return secondary(b).LuminairesRequired * b.GetSecondaryLightingSystem.InstallationCost
    End Function

    ''' <summary>
    ''' The lamps that burn out in a year, at the purchase price.
    ''' </summary>
    Public Function AnnualCostLightingPrimary(ByVal b As CmBuilding) As Double
        Return primary(b).LampReplacementsPerYear * b.GetPrimaryLightingSystem.PurchaseCost
    End Function

    Public Function AnnualCostLightingSecondary(ByVal b As CmBuilding) As Double
        Return secondary(b).LampReplacementsPerYear * b.GetSecondaryLightingSystem.PurchaseCost
    End Function

    ''' <summary>
    ''' The primary system lights PercentagePrimaryLighting of the floor, the secondary the rest.
    ''' </summary>
    Private Function primary(ByVal b As CmBuilding) As LightingAlgorithm
        Return New LightingAlgorithm(b.GetPrimaryLightingSystem, b.TFA * b.PercentagePrimaryLighting / 100, _
                                     b.AvgLuxLevel, b.AvgHoursPerDayLightsOn)
    End Function

    Private Function secondary(ByVal b As CmBuilding) As LightingAlgorithm
        Return New LightingAlgorithm(b.GetSecondaryLightingSystem, b.TFA * (100 - b.PercentagePrimaryLighting) / 100, _
                                     b.AvgLuxLevel, b.AvgHoursPerDayLightsOn)
    End Function
#End Region

#Region "insulation"
    Public Function PurchaseCostInsulationRoof(ByVal b As CmBuilding) As Double
        Return roof(b).PurchaseCost
    End Function

    Public Function PurchaseCostInsulationWalls(ByVal b As CmBuilding) As Double
        Return walls(b).PurchaseCost
    End Function

    Public Function PurchaseCostInsulationFloor(ByVal b As CmBuilding) As Double
        Return floor(b).PurchaseCost
    End Function

    Public Function InstallationCostInsulationRoof(ByVal b As CmBuilding) As Double
        Return roof(b).InstallationCost
    End Function

    ''' <summary>
    ''' Includes the floor area that the wall insulation takes, at CostOfLostFloorArea.
    ''' </summary>
    Public Function InstallationCostInsulationWalls(ByVal b As CmBuilding) As Double
        Return walls(b).InstallationCost
    End Function

    Public Function InstallationCostInsulationFloor(ByVal b As CmBuilding) As Double
        Return floor(b).InstallationCost
    End Function

    ''' <summary>
    ''' Element areas as the SAP calculation takes them: net walls, roof and ground floor. The
    ''' length of wall whose insulation takes floor space is the wall area over the storey height.
    ''' </summary>
    Private Function walls(ByVal b As CmBuilding) As InsulationAlgorithm
        Dim area As Double = b.toSap.HeatLosses.ExposedAreas.AllWalls
        Return New InsulationAlgorithm(b.GetWallsInsulationType, b.WallsUValue, area, area / b.StoreyHeight, b.CostOfLostFloorArea)
    End Function

    Private Function roof(ByVal b As CmBuilding) As InsulationAlgorithm
        Return New InsulationAlgorithm(b.GetRoofInsulationType, b.RoofUValue, b.toSap.HeatLosses.ExposedAreas.Roof, 0, 0)
    End Function

    Private Function floor(ByVal b As CmBuilding) As InsulationAlgorithm
        Return New InsulationAlgorithm(b.GetFloorInsulationType, b.FloorUValue, b.toSap.HeatLosses.ExposedAreas.Ground, 0, 0)
    End Function
#End Region

    Private Function windowArea(ByVal b As CmBuilding) As Double
        Return b.toSap.SolarGains.TotalWindowArea
    End Function
End Class

''' <summary>
''' Lighting power density of a CmBuilding, its primary and secondary systems weighted by
''' PercentagePrimaryLighting: e.g. 3 and 5 W/m² per 100 lux at 40% primary give 4.2.
''' </summary>
Public Module BuildingCalc
    Public Function W_m2_100lux(ByVal b As CmBuilding) As Double
        Dim share As Double = b.PercentagePrimaryLighting / 100
        Return b.GetPrimaryLightingSystem.W_m2_100lux * share + b.GetSecondaryLightingSystem.W_m2_100lux * (1 - share)
    End Function

    ''' <summary>
    ''' At the building's lux level: 4.2 W/m² per 100 lux at 300 lux gives 12.6.
    ''' </summary>
    Public Function W_m2(ByVal b As CmBuilding) As Double
        Return W_m2_100lux(b) * b.AvgLuxLevel / 100
    End Function
End Module

''' <summary>
''' The luminaires of one lighting product that light an area to a lux level (lumen method), and
''' the lamps of them that burn out in a year at the given hours a day.
''' </summary>
Public Class LightingAlgorithm
    Private _lighting As CmLighting
    Private _area As Double
    Private _lux As Double
    Private _hoursPerDay As Double

    Public Sub New(ByVal lighting As CmLighting, ByVal area As Double, ByVal lux As Double, ByVal hoursPerDay As Double)
        _lighting = lighting
        _area = area
        _lux = lux
        _hoursPerDay = hoursPerDay
    End Sub

    ''' <summary>
    ''' Lux × area / (UF × LLF × lamp lumens), rounded up to whole luminaires: 300 lux over 20 m²
    ''' with UF 0.5, LLF 0.8 and 1000 lm lamps gives 15.
    ''' </summary>
    Public Function LuminairesRequired() As Double
        With _lighting
            Return Math.Ceiling(Math.Round(_lux * _area / (.UtilisationFactor * .LightLossFactor * .LampLumens), 6))
        End With
    End Function

    ''' <summary>
    ''' 15 luminaires on 2 hours a day with a lamp life of 1000 hours replace about 11 lamps a year.
    ''' </summary>
    Public Function LampReplacementsPerYear() As Double
        Return LuminairesRequired() * _hoursPerDay * 365.25 / _lighting.Life
    End Function
End Class

''' <summary>
''' The thickness of one insulation product that brings an element down to a U-value, and its
''' cost over the element's area. The product gives two points: thickness T1 (m) for U-value U1
''' at U1Cost a m², and T2 for U2 at U2Cost. Thermal resistance (1/U) grows in step with the
''' thickness, and the cost a m² is taken along the line through the two points.
''' </summary>
Public Class InsulationAlgorithm
    Private _insulation As CmInsulation
    Private _uValue As Double
    Private _area As Double
    Private _lengthOfWall As Double
    Private _costOfLostFloorArea As Double

    ''' <summary>
    ''' lengthOfWall is the length of wall (over all storeys) whose inner insulation takes floor
    ''' space, priced at costOfLostFloorArea a m²; 0 for elements that take none.
    ''' </summary>
    Public Sub New(ByVal insulation As CmInsulation, ByVal uValue As Double, ByVal area As Double, _
                   ByVal lengthOfWall As Double, ByVal costOfLostFloorArea As Double)
        _insulation = insulation
        _uValue = uValue
        _area = area
        _lengthOfWall = lengthOfWall
        _costOfLostFloorArea = costOfLostFloorArea
    End Sub

    ''' <summary>
    ''' In metres; 0 when the element meets the U-value with no insulation. With T1 0.05 m at
    ''' U1 0.5 and T2 0.1 m at U2 0.3, a U-value of 0.25 needs 0.05 + 0.05 × (4 − 2) / (3.33 − 2)
    ''' = 0.125 m.
    ''' </summary>
    Public Function ThicknessRequired() As Double
        With _insulation
            Return Math.Max(0, .T1 + (.T2 - .T1) * (1 / _uValue - 1 / .U1) / (1 / .U2 - 1 / .U1))
        End With
    End Function

    Public Function PurchaseCost() As Double
        Dim thickness As Double = ThicknessRequired()
        If thickness = 0 Then Return 0
        With _insulation
            Return _area * Math.Max(0, .U1Cost + (.U2Cost - .U1Cost) * (thickness - .T1) / (.T2 - .T1))
        End With
    End Function

    Public Function InstallationCost() As Double
        Dim thickness As Double = ThicknessRequired()
        If thickness = 0 Then Return 0
        Return _area * _insulation.InstallationCost + _lengthOfWall * thickness * _costOfLostFloorArea
    End Function
End Class
