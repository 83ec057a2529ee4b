''' <summary>
''' Lists the followed series that checkRSSFeed found in the series feed; their details stand in
''' frm_main.rtb_rssSeries.
''' </summary>
Public Class formSeriesRss
End Class
