' Converts two legacy spreadsheet formats, read through the C1Excel workbook classes, into the
' typed dataset inherited from DatasetHandler. import chooses the path by file extension. A .cmp
' project is scanned for scenario blocks, and each block becomes a Scenario plus site energy
' object rows read at fixed row offsets. A .cdb database is walked sheet by sheet: Bdgs, SHW, PV,
' Wind and H&P in 13-row blocks and Fuel in 21-row blocks, each block giving an energy object, its
' type-specific info row and its monthly profiles. Both paths share the progressDialog field,
' which each loader creates, advances with nextTask and closes at the end or before several of its
' validation exceptions; the CDB path ends by realigning ProfileID between tblEnergyProfiles and
' tblProfiles, which relies on every profile helper adding rows to both tables in step.
Option Strict On

Imports Common
Imports C1.C1Excel
Imports System.Collections.Specialized

''' <summary>
''' Settings live in instance fields, so a flag changed during one import, such as the units flag
''' switched off for one cdb file, stays changed for later imports on the same instance.
''' </summary>
Public Class ExcelImporter
    Inherits DatasetHandler

    ''' <summary>
    ''' When True, makeEnergyObjectName appends the units cell to each name; LoadDatabaseFromCDB
    ''' sets it False for a file ending in Schools01.cdb, and nothing here sets it back.
    ''' </summary>
    Private useUnitsInEnergyObjectName As Boolean = True
    ''' <summary>
    ''' Set from the constructor; when False, LoadDatabaseFromCDB skips the built-in grid objects,
    ''' bonus CO2 rows, energy object types and incentive tables.
    ''' </summary>
    Private addHardCodedData As Boolean = True
    ''' <summary>
    ''' Names held here are reported together in one warning box by
    ''' warnIfAnyBuildingsHavePositiveDemands.
    ''' </summary>
    Private buildingsWithPositiveEnergyDemands As New StringCollection
    ''' <summary>
    ''' Shared by every import step: each loader creates a new dialog sized by its stage count, the
    ''' steps call nextTask, and it is closed at the end of a load or just before some of the
    ''' validation exceptions.
    ''' </summary>
    Private progressDialog As dlgProgress

    ''' <summary>
    ''' Layout of one fixed block inside a CMP scenario: rows are counted from the scenario's start
    ''' row, and iRows bounds how many consecutive rows LoadEnergyItems reads.
    ''' </summary>
    Private Structure ScenarioSection
        Friend sName As String
        Friend sStartLabel As String
        Friend sEndLabel As String
        ''' <summary>
        ''' Rows below the scenario's own start row, not an absolute sheet row.
        ''' </summary>
        Friend iRowOffset As Integer
        Friend iColOffset As Integer
        Friend iRows As Integer
        Friend iCols As Integer
    End Structure

    ''' <summary>
    ''' Layout template for one CMP scenario; the import reads only iStartRow and sections from it.
    ''' </summary>
    Private Structure ScenarioStructure
        Friend vScenID As Object
        Friend vName As Object
        Friend iDataVersion As Integer
        Friend iStartRow As Integer
        ''' <summary>
        ''' Must be dimensioned to six entries before initScenStructure fills indices 0 to 5.
        ''' </summary>
        Friend sections() As ScenarioSection
    End Structure

    ''' <summary>
    ''' dataset is handed to DatasetHandler; addHardCodedData decides whether the database import
    ''' also writes the fixed grid, bonus, type and incentive data.
    ''' </summary>
    Public Sub New(ByRef dataset As dsCarbonMixerdb, Optional ByVal addHardCodedData As Boolean = True)
        MyBase.New(dataset)
        Me.addHardCodedData = addHardCodedData
    End Sub

    ''' <summary>
    ''' Dispatches on a case-sensitive suffix test, so a name ending in .CMP or .xls is rejected
    ''' with ExcelImporterException before any workbook is opened.
    ''' </summary>
    Public Sub import(ByVal filename As String)
        If filename.EndsWith(".cmp") Then
            LoadProjectFromCMP(filename)
        ElseIf filename.EndsWith(".cdb") Then
            LoadDatabaseFromCDB(filename)
        Else
            Throw New ExcelImporterException("This type of file cannot be converted to the new Carbon Mixer file format")
        End If
    End Sub

    '-------------------------
    '- Load project from .CMP
    '-------------------------
    Private Sub LoadProjectFromCMP(ByVal sFilename As String)
        ' Stage count for the dialog; nextTask is called once for loading, once for preparing,
        ' then once per pass of the scenario loop.
        Const numStages As Integer = 15
        progressDialog = New dlgProgress("Converting project from CMP to CMPX", numStages)

        'Objects/Vars for CM V1 .xls file
        Dim iRowCount As Integer
        Dim i As Integer

        'structures for turning V1.xls into V2.xml
        Dim V2Scenario As ScenarioStructure
        ' Holds the Scenarios, Results and Database sheets read below.
        Dim V1 As New c1.c1excel.C1XLBook
        Dim sht1in As c1.c1excel.XLSheet
        Dim sht2in As c1.c1excel.XLSheet
        Dim sht2out As c1.c1excel.XLSheet
        Dim shtOut As c1.c1excel.XLSheet
        Dim shtIn As c1.c1excel.XLSheet
        Dim sBasePath As String

        Dim boolCurrentSiteIDset As Boolean

        progressDialog.nextTask("Loading CMP file")
        V1.Load(sFilename)

        'initialise outputstructure overall 
        progressDialog.nextTask("Preparing data")
        ' Only the site, site energy object and project tables are cleared, so any other tables
        ' already in the dataset are left in place for the imported scenarios.
        dsCarbonMixer.tblSite.Clear()
        dsCarbonMixer.tblSiteEnergyObjects.Clear()
        dsCarbonMixer.tblCarbonMixerProject.Clear()

        ' Scenarios holds the scenario blocks, Results maps scenario IDs to project and result
        ' names, and the first cell of Database holds a path.
        shtIn = V1.Sheets("Scenarios")
        sht2in = V1.Sheets("Results")
        sht1in = V1.Sheets("Database")

        sBasePath = sht1in(0, 0).Value.ToString()
        ' The project name is the path text after its first backslash, e.g. C:\Data\site.cmp has
        ' 16 characters with the backslash at 3, so Right keeps 13: Data\site.cmp; with no
        ' backslash InStr gives 0 and the whole text is kept.
        addRowToCarbonMixerProjectTable(Microsoft.VisualBasic.Right(sBasePath, Microsoft.VisualBasic.Len(sBasePath) - InStr(sBasePath, "\")), "", "", "", "", True, 0)

        ' Six sections, indices 0 to 5, matching the six With blocks in initScenStructure; a
        ' smaller array would throw IndexOutOfRangeException there.
        ReDim V2Scenario.sections(5)
        initScenStructure(V2Scenario)

        '******. define ranges and sheet references
        iRowCount = V2Scenario.iStartRow
        ' Becomes True only when a WIP scenario is imported; the check after the loop throws if it
        ' is still False.
        boolCurrentSiteIDset = False

        ' Each pass imports at most one scenario. i is left by the inner For loop: when no further
        ' scenario start is found it ends at Rows.Count, which ends this loop; on the first pass i
        ' is still 0.
        While i < shtIn.Rows.Count - 1

            ' Called once per pass, so the dialog advances once for each scenario found plus the
            ' last pass that finds none.
            progressDialog.nextTask("Loading scenarios")

            'Read the first scenario's ID - at row iRowOfs
            For i = iRowCount To shtIn.Rows.Count - 1
                ' A scenario start is the first row at or after iRowCount whose column 0 is
                ' non-empty, is not the END_ALL_SCENARIOS: marker and does not begin with '[',
                ' which every section label does. Column 2 of that row must hold 2, the data
                ' version, or the import stops.
                If (Not shtIn(i, 0).Value Is Nothing) Then
                    If (Not shtIn(i, 0).Value.ToString = "END_ALL_SCENARIOS:") And (Not Microsoft.VisualBasic.Left(shtIn(i, 0).Value.ToString, 1) = "[") Then
                        iRowCount = i
                        ' CType on a non-numeric cell throws InvalidCastException instead of
                        ' reaching the version message.
                        If 2 = CType(shtIn(i, 2).Value, Integer) Then
                            Exit For
                        Else
                            progressDialog.Close()
                            Throw New ExcelImporterException("This data is not recognised as .cmp V2. Please contact Carbon Mixer support")
                        End If
                    End If
                End If
            Next


            ' True only when the scan exited early on a scenario start row.
            If i < shtIn.Rows.Count - 1 Then
                Dim projID As Integer = -1
                Dim projName As String = ""
                Dim scenName As String = ""
                Dim boolresultsExist As Boolean = False
                Dim resultsName As String = ""
                Dim boolWIP As Boolean = False
                Dim CO2Saving As String = ""
                ' These defaults use the same incentive name that doIncentives writes, and the
                ' start date of its first period.
                Dim IncentiveName As String = "UK Feed-in Tariffs 2010"
                Dim defaultThreshold As Double = 0.5
                Dim sourceDate As Date = #4/1/2010#
                Dim rowcounter As Integer

                'Write to scenario table
                If shtIn(iRowCount, 0).Value.ToString = "WIP" Then
                    projID = clsCmData.IncrementID(dsCarbonMixer.tblSite, "SiteID")
                    projName = "Work in progress"
                    boolWIP = True
                Else
                    projID = CType(shtIn(iRowCount, 0).Value, Integer)
                    projName = projID.ToString()
                    boolWIP = False
                    ' Finds the first Results row whose column 2 equals the ID; column 4 gives the
                    ' project name and column 3 the results name. With no match the project name
                    ' stays the ID as text and no results are flagged.
                    For rowcounter = 0 To sht2in.Rows.Count - 1
                        If Not sht2in(rowcounter, 2).Value Is Nothing Then
                            If sht2in(rowcounter, 2).Value.ToString = projID.ToString Then
                                'Result found
                                projName = sht2in(rowcounter, 4).Value.ToString
                                ' An empty column 3 leaves boolresultsExist False and the results
                                ' name empty.
                                If (Not sht2in(rowcounter, 3).Value Is Nothing) And (Not sht2in(rowcounter, 3).Value Is "") Then
                                    boolresultsExist = True
                                    resultsName = sht2in(rowcounter, 3).Value.ToString
                                Else
                                    boolresultsExist = False
                                    resultsName = ""
                                End If
                                Exit For
                            End If
                        End If
                    Next
                End If

                'Scenario Name
                Dim iScenSection As Integer = 0
                ' Section 0 is used only for its offsets here: the scenario name is read two rows
                ' below the start, in column 1.
                scenName = shtIn(iRowCount + V2Scenario.sections(iScenSection).iRowOffset, _
                            V2Scenario.sections(iScenSection).iColOffset).Value.ToString

                ' Scenario.Create builds the site from these values; SiteID is then replaced by
                ' projID so that the energy objects loaded below attach to it.
                Dim scen As Scenario = Scenario.Create(dsCarbonMixer, projName, CO2Saving, scenName, _
                                                                       boolresultsExist, resultsName, IncentiveName, _
                                                                       sourceDate, -1)

                scen.SiteID = projID

                ' Only a WIP scenario becomes the project's current site; with several WIP
                ' scenarios the last one read wins.
                If boolWIP Then
                    dsCarbonMixer.tblCarbonMixerProject.CurrentSiteID = scen.SiteID
                    boolCurrentSiteIDset = True
                End If

                ' Sections 1 to 4 (site, unfuelled, fuelled, grid) become energy objects; sections
                ' 0 and 5 are not read this way. Example: a scenario starting at row 10 reads site
                ' rows 16 to 36, unfuelled 40 to 45, fuelled 47 to 52 and grid 53 to 54.
                For iSection As Integer = 1 To 4
                    LoadEnergyItems(projID, V2Scenario.sections(iSection), iRowCount, dsCarbonMixer.tblSiteEnergyObjects, shtIn, iSection)
                Next iSection

                'Set default site energy object equal to grid object
                Dim objlist As EnergySystemCollection = dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(scen.SiteID)
                ' The first object the lookup returns becomes the site's current energy object; a
                ' scenario with no objects keeps whatever Scenario.Create set.
                If objlist.Count > 0 Then
                    dsCarbonMixer.tblSite.GetScenario(scen.SiteID).CurrentSiteEnergyObjectName = objlist.Item(0).SiteEnergyObjectName
                End If

                ' Scanning resumes on the very next row, so every row inside the block just read
                ' must have an empty column 0 or one starting with '[' to avoid being taken as the
                ' next scenario.
                iRowCount = iRowCount + 1 ' move pointer on to next scenario

            End If

        End While

        'Throw an error if the cmp file does not create a WIP result
        If Not boolCurrentSiteIDset Then Throw New ExcelImporterException("CurrentSiteID not set (is there a WIP scenario?)")

        ' Reached only when a WIP scenario was found; the throw just above leaves the dialog open.
        progressDialog.Close()
    End Sub

    ''' <summary>
    ''' Fills the fixed layout of a version-2 scenario block. Offsets are rows below the scenario
    ''' start row; the start and end labels are stored but not used to find the data.
    ''' </summary>
    Private Sub initScenStructure(ByRef OutputTemplate As ScenarioStructure)

        OutputTemplate.vScenID = "put a name in here"
        OutputTemplate.vName = ""

        OutputTemplate.iDataVersion = 2
        OutputTemplate.iStartRow = 0


        ' Fuel section: only its offsets are used, to read the scenario name at row +2, column 1.
        With OutputTemplate.sections(0)
            .sName = "fuel"          '**fuel table located
            .sStartLabel = "[fuel]:"
            .sEndLabel = "[fuel]:"
            .iRowOffset = 2       'offset from scenario start label
            .iColOffset = 1
            .iRows = 1
            .iCols = 1
        End With

        ' Site section: up to 21 building rows, name in column 1, quantity in column 2.
        With OutputTemplate.sections(1)
            .sName = "site"          '**site table located
            .sStartLabel = "[siteStart]:"           'start and end rows for the site table
            .sEndLabel = "[siteEnd]:"
            .iRowOffset = 6      '-offset from scenario start label
            .iColOffset = 1
            .iRows = 21
            .iCols = 2
        End With

        ' Unfuelled section: up to six rows starting 30 rows below the scenario start.
        With OutputTemplate.sections(2)
            .sName = "unfuelled"
            .sStartLabel = "[unfuelledStart]:"
            .sEndLabel = "[unfuelledEnd]:"
            .iRowOffset = 30
            .iColOffset = 1
            .iRows = 6
            .iCols = 2
        End With

        ' Fuelled section; iCols is not read, as LoadEnergyItems always reads the name column and
        ' the two columns to its right.
        With OutputTemplate.sections(3)
            .sName = "fuelled"
            .sStartLabel = "[fuelledStart]:"
            .sEndLabel = "[fuelledEnd]:"
            .iRowOffset = 37
            .iColOffset = 1
            .iRows = 6
            .iCols = 3
        End With

        ' Grid section: two rows, renamed Grid or Grid Export by LoadEnergyItems.
        With OutputTemplate.sections(4)
            .sName = "grid"
            .sStartLabel = "[gridStart]:"
            .sEndLabel = "[gridEnd]:"
            .iRowOffset = 43
            .iColOffset = 1
            .iRows = 2
            .iCols = 2
        End With

        ' Marks the end of a scenario block; it is never loaded as energy objects.
        With OutputTemplate.sections(5)
            .sName = "end"
            .sStartLabel = "[endScenario]:"
            .sEndLabel = "[endScenario]:"
            .iRowOffset = 58
            .iColOffset = 0
            .iRows = 1
            .iCols = 0
        End With

    End Sub

    'Pulls all muck out of a given site section excel file and pot them into a structured table
    Private Sub LoadEnergyItems(ByVal iSiteID As Integer, ByRef section As ScenarioSection, ByVal iReadStart As Integer, ByRef tblSiteEnergyItems As DataTable, ByRef shtSrc As c1.c1excel.XLSheet, ByRef sectionNo As Integer)
        ' Holds each cell value in turn: the name, then the quantity, then the load.
        Dim strName As Object
        Dim iObjectCount As Integer
        Dim drEnergyObject As DataRow
        Dim r As Integer

        ' Counts only rows that create an object, so xPos steps by 2 for each object actually
        ' added.
        iObjectCount = 0

        ' A blank name cell skips the row but scanning goes on to iRows, so gaps inside a section
        ' are allowed.
        For r = 0 To section.iRows - 1
            strName = shtSrc(iReadStart + section.iRowOffset + r, section.iColOffset).Value
            If Not strName Is Nothing Then  'i have a valid row
                iObjectCount = iObjectCount + 1

                drEnergyObject = tblSiteEnergyItems.NewRow
                drEnergyObject("EnergyObjectName") = strName.ToString
                drEnergyObject("SiteID") = iSiteID

                ' Site rows become Building objects and grid rows Grid; every other section,
                ' fuelled included, is stored as Unknown.
                Select Case section.sName
                    Case "site"
                        drEnergyObject("EnergyObjectType") = EnergyObjectType.Building.ToString
                    Case "unfuelled", "fuelled"
                        drEnergyObject("EnergyObjectType") = EnergyObjectType.Unknown.ToString
                    Case "grid"
                        drEnergyObject("EnergyObjectType") = EnergyObjectType.Grid.ToString
                    Case Else
                        drEnergyObject("EnergyObjectType") = EnergyObjectType.Unknown.ToString
                End Select

                ' siteEnergyObjectName joins the SiteID and this ID with a dot, e.g. site 7 and
                ' object ID 12 give 7.12.
                drEnergyObject("siteEnergyObjectID") = clsCmData.IncrementID(tblSiteEnergyItems, "SiteEnergyObjectID")
                drEnergyObject("siteEnergyObjectName") = drEnergyObject("SiteID").ToString & "." & Format(drEnergyObject("siteEnergyObjectID"))

                Dim iCommaPos As Integer
                Dim iSpacePos As Integer
                ' The description is the name cut before the first comma or space at or after
                ' character 12. Example: Primary School, large has its comma at 15 and next space
                ' at 16, giving 14 and 15, so Primary School is kept; when neither is found InStr
                ' gives 0, the value drops to -1, and the whole name is used.
                iCommaPos = InStr(12, drEnergyObject("EnergyObjectName").ToString(), ",") - 1
                If iCommaPos <= 0 Then iCommaPos = Len(drEnergyObject("EnergyObjectName"))
                iSpacePos = InStr(12, drEnergyObject("EnergyObjectName").ToString(), " ") - 1
                If iSpacePos <= 0 Then iSpacePos = Len(drEnergyObject("EnergyObjectName"))
                drEnergyObject("Description") = Microsoft.VisualBasic.Left(drEnergyObject("EnergyObjectName").ToString(), Math.Min(iCommaPos, iSpacePos))

                ' Quantity comes from the column right of the name and is stored as read; an empty
                ' cell gives 0.
                strName = shtSrc(iReadStart + section.iRowOffset + r, section.iColOffset + 1).Value
                If Not strName Is Nothing Then
                    drEnergyObject("Quantity") = strName
                Else
                    drEnergyObject("Quantity") = 0
                End If

                ' Load comes two columns right of the name and is divided by 100, e.g. 75 becomes
                ' 0.75; a non-numeric cell throws InvalidCastException. The switch below
                ' overwrites it with 1 for every loaded section except fuelled.
                strName = shtSrc(iReadStart + section.iRowOffset + r, section.iColOffset + 2).Value
                If Not strName Is Nothing Then
                    drEnergyObject("Load") = CType(strName, Double) / 100
                Else
                    drEnergyObject("Load") = 0
                End If

                'Load and quantity>>
                drEnergyObject("Priority") = clsCmData.IncrementID(tblSiteEnergyItems, "Priority")

                'Load (positions set to match the reports)
                drEnergyObject("xPos") = iObjectCount * 2
                ' xPos and yPos lay objects on a grid: the third object in section 3 lands at x 6,
                ' y 6.
                drEnergyObject("yPos") = sectionNo * 2
                drEnergyObject("zPos") = 0


                Select Case section.sName
                    Case "site"
                        drEnergyObject("Load") = 1
                    Case "unfuelled"
                        drEnergyObject("Load") = 1
                    Case "fuelled"

                    Case "grid"
                        ' Only the exact name Elec < grid maps to Grid; any other grid row,
                        ' whatever its name, becomes Grid Export, the same two names doGrid uses.
                        If drEnergyObject("EnergyObjectName").ToString = "Elec < grid" Then
                            drEnergyObject("EnergyObjectName") = "Grid"
                            drEnergyObject("Description") = "Grid"
                        Else
                            drEnergyObject("EnergyObjectName") = "Grid Export"
                            drEnergyObject("Description") = "Grid Export"
                        End If
                        drEnergyObject("Load") = 1
                End Select
                ' Added before the reorder check because PutGridExportBeforeGrid looks at the last
                ' rows of the table.
                tblSiteEnergyItems.Rows.Add(drEnergyObject)

                'Move "Grid Export" before "Grid"
                If drEnergyObject("EnergyObjectName").ToString = "Grid Export" Then
                    ' Only Priority values are swapped; the rows keep their positions.
                    PutGridExportBeforeGrid(tblSiteEnergyItems)
                End If

            End If

        Next r
    End Sub
    ''' <summary>
    ''' Swaps Priority between the last row and the one before it when they are Grid Export and Grid
    ''' in that order, so Grid Export takes the value Grid had and Grid takes Grid Export's. It
    ''' reads the row before the last, so it needs at least two rows.
    ''' </summary>
    Private Sub PutGridExportBeforeGrid(ByRef tblSiteEnergyItems As DataTable)
        'Move "Grid Export" before "Grid"

        Dim lastItem As Integer = tblSiteEnergyItems.Rows.Count - 1
        If tblSiteEnergyItems.Rows(lastItem)("EnergyObjectName").ToString = "Grid Export" And tblSiteEnergyItems.Rows(lastItem - 1)("EnergyObjectName").ToString = "Grid" Then

            'switch priorities
            Dim nexPriority As Integer = CType(tblSiteEnergyItems.Rows(lastItem)("Priority"), Integer)
            tblSiteEnergyItems.Rows(lastItem)("Priority") = tblSiteEnergyItems.Rows(lastItem - 1)("Priority")
            tblSiteEnergyItems.Rows(lastItem - 1)("Priority") = nexPriority

        End If
    End Sub


    '*********************************************************************************
    '* Load database from CDB. CDB has structure:
    '* Bdgs                    |       PV
    '* SHW                     |       Wind
    '* H&P                     |       Fuel
    '*********************************************************************************
    Private Sub LoadDatabaseFromCDB(ByVal cdbFilename As String)

        'HACK!!! Schools cdb file has many duplicate names, so if including units in names within the cdb file, there are name collisions
        If cdbFilename.EndsWith("Schools01.cdb") Then
            ' The flag lives on the instance, so later imports through the same importer also
            ' leave units out of names.
            useUnitsInEnergyObjectName = False
        End If

        Dim i As Integer
        Dim numStages As Integer
        'Objects/Vars for CM V1 .xls file
        Dim cdb As New c1.c1excel.C1XLBook

        cdb.Load(cdbFilename)

        ' Clears every table in the dataset, unlike the CMP path, which clears only three.
        dsCarbonMixer.Clear()

        ' One stage per building block plus six fixed stages, e.g. 132 rows give 132 / 13 + 6 =
        ' 16.15, rounded to 16.
        numStages = CInt((cdb.Sheets("Bdgs").Rows.Count) / rowsPerBuilding + 6)
        progressDialog = New dlgProgress("Converting database from CDB to CDBX", numStages)

        ' doBuildings advances the dialog once per building; the five calls after it take one
        ' stage each and the profile ID step takes the sixth, which is where the 6 above comes
        ' from.
        doBuildings(cdb)

        progressDialog.nextTask("Importing SHW systems")
        doSHW(cdb)

        progressDialog.nextTask("Importing PV systems")
        doPV(cdb)

        progressDialog.nextTask("Importing wind systems")
        doWind(cdb)

        progressDialog.nextTask("Importing Heat and Power systems")
        doHandP(cdb)

        progressDialog.nextTask("Importing fuel tables")
        doFuel(cdb)

        ' Grid objects, bonus CO2 rows, energy object types and incentives are written only when
        ' the constructor asked for hard-coded data.
        If addHardCodedData Then
            doGrid(cdb)
            doBonusCo2(cdb)
            doEnergyObjectTypes(cdb)
            doIncentives(cdb)
        End If

        progressDialog.nextTask("Correcting profile IDs")
        ' Row i of tblEnergyProfiles gets the ProfileID of row i of tblProfiles. This pairs them
        ' correctly because the dataset was cleared at the start and every add in
        ' addProfileFromExcel and addProfile_On puts one row in each table, in the same order.
        For i = 0 To dsCarbonMixer.tblEnergyProfiles.Rows.Count - 1
            dsCarbonMixer.tblEnergyProfiles(i)("ProfileID") = dsCarbonMixer.tblProfiles(i)("ProfileID")
        Next i

        progressDialog.Close()

        ' Shows its warning only when buildingsWithPositiveEnergyDemands has entries.
        warnIfAnyBuildingsHavePositiveDemands()
    End Sub
    ''' <summary>
    ''' Builds a name from column 0, adding column 1 and, when useUnitsInEnergyObjectName is set,
    ''' column 2, each after a comma and space. Cells reading 0 or empty are left out: cells Office,
    ''' Large and m2 give Office, Large, m2, and Office, 0, 0 gives Office.
    ''' </summary>
    Private Function makeEnergyObjectName(ByRef shtSrc As c1.c1excel.XLSheet, ByVal rowNum As Integer) As String
        'Adds the extra fields to give name names for energy objects>>>>>>>>>>
        Dim thisName As String
        Dim strUnits, strExtra As String
        ' A failed read leaves that variable Nothing; VB string comparison treats Nothing as equal
        ' to an empty string, so that part is skipped below.
        On Error Resume Next    'Added so that when exporting, if this doesn't exist it won't bomb out.
        thisName = CStr(shtSrc(rowNum, 0).Value)
        strExtra = CStr(shtSrc(rowNum, 1).Value)
        strUnits = CStr(shtSrc(rowNum, 2).Value)
        On Error GoTo 0

        If (strExtra <> "0") And (strExtra <> "") Then
            thisName = thisName & ", " & strExtra
        End If
        If (strUnits <> "0") And (strUnits <> "") Then
            If useUnitsInEnergyObjectName Then
                thisName = thisName & ", " & strUnits
            End If
        End If
        '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
        Return thisName
    End Function
    ''' <summary>
    ''' Builds one line per collected name, each ending in CRLF, and shows them all in a single
    ''' warning box; with an empty collection nothing is shown.
    ''' </summary>
    Private Sub warnIfAnyBuildingsHavePositiveDemands()
        'Buildings should have negative energy demand. This was to bodge the
        'effect of gas heating in output reports.
        If (buildingsWithPositiveEnergyDemands.Count > 0) Then
            Dim errorMessage As String = ""
            Dim name As String
            Dim names As StringEnumerator = buildingsWithPositiveEnergyDemands.GetEnumerator
            While names.MoveNext
                name = names.Current
                errorMessage = errorMessage & name & ": demands should be negative." & vbCrLf
            End While

            MessageBox.Show(errorMessage, "Data Import", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' Reads Bdgs in 13-row blocks from row 2: the first row of a block holds the building's single
    ''' values and the next twelve its monthly values. The loop stops at the first block whose
    ''' column 0 cell is empty.
    ''' </summary>
    Private Sub doBuildings(ByRef wb As C1XLBook)
        Dim iRowCount, iOffset As Integer
        Dim shtIn As XLSheet
        shtIn = wb.Sheets("Bdgs")

        iOffset = 2      'Start worksheet row for reading data
        iRowCount = 1
        ' Used only in the progress text and rounded, e.g. 132 rows give 10.
        Dim numBuildings As Integer = CInt(shtIn.Rows.Count / rowsPerBuilding)
        While Not CStr(shtIn(iOffset, 0).Value) = ""
            ' iRowCount starts at 1 and is bumped after the message, so the first building reads
            ' Building 1 of N.
            progressDialog.nextTask("Importing Building " & CStr(iRowCount) & " of " & CStr(numBuildings))
            iRowCount = iRowCount + 1
            ' This name is the key that ties the energy object, its info row and all its profiles
            ' together.
            Dim objectName As String = makeEnergyObjectName(shtIn, iOffset)
            ' rowsPerBuilding (13) is passed as the column index, so the month labels are checked
            ' in column 13.
            checkDataFormat(shtIn, iOffset, rowsPerBuilding)
            ' Both checks run before anything is written for this block, so a bad block stops the
            ' import with the earlier buildings already in the dataset.
            checkAllBuildingDemandsAreNegative(shtIn, iOffset, objectName)
            'Add to energy objects tables
            doEnergyObjectsTable(shtIn, iOffset, objectName, EnergyObjectType.Building)
            'Do object info table - Building
            doObjectInfoBuildingTable(shtIn, iOffset, objectName)

            'Add to energy DHW profiles table >>>>>>
            addProfileFromExcel(shtIn, EnergyType.Demand, EnergyGroup.Unfuelled, objectName, iOffset, 5)
            'Add to energy DHW profile usage table
            addProfileFromExcel(shtIn, EnergyType.DHW, EnergyGroup.Unfuelled, objectName, iOffset, 6)
            'Add to energy Heating profile table >>>>>>
            addProfileFromExcel(shtIn, EnergyType.Heating, EnergyGroup.Unfuelled, objectName, iOffset, 7)
            'Add to energy Heating profile usage table
            addProfileFromExcel(shtIn, EnergyType.Electricity, EnergyGroup.Unfuelled, objectName, iOffset, 8)
            'tblICCT<<<<<<<<<<<<<<<<<<<<<<<<<<

            'Do fuelled profiles >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
            addProfileFromExcel(shtIn, EnergyType.Demand, EnergyGroup.Fuelled, objectName, iOffset, 14)
            ' Unfuelled profiles come from columns 5 to 8 and fuelled ones from columns 14 to 20,
            ' one energy type per column; each is kept only if some month is non-zero.
            addProfileFromExcel(shtIn, EnergyType.DHW, EnergyGroup.Fuelled, objectName, iOffset, 15)
            addProfileFromExcel(shtIn, EnergyType.Gas, EnergyGroup.Fuelled, objectName, iOffset, 16)
            addProfileFromExcel(shtIn, EnergyType.Oil, EnergyGroup.Fuelled, objectName, iOffset, 17)
            addProfileFromExcel(shtIn, EnergyType.LPG, EnergyGroup.Fuelled, objectName, iOffset, 18)
            addProfileFromExcel(shtIn, EnergyType.ElecExport, EnergyGroup.Fuelled, objectName, iOffset, 19)
            addProfileFromExcel(shtIn, EnergyType.Wood, EnergyGroup.Fuelled, objectName, iOffset, 20)

            ' Steps to the next block's first row, e.g. 2, 15, 28.
            iOffset = iOffset + rowsPerBuilding
        End While

    End Sub
    ''' <summary>
    ''' Height of one object block in the Bdgs, SHW, PV, Wind and H&amp;P sheets: one header row
    ''' plus twelve month rows.
    ''' </summary>
    Private Const rowsPerBuilding As Integer = 13
    ''' <summary>
    ''' Checks the twelve rows below the block's header in the given column against the month names
    ''' in order.
    ''' </summary>
    Private Sub checkDataFormat(ByRef shtSrc As XLSheet, ByVal iOffset As Integer, ByVal monthNameColumn As Integer)
        Dim i As Integer

        For i = 1 To 12
            ' The expected label is the name of MonthNamesShort value i - 1, so the first month
            ' row must show the name of value 0.
            Dim expectedMonthName As String = CType(i - 1, MonthNamesShort).ToString
            Dim cell As XLCell = shtSrc(iOffset + i, monthNameColumn)
            Dim cellContent As Object = cell.Value
            ' An empty cell passes; only a non-empty cell with the wrong text fails.
            If Not cellContent Is Nothing Then
                If Not (cellContent.ToString.Equals(expectedMonthName)) Then
                    progressDialog.Close()
                    ' The row in the message is 1-based: a block at row 2 has its first month row
                    ' at index 3, reported as row 4.
                    Throw New ExcelImporterException("Corrupt CDB file: missing or bad data in sheet " & shtSrc.Name & " at row " & CStr(iOffset + i + 1))
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Checks columns 5 to 8, the four demand columns whose profiles are imported, on the header
    ''' row and all twelve month rows. Empty cells convert to 0 and pass; a non-numeric cell throws
    ''' InvalidCastException instead, and this message gives the zero-based row index.
    ''' </summary>
    Private Sub checkAllBuildingDemandsAreNegative(ByRef shtSrc As XLSheet, ByVal iOffset As Integer, ByVal buildingName As String)
        Dim r, c As Integer
        For r = iOffset To iOffset + 12
            For c = 5 To 8
                Dim val As Double = CType(shtSrc(r, c).Value, Double)
                If val > 0 Then
                    progressDialog.Close()
                    Throw New ExcelImporterException("Invalid data in CDB file: all building demands must be negative or zero (Sheet " & shtSrc.Name & " row " & CStr(r) & ")")
                End If
            Next c
        Next r
    End Sub

    ''' <summary>
    ''' Reads one header row into an energy objects row. The columns used for quantity, tariff,
    ''' units label, eol and demand depend on eoType, and any value not read keeps the defaults
    ''' below.
    ''' </summary>
    Private Sub doEnergyObjectsTable(ByRef shtSrc As XLSheet, ByVal rowNum As Integer, ByVal objectName As String, ByVal eoType As EnergyObjectType)
        Dim eff As Single
        Dim quant As Single
        Dim quantCol As Integer
        Dim tariff As String
        Dim tariffCol As Integer
        Dim objectLabel, typeString As String
        Dim eol As Double
        Dim demand As Double

        'start values for default objects

        typeString = "Unfuelled"
        eol = 1
        quantCol = 9
        tariffCol = 9
        demand = 0

        Dim unitsCol As Integer = 1
        Dim doesGenerateFinancialSavings As Boolean = False
        Dim effLabel As String

        'Select energy object types on which load and for which the objectName needs to be modified
        'by adding "per xxx" when writing back to cmp file.
        Select Case eoType
            ' Buildings take the type string Demand and read quantity from column 10, though the
            ' row is written with quantity 0.
            Case EnergyObjectType.Building
                typeString = "Demand"
                quantCol = 10
            ' SHW and PV take the units label from column 2 only when units are left out of names;
            ' otherwise column 1 is used.
            Case EnergyObjectType.SHW
                If Not useUnitsInEnergyObjectName Then
                    unitsCol = 2
                End If
                tariffCol = 19
            Case EnergyObjectType.PV
                If Not useUnitsInEnergyObjectName Then
                    unitsCol = 2
                End If
                tariffCol = 18
                On Error Resume Next
                ' PV demand comes from column 11 and wind demand from column 12; a failed read
                ' leaves demand at 0.
                demand = CDbl(shtSrc(rowNum, 11).Value)
                On Error GoTo 0

            Case EnergyObjectType.Wind
                unitsCol = 2
                tariffCol = 18
                On Error Resume Next
                demand = CDbl(shtSrc(rowNum, 12).Value)
                On Error GoTo 0

            ' Heat and power objects read eol from column 9 and the type string from column 10.
            ' When column 14 reads False the demand comes from column 13, otherwise from column
            ' 12.
            Case EnergyObjectType.Boiler, EnergyObjectType.HeatPump, EnergyObjectType.CHP
                quantCol = 11
                tariffCol = 21
                unitsCol = 2
                doesGenerateFinancialSavings = True

                On Error Resume Next
                eol = CDbl(shtSrc(rowNum, 9).Value)
                typeString = shtSrc(rowNum, 10).Value.ToString
                If Not CBool(shtSrc(rowNum, 14).Value) Then
                    demand = CDbl(shtSrc(rowNum, 13).Value)
                Else
                    demand = CDbl(shtSrc(rowNum, 12).Value)
                End If
                On Error GoTo 0

            Case Else
                ' Any type other than the seven above throws, so Grid and Unknown objects cannot
                ' be read through this method.
                Throw New ExcelImporterException("Invalid type of energy object: " & eoType.ToString)

        End Select

        ' Each read may fail on its own; a ToString on an empty cell fails and leaves that string
        ' unset, a failed conversion leaves the number at 0, and execution continues.
        On Error Resume Next
        objectLabel = shtSrc(rowNum, 0).Value.ToString
        effLabel = shtSrc(rowNum, unitsCol).Value.ToString
        eff = CSng(shtSrc(rowNum, 4).Value)
        quant = CSng(shtSrc(rowNum, quantCol).Value)
        tariff = shtSrc(rowNum, tariffCol).Value.ToString
        On Error GoTo 0

        ' Only heat and power objects drop per from the units label, e.g. kW per m2 becomes kW m2.
        If doesGenerateFinancialSavings Then
            'Remove per
            effLabel = Replace(effLabel, "per ", "")
        End If

        ' Buildings are written with quantity 0 whatever column 10 holds.
        If eoType = EnergyObjectType.Building Then
            Call addRowToEnergyObjectsTable(objectName, eoType, objectLabel, eff, 0, tariff, effLabel, typeString, eol, demand, 0, "", False, False, "", -1, False)
        Else
            Call addRowToEnergyObjectsTable(objectName, eoType, objectLabel, eff, quant, tariff, effLabel, typeString, eol, demand, 0, "", False, False, "", -1, False)
        End If
    End Sub

    ''' <summary>
    ''' Reads the type string from column 2, thermal output from column 3 and heatPerCooling from
    ''' column 12; failed reads leave 0 or Nothing. The remaining arguments are fixed values passed
    ''' straight through.
    ''' </summary>
    Private Sub doObjectInfoBuildingTable(ByRef shtSrc As XLSheet, ByVal rowNum As Integer, ByVal objectName As String)
        On Error Resume Next
        Dim typeString As String = shtSrc(rowNum, 2).Value.ToString
        Dim thermalOutput As Double = CDbl(shtSrc(rowNum, 3).Value)
        Dim electricalOutput As Double
        Dim heatPerCooling As Double
        Dim efficiencyThermalBased As Double
        Dim CHP As Boolean
        Dim heatToPowerRatio As Double

        electricalOutput = CDbl(shtSrc(rowNum, 11).Value)
        heatPerCooling = CDbl(shtSrc(rowNum, 12).Value)
        On Error GoTo 0

        Call addRowToObjectInfoBuildingTable(objectName, thermalOutput, heatPerCooling, -1, typeString, 0, 100, 2, 30)

    End Sub


    ''' <summary>
    ''' Same 13-row block walk as doBuildings for the SHW sheet, with month labels in column 15 and
    ''' a Solar profile from column 16 in the Renewable group; no demand sign check is made here.
    ''' </summary>
    Private Sub doSHW(ByRef wb As C1XLBook)
        Dim iRowCount As Integer
        Dim shtIn As XLSheet

        Dim objectName As String
        shtIn = wb.Sheets("SHW")
        iRowCount = 2      'Start worksheet row for reading data

        While Not CStr(shtIn(iRowCount, 0).Value) = ""
            checkDataFormat(shtIn, iRowCount, 15)
            objectName = makeEnergyObjectName(shtIn, iRowCount)

            'Write to energy objects tables
            doEnergyObjectsTable(shtIn, iRowCount, objectName, EnergyObjectType.SHW)

            'Write to object info table - SHW
            doObjectInfoSHWTable(shtIn, iRowCount, objectName)

            'Write to energy DHW profiles tables -Dom hot water, Heating, Cooling and general electricity demand >>>>>>

            addProfileFromExcel(shtIn, EnergyType.Demand, EnergyGroup.Unfuelled, objectName, iRowCount, 5)
            'Add to energy DHW profile usage table

            addProfileFromExcel(shtIn, EnergyType.DHW, EnergyGroup.Unfuelled, objectName, iRowCount, 6)
            'Add to energy Heating profile table >>>>>>
            addProfileFromExcel(shtIn, EnergyType.Heating, EnergyGroup.Unfuelled, objectName, iRowCount, 7)
            'Add to energy Heating profile usage table
            addProfileFromExcel(shtIn, EnergyType.Electricity, EnergyGroup.Unfuelled, objectName, iRowCount, 8)
            'tblICCT<<<<<<<<<<<<<<<<<<<<<<<<<<

            'Add transformed, still wrong, SHW energy profile>>>>>
            addProfileFromExcel(shtIn, EnergyType.Solar, EnergyGroup.Renewable, objectName, iRowCount, 16)

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            iRowCount = iRowCount + rowsPerBuilding
        End While

    End Sub

    ''' <summary>
    ''' Column 2 gives the solar thermal type, columns 11 to 14 and 3 the numeric fields. On Error
    ''' Resume Next covers the whole body, so a failed read leaves that field at 0 or Nothing and
    ''' the row is still added.
    ''' </summary>
    Private Sub doObjectInfoSHWTable(ByRef shtSrc As XLSheet, ByVal rowNum As Integer, ByVal objectName As String)
        On Error Resume Next
        Dim solarThermalType As String
        Dim thermalOutput As Double
        Dim heatPerCooling As Double
        Dim electricalOutput As Double
        Dim efficiencyThermalBased As Double
        Dim heatToPowerRatio As Double

        solarThermalType = shtSrc(rowNum, 2).Value.ToString
        thermalOutput = CDbl(shtSrc(rowNum, 11).Value)
        heatPerCooling = CDbl(shtSrc(rowNum, 12).Value)
        electricalOutput = CDbl(shtSrc(rowNum, 13).Value)
        efficiencyThermalBased = CDbl(shtSrc(rowNum, 14).Value)
        heatToPowerRatio = CDbl(shtSrc(rowNum, 3).Value)
        On Error GoTo 0

        Call addRowToObjectInfoSHWTable(objectName, solarThermalType, thermalOutput, heatPerCooling, electricalOutput, efficiencyThermalBased, heatToPowerRatio)

    End Sub

    ''' <summary>
    ''' PV sheet: month labels in column 14 and a Solar generation profile in column 15, using the
    ''' same block walk as doSHW.
    ''' </summary>
    Private Sub doPV(ByRef wb As C1XLBook)
        Dim iRowCount As Integer
        Dim shtIn As XLSheet
        Dim objectName As String
        shtIn = wb.Sheets("PV")
        iRowCount = 2      'Start worksheet row for reading data


        While Not CStr(shtIn(iRowCount, 0).Value) = ""
            checkDataFormat(shtIn, iRowCount, 14)
            objectName = makeEnergyObjectName(shtIn, iRowCount)
            'Add to energy objects tables
            doEnergyObjectsTable(shtIn, iRowCount, objectName, EnergyObjectType.PV)

            'Write to object info table - PV
            doObjectInfoPVTable(shtIn, iRowCount, objectName)

            'Add to energy electricity profiles table - includes general electricity demand and cooling electric >>>>
            'Turn off gen electric for PV - avoiding duplication of demand

            addProfileFromExcel(shtIn, EnergyType.Demand, EnergyGroup.Unfuelled, objectName, iRowCount, 5)
            'Add to energy electricity disc of profile usage table
            addProfileFromExcel(shtIn, EnergyType.DHW, EnergyGroup.Unfuelled, objectName, iRowCount, 6)
            'Add to energy Heating profile table >>>>>>
            addProfileFromExcel(shtIn, EnergyType.Heating, EnergyGroup.Unfuelled, objectName, iRowCount, 7)
            'Add to energy Heating profile usage table
            addProfileFromExcel(shtIn, EnergyType.Electricity, EnergyGroup.Unfuelled, objectName, iRowCount, 8)
            'tblICCT<<<<<<<<<<<<<<<<<<<<<<<<<<

            'Add PV generation profile
            addProfileFromExcel(shtIn, EnergyType.Solar, EnergyGroup.Renewable, objectName, iRowCount, 15)

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            iRowCount = iRowCount + rowsPerBuilding
        End While

    End Sub

    ''' <summary>
    ''' Column 2 gives the PV type and columns 10, 12, 13 and 3 the numeric fields; failed reads
    ''' leave 0 or Nothing.
    ''' </summary>
    Private Sub doObjectInfoPVTable(ByRef shtSrc As XLSheet, ByVal rowNum As Integer, ByVal name As String)
        On Error Resume Next
        Dim pvType As String
        Dim peakPower As Double
        Dim electricalOutput As Double
        Dim efficiencyThermalBased As Double
        Dim heatToPowerRatio As Double

        pvType = shtSrc(rowNum, 2).Value.ToString
        peakPower = CDbl(shtSrc(rowNum, 10).Value)
        electricalOutput = CDbl(shtSrc(rowNum, 12).Value)
        efficiencyThermalBased = CDbl(shtSrc(rowNum, 13).Value)
        heatToPowerRatio = CDbl(shtSrc(rowNum, 3).Value)
        On Error GoTo 0

        Call addRowToObjectInfoPVTable(name, pvType, peakPower, electricalOutput, efficiencyThermalBased, heatToPowerRatio)

    End Sub

    ''' <summary>
    ''' Wind sheet: month labels in column 14 and a WindPower generation profile in column 15, using
    ''' the same block walk as doPV.
    ''' </summary>
    Private Sub doWind(ByRef wb As C1XLBook)
        Dim iRowCount As Integer
        Dim shtIn As XLSheet
        Dim objectName As String
        shtIn = wb.Sheets("Wind")
        iRowCount = 2      'Start worksheet row for reading data

        While Not CStr(shtIn(iRowCount, 0).Value) = ""
            checkDataFormat(shtIn, iRowCount, 14)
            objectName = makeEnergyObjectName(shtIn, iRowCount)
            'Add to energy objects tables
            doEnergyObjectsTable(shtIn, iRowCount, objectName, EnergyObjectType.Wind)

            'Write to object info table - Wind
            doObjectInfoWindTable(shtIn, iRowCount, objectName)

            'Add to energy electricity profiles table - includes general electricity and cooling >>>>>>>>>
            addProfileFromExcel(shtIn, EnergyType.Demand, EnergyGroup.Unfuelled, objectName, iRowCount, 5)
            'Add to energy electricity disc of profile usage table
            addProfileFromExcel(shtIn, EnergyType.DHW, EnergyGroup.Unfuelled, objectName, iRowCount, 6)
            'Add to energy Heating profile table >>>>>>
            addProfileFromExcel(shtIn, EnergyType.Heating, EnergyGroup.Unfuelled, objectName, iRowCount, 7)
            'Add to energy Heating profile usage table
            addProfileFromExcel(shtIn, EnergyType.Electricity, EnergyGroup.Unfuelled, objectName, iRowCount, 8)
            'tblICCT<<<<<<<<<<<<<<<<<<<<<<<<<<

            'Wind power generation profile
            addProfileFromExcel(shtIn, EnergyType.WindPower, EnergyGroup.Renewable, objectName, iRowCount, 15)

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            iRowCount = iRowCount + rowsPerBuilding

        End While

    End Sub

    ''' <summary>
    ''' Type from column 2 and size from column 10; a failed read leaves Nothing or 0.
    ''' </summary>
    Private Sub doObjectInfoWindTable(ByRef shtSrc As XLSheet, ByVal rowNum As Integer, ByVal objectName As String)
        On Error Resume Next
        Dim windTurbineType As String
        Dim windTurbineSize As Double

        windTurbineType = shtSrc(rowNum, 2).Value.ToString
        windTurbineSize = CDbl(shtSrc(rowNum, 10).Value)
        On Error GoTo 0

        Call addRowToObjectInfoWindTable(objectName, windTurbineType, windTurbineSize)
    End Sub

    ''' <summary>
    ''' H&amp;P sheet: month labels in column 15. Its profiles go to the DemandDriven group rather
    ''' than Unfuelled, and it has no generation profile.
    ''' </summary>
    Private Sub doHandP(ByRef wb As C1XLBook)
        Dim iRowCount As Integer
        Dim shtIn As XLSheet

        Dim objectName As String
        shtIn = wb.Sheets("H&P")
        iRowCount = 2      'Start worksheet row for reading data


        While Not CStr(shtIn(iRowCount, 0).Value) = ""
            checkDataFormat(shtIn, iRowCount, 15)
            objectName = makeEnergyObjectName(shtIn, iRowCount)

            'decide if this is boiler or H P
            Dim objType As EnergyObjectType = EnergyObjectType.Boiler
            ' Boiler by default; Electricity in column 10 (any case) makes a HeatPump, and False
            ' in column 14 makes a CHP whatever column 10 says. No error trap is active, so
            ' ToString on an empty column 10 or 14 throws NullReferenceException.
            If String.Compare(shtIn(iRowCount, 10).Value.ToString, "Electricity", True) = 0 Then
                objType = EnergyObjectType.HeatPump
            End If
            If String.Compare(shtIn(iRowCount, 14).Value.ToString, "False", True) = 0 Then
                objType = EnergyObjectType.CHP
            End If

            'Write to energy objects tables
            doEnergyObjectsTable(shtIn, iRowCount, objectName, objType)

            'Write to object info table - Heat and power
            doObjectInfoDemandDrivenTable(shtIn, iRowCount, objectName)

            'Write to energy gas profile table >>>>>>>>>>>>

            addProfileFromExcel(shtIn, EnergyType.Demand, EnergyGroup.DemandDriven, objectName, iRowCount, 5)
            'Add to energy electricity disc of profile usage table
            addProfileFromExcel(shtIn, EnergyType.DHW, EnergyGroup.DemandDriven, objectName, iRowCount, 6)
            'Add to energy Heating profile table >>>>>>
            addProfileFromExcel(shtIn, EnergyType.Heating, EnergyGroup.DemandDriven, objectName, iRowCount, 7)
            'Add to energy Heating profile usage table
            addProfileFromExcel(shtIn, EnergyType.Electricity, EnergyGroup.DemandDriven, objectName, iRowCount, 8)
            'tblICCT<<<<<<<<<<<<<<<<<<<<<<<<<<

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            iRowCount = iRowCount + rowsPerBuilding

        End While

    End Sub

    ''' <summary>
    ''' Builds the demand-driven info row directly on the typed table, seeding every field before
    ''' the reads so that a failed read keeps a defined value.
    ''' </summary>
    Private Sub doObjectInfoDemandDrivenTable(ByRef shtSrc As XLSheet, ByVal rowNum As Integer, ByVal objectName As String)
        Dim drObjectInfoDemandDriven As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow
        drObjectInfoDemandDriven = dsCarbonMixer.tblObjectInfoDemandDriven.NewtblObjectInfoDemandDrivenRow

        With drObjectInfoDemandDriven
            .EnergyObjectName = objectName
            .ThermalOutput = 0
            .ElectricalOutput = 0
            ' Seeded True so that an unreadable column 14 leaves the object non-CHP.
            .EfficiencyThermalBased = True
            .CHP = False
            .HeatPerCooling = 0
            .TypicalFullDuty = 0

            On Error Resume Next
            .ThermalOutput = CDbl(shtSrc(rowNum, 12).Value)
            .ElectricalOutput = CDbl(shtSrc(rowNum, 13).Value)
            .EfficiencyThermalBased = CBool(shtSrc(rowNum, 14).Value)
            ' CHP is set, and heat per cooling read from column 6, only when column 14 reads
            ' False, the same test doHandP uses to pick CHP.
            If Not .EfficiencyThermalBased Then
                .CHP = True

                .HeatPerCooling = CDbl(shtSrc(rowNum, 6).Value)
            End If
            ' TypicalFullDuty comes from column 16 and stays 0 if the read fails.
            .TypicalFullDuty = CDbl(shtSrc(rowNum, 16).Value)
            On Error GoTo 0
        End With

        dsCarbonMixer.tblObjectInfoDemandDriven.Rows.Add(drObjectInfoDemandDriven)

    End Sub


    ''' <summary>
    ''' The Fuel sheet holds tables in 21-row blocks from row 2: column 0 of a block's first row
    ''' names the table and column 12 gives its CO2 format, and any of the 21 rows may list a fuel
    ''' in column 1.
    ''' </summary>
    Private Sub doFuel(ByRef wb As C1XLBook)

        Dim shtIn As XLSheet = wb.Sheets("Fuel")

        Dim rowCount, i As Integer
        rowCount = 2

        While Not CStr(shtIn(rowCount, 0).Value) = ""
            ' Kept if the name read fails, so the fuel rows below are still filed under a table
            ' name.
            Dim tableName As String = "Error reading fuel object name"
            On Error Resume Next
            tableName = CStr(shtIn(rowCount, 0).Value)
            ' getCellStringValue turns an empty cell into an empty string instead of throwing.
            Dim sTableCO2Format As String = getCellStringValue(shtIn(rowCount, 12).Value) 'CO2 intensity format
            Call addRowToFuelTablesTable(tableName, sTableCO2Format, -1, "")
            On Error GoTo 0


            ' Rows with no fuel name are skipped, so a block holds at most 21 fuels.
            For i = 0 To 20
                Dim fuelType As String = getCellStringValue(shtIn(rowCount + i, 1).Value)
                If Not fuelType.Equals("") Then
                    Dim sCO2Format As String = getCellStringValue(shtIn(rowCount + i, 8).Value)
                    On Error Resume Next

                    ' Under On Error Resume Next a failed conversion abandons this whole call, so
                    ' that fuel gets no fuel table row but is still added to the fuel types below.
                    Call addRowToFuelTable(tableName, fuelType, _
                                            CDbl(shtIn(rowCount + i, 3).Value), _
                                            CDbl(shtIn(rowCount + i, 6).Value), _
                                            CDbl(shtIn(rowCount + i, 7).Value), _
                                            sCO2Format, _
                                            CBool(shtIn(rowCount + i, 9).Value), _
                                            CDbl(shtIn(rowCount + i, 10).Value))
                    On Error GoTo 0
                    'Add fuel type to fuel types table>>>>>>>>>>>>>>
                    Call addRowToFuelTypesTable(fuelType)

                    ' An Electricity row also gives an ElecExport row copying columns 3, 7, 9 and
                    ' 10 and the format, with 0.03 in place of column 6. This call lies outside
                    ' the error trap, so a bad cell here throws.
                    If fuelType.Equals("Electricity") Then
                        Call addRowToFuelTable(tableName, "ElecExport", _
                                                CDbl(shtIn(rowCount + i, 3).Value), _
                                                0.03, _
                                                CDbl(shtIn(rowCount + i, 7).Value), _
                                                sCO2Format, _
                                                CBool(shtIn(rowCount + i, 9).Value), _
                                                CDbl(shtIn(rowCount + i, 10).Value))
                        Call addRowToFuelTypesTable("ElecExport")
                    End If

                End If

            Next i

            'put in the standard "unfuelled" system
            Call addRowToFuelTable(tableName, "Unfuelled", _
                                            0, _
                                            0, _
                                            0, _
                                            "", False, 0)
            ' Every table also gets zero-valued Unfuelled and Demand fuels, so those fuel names
            ' exist in each table.
            Call addRowToFuelTypesTable("Unfuelled")

            Call addRowToFuelTable(tableName, "Demand", _
                                            0, _
                                            0, _
                                            0, _
                                            "", False, 0)
            Call addRowToFuelTypesTable("Demand")

            ' Steps to the next block's first row, e.g. 2, 23, 44.
            rowCount = rowCount + 21
        End While
    End Sub

    ''' <summary>
    ''' Returns the value's ToString, or an empty string when that throws, as it does for Nothing.
    ''' </summary>
    Private Function getCellStringValue(ByVal content As Object) As String
        Try
            Return content.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub doGrid(ByRef wb As C1XLBook)
        ' Adds Grid on Electricity and Grid Export on ElecExport, each with a demand-driven info
        ' row and an always-on Electricity profile; LoadEnergyItems gives CMP grid rows these same
        ' names.
        Call addRowToEnergyObjectsTable("Grid", EnergyObjectType.Grid, "Grid", 0, 0, "", "Connection", "Electricity", 1.0, 0, 0, "", False, False, "", -1, False)
        Call addRowToEnergyObjectsTable("Grid Export", EnergyObjectType.Grid, "Grid Export", 0, 0, "", "Connection", "ElecExport", 1.0, 0, 0, "", False, False, "", -1, False)

        Call addRowToObjectInfoDemandDrivenTable("Grid", 0, 1.0, False, False, 0, 0)
        Call addRowToObjectInfoDemandDrivenTable("Grid Export", 0, 1.0, False, False, 0, 0)

        Call addProfile_On(EnergyType.Electricity, EnergyGroup.DemandDriven, "Grid")
        Call addProfile_On(EnergyType.Electricity, EnergyGroup.DemandDriven, "Grid Export")
    End Sub
    Private Sub doBonusCo2(ByRef wb As C1XLBook)
        ' PV, Wind and CHP all get the same bonus label.
        Call addRowToBonusCo2Table(EnergyObjectType.PV, "Gen bonus")
        Call addRowToBonusCo2Table(EnergyObjectType.Wind, "Gen bonus")
        Call addRowToBonusCo2Table(EnergyObjectType.CHP, "Gen bonus")
    End Sub
    Private Sub doEnergyObjectTypes(ByRef wb As C1XLBook)
        ' One row per object type with a short and a long label, covering all nine types used in
        ' this file.
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.Building, "Building Demand", "Building or other energy demand")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.PV, "PV", "Photovoltaic array")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.SHW, "SHW", "Solar hot water")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.Wind, "Wind", "Wind turbine array")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.Boiler, "Boiler", "Boiler")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.HeatPump, "Heat Pump", "Heat Pump")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.CHP, "CHP", "Combined heat and power or tri-generation")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.Grid, "Electricity Grid", "National electrical grid")
        Call addRowToEnergyObjectTypesTable(EnergyObjectType.Unknown, "Unknown", "Unknown energy system")

    End Sub

    Private Sub doIncentives(ByRef wb As C1XLBook)

        'The following are the same for all incentives
        Dim IncentiveName As String = "UK Feed-in Tariffs 2010"
        ' Passed unchanged with every incentive row.
        Dim WholesaleCO2PricePerMWh As Double = 0.030

        'Values that vary
        Dim years As Double
        Dim dates(), endDates() As Date
        Dim CHPincentive(), PVIncentive_below_4(), PVIncentive_4_to_10(), PVIncentive_10_to_100(), PVIncentive_100_to_5000(), _
        WindIncentive_0_to_1p5(), WindIncentive_1p5_to_15(), WindIncentive_15_to_100(), WindIncentive_100_to_500(), _
        WindIncentive_500_to_1500(), WindIncentive_1500_to_5000() As Double


        ' Eleven periods; each rate array below needs eleven entries too, since the loops index
        ' them up to the upper bound of dates.
        dates = {#4/1/2010#, #4/1/2011#, #4/1/2012#, #4/1/2013#, #4/1/2014#, #4/1/2015#, #4/1/2016#, #4/1/2017#, #4/1/2018#, #4/1/2019#, #4/1/2020#}
        endDates = {#3/31/2011#, #3/31/2012#, #3/31/2013#, #3/31/2014#, #3/31/2015#, #3/31/2016#, #3/31/2017#, #3/31/2018#, #3/31/2019#, #3/31/2020#, #3/31/2021#}

        ' Set before each group's loop, 10 for CHP, 25 for PV and 20 for wind, and passed as the
        ' last argument of each row.
        years = 10
        CHPincentive = {10, 10, 10, 10, 10, 10, 10, 10, 10, 10, 10}

        PVIncentive_below_4 = {36.1, 36.1, 33, 30.2, 27.6, 25.1, 22.9, 20.8, 19, 17.2, 15.7}
        PVIncentive_4_to_10 = {36.1, 36.1, 33, 30.2, 27.6, 25.1, 22.9, 20.8, 19, 17.2, 15.7}
        PVIncentive_10_to_100 = {31.4, 31.4, 28.7, 26.3, 24, 21.9, 19.9, 18.1, 16.5, 15, 13.6}
        PVIncentive_100_to_5000 = {29.3, 29.3, 26.8, 24.5, 22.4, 20.4, 18.6, 16.9, 15.4, 14, 12.7}

        WindIncentive_0_to_1p5 = {34.5, 34.5, 32.6, 30.8, 29.1, 27.5, 26, 24.6, 23.2, 21.9, 20.7}
        WindIncentive_1p5_to_15 = {26.7, 26.7, 25.5, 24.3, 23.2, 22.2, 21.2, 20.2, 19.3, 18.4, 17.6}
        WindIncentive_15_to_100 = {24.1, 24.1, 23, 21.9, 20.9, 20, 19.1, 18.2, 17.4, 16.6, 15.9}
        WindIncentive_100_to_500 = {18.8, 18.8, 18.8, 18.8, 18.8, 18.8, 18.8, 18.8, 18.8, 18.8, 18.8}
        WindIncentive_500_to_1500 = {9.4, 9.4, 9.4, 9.4, 9.4, 9.4, 9.4, 9.4, 9.4, 9.4, 9.4}
        WindIncentive_1500_to_5000 = {4.5, 4.5, 4.5, 4.5, 4.5, 4.5, 4.5, 4.5, 4.5, 4.5, 4.5}

        Dim year As Integer

        'CHP:
        For year = 0 To dates.GetUpperBound(0)
            ' Rates are divided by 100 before storing, e.g. 10 becomes 0.1; CHP has a single band
            ' from 0 to 2, giving 11 rows.
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.CHP, _
                                CHPincentive(year) / 100, WholesaleCO2PricePerMWh, _
                                0, 2, dates(year), endDates(year), years)
        Next

        'PV: ==================================================================================
        years = 25
        For year = 0 To dates.GetUpperBound(0)
            ' Four PV bands per period, 0-4, 4-10, 10-100 and 100-5000, giving 44 rows; the first
            ' period's lowest band stores 36.1 / 100 = 0.361.
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.PV, _
                                PVIncentive_below_4(year) / 100, WholesaleCO2PricePerMWh, _
                                0, 4, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.PV, _
                                PVIncentive_4_to_10(year) / 100, WholesaleCO2PricePerMWh, _
                                4, 10, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.PV, _
                                PVIncentive_10_to_100(year) / 100, WholesaleCO2PricePerMWh, _
                                10, 100, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.PV, _
                                PVIncentive_100_to_5000(year) / 100, WholesaleCO2PricePerMWh, _
                                100, 5000, dates(year), endDates(year), years)
        Next


        'WIND: =================================================================================
        years = 20
        For year = 0 To dates.GetUpperBound(0)
            ' Six wind bands per period from 0 to 5000, giving 66 rows; the bands above 100 use
            ' the same rate in every period.
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.Wind, _
                                WindIncentive_0_to_1p5(year) / 100, WholesaleCO2PricePerMWh, _
                                0, 1.5, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.Wind, _
                                WindIncentive_1p5_to_15(year) / 100, WholesaleCO2PricePerMWh, _
                                1.5, 15, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.Wind, _
                                WindIncentive_15_to_100(year) / 100, WholesaleCO2PricePerMWh, _
                                15, 100, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.Wind, _
                                WindIncentive_100_to_500(year) / 100, WholesaleCO2PricePerMWh, _
                                100, 500, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.Wind, _
                                WindIncentive_500_to_1500(year) / 100, WholesaleCO2PricePerMWh, _
                                500, 1500, dates(year), endDates(year), years)
            addRowToIncentivesTable(IncentiveName, EnergyObjectType.Wind, _
                                WindIncentive_1500_to_5000(year) / 100, WholesaleCO2PricePerMWh, _
                                1500, 5000, dates(year), endDates(year), years)
        Next

    End Sub


    '------------------------------------
    '- Transfers data for 1 month from an Energy Profiles excel table
    '- to a DataSet with its multiple linked tables.
    '------------------------------------
    Private Sub addProfileFromExcel(ByRef shtSrc As XLSheet, ByVal eType As EnergyType, ByVal eGroup As EnergyGroup, ByVal strObjectName As String, ByVal iOffset As Integer, ByVal iCol As Integer)
        ' Finds or creates the TypeID for this energy type and group, builds a profile from twelve
        ' monthly cells below iOffset in column iCol, and adds it with a link row only when some
        ' month is non-zero.
        Dim drProfile, drEnergyType, drEnergyProfile As DataRow
        Dim strFilter, month As String
        Dim objLookupResult, objMonth As Object
        Dim iProfileID, iTypeID As Integer

        'New entry to energy types table>>>>>>>>>>>
        drEnergyType = dsCarbonMixer.tblEnergyTypes.NewRow
        drEnergyType("EnergyType") = eType.ToString
        drEnergyType("Group") = eGroup.ToString

        strFilter = "EnergyType = '" & eType.ToString & "' AND Group = '" & eGroup.ToString & "'"

        ' Sum(TypeID) over matching rows returns DBNull when none match and that row's ID when one
        ' does; a type row is added only when none matches, so at most one row ever matches.
        objLookupResult = dsCarbonMixer.tblEnergyTypes.Compute("Sum(TypeID)", strFilter)

        'If we don't already have this type, make it and return new ID
        If objLookupResult.Equals(DBNull.Value) Then
            ' drEnergyType is added only in this branch; otherwise it is dropped unused.
            iTypeID = clsCmData.IncrementID(dsCarbonMixer.tblEnergyTypes, "TypeID")
            drEnergyType("TypeID") = iTypeID
            dsCarbonMixer.tblEnergyTypes.Rows.Add(drEnergyType)
        Else 'if we already have this one, grab the returned ID
            iTypeID = CInt(objLookupResult)
        End If
        '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

        drProfile = dsCarbonMixer.tblProfiles.NewRow

        'Set up record's ID, type and description>>>>>>
        drProfile("ProfileID") = clsCmData.IncrementID(dsCarbonMixer.tblProfiles, "ProfileID")
        iProfileID = CInt(drProfile("ProfileID"))
        drProfile("TypeID") = iTypeID
        drProfile("Description") = strObjectName & ": " & eType.ToString
        '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

        For Each month In MonthNames.getShortNames
            ' Every month starts at 0 before the cells are read.
            drProfile(month) = 0
        Next

        Dim i As Integer
        On Error Resume Next    'Added so that when accessing cells is this doesn't exist it won't bomb out.
        For i = 0 To 11
            month = MonthNames.getShortNames(i)
            ' Month i is read from row iOffset + 1 + i, so a block at row 2 gives rows 3 to 14 for
            ' the twelve months.
            objMonth = shtSrc(1 + iOffset + i, iCol).Value  'get loads
            drProfile(month) = objMonth
        Next i
        On Error GoTo 0 ' put back error checking

        'check that there are not all zeros
        Dim isAllZeros As Boolean = True
        For Each month In MonthNames.getShortNames
            If CDbl(drProfile(month)) <> 0 Then
                isAllZeros = False
                Exit For
            End If
        Next
        ' All-zero profiles are dropped with no link row, except for the single object named in
        ' this condition, which is always kept.
        If (Not isAllZeros) Or strObjectName = "ClimateLite, Unit, Generated" Then
            dsCarbonMixer.tblProfiles.Rows.Add(drProfile)
            'And a driver pair for this component
            drEnergyProfile = dsCarbonMixer.tblEnergyProfiles.NewRow
            drEnergyProfile("EnergyObjectName") = strObjectName
            ' EnergyObjectID is taken from IncrementID on tblEnergyProfiles itself, not from the
            ' energy objects table.
            drEnergyProfile("EnergyObjectID") = clsCmData.IncrementID(dsCarbonMixer.tblEnergyProfiles, "EnergyObjectID")
            drEnergyProfile("ProfileID") = iProfileID
            dsCarbonMixer.tblEnergyProfiles.Rows.Add(drEnergyProfile)
        End If
    End Sub

    'Profiles for areas of system that are "always on"
    '----------------------------------------------------------------------------
    Private Sub addProfile_On(ByVal eType As EnergyType, ByVal eGroup As EnergyGroup, ByVal strObjectName As String)
        ' Same type lookup as addProfileFromExcel, but every month is set to 1 and the profile and
        ' its link row are always added.
        Const monthlyDuty As Integer = 1
        Dim drProfile, drEnergyType, drEnergyProfile As DataRow
        Dim strFilter, month As String
        Dim objLookupResult As Object
        Dim iProfileID, iTypeID As Integer

        'New entry to energy types table>>>>>>>>>>>
        drEnergyType = dsCarbonMixer.tblEnergyTypes.NewRow
        drEnergyType("EnergyType") = eType.ToString
        drEnergyType("Group") = eGroup.ToString

        strFilter = "EnergyType = '" & eType.ToString & "' AND Group = '" & eGroup.ToString & "'"

        objLookupResult = dsCarbonMixer.tblEnergyTypes.Compute("Sum(TypeID)", strFilter)

        'If we don't already have this type, make it and return new ID
        If objLookupResult.Equals(DBNull.Value) Then
            iTypeID = clsCmData.IncrementID(dsCarbonMixer.tblEnergyTypes, "TypeID")
            drEnergyType("TypeID") = iTypeID
            dsCarbonMixer.tblEnergyTypes.Rows.Add(drEnergyType)
        Else 'if we already have this one, grab the returned ID
            iTypeID = CInt(objLookupResult)
        End If
        '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

        drProfile = dsCarbonMixer.tblProfiles.NewRow

        'Set up record's ID, type and description>>>>>>
        drProfile("ProfileID") = clsCmData.IncrementID(dsCarbonMixer.tblProfiles, "ProfileID")
        iProfileID = CInt(drProfile("ProfileID"))
        drProfile("TypeID") = iTypeID
        drProfile("Description") = strObjectName & ": " & eType.ToString
        '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

        For Each month In MonthNames.getShortNames
            drProfile(month) = monthlyDuty
        Next

        ' Adding the profile and its link row together keeps the two tables in step for the
        ' ProfileID step in LoadDatabaseFromCDB.
        dsCarbonMixer.tblProfiles.Rows.Add(drProfile)
        'And a driver pair for this component
        drEnergyProfile = dsCarbonMixer.tblEnergyProfiles.NewRow
        drEnergyProfile("EnergyObjectName") = strObjectName
        drEnergyProfile("EnergyObjectID") = clsCmData.IncrementID(dsCarbonMixer.tblEnergyProfiles, "EnergyObjectID")
        drEnergyProfile("ProfileID") = iProfileID

        dsCarbonMixer.tblEnergyProfiles.Rows.Add(drEnergyProfile)

    End Sub
End Class
