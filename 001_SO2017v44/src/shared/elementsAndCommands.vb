''' <summary>
''' Holds an element id with its optional download and run commands, as readElementsAndCommands
''' parses them, and the news feed settings that getRssNewsConfig fills.
''' </summary>
Class elementsAndCommands
    Public Property elementId As String
    Public Property elementValue As String
    Public Property commandDownload As String
    Public Property commandRun As String
End Class
Class rssNewsConfig
    Public Property followRss As Boolean
    Public Property showRssNotification As Boolean
    Public Property RssNameSpace As String
    Public Property RssNameSpaceLink As String
    Public Property elementsAndCommands As List(Of elementsAndCommands)
End Class
