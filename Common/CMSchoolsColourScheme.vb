''' <summary>
''' Variant of the standard colour scheme. After the base constructor fills its dictionaries, it
''' reassigns five item colours through the indexer and adds tints for EnergyDemand and
''' EnergySupply, which the base does not add.
''' </summary>
Public Class CMSchoolsColourScheme
    Inherits CarbonMixerStandardColourScheme

    Public Sub New()
        MyBase.New()
        ItemColour.Item(ColourItem.Heating) = Drawing.Color.Orange
        ItemColour.Item(ColourItem.Cooling) = Drawing.Color.DeepSkyBlue
        ItemColour.Item(ColourItem.HotWater) = Drawing.Color.Red
        ItemColour.Item(ColourItem.ElecAppl) = Drawing.Color.BlueViolet
        ItemColour.Item(ColourItem.ElecApplDummy) = Drawing.Color.BlueViolet
        ItemColour.Item(ColourItem.EnergyDemand) = Drawing.Color.FromArgb(252, 236, 217)
        ItemColour.Item(ColourItem.EnergySupply) = Drawing.Color.FromArgb(243, 235, 252)
    End Sub

End Class
