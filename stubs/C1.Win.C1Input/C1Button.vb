' Stand-in for ComponentOne C1.Win.C1Input.C1Button: a Button that keeps its visual style setting.
Imports System.ComponentModel

Namespace C1.Win.C1Input

    Public Enum VisualStyle
        Office2007Blue
        System
    End Enum

    Public Class C1Button
        Inherits Button
        Implements ISupportInitialize

        Public Property VisualStyleBaseStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
