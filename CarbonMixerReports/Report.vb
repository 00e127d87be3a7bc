' Holds one report's title, ordered components and input, and turns them into a C1PrintDocument.
' generateReportDocument clones the data, creates the document and styles, and sets an A4
' landscape layout. It then renders each component depth-first, and components call back into
' addSectionHeading for numbered, outlined headings. initialise must be called first, because each
' component is handed the stored ReportInput.
Imports System.Collections.ObjectModel
Imports C1.C1Preview
Imports CarbonMixerDataEngine

Public Class Report
    Private _title As String
    Private _components As Collection(Of ReportComponent)
    Private _originalCmData As clsCmData
    Private _clonedCmData As clsCmData
    Private _reportInput As ReportInput

    Private document As C1PrintDocument
    Private styles As ReportStyles

    Private outlineNumberSequence As New OutlineNumberSequence

    ''' <summary>
    ''' Only stores the title, data and ordered components; nothing is rendered until
    ''' generateReportDocument.
    ''' </summary>
    Friend Sub New(ByVal reportTitle As String, ByVal data As clsCmData, ByVal reportComponents As Collection(Of ReportComponent))
        _title = reportTitle
        _originalCmData = data
        _components = reportComponents
    End Sub

    Public Sub initialise(ByVal reportInput As ReportInput)
        _reportInput = reportInput
    End Sub

    Public Function generateReportDocument() As C1.C1Preview.C1PrintDocument

        'Clone the current CM data so that it is frozen at this point and independent of the
        'user's further interaction with the UI
        _clonedCmData = _originalCmData.deepClone

        document = New C1PrintDocument
        styles = New ReportStyles(document)

        Dim dataSnapshot As clsCmData = _originalCmData.deepClone

        document.StartDoc()

        '*****************************************************************************************
        'Create and apply global page settings
        With document.PageLayout.PageSettings
            .TopMargin = "2cm"
            .BottomMargin = "2cm"
            .LeftMargin = "1cm"
            .RightMargin = "1cm"
            .PaperKind = Drawing.Printing.PaperKind.A4
            .Landscape = True
        End With

        Dim pageStyles As New ReportStyles(document)

        '*****************************************************************************************
        'Main body of the report
        Dim sectionNumber As Integer = 1
        For Each component As ReportComponent In _components
            renderComponent(component)
        Next

        document.EndDoc()
        document.Reflow()

        Return document
    End Function

    Public Function Components() As IEnumerable(Of ReportComponent)
        Return _components
    End Function

    ''' <summary>
    ''' Returns the original data, not the clone taken at generation.
    ''' </summary>
    Public ReadOnly Property CmData() As clsCmData
        Get
            Return _originalCmData
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return _title
        End Get
    End Property

    Public Function addSectionHeading(ByVal text As String) As C1.C1Preview.RenderObject

        ' The sequence yields the next number at the current depth, so headings are numbered in
        ' render order.
        Dim sectionNumber As String = outlineNumberSequence.nextSection()
        Dim headingText As String = sectionNumber & " " & text
        Dim outlineDepth As Integer = outlineNumberSequence.getDepth

        ' Depth 1 gets heading1 and a page break before it, and depth 2 gets heading2 with no
        ' break. Deeper levels keep the heading1 style with no break.
        Dim headingStyle As Style = styles.heading1
        If outlineDepth = 2 Then
            headingStyle = styles.heading2
        End If

        Dim heading As New RenderParagraph(headingStyle)
        heading.Text = headingText

        If outlineDepth = 1 Then
            heading.BreakBefore = C1.C1Preview.BreakEnum.Page
        End If
        document.Body.Children.Add(heading)

        document.Outlines.Add(headingText, heading)

        Return heading
    End Function

    Private Sub renderComponent(ByVal component As ReportComponent)

        ' Excluded components return before initialise, so their subcomponents are skipped too and
        ' take no section numbers.
        If Not component.Included Then Return
        ' Each component gets this report, both the clone and the original data, the input and the
        ' shared styles before it renders.
        component.initialise(Me, _clonedCmData, _originalCmData, _reportInput, styles)
        component.render(document)

        ' Render components that should be slave to their parents
        outlineNumberSequence.startSubSection()
        For Each subcomponent As ReportComponent In component.getSubComponents
            renderComponent(subcomponent)
        Next
        outlineNumberSequence.endSubSection()

    End Sub

End Class
