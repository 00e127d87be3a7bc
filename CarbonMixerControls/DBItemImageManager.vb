' Hands out one shared DBItemImageSet per item, creating it on the first request and returning the
' cached set after that, so every caller sees the same images and the same ImageChanged event.
' Each category has its own dictionary, and the lookup key also becomes the set's file stem. For
' example, GetInsulationImages("Foam") uses the key "insulation_Foam", so DBItemImageSet looks for
' insulation_Foam_16.png and falls back to Insulation_16.png.
Imports CarbonMixerDataEngine

''' <summary>
''' Retrieves database items' images as <c>DBItemImageSet</c>
''' </summary>
''' <remarks></remarks>
Public Class DBItemImageManager

    ' Global object instance
    ' Access it via DBItemImageManager.Instance
    Public Shared ReadOnly Instance As New DBItemImageManager

    ' Need to use constructor to re-load the images after a save
    Public Sub New()
    End Sub

    Private energyObjectImages As New Dictionary(Of String, DBItemImageSet)
    Private glazingImages As New Dictionary(Of String, DBItemImageSet)
    Private lightingImages As New Dictionary(Of String, DBItemImageSet)
    Private insulationImages As New Dictionary(Of String, DBItemImageSet)
    Private fuelTableImages As New Dictionary(Of String, DBItemImageSet)
    Private supplierImages As New Dictionary(Of String, DBItemImageSet)

    Public Function GetInsulationImages(ByVal name As String) As DBItemImageSet
        Return findOrAdd("insulation_" & name, "Insulation", insulationImages)
    End Function

    Public Function GetLightingImages(ByVal name As String) As DBItemImageSet
        Return findOrAdd("lighting_" & name, "Lighting", lightingImages)
    End Function

    Public Function GetFuelTableImages(ByVal name As String) As DBItemImageSet
        Return findOrAdd("fuel_table_" & name, "FuelTable", fuelTableImages)
    End Function

    Public Function GetSupplierImages(ByVal name As String) As DBItemImageSet
        Return findOrAdd("supplier_" & name, "Supplier", supplierImages)
    End Function

    Public Function GetGlazingImages(ByVal name As String) As DBItemImageSet
        Return findOrAdd("glazing_" & name, "Glazing", glazingImages)
    End Function

    ''' <summary>
    ''' Energy objects are keyed by name alone, so the type only matters on the first request for a
    ''' name; this method and GetImages share that cache.
    ''' </summary>
    Public Function GetEnergyObjectImages(ByVal name As String, ByVal energyObjectType As String) As DBItemImageSet
        Return findOrAdd(name, energyObjectType, energyObjectImages)
    End Function

    Public Function GetImages(ByVal energyObject As EnergyObject) As DBItemImageSet
        Return findOrAdd(energyObject.EnergyObjectName, energyObject.EnergyObjectType.ToString(), energyObjectImages)
    End Function

    Private Function findOrAdd(ByVal name As String, ByVal defaultName As String, ByVal images As Dictionary(Of String, DBItemImageSet)) As DBItemImageSet
        If images.ContainsKey(name) Then
            Return images.Item(name)
        End If
        ' Creating the set loads all three sizes from disk at once; later calls for the same key
        ' skip that work.
        Dim imageSet As New DBItemImageSet(defaultName, name)
        images.Add(name, imageSet)
        Return imageSet
    End Function
End Class
