' Holds the settings for a dwelling's main, secondary and hot-water heating: the fraction from
' secondary heating, the efficiencies of the main and secondary systems, and a fuel type for each.
' Unless set, the main and hot-water fuels are MainsGas and the secondary fuel is
' Electricity_Off_Peak.
Imports Common

Public Class HeatingSystems

    ''' <summary>
    ''' No setter checks its value, so keeping the fraction and efficiencies in range is left to
    ''' callers, and the numeric fields start at 0.
    ''' </summary>
    Private _fractionFromSecondaryHeating As Double
    Property FractionFromSecondaryHeating() As Double
        Get
            Return _fractionFromSecondaryHeating
        End Get
        Set(ByVal value As Double)
            _fractionFromSecondaryHeating = value
        End Set
    End Property

    Private _efficiencyMainSystemPct As Double
    Property EfficiencyMainSystemPct() As Double
        Get
            Return _efficiencyMainSystemPct
        End Get
        Set(ByVal value As Double)
            _efficiencyMainSystemPct = value
        End Set
    End Property

    Private _efficiencySecondarySystemPct As Double
    Property EfficiencySecondarySystemPct() As Double
        Get
            Return _efficiencySecondarySystemPct
        End Get
        Set(ByVal value As Double)
            _efficiencySecondarySystemPct = value
        End Set
    End Property

    Private _fuelTypeMainSystem As FuelType = FuelType.MainsGas
    Property FuelTypeMainSystem() As FuelType
        Get
            Return _fuelTypeMainSystem
        End Get
        Set(ByVal value As FuelType)
            _fuelTypeMainSystem = value
        End Set
    End Property

    Private _fuelTypeSecondarySystem As FuelType = FuelType.Electricity_Off_Peak
    Property FuelTypeSecondarySystem() As FuelType
        Get
            Return _fuelTypeSecondarySystem
        End Get
        Set(ByVal value As FuelType)
            _fuelTypeSecondarySystem = value
        End Set
    End Property

    Private _fuelTypeHotWaterSystem As FuelType = FuelType.MainsGas
    Property FuelTypeHotWaterSystem() As FuelType
        Get
            Return _fuelTypeHotWaterSystem
        End Get
        Set(ByVal value As FuelType)
            _fuelTypeHotWaterSystem = value
        End Set
    End Property

End Class
