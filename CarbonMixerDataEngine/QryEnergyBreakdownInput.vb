''' <summary>
''' Builds the qryEnergyBreakdownInput result table, with one row per site, site energy object and
''' profile whose energy type is in the Demand or DemandDriven group. Each row holds twelve monthly
''' values scaled by quantity and an Annual total. runQuery fills the table, then rewrites each
''' DemandDriven month from the summed month values of rows with a lower Priority number, the same
''' site and the same energy type. All non-ElecAppl rows are rewritten before the ElecAppl rows, so
''' CHP electricity can read the heat already assigned. It then flags which energy types balance to
''' zero per site. When the project's Autosize flag is set, quantities are reset to 1 before that
''' pass and recomputed afterwards from peak monthly heat or cooling, then written to
''' tblSiteEnergyObjects and back into the result table.
''' </summary>
Public Class QryEnergyBreakdownInput
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        ' Read once so that the reset before the update pass and the sizing after it are either
        ' both done or both skipped.
        Dim bIsAutosizingEnabled As Boolean = isAutosizingEnabled()

        subqryEnergyBreakdownInputPrep()
        If bIsAutosizingEnabled Then
            ' The literal 1 binds to the Double overload, because Integer widens to Double but
            ' narrows to String. That overload sets every DemandDriven object to quantity 1, and
            ' the table is then rebuilt so its month values are per single unit.
            setTblSiteEnergyObjects_DemandDrivenQuantities(1)
            subqryEnergyBreakdownInputPrep()
        End If
        ' Added after the last rebuild as an expression column, so Annual follows the month values
        ' rewritten below without further code.
        AddCalculatedAnnualColumn()
        ' Non-ElecAppl rows go first because the CHP branch for ElecAppl rows reads the Heating,
        ' HotWater and Cooling months, which must already hold their demand-driven values.
        UpdateDemandDrivenEnergyValues(True)
        UpdateDemandDrivenEnergyValues(False)
        ' Reads Annual, so it must come after both update passes.
        checkTblEnergyBreakdownBalances(dsResults.Tables("qryEnergyBreakdownInput"))
        If bIsAutosizingEnabled Then
            ' The String argument selects the sizing overload, which works on subqryDemandDriven
            ' rebuilt from the updated per-unit month values.
            setTblSiteEnergyObjects_DemandDrivenQuantities("AutoSize")
            ' Only the Quantity column is refreshed here; the month and Annual values keep what
            ' was computed at quantity 1.
            copyTblSiteEnergyObjects_DemandDrivenQuantities(dsResults.Tables("qryEnergyBreakdownInput"))
        End If

    End Sub


    ''' <summary>
    ''' Updates Demand Driven energy values from the tblEnergyProfiles table
    ''' The Demand Driven field gets updated from the Heating, Hot Water or Cooling type of energy uses (the first value is getting processesed and
    ''' the get updated for the rest)
    ''' End results for the Hating, Hot water and Cooling get flaged for subsequent processing
    '''    ======================================================================================================================================================
    ''' 5/14/2014 - NOTE: this one (the cooling one) will is very complex and needs to be recoded. Then there is issue with when the Cooling CHP/Heating Boiler 
    '''                   and the Heating Boiler need to retire excess heating energy; it needs to be done in concert. I.E. for each hour all different
    '''                   types of heating need to be considered so the proper amounts of heat gets taken out at the right hours at the right
    '''                   timesteps
    ''' 2/18/2014 NOTE: not seeing how the Cooling CHP/Heating Boiler is going to be handled in this code. Needs further input on this...
    '''                   Will there be a solution identified "Cooling CHP and Heating Boiler" For now: the type in the same used here is "Cooling CHP" which 
    '''                   will need to be populated which is what needs to be done.
    ''' </summary>
    ''' <param name="forNonElecAppl">This flag determines whether the function needs to update for all energy types or just for the electric appliances (ElecAppl)</param>
    Private Sub UpdateDemandDrivenEnergyValues(ByVal forNonElecAppl As Boolean)
        Dim tbl As DataTable = dsResults.Tables("qryEnergyBreakdownInput")
        For iRow As Integer = 0 To tbl.Rows.Count - 1
            ' Each pass touches only its own rows, but ID is set to the row's position in the
            ' whole table, so IDs stay distinct across both passes.
            If forNonElecAppl AndAlso Not (tbl.Rows(iRow)("EnergyType").ToString = "ElecAppl") Then
                tbl.Rows(iRow)("ID") = iRow
                UpdateTblEnergyBreakdownRow(tbl.Rows(iRow))
            ElseIf Not forNonElecAppl AndAlso (tbl.Rows(iRow)("EnergyType").ToString = "ElecAppl") Then
                tbl.Rows(iRow)("ID") = iRow
                UpdateTblEnergyBreakdownRow(tbl.Rows(iRow))
            End If
        Next
    End Sub

    Private Sub AddCalculatedAnnualColumn()
        ' This guard keeps a second call from adding a duplicate Annual column.
        If dsResults.Tables("qryEnergyBreakdownInput").Columns("Annual") Is Nothing Then
            Dim col As New DataColumn()
            col.DataType = System.Type.GetType("System.Double")
            col.ColumnName = "Annual"
            ' The DataTable recomputes this expression itself whenever a month column changes.
            col.Expression = "[JanDmd] + [FebDmd] + [MarDmd] + [AprDmd] + [MayDmd] + [JunDmd] " & _
                " + [JulDmd] + [AugDmd] + [SepDmd] + [OctDmd] + [NovDmd] + [DecDmd]"
            dsResults.Tables("qryEnergyBreakdownInput").Columns.Add(col)
        End If
    End Sub

    Private Sub setTblSiteEnergyObjects_DemandDrivenQuantities(ByVal Quantity As Double)
        Dim tbl As DataTable = dsResults.Tables("qryEnergyBreakdownInput")
        For iRow As Integer = 0 To tbl.Rows.Count - 1
            ' Only DemandDriven rows are reset, and Demand rows keep their quantities. An object
            ' that appears with several profiles is set more than once, each time to the same
            ' value.
            If tbl.Rows(iRow)("Group").ToString = "DemandDriven" Then
                dsInput.tblSiteEnergyObjects.FindBySiteEnergyObjectName(tbl.Rows(iRow)("SiteEnergyObjectName").ToString).Quantity = 1
            End If
        Next
        ' Commits the quantity edits in the input dataset.
        dsInput.AcceptChanges()
    End Sub


    Private Sub setTblSiteEnergyObjects_DemandDrivenQuantities(ByVal sizingType As String)
        Dim tbl As DataTable
        ' Rebuilt here so that it reflects the month values left by
        ' UpdateDemandDrivenEnergyValues.
        subqryDemandDriven()
        tbl = dsResults.Tables("subqryDemandDriven")

        For iRow As Integer = 0 To tbl.Rows.Count - 1
            ' Called once per row, so an object with several energy-type rows is sized repeatedly.
            ' Every call for the same SiteEnergyObjectName gives the same quantity, because the
            ' sums inside filter on the object name rather than on the row.
            AutosizeItem(dsResults.Tables("subqryDemandDriven"), tbl.Rows(iRow))
        Next
        dsInput.AcceptChanges()
    End Sub

    Private Sub copyTblSiteEnergyObjects_DemandDrivenQuantities(ByRef Tbl As DataTable)
        With Tbl
            For iRow As Integer = 0 To .Rows.Count - 1
                ' Reads back, for each DemandDriven row, the quantity that AutosizeItem just wrote
                ' for its object.
                If .Rows(iRow)("Group").ToString = "DemandDriven" Then
                    Dim qty As Double = dsInput.tblSiteEnergyObjects.FindBySiteEnergyObjectName(.Rows(iRow)("SiteEnergyObjectName").ToString).Quantity
                    .Rows(iRow)("Quantity") = qty
                End If
            Next
        End With
    End Sub

    Private Sub subqryEnergyBreakdownInputPrep()
        ' The join chain needs qryTotals to be present in dsResults already. Each month is the
        ' profile value times the object's Quantity; for example, Jan 0.4 with Quantity 3 gives
        ' JanDmd 1.2. BalanceCheck and ID are placeholders filled in later, and FloorArea falls
        ' back to 1.0 when the total is zero or negative.
        Dim qry = From scn In dsInput.tblSite
                  Join qryTotals In dsResults.Tables("qryTotals") _
                    On scn.SiteID Equals qryTotals.Field(Of Integer)("SiteID") _
                  Join scnObj In dsInput.tblSiteEnergyObjects _
                    On scn.SiteID Equals scnObj.SiteID _
                  Join eObj In dsInput.tblEnergyObjects _
                    On scnObj.EnergyObjectName Equals eObj.EnergyObjectName _
                  Join ePrf In dsInput.tblEnergyProfiles _
                    On eObj.EnergyObjectName Equals ePrf.EnergyObjectName _
                  Join prf In dsInput.tblProfiles _
                    On ePrf.ProfileID Equals prf.ProfileID _
                  Join eTyp In dsInput.tblEnergyTypes _
                    On prf.TypeID Equals eTyp.TypeID _
                  Where eTyp.Group = "Demand" Or eTyp.Group = "DemandDriven" _
                  Order By eTyp.EnergyType, scnObj.Priority _
                  Select SiteID = scn.SiteID, _
                        BalanceCheck = False, _
                        eTyp.EnergyType, _
                        ID = 0, _
                        eObj.EnergyObjectName, _
                        MyEnergyObjectDesc = scnObj.Description, _
                        prf.Description, _
                        scnObj.Quantity, _
                        scnObj.Priority, _
                        scnObj.Load, _
                        eObj.EnergyObjectType, _
                        eTyp.Group, _
                        JanDmd = prf.Jan * scnObj.Quantity, _
                        FebDmd = prf.Feb * scnObj.Quantity, _
                        MarDmd = prf.Mar * scnObj.Quantity, _
                        AprDmd = prf.Apr * scnObj.Quantity, _
                        MayDmd = prf.May * scnObj.Quantity, _
                        JunDmd = prf.Jun * scnObj.Quantity, _
                        JulDmd = prf.Jul * scnObj.Quantity, _
                        AugDmd = prf.Aug * scnObj.Quantity, _
                        SepDmd = prf.Sep * scnObj.Quantity, _
                        OctDmd = prf.Oct * scnObj.Quantity, _
                        NovDmd = prf.Nov * scnObj.Quantity, _
                        DecDmd = prf.Dec * scnObj.Quantity, _
                        FloorArea = If(qryTotals.Field(Of Double)("TotalFloorArea") > 0, qryTotals.Field(Of Double)("TotalFloorArea"), 1.0), _
                        scnObj.SiteEnergyObjectName

        saveToDataset(qry, "qryEnergyBreakdownInput", "")
    End Sub

    Private Sub subqryDemandDriven()
        ' The inner join keeps only breakdown rows whose object has a tblObjectInfoDemandDriven
        ' record. Annual must already exist, so AddCalculatedAnnualColumn has to run first.
        ' ThermalPotential is Quantity times output times TypicalFullDuty times 8760 hours; for
        ' example, 2 units of 50 at duty 0.5 give 438000.
        Dim qry = From qryEBI As DataRow In dsResults.Tables("qryEnergyBreakdownInput")
                  Join ObjDD As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow In dsInput.tblObjectInfoDemandDriven _
                      On qryEBI.Field(Of String)("EnergyObjectName") Equals ObjDD.EnergyObjectName
                  Select SiteEnergyObjectName = qryEBI.Field(Of String)("SiteEnergyObjectName"), _
                         EnergyObjectName = qryEBI.Field(Of String)("EnergyObjectName"), _
                         EnergyObjectType = qryEBI.Field(Of String)("EnergyObjectType"), _
                         [Group] = qryEBI.Field(Of String)("Group"), _
                         EnergyType = qryEBI.Field(Of String)("EnergyType"), _
                         ThermalOutput = ObjDD.Field(Of Double)("ThermalOutput"), _
                         ElectricalOutput = ObjDD.Field(Of Double)("ElectricalOutput"), _
                         HeatPerCooling = ObjDD.Field(Of Double)("HeatPerCooling"), _
                         TypicalFullDuty = ObjDD.Field(Of Double)("TypicalFullDuty"), _
                         Quantity = qryEBI.Field(Of Double)("Quantity"), _
                         ThermalPotential = qryEBI.Field(Of Double)("Quantity") *
                                               ObjDD.Field(Of Double)("ThermalOutput") *
                                               ObjDD.Field(Of Double)("TypicalFullDuty") * 8760, _
                         ElectricalPotential = qryEBI.Field(Of Double)("Quantity") *
                                               ObjDD.Field(Of Double)("ElectricalOutput") *
                                               ObjDD.Field(Of Double)("TypicalFullDuty") * 8760, _
                         Annual = qryEBI.Field(Of Double)("Annual"), _
                         JanDmd = qryEBI.Field(Of Double)("JanDmd"), _
                         FebDmd = qryEBI.Field(Of Double)("FebDmd"), _
                         MarDmd = qryEBI.Field(Of Double)("MarDmd"), _
                         AprDmd = qryEBI.Field(Of Double)("AprDmd"), _
                         MayDmd = qryEBI.Field(Of Double)("MayDmd"), _
                         JunDmd = qryEBI.Field(Of Double)("JunDmd"), _
                         JulDmd = qryEBI.Field(Of Double)("JulDmd"), _
                         AugDmd = qryEBI.Field(Of Double)("AugDmd"), _
                         SepDmd = qryEBI.Field(Of Double)("SepDmd"), _
                         OctDmd = qryEBI.Field(Of Double)("OctDmd"), _
                         NovDmd = qryEBI.Field(Of Double)("NovDmd"), _
                         DecDmd = qryEBI.Field(Of Double)("DecDmd")

        saveToDataset(qry, "subqryDemandDriven", "")
    End Sub

    ''' <summary>
    ''' Returns true if Autosizing is activated (in tblCarbonMixerProject)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function isAutosizingEnabled() As Boolean
        ' With no sites this returns False. Otherwise only the first tblCarbonMixerProject row is
        ' read, and a DBNull Autosize counts as off.
        If dsInput.tblSite.Count > 0 Then
            With dsInput.tblCarbonMixerProject.Rows(0)
                If .Item("Autosize").Equals(DBNull.Value) Then
                    Return False
                Else
                    Return CBool(.Item("Autosize"))
                End If
            End With
        End If
        Return False
    End Function


    ''' <summary>
    ''' Updates a Demand Driven row with the proper values
    ''' </summary>
    ''' <param name="tblRow"></param>
    ''' <remarks></remarks>
    Private Sub UpdateTblEnergyBreakdownRow(ByRef tblRow As DataRow)
        Dim tbl As DataTable = dsResults.Tables("qryEnergyBreakdownInput")
        ' Rows.Find searches this table's primary key by object name. The result is read for every
        ' DemandDriven month that has a positive value.
        Dim ObjDD As DataRow = dsInput.tblObjectInfoDemandDriven.Rows.Find(tblRow("EnergyObjectName"))
        Dim myEnergyType As String = tblRow("EnergyType").ToString
        Dim myLoad As Double = CDbl(tblRow("Load"))  ' TblSiteEnergyObjects.Load for this object
        Dim group As String = tblRow("Group").ToString

        ' Walks the columns by ordinal, so JanDmd through DecDmd must stay adjacent and in month
        ' order in the table.
        For iCol As Integer = tbl.Columns("JanDmd").Ordinal To tbl.Columns("DecDmd").Ordinal
            Dim prf As Double = CDbl(tblRow(iCol))
            ' The current positive value acts as a switch: months that are zero or negative are
            ' left as built, and so is every Demand row.
            If prf > 0 And group.Equals("DemandDriven") Then
                ' For a CHP on ElecAppl, electricity is derived from the heat the unit must supply
                ' rather than from electric demand.
                If CBool(ObjDD("CHP")) And myEnergyType = "ElecAppl" Then
                    'If the ENergyObject is a CHP and the EnergyUse is ElecAppl
                    'get the Heating, Chieller Energy
                    Dim PowerOutput As Double = CDbl(ObjDD("ElectricalOutput"))
                    Dim HeatOutput As Double = CDbl(ObjDD("ThermalOutput"))
                    Dim heatPerCooling As Double = CDbl(ObjDD("HeatPerCooling"))
                    Dim heat As Double = energyFromHigherPrioritySystems(tblRow, iCol, "Heating")
                    Dim water As Double = energyFromHigherPrioritySystems(tblRow, iCol, "HotWater")
                    Dim cold As Double = energyFromHigherPrioritySystems(tblRow, iCol, "Cooling")
                    ' Cooling is converted into the heat needed to drive it.
                    cold *= heatPerCooling
                    ' Non-export heat totals arrive as zero or negative. Example: heat -100, water
                    ' -20 and cold -10 with HeatPerCooling 1.5 sum to -135. With Load 1,
                    ' ElectricalOutput 30 and ThermalOutput 60, the month becomes 67.5.
                    tblRow(iCol) = -myLoad * (heat + water + cold) * PowerOutput / HeatOutput
                Else
                    ' Other DemandDriven rows take the month total of higher-priority rows of
                    ' their own energy type, negated and scaled by Load; for example, a total of
                    ' -50 with Load 0.8 becomes 40.
                    Dim demand As Double = energyFromHigherPrioritySystems(tblRow, iCol, myEnergyType)
                    tblRow(iCol) = -demand * myLoad
                    If tblRow("EnergyObjectName").ToString = "Grid Export" Then
                        ' Grid Export keeps the smaller of its own value and the negated unused
                        ' share of earlier ElecAppl rows. For example, 40 against a share of -60
                        ' (negated to 60) keeps 40.
                        tblRow(iCol) = Math.Min(CDbl(tblRow(iCol)), -energyFromLessThanFullyLoadedRenewables(tblRow, iCol))
                    End If
                End If
            End If
        Next
        ' Commits all changes to the result table once per processed row.
        tbl.AcceptChanges()
    End Sub

    Private Function energyFromHigherPrioritySystems(ByRef tblRow As DataRow, iCol As Integer, myEnergyType As String) As Double
        'tblRow is the row, iCol is the column, and myEnergyType is the Energy Type
        Dim colname As String = dsResults.Tables("qryEnergyBreakdownInput").Columns(iCol).ColumnName
        Dim priority As Integer = CInt(tblRow("Priority"))
        Dim mySiteID As Integer = CInt(tblRow("SiteID"))
        Dim value As Double = 0
        ' Sums this month's column over rows of the same site and energy type whose Priority
        ' number is strictly lower, so equal priorities are excluded. Rows already rewritten
        ' earlier in the current pass contribute their new values, which makes results cascade in
        ' table order.
        Dim qry As IEnumerable(Of Double) = From ebRow In dsResults.Tables("qryEnergyBreakdownInput")
                                            Where ebRow.Field(Of Integer)("Priority") < priority _
                                            AndAlso ebRow.Field(Of Integer)("SiteID") = mySiteID _
                                            AndAlso ebRow.Field(Of String)("EnergyType") = myEnergyType
                                            Group By SiteID = ebRow.Field(Of Integer)("SiteID") Into energyDmd = Sum(ebRow.Field(Of Double)(colname))
                                            Select energyDmd

        ' Grouping rows of a single site yields at most one group, so Count > 0 only means some
        ' row matched; otherwise 0 is returned.
        If qry.Count > 0 Then
            value = qry.Sum
            'If value is positive, and if the energy system is anything but Grid Export
            'set value to zero
            If value > 0 And tblRow("EnergyObjectName").ToString <> "Grid Export" Then
                value = 0
            End If
            'In is valye is negative, and the energy system is Grid Export. set the value to zero
            If value < 0 And tblRow("EnergyObjectName").ToString = "Grid Export" Then
                value = 0
            End If
        End If
        Return value
    End Function

    Private Function energyFromLessThanFullyLoadedRenewables(ByRef tblRow As DataRow, iCol As Integer) As Double
        'tblRow is the row, iCol is the column
        Dim colname As String = dsResults.Tables("qryEnergyBreakdownInput").Columns(iCol).ColumnName
        Dim priority As Integer = CInt(tblRow("Priority"))
        Dim mySiteID As Integer = CInt(tblRow("SiteID"))
        ' Only object types listed in tblBonusCO2, other than 32-CHP, are counted, with the same
        ' site, ElecAppl and lower-priority filters as energyFromHigherPrioritySystems. Each adds
        ' this month's value times (1 - Load), the part not taken up; for example, -200 at Load
        ' 0.75 gives -50.
        Dim qry As IEnumerable(Of Double) = From ebRow In dsResults.Tables("qryEnergyBreakdownInput")
                                            Join bonus In dsInput.tblBonusCO2 On ebRow.Field(Of String)("EnergyObjectType") Equals bonus.EnergyObjectType
                                            Where ebRow.Field(Of Integer)("Priority") < priority _
                                            AndAlso ebRow.Field(Of Integer)("SiteID") = mySiteID _
                                            AndAlso ebRow.Field(Of String)("EnergyType") = "ElecAppl" _
                                            AndAlso Not (bonus.EnergyObjectType = "32-CHP")
                                            Group By SiteID = ebRow.Field(Of Integer)("SiteID") Into energyDmd = Sum(ebRow.Field(Of Double)(colname) * (1 - (ebRow.Field(Of Double)("Load"))))
                                            Select energyDmd
        ' When no row matches, 0 is returned, which caps Grid Export at the smaller of its value
        ' and 0.
        If qry.Count > 0 Then
            Return qry.Sum
        End If
        Return 0

    End Function



    ''' <summary>
    ''' Autosizes items in the tblSiteEnergyObjects table
    ''' </summary>
    ''' <param name="tblRow"></param>
    ''' <remarks></remarks>
    Private Sub AutosizeItem(ByRef tbl As DataTable, ByRef tblRow As DataRow)

        Dim c As String
        Dim wh As String

        'CHANGE ON 01/15/2013 BECAUSE Heat Pump Chillers where pushed into DemandDriven groups instead of Demand Group

        Dim element As Double = 0
        Dim DecmandCalculated As Double
        Dim DemandFromTblRow As Double
        Dim DemandFromTblRow2 As Double

        Dim heatPerCooling As Double
        Dim NumericalValue As Object

        Dim ObjDD As DataRow
        ' Grid objects are not resized, so their quantity stays as it was.
        If tblRow("EnergyObjectType").ToString = "36-Grid" Then
            Exit Sub
        End If
        ' element ends as the largest monthly requirement of the year. It starts at 0 and only
        ' grows, so it never goes negative.
        For col As Integer = tbl.Columns("JanDmd").Ordinal To tbl.Columns("DecDmd").Ordinal

            ' Replaces DBNull in this row with 0; the Compute sums skip nulls in any case.
            If tblRow(col).Equals(DBNull.Value) Then
                tblRow(col) = 0
            End If
            ObjDD = dsInput.tblObjectInfoDemandDriven.Rows.Find(tblRow("EnergyObjectName"))

            c = "sum([" + tbl.Columns(col).ColumnName + "])"
            ' Single quotes in the name are doubled so the filter expression stays valid. Heating
            ' and HotWater for the same object are summed whichever of its rows is being sized.
            wh = "[SiteEnergyObjectName]='" + tblRow("SiteEnergyObjectName").ToString.Replace("'", "''") + "' AND ([EnergyType]='Heating' OR [EnergyType]='HotWater')"
            NumericalValue = tbl.Compute(c, wh)
            If NumericalValue.Equals(DBNull.Value) Then
                NumericalValue = 0
            End If
            DemandFromTblRow = CDbl(NumericalValue)

            ' Types without a Case leave element at 0, and so end with quantity 0 whenever the
            ' capacity below is positive.
            Select Case EnergyObjectType.fromString(tblRow("EnergyObjectType").ToString)
                ' A boiler is sized to heating plus hot water.
                Case EnergyObjectType.Boiler
                    If element < DemandFromTblRow Then
                        element = DemandFromTblRow
                    End If

                Case EnergyObjectType.HeatPump
                    wh = "[SiteEnergyObjectName]='" + tblRow("SiteEnergyObjectName").ToString.Replace("'", "''") + "' AND [EnergyType]='Cooling'"

                    NumericalValue = tbl.Compute(c, wh)
                    If NumericalValue.Equals(DBNull.Value) Then
                        NumericalValue = 0
                    End If
                    DemandFromTblRow2 = CDbl(NumericalValue)

                    ' A heat pump is sized to the larger of heating-plus-hot-water and cooling.
                    If element < Math.Max(DemandFromTblRow, DemandFromTblRow2) Then
                        element = Math.Max(DemandFromTblRow, DemandFromTblRow2)
                    End If

                Case EnergyObjectType.CHP

                    wh = "[SiteEnergyObjectName]='" + tblRow("SiteEnergyObjectName").ToString.Replace("'", "''") + "' AND [EnergyType]='Cooling'"

                    NumericalValue = tbl.Compute(c, wh)
                    If NumericalValue.Equals(DBNull.Value) Then
                        NumericalValue = 0
                    End If
                    DemandFromTblRow2 = CDbl(NumericalValue)


                    'Updated on 01/12/2013 (the Gross Heating Capaciy is the sum of the Heating and Cooling)
                    heatPerCooling = CDbl(ObjDD("HeatPerCooling"))
                    ' Cooling is turned into its heat equivalent, so CHP gross heat is heat plus
                    ' converted cooling; for example, 100 + 20 × 1.5 = 130.
                    DemandFromTblRow2 *= heatPerCooling
                    'END OF UPDATE===================================================================================================

                    If element < DemandFromTblRow + DemandFromTblRow2 Then
                        element = DemandFromTblRow + DemandFromTblRow2
                    End If
            End Select

        Next

        With dsInput.tblObjectInfoDemandDriven.FindByEnergyObjectName(tblRow("EnergyObjectName").ToString)
            ' Monthly output of one unit: ThermalOutput × TypicalFullDuty × 0.001 × 8760/12. With
            ' 500 and 0.5 this is 182.5.
            DecmandCalculated = .ThermalOutput * .TypicalFullDuty * 0.001 * 8760 / 12
        End With

        Dim value2 As Double
        If DecmandCalculated > 0 Then
            value2 = element / DecmandCalculated
            ' Rounded up to whole units: element 400 over 182.5 is 2.19, which gives 3. Zero or
            ' negative capacity gives 0.
            value2 = Math.Ceiling(value2)
        Else
            value2 = 0
        End If


        ' The quantity goes to the input dataset only; the breakdown table is updated later by
        ' copyTblSiteEnergyObjects_DemandDrivenQuantities.
        With dsInput.tblSiteEnergyObjects.FindBySiteEnergyObjectName(tblRow("SiteEnergyObjectName").ToString)
            .Quantity = value2
        End With
        tbl.AcceptChanges()

    End Sub

    Private Sub checkTblEnergyBreakdownBalances(ByRef tbl As DataTable)

        ' Only these four energy types are checked; rows of any other type keep the False
        ' BalanceCheck set by the query.
        Dim energies As New System.Collections.Specialized.StringCollection()
        With energies
            .AddRange({"Heating", "Cooling", "HotWater", "ElecAppl"})
        End With
        Dim totals As New Dictionary(Of String, Double)
        For Each scn As dsCarbonMixerdb.tblSiteRow In dsInput.tblSite.Rows
            For Each energy As String In energies
                ' For each site, sums Annual per energy type. A DBNull result from no matching
                ' rows becomes 0.
                Dim sum As Object = tbl.Compute("sum([Annual])",
                                                "[EnergyType]='" & energy & "' AND [siteID]=" & CStr(scn.SiteID))
                If sum.Equals(DBNull.Value) Then
                    sum = 0D
                End If
                ' Dictionary.Add throws on a repeated key, so totals has to be cleared at the end
                ' of each site.
                totals.Add(energy, CDbl(sum))
            Next
            For Each row As DataRow In tbl.Rows
                If CInt(row("SiteID")) = scn.SiteID Then
                    If energies.Contains(row("EnergyType").ToString) Then
                        Dim qty As Double = Math.Abs(totals(row("EnergyType").ToString))
                        ' A row is flagged when its energy type nets to within 0.001 of zero for
                        ' its site. For example, 120 and -119.9995 give 0.0005, so True. All rows
                        ' of that type and site get the same flag.
                        row("BalanceCheck") = qty < 1.0 / 1000
                    End If
                End If
            Next
            totals.Clear()
        Next
    End Sub

End Class
