' A user control for editing one supplier's description, web address and e-mail, with an image
' shown on a button. Initialise looks the supplier up by name in the shared dataset, fills the
' text boxes and loads its image set. The banner's New, Open and Save As handlers all finish by
' calling Initialise again to switch to the chosen supplier, while Save copies the text boxes back
' onto the current supplier. Most handlers read cmData or _supplier, so Initialise must run first.
' ResizeMe and RefreshExplorer pass banner actions on to the host.
Imports CarbonMixerDataEngine

Public Class SupplierEditor

    Dim cmData As clsCmData

    Public Event ResizeMe()
    ''' <summary>
    ''' Declared WithEvents so that imageSet_ImageChanged follows whichever set is currently
    ''' assigned, including after Initialise replaces it.
    ''' </summary>
    Private WithEvents imageSet As DBItemImageSet
    Public Event RefreshExplorer()

    Private _supplier As Supplier

    Public Sub Initialise(ByVal supplierName As String, ByVal cmData As clsCmData)

        Me.cmData = cmData

        Me.Banner.EditorName = "Supplier Editor"


        _supplier = Supplier.FindBySupplierName(cmData.dsCarbonMixer, supplierName)

        ' _supplier has already been overwritten with Nothing when this throws, so a failed call
        ' leaves the control without a supplier.
        If (_supplier Is Nothing) Then
            Throw New Exception("No such supplier """ & supplierName & """")
        End If

        Banner.EnergyObjectName = supplierName

        PopulateReferenceFields()

        imageSet = DBItemImageManager.Instance.GetLightingImages(_supplier.SupplierName)
        ChangeImageButton.Image = imageSet.MediumImage

        Me.Banner.HideAddToScenarioButton()

    End Sub


    Private Sub Banner_ClickClose() Handles Banner.ClickClose
        Me.Visible = False
    End Sub
    Private Sub Banner_ClickNew() Handles Banner.ClickNew

        Using nameDlg As New EnergyObjectNameDialog("", cmData.dsCarbonMixer.tblSuppliers, "SupplierName")

            nameDlg.SetTitle("Enter the supplier's name")
            If (nameDlg.ShowDialog <> Windows.Forms.DialogResult.OK) Then Exit Sub

            ' The new supplier starts with empty description, web address and e-mail, so the
            ' Initialise call below shows blank fields.
            Dim s As Supplier = Supplier.Create(cmData.dsCarbonMixer, nameDlg.ChosenName, "", "", "", "", False)


            ' Rebinding here ensures that a later Save writes to the new supplier rather than to
            ' the previous one.
            Initialise(s.SupplierName, cmData)
            RaiseEvent RefreshExplorer()
        End Using


    End Sub

    Private Sub Banner_ClickOpen() Handles Banner.ClickOpen

        Dim drs() As System.Data.DataRow
        drs = cmData.dsCarbonMixer.tblSuppliers.Select()
        Using selectDlg As New frmSelectEnergyObject(drs, "SupplierName")
            If (selectDlg.ShowDialog <> Windows.Forms.DialogResult.OK) Then Exit Sub


            If selectDlg.SelectedEnergyObjectName Is Nothing Then
                Exit Sub
            End If

            ' Any edits to the previous supplier that were not saved are discarded, because
            ' Initialise repopulates the fields from the newly selected row.
            Initialise(selectDlg.SelectedEnergyObjectName, cmData)
        End Using

    End Sub

    Private Sub Banner_ClickSave() Handles Banner.ClickSave
        readValues()

        RaiseEvent RefreshExplorer()

    End Sub
    Private Sub Banner_ClickSaveAs() Handles Banner.ClickSaveAs
        Dim newName As String

        Using nameDlg As New EnergyObjectNameDialog(_supplier.SupplierName, _supplier.MyRow.Table, "SupplierName")

            If (nameDlg.ShowDialog <> Windows.Forms.DialogResult.OK) Then Exit Sub
            newName = nameDlg.ChosenName

            ' The edited text is written to the copy, not to the original, so the original keeps
            ' its previously stored values.
            _supplier = _supplier.CreateCopy()

            _supplier.Rename(newName)

            readValues()

            ' Reloads the fields and image set from the renamed copy, so the editor now points at
            ' the new supplier.
            Initialise(_supplier.SupplierName, cmData)

            RaiseEvent RefreshExplorer()
        End Using

    End Sub
    Private Sub Save()

        readValues()
    End Sub

    ''' <summary>
    ''' Copies the text boxes onto the supplier object. This is the only write path and is shared by
    ''' Save, Save As and the Save button.
    ''' </summary>
    Private Sub readValues()

        With _supplier
            .Description = DescriptionTextBox.Text
            .Url = URLTextBox.Text
            .EMail = EmailTextBox.Text
        End With

    End Sub
    Private Sub PopulateReferenceFields()


        DescriptionTextBox.Text = _supplier.Description
        URLTextBox.Text = _supplier.Url
        EmailTextBox.Text = _supplier.EMail


    End Sub


    Private Sub btnChangeImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeImageButton.Click
        Using imagePicker As New ImagePicker()
            imagePicker.Initialise(imageSet)
            imagePicker.ShowDialog()
        End Using
    End Sub

    Private Sub imageSet_ImageChanged() Handles imageSet.ImageChanged
        ChangeImageButton.Image = imageSet.MediumImage
    End Sub
    Private Sub TextBoxURL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseDown

        If (String.IsNullOrEmpty(URLTextBox.Text)) Then Exit Sub


        ' A Ctrl+click opens the address with the shell's default handler. A plain click only
        ' places the caret for editing.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            Try
                Process.Start(URLTextBox.Text)
            Catch ex As Exception
                ' Any failure to start the process, such as a malformed address, is reported
                ' instead of being raised.
                MessageBox.Show("Cannot open web address (" & URLTextBox.Text & ")")
            End Try

        End If


    End Sub
    Private Sub URLTextBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles URLTextBox.MouseMove
        ' The hand cursor shows while Ctrl is held, matching the Ctrl+click behaviour in the
        ' mouse-down handler.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            Me.URLTextBox.Cursor = Cursors.Hand
        Else
            Me.URLTextBox.Cursor = Cursors.IBeam
        End If
    End Sub


    Private Sub Banner_ClickResize() Handles Banner.ClickResize
        RaiseEvent ResizeMe()
    End Sub

    Private Sub Me_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' The title colour signals focus: navy while the editor is active and gray once focus
        ' leaves it.
        Me.Banner.Title.BackColor = Color.Navy
    End Sub

    Private Sub Me_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        Me.Banner.Title.BackColor = Color.Gray
    End Sub

End Class
