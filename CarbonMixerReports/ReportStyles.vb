Public Class ReportStyles

    Private Const FontName = "Trebuchet MS"
    Private document As C1.C1Preview.C1PrintDocument

    ' ReportStyles is a convenience class that makes report coding
    ' much easier, letting you access styles by name while keeping
    ' the definition of the styles in one easy-to-maintain place.

    ' Larger fonts for titles and headers
    Public heading1 As C1.C1Preview.Style
    Public heading2 As C1.C1Preview.Style
    Public heading3 As C1.C1Preview.Style
    Public reportTitle As C1.C1Preview.Style

    ' Tables
    Public tableHeader As C1.C1Preview.Style

    ' Text
    Public bold As C1.C1Preview.Style

    ''' <summary>
    ''' Styles are added as children of this document's style, so a ReportStyles belongs to one
    ''' document. Its styles inherit anything they don't set from the document's base style.
    ''' </summary>
    Public Sub New(ByVal document As C1.C1Preview.C1PrintDocument)

        Me.document = document

        ' Set the base font for everything in the document
        document.Style.Font = New Font("Arial", 10)

        ' Report specific styles
        reportTitle = style(font:=New Font(FontName, 22, FontStyle.Bold), textAlign:=C1.C1Preview.AlignHorzEnum.Center, padding:="0.3cm")
        ' The headings differ only in font size and padding offsets; all are bold Trebuchet MS.
        heading1 = style(font:=New Font(FontName, 18, FontStyle.Bold), paddingOffsets:=New C1.C1Preview.Offsets("0cm", "0.75cm", "0cm", "0.3cm"))
        heading2 = style(font:=New Font(FontName, 16, FontStyle.Bold), paddingOffsets:=New C1.C1Preview.Offsets("0cm", "0.5cm", "0cm", "0.15cm"))
        heading3 = style(font:=New Font(FontName, 14, FontStyle.Bold), paddingOffsets:=New C1.C1Preview.Offsets("0cm", "0.5cm", "0cm", "0.15cm"))

        ' bold and tableHeader are built with the same settings but are separate style objects, so
        ' changing one leaves the other alone.
        bold = makeStyle(FontName, 9, FontStyle.Bold)
        tableHeader = makeStyle(FontName, 9, FontStyle.Bold)

    End Sub


    ' This function removes all grids from a table with repeating headings, then adds gridlines to the first and last rows (including header)
    Public Sub applyCleanGridlinesToTable(ByVal table As C1.C1Preview.RenderTable)
        ' The header row repeats on each page. In a one-row table the header is also the last row
        ' and gets both lines.
        With table
            .Style.GridLines.All = C1.C1Preview.LineDef.Empty
            .RowGroups(0, 1).PageHeader = True
            .Rows(0).Style.GridLines.Top = C1.C1Preview.LineDef.Default
            .Rows(0).Style.GridLines.Bottom = C1.C1Preview.LineDef.Default
            .Rows(.Rows.Count - 1).Style.GridLines.Bottom = C1.C1Preview.LineDef.Default
        End With
    End Sub

    '#1---This version is incremental, allowing you to set only those properties that matter,
    '     and leaving everything else at the default values. This means that properties set by
    '     parent styles are properly inherited.
    Public Function style(Optional ByVal font As Font = Nothing, _
        Optional ByVal textAlign As C1.C1Preview.AlignHorzEnum = C1.C1Preview.AlignHorzEnum.Left, _
        Optional ByVal margin As String = Nothing, Optional ByVal marginOffsets As C1.C1Preview.IOffsets = Nothing, _
        Optional ByVal padding As String = Nothing, Optional ByVal paddingOffsets As C1.C1Preview.IOffsets = Nothing, _
        Optional ByVal border As C1.C1Preview.LineDef = Nothing, _
        Optional ByVal borderTop As C1.C1Preview.LineDef = Nothing, Optional ByVal borderRight As C1.C1Preview.LineDef = Nothing, _
        Optional ByVal borderBottom As C1.C1Preview.LineDef = Nothing, Optional ByVal borderLeft As C1.C1Preview.LineDef = Nothing) As C1.C1Preview.Style

        ' Create a new style.
        Dim s As C1.C1Preview.Style = document.Style.Children.Add
        If font IsNot Nothing Then
            s.Font = font
        End If
        ' Alignment is always set, to Left when not passed, so unlike the other arguments it never
        ' inherits from the parent style.
        s.TextAlignHorz = textAlign

        ' Apply spacing and padding.
        If margin IsNot Nothing Then
            ' A margin string takes precedence, and marginOffsets is used only when margin is
            ' Nothing. Padding follows the same rule below.
            s.Spacing = New C1.C1Preview.Offsets(margin)
        ElseIf marginOffsets IsNot Nothing Then
            s.Spacing = marginOffsets
        End If
        If padding IsNot Nothing Then
            s.Padding = New C1.C1Preview.Offsets(padding)
        ElseIf paddingOffsets IsNot Nothing Then
            s.Padding = paddingOffsets
        End If

        ' Apply borders.
        If border IsNot Nothing Then s.Borders.All = border
        ' Per-side borders are applied after the all-sides border, so each one overrides its side.
        If borderTop IsNot Nothing Then s.Borders.Top = borderTop
        If borderRight IsNot Nothing Then s.Borders.Right = borderRight
        If borderBottom IsNot Nothing Then s.Borders.Bottom = borderBottom
        If borderLeft IsNot Nothing Then s.Borders.Left = borderLeft

        ' Return style.
        Return s
    End Function

    '#2---This is an example of the "all at once" versus incremental approach. It sets every
    '     property of the style at once, but it requires passing many arguments.
    Private Function makeStyle(Optional ByVal fontFamily As String = FontName, Optional ByVal fontSize As Integer = 9, _
        Optional ByVal fontStyle As FontStyle = FontStyle.Regular, Optional ByVal paddingCM As Double = 0.5, _
        Optional ByVal marginCM As Double = 0, Optional ByVal textAlignHorz As C1.C1Preview.AlignHorzEnum = C1.C1Preview.AlignHorzEnum.Left, _
        Optional ByVal borderStyle As C1.C1Preview.LineDef = Nothing) As C1.C1Preview.Style
        Dim s As C1.C1Preview.Style = document.Style.Children.Add
        s = document.Style.Children.Add
        s.Font = New Font(fontFamily, fontSize, fontStyle)
        s.TextAlignHorz = textAlignHorz
        ' With defaults every side gets 0.5cm padding and spacing is 0cm. Spacing is always set
        ' here, unlike in style().
        s.Padding.All = New C1.C1Preview.Unit(paddingCM, C1.C1Preview.UnitTypeEnum.cm)
        If borderStyle IsNot Nothing Then
            s.Borders.All = borderStyle
        End If
        s.Spacing = New C1.C1Preview.Offsets(New C1.C1Preview.Unit(marginCM, C1.C1Preview.UnitTypeEnum.cm))
        Return s
    End Function


End Class
