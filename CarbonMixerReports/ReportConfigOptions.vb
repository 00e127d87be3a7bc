''' <summary>
''' Holds the on/off switches that choose which sections a generated report contains, and a shared
''' catalogue of named presets built once by the shared constructor. Each preset starts from the
''' field defaults and then has one private setter method overwrite its flags. Grouped properties
''' read or write whole families of flags at once. Clone gives callers an independent copy, so they
''' can change flags without altering the shared preset.
''' </summary>
Public Class ReportConfigOptions

    ''' <summary>
    ''' Keyed by the same string passed as each preset's title. Because it is shared and mutable,
    ''' editing a stored preset directly changes it for every later reader.
    ''' </summary>
    Public Shared availableConfigurations As New Dictionary(Of String, ReportConfigOptions)

    ''' <summary>
    ''' Runs once, before the class is first used. Dictionary.Add throws on a repeated key, so each
    ''' preset name must be unique.
    ''' </summary>
    Shared Sub New()
        ' No setter is called here, so this preset keeps the field defaults: every flag on except
        ' onlyIncludeProposedScenario and includeScenarioLayoutImages.
        availableConfigurations.Add("The Big One", New ReportConfigOptions("The Big One", "Contains all possible report sections. A bit overwhelming but can be useful to check for problems with your project"))
        Dim fit As New ReportConfigOptions("Feed-in Tariff", "Shows the effect of the feed-in tariff on the various scenarios")
        fit.SetFitReportConfig()
        availableConfigurations.Add("Feed-in Tariff", fit)
        Dim sc As New ReportConfigOptions("Scenarios Comparison", "Compares all of the comparisons you have created")
        sc.SetScenarioComparisonsReportConfig()
        availableConfigurations.Add("Scenarios Comparison", sc)
        Dim ces As New ReportConfigOptions("Energy Strategy", "Shows your final scenario and compares it with its baseline")
        ces.SetEnergyStrategyReportConfig()
        availableConfigurations.Add("Energy Strategy", ces)
    End Sub

    ''' <summary>
    ''' Private, so instances come only from the shared constructor and from clone.
    ''' </summary>
    Private Sub New(ByVal title As String, ByVal description As String)
        Me.title = title
        Me.description = description
    End Sub

    Public title As String
    Public description As String

    Public includeCoverPage As Boolean = True

    Public includeProposedScenario As Boolean = True
    Public includeScenarioSummaryTable As Boolean = True
    Public onlyIncludeProposedScenario As Boolean = False
    Public includeScenarioLayoutImages As Boolean = False
    Public includeScenarioEnergyBreakdowns As Boolean = True
    Public includeScenarioMonthlyBreakdowns As Boolean = True
    Public includeScenarioEnergyBalance As Boolean = True

    Public includeCo2Comparisons As Boolean = True
    Public includeNonRenComparisons As Boolean = True
    Public includeCapitalComparisons As Boolean = True
    Public includeRunningCostsComparisons As Boolean = True
    Public includePaybackComparisons As Boolean = True

    Public includeFeedInTariffSummary As Boolean = True
    Public includeFeedInTariffCostBenefitAnalysis As Boolean = True

    Public includeReferencesAppendix As Boolean = True
    Public includeFuelTablesAppendix As Boolean = True
    Public includeEnergyItemsAppendix As Boolean = True
    Public includeUnbalancedScenariosAppendix As Boolean = True

    Public includeHeadersAndFooters As Boolean = True


    ''' <summary>
    ''' The getter is true when any one of the four scenario flags is on. For example, with only the
    ''' monthly breakdowns on it returns True. The setter overwrites all four flags at once. It
    ''' leaves includeProposedScenario, onlyIncludeProposedScenario and includeScenarioLayoutImages
    ''' unchanged.
    ''' </summary>
    Public Property includeScenarios() As Boolean
        Get
            Return includeScenarioSummaryTable Or includeScenarioEnergyBreakdowns Or includeScenarioMonthlyBreakdowns Or includeScenarioEnergyBalance
        End Get
        Set(ByVal value As Boolean)
            includeScenarioSummaryTable = value
            includeScenarioEnergyBreakdowns = value
            includeScenarioMonthlyBreakdowns = value
            includeScenarioEnergyBalance = value
        End Set
    End Property

    ''' <summary>
    ''' The getter is true if any of the five comparison flags is on. Assigning a value forces all
    ''' five to that value, so setting it True also turns back on a comparison a preset had switched
    ''' off.
    ''' </summary>
    Public Property includeComparisons() As Boolean
        Get
            Return includeCo2Comparisons Or includeNonRenComparisons Or includeCapitalComparisons Or includeRunningCostsComparisons Or includePaybackComparisons
        End Get
        Set(ByVal value As Boolean)
            includeCo2Comparisons = value
            includeNonRenComparisons = value
            includeCapitalComparisons = value
            includeRunningCostsComparisons = value
            includePaybackComparisons = value
        End Set
    End Property

    ''' <summary>
    ''' The getter is true when either tariff section is on, and the setter sets both flags
    ''' together.
    ''' </summary>
    Public Property includeFeedInTariff() As Boolean
        Get
            Return includeFeedInTariffSummary Or includeFeedInTariffCostBenefitAnalysis
        End Get
        Set(ByVal value As Boolean)
            includeFeedInTariffSummary = value
            includeFeedInTariffCostBenefitAnalysis = value
        End Set
    End Property

    ''' <summary>
    ''' The getter is true when any of the four appendix flags is on, and the setter sets all four
    ''' together.
    ''' </summary>
    Public Property includeAppendices() As Boolean
        Get
            Return includeReferencesAppendix Or includeFuelTablesAppendix Or includeEnergyItemsAppendix Or includeUnbalancedScenariosAppendix
        End Get
        Set(ByVal value As Boolean)
            includeReferencesAppendix = value
            includeFuelTablesAppendix = value
            includeEnergyItemsAppendix = value
            includeUnbalancedScenariosAppendix = value
        End Set
    End Property


    ''' <summary>
    ''' This is the only preset that sets onlyIncludeProposedScenario. It keeps summary, energy and
    ''' monthly breakdowns but turns off the energy balance, all comparisons and both tariff
    ''' sections. includeScenarioLayoutImages is not assigned, so it stays at its default of False.
    ''' </summary>
    Private Sub SetEnergyStrategyReportConfig()
        includeCoverPage = True
        includeProposedScenario = True
        onlyIncludeProposedScenario = True
        includeScenarioSummaryTable = True
        includeScenarioEnergyBreakdowns = True
        includeScenarioMonthlyBreakdowns = True
        includeScenarioEnergyBalance = False

        includeCo2Comparisons = False
        includeNonRenComparisons = False
        includeCapitalComparisons = False
        includeRunningCostsComparisons = False
        includePaybackComparisons = False

        includeFeedInTariffSummary = False
        includeFeedInTariffCostBenefitAnalysis = False

        includeReferencesAppendix = True
        includeFuelTablesAppendix = True
        includeEnergyItemsAppendix = True
        includeUnbalancedScenariosAppendix = True

        includeHeadersAndFooters = True
    End Sub

    ''' <summary>
    ''' onlyIncludeProposedScenario is not assigned and stays False. includeScenarios still reads
    ''' True because the summary table remains on.
    ''' </summary>
    Private Sub SetFitReportConfig()
        includeCoverPage = True
        includeProposedScenario = False
        includeScenarioSummaryTable = True
        includeScenarioEnergyBreakdowns = False
        includeScenarioMonthlyBreakdowns = False
        includeScenarioEnergyBalance = False

        includeCo2Comparisons = False
        includeNonRenComparisons = False
        includeCapitalComparisons = False
        includeRunningCostsComparisons = False
        includePaybackComparisons = False

        includeFeedInTariffSummary = True
        includeFeedInTariffCostBenefitAnalysis = True

        includeReferencesAppendix = True
        includeFuelTablesAppendix = True
        includeEnergyItemsAppendix = True
        includeUnbalancedScenariosAppendix = True

        includeHeadersAndFooters = True
    End Sub

    ''' <summary>
    ''' All comparisons are on except the non-renewable one. As a result, includeComparisons reads
    ''' True, but assigning it would change that flag too.
    ''' </summary>
    Private Sub SetScenarioComparisonsReportConfig()
        includeCoverPage = True
        includeProposedScenario = False
        includeScenarioSummaryTable = True
        includeScenarioEnergyBreakdowns = False
        includeScenarioMonthlyBreakdowns = False
        includeScenarioEnergyBalance = False

        includeCo2Comparisons = True
        includeNonRenComparisons = False
        includeCapitalComparisons = True
        includeRunningCostsComparisons = True
        includePaybackComparisons = True

        includeFeedInTariffSummary = False
        includeFeedInTariffCostBenefitAnalysis = False

        includeReferencesAppendix = True
        includeFuelTablesAppendix = True
        includeEnergyItemsAppendix = True
        includeUnbalancedScenariosAppendix = True

        includeHeadersAndFooters = True
    End Sub


    ''' <summary>
    ''' Copies every flag one by one. A new field added to the class must also be copied here, or
    ''' clones will silently fall back to its default. The title and description strings are shared
    ''' with the original, which is harmless because strings are immutable.
    ''' </summary>
    Public Function clone() As ReportConfigOptions
        Dim cloned As New ReportConfigOptions(title, description)
        cloned.includeCoverPage = includeCoverPage

        cloned.includeProposedScenario = includeProposedScenario
        cloned.onlyIncludeProposedScenario = onlyIncludeProposedScenario
        cloned.includeScenarioLayoutImages = includeScenarioLayoutImages
        cloned.includeScenarioSummaryTable = includeScenarioSummaryTable
        cloned.includeScenarioEnergyBreakdowns = includeScenarioEnergyBreakdowns
        cloned.includeScenarioMonthlyBreakdowns = includeScenarioMonthlyBreakdowns
        cloned.includeScenarioEnergyBalance = includeScenarioEnergyBalance

        cloned.includeCo2Comparisons = includeCo2Comparisons
        cloned.includeNonRenComparisons = includeNonRenComparisons
        cloned.includeCapitalComparisons = includeCapitalComparisons
        cloned.includeRunningCostsComparisons = includeRunningCostsComparisons
        cloned.includePaybackComparisons = includePaybackComparisons

        cloned.includeFeedInTariffSummary = includeFeedInTariffSummary
        cloned.includeFeedInTariffCostBenefitAnalysis = includeFeedInTariffCostBenefitAnalysis

        cloned.includeReferencesAppendix = includeReferencesAppendix
        cloned.includeFuelTablesAppendix = includeFuelTablesAppendix
        cloned.includeEnergyItemsAppendix = includeEnergyItemsAppendix
        cloned.includeUnbalancedScenariosAppendix = includeUnbalancedScenariosAppendix

        cloned.includeHeadersAndFooters = includeHeadersAndFooters

        Return cloned
    End Function
End Class
