' Builds an appendix with one block for each energy demand and supply system in the project.
' render writes a heading, an outline entry and an introduction, then passes each row of
' SelectProjectEnergyObjects to renderEnergySystemEntry. Each entry shows the system name above
' renderMoreInformation, which uses the same name to look up the energy object and show its source
' of data. It also adds an optional rich-text file through renderRTFIfAvailable and loadRTF,
' trying the project folder first and then the data library.
Imports C1.C1Preview

Public Class EnergySystemsAppendix
    Inherits ReportComponent

    Public Overrides Function getDescription() As String
        Return "Adds details for all of the energy demand and supply systems used in the project. Further details of the systems are provided where they are available."

    End Function

    Public Overrides Function getLabel() As String
        Return "Appendix - Energy Items"
    End Function

    Public Overrides Sub render(ByVal document As C1PrintDocument)
        'Create a RenderArea to contain everything
        Dim area As New RenderArea

        'Add the heading
        Dim heading As New RenderParagraph(Styles.heading1)
        heading.Text = getLabel()
        ' Registers the heading in the document outline under the label, so readers can jump
        ' straight to this appendix.
        document.Outlines.Add(getLabel(), heading)
        area.Children.Add(heading)


        Dim text As New RenderText("The following are all of the energy demand and supply systems used in this project. Further details of the systems are provided where they are available.")
        area.Children.Add(text)

        'Get all the energy system items
        Dim energyItemTable As DataTable = CarbonMixerDataEngine.SelectProjectEnergyObjects.from(CmData.dsCarbonMixer)
        ' One entry is added per row, in the order the table returns them; an empty table leaves
        ' only the heading and introduction.
        For Each energyItem As DataRow In energyItemTable.Rows
            area.Children.Add(renderEnergySystemEntry(energyItem))
        Next

        ' Add the area to the document
        document.Body.Children.Add(area)
    End Sub

    Private Function renderEnergySystemEntry(ByVal energySystemRow As DataRow) As RenderObject
        ' We use an area containing a heading and more information area
        ' so that we can keep the heading with some of the more information
        Dim entryArea As New RenderArea
        ' SplitIfLarge keeps a system's heading and its details together on one page, and splits
        ' the entry only when it is too large to fit on a page.
        entryArea.SplitVertBehavior = SplitBehaviorEnum.SplitIfLarge

        ' Add the heading
        Dim headingText As New RenderParagraph(Styles.heading2)
        headingText.Text = CStr(energySystemRow.Item("EnergyObjectName"))
        entryArea.Children.Add(headingText)

        ' Add the More Information area
        Dim moreInformationArea As RenderObject
        ' The name is read again because it is also the key for the energy object lookup and the
        ' RTF file name; a DBNull name makes CStr throw.
        moreInformationArea = renderMoreInformation(CStr(energySystemRow.Item("EnergyObjectName")))
        entryArea.Children.Add(moreInformationArea)

        Return entryArea
    End Function

    Private Function renderMoreInformation(ByVal energyObjectName As String) As RenderArea
        Dim moreInformationArea As New RenderArea
        ' Get the object
        Dim energyObject As CarbonMixerDataEngine.EnergyObject
        Dim sourceOfDataText As RenderText
        energyObject = CmData.EnergyObjectManager.GetEnergyObjectByName(energyObjectName)

        ' The source of data
        Dim sourceOfData As String
        sourceOfData = energyObject.SourceOfData
        ' A null or empty source is replaced by a placeholder, so the entry always has a source
        ' line.
        If String.IsNullOrEmpty(sourceOfData) Then
            sourceOfData = "No reference provided"
        End If
        sourceOfDataText = New RenderText(sourceOfData)

        ' Is it a web hyperlink
        If sourceOfData.StartsWith("http://") Then
            ' Only text that begins with the plain http prefix becomes clickable, using the whole
            ' string as the file link target; any other text stays plain.
            Dim link As C1LinkTarget = New C1LinkTargetFile(sourceOfData)
            sourceOfDataText.Hyperlink = New C1Hyperlink(link)
        End If

        moreInformationArea.Children.Add(sourceOfDataText)

        ' Is there an RTF file
        Dim optionalRTFFile As RenderObject
        optionalRTFFile = renderRTFIfAvailable(energyObjectName)
        If optionalRTFFile IsNot Nothing Then
            moreInformationArea.Children.Add(optionalRTFFile)
        End If

        Return moreInformationArea
    End Function

    ''' <summary>
    ''' The project folder copy is tried first, so for an object named Boiler a project's
    ''' "Boiler.rtf" wins over the library's file of the same name; Nothing comes back when neither
    ''' loads.
    ''' </summary>
    Private Function renderRTFIfAvailable(ByVal energyObjectName As String) As RenderObject
        ' Check project folder
        Dim fileName As String = OriginalCmData.sProjectFolder & "\" & energyObjectName & ".rtf"
        Dim rtf As RenderObject
        rtf = loadRTF(fileName)
        If rtf IsNot Nothing Then
            Return rtf
        End If

        ' Check data library
        fileName = CarbonMixerDataEngine.FileManager.DATA_LIBRARY_PATH & "\" & energyObjectName & ".rtf"
        rtf = loadRTF(fileName)

        Return rtf
    End Function

    Private Function loadRTF(ByVal fileName As String) As RenderObject
        ' Any failure while opening or reading, such as a missing file, returns Nothing, which the
        ' callers treat as no RTF available.
        Try
            Using sr As New System.IO.StreamReader(fileName)
                Dim rtt As New RenderRichText(sr.ReadToEnd)
                sr.Close()
                Return rtt
            End Using
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class
