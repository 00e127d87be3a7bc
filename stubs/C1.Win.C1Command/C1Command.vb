' Stand-in for ComponentOne C1.Win.C1Command menus: commands, command menus and links, the command holder, C1MainMenu (a MenuStrip).
Imports System.ComponentModel

Namespace C1.Win.C1Command

    Public Enum VisualStyle
        Office2007Blue
        Office2010Blue
    End Enum

    Public Class ClickEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ClickEventHandler(ByVal sender As Object, ByVal e As ClickEventArgs)

    ''' <summary>
    ''' A command; clicking a menu item linked to it raises Click.
    ''' </summary>
    Public Class C1Command
        Inherits Component

        Public Property Name As String
        Public Property Text As String
        Public Property Image As Image
        Public Event Click As ClickEventHandler

        Friend Sub PerformClick()
            RaiseEvent Click(Me, New ClickEventArgs)
        End Sub
    End Class

    ''' <summary>
    ''' A command that opens a sub-menu of its links.
    ''' </summary>
    Public Class C1CommandMenu
        Inherits C1Command

        Public ReadOnly Property CommandLinks As New List(Of C1CommandLink)
        Public Property HideNonRecentLinks As Boolean
        Public Property VisualStyleBase As VisualStyle
    End Class

    ''' <summary>
    ''' Puts a command in a menu. The link's Text, where set, replaces the command's.
    ''' </summary>
    Public Class C1CommandLink
        Inherits Component

        Public Property Command As C1Command
        Public Property SortOrder As Integer
        Public Property Text As String

        ''' <summary>
        ''' The menu item: a sub-menu for a C1CommandMenu, otherwise an item that raises the command's Click.
        ''' </summary>
        Friend Function CreateItem() As ToolStripMenuItem
            Dim item As New ToolStripMenuItem(If(Text, Command?.Text), Command?.Image)
            Dim menu = TryCast(Command, C1CommandMenu)
            If menu IsNot Nothing Then
                item.DropDownItems.AddRange(menu.CommandLinks.Select(Function(link) link.CreateItem()).ToArray())
            ElseIf Command IsNot Nothing Then
                AddHandler item.Click, Sub() Command.PerformClick()
            End If
            Return item
        End Function
    End Class

    ''' <summary>
    ''' Holds a form's commands. A form has one holder: creating a second one for it throws.
    ''' </summary>
    Public Class C1CommandHolder
        Inherits Component
        Implements ISupportInitialize

        Private Shared ReadOnly holders As New Dictionary(Of Control, C1CommandHolder)

        Public ReadOnly Property Commands As New List(Of C1Command)

        Public WriteOnly Property Owner As Control
            Set(ByVal value As Control)
                holders(value) = Me
            End Set
        End Property

        Public Shared Function CreateCommandHolder(ByVal owner As Control) As C1CommandHolder
            If holders.ContainsKey(owner) Then Throw New InvalidOperationException("The form already has a command holder.")
            Return New C1CommandHolder With {.Owner = owner}
        End Function

        Public Shared Function CommandHolderByForm(ByVal form As Form) As C1CommandHolder
            Return holders(form)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The menu bar: one item per link, built when the bar is first shown.
    ''' </summary>
    Public Class C1MainMenu
        Inherits MenuStrip

        Public Property CommandHolder As C1CommandHolder
        Public ReadOnly Property CommandLinks As New List(Of C1CommandLink)
        Public Property VisualStyleBase As VisualStyle

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Items.AddRange(CommandLinks.Select(Function(link) link.CreateItem()).ToArray())
        End Sub
    End Class

End Namespace
