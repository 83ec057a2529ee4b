Imports System.Net
Imports System.Xml
Imports System.IO
Module rss
    ''' <summary>
    ''' Accumulates every matched series feed item across calls; checkRSSFeed never clears it. It
    ''' therefore serves both as the history used to suppress repeat notifications and as the source
    ''' redrawn in full into the rss text box on each check.
    ''' </summary>
    Public rssItemsList As New List(Of rssItem)
    ''' <summary>
    ''' Holds the items of the news feed; checkRSSFeedNews clears it at the start of every run, so
    ''' it reflects only the latest download.
    ''' </summary>
    Public rssNewsItemsList As New List(Of rssItem)
    ''' <summary>
    ''' Returns True only when the text contains every semicolon-separated keyword and none of the
    ''' non-empty excluded words, using case-insensitive substring tests. Example: text
    ''' "showname1080p", keys "showname;1080p", excluded "720p" gives True; text "showname720p"
    ''' fails on "1080p" and returns False.
    ''' </summary>
    Private Function verifyIdentifier(identifierText As String, listOfKeys As String, listOfNoKeys As String) As Boolean
        Dim valido As Boolean = False
        ' The first keyword not found returns False at once, so this loop only ever sets valido to
        ' True.
        Dim ListKeys() As String = listOfKeys.Split(";")
        For Each ElementKey As String In ListKeys
            If identifierText.ToLower.Contains(ElementKey.ToLower) Then
                valido = True
            Else
                Return False
            End If
        Next
        Dim listNots() As String = listOfNoKeys.Split(";")
        For Each element As String In listNots
            ' The element <> "" test keeps empty pieces from Split, such as one left by a trailing
            ' semicolon, from excluding every item.
            If identifierText.ToLower.Contains(element.ToLower) And element <> "" Then
                Return False
            Else
                valido = True
            End If
        Next
        Return valido
    End Function
    ''' <summary>
    ''' Downloads the series feed and compares each item with the keyword settings of every followed
    ''' series. For each match it collects the configured values and runs their download or launch
    ''' commands, then records new matches in rssItemsList. Finally it redraws the rss text box and
    ''' shows the updated-series form when a notifying match was new.
    ''' </summary>
    Friend Sub checkRSSFeed()
        Dim notifyRss As Boolean = False
        Dim seriesWithKeys As New List(Of serieConfig)
        ' Only series whose config has followRss set take part; all others are never compared with
        ' the feed.
        For Each seriesItem As Serie In seriesList
            Dim config As serieConfig = getSerieConfig(seriesItem.id)
            If config.followRss = True Then
                seriesWithKeys.Add(config)
            End If
        Next
        If Not IsNothing(seriesWithKeys) Then
            Try

                ' Any earlier copy at the fixed path under data is removed before the new feed is
                ' downloaded there.
                If IO.File.Exists(Application.StartupPath & "\data\tempRSS.xml") Then
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\tempRSS.xml")
                End If
                Using webClient As New Net.WebClient()
                    ' The feed address is read from a line of the config file. A download or parse
                    ' failure is caught by the outer handler, which skips all matching for this
                    ' call but still redraws the text box from the stored history.
                    webClient.DownloadFile(readLineTextFile(fileConfig, 28), Application.StartupPath & "\data\tempRSS.xml")
                End Using
                Dim rssXml As New XmlDocument()
                ' With XmlResolver set to Nothing, external resources referenced by the downloaded
                ' document, such as DTDs, are not fetched while loading.
                rssXml.XmlResolver = Nothing
                rssXml.Load(Application.StartupPath & "\data\tempRSS.xml")
                Dim rssNodes As XmlNodeList
                ' The XPath that selects one node per feed item also comes from the config file.
                rssNodes = rssXml.SelectNodes(readLineTextFile(fileConfig, 29))

                For Each rssNode As XmlNode In rssNodes
                    ' Every item is tested against every followed series, so one item can match
                    ' several series and be processed once per match.
                    For Each rssConfig In seriesWithKeys
                        Dim getElementNode As XmlNode = rssNode.SelectSingleNode(rssConfig.elementToMatch)
                        If Not IsNothing(getElementNode) And rssConfig.RssKeywords <> "" Then
                            ' Spaces are stripped from the node text and both keyword lists before
                            ' comparing. For example, a keyword "Show Name" matches feed text
                            ' "Show Name" or "showname".
                            If verifyIdentifier(getElementNode.InnerText.ToLower.Replace(" ", ""), rssConfig.RssKeywords.Replace(" ", ""), rssConfig.RssNotKeywords.Replace(" ", "")) Then
                                ' Saved so the notify flag can be restored below if this item
                                ' turns out to be already known.
                                Dim notifyRssBefore As Boolean = notifyRss
                                If rssConfig.showRssNotification = True Then
                                    notifyRss = True
                                End If
                                Dim rssItemElement As New rssItem
                                rssItemElement.elementToMatchId = rssConfig.elementToMatch
                                rssItemElement.elementToMatchValue = getElementNode.InnerText
                                For Each elementConfig In rssConfig.elementsAndCommands
                                    Dim subElement As New elementsAndCommands
                                    Dim xmlElement As XmlNode
                                    ' Ids with a prefix are resolved through a namespace manager
                                    ' built from the series settings, because XPath with an
                                    ' undeclared prefix throws. Without both namespace settings,
                                    ' the id is evaluated plainly.
                                    If elementConfig.elementId.Contains(":") And rssConfig.RssNameSpace <> "" And rssConfig.RssNameSpaceLink <> "" Then
                                        Dim namespaceRSS As New XmlNamespaceManager(rssXml.NameTable)
                                        namespaceRSS.AddNamespace(rssConfig.RssNameSpace, rssConfig.RssNameSpaceLink)
                                        xmlElement = rssNode.SelectSingleNode(elementConfig.elementId, namespaceRSS)
                                    Else
                                        xmlElement = rssNode.SelectSingleNode(elementConfig.elementId)
                                    End If
                                    If Not IsNothing(xmlElement) Then
                                        subElement.elementId = elementConfig.elementId
                                        subElement.elementValue = xmlElement.InnerText
                                        rssItemElement.subElements.Add(subElement)
                                        ' The element text is used as the download address and
                                        ' commandDownload as the local target path. A failure is
                                        ' only reported, and the remaining elements are still
                                        ' processed.
                                        If Not IsNothing(elementConfig.commandDownload) And elementConfig.commandDownload <> "" Then
                                            Try
                                                Using webClientDownload As New Net.WebClient()
                                                    webClientDownload.DownloadFile(xmlElement.InnerText, elementConfig.commandDownload)
                                                End Using
                                            Catch ex As Exception
                                                showError("FAiled download file in Rss", ex)
                                            End Try
                                        End If
                                        If Not IsNothing(elementConfig.commandRun) And elementConfig.commandRun <> "" Then
                                            Try
                                                ' The literal "$value" opens the element's own text
                                                ' through startFeedLink. Any other string is started
                                                ' as a process by itself, without the element text.
                                                If elementConfig.commandRun = "$value" Then
                                                    startFeedLink(xmlElement.InnerText)
                                                Else
                                                    Process.Start(elementConfig.commandRun)
                                                End If
                                            Catch ex As Exception
                                                showError("Failed Run process from RSS: " & elementConfig.commandRun, ex)
                                            End Try
                                        End If

                                    End If
                                Next
                                ' Attributes come from the single node at
                                ' elementWithAttributeToMatch. If that path finds nothing, reading
                                ' Attributes throws, and the catch turns this into Nothing so the
                                ' attribute step is skipped.
                                If rssConfig.elementWithAttribute = True Then
                                    Dim getAttributeNode As XmlAttributeCollection
                                    Try
                                        getAttributeNode = rssNode.SelectSingleNode(rssConfig.elementWithAttributeToMatch).Attributes
                                    Catch ex As Exception
                                        getAttributeNode = Nothing
                                    End Try

                                    If Not IsNothing(getAttributeNode) Then
                                        ' For each configured attribute, every attribute of the
                                        ' node is compared by exact, case-sensitive name. A match
                                        ' is recorded, sets the notify flag when enabled, and runs
                                        ' its download or command the same way sub-elements do.
                                        For Each attributeTag In rssConfig.attributesAndCommands
                                            For Each elementAttri As XmlAttribute In getAttributeNode
                                                Dim attributeRss As New attributesAndCommands
                                                If elementAttri.Name = attributeTag.attributeId Then
                                                    attributeRss.attributeId = elementAttri.Name
                                                    attributeRss.attributeValue = elementAttri.Value
                                                    rssItemElement.subAttributes.Add(attributeRss)
                                                    If rssConfig.showRssNotification = True Then
                                                        notifyRss = True
                                                    End If
                                                    If Not IsNothing(attributeTag.commandDownload) And attributeTag.commandDownload <> "" Then
                                                        Try
                                                            Using webClientDownload As New Net.WebClient()
                                                                webClientDownload.DownloadFile(elementAttri.Value, attributeTag.commandDownload)
                                                            End Using
                                                        Catch ex As Exception
                                                            showError("FAiled download file in Rss attri", ex)
                                                        End Try
                                                    End If
                                                    If Not IsNothing(attributeTag.commandRun) And attributeTag.commandRun <> "" Then
                                                        Try
                                                            If attributeTag.commandRun = "$value" Then
                                                                startFeedLink(elementAttri.Value)
                                                            Else
                                                                Process.Start(attributeTag.commandRun)
                                                            End If
                                                        Catch ex As Exception
                                                            showError("Failed Run process from RSS attri: " & attributeTag.commandRun, ex)
                                                        End Try
                                                    End If
                                                End If
                                            Next
                                        Next

                                    End If

                                End If
                                ' Duplicates are judged only by the matched node's text, and only
                                ' after the commands above have already run, so those commands
                                ' fire again on every check for known items. A known item restores
                                ' notifyRss to its earlier value, so it raises no notification and
                                ' is not stored twice.
                                Dim alreadyExist As Boolean = False
                                For Each item As rssItem In rssItemsList
                                    If item.elementToMatchValue = rssItemElement.elementToMatchValue Then
                                        alreadyExist = True
                                        notifyRss = notifyRssBefore
                                    End If
                                Next
                                If alreadyExist = False Then
                                    ' A new notifying match switches the main form to tab index 2
                                    ' and adds the matched text, followed by a message from the
                                    ' language file, to the updated-series list.
                                    If rssConfig.showRssNotification = True Then
                                        formMain.tab_main.SelectTab(2)
                                        formSeriesUpdated.lb_seriesUpdated.Items.Add(rssItemElement.elementToMatchValue & " " & fileCommand.readLineTextFile(langPath, 63))
                                    End If
                                    rssItemsList.Add(rssItemElement)
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                showError("Failed to connect to RSS feed", ex)
            End Try
        End If
        ' The text box is rebuilt from the whole history on each call. Each item gets its match
        ' line, one line per sub-element, one per attribute, then a separator line.
        formMain.rtb_rss.Clear()
        For Each item As rssItem In rssItemsList
            formMain.rtb_rss.Text &= item.elementToMatchId & ": " & item.elementToMatchValue & vbNewLine
            For Each sub_item As elementsAndCommands In item.subElements
                formMain.rtb_rss.Text &= sub_item.elementId & ": " & sub_item.elementValue & vbNewLine
            Next
            If Not IsNothing(item.subAttributes) And item.subAttributes.Count <> 0 Then
                For Each atr_item As attributesAndCommands In item.subAttributes
                    formMain.rtb_rss.Text &= atr_item.attributeId & ": " & atr_item.attributeValue & vbNewLine
                Next
            End If
            formMain.rtb_rss.Text &= "===================================" & vbNewLine
        Next
        ' The form is shown at most once per check, however many new matches set the flag.
        If notifyRss = True Then
            formSeriesUpdated.Show()
        End If
    End Sub
    ''' <summary>
    ''' Downloads the news feed, collects each item's configured sub-elements into rssNewsItemsList,
    ''' and renders them as HTML in the news reader's browser. Unlike checkRSSFeed, there is no
    ''' keyword filter and no command execution.
    ''' </summary>
    Friend Sub checkRSSFeedNews()
        rssNewsItemsList.Clear()
        Dim notifyRss As Boolean = False
        Dim rssNews As rssNewsConfig = fileCommand.getRssNewsConfig
        If Not IsNothing(rssNews) Then
            Try

                ' Same fixed-path refresh as the series feed, but with its own file name and
                ' config lines, so the two checks do not overwrite each other.
                If IO.File.Exists(Application.StartupPath & "\data\tempNewsRSS.xml") Then
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\tempNewsRSS.xml")
                End If
                Using webClient As New Net.WebClient()
                    webClient.DownloadFile(readLineTextFile(fileConfig, 32), Application.StartupPath & "\data\tempNewsRSS.xml")
                End Using
                Dim rssXml As New XmlDocument()
                rssXml.XmlResolver = Nothing
                rssXml.Load(Application.StartupPath & "\data\tempNewsRSS.xml")
                Dim rssNodes As XmlNodeList
                rssNodes = rssXml.SelectNodes(readLineTextFile(fileConfig, 35))
                For Each rssNode As XmlNode In rssNodes
                    Dim rssItemElement As New rssItem
                    For Each elementConfig In rssNews.elementsAndCommands
                        Dim subElement As New elementsAndCommands
                        Dim xmlElement As XmlNode
                        ' Namespace handling mirrors checkRSSFeed, using the prefix and link from
                        ' the news config.
                        If elementConfig.elementId.Contains(":") And rssNews.RssNameSpace <> "" And rssNews.RssNameSpaceLink <> "" Then
                            Dim namespaceRSS As New XmlNamespaceManager(rssXml.NameTable)
                            namespaceRSS.AddNamespace(rssNews.RssNameSpace, rssNews.RssNameSpaceLink)
                            xmlElement = rssNode.SelectSingleNode(elementConfig.elementId, namespaceRSS)
                        Else
                            xmlElement = rssNode.SelectSingleNode(elementConfig.elementId)
                        End If
                        If Not IsNothing(xmlElement) Then
                            subElement.elementId = elementConfig.elementId
                            subElement.elementValue = xmlElement.InnerText
                            rssItemElement.subElements.Add(subElement)
                            ' The flag is set whenever any configured element is found and
                            ' notifications are enabled, so the reader opens on any check that
                            ' finds content.
                            If rssNews.showRssNotification = True Then
                                notifyRss = True
                            End If
                            ' rssItem does not override Equals, so this is a reference comparison.
                            ' The item is added when its first element is found, and later
                            ' elements of the same item are appended to the already-listed object
                            ' without adding it again.
                            Dim alreadyExist As Boolean = False
                            For Each item As rssItem In rssNewsItemsList
                                If item.Equals(rssItemElement) Then
                                    alreadyExist = True
                                End If
                            Next
                            If alreadyExist = False Then
                                rssNewsItemsList.Add(rssItemElement)
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                showError("Failed get News Feed: ", ex)
            End Try
        End If
        ' The reader is shown before its page is built; the markup is assigned at the end of this
        ' method.
        If notifyRss = True Then
            rssNewsReader.Show()
        End If
        Dim sb As New Text.StringBuilder
        ' When the config flag line is true, a style block sets image and body sizes as
        ' percentages read from the config file. The opening body tag is written only in that
        ' case, while the closing tag is always appended.
        If CBool(readLineTextFile(fileConfig, 43)) Then
            sb.Append("<style> img { width:" & readLineTextFile(fileConfig, 41) & "%; height:" & readLineTextFile(fileConfig, 42) & "%; } " _
          & "image { width:" & readLineTextFile(fileConfig, 41) & "%; height:" & readLineTextFile(fileConfig, 42) & "%; } " _
          & "body { width:" & readLineTextFile(fileConfig, 39) & "%; height:" & readLineTextFile(fileConfig, 40) & "%; } </style> <body> ")
        End If
        For Each item As rssItem In rssNewsItemsList
            For Each subItem As elementsAndCommands In item.subElements
                ' Any width="1" or height="1" in a value is rewritten to "0" before output. Values
                ' are inserted into the page as raw HTML, not escaped.
                If subItem.elementValue.Contains("width=""1""") Or subItem.elementValue.Contains("height=""1""") Then
                    Dim changeSize As String = subItem.elementValue.Replace("width=""1""", "width=""0""")
                    changeSize = changeSize.Replace("height=""1""", "height=""0""")
                    subItem.elementValue = changeSize
                End If
                sb.Append("<p>" & subItem.elementId & ": " & subItem.elementValue & "</p>")
            Next
            sb.Append("<p> ===================================================== </p>")
        Next
        sb.Append(" </body>")
        ' Assigning DocumentText replaces the whole page in the WebBrowser control with the built
        ' markup.
        rssNewsReader.wb_rssNewsReader.DocumentText = sb.ToString

    End Sub
End Module
''' <summary>
''' One matched feed item: the match path and text, plus the sub-elements and attributes collected
''' for it. Both lists are created with the object, so callers add to them without null checks.
''' </summary>
Class rssItem
    Public Property elementToMatchId As String
    Public Property elementToMatchValue As String
    Public Property subElements As New List(Of elementsAndCommands)
    Public Property attributeToMatchId
    Public Property atrributeToMatchValue
    Public Property subAttributes As New List(Of attributesAndCommands)
End Class
