Imports SAP2005

Public Class Sap2005Tests
    <Fact>
    Public Sub DefaultDwellingComputesFromItsInputs()
        Dim sap As SAP2005.Sap2005 = SAP2005.Sap2005.getDefaultBuilding()
        Assert.Equal(sap.Dimensions.TotalFloorArea, sap.Box("5"))
        Assert.Equal(sap.Dimensions.GroundFloorArea * sap.Dimensions.StoreyHeight, sap.Box("1"))
        Assert.True(sap.Box("18") > 0)
        Assert.True(sap.TotalElectricalDemand() > 0)
        Dim smaller As SAP2005.Sap2005 = SAP2005.Sap2005.getDefaultBuilding()
        smaller.Dimensions.Length = 5
        Assert.True(smaller.Box("39") < sap.Box("39"), "less floor area needs less hot water")
    End Sub

    <Fact>
    Public Sub ExposedFacesAreKeyedByEveryNameOfADirection()
        Dim sap As SAP2005.Sap2005 = SAP2005.Sap2005.getDefaultBuilding()
        sap.setExposedFaces(Direction.North, Direction.Floor)
        Assert.True(sap.ExposedElements(Direction.N))
        Assert.True(sap.ExposedElements(Direction.Ground))
        Assert.False(sap.ExposedElements(Direction.E))
    End Sub
End Class
