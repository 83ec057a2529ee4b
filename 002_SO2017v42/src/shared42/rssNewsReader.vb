''' <summary>Shows the page of news that checkRSSFeedNews builds from the news feed.</summary>
Public Class rssNewsReader
End Class
