' QrySummaryFixed.vb extracts the data elements which relate to single energy objects
'
Imports System.Linq
Imports System.Data

''' <summary>
''' Builds one row for each energy object placed at a site, with its fixed purchase, installation,
''' maintenance and CO2 figures scaled by quantity.
''' </summary>
Public Class QrySummaryFixed
    Inherits LinqQuery
    Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub
    ''' <summary>
    ''' The inner joins keep only site objects whose site and energy object both exist. The group
    ''' join with DefaultIfEmpty acts as a left join, so an object with no building info still
    ''' appears, with Overheating 0. Quantity 3 and CapitalCost 200 give Purchase 600.
    ''' </summary>
    Protected Overrides Sub runQuery()
        '
        ' This query joins with the site information
        Dim summaryFixed = From site In dsInput.tblSite _
        Join siteEO In dsInput.tblSiteEnergyObjects On site.SiteID Equals siteEO.SiteID _
        Join EO In dsInput.tblEnergyObjects On siteEO.EnergyObjectName Equals EO.EnergyObjectName _
        Group Join eBld In dsInput.tblObjectInfoBuilding On EO.EnergyObjectName Equals eBld.EnergyObjectName _
        Into moreInfo = Group _
        From eBld In moreInfo.DefaultIfEmpty() _
           Order By EO.EnergyObjectType _
        Select siteEO.SiteID, _
           site.SiteName, _
           MyEnergyObjectDesc = siteEO.Description, _
           siteEO.SiteEnergyObjectName, _
           siteEO.EnergyObjectName, _
           Purchase = ((siteEO.Quantity) * (EO.CapitalCost)), _
           Installation = ((siteEO.Quantity) * (EO.InstallationCost)), _
           CO2Capital = ((siteEO.Quantity) * (EO.CapitalCO2)), _
           MaintenanceCost = ((siteEO.Quantity) * (EO.AnnualCost)), _
           MaintenanceCO2 = ((siteEO.Quantity) * (EO.ServiceCO2)), _
           Overheating = If(eBld Is Nothing, 0.0R, (eBld.Overheating))

        ' Rows are ordered by EnergyObjectType only, so one site's rows need not be next to each
        ' other.
        Call Me.saveToDataset(summaryFixed, "qrySummaryFixed", "")
    End Sub
End Class
