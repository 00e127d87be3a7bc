''' <summary>
''' Applies one of four preset buildings, chosen by a PredefinedBuilding value, to an existing
''' Sap2005 object. It sets glazing, air permeability, U-values, window areas, exposed faces and
''' water-heating options. Each preset overwrites only the fields it names, so Dimensions and every
''' field a preset skips keep whatever the object already held. The two regulation presets share one
''' common loader and differ only in their exposed faces. Window U-values come from one shared
''' WindowsUValuesTable, looked up by the glazing type the preset has just set.
''' </summary>
Public Class PredefinedBuildings

    Private Shared windowsUvalues As New WindowsUValuesTable

    ''' <summary>
    ''' Any other value only shows a message box and leaves SAP unchanged.
    ''' </summary>
    Public Shared Sub loadBuilding(ByVal type As PredefinedBuilding, ByRef SAP As Sap2005)
        Select Case type
            Case PredefinedBuilding.SixtiesBungalow
                loadSixtiesBungalow(SAP)

            Case PredefinedBuilding.EcoHome
                loadEcoHouse(SAP)

            Case PredefinedBuilding.BuildingRegs2010Detached
                loadBuildingRegs2010Detached(SAP)

            Case PredefinedBuilding.BuildingRegs2010SemiDetached
                loadBuildingRegs2010SemiDetached(SAP)

            Case Else
                MsgBox("Coming soon!")
        End Select
    End Sub

    ''' <summary>
    ''' This is the only preset that sets Storeys, and it sets PartLCompiant to False.
    ''' </summary>
    Private Shared Sub loadSixtiesBungalow(ByRef SAP As Sap2005)
        With SAP
            .Storeys = 1
            .SapGlazingType = SapGlazingType.SingleGlazed

            .Ventilation.AirPermeabilityAt50Pa = 20

            With .HeatLosses
                .UValues.Walls1 = 2.0
                .UValues.Roof1 = 2.0
                .UValues.GroundFloor = 2.0
                .PartLCompiant = False
                ' Reads the window U-value for the glazing type set above, so the glazing
                ' assignment must stay before this line.
                .UValues.Windows1 = windowsUvalues.lookup(SAP.SapGlazingType, 0)
            End With

            ' These figures go in as window areas, and ExposedAreas returns any stored value of 0
            ' or more as is, so they bypass the glazing-ratio calculation for each facade.
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.N, 0.2)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.E, 0.2)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.S, 0.2)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.W, 0.2)
            ' With all six faces exposed, walls, roof and ground can all get areas derived from
            ' the dimensions.
            .setExposedFaces(New Common.VectorOperations.Direction() {Common.VectorOperations.Direction.N, _
                                                                    Common.VectorOperations.Direction.S, _
                                                                    Common.VectorOperations.Direction.E, _
                                                                    Common.VectorOperations.Direction.W, _
                                                                    Common.VectorOperations.Direction.Roof, _
                                                                    Common.VectorOperations.Direction.Ground})

            With .WaterHeating
                .CylinderInsulationType = CylinderInsulationType.LooseJacket
                .CylinderInsulationThickness = 30
                .HotWaterSystem = HotWaterSystem.BoilerWithUninsulatedPrimaryPipeworkAndNoCylinderThermostat
            End With

        End With
    End Sub

    ''' <summary>
    ''' Leaves Storeys, chimneys, flueless gas fires and the ventilation system as they were, and
    ''' gives the south face the largest window figure.
    ''' </summary>
    Private Shared Sub loadEcoHouse(ByRef SAP As Sap2005)
        With SAP
            .Ventilation.AirPermeabilityAt50Pa = 0.7
            .SapGlazingType = SapGlazingType.TripleGlazedAirOrArgonFilled
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.N, 0.15)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.E, 0.2)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.S, 0.6)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.W, 0.3)
            .setExposedFaces(New Common.VectorOperations.Direction() {Common.VectorOperations.Direction.N, _
                                                                    Common.VectorOperations.Direction.S, _
                                                                    Common.VectorOperations.Direction.E, _
                                                                    Common.VectorOperations.Direction.W, _
                                                                    Common.VectorOperations.Direction.Roof, _
                                                                    Common.VectorOperations.Direction.Ground})
            .WaterHeating.CylinderInsulationThickness = 100
            .WaterHeating.CylinderInsulationType = CylinderInsulationType.FactoryInsulated
            .WaterHeating.HotWaterSystem = HotWaterSystem.BoilerAndThermalStoreWithinSingleCasing
            With .HeatLosses
                .UValues.Walls1 = 0.1
                .UValues.Roof1 = 0.1
                .UValues.GroundFloor = 0.08
                .PartLCompiant = True
                ' As in the bungalow, this lookup relies on SapGlazingType having been set earlier
                ' in the With block.
                .UValues.Windows1 = windowsUvalues.lookup(SAP.SapGlazingType, 0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Both regulation presets share this loader. It sets everything except the exposed faces, and
    ''' it is the only loader that zeroes chimneys and flueless gas fires and picks a ventilation
    ''' system.
    ''' </summary>
    Private Shared Sub loadBuildingRegs2010Common(ByRef SAP As Sap2005)
        With SAP
            ' Air permeability is converted from 3 using the current StoreyHeight, so Dimensions
            ' must be set before this preset loads or the result follows whatever height was
            ' there.
            .Ventilation.AirPermeabilityAt50Pa = Common.Utils.convertM3PerHourToAch(3, SAP.Dimensions.StoreyHeight)
            .SapGlazingType = SapGlazingType.DoubleGlazedAirOrArgonFilled
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.N, 0.2)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.E, 0.2)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.S, 0.25)
            .ExposedAreas.setWindowArea(Common.VectorOperations.Direction.W, 0.2)
            .Ventilation.Chimneys = 0
            .Ventilation.FluelessGasFires = 0
            .Ventilation.VentilationSystem = VentilationSystemType.WholeHouseExtractVentilation
            .WaterHeating.CylinderInsulationThickness = 80
            .WaterHeating.CylinderInsulationType = CylinderInsulationType.FactoryInsulated
            .WaterHeating.HotWaterSystem = HotWaterSystem.BoilerWithInsulatedPrimaryPipeworkAndWithCylinderThermostat
            With .HeatLosses
                .UValues.Walls1 = 0.22
                .UValues.Roof1 = 0.14
                .UValues.GroundFloor = 0.17
                .PartLCompiant = True
                .UValues.Windows1 = windowsUvalues.lookup(SAP.SapGlazingType, 0)
            End With
        End With
    End Sub

    ''' <summary>
    ''' The common settings come first, then all six faces. The common loader never touches exposed
    ''' faces, so swapping the order would change nothing.
    ''' </summary>
    Private Shared Sub loadBuildingRegs2010Detached(ByRef SAP As Sap2005)
        loadBuildingRegs2010Common(SAP)
        With SAP
            .setExposedFaces(New Common.VectorOperations.Direction() {Common.VectorOperations.Direction.N, _
                                                                    Common.VectorOperations.Direction.S, _
                                                                    Common.VectorOperations.Direction.E, _
                                                                    Common.VectorOperations.Direction.W, _
                                                                    Common.VectorOperations.Direction.Roof, _
                                                                    Common.VectorOperations.Direction.Ground})

        End With

    End Sub

    ''' <summary>
    ''' Calls the common loader first, then replaces the exposed-face list.
    ''' </summary>
    Private Shared Sub loadBuildingRegs2010SemiDetached(ByRef SAP As Sap2005)
        loadBuildingRegs2010Common(SAP)
        With SAP
            ' West is left out as the party wall, so that wall gets no derived area and adds no wall
            ' heat loss.
            .setExposedFaces(New Common.VectorOperations.Direction() {Common.VectorOperations.Direction.N, _
                                                                    Common.VectorOperations.Direction.S, _
                                                                    Common.VectorOperations.Direction.E, _
                                                                    Common.VectorOperations.Direction.Roof, _
                                                                    Common.VectorOperations.Direction.Ground})

        End With
    End Sub

End Class
