' Builds the fonts and styles for a C1 print document report. The constructor only stores the
' document. initialise must run before any style or font field is read, because until then each
' field is Nothing. Every style is created as a child of the document's own style.
Option Strict On
Public Class clsStylesAndFonts

  Public styleReportTitle As C1.C1Preview.Style
  Public styleHeader1 As C1.C1Preview.Style
  Public styleHeader2 As C1.C1Preview.Style
  Public styleTableHeaders As C1.C1Preview.Style
  Public styleHeaderSchools As C1.C1Preview.Style
  Public styleSummarySchools As C1.C1Preview.Style
  Public styleFeedbackSchools As C1.C1Preview.Style
  Public normalBold As System.Drawing.Font

  Dim document As C1.C1Preview.C1PrintDocument

  Public Sub New(ByRef documentPassedIn As C1.C1Preview.C1PrintDocument)
    Me.document = documentPassedIn
  End Sub

  Public Sub initialise()

    'Set Fonts & Styles
    Me.document.Style.Font = New Font("Trebuchet MS", 9)
    ' This font is taken from the document font set on the line above, so it is 9-point bold
    ' Trebuchet MS. The base font must therefore be set first.
    Me.normalBold = New Font(document.Style.Font, FontStyle.Bold)

    'Styles for title
    Me.styleReportTitle = Me.document.Style.Children.Add()
    Me.styleReportTitle.Font = New Font("Trebuchet MS", 22, FontStyle.Bold)
    Me.styleReportTitle.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
    ' Padding is in centimetres. The header styles below reduce it from 0.5 to 0.3 and then 0.1 cm
    ' as the font drops from 22 to 14 and 12 points.
    Me.styleReportTitle.Padding.All = New C1.C1Preview.Unit(0.5, C1.C1Preview.UnitTypeEnum.Cm)

    'Styles for header1
    Me.styleHeader1 = Me.document.Style.Children.Add()
    Me.styleHeader1.Font = New Font("Trebuchet MS", 14, FontStyle.Bold)
    Me.styleHeader1.Padding.All = New C1.C1Preview.Unit(0.3, C1.C1Preview.UnitTypeEnum.Cm)

    'Styles for header2
    Me.styleHeader2 = Me.document.Style.Children.Add()
    Me.styleHeader2.Font = New Font("Trebuchet MS", 12, FontStyle.Bold)
    Me.styleHeader2.Padding.All = New C1.C1Preview.Unit(0.1, C1.C1Preview.UnitTypeEnum.Cm)

    'Styles for table headers
    Me.styleTableHeaders = Me.document.Style.Children.Add()
    ' Table headers get no padding of their own. They centre text vertically and use the 9-point
    ' body size in bold.
    Me.styleTableHeaders.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
    Me.styleTableHeaders.Font = New Font("Trebuchet MS", 9, FontStyle.Bold)

    'School styles
    Me.styleHeaderSchools = Me.document.Style.Children.Add()
    Me.styleHeaderSchools.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
    Me.styleHeaderSchools.Font = New Font("Arial", 12)

    Me.styleSummarySchools = Me.document.Style.Children.Add()
    Me.styleSummarySchools.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
    Me.styleSummarySchools.Font = New Font("Trebuchet MS", 9)

    Me.styleFeedbackSchools = Me.document.Style.Children.Add()
    Me.styleFeedbackSchools.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
    Me.styleFeedbackSchools.Font = New Font("Comic Sans MS", 10)
  End Sub

End Class
