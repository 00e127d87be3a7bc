''' <summary>
''' Names selectable data layouts, such as monthly, annual, stacked and table forms.
''' </summary>
Public Enum DataType
    comparison
    scenarioBreakdown
    monthly
    annual
    stacked
    singleBar
    Table
    DtAnnualBreakdown
    DtAnnualBreakdownTransposed
    DtMonthlyDetailed
    DtMonthlySummary
    dvTotal
    energyDeliveredCO2
End Enum
