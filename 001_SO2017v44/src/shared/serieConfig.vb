''' <summary>
''' A series' RSS settings, read by fileCommand.getSerieConfig from its config file. The file
''' layout, one value a line: 1 follow flag, 2 notification flag, 3 element to match, 4 keywords,
''' 5 not-keywords, 6 elements and commands, 7 attribute flag, 8 attribute to match, 9 attributes
''' and commands, 10 namespace, 11 namespace link.
''' </summary>
Class serieConfig
    Public Property serieConfigFile As String
    Public Property followRss As Boolean
    Public Property showRssNotification As Boolean
    Public Property elementToMatch As String
    Public Property RssKeywords As String
    Public Property RssNotKeywords As String
    Public Property elementsAndCommands As New List(Of elementsAndCommands)
    Public Property elementWithAttribute As Boolean
    Public Property elementWithAttributeToMatch As String
    Public Property attributesAndCommands As New List(Of attributesAndCommands)
    Public Property RssNameSpace As String
    Public Property RssNameSpaceLink As String
End Class

Class attributesAndCommands
    Public Property attributeId As String
    Public Property attributeValue As String
    Public Property commandDownload As String
    Public Property commandRun As String
End Class
