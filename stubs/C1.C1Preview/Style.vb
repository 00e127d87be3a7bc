' Stand-in for ComponentOne's print document (C1.C1Preview): styles, units, offsets, lines and the enums.
Namespace C1.C1Preview

    ''' <summary>
    ''' How a render object, table part or piece of text looks. A style made by Children.Add, or handed to a
    ''' render object's constructor, is the parent of the new one: what the new one leaves unset comes from it.
    ''' Only font, colour and horizontal alignment show in the preview and the HTML; the rest is held.
    ''' </summary>
    Public Class Style
        Friend Parent As Style
        Public ReadOnly Property Children As New StyleCollection(Me)
        Public Property Font As Font
        Public Property FontBold As Boolean?
        Public Property FontSize As Double?
        Public Property TextColor As Color?
        Public Property TextAlignHorz As AlignHorzEnum?
        Public Property TextAlignVert As AlignVertEnum?
        Public Property TextAngle As Double
        Public ReadOnly Property Borders As New Lines
        Public ReadOnly Property GridLines As New Lines
        Public ReadOnly Property ImageAlign As New ImageAlign
        Public Property Padding As New Offsets(New Unit)
        Public Property Spacing As New Offsets(New Unit)

        ''' <summary>
        ''' This style (with its parents) laid over the style of what holds it, as one style. A font set here
        ''' replaces the outer size and boldness too.
        ''' </summary>
        Friend Function Over(ByVal outer As Style) As Style
            If Parent IsNot Nothing Then outer = Parent.Over(outer)
            Return New Style With {.Font = If(Font, outer.Font), .TextColor = If(TextColor, outer.TextColor),
                .FontSize = If(FontSize, If(Font Is Nothing, outer.FontSize, Nothing)),
                .FontBold = If(FontBold, If(Font Is Nothing, outer.FontBold, Nothing)),
                .TextAlignHorz = If(TextAlignHorz, outer.TextAlignHorz)}
        End Function

        Friend Function FullFont() As Font
            Dim f As Font = If(Font, Control.DefaultFont)
            Return New Font(If(f.OriginalFontName, f.Name), CSng(If(FontSize, f.SizeInPoints)), If(If(FontBold, f.Bold), FontStyle.Bold, FontStyle.Regular))
        End Function

        Friend Function Css() As String
            Dim f As Font = FullFont()
            Return String.Format("font:{0}{1}pt '{2}';text-align:{3}{4}", If(f.Bold, "bold ", ""), Xml.XmlConvert.ToString(f.SizeInPoints), f.OriginalFontName,
                If(TextAlignHorz, AlignHorzEnum.Left).ToString().ToLower(), If(TextColor.HasValue, ";color:" & ColorTranslator.ToHtml(TextColor.Value), ""))
        End Function
    End Class

    Public Class StyleCollection
        Private ReadOnly owner As Style

        Friend Sub New(ByVal owner As Style)
            Me.owner = owner
        End Sub

        ''' <summary>A new style whose parent is the owner of this collection.</summary>
        Public Function Add() As Style
            Return New Style With {.Parent = owner}
        End Function
    End Class

    ''' <summary>The lines of a style's borders or grid lines.</summary>
    Public Class Lines
        Public All, Top, Bottom, Left, Right, Horz, Vert As LineDef
    End Class

    Public Class ImageAlign
        Public AlignHorz As ImageAlignHorzEnum, AlignVert As ImageAlignVertEnum, BestFit As Boolean
    End Class

    Public Class LineDef
        Public Shared ReadOnly Property [Default] As New LineDef(Color.Black)
        Public Shared ReadOnly Property Empty As New LineDef(0, Color.Empty)
        Private ReadOnly width As Unit, lineColor As Color

        Public Sub New(ByVal color As Color)
            Me.New(New Unit, color)
        End Sub

        Public Sub New(ByVal width As Unit, ByVal color As Color)
            Me.width = width
            lineColor = color
        End Sub
    End Class

    Public Interface IOffsets
    End Interface

    Public Class Offsets
        Implements IOffsets
        Public Property Left As Unit
        Public Property Top As Unit
        Public Property Right As Unit
        Public Property Bottom As Unit

        Public Sub New(ByVal all As Unit)
            Me.All = all
        End Sub

        Public Sub New(ByVal left As Unit, ByVal top As Unit, ByVal right As Unit, ByVal bottom As Unit)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub

        Public WriteOnly Property All As Unit
            Set(ByVal value As Unit)
                Left = value
                Top = value
                Right = value
                Bottom = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A length as written: "2cm", "50%", an expression such as "prev.y", or a number in the document's unit.
    ''' </summary>
    Public Structure Unit
        Private ReadOnly text As String

        Public Sub New(ByVal text As String)
            Me.text = text
        End Sub

        Public Sub New(ByVal value As Double, ByVal unitType As UnitTypeEnum)
            Me.New(Xml.XmlConvert.ToString(value) & unitType.ToString().ToLower())
        End Sub

        Public Shared ReadOnly Property Auto As New Unit("auto")

        ''' <summary>The number the length starts with (0 for "auto" or an expression).</summary>
        Public ReadOnly Property Value As Double
            Get
                Return Val(text)
            End Get
        End Property

        Public Shared Widening Operator CType(ByVal text As String) As Unit
            Return New Unit(text)
        End Operator

        Public Shared Widening Operator CType(ByVal value As Double) As Unit
            Return New Unit(Xml.XmlConvert.ToString(value))
        End Operator
    End Structure

    Public Enum UnitTypeEnum
        Cm
        Mm
    End Enum

    Public Enum AlignHorzEnum
        Left
        Center
        Right
    End Enum

    Public Enum AlignVertEnum
        Center = 1
    End Enum

    Public Enum ImageAlignHorzEnum
        Left
        Center
        Right
    End Enum

    Public Enum ImageAlignVertEnum
        Center = 1
    End Enum

    Public Enum BreakEnum
        Page = 1
    End Enum

    Public Enum SplitBehaviorEnum
        Never = 1
        SplitIfLarge
    End Enum

    Public Enum StackingRulesEnum
        InlineLeftToRight = 1
    End Enum

    Public Enum TableSizingModeEnum
        [Default]
        Auto
        Free
        ShrinkToFit
    End Enum

    Public Enum TextPositionEnum
        Normal
        Subscript
    End Enum

End Namespace
