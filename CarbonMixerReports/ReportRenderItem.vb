' Base class for report building blocks: each subclass produces one C1 preview render object, and
' its contents come from the protected getters here. Those getters return fixed text, except the
' report time, which comes from the system clock. A subclass can therefore fill a table or header
' without any knowledge of the project data.
Imports C1.Win.C1Preview
Public MustInherit Class ReportRenderItem

    Public MustOverride Function generateRenderObject() As C1.C1Preview.RenderObject

    Protected Function getProjectReference() As String
        Return "Project Reference"
    End Function

    Protected Function getProjectAssessor() As String
        Return "Project Assessor"
    End Function

    Protected Function getProjectName() As String
        Return "Project Name"
    End Function

    Protected Function getReportTitle() As String
        Return "Report Title"
    End Function

    Protected Function getProjectLocation() As String
        Return "Project Location"
    End Function

    ''' <summary>
    ''' Reads the local clock on every call, so two calls during one render can return different
    ''' times.
    ''' </summary>
    Protected Function getReportDateTime() As DateTime
        Return Now()
    End Function

    Protected Function getProjectFileName() As String
        Return "test-project.cmpx"
    End Function

    Protected Function getCompanyName() As String
        Return "Company Name"
    End Function

    Protected Function getProjectEmail() As String
        Return "jane.doe@mail.example"
    End Function

    Protected Function getProjectPhone() As String
        Return "01632 960 123"
    End Function

    Protected Function getProjectClientName() As String
        Return "Client Name"
    End Function

End Class
