' Lists the products in the CarbonMixer dataset (lighting, glazing, insulation, energy objects,
' fuel tables and suppliers) in one grid, narrowed by a category tree and a free-text search. Each
' refresh runs DoFilter, which builds a fresh five-column DataTable. For each source table,
' AddItems projects rows into one common shape, left-joins supplier names onto products, selects
' rows with a filter string from buildFilterQuery and copies them into that table. Refreshes come
' from the tree, the search box and checkboxes, visibility changes, the editor panel and row
' events on four dataset tables; a monitor shared by all instances can pause the row-event path.
' In picker mode (HideTreeAndBanner) clicks raise ItemSelected and ItemPicked; otherwise a
' double-click opens the matching editor, and deleting a grid row deletes the product behind it.
Imports CarbonMixerDataEngine
Imports Common

Public Class SearchAndFilterControl

    ''' <summary>
    ''' Shared, so one StopRefreshing call pauses row-event refreshes in every open instance at
    ''' once. ShouldRefresh starts as False, so row events are ignored until ResumeRefreshing has
    ''' been called at least once.
    ''' </summary>
    Private Shared TheRefreshMonitor As New RefreshMonitor

    ''' <summary>
    ''' Holds the pause flag and raises ResumeRefreshingNow, which each instance's constructor wires
    ''' to its own DoFilter so that resuming refreshes every live control.
    ''' </summary>
    Private Class RefreshMonitor
        Friend ShouldRefresh As Boolean
        Public Sub StopRefreshing()
            ShouldRefresh = False
        End Sub

        ''' <summary>
        ''' The flag is set before the event is raised, so handlers that re-filter already see
        ''' refreshing as enabled.
        ''' </summary>
        Public Sub ResumeRefreshing()
            ShouldRefresh = True
            RaiseEvent ResumeRefreshingNow()
        End Sub

        Friend Event ResumeRefreshingNow()
    End Class

    Public Shared Sub StopRefreshing()
        TheRefreshMonitor.StopRefreshing()
    End Sub

    Public Shared Sub ResumeRefreshing()
        TheRefreshMonitor.ResumeRefreshing()
    End Sub

    ''' <summary>
    ''' Row events from the four watched tables rebuild the list only for added or deleted rows.
    ''' Plain edits to an existing row do not re-filter.
    ''' </summary>
    Private Sub table_RowChanged(ByVal sender As System.Object, _
   ByVal e As System.Data.DataRowChangeEventArgs) Handles EnergyObjectsTable.RowChanged, LightingTable.RowChanged, GlazingTable.RowChanged, InsulationTable.RowChanged

        ' Only this row-event path honours the pause; the checkboxes, the tree and visibility
        ' changes still run DoFilter while paused.
        If TheRefreshMonitor.ShouldRefresh = False Then
            Exit Sub
        End If

        If (e.Action = DataRowAction.Add) Or (e.Action = DataRowAction.Delete) Then
            DoFilter()
        End If
    End Sub

    ''' <summary>
    ''' Deletions are also handled here, so a removed product disappears from the grid once
    ''' refreshing is enabled.
    ''' </summary>
    Private Sub table_RowDeleted(ByVal sender As System.Object, _
    ByVal e As System.Data.DataRowChangeEventArgs) Handles EnergyObjectsTable.RowDeleted, LightingTable.RowDeleted, GlazingTable.RowDeleted, InsulationTable.RowDeleted
        If TheRefreshMonitor.ShouldRefresh = False Then
            Exit Sub
        End If

        DoFilter()
    End Sub

    ''' <summary>
    ''' Creates a new search and filter control.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler TheRefreshMonitor.ResumeRefreshingNow, AddressOf DoFilter
        ' The grid's columns come from the designer. Turning off auto-generation keeps the extra
        ' EditorType field, and any other fields of the bound table, from appearing as columns.
        GridView.AutoGenerateColumns = False


    End Sub

    ''' <summary>
    ''' Detaches from the shared monitor, which outlives every instance; otherwise resuming would
    ''' still call DoFilter on a disposed control.
    ''' </summary>
    Private Sub SearchAndFilterControl_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler TheRefreshMonitor.ResumeRefreshingNow, AddressOf DoFilter
    End Sub

    ''' <summary>
    ''' The Type column of the grid table stores these values as integers, and click, double-click
    ''' and delete decode them back. DeleteProduct builds table names from the names of Glazing,
    ''' Lighting and Insulation ("tbl" &amp; name), so renaming those members breaks deletion.
    ''' </summary>
    Public Enum ProductType
        All
        EnergyObject
        Lighting
        Glazing
        Insulation
        FuelTable
        Supplier
    End Enum

    ''' <summary>
    ''' Raised on double-click, and only in picker mode.
    ''' </summary>
    Public Event ItemPicked(ByVal [type] As ProductType, ByVal name As String)
    ''' <summary>
    ''' Raised on single click, and only in picker mode.
    ''' </summary>
    Public Event ItemSelected(ByVal [type] As ProductType, ByVal name As String)
    ''' <summary>
    ''' Raised when the banner is closed.
    ''' </summary>
    Public Event CloseMe()


    ''' <summary>
    ''' These are assigned in the CmData setter; being WithEvents, that assignment moves the
    ''' RowChanged and RowDeleted handlers onto the new dataset's tables. Fuel tables and suppliers
    ''' are not watched.
    ''' </summary>
    Private WithEvents EnergyObjectsTable As dsCarbonMixerdb.tblEnergyObjectsDataTable
    Private WithEvents LightingTable As dsCarbonMixerdb.tblLightingDataTable
    Private WithEvents GlazingTable As dsCarbonMixerdb.tblGlazingDataTable
    Private WithEvents InsulationTable As dsCarbonMixerdb.tblInsulationDataTable


    ''' <summary>
    ''' The current category; DoFilter's Select Case chooses the source tables from it.
    ''' </summary>
    Dim selectedProductType As ProductType = ProductType.All
    ''' <summary>
    ''' Nothing means energy objects of every kind, because buildFilterQuery then adds no type
    ''' clause.
    ''' </summary>
    Dim selectedEnergyObjectType As EnergyObjectType

    Private _cmData As clsCmData

    Private WithEvents _databaseEditorPanel As DatabaseEditorPanel

    Private _hideTreeAndBanner As Boolean

    ''' <summary>
    ''' Rebuilt by every DoFilter and bound to the grid. Because it is WithEvents, each reassignment
    ''' moves the RowDeleting handler to the new table, which is how deleting a grid row reaches
    ''' DeleteProduct.
    ''' </summary>
    Private WithEvents table As DataTable


    ''' <summary>
    ''' Sets filter so this control shows only instances of this energy object/lighting/glazing product.
    ''' </summary>
    Public Sub Filter(ByVal productType As ProductType, ByVal energyObjectType As EnergyObjectType)

        selectedProductType = productType
        selectedEnergyObjectType = energyObjectType
        ' Neither Filter overload changes the tree's selected node, so the tree can show a
        ' different category from the one being listed.
        DoFilter()

    End Sub

    ''' <summary>
    ''' Sets filter so this control shows only instances of this EnergyObjectType (of type ProductType.EnergyObject)
    ''' </summary>
    Public Sub Filter(ByVal energyObjectType As EnergyObjectType)
        ' This overload always forces the EnergyObject category, whatever was selected before.
        selectedProductType = ProductType.EnergyObject
        selectedEnergyObjectType = energyObjectType
        DoFilter()
    End Sub

    Private Sub TreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        ' Static locals in an instance method are kept per instance. CurrentNode remembers the
        ' previously selected node so its font can be reset.
        Static CurrentNode As TreeNode
        Static regularFont As Font = New Font(TreeView.Font, FontStyle.Regular)
        If Not CurrentNode Is Nothing Then
            ' The old node gets a regular-style copy of the tree font while the new one gets the
            ' tree's own font. The selection therefore stands out only when the tree's font is not
            ' regular.
            CurrentNode.NodeFont = regularFont
        End If

        e.Node.NodeFont = TreeView.Font

        CurrentNode = e.Node

        ' Clearing a non-empty box raises TextChanged, which runs DoFilter once with the old
        ' category before the new one is set below.
        FilterTextBox.Clear()
        setProductTypeAndEnergyObjectTypeFromNodeName(TreeView.SelectedNode.Name)
        DoFilter()

    End Sub

    ''' <summary>
    ''' Selects every row whose name matches. Each match is scrolled to the top in turn, so the last
    ''' match ends up as the first displayed row. Focus then moves to the grid so the selection is
    ''' visible.
    ''' </summary>
    Public Sub EnsureVisible(ByVal productName As String)
        GridView.ClearSelection()

        For Each row As DataGridViewRow In GridView.Rows
            Dim c As DataGridViewCell
            c = row.Cells.Item("NameColumn")
            Dim pname As String = c.Value.ToString
            If (pname = productName) Then
                row.Selected = True

                GridView.FirstDisplayedScrollingRowIndex = row.Index

            End If
        Next

        GridView.Select()

    End Sub

    ''' <summary>
    ''' Starts from EnergyObject with no subtype, so the subtype nodes only set
    ''' selectedEnergyObjectType. Any unlisted node name shows a message and leaves that default in
    ''' place, which lists all energy objects.
    ''' </summary>
    Private Sub setProductTypeAndEnergyObjectTypeFromNodeName(ByVal nodeName As String)
        selectedProductType = ProductType.EnergyObject
        selectedEnergyObjectType = Nothing
        Select Case nodeName
            Case "AllNode" : selectedProductType = ProductType.All
            Case "LightingNode" : selectedProductType = ProductType.Lighting
            Case "GlazingNode" : selectedProductType = ProductType.Glazing
            Case "InsulationNode" : selectedProductType = ProductType.Insulation
            Case "FuelTableNode" : selectedProductType = ProductType.FuelTable
            Case "SuppliersNode" : selectedProductType = ProductType.Supplier
            Case "BuildingNode" : selectedEnergyObjectType = EnergyObjectType.Building
            Case "PVNode" : selectedEnergyObjectType = EnergyObjectType.PV
            Case "WindNode" : selectedEnergyObjectType = EnergyObjectType.Wind
            Case "SHWNode" : selectedEnergyObjectType = EnergyObjectType.SHW
            Case "BoilerNode" : selectedEnergyObjectType = EnergyObjectType.Boiler
            Case "CHPNode" : selectedEnergyObjectType = EnergyObjectType.CHP
            Case "HeatPumpNode" : selectedEnergyObjectType = EnergyObjectType.HeatPump
            Case Else : MessageBox.Show("This filter is not yet implemented")
        End Select
    End Sub

    ''' <summary>
    ''' The editor panel raises this after changes, so the list picks up new or renamed products.
    ''' </summary>
    Private Sub RefreshExplorer() Handles _databaseEditorPanel.RefreshExplorer
        ' Refresh our view of the table.

        DoFilter()

    End Sub

    Public Sub RefreshData()
        DoFilter()
    End Sub

    ''' <summary>
    ''' The single refresh routine, also wired to the search box and to every checkbox except All,
    ''' whose own handler calls it. The cursor is reset on each exit path.
    ''' </summary>
    Private Sub DoFilter() Handles NameCheckBox.CheckedChanged, FilterTextBox.TextChanged, SupplierCheckBox.CheckedChanged, DescriptionCheckBox.CheckedChanged, IncludeIncompleteCheckBox.CheckedChanged
        Me.Cursor = Cursors.WaitCursor

        ' Until CmData is set there is no dataset to read.
        If CmData Is Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If Me.TreeView.SelectedNode Is Nothing Then
            ' Assigning SelectedNode raises AfterSelect, which sets the category from that node
            ' and runs DoFilter itself before this call carries on.
            Me.TreeView.SelectedNode = Me.TreeView.Nodes(0)
        End If

        ' The new, empty table is not bound until the end. An early exit below therefore leaves
        ' the grid showing its previous data source.
        InitialiseTable()

        Dim filterText As String = Me.FilterTextBox.Text.Trim

        ' With search text but no field chosen to search, nothing would match sensibly, so the
        ' method stops and the grid is left as it was.
        If AllCheckBox.Checked Or NameCheckBox.Checked Or DescriptionCheckBox.Checked Or SupplierCheckBox.Checked Or filterText = "" Then
            'OK
        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim ds As dsCarbonMixerdb = CmData.dsCarbonMixer

        Select Case selectedProductType
            ' All concatenates the six tables in this order. Each AddItems call sorts only its own
            ' rows by name, so the grid is grouped by table.
            Case ProductType.All
                AddItems(ds.tblLighting)
                AddItems(ds.tblGlazing)
                AddItems(ds.tblInsulation)
                AddItems(ds.tblEnergyObjects)
                AddItems(ds.tblFuelTables)
                AddItems(ds.tblSuppliers)
            Case ProductType.EnergyObject
                ' Only energy objects are narrowed by subtype. Every other table is passed without
                ' an object type, so no type clause is added.
                AddItems(ds.tblEnergyObjects, selectedEnergyObjectType)
            Case ProductType.Glazing
                AddItems(ds.tblGlazing)
            Case ProductType.Insulation
                AddItems(ds.tblInsulation)
            Case ProductType.Lighting
                AddItems(ds.tblLighting)
            Case ProductType.FuelTable
                AddItems(ds.tblFuelTables)
            Case ProductType.Supplier
                AddItems(ds.tblSuppliers)
        End Select

        ' Rebinding replaces the grid contents wholesale rather than merging into the old rows.
        Me.GridView.DataSource = table
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Name, Supplier and Description are what the grid shows. Type holds the ProductType as an
    ''' integer, and EditorType is carried through from energy objects.
    ''' </summary>
    Private Sub InitialiseTable()
        table = New DataTable

        Dim col As New DataColumn("Name", GetType(String))
        table.Columns.Add(col)

        col = New DataColumn("Supplier", GetType(String))
        table.Columns.Add(col)

        col = New DataColumn("Description", GetType(String))
        table.Columns.Add(col)

        col = New DataColumn("Type", GetType(Integer))
        table.Columns.Add(col)

        col = New DataColumn("EditorType", GetType(String))
        table.Columns.Add(col)
    End Sub

    Public Property HideTreeAndBanner() As Boolean
        Get
            Return _hideTreeAndBanner
        End Get
        Set(ByVal value As Boolean)
            ' Only True reconfigures the layout; setting False later stores the flag but does not
            ' bring the tree and banner back. Load skips its own column sizing when the flag is
            ' set, so setting it before Load keeps this layout.
            _hideTreeAndBanner = value
            If value = True Then
                Banner.Visible = False
                TreeView.Visible = False

                ' Collapses the banner row and the tree column, giving the grid about two thirds
                ' of the width and the third column about one third. Column 0 is also made
                ' non-draggable so the hidden tree cannot be dragged back open.
                C1Sizer1.Grid.Rows(0).Size = 0
                C1Sizer1.Padding = New Padding(0)
                C1Sizer1.SplitterWidth = 2
                C1Sizer1.BackColor = Me.BackColor


                C1Sizer1.Grid.Columns(0).Size = 0
                C1Sizer1.Grid.Columns(1).Size = C1Sizer1.Width * 0.666
                C1Sizer1.Grid.Columns(2).Size = C1Sizer1.Width * 0.333

                CType(C1Sizer1.Grid.Columns(0), C1.Win.C1Sizer.Band).IsSplitter = False
            End If
        End Set
    End Property

    Private Sub AddItems(ByVal table As DataTable, Optional ByVal objectType As EnergyObjectType = Nothing)

        ' The supplier table is joined into every projection below, so it is prepared alongside
        ' the source table before reading.
        Dim t = CmData.dsCarbonMixer.tblSuppliers

        t.AcceptChanges2(CmData.QueryEngine.DependencyChecker)
        table.AcceptChanges2(CmData.QueryEngine.DependencyChecker)

        'Build a data table with the data to fill the control
        Dim dt As DataTable = getDataToFillControl(table)

        'Apply filter and structure the data in a useful way
        Dim filterstring As String = buildFilterQuery(table, objectType)

        'Filter the data
        Dim rows As DataRow() = dt.Select(filterstring, "Name")

        'Transfer the data to the control's data source'
        AddItemsFromRows(rows, table)

    End Sub

    ''' <summary>
    ''' Projects any source into one shape with Name, Description, SupplierName, EditorType,
    ''' IsTemplate, IsLegacy, IsIncomplete and type. buildFilterQuery and AddItemsFromRows refer to
    ''' these exact column names. Missing or null flag columns become False, so tables without them
    ''' are never excluded by the flag clauses.
    ''' </summary>
    Private Function getDataToFillControl(ByVal source As DataTable) As DataTable

        Dim suppliers = CmData.dsCarbonMixer.tblSuppliers

        If source Is CmData.dsCarbonMixer.tblSuppliers Then
            ' Suppliers are not joined to themselves. Their SupplierName is "-", so a supplier
            ' search only finds a supplier by its name or description.
            Return (From supplier In suppliers _
                Select Name = supplier.SupplierName, Description = supplier.Description, SupplierName = "-", IsTemplate = False, IsLegacy = False, EditorType = "", IsIncomplete = If(source.Columns.Contains("IsIncomplete"), If(supplier.IsIsIncompleteNull, False, supplier.IsIncomplete), False), [Type] = "").CopyToDataTable()
        End If


        If source Is CmData.dsCarbonMixer.tblEnergyObjects Then

            Dim nameField As String = getNameFieldName(source)
            Dim descField As String = getDescriptionFieldName(source)

            ' Group Join followed by DefaultIfEmpty is a left outer join on SupplierID to ID;
            ' products without a matching supplier are kept with an empty supplier name. This
            ' branch differs from the general one below only in carrying EditorType and the
            ' EnergyObjectType value into type.
            Return (From product In source Group Join supplier In suppliers _
                      On product("SupplierID") Equals supplier("ID") Into supplier1 = Group _
                     From supplier In supplier1.DefaultIfEmpty _
                     Select Name = product.Field(Of String)(nameField), Description = product.Field(Of String)(descField), SupplierName = If(supplier Is Nothing, "", supplier.Field(Of String)("SupplierName")), EditorType = product.Field(Of String)("EditorType"), IsTemplate = If(source.Columns.Contains("IsTemplate"), If(product.IsNull("IsTemplate"), False, product.Field(Of Boolean)("IsTemplate")), False), IsLegacy = If(source.Columns.Contains("IsLegacy"), If(product.IsNull("IsLegacy"), False, product.Field(Of Boolean)("IsLegacy")), False), IsIncomplete = If(source.Columns.Contains("IsIncomplete"), If(product.IsNull("IsIncomplete"), False, product.Field(Of Boolean)("IsIncomplete")), False), [type] = If(source Is CmData.dsCarbonMixer.tblEnergyObjects, product("EnergyObjectType"), "")).CopyToDataTable()

        End If

        'If we get to this point it's not a tblEnergyObjects table

        Dim nameField2 As String = getNameFieldName(source)
        Dim descField2 As String = getDescriptionFieldName(source)

        ' Same left join for lighting, glazing, insulation and fuel tables. EditorType is empty
        ' here, and type is always "" because the source is never tblEnergyObjects at this point.
        Return (From product In source Group Join supplier In suppliers _
                  On product("SupplierID") Equals supplier("ID") Into supplier1 = Group _
                 From supplier In supplier1.DefaultIfEmpty _
                 Select Name = product.Field(Of String)(nameField2), Description = product.Field(Of String)(descField2), SupplierName = If(supplier Is Nothing, "", supplier.Field(Of String)("SupplierName")), EditorType = "", IsTemplate = If(source.Columns.Contains("IsTemplate"), If(product.IsNull("IsTemplate"), False, product.Field(Of Boolean)("IsTemplate")), False), IsLegacy = If(source.Columns.Contains("IsLegacy"), If(product.IsNull("IsLegacy"), False, product.Field(Of Boolean)("IsLegacy")), False), IsIncomplete = If(source.Columns.Contains("IsIncomplete"), If(product.IsNull("IsIncomplete"), False, product.Field(Of Boolean)("IsIncomplete")), False), [type] = If(source Is CmData.dsCarbonMixer.tblEnergyObjects, product("EnergyObjectType"), "")).CopyToDataTable()
    End Function

    ''' <summary>
    ''' Maps each source table to the column holding its display name, for example "FuelTable" for
    ''' fuel tables. Tables not listed fall back to "Name".
    ''' </summary>
    Private Function getNameFieldName(ByVal table As DataTable) As String
        If table Is CmData.dsCarbonMixer.tblEnergyObjects Then Return "EnergyObjectName"
        If table Is CmData.dsCarbonMixer.tblFuelTables Then Return "FuelTable"
        If table Is CmData.dsCarbonMixer.tblSuppliers Then Return "SupplierName"
        Return "Name"
    End Function

    Private Function getDescriptionFieldName(ByVal table As DataTable) As String
        If table Is CmData.dsCarbonMixer.tblEnergyObjects Then Return "EnergyObjectDescription"
        Return "Description"
    End Function

    ''' <summary>
    ''' Builds a DataTable.Select expression. Example: with no object type, Include Incomplete
    ''' unchecked, text "glass" and only Name checked, the result is " (IsTemplate = false and
    ''' IsLegacy = false and IsIncomplete = false)  and (Name like '%glass%')".
    ''' </summary>
    Private Function buildFilterQuery(table As DataTable, objectType As EnergyObjectType) As String

        Dim filterString As String = ""

        ' Operates only on EnergyObjects, leaves rows unfiltered if this is a table of glazings etc
        If objectType IsNot Nothing Then
            ' Compares against the projected type column, which for energy objects holds the row's
            ' EnergyObjectType value. The trailing "and" joins it to the flag clause that always
            ' follows.
            filterString &= "type = '" & objectType.ToString & "' and "
        End If

        ' Templates and legacy rows are always excluded; incomplete rows only while the checkbox
        ' is unchecked.
        filterString &= " (IsTemplate = false and IsLegacy = false "
        If Not Me.IncludeIncompleteCheckBox.Checked Then
            filterString &= "and IsIncomplete = false"
        End If
        filterString &= ") "

        If table Is CmData.dsCarbonMixer.tblEnergyObjects Then
            filterString &= "  "
        End If

        ' The search text is escaped before it goes inside the quoted LIKE patterns, so quotes and
        ' wildcard characters in it are matched literally.
        Dim filterText As String = EscapeLikeValue(Me.FilterTextBox.Text.Trim)

        Dim nameFilter As String = ""
        If filterText <> "" Then
            ' All counts as every field being checked, and the field clauses are joined with "or",
            ' so a row matches if any chosen field contains the text.
            If (NameCheckBox.Checked Or AllCheckBox.Checked) Then
                nameFilter &= "Name like '%" & filterText & "%'"
            End If

            If (DescriptionCheckBox.Checked Or AllCheckBox.Checked) Then
                If nameFilter <> "" Then nameFilter &= " or "
                nameFilter &= "Description like '%" & filterText & "%'"
            End If

            If (SupplierCheckBox.Checked Or AllCheckBox.Checked) Then
                If nameFilter <> "" Then nameFilter &= " or "
                nameFilter &= "SupplierName like '%" & filterText & "%'"
            End If
        End If

        If nameFilter <> "" Then
            filterString &= " and (" & nameFilter & ")"
        End If

        Return filterString
    End Function

    ''' <summary>
    ''' Wraps the LIKE wildcards and brackets in brackets and doubles single quotes. For example,
    ''' "50%" becomes "50[%]" and "O'Neil" becomes "O''Neil". Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function EscapeLikeValue(ByVal value As String) As String
        If value Is Nothing Then Return value
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Copies filtered rows into the grid table. The product type is taken from the source table's
    ''' name, because the projected rows do not carry it.
    ''' </summary>
    Private Sub AddItemsFromRows(ByVal rows As DataRow(), ByVal sourceTable As DataTable)
        For Each row In rows
            Dim newProductRow As DataRow = table.NewRow

            ' We need to get the actual table this was derived from to determine the
            ' product type. Really we ought to be getting this from the passin table
            ' and assigning this to each row as it is read, but anyway
            Dim itemType As SearchAndFilterControl.ProductType

            Select Case sourceTable.TableName
                Case "tblEnergyObjects" : itemType = SearchAndFilterControl.ProductType.EnergyObject
                Case "tblLighting" : itemType = SearchAndFilterControl.ProductType.Lighting
                Case "tblGlazing" : itemType = SearchAndFilterControl.ProductType.Glazing
                Case "tblInsulation" : itemType = SearchAndFilterControl.ProductType.Insulation
                Case "tblFuelTables" : itemType = SearchAndFilterControl.ProductType.FuelTable
                Case "tblSuppliers" : itemType = SearchAndFilterControl.ProductType.Supplier
                Case Else : Console.WriteLine("")
            End Select

            newProductRow.Item("Name") = row.Field(Of String)("Name")
            newProductRow.Item("Description") = row.Field(Of String)("Description")
            newProductRow.Item("Supplier") = row.Field(Of String)("SupplierName")
            ' Stored as an integer; click, double-click and RowDeleting cast it back to
            ' ProductType to route the row.
            newProductRow.Item("Type") = itemType
            newProductRow.Item("EditorType") = row.Field(Of String)("EditorType")

            table.Rows.Add(newProductRow)

        Next
    End Sub

    ''' <summary>
    ''' Builds a ListViewItem with five subitem slots, of which only name, description and supplier
    ''' are filled. The item's Name is the product name and its Tag is the product type.
    ''' </summary>
    Private Function CreateListItem(ByVal itemType As ProductType, ByVal itemName As String, ByVal description As String, ByVal supplierName As String) As ListViewItem
        Dim subItems(4) As String
        subItems(0) = itemName
        subItems(1) = description
        subItems(2) = supplierName
        Dim item As New ListViewItem(subItems)
        item.Name = itemName
        item.Tag = itemType
        Return item
    End Function

    ''' <summary>
    ''' Returns the IDs of suppliers whose name contains the text, using the same escaping as the
    ''' grid search.
    ''' </summary>
    Private Function FindSuppliers(ByVal filterText As String) As List(Of Integer)
        Dim ids As New List(Of Integer)

        Dim suppliers() As DataRow = CmData.dsCarbonMixer.tblSuppliers.Select("SupplierName Like '%" & EscapeLikeValue(filterText) & "%'")
        For Each supplierRow In suppliers
            ids.Add(supplierRow.Field(Of Integer)("ID"))
        Next
        Return ids
    End Function


    ''' <summary>
    ''' In picker mode the layout was already set by HideTreeAndBanner, so nothing here may override
    ''' it.
    ''' </summary>
    Private Sub SearchAndFilterControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HideTreeAndBanner Then
            Exit Sub
        End If

        Dim regularFont = New Font(Me.Font, FontStyle.Regular)
        ' Starts from the first root node only, and SetFont recurses through its children. Other
        ' root nodes keep their fonts.
        SetFont(regularFont, Me.TreeView.Nodes(0))

        ' Gives the tree and the detail column a quarter of the width each, and the grid half.
        Me.C1Sizer1.Grid.Columns(0).Size = Me.C1Sizer1.Width / 4
        Me.C1Sizer1.Grid.Columns(1).Size = Me.C1Sizer1.Width / 2
        Me.C1Sizer1.Grid.Columns(2).Size = Me.C1Sizer1.Width / 4

    End Sub

    Private Sub SetFont(ByVal nodeFont As Font, ByVal node As TreeNode)
        node.NodeFont = nodeFont
        For Each n As TreeNode In node.Nodes
            SetFont(nodeFont, n)
        Next

    End Sub

    Public Property DatabaseEditorPanel As DatabaseEditorPanel
        Get
            Return _databaseEditorPanel
        End Get
        Set(ByVal value As DatabaseEditorPanel)
            _databaseEditorPanel = value
        End Set
    End Property


    ''' <summary>
    ''' Setting this attaches the four watched tables of the new dataset, refreshes, and then
    ''' selects and expands the tree.
    ''' </summary>
    Public Property CmData As clsCmData
        Get
            Return _cmData
        End Get
        Set(ByVal value As clsCmData)
            _cmData = value

            If Not _cmData Is Nothing Then

                GlazingTable = CmData.dsCarbonMixer.tblGlazing
                InsulationTable = CmData.dsCarbonMixer.tblInsulation
                LightingTable = CmData.dsCarbonMixer.tblLighting
                EnergyObjectsTable = CmData.dsCarbonMixer.tblEnergyObjects

                DoFilter()
            End If

            ' Runs even when the value is Nothing. The AfterSelect this can raise then ends in
            ' DoFilter's early exit.
            Me.TreeView.SelectedNode = Me.TreeView.Nodes(0)
            Me.TreeView.ExpandAll()

        End Set
    End Property


    ''' <summary>
    ''' A click on the header row has a negative index and is ignored. Single clicks do something
    ''' only in picker mode.
    ''' </summary>
    Private Sub GridView_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridView.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim row As DataGridViewRow = GridView.Rows(e.RowIndex)
        Dim productName As String = row.Cells("NameColumn").Value.ToString
        Dim rowView As DataRowView = row.DataBoundItem

        Dim boundRow As DataRow = rowView.Row

        Dim itemType As ProductType = ProductType.EnergyObject

        If HideTreeAndBanner Then
            ' Reads the stored Type integer from the bound DataRow rather than from a grid cell,
            ' since Type is not shown as a column.
            itemType = CType(boundRow.Field(Of Integer)("Type"), SearchAndFilterControl.ProductType)
            RaiseEvent ItemSelected(itemType, productName)
        End If

    End Sub

    ''' <summary>
    ''' In picker mode this hands the choice to the host. Otherwise it opens an editor on
    ''' DatabaseEditorPanel, which must have been set.
    ''' </summary>
    Private Sub GridView_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridView.CellDoubleClick

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' The row is taken from the index of the cell that was double-clicked.
        Dim row As DataGridViewRow = GridView.Rows(e.RowIndex)
        Dim rowName = row.Cells("NameColumn").Value.ToString
        Dim productName As String = row.Cells("NameColumn").Value.ToString
        Dim rowView As DataRowView = row.DataBoundItem

        Dim boundRow As DataRow = rowView.Row

        Dim itemType As ProductType = ProductType.EnergyObject
        itemType = CType(boundRow.Field(Of Integer)("Type"), SearchAndFilterControl.ProductType)


        If HideTreeAndBanner Then
            RaiseEvent ItemPicked(itemType, productName)
        Else


            Select Case itemType

                Case SearchAndFilterControl.ProductType.Lighting
                    DatabaseEditorPanel.ShowLightingEditor(productName)
                Case SearchAndFilterControl.ProductType.Glazing
                    DatabaseEditorPanel.ShowGlazingEditor(productName)
                Case SearchAndFilterControl.ProductType.Insulation
                    DatabaseEditorPanel.ShowInsulationEditor(productName)
                Case SearchAndFilterControl.ProductType.FuelTable
                    DatabaseEditorPanel.ShowFuelTableEditor(productName)
                Case SearchAndFilterControl.ProductType.Supplier
                    DatabaseEditorPanel.ShowSupplierEditor(productName)
                Case Else
                    ' EnergyObject, and any other value such as All, opens the energy object
                    ' editor.
                    DatabaseEditorPanel.ShowEnergyObjectEditor(productName)
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds whenever the control is shown, so changes made while it was hidden appear.
    ''' </summary>
    Private Sub SearchAndFilterControl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            DoFilter()
        End If
    End Sub

    Private Sub Banner_Closed() Handles Banner.Closed
        RaiseEvent CloseMe()
    End Sub

    Private Sub Banner_NewEnergyObjectButtonClicked() Handles Banner.NewEnergyObjectButtonClicked
        ' MousePosition is in screen coordinates; PointToClient converts it so the menu opens at
        ' the pointer relative to this control.
        NewEnergyObjectMenu.Show(Me, PointToClient(MousePosition))
    End Sub

    ''' <summary>
    ''' Each item on the new-object menu opens an editor on the panel, passing a fixed name string
    ''' for the kind of item being created.
    ''' </summary>
    Public Sub DomesticToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DomesticToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Domestic Building")
    End Sub

    Public Sub GenericEditorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GenericEditorToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Custom Building")
    End Sub

    Public Sub SAPInputToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SAPInputToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New SAP Import")
    End Sub

    Public Sub NewGlazingMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewGlazingMenuItem.Click
        _databaseEditorPanel.ShowGlazingEditor("New Glazing System")
    End Sub

    Public Sub NewLightingMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewLightingMenuItem.Click
        _databaseEditorPanel.ShowLightingEditor("New Lighting System")
    End Sub

    Public Sub NewInsulationMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewInsulationMenuItem.Click
        _databaseEditorPanel.ShowInsulationEditor("New Insulation System")
    End Sub

    Public Sub SimpleWindCalculatorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SimpleWindCalculatorToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Simple Wind Turbine")
    End Sub

    Public Sub CustomWindEditorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CustomWindEditorToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Custom Wind Turbine")
    End Sub

    Public Sub SimplePVCalculatorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SimplePVCalculatorToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Simple PV System")
    End Sub

    Public Sub CustomPVEditorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CustomPVEditorToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Custom PV System")
    End Sub

    Public Sub SimpleSHWCalculatorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SimpleSHWCalculatorToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Simple SHW System")
    End Sub

    Public Sub CustomSHWEditorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CustomSHWEditorToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Custom SHW System")
    End Sub

    Public Sub NewCHPSystemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewCHPSystemToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New CHP System")
    End Sub

    Public Sub NewBiolerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewBiolerToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Boiler")
    End Sub

    Public Sub NewHeatPumpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewHeatPumpToolStripMenuItem.Click
        _databaseEditorPanel.ShowEnergyObjectEditor("New Heat Pump")
    End Sub

    ''' <summary>
    ''' The single-field boxes are disabled while All is checked, because buildFilterQuery treats
    ''' All as checking every field anyway.
    ''' </summary>
    Private Sub AllCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AllCheckBox.CheckedChanged
        NameCheckBox.Enabled = Not AllCheckBox.Checked
        DescriptionCheckBox.Enabled = Not AllCheckBox.Checked
        SupplierCheckBox.Enabled = Not AllCheckBox.Checked
        DoFilter()
    End Sub

    ''' <summary>
    ''' Raised when a row is deleted from the grid's bound table, for example when the user deletes
    ''' a grid row. It reads the row's Name and Type before the deletion completes and passes them
    ''' to DeleteProduct.
    ''' </summary>
    Private Sub table_RowDeleting(ByVal sender As System.Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table.RowDeleting
        'This isn't going to go up a level as an event IMO
        Dim productName As String = e.Row.Field(Of String)("Name")
        Dim itemType As ProductType = e.Row.Field(Of Integer)("Type")
        DeleteProduct(productName, itemType)
    End Sub

    ''' <summary>
    ''' Deletes the real product behind a grid row, according to its type. Refusals show a message
    ''' and return False before anything is changed.
    ''' </summary>
    Private Function DeleteProduct(ByVal productName As String, ByVal itemType As ProductType) As Boolean
        Select Case itemType
            Case ProductType.EnergyObject

                ' An energy object used by the current project's site is refused.
                If CmData.dsCarbonMixer.tblSiteEnergyObjects.EnergyObjectIsInUse(productName) Then
                    MessageBox.Show(productName & " cannot be deleted as it is in use in this project.")
                    Return False
                End If

                If CmData.dsCarbonMixer.tblGenEnergyObject.FindByEnergyObjectName(productName) Is Nothing Then
                    MessageBox.Show(productName & " cannot be deleted as it is part of the main CarbonMixer database.")
                    Return False
                End If

                Dim manager As New EnergyObjectManager(CmData.dsCarbonMixer)

                ' The object is removed through EnergyObjectManager, then CmData is told about the
                ' deletion and its queries are updated.
                manager.RemoveEnergyObject(productName)
                ' This will raise EnergyObjectDeleted event and the formMain Object will handle the closure etc of any open windows
                Me.CmData.energyObjectDeleted(productName)
                CmData.UpdateQueries()

            Case ProductType.Glazing, ProductType.Lighting, ProductType.Insulation
                ' Builds the dataset table name from the enum name, for example Glazing gives
                ' "tblGlazing".
                Dim tableType As String = "tbl" & [Enum].GetName(GetType(ProductType), itemType)

                Dim table As DataTable = CmData.dsCarbonMixer.Tables(tableType)
                ' Single quotes in the name are doubled for the Select literal, so O'Brien becomes
                ' 'O''Brien'. A name that is not found returns False.
                Dim r() As DataRow = table.Select("Name='" & Replace(productName, "'", "''") & "'")
                If r.Length = 0 Then
                    Return False
                End If

                Dim row As DataRow = r(0)

                row.Delete()
                ' Delete followed by AcceptChanges removes the row from the table outright,
                ' instead of leaving it marked as deleted.
                row.AcceptChanges()
            Case ProductType.FuelTable

                ' The fuel table is found by its key, the name, and wrapped in a FuelTable object.
                ' It is deleted only if it is not in use by the project.
                Dim ft As FuelTable = Global.CarbonMixerDataEngine.FuelTable.fromDataRow(CmData.dsCarbonMixer.tblFuelTables.FindByFuelTable(productName))
                'Have to make sure fuel table isn't used by the project
                If ft.IsUsedInProject Then
                    MsgBox("This table is in use by the project, it cannot be deleted")
                    Return False
                Else
                    ft.Delete()
                End If

            Case ProductType.Supplier
                ' The supplier is found by name, then deleted through the Supplier object built
                ' from the first matching row.
                Dim r() As DataRow = CmData.dsCarbonMixer.tblSuppliers.Select("SupplierName='" & Replace(productName, "'", "''") & "'")
                If r.Length = 0 Then
                    Return False
                End If

                Dim theSupplier As Supplier = Supplier.fromDataRow(r(0))
                theSupplier.Delete()

            Case Else
                Return False
        End Select


        ' Rebuilds the grid from the dataset so the list matches what was actually deleted.
        RefreshExplorer()
        Return Nothing
    End Function

End Class
