' Shows a modal dialog where the user picks which report sections to include, edits the project
' and user details printed in the report, and chooses a cover image and company logo, then hands
' the result to the report. configure is the entry point: it reads the report's option object into
' a checkbox tree, loads the first project row and the saved company info into text and picture
' boxes, and then blocks on ShowDialog. Each checkbox change is written straight into that option
' object as it happens. Text and image edits are written back only when the dialog closes with OK,
' after which a ReportInput is built and passed to the report's initialise.
Imports System.IO
Imports serialisationDefinitions
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports CarbonMixerDataEngine
Imports System.Drawing.Imaging
Public Class ReportConfigurationDialog
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Saved user and company defaults, loaded in configure. It seeds empty user fields of the
    ''' project and is updated from the dialog when those fields differ after OK.
    ''' </summary>
    Private _companyInfo As CompanyInfo

    ''' <summary>
    ''' Set in configure before populateImageBoxes runs, because findCoverImage and saveCoverImage
    ''' read the project folder through it.
    ''' </summary>
    Private report As TheReport
    Private coverImagePath As String
    Private projectRow As tblCarbonMixerProjectRow
    ''' <summary>
    ''' Only set after OK. It stays False when the dialog is cancelled.
    ''' </summary>
    Private _userChangedProjectData As Boolean = False

    Private configOptions As ReportConfigOptions

    ''' <summary>
    ''' Each node stands for exactly one flag in configOptions. The AfterCheck handler matches nodes
    ''' by reference, not by text, so a node's caption can be changed without breaking that mapping.
    ''' </summary>
    Private coverPageNode As New TreeNode("Cover page")
    Private proposedScenarioNode As New TreeNode("Proposed scenario")
    Private scenariosNode As New TreeNode("Scenarios")
    Private onlyProposedScenarioNode As New TreeNode("Show only final scenario and its baseline")
    Private scenarioSummaryTableNode As New TreeNode("Scenarios considered")
    Private scenarioLayoutImagesNode As New TreeNode("Scenario layout images")
    Private energyBreakdownsNode As New TreeNode("Energy and CO2 breakdown")
    Private monthlyBreakdownsNode As New TreeNode("Monthly breakdown")
    Private scenarioEnergyBalanceNode As New TreeNode("Energy balance")
    Private comparisonsNode As New TreeNode("Comparisons")
    Private co2ComparisonsNode As New TreeNode("CO2 emissions")
    Private nonRenComparisonsNode As New TreeNode("Non-renewable energy")
    Private capitalComparisonsNode As New TreeNode("Capital costs")
    Private runningCostsComparisonsNode As New TreeNode("Annual running costs")
    Private paybackComparisonsNode As New TreeNode("Payback")
    Private feedInTariffNode As New TreeNode("Feed-in tariff")
    Private feedInTariffSummaryNode As New TreeNode("Summary table")
    Private feedInTariffCostBenefitAnalysisNode As New TreeNode("Cost benefit analysis")
    Private appendicesNode As New TreeNode("Appendices")
    Private referencesNode As New TreeNode("References")
    Private fuelTableNode As New TreeNode("Fuel tables")
    Private energyItemsNode As New TreeNode("Energy items")
    Private unbalancedScenariosNode As New TreeNode("Unbalanced scenarios")
    Private headersAndFootersNode As New TreeNode("Page headers and footers")


    ''' <summary>
    ''' Builds the checkbox tree once per dialog. Top-level sections hold their sub-options as child
    ''' nodes, but checking a parent does not check or uncheck its children; each node only toggles
    ''' its own flag.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'Add tree nodes
        ConfigTreeView.Nodes.Add(coverPageNode)

        ConfigTreeView.Nodes.Add(proposedScenarioNode)

        ConfigTreeView.Nodes.Add(scenariosNode)

        scenariosNode.Nodes.Add(onlyProposedScenarioNode)
        scenariosNode.Nodes.Add(scenarioSummaryTableNode)
        scenariosNode.Nodes.Add(energyBreakdownsNode)
        scenariosNode.Nodes.Add(monthlyBreakdownsNode)
        scenariosNode.Nodes.Add(scenarioEnergyBalanceNode)


        ConfigTreeView.Nodes.Add(comparisonsNode)
        comparisonsNode.Nodes.Add(co2ComparisonsNode)
        comparisonsNode.Nodes.Add(nonRenComparisonsNode)
        comparisonsNode.Nodes.Add(capitalComparisonsNode)
        comparisonsNode.Nodes.Add(runningCostsComparisonsNode)
        comparisonsNode.Nodes.Add(paybackComparisonsNode)


        ConfigTreeView.Nodes.Add(feedInTariffNode)
        feedInTariffNode.Nodes.Add(feedInTariffSummaryNode)
        feedInTariffNode.Nodes.Add(feedInTariffCostBenefitAnalysisNode)


        ConfigTreeView.Nodes.Add(appendicesNode)
        appendicesNode.Nodes.Add(referencesNode)
        appendicesNode.Nodes.Add(fuelTableNode)
        appendicesNode.Nodes.Add(energyItemsNode)
        appendicesNode.Nodes.Add(unbalancedScenariosNode)


        ConfigTreeView.Nodes.Add(headersAndFootersNode)

    End Sub

    ''' <summary>
    ''' Returns True only when the user pressed OK. In that case the project row, company info,
    ''' cover image and report input have all been updated. The report must have at least one
    ''' project row, because Rows(0) is read without a check.
    ''' </summary>
    Public Function configure(ByVal report As TheReport) As Boolean
        configOptions = report.getConfigOptions()

        Me.Text = report.getReportTitle() + " Configuration"
        populateConfigTree()

        projectRow = CType(report.getCMData().dsCarbonMixer.tblCarbonMixerProject.Rows(0), tblCarbonMixerProjectRow)

        Me.report = report

        _companyInfo = CompanyInfo.Load()
        populateTextBoxes()
        populateImageBoxes()

        ' Blocks until OKButton or CancelButton sets DialogResult. Closing the window any other
        ' way gives Cancel, so the method returns False and no text or image edits are saved.
        Dim dlgResult As DialogResult = Me.ShowDialog()

        If dlgResult <> Windows.Forms.DialogResult.OK Then
            Return False
        End If

        ' The cover image is saved before the text values so that both are on disk before the
        ' report is initialised below.
        saveCoverImage()
        saveTextBoxValues()

        ' RowState has to be read before AcceptChanges, which resets it to Unchanged. Any
        ' assignment marks the row Modified, including the defaults filled in by
        ' populateTextBoxes, even if the user edited nothing.
        _userChangedProjectData = (projectRow.RowState <> DataRowState.Unchanged)
        projectRow.AcceptChanges()

        Dim sProjectFname As String = Path.GetFileName(report.getCMData.sCurrentProjectFilename)
        ' pbCoverImage.Image is Nothing when no cover image was found and none was chosen.
        ' ReportInput then receives no image.
        Dim repinit As New ReportInput(sProjectFname, report.getReportTitle, pbCoverImage.Image, _companyInfo, projectRow)
        report.initialise(repinit)

        ' ShowDialog has already returned at this point. DoEvents processes pending window
        ' messages so the dialog disappears before the caller continues.
        Me.Close()
        Application.DoEvents()

        Return True
    End Function

    Private Sub populateTextBoxes()
        tbProjectName.Value = projectRow.ProjectName
        tbReference.Value = projectRow.UserReference
        tbLocation.Value = projectRow.Location
        If projectRow.IsClientNameNull Then
            tbClientName.Value = ""
        Else
            tbClientName.Value = projectRow.ClientName
        End If


        ' Filling these fields changes the row's state, so userChangedProjectData will report True
        ' for such a project after OK.
        If projectRow.IsUserNameNull Then 'For the rare case of old projects projects
            projectRow.UserName = _companyInfo.UserName
            projectRow.UserCompany = _companyInfo.CompanyName
            projectRow.UserPhone = _companyInfo.PhoneNumber
            projectRow.UserEmail = _companyInfo.Email
        End If
        tbMyCompany.Value = projectRow.UserCompany
        tbMyEmail.Value = projectRow.UserEmail
        tbMyName.Value = projectRow.UserName
        tbMyNumber.Value = projectRow.UserPhone
        tbAssessor.Value = projectRow.Assessor

    End Sub

    ''' <summary>
    ''' Copies every text box into the project row. The four user fields are then compared with the
    ''' saved company info.
    ''' </summary>
    Private Sub saveTextBoxValues()
        projectRow.UserCompany = tbMyCompany.Value
        projectRow.ProjectName = tbProjectName.Value
        projectRow.UserReference = tbReference.Value
        projectRow.Location = tbLocation.Value
        projectRow.ClientName = tbClientName.Value
        projectRow.Assessor = tbAssessor.Value
        projectRow.ClientName = tbClientName.Value
        projectRow.UserCompany = tbMyCompany.Value
        projectRow.UserName = tbMyName.Value
        projectRow.UserPhone = tbMyNumber.Value
        projectRow.UserEmail = tbMyEmail.Value

        _companyInfo.Save()
        'If no changes have been made, don't save
        If ((tbMyCompany.Text = _companyInfo.CompanyName) And (tbMyEmail.Text = _companyInfo.Email) _
            And (tbMyName.Text = _companyInfo.UserName) And (tbMyNumber.Text = _companyInfo.PhoneNumber)) Then

            Return
        End If
        ' The values are copied from projectRow, which was just filled from the text boxes, so the
        ' saved defaults take the user's edits. For example, changing only the phone number fails
        ' the comparison above and all four fields are rewritten and saved.
        _companyInfo.UserName = projectRow.UserName
        _companyInfo.CompanyName = projectRow.UserCompany
        _companyInfo.PhoneNumber = projectRow.UserPhone
        _companyInfo.Email = projectRow.UserEmail
        _companyInfo.Save()
    End Sub

    ''' <summary>
    ''' The logo comes from the company info. The cover image comes from the first matching file
    ''' found by findCoverImage.
    ''' </summary>
    Private Sub populateImageBoxes()
        pbCompanyLogo.Image = _companyInfo.Logo

        Dim path As String = findCoverImage(".gif", ".jpg", ".png", ".bmp")
        If (Not IsNothing(path)) Then
            ' A copy is shown, so the file is not held open and saveCoverImage can replace it.
            Using fileImage As New Bitmap(path)
                pbCoverImage.Image = New Bitmap(fileImage)
            End Using
        End If
        ' An image loaded from disk, possibly from the shared resources folder, is not copied into
        ' the project folder. That happens only if the user picks a new image.
        coverImageChanged = False

    End Sub

    ''' <summary>
    ''' coverImageChanged is set only by dlgOpenCoverImage_FileOk and read by saveCoverImage.
    ''' populating is True while populateConfigTree is setting checkboxes.
    ''' </summary>
    Private coverImageChanged As Boolean = False
    Private populating As Boolean = False
    Private Sub populateConfigTree()
        ' Setting Checked raises AfterCheck, which calls back into this method. The populating
        ' flag stops that handler from writing the values back and stops this method from
        ' recursing.
        If populating Then Return
        populating = True

        coverPageNode.Checked = configOptions.includeCoverPage
        proposedScenarioNode.Checked = configOptions.includeProposedScenario
        scenarioSummaryTableNode.Checked = configOptions.includeScenarioSummaryTable
        scenariosNode.Checked = configOptions.includeScenarios
        onlyProposedScenarioNode.Checked = configOptions.onlyIncludeProposedScenario
        scenarioLayoutImagesNode.Checked = configOptions.includeScenarioLayoutImages
        energyBreakdownsNode.Checked = configOptions.includeScenarioEnergyBreakdowns
        monthlyBreakdownsNode.Checked = configOptions.includeScenarioMonthlyBreakdowns
        scenarioEnergyBalanceNode.Checked = configOptions.includeScenarioEnergyBalance
        comparisonsNode.Checked = configOptions.includeComparisons
        co2ComparisonsNode.Checked = configOptions.includeCo2Comparisons
        nonRenComparisonsNode.Checked = configOptions.includeNonRenComparisons
        capitalComparisonsNode.Checked = configOptions.includeCapitalComparisons
        runningCostsComparisonsNode.Checked = configOptions.includeRunningCostsComparisons
        paybackComparisonsNode.Checked = configOptions.includePaybackComparisons
        feedInTariffNode.Checked = configOptions.includeFeedInTariff
        feedInTariffSummaryNode.Checked = configOptions.includeFeedInTariffSummary
        feedInTariffCostBenefitAnalysisNode.Checked = configOptions.includeFeedInTariffCostBenefitAnalysis
        appendicesNode.Checked = configOptions.includeAppendices
        referencesNode.Checked = configOptions.includeReferencesAppendix
        fuelTableNode.Checked = configOptions.includeFuelTablesAppendix
        energyItemsNode.Checked = configOptions.includeEnergyItemsAppendix
        unbalancedScenariosNode.Checked = configOptions.includeUnbalancedScenariosAppendix
        headersAndFootersNode.Checked = configOptions.includeHeadersAndFooters

        populating = False
    End Sub


    Private Sub ConfigTreeView_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ConfigTreeView.AfterCheck
        ' Ignores the check events raised by populateConfigTree itself, so only user clicks change
        ' configOptions.
        If populating Then Return
        Dim checked As Boolean = e.Node.Checked

        If e.Node Is coverPageNode Then
            configOptions.includeCoverPage = checked

        ElseIf e.Node Is proposedScenarioNode Then
            configOptions.includeProposedScenario = checked

        ElseIf e.Node Is scenariosNode Then
            configOptions.includeScenarios = checked
        ElseIf e.Node Is onlyProposedScenarioNode Then
            configOptions.onlyIncludeProposedScenario = checked
        ElseIf e.Node Is scenarioSummaryTableNode Then
            configOptions.includeScenarioSummaryTable = checked
        ElseIf e.Node Is scenarioLayoutImagesNode Then
            configOptions.includeScenarioLayoutImages = checked
        ElseIf e.Node Is energyBreakdownsNode Then
            configOptions.includeScenarioEnergyBreakdowns = checked
        ElseIf e.Node Is monthlyBreakdownsNode Then
            configOptions.includeScenarioMonthlyBreakdowns = checked
        ElseIf e.Node Is scenarioEnergyBalanceNode Then
            configOptions.includeScenarioEnergyBalance = checked
        ElseIf e.Node Is comparisonsNode Then
            configOptions.includeComparisons = checked
        ElseIf e.Node Is co2ComparisonsNode Then
            configOptions.includeCo2Comparisons = checked
        ElseIf e.Node Is nonRenComparisonsNode Then
            configOptions.includeNonRenComparisons = checked
        ElseIf e.Node Is capitalComparisonsNode Then
            configOptions.includeCapitalComparisons = checked
        ElseIf e.Node Is runningCostsComparisonsNode Then
            configOptions.includeRunningCostsComparisons = checked
        ElseIf e.Node Is paybackComparisonsNode Then
            configOptions.includePaybackComparisons = checked
        ElseIf e.Node Is feedInTariffNode Then
            configOptions.includeFeedInTariff = checked
        ElseIf e.Node Is feedInTariffSummaryNode Then
            configOptions.includeFeedInTariffSummary = checked
        ElseIf e.Node Is feedInTariffCostBenefitAnalysisNode Then
            configOptions.includeFeedInTariffCostBenefitAnalysis = checked
        ElseIf e.Node Is appendicesNode Then
            configOptions.includeAppendices = checked
        ElseIf e.Node Is referencesNode Then
            configOptions.includeReferencesAppendix = checked
        ElseIf e.Node Is fuelTableNode Then
            configOptions.includeFuelTablesAppendix = checked
        ElseIf e.Node Is energyItemsNode Then
            configOptions.includeEnergyItemsAppendix = checked
        ElseIf e.Node Is unbalancedScenariosNode Then
            configOptions.includeUnbalancedScenariosAppendix = checked
        ElseIf e.Node Is headersAndFootersNode Then
            configOptions.includeHeadersAndFooters = checked
        End If

        ' Re-syncs every checkbox from configOptions after the one changed flag has been stored.
        populateConfigTree()
    End Sub

    Public Function userChangedProjectData() As Boolean
        Return _userChangedProjectData
    End Function

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs only when the user confirms a file in the open dialog. The new image is written to the
    ''' project folder as a PNG by saveCoverImage after OK.
    ''' </summary>
    Private Sub dlgOpenCoverImage_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpenCoverImage.FileOk
        coverImageChanged = True
        pbCoverImage.Image = New Bitmap(dlgOpenCoverImage.FileName)
    End Sub


    ''' <summary>
    ''' Replaces only the four user fields with the saved defaults. The project fields are left as
    ''' they are.
    ''' </summary>
    Private Sub btnLoadDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadDefaults.Click
        tbMyName.Value = _companyInfo.UserName
        tbMyCompany.Value = _companyInfo.CompanyName
        tbMyNumber.Value = _companyInfo.PhoneNumber
        tbMyEmail.Value = _companyInfo.Email
    End Sub


    Private Sub btnChangeCoverImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCoverImage.Click
        ' The result is not checked here, because dlgOpenCoverImage_FileOk handles a confirmed
        ' choice.
        dlgOpenCoverImage.ShowDialog()
    End Sub


    Private Sub btnChangeLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeLogo.Click
        ' The logo is imported into the company info straight away, even if the dialog is later
        ' cancelled, and then shown from its stored copy.
        If dlgOpenCompanyLogo.ShowDialog() = DialogResult.OK Then
            _companyInfo.importLogo(dlgOpenCompanyLogo.FileName)
            pbCompanyLogo.Image = _companyInfo.Logo
        End If
    End Sub

    ''' <summary>
    ''' Writes the cover image as ReportCoverImage.png in the project folder. It does so only when
    ''' the user picked a new image during this dialog.
    ''' </summary>
    Private Sub saveCoverImage()
        If (pbCoverImage.Image Is Nothing) Or Not coverImageChanged Then
            Return
        End If
        ' The folder is joined with a leading separator, so sProjectFolder must not end in a
        ' separator. For example, C:\Proj gives C:\Proj\ReportCoverImage.png.
        Dim coverImagePath As String = report.getCMData().sProjectFolder & IO.Path.DirectorySeparatorChar & "ReportCoverImage.png"
        ' In a read-only project folder the image is left unsaved, with no message.
        If FileManager.isInReadOnlyDir(coverImagePath) Then
            Return
        End If
        ' Any error while deleting or writing the file is swallowed. The cover image is then left
        ' unsaved, and configure still goes on to initialise the report.
        Try
            If File.Exists(coverImagePath) Then
                File.Delete(coverImagePath)
            End If

            pbCoverImage.Image.Save(coverImagePath, ImageFormat.Png)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The project folder is searched for every extension before the resources folder is tried, so
    ''' any project image wins over a shared one. For example, with extensions .gif, .jpg, .png,
    ''' .bmp, a project that has only ReportCoverImage.png returns that file even if the resources
    ''' folder holds ReportCoverImage.gif.
    ''' </summary>
    Private Function findCoverImage(ByVal ParamArray fileExtensions() As String) As String
        For Each fileExt As String In fileExtensions

            Dim coverImageFilename As String = IO.Path.DirectorySeparatorChar & "ReportCoverImage" & fileExt
            Dim projectFolder As String = report.getCMData.sProjectFolder
            Dim coverImagePath As String = projectFolder & coverImageFilename

            If (System.IO.File.Exists(coverImagePath)) Then
                ' Cover image exists in project folder
                Return coverImagePath
            End If

        Next
        For Each fileExt As String In fileExtensions
            Dim coverImageFilename As String = IO.Path.DirectorySeparatorChar & "ReportCoverImage" & fileExt

            Dim coverImagePath As String = CarbonMixerDataEngine.FileManager.RESOURCES_PATH & coverImageFilename
            If System.IO.File.Exists(coverImagePath) Then
                ' Cover image exists in resources folder
                Return coverImagePath
            End If
        Next
        ' No cover image was found in either folder. populateImageBoxes then leaves the picture
        ' box empty.
        Return Nothing

    End Function

End Class
