''' <summary>
''' Passes this control's button clicks to a shared ViewLayoutState. A single click calls that
''' state's toggle method for the button's panel, and a double click calls the matching superToggle
''' method. When the state raises LayoutChanged, the pressed look of the results and site layout
''' buttons is refreshed from its display flags. viewLayout must be assigned before any click,
''' because every handler dereferences it.
''' </summary>
Public Class ctrlViewLayoutControls
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Because this is WithEvents, assigning a new state moves the LayoutChanged handler to it, but
    ''' the buttons only update when that state next raises the event.
    ''' </summary>
    Public WithEvents viewLayout As ViewLayoutState




    Private Sub SiteLayoutButton_SingleClick() Handles SiteLayoutButton.SingleClick
        Me.viewLayout.toggleSiteLayout()
    End Sub

    Private Sub SiteLayoutButton_DblClick() Handles SiteLayoutButton.DblClick
        Me.viewLayout.superToggleSiteLayout()
    End Sub


#Region "Scenarios maximise functionality"
    Private Sub ScenariosButton_DblClick() Handles ScenariosButton.DblClick
        Me.viewLayout.superToggleScenarios()
    End Sub

    Private Sub ScenariosButton_SingleClick() Handles ScenariosButton.SingleClick
        Me.viewLayout.toggleScenarios()
    End Sub

#End Region

#Region "Energy objects maximise functionality"
    Private Sub EnergyButton_DblClick() Handles EnergyButton.DblClick
        Me.viewLayout.superToggleEnergyObjects()
    End Sub

    Private Sub EnergyButton_SingleClick() Handles EnergyButton.SingleClick
        Me.viewLayout.toggleEnergyObjects()
    End Sub

#End Region


#Region "Results toggle functionality"
    Private Sub ResultsButton_DblClick() Handles ResultsButton.DblClick
        Me.viewLayout.superToggleResults()
    End Sub

    Private Sub ResultsButton_SingleClick() Handles ResultsButton.SingleClick
        Me.viewLayout.toggleResults()
    End Sub

#End Region

    ''' <summary>
    ''' Only the results and site layout buttons are set here, so the scenarios and energy buttons
    ''' keep whatever pressed state they already had.
    ''' </summary>
    Private Sub viewLayout_LayoutChanged() Handles viewLayout.LayoutChanged
        'Pushbuttons
        Me.ResultsButton.Pressed() = Me.viewLayout.DisplayResults
        Me.SiteLayoutButton.Pressed = Me.viewLayout.DisplaySiteLayout

    End Sub

End Class
