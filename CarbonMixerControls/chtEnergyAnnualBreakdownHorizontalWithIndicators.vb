' Adds imbalance warnings to the horizontal breakdown chart. After the base decoration,
' ApplySpecialCases deletes earlier warning labels. It then adds an icon label at the value-axis
' maximum for each data point whose energy type appears in the current-scenario imbalance query.
' Warning labels are found again only by their Name, the energy type's enum name plus Indicator,
' which removal and resizing both rely on. Icon size follows the bar height, capped at 28.
Option Strict On
#Region "Imports"

Imports CarbonMixerDataEngine.clsChartSeries
#End Region
Public Class chtEnergyAnnualBreakdownHorizontalWithIndicators
    Inherits chtEnergyAnnualBreakdownHorizontal

    Protected Overrides Sub ApplySpecialCases()
        MyBase.ApplySpecialCases()
        ' Removing first keeps repeated refreshes from stacking duplicate icons on a point.
        removeOldWarnings()
        addImbalanceWarnings()
    End Sub

    Private Sub addImbalanceWarnings()
        Dim et As Common.EnergyType
        For ptIdx As Integer = 0 To ChartSet.TitlesWrapped.Length - 1
            et = Common.toEnergyType(ChartSet.TitlesWrapped(ptIdx))
            ' isImbalanced refreshes the query on every call, so the query runs once per data
            ' point.
            If isImbalanced(et) Then
                addWarning(et, ptIdx)
            End If
        Next ptIdx

        ' To display a vertical grid line at every point (separating all bars)
        C1Chart1.ChartArea.AxisX.Visible = True
        C1Chart1.ChartArea.AxisX.ForeColor = Color.Transparent
        ResizeIndicators()

    End Sub

    Private Function IconSize() As Integer
        Const defaultSize As Integer = 28

        Dim nDataPts As Integer = ChartSet.TitlesWrapped.Length
        ' Guards the division below; with no points, the default size is used.
        If nDataPts = 0 Then
            Return defaultSize
        End If

        Dim barWidthPC As Double = C1Chart1.ChartGroups(0).Bar.ClusterWidth * 0.5 / 100.0

        Dim availableHeight As Integer = Me.C1Chart1.Height - Me.C1Chart1.Legend.Size.Height - Me.C1Chart1.Margin.Size.Height
        ' Example: a ClusterWidth of 80 gives 0.4. A 400-high chart minus a 40 legend and a 20
        ' margin leaves 340, which over 5 points is 68 per point. Times 0.4 that is 27.2, rounded
        ' to 27, which is under the 28 cap.
        Dim barHeight As Integer = CInt(availableHeight / nDataPts * barWidthPC)

        Return Math.Min(defaultSize, barHeight)
    End Function


    Private Sub removeOldWarnings()
        ' Clear any previous warning labels for each of the data series.
        For ptIdx As Integer = 0 To ChartSet.TitlesWrapped.Length - 1
            Dim et As Common.EnergyType = Common.toEnergyType(ChartSet.TitlesWrapped(ptIdx))
            Dim oldLabels As New System.Collections.Generic.List(Of C1.Win.C1Chart.Label)
            ' Matches are collected and removed after the loop so that the collection is not
            ' changed while it is being enumerated.
            For Each theLabel As C1.Win.C1Chart.Label In C1Chart1.ChartLabels.LabelsCollection
                If theLabel.Name.Equals(et.ToString & "Indicator") Then
                    oldLabels.Add(theLabel)
                End If
            Next theLabel
            For Each theLabel As C1.Win.C1Chart.Label In oldLabels
                C1Chart1.ChartLabels.LabelsCollection.Remove(theLabel)
            Next theLabel
        Next ptIdx

    End Sub

    Private Function isImbalanced(ByVal enType As Common.EnergyType) As Boolean
        cmData.UpdateQuery("qryCurrentScenarioEnergyImbalance")
        Dim tblEnergyImbalance As DataTable = cmData.dsQueries.Tables("qryCurrentScenarioEnergyImbalance")

        ' Any row whose EnergyType maps to enType counts; an empty result returns False.
        For Each theRow As DataRow In tblEnergyImbalance.Rows()
            If Common.toEnergyType(theRow.Item("EnergyType").ToString) = enType Then
                Return True
            End If
        Next theRow
        Return False

    End Function

    Private Sub addWarning(ByVal enType As Common.EnergyType, ByVal ptIndex As Integer)
        ' Enum names are used except for hot water and electrical, which get readable words for
        ' the tooltip, e.g. Hot water energy imbalance.
        Dim txt As String = enType.ToString
        If enType = Common.EnergyType.etHotWater Then
            txt = "Hot water"
        ElseIf enType = Common.EnergyType.etElectrical Then
            txt = "Electrical"
        End If

        Dim newLabel As C1.Win.C1Chart.Label = C1Chart1.ChartLabels.LabelsCollection.AddNewLabel()
        With newLabel
            .Name = enType.ToString & "Indicator"
            .TooltipText = txt & " energy imbalance"
            .AttachMethodData.PointIndex = ptIndex
            .Style.ImageAlignment = C1.Win.C1Chart.AlignImageEnum.Stretch
            .AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndexY
            .AttachMethodData.GroupIndex = 0
            .AttachMethodData.SeriesIndex = 1
            ' Anchored at the value-axis maximum, the opposite end from the boxed titles at the
            ' minimum.
            .AttachMethodData.Y = C1Chart1.ChartArea.AxisY.Max
            .Compass = C1.Win.C1Chart.LabelCompassEnum.East
            .Offset = 0
            .Style.ForeColor = Color.Black
            .Style.BackColor = Color.Transparent
            .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.None
            .Size = New Size(IconSize, IconSize)
            .Image = My.Resources.exclaim
            .Visible = True
        End With
    End Sub


    Public Sub ResizeIndicators()
        Dim indicatorImage As Image
        Dim theLabel As C1.Win.C1Chart.Label
        ' One thumbnail at the current icon size is shared by every indicator label, replacing the
        ' full-size image set in addWarning.
        indicatorImage = My.Resources.exclaim.GetThumbnailImage(IconSize, IconSize, Nothing, IntPtr.Zero)
        For Each theLabel In C1Chart1.ChartLabels.LabelsCollection
            If theLabel.Name.EndsWith("Indicator") Then
                theLabel.Size = New Size(IconSize, IconSize)
                theLabel.Image = indicatorImage
            End If
        Next theLabel
    End Sub

End Class
