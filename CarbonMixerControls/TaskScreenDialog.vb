' Modal start-up screen that lists up to ten recent projects, an Open entry and three task lists
' read from XML files, then records which choice the user made. The shared constructor loads the
' files ending in .png, .gif or .jpg from the Tasks resource folder into two image lists keyed by
' file name, and items pick their icon by that key. Each item's ToolTipText carries its payload, a
' project path or a link, which the event handlers copy into fields before setting DialogResult to
' close the dialog. After ShowDialog returns, the caller reads Action and then ProjectFileName or
' LinkURL.
Imports System.IO
Imports serialisationDefinitions

Public Class TaskScreenDialog
    Private Shared Images As New ImageList
    Private Shared LargeImages As New ImageList
    Private _action As Actions = Actions.Skip
    Private _projectFileName As String
    Private _linkURL As String

    ''' <summary>
    ''' Runs once before the first dialog is built. EndsWith is case-sensitive here, so a file named
    ''' "x.PNG" is not loaded, and each image is read from disk twice so both lists get their own
    ''' Image object.
    ''' </summary>
    Shared Sub New()
        LargeImages.ImageSize = New Size(32, 32)
        Dim di As New DirectoryInfo(CarbonMixerDataEngine.FileManager.RESOURCES_PATH & "\Tasks")
        For Each fi As FileInfo In di.GetFiles
            If fi.Name.EndsWith(".png") Or fi.Name.EndsWith(".gif") Or fi.Name.EndsWith(".jpg") Then
                Images.Images.Add(fi.Name, Image.FromFile(fi.FullName))
                LargeImages.Images.Add(fi.Name, Image.FromFile(fi.FullName))
            End If
        Next
    End Sub

    Public Sub New(ByVal fileHistory As Common.FileHistory)

        InitializeComponent()

        RecentItemsListView.SmallImageList = Images

        Dim count As Integer = 1
        ' Walks the history from its end, so the last stored name gets number 1. count grows even
        ' when addRecentFileButton skips a missing file, so with 15 names the indices 14 down to 5
        ' are visited, and a missing file at index 12 leaves number 3 unused.
        For i As Integer = fileHistory.FileNames.Count - 1 To 0 Step -1
            addRecentFileButton(count, fileHistory.FileNames(i))
            count += 1
            If count > 10 Then
                Exit For
            End If
        Next

        'Add open button
        Dim lvi As New ListViewItem("Open")
        lvi.ImageKey = "open.png"
        lvi.ToolTipText = "Open a Carbon Mixer project"
        RecentItemsListView.Items.Add(lvi)

        LoadTasks("TasksCenter", TasksListView)
        LoadTasks("TasksRight", TopFeaturesListView)
        LoadTasks("TasksBottom", MoreStuffListView)

    End Sub

    Private Sub addRecentFileButton(ByVal fileNum As Integer, ByVal filePath As String)
        Dim name As String = Path.GetFileName(filePath)
        If Not File.Exists(filePath) Then Return
        Dim lvi As New ListViewItem(String.Format("{0}: {1}", fileNum, Path.GetFileName(name)))
        lvi.ImageKey = "project.png"
        lvi.ToolTipText = filePath
        RecentItemsListView.Items.Add(lvi)
    End Sub

    Private Sub LoadTasks(ByVal fileName As String, ByVal list As ListView)
        list.SmallImageList = Images
        list.LargeImageList = LargeImages

        ' Each task's IconPath is used as the ImageKey, so it must equal an image file name loaded
        ' by the shared constructor.
        Dim path As String = CarbonMixerDataEngine.FileManager.RESOURCES_PATH & "\Tasks\" & fileName & ".xml"
        Dim tasks As List(Of TaskScreenTask) = TaskScreenTask.LoadTasks(path)

        Dim item As ListViewItem

        For Each task As TaskScreenTask In tasks

            item = New ListViewItem(task.Title)
            item.ImageKey = task.IconPath
            item.ToolTipText = task.LinkURL

            list.Items.Add(item)
        Next
    End Sub

    Public Enum Actions
        Skip
        OpenProject
        OpenLink
    End Enum

    Private Sub RecentItemsListView_ItemActivate(ByVal sender As Object, ByVal e As EventArgs) Handles RecentItemsListView.ItemActivate
        _action = Actions.OpenProject
        If RecentItemsListView.SelectedItems.Count = 0 Then Return
        _projectFileName = RecentItemsListView.SelectedItems(0).ToolTipText
        ' Setting DialogResult ends the modal ShowDialog and keeps the form, so the caller can still
        ' read Action, ProjectFileName and LinkURL.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Shared by all three task lists: a single click that selects an item closes the dialog with
    ''' that item's tooltip as the link.
    ''' </summary>
    Private Sub MoreStuffListView_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles MoreStuffListView.ItemSelectionChanged, TasksListView.ItemSelectionChanged, TopFeaturesListView.ItemSelectionChanged
        _action = Actions.OpenLink
        Dim lv As ListView = sender
        If lv.SelectedItems.Count = 0 Then Return
        _linkURL = lv.SelectedItems(0).ToolTipText
        DialogResult = DialogResult.OK
    End Sub

    Private Sub CarryOnButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarryOnButton.Click
        _action = Actions.Skip
        DialogResult = DialogResult.OK
    End Sub

    Public ReadOnly Property ProjectFileName() As String
        Get
            Return _projectFileName
        End Get
    End Property


    Public ReadOnly Property LinkURL() As String
        Get
            Return _linkURL
        End Get
    End Property

    Public ReadOnly Property Action() As Actions
        Get
            Return _action
        End Get
    End Property

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start("http://www.product-home.example")
    End Sub

    ''' <summary>
    ''' Shows a hand cursor only while the pointer is over an item, hinting that items act like
    ''' links.
    ''' </summary>
    Private Sub RecentItemsListView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RecentItemsListView.MouseMove, MoreStuffListView.MouseMove, TopFeaturesListView.MouseMove, TasksListView.MouseMove
        Dim lv As ListView = sender
        Dim item As ListViewItem = lv.GetItemAt(e.X, e.Y)
        If item Is Nothing Then
            lv.Cursor = Cursors.Default
        Else
            lv.Cursor = Cursors.Hand
        End If
    End Sub

    Private Sub RecentItemsListView_ItemActivate(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles RecentItemsListView.ItemSelectionChanged

    End Sub
End Class
