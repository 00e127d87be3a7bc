' Shows the monthly values of an energy object's profiles in an editable grid and writes the
' user's edits back into those profiles. Assigning EnergyObject rebuilds the grid through
' Initialise, so ShowBalance, ShowTotals, DemandDriven, SetEnergyGroup and SetEmphasisedTypes only
' take effect if they are called before that assignment. IncludedProfiles decides which profiles
' appear and in what order, and Initialise, populateProfile and ComputeTotals each walk it again
' in that same order, so column j holds the j-th included profile. After each cell edit the grid
' is sign-corrected and copied back into the profiles, then the balance column and totals row are
' recomputed and ProfileChanged is raised.
Imports Common, CarbonMixerDataEngine
Imports System.Text
Public Class ProfileTable

    ''' <summary>
    ''' One decimal place with at least one integer digit, e.g. 2.345 is shown as "2.3" and 0.04 as
    ''' "0.0".
    ''' </summary>
    Private Shared ReadOnly DecimalFormat As String = "#0.0"

    ''' <summary>
    ''' Raised only after an edit has been copied into the profiles and the balance and totals have
    ''' been refreshed.
    ''' </summary>
    Public Event ProfileChanged()

    Private _energyObject As EnergyObject
    ''' <summary>
    ''' When this has no value, every profile of the energy object is shown; otherwise only profiles
    ''' whose EnergyGroup equals it are shown.
    ''' </summary>
    Private _energyGroup As EnergyGroup?
    Private _demandDriven As Boolean = False
    Private _showTotals As Boolean = False
    Private _showBalance As Boolean = False
    ''' <summary>
    ''' Profiles of these types are moved to the front of the column order and their leading columns
    ''' are drawn bold. SetEmphasisedTypes only appends, so repeated calls accumulate.
    ''' </summary>
    Private _emphasisedTypes As New List(Of EnergyType)
    ''' <summary>
    ''' When true, CellValidating refuses any entry that parses to a negative number.
    ''' </summary>
    Private _forcePositiveValues As Boolean = False

    Private _units As String

#Region "Public interface"

#Region "Properties"

    ''' <summary>
    ''' The value lives only in UnitsLabel, and setting DemandDriven to True clears it.
    ''' </summary>
    Public Property Units As String
        Get
            Return UnitsLabel.Text
        End Get
        Set(value As String)
            UnitsLabel.Text = value
        End Set
    End Property

    Public Property ForcePositiveValues As Boolean
        Get
            Return _forcePositiveValues
        End Get
        Set(value As Boolean)
            _forcePositiveValues = value
        End Set
    End Property

    ''' <summary>
    ''' Once set, these stay set. ForcePositiveAndNegative applies them to the grid after every
    ''' edit.
    ''' </summary>
    Private forcePositiveType As EnergyType? = Nothing
    Private forceNegativeType As EnergyType? = Nothing

    Public Sub ForcePositive(ByVal type As EnergyType)
        forcePositiveType = type
    End Sub

    Public Sub ForceNegative(ByVal type As EnergyType)
        forceNegativeType = type
    End Sub

    Public Sub SetEmphasisedTypes(ByVal ParamArray types As EnergyType())
        For Each type As EnergyType In types
            _emphasisedTypes.Add(type)
        Next
    End Sub

    Public Sub SetEnergyGroup(ByVal energyGroup As EnergyGroup)
        _energyGroup = energyGroup
    End Sub

    Public Property ShowBalance As Boolean
        Get
            Return _showBalance
        End Get
        Set(value As Boolean)
            _showBalance = value
        End Set
    End Property

    Public Property ShowTotals As Boolean
        Get
            Return _showTotals
        End Get
        Set(value As Boolean)
            _showTotals = value
        End Set
    End Property

    ''' <summary>
    ''' The setter rebuilds the whole grid, so the other display options must already be set.
    ''' </summary>
    Public Property EnergyObject As EnergyObject
        Get
            Return _energyObject
        End Get
        Set(value As EnergyObject)
            _energyObject = value
            Initialise()
        End Set
    End Property

    Public Property DemandDriven As Boolean
        Get
            Return _demandDriven
        End Get
        Set(value As Boolean)
            _demandDriven = value
            ' Demand-driven tables show on/off checkboxes rather than quantities, so the units
            ' label no longer applies.
            If value Then
                UnitsLabel.Text = ""
            End If
        End Set
    End Property
#End Region

#End Region

#Region "Private helpers"
    ''' <summary>
    ''' Rebuilds the grid from scratch: one column per included profile, an optional Balance column,
    ''' twelve month rows and an optional Total row.
    ''' </summary>
    Private Sub Initialise()
        Grid.Rows.Clear()
        Grid.Columns.Clear()

        If _energyObject Is Nothing Then Return

        'Create the data columns
        For Each profile As Profile In IncludedProfiles()

            Dim column As DataGridViewColumn

            ' In demand-driven mode, each cell is a checkbox that is ticked when that month's
            ' value is non-zero.
            If _demandDriven Then
                column = New DataGridViewCheckBoxColumn()
            Else
                column = New DataGridViewTextBoxColumn()
            End If

            column.SortMode = DataGridViewColumnSortMode.NotSortable
            column.HeaderText = GetProfileTitle(profile)
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The energy type is stored on the column so that FindColumn can locate the column
            ' later.
            column.Tag = profile.EnergyType()
            Grid.Columns.Add(column)
        Next

        'Create the balance column
        If ShowBalance Then
            ' The balance column is added after all profile columns, so later code finds it at
            ' ColumnCount - 1.
            Dim column As New DataGridViewTextBoxColumn()
            column.SortMode = DataGridViewColumnSortMode.NotSortable
            column.ReadOnly = True
            column.HeaderText = "Balance"
            column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            column.DefaultCellStyle.BackColor = Color.LightGray
            Grid.Columns.Add(column)
        End If

        'Mark emphasised columns
        If _emphasisedTypes IsNot Nothing Then
            ' Bolds the first N columns, where N is the number of emphasised types, relying on
            ' IncludedProfiles having placed the emphasised profiles first.
            For i As Integer = 0 To _emphasisedTypes.Count - 1
                Grid.Columns(i).DefaultCellStyle.Font = New Font(Grid.Font, FontStyle.Bold)
                Grid.Columns(i).HeaderCell.Style.Font = New Font(Grid.Font, FontStyle.Bold)
            Next
        End If

        'Populate cells
        Dim j As Integer = 0

        ' With no included profiles and no balance column there is nothing to show, and a
        ' DataGridView cannot add rows without columns.
        If Grid.Columns.Count = 0 Then Return

        Grid.Rows.Add(12)

        For i As Integer = 0 To 11
            ' The row header is the enum member name at index i, which assumes the short month
            ' names are numbered 0 to 11.
            Grid.Rows(i).HeaderCell.Value = [Enum].GetName(GetType(MonthNamesShort), i)
            j = 0
            For Each profile As Profile In IncludedProfiles()
                Dim total As Double = profile(CType(i, MonthNamesShort))
                If _demandDriven Then
                    Grid.Rows(i).Cells(j).Value = (total <> 0)
                Else
                    ' Demand-group values are shown multiplied by 1000. For example, a stored 0.25
                    ' is displayed as "250.0", and populateProfile divides by 1000 on the way
                    ' back.
                    If ShouldConvertMWtoKWH(profile) Then
                        total *= 1000
                    End If
                    Grid.Rows(i).Cells(j).Value = total.ToString(DecimalFormat)
                End If
                j += 1
            Next
        Next

        If ShowTotals Then
            ' The totals row is the last row, which ComputeBalances and ComputeTotals address as
            ' Rows.Count - 1.
            Dim row As Integer = Grid.Rows.Add()
            Grid.Rows.Item(row).HeaderCell.Value = "Total"
            Grid.Rows.Item(row).ReadOnly = True

            Grid.Rows.Item(row).DefaultCellStyle.BackColor = Color.LightGray
        End If

        ComputeBalances()
        ComputeTotals()
    End Sub

    Private Function IncludeProfile(ByVal profile As Profile) As Boolean
        ' With no group filter, every profile passes.
        If Not _energyGroup.HasValue Then
            Return True
        End If
        Dim mygroup As EnergyGroup = profile.EnergyGroup()
        Return _energyGroup = profile.EnergyGroup()
    End Function

    ''' <summary>
    ''' The header is built from the energy type only, and the group label is computed but not
    ''' returned.
    ''' </summary>
    Private Function GetProfileTitle(ByVal profile As Profile) As String
        Dim str1 As String = GetEnergyTypeLabel(profile.EnergyType.ToString())
        Dim str2 As String = GetEnergyTypeLabel(profile.EnergyGroup.ToString())

        ' For now, we're only using the first part.  One could potentially switch the display to the second part.  
        Return str1
    End Function

    Private Function GetEnergyTypeLabel(ByVal str As String) As String
        'Allow us to render 'elec appl' as 'electrical appliances'
        If str = "ElecAppl" Then
            Return "Electrical Appliances"
        End If

        Dim sb As New StringBuilder

        ' A space is inserted before each capital letter, so "FinalProfile" becomes " Final
        ' Profile", and after Trim it becomes "Final Profile".
        For Each ch As Char In str.ToCharArray()
            If Char.IsUpper(ch) Then sb.Append(" ")
            sb.Append(ch)
        Next

        Return sb.ToString().Trim()
    End Function

    Private Sub Grid_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        ' Sign correction runs before the copy so that corrected values reach the profiles.
        ' Balances and totals run after the copy because they read from the profiles, not from the
        ' grid.
        ForcePositiveAndNegative()
        populateProfile()
        ComputeBalances()
        ComputeTotals()
        RaiseEvent ProfileChanged()
    End Sub

    ''' <summary>
    ''' Cancelling keeps the user in the cell until the text parses as a number that is allowed.
    ''' </summary>
    Private Sub Grid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Grid.CellValidating
        If _demandDriven Then Return

        Dim cell As DataGridViewCell = Grid(e.ColumnIndex, e.RowIndex)
        If Not cell.IsInEditMode Then Return
        Dim editingControl As Control = Grid.EditingControl

        Try
            ' Any parse failure, including empty text, falls into the Catch block and cancels the
            ' edit.
            Dim result As Double = Double.Parse(e.FormattedValue)
            If ForcePositiveValues And result < 0 Then
                e.Cancel = True
            End If
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies all twelve months of every included profile from the grid back into the profile.
    ''' Despite its name, "row" counts columns.
    ''' </summary>
    Private Sub populateProfile()
        Dim row As Integer = 0
        For Each profile As Profile In IncludedProfiles()
            For i As Integer = 0 To 11
                If _demandDriven Then
                    ' A ticked box writes 1 and an unticked box writes 0. For example, a month
                    ' that held 3.5 comes back as 1 after any edit.
                    If CBool(Grid.Rows(i).Cells(row).Value) Then
                        profile(CType(i, MonthNamesShort)) = 1
                    Else
                        profile(CType(i, MonthNamesShort)) = 0
                    End If
                Else
                    ' After Initialise the cells hold formatted strings, which CDbl parses.
                    ' ForcePositiveAndNegative may have replaced some of them with Double values.
                    Dim value As Double = CDbl(Grid.Rows(i).Cells(row).Value)
                    If ShouldConvertMWtoKWH(profile) Then
                        value /= 1000
                    End If

                    profile(CType(i, MonthNamesShort)) = value
                End If

            Next
            row += 1
        Next
    End Sub

    ''' <summary>
    ''' Returns true only for profiles in the Demand group, which are the ones scaled by 1000 for
    ''' display.
    ''' </summary>
    Private Function ShouldConvertMWtoKWH(ByVal profile As Profile) As Boolean
        Dim mygroup As EnergyGroup = profile.EnergyGroup()
        Return (mygroup = EnergyGroup.Demand)
    End Function

    ''' <summary>
    ''' Each emphasised profile is inserted at index 0, so emphasised profiles end up in reverse
    ''' source order ahead of the rest. For example, A, B(emphasised), C(emphasised), D becomes C,
    ''' B, A, D. Any FinalProfile is then moved ahead of all of them.
    ''' </summary>
    Private Function IncludedProfiles() As List(Of Profile)
        'We should return a place-ordered copy of the profile list.  In this case, these are in the order dictated by _emphasisedTypes
        Dim profiles As New List(Of Profile)()

        'Make sure _emphasisedTypes isn't Nothing
        If _emphasisedTypes Is Nothing Then
            _emphasisedTypes = New List(Of EnergyType)()
        End If

        ' Reads EnergyObject without a null check. Initialise returns early when it is Nothing,
        ' before any call reaches here.
        For Each profile As Profile In EnergyObject.Profiles
            If IncludeProfile(profile) Then
                ' if this type is emphasised, pop it in at the front of this list
                If _emphasisedTypes.Contains(profile.EnergyType()) Then
                    profiles.Insert(0, profile)
                Else
                    profiles.Add(profile)
                End If
            End If
        Next

        'now, find whether we have the final profile.  If we do, put it at the very front
        Dim finalProfileIndex As Integer = -1
        Dim index As Integer = 0
        For Each profile As Profile In profiles
            If profile.EnergyType = EnergyType.FinalProfile Then
                finalProfileIndex = index
                Exit For
            End If
            index += 1
        Next

        ' A FinalProfile, when present, becomes column 0 regardless of emphasis.
        If finalProfileIndex <> -1 Then
            Dim myfinality As Profile = profiles.Item(finalProfileIndex)
            profiles.Remove(myfinality)
            profiles.Insert(0, myfinality)
        End If


        Return profiles
    End Function

    ''' <summary>
    ''' Each month's balance is the sum of the included profiles' stored values, without the ×1000
    ''' display scaling, written to the last column.
    ''' </summary>
    Private Sub ComputeBalances()
        If Not ShowBalance Then Return

        For i As Integer = 0 To 11
            Dim total As Double = 0
            For Each profile As Profile In IncludedProfiles()
                total += profile(CType(i, MonthNamesShort))
            Next

            Grid.Rows(i).Cells(Grid.ColumnCount - 1).Value = total.ToString(DecimalFormat)
        Next

        ' In the totals row, the balance cell holds the sum of every included profile's Total.
        If ShowTotals Then
            Dim total As Double = 0
            For Each profile As Profile In IncludedProfiles()
                total += profile.Total()
            Next

            'While it would be nice to use Grid.Columns.GetLastColumn() we can't do this because
            'the columns might not being populated left-to-right in the data grid because
            'of a bug in the data grid (https://connect.microsoft.com/VisualStudio/feedback/details/428933/datagridview-columns-indextoolower-2)

            Grid.Rows(Grid.RowCount - 1).Cells(Grid.ColumnCount - 1).Value = total.ToString(DecimalFormat)

        End If

    End Sub

    ''' <summary>
    ''' Writes each profile's Total into the last row under its column, scaled by 1000 for the
    ''' Demand group like the monthly cells.
    ''' </summary>
    Private Sub ComputeTotals()
        If Not ShowTotals Then Return

        Dim col As Integer = 0
        For Each profile As Profile In IncludedProfiles()
            Dim total As Double = profile.Total()
            If ShouldConvertMWtoKWH(profile) Then
                total *= 1000
            End If
            Grid.Rows(Grid.Rows.Count - 1).Cells(col).Value = total.ToString(DecimalFormat)
            col += 1
        Next
    End Sub

    Private Sub ForcePositiveAndNegative()
        ' This helper function calls ForcePositive and ForceNegative as necessary, to 
        ' force the appropriate renewable values to remain positive.  This breaks the 
        ' enforcement that Profile gives us.

        If forcePositiveType IsNot Nothing Then
            ' force the appropriate column, specified by forcePositiveType, to be positive
            Dim columnToFix As DataGridViewColumn = FindColumn(forcePositiveType)

            ' This loops over every grid row, including the totals row, whose profile cells
            ' ComputeTotals overwrites afterwards.
            For Each row As DataGridViewRow In Grid.Rows
                Dim cellValue As Object = row.Cells(columnToFix.Index).Value

                Try
                    ' CType converts a numeric string to a Double. Cells that fail to convert are
                    ' left unchanged.
                    Dim doubleValue As Double = CType(cellValue, Double)
                    If doubleValue < 0 Then
                        row.Cells(columnToFix.Index).Value = Math.Abs(doubleValue)
                    End If
                Catch ex As Exception
                    ' don't do anything with the cell if we can't parse it to a valid number
                End Try
            Next
        End If

        If forceNegativeType IsNot Nothing Then
            ' force the appropriate column, specified by forceNegativeType, to be negative
            Dim columnToFix As DataGridViewColumn = FindColumn(forceNegativeType)

            For Each row As DataGridViewRow In Grid.Rows
                Dim cellValue As Object = row.Cells(columnToFix.Index).Value
                Try
                    Dim doubleValue As Double = CType(cellValue, Double)
                    If doubleValue > 0 Then
                        ' Taking -Abs turns any positive value negative while leaving zero as
                        ' zero.
                        row.Cells(columnToFix.Index).Value = -Math.Abs(doubleValue)
                    End If
                Catch ex As Exception
                End Try
            Next
        End If

    End Sub

    ''' <summary>
    ''' Matches the column whose Tag, read as an integer, equals the type. It throws when no column
    ''' carries that type, for example when the group filter excludes it, and the exception then
    ''' escapes CellEndEdit.
    ''' </summary>
    Private Function FindColumn(ByVal energyType As EnergyType) As DataGridViewColumn
        For Each col As DataGridViewColumn In Grid.Columns

            If CType(col.Tag, Integer) = energyType Then
                Return col
            End If
        Next

        'if not, throw an exception
        Throw New System.Exception("Could not find column for energy type " & energyType)
    End Function

#End Region


End Class
