''' <summary>
''' Builds a table with each energy object name used on sites.
''' </summary>
Public Class SelectProjectEnergyObjects
    Public Shared Function [from](ByRef dsIn As dsCarbonMixerdb) As DataTable
        ' Grouping collapses repeated names into one entry.
        Return (From seo In dsIn.tblSiteEnergyObjects
     Select seo.EnergyObjectName
     Group By EnergyObjectName Into Group).CopyToDataTable
    End Function

End Class
