' Reads monthly mean temperatures for every UKRegion from XML files next to the assembly, once, in
' the shared constructor. It then turns them into monthly degree-days with a base of 11 and into
' each month's share of the yearly heating load. splitAnnualHeatingLoadByMonth applies those
' shares to a yearly energy figure, always using the Thames region's data.
Imports Common
Imports Common.Utils

Public Class DegreeDaysData

    ''' <summary>
    ''' February is always 28 days, so leap years are not counted.
    ''' </summary>
    Public Shared DaysInMonth() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
    Private Shared tempData As Dictionary(Of UKRegion, Double())

    ''' <summary>
    ''' This runs once, before the class is first used. If a region file is missing, the exception
    ''' reaches callers wrapped in TypeInitializationException, and the class cannot be used for the
    ''' rest of the process.
    ''' </summary>
    Shared Sub New()
        Dim file As MonthlyDataFile
        Dim filename As String
        Dim ukr As UKRegion
        tempData = New Dictionary(Of UKRegion, Double())
        For Each ukr In System.Enum.GetValues(GetType(UKRegion))
            ' Each file is named after the region enum value plus ".xml", in the folder that holds
            ' the executing assembly.
            filename = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\" & ukr.ToString & ".xml"
            If System.IO.File.Exists(filename) = False Then Throw New System.Exception("Degree day data file not found: " & System.IO.Path.GetFileName(filename))
            file = New MonthlyDataFile
            MySerializer.deserializeFile(file, filename)
            tempData.Add(ukr, file.getTemperaturesArray)
        Next
    End Sub

    Public Class MonthlyDataFile
        Public RegionName As String
        Public Jan As Double
        Public Feb As Double
        Public Mar As Double
        Public Apr As Double
        Public May As Double
        Public Jun As Double
        Public Jul As Double
        Public Aug As Double
        Public Sep As Double
        Public Oct As Double
        Public Nov As Double
        Public Dec As Double
        Public Function getTemperaturesArray() As Double()
            ' arr(11) declares 12 elements, indexed 0 to 11, one for each month from January
            ' onwards.
            Dim arr(11) As Double
            arr(0) = Jan
            arr(1) = Feb
            arr(2) = Mar
            arr(3) = Apr
            arr(4) = May
            arr(5) = Jun
            arr(6) = Jul
            arr(7) = Aug
            arr(8) = Sep
            arr(9) = Oct
            arr(10) = Nov
            arr(11) = Dec
            Return arr
        End Function
    End Class

    Public Shared Function getMonthlyTemperature(ByVal region As UKRegion) As Double()
        Return tempData.Item(region)
    End Function

    Public Shared Function getHeatingLoadPercentageByMonth(ByVal region As UKRegion) As Double()
        ' The base temperature is fixed at 11 here.
        Dim v() As Double = getDegreeDays(tempData.Item(region), 11)
        Dim vtotal As Double
        vtotal = sum(v)
        Dim ps(11) As Double
        Dim i As Integer
        For i = 0 To 11
            ' If every month is at or above 11°C the total is 0, and each share becomes NaN.
            ps(i) = v(i) / vtotal
        Next
        Return ps
    End Function

    Private Shared Function getDegreeDays(ByRef temps() As Double, ByVal baseTemp As Double) As Double()
        Dim dd(11) As Double
        Dim x As Integer
        For x = 0 To 11 Step 1
            ' A month warmer than the base adds nothing. For example, 5°C in January gives (11 −
            ' 5) × 31 = 186.
            dd(x) = Math.Max(0, baseTemp - temps(x)) * DaysInMonth(x)
        Next
        Return dd
    End Function

    'gets the heating load percentages and multiplies it to the total annual heating energy
    Public Shared Function splitAnnualHeatingLoadByMonth(ByVal totalEnergy As Double) As Double()
        Dim energyByMonth(11) As Double
        Dim percentagesByMonth() As Double
        ' The Thames region is used whatever region the dwelling is in.
        percentagesByMonth = getHeatingLoadPercentageByMonth(UKRegion.Thames)
        Dim i As Integer
        For i = 0 To 11
            energyByMonth(i) = totalEnergy * percentagesByMonth(i)
        Next
        Return energyByMonth
    End Function

End Class
