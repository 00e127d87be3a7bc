' Stand-in for ComponentOne C1.Win.C1Ribbon: C1RibbonForm (a Form), C1Ribbon (a top strip of tabs over the selected tab's groups), C1StatusBar (a StatusStrip).
Imports System.ComponentModel

Namespace C1.Win.C1Ribbon

    ''' <summary>
    ''' A form whose ribbon buttons answer their ShortcutKeys.
    ''' </summary>
    Public Class C1RibbonForm
        Inherits Form

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            For Each ribbon In Controls.OfType(Of C1Ribbon)()
                If ribbon.DoShortcut(keyData) Then
                    ' Mono leaves the keyboard focus on a control that the command removed (an icon of a
                    ' refreshed view), where no key reaches this form; the form takes the focus back.
                    If Not ContainsFocus Then Focus()
                    Return True
                End If
            Next
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    ''' <summary>
    ''' The ribbon, docked at the top: a strip with the application menu, the quick access toolbar, one
    ''' button per tab and the config toolbar (at the right), over the selected tab's groups. It is
    ''' built at EndInit, when the designer has set up every item.
    ''' </summary>
    Public Class C1Ribbon
        Inherits Panel
        Implements ISupportInitialize

        Private Const BodyHeight As Integer = 92
        Private ReadOnly header As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly body As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private _minimized As Boolean
        Friend SelectedTab As RibbonTab

        Public Sub New()
            Dock = DockStyle.Top
            Controls.Add(body)
            Controls.Add(header)
            Height = header.Height + BodyHeight
        End Sub

        Public Property ApplicationMenuHolder As RibbonApplicationMenu
        Public Property ConfigToolBarHolder As RibbonConfigToolBar
        Public Property HotTransitionEffect As Boolean
        Public Property QatHolder As RibbonQat
        Public ReadOnly Property Tabs As New RibbonCollection(Of RibbonTab)

        ''' <summary>
        ''' A minimised ribbon shows only its top strip.
        ''' </summary>
        Public Property Minimized As Boolean
            Get
                Return _minimized
            End Get
            Set(ByVal value As Boolean)
                _minimized = value
                body.Visible = Not value
                Height = header.Height + If(value, 0, BodyHeight)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If ApplicationMenuHolder IsNot Nothing Then header.Items.Add(ApplicationMenuHolder.NewView(False, False))
            If QatHolder IsNot Nothing Then
                For Each item In QatHolder.ItemLinks
                    header.Items.Add(item.NewView(False, False))
                Next
                header.Items.Add(New ToolStripSeparator)
            End If
            For Each page In Tabs
                page.Owner = Me
                header.Items.Add(page.NewView(False, False))
                AddHandler page.Groups.Changed, Sub(s, e) If page.Selected Then ShowTab(page)
            Next
            If ConfigToolBarHolder IsNot Nothing Then
                For Each item In ConfigToolBarHolder.Items
                    Dim view As ToolStripItem = item.NewView(False, False)
                    view.Alignment = ToolStripItemAlignment.Right
                    header.Items.Add(view)
                Next
            End If
            ShowTab(If(SelectedTab, Tabs.FirstOrDefault()))
        End Sub

        Friend Sub ShowTab(ByVal tab As RibbonTab)
            SelectedTab = tab
            body.Controls.Clear()
            For Each t In Tabs
                t.Refresh()
            Next
            If tab Is Nothing Then Return
            For Each group In tab.Groups
                body.Controls.Add(group.Box)
                group.Box.PerformLayout()
            Next
        End Sub

        ''' <summary>
        ''' Clicks the first enabled button of the application menu, quick access toolbar or tabs whose
        ''' ShortcutKeys are these keys.
        ''' </summary>
        Friend Function DoShortcut(ByVal keys As Keys) As Boolean
            Dim items = Tabs.SelectMany(Function(t) t.Groups).SelectMany(Function(g) g.Items)
            If ApplicationMenuHolder IsNot Nothing Then items = items.Concat(ApplicationMenuHolder.LeftPaneItems)
            If QatHolder IsNot Nothing Then items = items.Concat(QatHolder.ItemLinks)
            Dim button = items.OfType(Of RibbonButton)().FirstOrDefault(Function(b) b.ShortcutKeys = keys AndAlso b.Enabled)
            If button Is Nothing Then Return False
            button.OnClick(EventArgs.Empty)
            Return True
        End Function
    End Class

    ''' <summary>
    ''' The status bar; its left pane's items (the fade slider) are shown at EndInit.
    ''' </summary>
    Public Class C1StatusBar
        Inherits StatusStrip
        Implements ISupportInitialize

        Public ReadOnly Property LeftPaneItems As New RibbonCollection(Of RibbonItem)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RibbonItem.Bind(Me, False, LeftPaneItems)
        End Sub
    End Class

End Namespace
