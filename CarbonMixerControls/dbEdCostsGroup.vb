Imports CarbonMixerDataEngine

''' <summary>
''' Edits purchase, installation and annual costs in £k, writing each keystroke straight back to the
''' EnergyObject.
''' </summary>
Public Class dbEdCostsGroup

    Private _energyObject As EnergyObject
    Private _loading As Boolean = False


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler InputInstallationCost.TextBox1.TextChanged, AddressOf InstallationCostChanged
        ' Attached by hand because TextBox1 lies inside ctrlLabelledTextBox.
        AddHandler InputAnnualCost.TextBox1.TextChanged, AddressOf AnnualCostChanged
        AddHandler InputItemCost.TextBox1.TextChanged, AddressOf CapitalCostChanged

        InputItemCost.TextBox1.TextAlign = HorizontalAlignment.Right
        InputItemCost.Initialise("Purchase Cost ", 0, "£k")

        InputInstallationCost.Initialise("Installation Cost ", 0, "£k")
        InputInstallationCost.TextBox1.TextAlign = HorizontalAlignment.Right

        InputAnnualCost.Initialise("Annual Cost ", 0, "£k")
        InputAnnualCost.TextBox1.TextAlign = HorizontalAlignment.Right

    End Sub

    ''' <summary>
    ''' There is no Nothing check, so text changes before EnergyObject is set fail. Text changes
    ''' while it is being displayed, or that are empty or non-numeric, are ignored.
    ''' </summary>
    Private Sub InstallationCostChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _loading OrElse Not IsNumeric(InputInstallationCost.TextBox1.Text) Then Exit Sub
        _energyObject.InstallationCost = InputInstallationCost.TextBox1.Text

    End Sub

    Private Sub AnnualCostChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _loading OrElse Not IsNumeric(InputAnnualCost.TextBox1.Text) Then Exit Sub
        _energyObject.AnnualCost = InputAnnualCost.TextBox1.Text

    End Sub

    Private Sub CapitalCostChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _loading OrElse Not IsNumeric(InputItemCost.TextBox1.Text) Then Exit Sub
        _energyObject.CapitalCost = InputItemCost.TextBox1.Text
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' PUBLIC interface
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Public Property EnergyObject() As CarbonMixerDataEngine.EnergyObject
        Get
            Return _energyObject
        End Get
        Set(ByVal Value As CarbonMixerDataEngine.EnergyObject)
            _energyObject = Value
            If Value Is Nothing Then Exit Property
            ' Values are shown rounded to two places without being written back: 1.234 shows
            ' as 1.23, and 0 shows "0.00".
            _loading = True
            Try
                InputInstallationCost.TextBox1.Text = _energyObject.InstallationCost.ToString("#0.00")
                InputAnnualCost.TextBox1.Text = _energyObject.AnnualCost.ToString("#0.00")
                InputItemCost.TextBox1.Text = _energyObject.CapitalCost.ToString("#0.00")
            Finally
                _loading = False
            End Try

        End Set
    End Property

End Class
