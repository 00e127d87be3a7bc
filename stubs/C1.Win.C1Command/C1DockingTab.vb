' Stand-in for ComponentOne C1.Win.C1Command docking: C1DockingTab (a TabControl), C1DockingTabPage (a TabPage), C1CommandDock (a Panel).
Imports System.ComponentModel

Namespace C1.Win.C1Command

    Public Enum TabStyleEnum
        Office2003
        Office2007
        OneNote
        OutlookBar
    End Enum

    Public Enum TabSizeModeEnum
        Fit
    End Enum

    Public Enum ButtonLayoutEnum
        JoinScroll
    End Enum

    ''' <summary>
    ''' A tab control of C1DockingTabPages. The look settings are kept; the TabControl draws the tabs.
    ''' </summary>
    Public Class C1DockingTab
        Inherits TabControl
        Implements ISupportInitialize

        Public Property BorderStyle As BorderStyle
        Public Property CanMoveTabs As Boolean
        Public Property ShowCaption As Boolean
        Public Property ShowSingleTab As Boolean
        Public Property SplitterWidth As Integer
        Public Property TabLayout As ButtonLayoutEnum
        Public Property TabSizeMode As TabSizeModeEnum
        Public Property TabStyle As TabStyleEnum
        Public Property TabsSpacing As Integer
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBase As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage

        Private hiddenFrom As TabControl

        Public Property CaptionText As String
        Public Property TabForeColor As Color
        Public Property TabForeColorSelected As Color

        ''' <summary>
        ''' False takes the page and its tab out of the tab control; True puts them back at the end.
        ''' </summary>
        Public WriteOnly Property TabVisible As Boolean
            Set(ByVal value As Boolean)
                If Not value AndAlso Parent IsNot Nothing Then
                    hiddenFrom = CType(Parent, TabControl)
                    hiddenFrom.TabPages.Remove(Me)
                ElseIf value AndAlso hiddenFrom IsNot Nothing AndAlso Parent Is Nothing Then
                    hiddenFrom.TabPages.Add(Me)
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The panel that a docking tab sits in, docked to a side of the form; the docking tab fills it.
    ''' </summary>
    Public Class C1CommandDock
        Inherits Panel
        Implements ISupportInitialize

        Public Property Id As Integer

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            e.Control.Dock = DockStyle.Fill
            MyBase.OnControlAdded(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
