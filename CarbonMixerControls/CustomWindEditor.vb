''' <summary>
''' Edits one wind turbine energy object, keeping rotor diameter and swept area in step in its
''' tblObjectInfoWind row and showing the electricity output derived from its profiles. initialise
''' must run before anything else: it finds the energy object and the row by name, binds the profile
''' table, fills the controls and sets up the chart. Each spin-box handler writes through a property
''' to the row or the object, then PopulateControls rereads the shown values and refreshes the
''' chart. A change in the profile table triggers the same refresh.
''' </summary>
Public Class CustomWindEditor
    Inherits EnergyObjectEditor

    Private energyObject As CarbonMixerDataEngine.EnergyObject
    Private row As CarbonMixerDataEngine.dsCarbonMixerdb.tblObjectInfoWindRow

    Public Sub New()
        MyBase.New("20-Wind", "Custom Wind Turbine")

        Me.InitializeComponent()
        InitStandardControls(Me.DbEdBanner, Me.DbEdCostsGroup1, Me.DbEdReferenceGroup1, Me.C1Sizer1)

        ' Uses the Demand group, the same group the swept-area handler reads its ElecAppl profile
        ' from.
        Me.ProfileTable.SetEnergyGroup(Common.EnergyGroup.Demand)
    End Sub

    ''' <summary>
    ''' Reads from row and energyObject, so it needs initialise to have run first.
    ''' </summary>
    Private Sub PopulateControls()
        Populate(DiameterUpDown, Diameter)
        Populate(SweptAreaUpDown, SweptArea)
        Populate(PowerUpDown, energyObject.Power)
        Populate(AverageWindSpeedUpDown, AverageWindSpeed)
        Populate(OutputTextBox, Output)
        Populate(OutputPerM2TextBox, OutputPerM2)
        chtCarbonMixer.RefreshData(True)
    End Sub

    Private Sub ProfileTable_ProfileChanged() Handles ProfileTable.ProfileChanged
        PopulateControls()
    End Sub

    Protected Overrides Sub initialise()
        InitStandardControls(Me.DbEdBanner, Me.DbEdCostsGroup1, Me.DbEdReferenceGroup1, Me.C1Sizer1)
        Me.banner.EnergyObjectName = Me.energyObjectName
        ' Both lookups use the same name, so the object and its row describe the same turbine.
        energyObject = Me._localCmData.EnergyObjectManager.GetEnergyObjectByName(Me.energyObjectName)
        row = Me._localCmData.dsCarbonMixer.tblObjectInfoWind.FindByEnergyObjectName(Me.energyObjectName)
        Me.ProfileTable.EnergyObject = energyObject
        PopulateControls()
        Me.chtCarbonMixer.Initialise(Me._localCmData, Common.chartType.ChtType.CharacteristicsMonthly, False, 40.0, -40.0)
        Me.chtCarbonMixer.RefreshData(True)
        Me.chtCarbonMixer.ZoomToFit(True)
    End Sub

    Private Property Diameter() As Decimal
        Get
            Return New Decimal(row.Diameter)
        End Get
        Set(ByVal Value As Decimal)
            row.Diameter = Value
            ' Area is pi times the radius squared: a diameter of 10 gives radius 5 and an area of
            ' about 78.54.
            row.SweptArea = Math.PI * ((Value * 0.5) ^ 2)
            PopulateControls()
        End Set
    End Property

    Public Property SweptArea() As Double
        Get
            Return row.SweptArea
        End Get
        Set(ByVal Value As Double)
            row.SweptArea = Value
            ' This inverts the diameter formula: an area of 78.54 gives 2 * sqrt(25) = 10, so the
            ' two fields stay consistent whichever one is edited.
            row.Diameter = 2 * Math.Sqrt(Value / Math.PI)
            PopulateControls()
        End Set
    End Property

    Private Property AverageWindSpeed() As Decimal
        Get
            ' A row with no hub wind speed shows 5. The setter writes the real value back.
            If row.IsHubWindSpeedNull Then
                Return New Decimal(5L)
            Else
                Return New Decimal(row.HubWindSpeed)
            End If
        End Get
        Set(ByVal Value As Decimal)
            row.HubWindSpeed = Value
        End Set
    End Property

    ''' <summary>
    ''' Throws when the object has no ElecAppl profile, so PopulateControls and
    ''' OutputPerM2 fail with it.
    ''' </summary>
    Private ReadOnly Property Output() As Double
        Get
            Dim e As CarbonMixerDataEngine.Profile
            ' Returns the first ElecAppl profile found, with its total scaled by 1000.
            For Each e In energyObject.Profiles()
                If e.EnergyType() = Common.EnergyType.ElecAppl Then
                    Return e.Total * 1000
                End If
            Next
            Throw New Exception("Did not find electric profile")
        End Get
    End Property

    Private ReadOnly Property OutputPerM2() As Double
        Get
            ' A swept area of zero gives an infinite or NaN Double rather than an error. An output
            ' of 100000 over 78.54 m2 gives about 1273.
            Return Me.Output / Me.SweptArea
        End Get
    End Property

    Private Sub DiameterUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiameterUpDown.ValueChanged
        Diameter = DiameterUpDown.Value
        PopulateControls()
    End Sub

    Private Sub SweptAreaUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SweptAreaUpDown.ValueChanged
        SweptArea = SweptAreaUpDown.Value
        '''''''' this causes a change in area that in turn causes a change in profiles que
        GetProfile(Common.EnergyType.ElecAppl, Common.EnergyGroup.Demand)(0) += 1
        GetProfile(Common.EnergyType.ElecAppl, Common.EnergyGroup.Demand)(0) -= 1
        PopulateControls()
    End Sub

    Private Sub AverageWindSpeedUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AverageWindSpeedUpDown.ValueChanged
        AverageWindSpeed = AverageWindSpeedUpDown.Value
        PopulateControls()
    End Sub

    Private Sub PowerUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PowerUpDown.ValueChanged
        ' Unlike the other handlers, this one does not call PopulateControls.
        energyObject.Power = PowerUpDown.Value
    End Sub
End Class
