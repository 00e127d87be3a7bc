Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Text.RegularExpressions

Imports System.Data

Imports System.Drawing
Imports System.Windows.Forms



''' <summary>
''' A collection of utility functions to perform common tasks
''' </summary>
''' <remarks></remarks>
Public Module Utils


    ''' <summary>
    ''' Returns an array representing the pro-rata portion, by month, of the total
    ''' </summary>
    ''' <param name="total"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function monthlyProRata(ByVal total As Double) As Single()
        ' Weights are the days of a 365-day year, with February at 28; the weights sum to 365, so
        ' the twelve parts add back to the total apart from Single rounding.
        Dim daysPerMonth As Integer() = New Integer(11) {}
        daysPerMonth(0) = 31
        daysPerMonth(1) = 28
        daysPerMonth(2) = 31
        daysPerMonth(3) = 30
        daysPerMonth(4) = 31
        daysPerMonth(5) = 30
        daysPerMonth(6) = 31
        daysPerMonth(7) = 31
        daysPerMonth(8) = 30
        daysPerMonth(9) = 31
        daysPerMonth(10) = 30
        daysPerMonth(11) = 31

        Dim weights As Integer() = daysPerMonth
        Dim res As Single() = New Single(11) {}

        Dim i As Integer = 0
        Do
            ' For example, a total of 365 gives 31 for January and 28 for February.
            res(i) = CType(total * weights(i) / 365, Single)
            i = (i + 1)
        Loop While (i <= 11)


        Return res
    End Function

    Public Function splitIntoEqualPieces(ByVal total As Double, ByVal numberOfPieces As Integer) As Double()
        ' Only counts above one produce an array; one, zero or a negative count return Nothing, so
        ' callers must check.
        If numberOfPieces > 1 Then
            Dim res As Double() = New Double(0 To numberOfPieces - 1) {}

            For i As Integer = 0 To numberOfPieces - 1
                ' Each piece passes through Single, so it carries only single precision although
                ' stored as a Double.
                res(i) = CType(total * (1 / numberOfPieces), Single)
            Next

            Return res

        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Returns a string representation of the contents of an array
    ''' </summary>
    ''' <param name="arr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function toString(ByRef arr As Object()) As String
        Dim res As String = ""

        ' An empty array gives an empty string, and an element of Nothing throws.
        For Each i As Object In arr
            If res.Length > 0 Then
                res &= ", "
            End If
            res &= i.ToString
        Next
        Return res

    End Function

    ''' <summary>
    ''' returns a text representation of the given points.
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function p2s(ByVal x As Integer, ByVal y As Integer) As String

        Return "(" & x & ", " & y & ")"

    End Function
    Public Function p2s(ByVal p As System.Drawing.Point) As String

        Return p2s(p.X, p.Y)

    End Function

    ''' <summary>
    ''' Removes instances of <dir>\..\ from the given input (consolidates <dir><prevdir>\ into simply <prevdir>)
    ''' </summary>
    ''' <param name="dir">The directory path to compact</param>
    ''' <returns>A compacted version of the input with _all_ instances of're-entered' directories removed.</returns>
    ''' <remarks></remarks>
    Public Function compactDirectory(ByVal dir As String) As String


        Dim arr As String() = dir.Split("\")


        Dim stck As New Stack
        Dim prevDirs As Integer = 0
        ' unwind the stack, as the whole point of this exercise is to start from the end of the path and work backwards
        For i As Integer = arr.Length - 1 To 0 Step -1
            If arr(i).Equals("..") Then
                prevDirs += 1
            Else
                If prevDirs = 0 Then
                    stck.Push(arr(i))
                Else
                    prevDirs -= 1
                End If
            End If
        Next

        Dim retVal As String = ""
        ' Segments were pushed last-first, so popping restores their original order.
        Do While stck.Count > 0
            If retVal.Equals("") Then ' first instance
                retVal = stck.Pop.ToString
            Else
                retVal &= "\" & stck.Pop.ToString
            End If
        Loop

        Return retVal

    End Function


    ''' <summary>
    ''' Generates a new filename based on the pattern provided - pattern MUST contain '%d', and the generated string contains an incremeting set of 'I' characters.
    ''' </summary>
    ''' <param name="fileNamePattern"></param>
    ''' <returns>A filename that is guaranted to be valid at the time of calling the function.  Returns empty string we have problems.</returns>
    ''' <remarks></remarks>
    Public Function generateNextAvailableFilename(ByVal fileNamePattern As String) As String

        If Not fileNamePattern.Contains("%d") Then Return ""

        ' The placeholder becomes I, II, III and so on. For example, out%d.txt tries outI.txt,
        ' then outII.txt.
        Dim i As String = "I"
        Do While (True)
            Dim x As String = fileNamePattern.Replace("%d", i)

            ' The name is only checked here, never created, so it is free only at the moment of
            ' the check.
            If Not File.Exists(x) Then
                Return x
            Else
                i &= "I"
            End If
        Loop
    End Function

    ''' <summary>
    ''' Deletes all files conforming to the file spec specified.
    ''' </summary>
    ''' <param name="fileSpec"></param>
    ''' <remarks></remarks>
    Public Sub deleteFilesNoThrow(ByRef fileSpec As String)

        ' Only the file name part may hold wildcards. GetFiles is outside the Try, so a missing
        ' directory still throws.
        For Each s As String In Directory.GetFiles(Path.GetDirectoryName(fileSpec), Path.GetFileName(fileSpec))
            ' Each deletion is guarded on its own, so one locked file does not stop the rest.
            Try
                File.Delete(s)
            Catch ex As Exception
                ' no throw, no muss
            End Try
        Next


    End Sub


    Public Function limitToRange(ByVal initialValue As Double, ByVal minValue As Double, ByVal maxValue As Double) As Double

        ' The lower bound is tested first, so minValue wins if it is above maxValue.
        If initialValue < minValue Then Return minValue
        If initialValue > maxValue Then Return maxValue
        Return initialValue
    End Function

    ''' <summary>
    ''' Returns true if the items are the same to within the given percentage error
    ''' </summary>
    ''' <param name="a"></param>
    ''' <param name="b"></param>
    ''' <param name="percentageErrorAllowed">ratio, not percentage i.e. 0.05 means 5% error allowed</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function equalsApproximately(ByVal a As Double, ByVal b As Double, Optional ByVal percentageErrorAllowed As Double = 0.01) As Boolean

        ' The test uses <=, so an error exactly at the limit counts as equal. For example, 100 and
        ' 99 give 0.01 and pass the default.
        Return percentageError(a, b) <= percentageErrorAllowed

    End Function

    Public Function percentageError(ByVal a As Double, ByVal b As Double) As Double
        Dim diff As Double = System.Math.Abs(a - b)
        If diff = 0 Then Return 0.0

        ' The error is relative to the larger magnitude, so the result is the same whichever
        ' argument comes first.
        Dim basis As Double = Math.Max(Math.Abs(a), Math.Abs(b))
        If basis = 0 Then Return 0

        Return diff / basis
    End Function


    ''' <summary>
    ''' Iterates through the given arraylist and presents the user with the contents in a messagebox
    ''' </summary>
    ''' <param name="coll"></param>
    ''' <param name="title"></param>
    ''' <remarks></remarks>
    Public Sub MessageBoxArrayList(ByRef coll As ArrayList, Optional ByVal title As String = "")
        Dim str As String = title & vbCrLf & vbCrLf
        For Each itm In coll
            str &= itm.ToString & ", " & vbCrLf
        Next
        MessageBox.Show(str)
    End Sub

    ''' <summary>
    ''' Returns a string representation of the given number in binary
    ''' </summary>
    ''' <param name="x"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function toBinary(ByVal x As Long) As String
        Dim s As String = ""

TOP:
        ' Zero yields "0". For example, 6 yields "110".
        If x Mod 2 Then s = "1" + s Else s = "0" + s
        x = x \ 2
        If x >= 1 Then GoTo TOP
        Return s
    End Function

    ''' <summary>
    ''' Simple function just to ask user working in m^3/h/m2 to do over a certain storey height
    ''' </summary>
    ''' <param name="m3perHourPerM2"></param>
    ''' <param name="storeyHeight"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function convertM3PerHourToAch(ByVal m3perHourPerM2 As Double, ByVal storeyHeight As Double) As Double

        ' Flow per floor area divided by height gives air changes per hour. For example, 3 at 2.5
        ' m gives 1.2. A height of zero gives Infinity, since this is Double division.
        Return m3perHourPerM2 / storeyHeight

    End Function

    Public Function sum(ByRef arr As Double()) As Double

        Dim res As Double = 0
        For Each i As Double In arr
            res += i
        Next

        Return res
    End Function

    ''' <summary>
    ''' Transposes the rows and columns of a datatable from one range to another (inclusive) - retains the columns under the columns heading "Item"
    ''' </summary>
    ''' <param name="dsTbl">The dataset containing the table to be transformed</param>
    ''' <param name="sTbl">the name of the table to be transformed</param>
    ''' <param name="sFieldsColumn">The name of the column holding the names of the columns in the live table - becomes the heading row in the transformed table</param>
    ''' <param name="sFromCol">The name of the first column in the live table to be transformed</param>
    ''' <param name="sToCol">The name of the last column in the live table to be transformed</param>
    ''' <remarks></remarks>
    Private Sub TransposeTable(ByRef dsTbl As DataSet, ByVal sTbl As String, ByVal sFieldsColumn As String, ByVal sFromCol As String, ByVal sToCol As String)
        Dim i As Integer
        Dim j As Integer

        ' make sure the transpose table name is unique
        Dim sT As String = sTbl & "Transpose"
        ' An earlier transpose is dropped first, because Add throws on a duplicate table name.
        If dsTbl.Tables.Item(sT) IsNot Nothing Then dsTbl.Tables.Remove(sT)
        dsTbl.Tables.Add(sT)

        ' add the column headings
        ' first column "Fields" is type string - is the corresponding column name in the live table (sTbl)
        Dim col As New System.Data.DataColumn()
        With col
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "Item"
        End With
        dsTbl.Tables.Item(sT).Columns.Add(col)

        ' the rest should be numeric, and be columns in the original table
        Dim r As System.Data.DataRow
        ' Each source row becomes a column named by its sFieldsColumn value, so those values must
        ' be unique or Columns.Add throws.
        For Each r In dsTbl.Tables(sTbl).Rows()
            col = New System.Data.DataColumn()
            With col
                .DataType = System.Type.GetType("System.Double")
                .ColumnName = r(sFieldsColumn).ToString
            End With
            dsTbl.Tables.Item(sT).Columns.Add(col)
        Next

        ' now add data
        ' .. for each column in the specified range, add a table row in the transpose table. this row takes its name from the column field name in the live table
        Dim sourceTbl As DataTable = dsTbl.Tables(sTbl)
        ' The range is inclusive by ordinal, so sFromCol must not come after sToCol or no rows are
        ' added.
        For i = sourceTbl.Columns(sFromCol).Ordinal To sourceTbl.Columns(sToCol).Ordinal
            r = dsTbl.Tables.Item(sT).NewRow()

            ' populate the first column with the corresponding column name from the live table
            r("Item") = sourceTbl.Columns(i).ColumnName

            ' then in each Column from position 1, add the corresponding row data in the original data table
            For j = 0 To sourceTbl.Rows.Count - 1
                ' Only Double source columns are copied; other columns leave their cells DBNull.
                ' Index j + 1 skips the Item column.
                If sourceTbl.Columns(sourceTbl.Columns(i).ColumnName).DataType.ToString = "System.Double" Then
                    r(j + 1) = sourceTbl.Rows(j)(sourceTbl.Columns(i).ColumnName)
                End If
            Next
            dsTbl.Tables.Item(sT).Rows.Add(r)
        Next
        sourceTbl = Nothing

    End Sub

    ''' <summary>
    ''' Returns the closest increment of stepSize to the val requested
    ''' </summary>
    ''' <param name="val"></param>
    ''' <param name="stepSize"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getValueToNearestStep(ByVal val As Double, ByVal stepSize As Double) As Double
        ' work out which step it's going to be closest to stepSize from
        ' We do this by determining which increment it's nearest to, lower or higher
        Dim valueOverStepSize As Double = (val - (val Mod stepSize)) / stepSize
        Dim lower As Double = valueOverStepSize * stepSize
        Dim higher As Double = (valueOverStepSize + 1) * stepSize
        ' Ties go to the lower step. For example, with step 5, 7 gives 5, 7.5 gives 5 and 8 gives
        ' 10.
        Return If((val - lower) > (higher - val), higher, lower)
    End Function


    ''' <summary>
    ''' Returns the number of instances of this process currently running anywhere on the system - note that this ignores the VisualStudio-hosted version
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Also known as IGNORE VS HOST PROCESS</remarks>
    Public Function CountProcesses() As Integer
        Dim pname As String = System.Diagnostics.Process.GetCurrentProcess.ProcessName

        Dim hostPname As String = "ajfhrugueriuvibvbsdivbfvb"
        ' Under a .vshost process both the host and the plain name are counted. Otherwise the
        ' second lookup does not use pname, so the current process is not counted twice.
        If pname.IndexOf(".vshost") > 0 Then hostPname = pname.Substring(0, pname.IndexOf(".vshost"))
        Return (System.Diagnostics.Process.GetProcessesByName(pname).Length) + (System.Diagnostics.Process.GetProcessesByName(hostPname).Length)
    End Function
    Public Function generateFeedbackSmileys(ByVal score As Integer) As String
        Dim smiley As Integer = 9786
        Dim absScore As Integer = score

        If score <= 0 Then
            smiley = 9785
            ' Zero counts as a non-positive score. For example, 0 gives one of the second symbol
            ' and -2 gives three.
            absScore = Math.Abs(score - 1)
        End If

        ' The output is capped at five symbols whatever the score.
        absScore = Math.Min(absScore, 5)

        Dim res As String = ""
        For i = 1 To absScore
            res &= ChrW(smiley)
        Next
        Return res
    End Function


    ''' <summary>
    ''' Does a simple string replacement upon the given file.  
    ''' Executes immediately, so don't call this inside a loop or this shall kill your disk stone dead
    ''' </summary>
    ''' <param name="searchStr"></param>
    ''' <param name="replaceStr"></param>
    ''' <param name="fileName"></param>
    ''' <remarks></remarks>
    Public Sub searchAndReplaceInFile(ByVal searchStr As String, ByVal replaceStr As String, ByVal fileName As String)
        Dim sr As New StreamReader(fileName)
        Dim content As String = sr.ReadToEnd
        ' The reader must be closed before the writer opens the same path. The whole file is held
        ' in memory.
        sr.Close()
        ' The replacement is ordinal and case-sensitive.
        content = content.Replace(searchStr, replaceStr)
        ' The file is rewritten as UTF-8 without a byte order mark, whatever its original
        ' encoding.
        Dim sw As New StreamWriter(fileName)
        sw.Write(content)
        sw.Close()
    End Sub


    Public Function interpol(ByVal x0 As Double, ByVal x As Double, ByVal x1 As Double, ByVal y0 As Double, ByVal y1 As Double) As Double
        ' x outside x0..x1 extrapolates, and x1 = x0 gives Infinity or NaN. For example, x0=0,
        ' x1=10, y0=100, y1=200 and x=2.5 give 125.
        Return y0 + (x - x0) * (y1 - y0) / (x1 - x0)
    End Function

    Public Function wattsTokWhPerYear(ByVal watts As Double) As Double
        ' This assumes a constant draw for 8760 hours. For example, 100 W gives 876 kWh.
        Return (watts * 24 * 365) / 1000
    End Function


    ''' <summary>
    ''' returns every element in the given array, divided by the given divisor
    ''' </summary>
    ''' <param name="arr"></param>
    ''' <param name="divideBy"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function divideAll(ByVal arr As Double(), ByVal divideBy As Double) As Double()
        ' Arrays are references, so the caller's array is changed in place as well as returned.
        For i As Double = LBound(arr) To UBound(arr)
            arr(i) = arr(i) / divideBy
        Next
        Return arr
    End Function
    ''' <summary>
    ''' returns every element in the given array, which is
    ''' <ul>
    ''' <li>greater than zero, and</li>
    ''' <li>less than 1E+(computerDependent)</li>
    ''' </ul>
    ''' times -1
    ''' </summary>
    ''' <param name="arr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function makeNegative(ByVal arr As Double()) As Double()
        For i As Double = LBound(arr) To UBound(arr)
            ' Zero and negative entries are left unchanged, and the caller's array is modified in
            ' place.
            If arr(i) > 0 Then arr(i) = arr(i) * -1
        Next
        Return arr
    End Function


    ''' <summary>
    ''' Checks the end-of-string name in the parameter for a bracketed number (e.g. (1), (2), (3), (4), etc) and increments it by one.
    ''' If the number is not present, it appends (2) and returns.
    ''' </summary>
    ''' <param name="name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function generateNextNameWithNumberInBrackets(ByVal name As String) As String
        ' Only digits in brackets at the very end match. For example, Plan (3) becomes Plan (4)
        ' and Plan becomes Plan (2). Too many digits make Integer.Parse throw.
        Dim regex As New Regex("\(([\d]+)\)$")
        Dim output As Match = regex.Match(name)

        If output.Success AndAlso output.Groups.Count = 2 Then
            Dim currentNumber As String = output.Groups(1).Value
            Dim nextNumber As Integer = Integer.Parse(currentNumber) + 1
            Dim nextName As String = "(" + nextNumber.ToString + ")"
            Return name.Substring(0, output.Index) + nextName
        Else
            Return name + " (2)"
        End If
    End Function

    ''' <summary>
    ''' Replaces special characters in the given text with markers suitable for storage in a MS Access Database.
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function escapeString(ByVal s As String) As String
        ' Doubling single quotes lets the text sit inside a quoted SQL literal. For example,
        ' O'Neil becomes O''Neil.
        Return Regex.Replace(s, "[']", "''")
    End Function

    ''' <summary>
    ''' Uses the data inside the given row to make a hashcode (actually a string representation for now) suitable for comparison purposes.
    ''' Allows the user to exclude certain fields from the process (e.g. for fields that don't matter)
    ''' </summary>
    ''' <param name="row"></param>
    ''' <param name="excludeFields"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MakeHashCode(ByVal row As DataRow, ByVal ParamArray excludeFields As String()) As Long
        Dim params As New ObjectModel.Collection(Of Object)

        For Each col As DataColumn In row.Table.Columns
            ' Column names must match exactly, including case.
            If Not excludeFields.Contains(col.ColumnName) Then
                params.Add(row(col))
            End If
        Next

        ' This is an Integer string hash widened to Long, so different rows can collide, and
        ' values with the same ToString text hash alike.
        Return printArray(params.ToArray).GetHashCode
    End Function


    ''' <summary>
    ''' A helper routine that returns a string representation of the array given.
    ''' </summary>
    ''' <param name="arr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function printArray(ByVal arr As Object()) As String
        ' The output keeps a trailing ", ", as in "[1, 2, ]". MakeHashCode depends on this exact
        ' format, so changing it changes every hash.
        Dim res As String = "["

        For Each o As Object In arr
            res &= o.ToString & ", "
        Next

        Return res & "]"
    End Function

End Module
