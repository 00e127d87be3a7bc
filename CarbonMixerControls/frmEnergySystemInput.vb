' Dialog for adding an energy system to the current scenario or editing an existing one. It edits
' the label, quantity and load fraction, and for buildings the matching treated area, while
' showing a characteristics chart and supplier links for the chosen energy object. One of the two
' Initialise overloads must be called first: it sets either existingSystem (edit) or energyObject
' (new), and the rest of the code reads the name and type through enObjName and enObjType.
' Synchronise copies data-set values into the controls, and the text, key and slider handlers keep
' quantity, area and load in step. updateCmData writes the values back and refreshes the data, and
' the form is hidden rather than closed so one instance can be reused.
Imports CarbonMixerDataEngine
Imports Common


Public Class frmEnergySystemInput

    ''' <summary>
    ''' Stays True until updateCmData succeeds; InitialiseCommon resets it to True, so after the
    ''' form hides it tells whether anything was applied since the last initialisation.
    ''' </summary>
    Public Cancel As Boolean = True
    Dim cmData As clsCmData
    Dim existingSystem As EnergySystem 'if null then new system
    ''' <summary>
    ''' Set directly by the new-system Initialise overload, then replaced in Synchronise by the
    ''' object looked up from the name label, so it follows the user's selection.
    ''' </summary>
    Dim energyObject As EnergyObject

    ''' <summary>
    ''' True when the label box should show the energy object's name rather than a separate
    ''' description, i.e. for new systems or when the existing description equals the object name.
    ''' </summary>
    Dim trackEnergyObjectName As Boolean

    Const shortNameLength As Integer = 30

    Public Event CurrentEnergySystemDeleted()

    Private editorPanel As DatabaseEditorPanel
    Public Property DatabaseEditorPanel() As DatabaseEditorPanel
        Get
            Return editorPanel
        End Get
        Set(ByVal value As DatabaseEditorPanel)
            editorPanel = value
        End Set
    End Property

    Public ReadOnly Property isNewEnSys() As Boolean
        Get
            Return existingSystem Is Nothing
        End Get
    End Property

    ''' <summary>
    ''' An existing system wins over energyObject, so when editing, the name and type stay those of
    ''' the system as it was stored, even after another object is picked in the dialog.
    ''' </summary>
    Private ReadOnly Property enObjName() As String
        Get
            If existingSystem IsNot Nothing Then
                Return existingSystem.EnergyObjectName
            End If
            Return energyObject.EnergyObjectName
        End Get
    End Property

    Private ReadOnly Property enObjType() As EnergyObjectType
        Get
            If existingSystem IsNot Nothing Then
                Return existingSystem.EnergyObjectType
            End If
            Return energyObject.EnergyObjectType
        End Get
    End Property

    'flag used to avoid recursive calls when text is automatically updated
    Dim updatingSelf As Boolean = False

    'flag that prevents the chart from repainting
    Dim chartHidden As Boolean = False


    ''' <summary>
    ''' Only sets tooltips; all data loading happens in InitialiseCommon, which can run many times
    ''' on the same instance.
    ''' </summary>
    Private Sub frmEnergySystemInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip1.SetToolTip(tbLabel, "A short label for the energy system to be used in charts")
        ToolTip1.SetToolTip(EnergySystemNameLabel, "Select an energy system for this energy type")
        ToolTip1.SetToolTip(SelectEnergySystemButton, "Select an energy system for this energy type")
        ToolTip1.SetToolTip(tbQuantity, "Quantity of this energy system. See units of quantity below. Setting 'Autosize' will make this automatic for demand driven systems")
        ToolTip1.SetToolTip(tbUnit, "Units of quantity for this energy system")
        ToolTip1.SetToolTip(tbArea, "The total area of this energy type (where applicable)")
        ToolTip1.SetToolTip(tbLoad, "The fraction of the remaining demand that this system will meet. Only applicable if the demand is met by more than one system, otherwise set to 100%")
        ToolTip1.SetToolTip(btnCancel, "Discard changes than have not already been applied and exit")
        ToolTip1.SetToolTip(btnApply, "Apply the changes")
        ToolTip1.SetToolTip(btnOK, "Apply the changes and exit")
        ToolTip1.SetToolTip(panelQuantity, "Quantity cannot be altered for demand driven plant if auto-sizing is turned on")
        ToolTip1.SetToolTip(ApplyToAllScenariosCheckBox, "Apply this change to all energy items that have the same name as this one as long as it is the same type. This includes the ability to change the name itself")
    End Sub

    ''' <summary>
    ''' The close box only hides the form, so the same instance can be re-initialised later through
    ''' Initialise or RefreshData. Other closes, such as Windows shutting down, go ahead.
    ''' </summary>
    Private Sub frmEnergySystemInput_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only the user's close is turned into a hide; cancelling the close keeps the instance and
        ' its controls alive.
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            e.Cancel = True
            btnCancel_Click(Me, New System.EventArgs)
        End If
    End Sub

    Public Sub Initialise(ByVal enObj As EnergyObject, ByVal cmDataPassedIn As clsCmData)
        existingSystem = Nothing
        energyObject = enObj
        cmData = cmDataPassedIn
        InitialiseCommon()
    End Sub

    Public Sub Initialise(ByVal enSysTemp As EnergySystem, ByVal cmdataPassedIn As clsCmData)
        existingSystem = enSysTemp
        energyObject = Nothing
        cmData = cmdataPassedIn
        InitialiseCommon()
    End Sub

    ''' <summary>
    ''' The order matters: the name label must be set before Synchronise, because Synchronise looks
    ''' the energy object up by that text, and setPerUnitBuildingTo100m2 must follow Synchronise,
    ''' which has just set the quantity and, through its ValueChanged handler, the slider to 1.
    ''' </summary>
    Private Sub InitialiseCommon()
        Me.Text = "Energy System"
        populateSupplierLinks(enObjName)
        ApplyToAllScenariosCheckBox.Visible = Not isNewEnSys
        If isNewEnSys Then ApplyToAllScenariosCheckBox.Checked = False
        Cancel = True
        Dim numOfAvailableSystems As Integer
        ' The count is passed by reference and filled in by the call.
        cmData.UpdateQryAvailableEnergyObjects(enObjType.ToString, numOfAvailableSystems)
        PanelLoad.Visible = ShouldShowLoad(enObjType)
        trackEnergyObjectName = decideIfTrackingEnergyObjectName()
        EnergySystemNameLabel.Text = enObjName
        Synchronise()
        setPerUnitBuildingTo100m2()

        'only show edit button if the database editor is loaded and the current energy system can be edited inside it
        If editorPanel IsNot Nothing Then
            ' Visible only for an existing system that the editor panel reports it can edit; if no
            ' editor panel is set, the button keeps whatever visibility it already had.
            EditBuildingButton.Visible = Not (isNewEnSys OrElse Not editorPanel.CanEdit(existingSystem))
        End If

    End Sub

    ''' <summary>
    ''' Building and SHW have empty case bodies, so they fall through to End Function and return the
    ''' default False, just like Grid; every other type shows the load panel.
    ''' </summary>
    Public Shared Function ShouldShowLoad(ByVal type As EnergyObjectType) As Boolean
        Select Case type
            Case EnergyObjectType.Building
            Case EnergyObjectType.SHW
            Case EnergyObjectType.Grid
                Return False
            Case Else
                Return True
        End Select

    End Function

    ''' <summary>
    ''' For a new building whose quantity is still 1 and whose treated area per unit is 1, the unit
    ''' is a single square metre, so the quantity starts at 100 instead; e.g. the area field then
    ''' shows 100 × 1 = 100.
    ''' </summary>
    Private Sub setPerUnitBuildingTo100m2()
        If isNewEnSys AndAlso enObjType = EnergyObjectType.Building And sliderQuantity.Value = 1 Then
            Dim buildingInfo As dsCarbonMixerdb.tblObjectInfoBuildingRow
            buildingInfo = cmData.dsCarbonMixer.tblObjectInfoBuilding.GetBuildingInfo(EnergySystemNameLabel.Text)
            If buildingInfo.TreatedArea = 1 Then
                'it is in m2 so show it as 100
                tbQuantity.Value = "100"
                sliderQuantity.Value = 100
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the product link from the energy object's Url and the supplier link from tblSuppliers;
    ''' each label pair is disabled or hidden when its data is null.
    ''' </summary>
    Private Sub populateSupplierLinks(ByVal energyObjectName As String)

        Dim energyObject As dsCarbonMixerdb.tblEnergyObjectsRow
        energyObject = cmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(energyObjectName)

        If Not energyObject.IsUrlNull Then
            Dim url As String = energyObject.Url
            Dim displayText As String = url
            If displayText.StartsWith("http://") Then
                displayText = url.Substring(7)
            End If
            Me.ProductLinkLabel.Text = displayText
            Me.ProductLinkLabel.Visible = True
            Me.ToolTip1.SetToolTip(Me.ProductLinkLabel, url)
            Me.ProductLabel.Enabled = True
        Else
            Me.ProductLinkLabel.Visible = False
            Me.ProductLabel.Enabled = False
        End If

        ' With no supplier id the method stops here, so the supplier label keeps no stale link
        ' data from an earlier object only if the link is hidden, which this branch does.
        If energyObject.IsSupplierIDNull Then
            Me.SupplierLinkLabel.Visible = False
            Me.SupplierLabel.Enabled = False
            Exit Sub
        End If

        Dim supplierID As Integer = energyObject.SupplierID
        Dim supplier As dsCarbonMixerdb.tblSuppliersRow
        supplier = cmData.dsCarbonMixer.tblSuppliers.FindByID(supplierID)

        Dim supplierName As String = Nothing
        Dim supplierUrl As String = Nothing

        If Not supplier Is Nothing Then
            If Not supplier.IsUrlNull Then supplierUrl = supplier.Url
            If Not supplier.IsSupplierNameNull Then supplierName = supplier.SupplierName
        End If

        ' A supplier with a url but no name shows the url as its text; with neither, the link
        ' shows empty text but is still made visible.
        If supplierName Is Nothing And Not supplierUrl Is Nothing Then
            supplierName = supplierUrl
        End If

        Me.SupplierLinkLabel.Links(0).LinkData = supplierUrl
        Me.ToolTip1.SetToolTip(Me.SupplierLinkLabel, supplierUrl)
        Me.SupplierLinkLabel.Text = supplierName

        Me.SupplierLabel.Enabled = True
        Me.SupplierLinkLabel.Visible = True

    End Sub

    ''' <summary>
    ''' Both tests use the stored system, so the result is fixed at initialisation and does not
    ''' change while the user edits the label.
    ''' </summary>
    Private Function decideIfTrackingEnergyObjectName() As Boolean
        Return existingSystem Is Nothing OrElse _
               existingSystem.EnergyObjectName.Equals(existingSystem.Description)
    End Function

    Private Function shortenAndTrimEllipsis(ByVal name As String) As String
        Dim x As String = mCommon.shortenName(name, shortNameLength)
        Return name.TrimEnd("."c) 'trim trailing dots
    End Function

    ''' <summary>
    ''' Does nothing while the form is hidden or before any Initialise; when the data has no current
    ''' system the form hides itself, otherwise it re-initialises on that system.
    ''' </summary>
    Public Sub RefreshData()
        If Me.Visible And Not cmData Is Nothing Then
            If cmData.CurrentEnSys Is Nothing Then
                Me.Hide()
            Else
                Me.Initialise(cmData.CurrentEnSys, Me.cmData)
                Me.EnergySystemNameLabel.Text = Me.existingSystem.EnergyObjectName
                Me.Synchronise()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloads the energy object from the name label and fills the unit, label, load and quantity
    ''' controls from it (new system) or from existingSystem (edit), then updates the area, chart
    ''' and supplier links.
    ''' </summary>
    Private Sub Synchronise()

        Dim objManager As New EnergyObjectManager(cmData.dsCarbonMixer)
        energyObject = objManager.GetEnergyObjectByName(EnergySystemNameLabel.Text)

        ' AutoSize is read from the first project row; quantity editing is disabled when it is on
        ' and the type's precedence value is 30 or more.
        Dim autosize As Boolean = CBool(cmData.dsCarbonMixer.tblCarbonMixerProject.Rows(0)("AutoSize"))

        tbUnit.Value = energyObject.UnitOfMeasure

        panelQuantity.Enabled = Not (enObjType.PrecedenceValue >= 30 And autosize)

        If isNewEnSys Then
            tbLabel.Value = energyObject.EnergyObjectDescription
            tbLoad.Value = 1
            tbQuantity.Value = 1

        Else
            ' When tracking, a newly selected object name becomes the label; otherwise the saved
            ' description is kept.
            tbLabel.Value = If(trackEnergyObjectName, EnergySystemNameLabel.Text, existingSystem.Description)
            tbLoad.Value = existingSystem.Load
            tbQuantity.Value = existingSystem.Quantity

            setSliderParams()
        End If

        ' The load is a fraction shown as a percentage on the slider, capped at 100: e.g. 0.45
        ' gives 45 and 1.2 gives 100.
        Dim load As Double = CDbl(tbLoad.Value) * 100
        sliderLoad.Value = Math.Min(CInt(load), 100)

        ' Called directly so the area field is recomputed from the new quantity even if the
        ' quantity text did not change.
        tbQuantity_TextChanged(Me, New System.EventArgs)
        refreshChart()
        Me.populateSupplierLinks(EnergySystemNameLabel.Text)
    End Sub

    ''' <summary>
    ''' The maximum is reset to 1000 for quantities up to 1000; a larger quantity gets a maximum of
    ''' twice its value, e.g. 2500 gives a maximum of 5000 and a slider position of 2500.
    ''' </summary>
    Private Sub setSliderParams()
        If Not existingSystem Is Nothing Then
            If existingSystem.Quantity <= 1000.0 Then sliderQuantity.Maximum = 1000
            If existingSystem.Quantity > sliderQuantity.Maximum Then sliderQuantity.Maximum = CInt(existingSystem.Quantity * 2.0)
            sliderQuantity.Value = CInt(existingSystem.Quantity)
        End If

    End Sub

    ''' <summary>
    ''' The chart is built from a local copy of the data holding just this energy object, sized 1
    ''' for a new system or by the data's current system quantity when editing.
    ''' </summary>
    Private Sub refreshChart()
        showChart()
        If cmData Is Nothing Then Exit Sub
        Dim chtType As chartType.ChtType = getChartType()
        Dim quantity As Double = If(isNewEnSys, 1, cmData.CurrentEnSys.Quantity)
        Dim localCmData As clsCmData = CmDataUtils.makeLocalCmData(cmData, energyObject, quantity)

        chtCarbonMixer.Initialise(localCmData, chtType, False, 40.0, -40.0)
        chtCarbonMixer.RefreshData(True)
        chtCarbonMixer.ZoomToFit(True)

    End Sub

    ''' <summary>
    ''' Building, SHW, PV and Wind get the monthly characteristics chart; every other type gets the
    ''' demand-driven one.
    ''' </summary>
    Private Function getChartType() As chartType.ChtType
        If enObjType = EnergyObjectType.Building Or _
           enObjType = EnergyObjectType.SHW Or _
           enObjType = EnergyObjectType.PV Or _
           enObjType = EnergyObjectType.Wind _
        Then Return chartType.ChtType.CharacteristicsMonthly
        Return chartType.ChtType.CharacteristicsDemandDriven
    End Function

    ''' <summary>
    ''' The chartHidden flag makes repeated hide and show calls no-ops, so the chart is only hidden
    ''' or shown on a real change of state.
    ''' </summary>
    Private Sub hideChart()
        If Not chartHidden Then
            chtCarbonMixer.Hide()
            chartHidden = True
        End If

    End Sub

    Private Sub showChart()
        If chartHidden Then
            chtCarbonMixer.Show()
            chartHidden = False
        End If
    End Sub

    ''' <summary>
    ''' Area = quantity × treated area per unit, e.g. 3 × 250 = 750; setting tbArea would fire its
    ''' own TextChanged, which updatingSelf blocks so the two boxes do not feed each other.
    ''' </summary>
    Private Sub tbQuantity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbQuantity.TextChanged
        If updatingSelf Then Exit Sub
        updatingSelf = True

        Try
            ' Rows.Find returns Nothing for names with no building row, and reading TreatedArea
            ' then throws, so non-building objects end up in the Catch that hides the area fields.
            Dim buildingInfo As dsCarbonMixerdb.tblObjectInfoBuildingRow = getBuildingInfo(EnergySystemNameLabel.Text)
            If buildingInfo.TreatedArea > 0 Then
                tbArea.Value = CDbl(Format(tbQuantity.Text, "")) * buildingInfo.TreatedArea
                tbArea.Visible = True
                lbArea.Visible = True
            Else
                tbArea.Visible = False
                lbArea.Visible = False
            End If
        Catch
            tbArea.Visible = False
            lbArea.Visible = False
        End Try

        updatingSelf = False
    End Sub

    ''' <summary>
    ''' The inverse of the quantity handler: quantity = area ÷ treated area per unit, e.g. 750 ÷ 250
    ''' = 3; unparsable area text sets the quantity to 0.
    ''' </summary>
    Private Sub tbArea_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbArea.TextChanged
        If updatingSelf Then Exit Sub
        updatingSelf = True
        Dim buildingInfo As dsCarbonMixerdb.tblObjectInfoBuildingRow = getBuildingInfo(EnergySystemNameLabel.Text)
        Try
            If buildingInfo.TreatedArea <> 0 Then
                tbQuantity.Value = (CDbl(Format(tbArea.Text, "")) / buildingInfo.TreatedArea).ToString
            End If
        Catch
            tbQuantity.Value = 0
        End Try


        updatingSelf = False
    End Sub


    ''' <summary>
    ''' Looks the building row up by its primary key, the energy object name; returns Nothing when
    ''' there is none.
    ''' </summary>
    Private Function getBuildingInfo(ByVal name As String) As dsCarbonMixerdb.tblObjectInfoBuildingRow
        Return CType(cmData.dsCarbonMixer.tblObjectInfoBuilding.Rows.Find(name), dsCarbonMixerdb.tblObjectInfoBuildingRow)
    End Function
    Private Sub sliderQuantity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles sliderQuantity.Scroll
        tbQuantity.Value = sliderQuantity.Value
    End Sub

    ''' <summary>
    ''' Navigation and decimal-point keys are skipped so a half-typed number such as "2." is not
    ''' validated and reset mid-entry.
    ''' </summary>
    Private Sub tbArea_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbArea.KeyUp
        If ignorable(e.KeyCode) Then Exit Sub

        zeroIfNegative(tbArea)
    End Sub

    Private Sub tbQuantity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbQuantity.KeyUp
        If ignorable(e.KeyCode) Then Exit Sub
        zeroIfNegative(tbQuantity)
    End Sub

    ''' <summary>
    ''' Keeps the slider in range by clamping the typed quantity to its minimum and maximum, e.g.
    ''' 5000 with a maximum of 1000 puts the slider at 1000 while the box keeps 5000.
    ''' </summary>
    Private Sub tbQuantity_ValueChanged() Handles tbQuantity.ValueChanged
        sliderQuantity.Value = CInt(Math.Max(Math.Min(CDbl(tbQuantity.Value), sliderQuantity.Maximum), _
                                        sliderQuantity.Minimum))
    End Sub

    Private Sub tbLoad_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbLoad.KeyUp
        If ignorable(e.KeyCode) Then Exit Sub
        zeroIfNegative(tbLoad)
        sliderLoad.Value = Math.Min(CInt(CDbl(tbLoad.Value) * 100), 100)
    End Sub

    ''' <summary>
    ''' If the control rejects its text, the value is set to 0; a value that passes validation is
    ''' left as typed.
    ''' </summary>
    Private Sub zeroIfNegative(ByVal textbox As C1.Win.C1Input.C1TextBox)

        Try
            textbox.ValidateText()
            Dim tryDouble As Double = CDbl(textbox.Value)
        Catch e As C1.Win.C1Input.ValidationException
            textbox.Value = 0
        End Try

    End Sub
    Private Function ignorable(ByRef k As System.Windows.Forms.Keys) As Boolean
        Select Case k
            Case Windows.Forms.Keys.Right, _
                 Windows.Forms.Keys.Left, _
                 Windows.Forms.Keys.Up, _
                 Windows.Forms.Keys.Down, _
                 Windows.Forms.Keys.OemPeriod, _
                 Windows.Forms.Keys.Decimal
                Return True
        End Select

        Return False
    End Function
    ''' <summary>
    ''' Converts the slider position back to a fraction of its maximum, e.g. position 45 with a
    ''' maximum of 100 gives a load of 0.45.
    ''' </summary>
    Private Sub sliderLoad_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles sliderLoad.Scroll
        tbLoad.Value = CDbl(sliderLoad.Value) / sliderLoad.Maximum
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        updateCmData(True)
        Me.Hide()
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        updateCmData(True)
    End Sub

    ''' <summary>
    ''' Only hides the form; changes already written by Apply stay in the data.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub removeGrid()
        Dim gridFound As Boolean = True
        Dim gridExportFound As Boolean = True
        Dim enSys As EnergySystem
        For Each enSys In cmData.enSystemsCurrent
            If gridFound AndAlso enSys.EnergyObjectName = "Grid" Then
                cmData.RemoveEnergySystem(enSys)
                gridFound = False
            ElseIf gridExportFound AndAlso enSys.EnergyObjectName = "Grid Export" Then
                cmData.RemoveEnergySystem(enSys)
                gridExportFound = False
            End If

        Next
    End Sub

    Public Event EnergySystemAdded(ByVal newSys As EnergySystem)
    ''' <summary>
    ''' First records the selected object as the default for its type, then either adds a new system
    ''' or updates the existing one, marks the energy-object tables as changed so dependent queries
    ''' rebuild, and refreshes all data, optionally pushing an undo step.
    ''' </summary>
    Private Sub updateCmData(ByVal bAddToUndoStack As Boolean)

        cmData.setDefaultEnergySystem(enObjType, EnergySystemNameLabel.Text)

        If Me.isNewEnSys Then

            If ApplyToAllScenariosCheckBox.Checked Then
            Else
                Dim newSys As EnergySystem = cmData.AddEnergySystemToCurrentScenario(energyObject, _
                                                    CDbl(tbQuantity.Value), _
                                                    tbLabel.Text, _
                                                    -1, _
                                                    True, _
                                                    CDbl(tbLoad.Value))

                ' Raised before re-initialising, so handlers get the new system while the form
                ' still holds its entered values.
                RaiseEvent EnergySystemAdded(newSys)

                ' From here the form edits the added system, so a second Apply updates it instead
                ' of adding another.
                Initialise(newSys, cmData)
            End If

        Else
            Dim es As EnergySystem
            ' Other systems with the same energy object name at different sites are updated first;
            ' existingSystem must come last because updateEnergySystem compares the form against
            ' existingSystem's old values, and enObjName still reads its old name.
            If ApplyToAllScenariosCheckBox.Checked Then
                For Each es In cmData.enSystems
                    If es.SiteEnergyObjectName <> existingSystem.SiteEnergyObjectName AndAlso es.EnergyObjectName = enObjName Then
                        'change anything that needs changing in this one
                        Me.updateEnergySystem(es)
                    End If
                Next
                Me.updateEnergySystem(existingSystem)
            Else
                Me.updateEnergySystem(existingSystem)
            End If

            cmData.UpdateEnergySystemInScenario(existingSystem)
        End If

        Cancel = False

        'flag energy system dependencies as out of date
        cmData.QueryEngine.DependencyChecker.markAsUpdated("tblSiteEnergyObjects")
        cmData.QueryEngine.DependencyChecker.markAsUpdated("tblEnergyObjects")

        cmData.UpdateQueries()
        cmData.Refresh_All(True, bAddToUndoStack)
    End Sub

    ''' <summary>
    ''' Copies only the fields where the form differs from existingSystem, so other systems receive
    ''' just the user's changes and keep their own values for the rest.
    ''' </summary>
    Private Sub updateEnergySystem(ByVal energySystem As EnergySystem)
        If existingSystem.EnergyObjectName <> EnergySystemNameLabel.Text Then
            energySystem.EnergyObjectName = EnergySystemNameLabel.Text
        End If

        If existingSystem.Description <> tbLabel.Value.ToString Then
            energySystem.Description = tbLabel.Value.ToString
        End If

        If existingSystem.Quantity <> CDbl(tbQuantity.Value) Then
            energySystem.Quantity = CDbl(tbQuantity.Value)
        End If

        If existingSystem.Load <> CDbl(tbLoad.Value) Then
            energySystem.Load = CDbl(tbLoad.Value)
        End If
    End Sub

    Private Sub Link_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupplierLinkLabel.Click
        openLink(CStr(Me.SupplierLinkLabel.Links(0).LinkData))
    End Sub

    Private Sub ProductLinkLabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ProductLinkLabel.LinkClicked
        openLink(ProductLinkLabel.Text)
    End Sub

    Private Sub openLink(ByVal url As String)
        If String.IsNullOrEmpty(url) Then Exit Sub
        If Not url.StartsWith("http://") AndAlso Not url.StartsWith("https://") Then url = "http://" & url

        Try
            System.Diagnostics.Process.Start(url)
        Catch ex As Exception
            MessageBox.Show("Sorry, there was a problem opening this link")
        End Try
    End Sub

    ''' <summary>
    ''' Hands the existing system to the database editor and hides this form, which can later be
    ''' refreshed through RefreshData.
    ''' </summary>
    Private Sub EditBuildingButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditBuildingButton.Click
        editorPanel.ShowEditor(existingSystem)
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The picker is limited to the current type and preselects the current name; only an OK result
    ''' changes the label and reloads the fields, and Using disposes the dialog either way.
    ''' </summary>
    Private Sub SelectEnergySystemButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SelectEnergySystemButton.Click

        Using enObjDialog As New SelectEnergyObjectDialog
            enObjDialog.Initialise(cmData)
            enObjDialog.Filter(enObjType)
            enObjDialog.NameOfProduct = EnergySystemNameLabel.Text
            If enObjDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                EnergySystemNameLabel.Text = enObjDialog.NameOfProduct
                Synchronise()
            End If
        End Using

    End Sub
End Class
