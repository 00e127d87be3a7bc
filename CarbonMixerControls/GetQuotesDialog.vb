' Builds a modal dialog that lists products needing a quote and opens a pre-filled email to each
' product's supplier. ShowDialog must run first: it binds the dataset, collects distinct site
' energy-object names, keeps those that also have a building row, then adds one checkbox per
' energy object and per glazing, lighting or insulation type named on each building. Each checkbox
' carries its supplier row in Tag, and that Tag decides whether the box can be ticked. Clicking OK
' turns every enabled, ticked box into a mailto link started through the shell.
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports CarbonMixerDataEngine

Public Class GetQuotesDialog

    Private ds As CarbonMixerDataEngine.dsCarbonMixerdb

    Private uniqueEnergyObjectNames As New List(Of String)
    Private uniqueBuildingNames As New List(Of String)
    Private uniqueLightingNames As New List(Of String)
    Private uniqueInsulationNames As New List(Of String)
    Private uniqueGlazingNames As New List(Of String)


    ''' <summary>
    ''' Order matters: both name lists must be filled before any checkbox is added, and checkboxes
    ''' must exist before the form is shown.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal cmData As clsCmData)
        Me.ds = cmData.dsCarbonMixer
        LoadUniqueEnergyObjectNames()
        LoadUniqueBuildingNames()
        AddEnergyObjects()
        AddSubsystems()
        MyBase.ShowDialog()
    End Sub

    Private Sub AddEnergyObjects()
        For Each energyObjectName As String In uniqueEnergyObjectNames
            Dim o As dsCarbonMixerdb.tblEnergyObjectsRow = ds.tblEnergyObjects.FindByEnergyObjectName(energyObjectName)
            AddCheckBox(energyObjectName, GetSupplierRow(o))
        Next
    End Sub

    ''' <summary>
    ''' Each building can add up to six checkboxes, and null columns are skipped. A product already
    ''' shown for the same supplier row is not added twice, because AddCheckBox checks for
    ''' duplicates.
    ''' </summary>
    Private Sub AddSubsystems()
        For Each buildingName As String In uniqueBuildingNames
            Dim row As tblCmBuildingRow = ds.tblCmBuilding.FindByEnergyObjectName(buildingName)
            If Not row.IsGlazingTypeNull Then
                AddProductCheckBoxes(row.GlazingType, uniqueGlazingNames, ds.tblGlazing)
            End If
            If Not row.IsPrimaryLightingSystemNull Then
                AddProductCheckBoxes(row.PrimaryLightingSystem, uniqueLightingNames, ds.tblLighting)
            End If
            If Not row.IsSecondaryLightingSystemNull Then
                AddProductCheckBoxes(row.SecondaryLightingSystem, uniqueLightingNames, ds.tblLighting)
            End If
            If Not row.IsRoofInsulationTypeNull Then
                AddProductCheckBoxes(row.RoofInsulationType, uniqueInsulationNames, ds.tblInsulation)
            End If
            If Not row.IsWallsInsulationTypeNull Then
                AddProductCheckBoxes(row.WallsInsulationType, uniqueInsulationNames, ds.tblInsulation)
            End If
            If Not row.IsFloorInsulationTypeNull Then
                AddProductCheckBoxes(row.FloorInsulationType, uniqueInsulationNames, ds.tblInsulation)
            End If
        Next
    End Sub

    Private Sub AddProductCheckBoxes(ByVal name As String, ByVal uniqueNames As List(Of String), ByVal productTable As System.Data.DataTable)
        If Not uniqueNames.Contains(name) Then
            ' Single quotes are doubled so the name fits inside the DataTable filter literal, so
            ' O'Brien becomes 'O''Brien'. Only the first matching row supplies the supplier.
            Dim rows() As DataRow = productTable.Select("name = '" & name.Replace("'", "''") & "'")
            If rows.Length > 0 Then
                AddCheckBox(name, GetSupplierRow(rows(0)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the row has no SupplierID. AddCheckBox then shows the box disabled.
    ''' </summary>
    Private Function GetSupplierRow(ByVal row As DataRow) As tblSuppliersRow
        If row.IsNull("SupplierID") Then
            Return Nothing
        Else
            Return ds.tblSuppliers.FindByID(row.Field(Of Integer)("SupplierID"))
        End If
    End Function

    Private Sub SendEmails()
        For Each cb As Control In CheckBoxesPanel.Controls
            If TypeOf cb IsNot CheckBox Then
            Else
                Dim box As CheckBox = CType(cb, CheckBox)
                If Not box.Enabled Then
                    Continue For
                End If
                If Not box.Checked Then
                    Continue For
                End If
                Dim supplier As tblSuppliersRow = CType(box.Tag, tblSuppliersRow)
                If supplier IsNot Nothing Then
                    If supplier.IsEMailNull Then
                        Continue For
                    End If
                    If String.IsNullOrEmpty(supplier.EMail) Then
                        Continue For
                    End If
                    Dim address As String = supplier.EMail
                    Dim product As String = box.Text
                    Dim escapedSubject As String = escape(product)
                    Dim info As serialisationDefinitions.CompanyInfo = serialisationDefinitions.CompanyInfo.Load()
                    Dim supplierName As String = supplier.SupplierName
                    ' The body is URL-encoded text inside a mailto link, so %0A stands for a line
                    ' break.
                    Dim NewLine As String = "%0A"
                    Dim body As String = String.Format("To {1} Sales,{0}{0}Please send me a quote for the cost of supply and where relevant installation of ""{2}"" systems as specified in the Carbon Mixer database.{0}If you need more details please contact me at {3} or {4}.{0}{0}Regards {0}{0}{5} {0}{6}", _
                                                       NewLine, escape(supplierName), escape(product), info.Email, escape(info.PhoneNumber), escape(info.UserName), escape(info.CompanyName))
                    ' Subject and body are passed through escape, which strips URL-significant
                    ' characters rather than percent-encoding them. The email address is inserted
                    ' as is.
                    Dim url As String = String.Format("mailto:{0}?subject={1}&su={1}&body={2}", address, escapedSubject, body)
                    Try
                        ' Starting a mailto URL hands it to the system's default mail handler. Any
                        ' failure is reported per supplier, and the loop goes on to the next box.
                        Process.Start(url)
                    Catch ex As Exception
                        MessageBox.Show("Could not create an email to " & address)
                    End Try
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Swaps each listed character for a space instead of encoding it, so "Low-E (argon)" becomes
    ''' "Low E  argon ". Characters such as &amp; or = would otherwise split the query string.
    ''' </summary>
    Private Function escape(ByVal str As String) As String
        Dim result As String = str
        Dim charsToEscape() As Char = {"%"c, ":"c, "#"c, "@"c, "/"c, ";"c, "$"c, "("c, ")"c, "~"c, "_"c, "?"c, "\"c, "+"c, "-"c, "="c, "\"c, "."c, "&"c}
        For Each c As Char In charsToEscape
            result = result.Replace(c, " ")
        Next
        If result.Contains("Architectural") Then
            Console.WriteLine(result)
        End If
        Return result
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult on a modal form closes it once this handler returns. The emails are
        ' still started before that happens.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        SendEmails()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Boxes are stacked 5 pixels below the last control in the panel. This relies on the panel
    ''' already holding at least one control.
    ''' </summary>
    Private Sub AddCheckBox(ByVal energyObjectName As String, ByVal supplierRow As tblSuppliersRow)
        If CheckBoxAlreadyAdded(energyObjectName, supplierRow) Then
            Return
        End If
        Dim cb As New CheckBox
        cb.Text = energyObjectName
        cb.Tag = supplierRow
        ' A box with no supplier or no email is shown disabled and unticked. Every other box
        ' starts ticked, so OK mails all reachable suppliers unless the user unticks them.
        Dim disabled As Boolean = supplierRow Is Nothing OrElse supplierRow.IsEMailNull OrElse String.IsNullOrEmpty(supplierRow.EMail)
        Dim topOffset As Integer = CheckBoxesPanel.Controls(CheckBoxesPanel.Controls.Count - 1).Bottom + 5
        cb.Padding = New Padding(5, 0, 0, 0)
        cb.Location = New Point(5, topOffset)
        cb.Enabled = Not disabled
        cb.Checked = Not disabled
        cb.AutoSize = True
        CheckBoxesPanel.Controls.Add(cb)
    End Sub

    Private Function CheckBoxAlreadyAdded(ByVal energyObjectName As String, ByVal supplierRow As tblSuppliersRow) As Boolean
        For Each c As Control In CheckBoxesPanel.Controls
            If Not TypeOf c Is CheckBox Then
            Else
                ' Tag is compared by reference, so the same name with the same supplier row counts
                ' as a duplicate. Two entries that both lack a supplier (Nothing) also count as
                ' duplicates.
                If c.Text = energyObjectName AndAlso c.Tag Is supplierRow Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Keeps the first-seen order of names from tblSiteEnergyObjects and drops repeats, so each
    ''' energy object gets at most one checkbox.
    ''' </summary>
    Private Sub LoadUniqueEnergyObjectNames()
        For Each row As tblSiteEnergyObjectsRow In ds.tblSiteEnergyObjects
            Dim name As String = row.EnergyObjectName
            If uniqueEnergyObjectNames.Contains(name) Then
                Continue For
            End If
            uniqueEnergyObjectNames.Add(row.EnergyObjectName)
        Next
    End Sub

    ''' <summary>
    ''' Only energy objects that also have a tblCmBuilding row are kept. AddSubsystems reads that
    ''' row's columns without checking it for Nothing.
    ''' </summary>
    Private Sub LoadUniqueBuildingNames()
        For Each energyObjectName As String In uniqueEnergyObjectNames
            If uniqueBuildingNames.Contains(energyObjectName) Then
                Continue For
            End If
            If ds.tblCmBuilding.FindByEnergyObjectName(energyObjectName) Is Nothing Then
                Continue For
            End If
            uniqueBuildingNames.Add(energyObjectName)
        Next
    End Sub


End Class
