''' <summary>
''' Lists the followed series that checkRSSFeed found in the series feed; their details stand in
''' formMain.rtb_rss.
''' </summary>
Public Class formSeriesUpdated
End Class
