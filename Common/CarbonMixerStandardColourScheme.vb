''' <summary>
''' Carbon Mixer Colours
''' </summary>
Public Class CarbonMixerStandardColourScheme
    ''' <summary>
    ''' Palette keyed 0 to 20 that GenerateColour picks from when an item or label has no fixed
    ''' colour in ItemColour.
    ''' </summary>
    Protected ColourByNumber As Dictionary(Of Integer, System.Drawing.Color)
    ''' <summary>
    ''' Fixed colour per ColourItem, consulted first by colorShade and colorShadeByLabel; subclasses
    ''' change entries only after MyBase.New has built it.
    ''' </summary>
    Protected ItemColour As Dictionary(Of ColourItem, System.Drawing.Color)

    ''' <summary>
    ''' Carbon Mixer Colour Scheme Constructor; populates the ItemColour and the ColourByNumber dictionaries.
    ''' </summary>
    Public Sub New()

        ' Both dictionaries must exist before the Add calls below. Add throws on a duplicate key,
        ' so each key appears once, and a later change has to use the indexer, as subclasses do.
        ColourByNumber = New Dictionary(Of Integer, System.Drawing.Color)
        ItemColour = New Dictionary(Of ColourItem, System.Drawing.Color)

        ColourByNumber.Add(0, Drawing.Color.Fuchsia)
        ColourByNumber.Add(1, Drawing.Color.DeepSkyBlue)
        ColourByNumber.Add(2, Drawing.Color.Gold)
        ColourByNumber.Add(3, Drawing.Color.LightSalmon)
        ColourByNumber.Add(4, Drawing.Color.DarkRed)
        ColourByNumber.Add(5, Drawing.Color.Pink)
        ColourByNumber.Add(6, Drawing.Color.Orange)
        ColourByNumber.Add(7, Drawing.Color.Maroon)
        ColourByNumber.Add(8, Drawing.Color.MediumSlateBlue)
        ColourByNumber.Add(9, Drawing.Color.LimeGreen)
        ColourByNumber.Add(10, Drawing.Color.MediumOrchid)
        ColourByNumber.Add(11, Drawing.Color.HotPink)
        ColourByNumber.Add(12, Drawing.Color.CornflowerBlue)
        ColourByNumber.Add(13, Drawing.Color.Cyan)
        ColourByNumber.Add(14, Drawing.Color.Tomato)
        ColourByNumber.Add(15, Drawing.Color.Gainsboro)
        ColourByNumber.Add(16, Drawing.Color.MidnightBlue)
        ColourByNumber.Add(17, Drawing.Color.LavenderBlush)
        ColourByNumber.Add(18, Drawing.Color.DarkGoldenrod)
        ColourByNumber.Add(19, Drawing.Color.Teal)
        ColourByNumber.Add(20, Drawing.Color.White)

        ItemColour.Add(ColourItem.Heating, Drawing.Color.Red)
        ItemColour.Add(ColourItem.Cooling, Drawing.Color.Blue)
        ItemColour.Add(ColourItem.Internal, Drawing.Color.Purple)
        ItemColour.Add(ColourItem.Ventilation, Drawing.Color.Cyan)
        ItemColour.Add(ColourItem.Infiltration, Drawing.Color.PaleTurquoise)
        ItemColour.Add(ColourItem.Solar, Drawing.Color.Yellow)
        ItemColour.Add(ColourItem.Conduction, Drawing.Color.Firebrick)
        ItemColour.Add(ColourItem.HotWater, Drawing.Color.Purple)
        ItemColour.Add(ColourItem.ElecAppl, Drawing.Color.Yellow)
        ItemColour.Add(ColourItem.ElecApplDummy, Drawing.Color.Yellow)
        ItemColour.Add(ColourItem.GridExport, Drawing.Color.Green)
        ItemColour.Add(ColourItem.GenBonus, Drawing.Color.GreenYellow)
        ItemColour.Add(ColourItem.Grid, Drawing.Color.Gray)
        ItemColour.Add(ColourItem.CO2, Drawing.Color.LightGray)
        ItemColour.Add(ColourItem.Fuel, Drawing.Color.Yellow)
        ItemColour.Add(ColourItem.Energy, Drawing.Color.Yellow)
        ItemColour.Add(ColourItem.Service, Drawing.Color.LightPink)
        'Costs
        ItemColour.Add(ColourItem.Purchase, Drawing.Color.Red)
        ItemColour.Add(ColourItem.Installation, Drawing.Color.Firebrick)
        'Overheating, note this is in CelsiusHours, not in Kelvin
        ItemColour.Add(ColourItem.Overheating, Drawing.Color.Pink)
        ItemColour.Add(ColourItem.MaxElectrical, Drawing.Color.Gold)
        ItemColour.Add(ColourItem.MaxThermal, Drawing.Color.Tomato)
        ItemColour.Add(ColourItem.ChtCO2Emissions, Drawing.Color.Lime)
        ItemColour.Add(ColourItem.ChtFossilFuel, Drawing.Color.Silver)
        ItemColour.Add(ColourItem.ChtBuildCosts, Drawing.Color.Red)
        ItemColour.Add(ColourItem.ChtRunningCosts, Drawing.Color.Pink)

        ' FromArgb with three arguments gives a fully opaque colour.
        ItemColour.Add(ColourItem.EnergyImbalance, Drawing.Color.FromArgb(255, 204, 230))
        ItemColour.Add(ColourItem.StandardBackground, Drawing.Color.FromArgb(234, 241, 250))
        ItemColour.Add(ColourItem.Baseline, Drawing.Color.LightGray)
    End Sub

    ''' <summary>
    ''' Returns shade of a particular colour
    ''' </summary>
    Public Overridable Function colorShade(ByVal item As ColourItem) As Drawing.Color
        ' A fixed colour wins. Otherwise a colour is derived from the enum member's name, so the
        ' same item always gets the same fallback colour.
        If ItemColour.ContainsKey(item) Then
            Return ItemColour(item)
        End If
        Return GenerateColour(item.ToString)
    End Function

    ''' <summary>
    ''' Maps the label to a ColourItem and then reads ItemColour directly rather than calling
    ''' colorShade, so an override of colorShade does not change results here.
    ''' </summary>
    Public Function colorShadeByLabel(ByVal label As String) As Drawing.Color
        Dim item As ColourItem = getColorItemFromString(label)
        If ItemColour.ContainsKey(item) Then
            Return ItemColour(item)
        End If
        ' The fallback hashes the label text itself, not an enum name. An unmapped label such as
        ' "Ab" gets ColourByNumber(15), Gainsboro, as traced in GenerateColour, provided Unknown
        ' has no fixed colour.
        Return GenerateColour(label)
    End Function

    ''' <summary>
    ''' Several labels differ from the enum names, such as "Grid Export" for GridExport and "Max
    ''' Thermal" for MaxThermal, and any label not listed returns ColourItem.Unknown. EnergyDemand,
    ''' EnergySupply, EnergyImbalance, StandardBackground and Baseline have no label here, so
    ''' colorShadeByLabel cannot reach their fixed colours.
    ''' </summary>
    Private Function getColorItemFromString(ByVal label As String) As ColourItem
        Dim result As ColourItem = ColourItem.Unknown
        Select Case label
            Case "Heating"
                result = ColourItem.Heating
            Case "Cooling"
                result = ColourItem.Cooling
            Case "Internal"
                result = ColourItem.Internal
            Case "Ventilation"
                result = ColourItem.Ventilation
            Case "Infiltration"
                result = ColourItem.Infiltration
            Case "Solar"
                result = ColourItem.Solar
            Case "Conduction"
                result = ColourItem.Conduction
            Case "HotWater"
                result = ColourItem.HotWater
            Case "ElecAppl"
                result = ColourItem.ElecAppl
            Case "ElecApplDummy"
                result = ColourItem.ElecApplDummy
            Case "Grid Export"
                result = ColourItem.GridExport
            Case "Gen Bonus"
                result = ColourItem.GenBonus
            Case "Grid"
                result = ColourItem.Grid
            Case "CO2"
                result = ColourItem.CO2
            Case "Fuel"
                result = ColourItem.Fuel
            Case "Energy"
                result = ColourItem.Energy
            Case "Service"
                result = ColourItem.Service
            Case "Purchase"
                result = ColourItem.Purchase
            Case "Installation"
                result = ColourItem.Installation
            Case "Overheating"
                result = ColourItem.Overheating
            Case "Max Electrical"
                result = ColourItem.MaxElectrical
            Case "Max Thermal"
                result = ColourItem.MaxThermal
            ' Chart labels are the text chartType.ToString returns, such as "CO2Emissions", which
            ' maps to ChtCO2Emissions. The match is on the whole string, so this label does not
            ' collide with the "CO2" case.
            Case chartType.ToString(chartType.ChtType.CO2Emissions)
                result = ColourItem.ChtCO2Emissions
            Case chartType.ToString(chartType.ChtType.FossilFuel)
                result = ColourItem.ChtFossilFuel
            Case chartType.ToString(chartType.ChtType.BuildCosts)
                result = ColourItem.ChtBuildCosts
            Case chartType.ToString(chartType.ChtType.RunningCosts)
                result = ColourItem.ChtRunningCosts
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Turns a label into a palette index. Each character code is reduced Mod 128 so the SByte
    ''' conversion cannot overflow, the running sum stays in 0 to 127, and the final Mod 20 picks a
    ''' key from 0 to 19.
    ''' </summary>
    Private Function GenerateColour(ByVal label As String) As Drawing.Color
        Dim Index As Integer
        For Each C As Char In label
            Index += System.Convert.ToSByte(System.Convert.ToInt32(C) Mod 128)
            Index = Index Mod 128
        Next
        ' For example, "Ab" gives 65, then 65 + 98 = 163, which Mod 128 is 35, and 35 Mod 20 = 15,
        ' Gainsboro. An empty label leaves 0, which gives Fuchsia.
        Index = Index Mod 20
        If ColourByNumber.ContainsKey(Index) Then
            Return ColourByNumber(Index)
        End If
        Return Drawing.Color.White
    End Function

    ''' <summary>
    ''' Cycles through eight tints from deep orange to white, chosen by shade number.
    ''' </summary>
    Public Function ColorShadeOrange(ByVal iShade As Integer) As Drawing.Color
        Dim index As Integer = iShade

        ' Mod 9 gives 0 to 8 for a non-negative shade, and 8 falls to Case Else, so shade 10 gives
        ' index 1, (255, 132, 0). VB Mod keeps the dividend's sign, so a negative shade also lands
        ' in Case Else and returns white.
        index = index Mod 9

        Select Case index
            Case 0
                Return Drawing.Color.FromArgb(255, 102, 0)
            Case 1
                Return Drawing.Color.FromArgb(255, 132, 0)
            Case 2
                Return Drawing.Color.FromArgb(255, 153, 0)
            Case 3
                Return Drawing.Color.FromArgb(254, 179, 30)
            Case 4
                Return Drawing.Color.FromArgb(255, 204, 102)
            Case 5
                Return Drawing.Color.FromArgb(255, 231, 131)
            Case 6
                Return Drawing.Color.FromArgb(255, 255, 204)
            Case 7
                Return Drawing.Color.FromArgb(255, 255, 255)
            Case Else
                Return Drawing.Color.White
        End Select
    End Function

    ''' <summary>
    ''' Works like ColorShadeOrange with five purple tints. Mod 6 leaves index 5 and any negative
    ''' remainder to Case Else, so shade 7 gives index 1, (153, 102, 204), and shade 5 gives white.
    ''' </summary>
    Public Function ColorShadePurple(ByVal iShade As Integer) As Drawing.Color
        Dim index As Integer = iShade
        index = index Mod 6
        Select Case index
            Case 0
                Return Drawing.Color.FromArgb(102, 51, 153)
            Case 1
                Return Drawing.Color.FromArgb(153, 102, 204)
            Case 2
                Return Drawing.Color.FromArgb(176, 132, 219)
            Case 3
                Return Drawing.Color.FromArgb(220, 186, 254)
            Case 4
                Return Drawing.Color.FromArgb(248, 242, 254)
            Case Else
                Return Drawing.Color.White
        End Select

    End Function
End Class
