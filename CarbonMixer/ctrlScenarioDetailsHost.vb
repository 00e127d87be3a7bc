Partial Public Class frmMain
    ''' <summary>
    ''' Puts the scenario details (incentives table, fuel table and build date of every scenario) into the
    ''' Settings tab of the ribbon.
    ''' </summary>
    Public Class ctrlScenarioDetailsHost
        Inherits C1.Win.C1Ribbon.RibbonItem

        Private ReadOnly details As New CarbonMixerControls.ctrlScenarioDetails

        Public Property BackColor() As Color
            Get
                Return details.BackColor
            End Get
            Set(ByVal value As Color)
                details.BackColor = value
            End Set
        End Property

        Public Property Font() As Font
            Get
                Return details.Font
            End Get
            Set(ByVal value As Font)
                details.Font = value
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return details.ForeColor
            End Get
            Set(ByVal value As Color)
                details.ForeColor = value
            End Set
        End Property

        Public Sub Initialise(ByRef cmData As clsCmData)
            details.Initialise(cmData)
        End Sub

        Protected Overrides Function CreateView(ByVal menu As Boolean) As ToolStripItem
            Return New ToolStripControlHost(details)
        End Function
    End Class
End Class
