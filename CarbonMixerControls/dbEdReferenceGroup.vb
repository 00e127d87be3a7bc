' Edits the reference details of an energy object: description, supplier, web address and image.
' Setting SuppliersTable fills the supplier combo, and setting EnergyObject loads the object's
' values into the fields, so the table should be set first for the object's supplier to be
' selected. After that, edits in each field are written straight back to the object. The image
' button opens a picker over the object's image set, and that set's ImageChanged event refreshes
' the button picture.
Imports DBItemImageManager
Imports CarbonMixerDataEngine
Imports System.Windows.Forms

Public Class dbEdReferenceGroup

    Private _energyObject As EnergyObject
    Private _suppliersTable As CarbonMixerDataEngine.dsCarbonMixerdb.tblSuppliersDataTable
    Private WithEvents imageSet As DBItemImageSet


    'Name
    Private Sub textBoxDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textBoxDescription.TextChanged
        If _energyObject Is Nothing Then Exit Sub
        _energyObject.EnergyObjectDescription = textBoxDescription.Text
    End Sub

    'Supplier
    Private Sub ComboSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSupplier.SelectedIndexChanged
        If _energyObject Is Nothing Then Exit Sub
        ' SelectedValue comes from the ID column, so choosing the "[Please select]" row writes -1
        ' as the supplier ID.
        _energyObject.SupplierID = ComboSupplier.SelectedValue
    End Sub

    'URL
    Private Sub TextBoxURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxURL.TextChanged
        If _energyObject Is Nothing Then Exit Sub
        _energyObject.Url = TextBoxURL.Text
    End Sub



    'Image
    Private Sub btnChangeImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeImage.Click
        ' The picker works on imageSet, and imageSet_ImageChanged redraws the button after a
        ' change; Using disposes the dialog once it closes.
        Using ip As New ImagePicker
            ip.Initialise(imageSet)
            ip.ShowDialog()
        End Using
    End Sub


    '------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' PUBLIC interface
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Public Shared Sub PopulateSupplierCombo(ByVal combo As ComboBox, ByVal supplierTable As DataTable, Optional ByVal selectedID As Integer = -1)

        Dim nullRow As DataRow
        Dim newList As ArrayList
        Dim sortedRows() As DataRow

        'Populate suppliers combo
        sortedRows = supplierTable.Select("", "SupplierName")

        ' create a blank supplier row
        nullRow = supplierTable.NewRow
        nullRow.SetField("ID", -1)
        nullRow.SetField("SupplierName", "[Please select]")

        ' insert blank row into arraylist
        newList = New ArrayList
        ' The placeholder goes first, so suppliers "B" and "A" list as "[Please select]", "A",
        ' "B".
        newList.Add(nullRow)
        ' stuff with our sorted rows
        For Each thisRow As DataRow In sortedRows
            newList.Add(thisRow)
        Next

        combo.ValueMember = "ID"
        combo.DisplayMember = "SupplierName"
        combo.DataSource = newList

        ' With the default of -1 the placeholder row is selected.
        combo.SelectedValue = selectedID

    End Sub

    Public Property SuppliersTable() As CarbonMixerDataEngine.dsCarbonMixerdb.tblSuppliersDataTable
        Get
            Return _suppliersTable
        End Get
        Set(ByVal Value As CarbonMixerDataEngine.dsCarbonMixerdb.tblSuppliersDataTable)
            _suppliersTable = Value
            If Value Is Nothing Then Exit Property
            PopulateSupplierCombo(ComboSupplier, Value)

        End Set
    End Property

    Public Property EnergyObject() As CarbonMixerDataEngine.EnergyObject
        Get
            Return _energyObject
        End Get
        Set(ByVal Value As CarbonMixerDataEngine.EnergyObject)
            ' The object is detached before the URL is cleared, so TextBoxURL_TextChanged finds
            ' Nothing and the empty text is not written to the old object.
            _energyObject = Nothing
            TextBoxURL.Text = ""
            ' Dropping the set also unhooks its ImageChanged event from this control.
            imageSet = Nothing
            _energyObject = Value
            If Value Is Nothing Then Exit Property
            textBoxDescription.Text = Value.EnergyObjectDescription
            ' The object is attached by now, so when the description is empty the name shown here
            ' is stored back as the description.
            If textBoxDescription.Text = "" Then textBoxDescription.Text = Value.EnergyObjectName
            ' When the column is null, the URL stays cleared and the combo keeps its current
            ' selection.
            If Not Value.myRow.IsUrlNull Then
                TextBoxURL.Text = Value.Url
            End If
            If Not Value.myRow.IsSupplierIDNull Then
                ComboSupplier.SelectedValue = Value.SupplierID
            End If
            imageSet = DBItemImageManager.Instance.GetImages(Value)
            btnChangeImage.Image = imageSet.MediumImage


        End Set
    End Property

    '------------------------------------------------------------------------------
    ' Handle URLS
    '------------------------------------------------------------------------------
    Private Sub TextBoxURL_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBoxURL.MouseDown
        If String.IsNullOrEmpty(TextBoxURL.Text) Then Exit Sub
        ' The Ctrl bit is tested alone, so Ctrl+Shift+click also opens the address.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            Try
                ' Any failure to launch the text is reported by message rather than raised.
                Process.Start(TextBoxURL.Text)
            Catch ex As Exception
                MessageBox.Show("Cannot open web address (" & TextBoxURL.Text & ")")
            End Try
        End If
    End Sub

    Private Sub TextBoxURL_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBoxURL.MouseMove
        ' The hand cursor signals the same Ctrl+click rule that TextBoxURL_MouseDown applies.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            TextBoxURL.Cursor = Windows.Forms.Cursors.Hand
        Else
            TextBoxURL.Cursor = System.Windows.Forms.Cursors.IBeam 'default
        End If
    End Sub


    '-------------------------------------------------------------------------
    ' Handle dbchanges for image
    '-------------------------------------------------------------------------
    Private Sub imageSet_ImageChanged() Handles imageSet.ImageChanged
        btnChangeImage.Image = imageSet.MediumImage
    End Sub

End Class
