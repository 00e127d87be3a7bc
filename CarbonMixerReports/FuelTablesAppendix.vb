' Adds only the section heading for the fuel tables appendix through Report.addSectionHeading; no
' fuel table content is written to the document.
Imports C1.C1Preview

Public Class FuelTablesAppendix
    Inherits ReportComponent

    Public Overrides Function getLabel() As String
        Return "Appendix - Fuel Tables"
    End Function

    Public Overrides Function getDescription() As String
        Return "Adds details of the fuel tables used in the project"
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        Report.addSectionHeading(getLabel())

    End Sub
End Class
