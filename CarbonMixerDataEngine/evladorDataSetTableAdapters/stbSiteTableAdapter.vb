Namespace evladorDataSetTableAdapters

    Partial Public Class stbSiteTableAdapter
    End Class
End Namespace
