' Edits one fuel table from the project dataset. Initialise resolves the table name, loads it into
' fuelTable, fills the reference fields and a grid bound to the table's display data, and fetches
' its image set. The description, URL and supplier controls write each change straight into
' fuelTable, while grid values reach fuelTable only when readValues runs during Save or Save As.
' New, Open and Save As all end by calling Initialise again, so every control rebinds to the
' chosen table.
Imports CarbonMixerDataEngine
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports C1.Win.C1FlexGrid

Public Class FuelTableEditor

    Public Event ResizeMe()
    Public Event RefreshExplorer()

    ''' <summary>
    ''' Set by Initialise; the banner handlers later reuse it to look up, copy and list fuel tables.
    ''' </summary>
    Private cmData As clsCmData

    ''' <summary>
    ''' Declared WithEvents so imageSet_ImageChanged can update the button image whenever the set
    ''' changes.
    ''' </summary>
    Private WithEvents imageSet As DBItemImageSet

    Private fuelTable As FuelTable

    'Initialisation
    Public Sub Initialise(ByVal tableName As String, ByVal cmData As clsCmData)

        Me.cmData = cmData

        Banner.EditorName = "Fuel Table Editor"
        GroupBox.Text = "Fuel Table"

        ' An empty name falls back to the project's default fuel table.
        If tableName.Length = 0 Then
            tableName = cmData.dsCarbonMixer.tblCarbonMixerProject.TheRow.DefaultFuelTable
        End If

        fuelTable = FuelTable.fromDataRow(cmData.dsCarbonMixer.tblFuelTables.FindByFuelTable(tableName))
        ' A missing table raises an exception that quotes the requested name; for example, "Gas"
        ' gives the message No such fuel table "Gas".
        If fuelTable Is Nothing Then
            Throw New Exception("No such fuel table """ & tableName & """")
        End If

        Banner.EnergyObjectName = tableName

        ' Setting the text boxes here fires their change handlers, which write the same values
        ' back into the fuelTable that was just loaded.
        PopulateReferenceFields()

        PopulateFlexGrid(tableName)

        ' Assigning a new set moves the WithEvents handler over to that set.
        imageSet = DBItemImageManager.Instance.GetFuelTableImages(fuelTable.Name)
        ChangeImageButton.Image = imageSet.MediumImage

        Banner.HideAddToScenarioButton()

    End Sub

    'Banner click handlers
    Private Sub Banner_ClickClose() Handles Banner.ClickClose

        Me.Visible = False

    End Sub

    ''' <summary>
    ''' The new table copies the project's default table, not the table open in the editor;
    ''' cancelling the name dialog returns Nothing.
    ''' </summary>
    Private Function MakeNewFuelTable() As FuelTable
        Dim copyFrom As String = cmData.dsCarbonMixer.tblCarbonMixerProject.TheRow.DefaultFuelTable

        Using namer As New EnergyObjectNameDialog("", cmData.dsCarbonMixer.tblFuelTables, "")
            namer.SetTitle("Enter a name for the new fuel table")
            If namer.ShowDialog() <> DialogResult.OK Then
                Return Nothing
            End If

            Dim ft As FuelTable = FuelTable.fromDataRow(cmData.dsCarbonMixer.tblFuelTables.FindByFuelTable(copyFrom))
            Dim copy As FuelTable = ft.CreateCopy()
            copy.Rename(namer.ChosenName)

            Return copy
        End Using

    End Function

    Private Sub Banner_ClickNew() Handles Banner.ClickNew

        Dim copy As FuelTable = MakeNewFuelTable()
        If copy IsNot Nothing Then
            ' Re-initialising by the copy's name rebinds every control to the new table.
            Initialise(copy.Name, cmData)
            RaiseEvent RefreshExplorer()
        End If

    End Sub

    Private Sub Banner_ClickOpen() Handles Banner.ClickOpen

        ' Show a form that enables the user to choose a Fuel Table from those currently loaded
        Dim allRows() As DataRow = cmData.dsCarbonMixer.tblFuelTables.Select

        Using flst As New frmSelectEnergyObject(allRows, "FuelTable")
            ' Cancelling, or closing without a selection, leaves the current table in place.
            If flst.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            If flst.SelectedEnergyObjectName Is Nothing Then Exit Sub

            Initialise(flst.SelectedEnergyObjectName, cmData)
        End Using

    End Sub

    Private Sub Banner_ClickSave() Handles Banner.ClickSave
        readValues()
        RaiseEvent RefreshExplorer()
    End Sub

    Private Sub Banner_ClickSaveAs() Handles Banner.ClickSaveAs

        Using dlg As New EnergyObjectNameDialog(fuelTable.Name, fuelTable.MyRow.Table, "")
            If dlg.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' Keeping the same name saves in place; a different name produces a copy.
            If dlg.ChosenName.Equals(fuelTable.Name) Then
                Save()
            Else
                ' The copy and rename come before readValues so that the grid edits go into the
                ' new table; Initialise then reloads it by its new name.
                fuelTable = fuelTable.CreateCopy()
                fuelTable.Rename(dlg.ChosenName)
                readValues()
                Initialise(fuelTable.Name, cmData)
                RaiseEvent RefreshExplorer()
            End If
        End Using

    End Sub

    Private Sub Save()
        readValues()
    End Sub

    Private Sub readValues()

        ' Comments, URL, and supplier
        fuelTable.Description = DescriptionTextBox.Text
        ' If no supplier is selected, SelectedValue is Nothing and CInt gives 0.
        fuelTable.SupplierID = CInt(SupplierCombo.SelectedValue)
        fuelTable.URL = URLTextBox.Text

        ' Fuel data
        Dim fuel As String
        Dim fuelData As FuelData
        ' The rows come from the DataTable given by GetFuelDataForDisplay. Data columns 0 to 4 are
        ' fuel, kgCO2/kWh, cost, kWh/unit and fossil flag; the unit column is not read back.
        For Each exfRow As DataRow In CType(flex.DataSource, DataTable).Rows
            fuel = CStr(exfRow(0))
            fuelData = fuelTable.GetFuelData(fuel)
            ' Reading stops at the first fuel the table does not know, so any rows after it are
            ' left unread.
            If fuelData Is Nothing Then
                Exit Sub
            Else
                With fuelData
                    .kgCO2_kWh = CDbl(exfRow(1))
                    .Cost_kWh = CDbl(exfRow(2))
                    .kWh_Unit = CDbl(exfRow(3))
                    .Fossil = CBool(exfRow(4))
                End With
            End If
        Next

    End Sub

    Private Sub PopulateReferenceFields()

        If fuelTable Is Nothing Then
            Exit Sub
        End If

        Dim tblSuppliers As tblSuppliersDataTable = cmData.dsCarbonMixer.tblSuppliers

        DescriptionTextBox.Text = fuelTable.Description
        URLTextBox.Text = fuelTable.URL

        dbEdReferenceGroup.PopulateSupplierCombo(SupplierCombo, tblSuppliers, fuelTable.SupplierID)

    End Sub

    'Populate flex grid
    Private Sub PopulateFlexGrid(ByVal fuelTableName As String)
        ' Grid column 0 is the fixed header column, so data column k shows in grid column k+1; for
        ' example, data column 1 (kgCO2/kWh) appears as Cols(2).
        With flex
            .DataSource = fuelTable.GetFuelDataForDisplay()

            Dim col As Column
            col = .Cols(0)
            col.AllowSorting = False
            col.AllowEditing = False
            col.AllowMerging = False

            col = .Cols(1)
            col.Caption = "Fuel"

            col = .Cols(2)
            col.Caption = "kgCO2/kWh"
            ' The format only affects display; for example, 0.18316 shows as 0.183 while the cell
            ' keeps the full value.
            col.Format = "0.000"

            col = .Cols(3)
            col.Caption = "Cost/kWh (£)"
            col.Format = "0.000"

            col = .Cols(4)
            col.Caption = "kWh/Unit"
            col.Format = "0.000"

            .Cols(5).Caption = "Is fossil fuel?"

            .Cols(6).Caption = "Unit"

            .Refresh()
        End With
    End Sub

    Private Sub textBoxDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescriptionTextBox.TextChanged

        ' The change handlers can run before Initialise has set fuelTable, so each one checks for
        ' Nothing first.
        If fuelTable Is Nothing Then
            Exit Sub
        End If

        fuelTable.Description = DescriptionTextBox.Text

    End Sub

    Private Sub SupplierCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierCombo.SelectedIndexChanged

        If fuelTable Is Nothing Then
            Exit Sub
        End If

        fuelTable.SupplierID = CInt(SupplierCombo.SelectedValue)

    End Sub

    Private Sub URLTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles URLTextBox.TextChanged

        If fuelTable Is Nothing Then
            Exit Sub
        End If

        fuelTable.URL = URLTextBox.Text

    End Sub

    Private Sub btnChangeImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeImageButton.Click

        ' The picker works on the shared image set; its changes come back through ImageChanged
        ' rather than through a dialog result.
        Using p As New ImagePicker
            p.Initialise(imageSet)
            p.ShowDialog()
        End Using

    End Sub

    Private Sub TextBoxURL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseDown

        If String.IsNullOrEmpty(URLTextBox.Text) Then
            Exit Sub
        End If

        ' Ctrl+click hands the URL to the shell, and any failure is reported in a message box.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            Try
                Process.Start(URLTextBox.Text)
            Catch ex As Exception
                MessageBox.Show("Cannot open web address (" & URLTextBox.Text & ")")
            End Try
        End If

    End Sub

    Private Sub URLTextBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseMove

        ' The hand cursor shows the user that Ctrl+click will open the URL.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            URLTextBox.Cursor = Cursors.Hand
        Else
            URLTextBox.Cursor = Cursors.IBeam
        End If

    End Sub

    Private Sub Banner_ClickResize() Handles Banner.ClickResize
        RaiseEvent ResizeMe()
    End Sub

    ' Change the appearance when the cursor enters or leaves the control
    Private Sub Me_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' A navy title marks the editor that has focus; it turns gray again on Leave.
        Banner.Title.BackColor = Color.Navy
    End Sub

    Private Sub Me_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Banner.Title.BackColor = Color.Gray
    End Sub

    Private Sub imageSet_ImageChanged() Handles imageSet.ImageChanged
        ChangeImageButton.Image = imageSet.MediumImage
    End Sub
End Class
