''' <summary>
''' Holds the details a report prints about itself and its project for report code to read through
''' read-only properties. Title, project file name, cover image and creation time are fixed in the
''' constructor. The project properties read fields of the held project row, and the My properties
''' and CompanyLogo read the held company info, each at the time of the call. Any getter that reads
''' the row or the company info throws NullReferenceException if that object was passed as Nothing.
''' </summary>
Public Class ReportInput

    Private companyInfo As serialisationDefinitions.CompanyInfo
    Private reportTime As DateTime
    Private projectRow As CarbonMixerDataEngine.dsCarbonMixerdb.tblCarbonMixerProjectRow

    Private _reportTitle As String
    Private _coverImage As System.Drawing.Image
    Private _projectFileName As String

    ' constructor 
    Public Sub New(ByVal projectFileName As String, ByVal reportTitle As String, ByVal coverImage As System.Drawing.Image, ByVal companyInfo As serialisationDefinitions.CompanyInfo, ByVal projectRow As CarbonMixerDataEngine.dsCarbonMixerdb.tblCarbonMixerProjectRow)
        _projectFileName = projectFileName
        Me.companyInfo = companyInfo
        ' The time is taken once here, so every read of ReportDateTime returns the same instant,
        ' however long the report takes to build.
        Me.reportTime = Now
        Me.projectRow = projectRow
        Me._reportTitle = reportTitle
        Me._coverImage = coverImage
    End Sub

    
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Properties that deliver report info to the reports
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public ReadOnly Property ReportDateTime() As DateTime
        Get
            Return reportTime
        End Get
    End Property

    Public ReadOnly Property ReportTitle() As String
        Get
            Return _reportTitle
        End Get
    End Property

    Public ReadOnly Property ProjectName() As String
        Get
            ' Read from the row on each call rather than stored in this object, so its value is
            ' whatever the row holds when the report asks for it.
            Return projectRow.ProjectName
        End Get
    End Property

    Public ReadOnly Property ProjectFileName() As String
        Get
            Return _projectFileName
        End Get
    End Property

    Public ReadOnly Property Reference() As String
        Get
            Return projectRow.UserReference
        End Get
    End Property

    Public ReadOnly Property Assessor() As String
        Get
            Return projectRow.Assessor
        End Get
    End Property

    Public ReadOnly Property Location() As String
        Get
            Return projectRow.Location
        End Get
    End Property

    Public ReadOnly Property ClientName() As String
        Get
            Return projectRow.ClientName
        End Get
    End Property

    Public ReadOnly Property MyName() As String
        Get
            ' UserName, PhoneNumber, Email, CompanyName and Logo all come from the one company
            ' info object given to the constructor.
            Return companyInfo.UserName
        End Get
    End Property

    Public ReadOnly Property MyPhone() As String
        Get
            Return companyInfo.PhoneNumber
        End Get
    End Property

    Public ReadOnly Property MyEmail() As String
        Get
            Return companyInfo.Email
        End Get
    End Property

    Public ReadOnly Property MyCompany() As String
        Get
            Return companyInfo.CompanyName
        End Get
    End Property

    Public ReadOnly Property CompanyLogo() As System.Drawing.Image
        Get
            Return companyInfo.Logo
        End Get
    End Property

    Public ReadOnly Property CoverImage() As System.Drawing.Image
        Get
            Return _coverImage
        End Get
    End Property

End Class
