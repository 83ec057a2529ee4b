Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Xml


Module rss
    ''' <summary>
    ''' Series-feed matches. The list is only replaced after a successful download and parse, and
    ''' its size from the previous run decides whether the result window opens.
    ''' </summary>
    Public rssItemsList As New List(Of rssItem)
    ''' <summary>
    ''' Entries read from the general news feed by checkRSSFeedNews, cleared at the start of each
    ''' call.
    ''' </summary>
    Public rssNewsItemsList As New List(Of rssItem)
    ''' <summary>
    ''' News-feed entries whose category contains a fixed phrase, rebuilt by checkSORSSFeedNews.
    ''' </summary>
    Public rssSONews As New List(Of rssItem)

    ''' <summary>
    ''' Returns True only when every ';'-separated key occurs in identifierText and no non-empty
    ''' excluded key does, ignoring case. For example "show.s01e02.720p" with keys "show;720p" and
    ''' no-keys "1080p" passes, while no-keys "s01" rejects it.
    ''' </summary>
    Private Function verifyIdentifier(identifierText As String, listOfKeys As String, listOfNoKeys As String) As Boolean
        Dim VERIFIY As Boolean = False

        Dim arrayOfKeys As String() = listOfKeys.Split(";"c)
        For Each key As String In arrayOfKeys
            ' An empty key, from an empty list or a doubled ';', is contained in any string, so it
            ' never causes a rejection.
            If identifierText.ToLower.Contains(key.ToLower) Then
                VERIFIY = True
            Else
                VERIFIY = False
                Return False
            End If
        Next
        Dim arrayOfNoKeys As String() = listOfNoKeys.Split(";"c)

        For Each noKey As String In arrayOfNoKeys
            ' The noKey <> "" test is needed because an empty excluded key would be contained in
            ' every identifier, and Split always yields at least one entry.
            If identifierText.ToLower.Contains(noKey.ToLower) And noKey <> "" Then
                VERIFIY = False
                Return False
            Else
                VERIFIY = True
            End If
        Next

        ' Reached only after all keys matched and no excluded key hit; the last no-key pass leaves
        ' the flag True.
        Return VERIFIY
    End Function
    Friend Sub checkRSSFeed()
        ' Emptied first so the list window only shows matches from this run.
        formSeriesRss.lb_seriesRss.Items.Clear()

        Dim notifyRss As Boolean = False
        Dim seriesWithKeys As New List(Of serieConfig)


        ' Only series configured to follow the feed are checked against its items.
        For Each serie In seriesList
            Dim sc As serieConfig = getSerieConfig(serie.id)
            If sc.followRss = True Then
                seriesWithKeys.Add(sc)
            End If
        Next

        ' Taken before rssItemsList is replaced, so it holds the previous run's count for the
        ' notification test at the end.
        Dim numberOfNews As Byte = rssItemsList.Count

        If IsNothing(seriesWithKeys) = False Then
            Try
                ' The old temp copy is removed so the parse below reads only this download.
                If System.IO.File.Exists(Application.StartupPath & "\data\tempRSS.xml") Then
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\tempRSS.xml")
                End If
                Using client As New WebClient
                client.Headers.Add("User-Agent: Other")
                client.DownloadFile(readLineTextFile(fileConfig, 28), Application.StartupPath & "\data\tempRSS.xml")
                Dim xmlfile As New XmlDocument
                xmlfile.Load(Application.StartupPath & "\data\tempRSS.xml")


                Dim myNodeList As XmlNodeList = xmlfile.SelectNodes(readLineTextFile(fileConfig, 29))


                ' Cleared only once the download and load have succeeded, so a failed fetch leaves
                ' the previous matches in place.
                rssItemsList.Clear()

                For Each node As XmlNode In myNodeList

                    ' Each item is tested against every followed series, so one item matching two
                    ' series produces two rssItem entries.
                    For Each s In seriesWithKeys

                        ' s.elementToMatch is an XPath relative to the item; items lacking it, and
                        ' series with no keywords, are skipped.
                        Dim elementToMatch As XmlNode = node.SelectSingleNode(s.elementToMatch)
                        If IsNothing(elementToMatch) = False And s.RssKeywords <> "" Then

                            ' The identifier is lowercased and spaces are stripped from all three
                            ' strings. Keyword "My Show" therefore matches the title "my show
                            ' S01", because they become "myshow" and "myshows01".
                            If verifyIdentifier(elementToMatch.InnerText.ToLower.Replace(" ", ""), s.RssKeywords.Replace(" ", ""), s.RssNotKeywords.Replace(" ", "")) Then
                                If s.showRssNotification = True Then notifyRss = True

                                Dim rssitem As New rssItem

                                rssitem.elementToMatchId = s.elementToMatch
                                rssitem.elementToMatchValue = elementToMatch.InnerText

                                'get subelements

                                For Each ess In s.elementsAndCommands

                                    Dim att As New elementsAndCommands
                                    Dim element As XmlNode

                                    ' A prefixed element id needs the series' prefix mapped to its
                                    ' namespace URI; without a manager SelectSingleNode cannot
                                    ' resolve the prefix.
                                    If ess.elementId.Contains(":") And s.RssNameSpace <> "" And s.RssNameSpaceLink <> "" Then
                                        Dim namespaceManager As New XmlNamespaceManager(xmlfile.NameTable)
                                        namespaceManager.AddNamespace(s.RssNameSpace, s.RssNameSpaceLink)
                                        element = node.SelectSingleNode(ess.elementId, namespaceManager)
                                    Else
                                        element = node.SelectSingleNode(ess.elementId)
                                    End If


                                    If IsNothing(element) = False Then

                                        att.elementId = ess.elementId
                                        att.elementValue = element.InnerText

                                        rssitem.subElements.Add(att)


                                        'dowload file needs commands
                                        If IsNothing(ess.commandDownload) = False And ess.commandDownload <> "" Then
                                            Try
                                                Using cliente As New WebClient
                                                cliente.DownloadFile(element.InnerText, ess.commandDownload)
                                                End Using
                                            Catch ex As Exception
                                                showError("Failed download file in Rss", ex)
                                            End Try

                                        End If

                                        'run process command
                                        If IsNothing(ess.commandRun) = False And ess.commandRun <> "" Then
                                            Try
                                                ' The literal "$value" opens the element's own text
                                                ' through startFeedLink; any other command is
                                                ' started as given, without the element value.
                                                If ess.commandRun = "$value" Then
                                                    startFeedLink(element.InnerText)
                                                Else
                                                    System.Diagnostics.Process.Start(ess.commandRun)
                                                End If

                                            Catch ex As Exception
                                                showError("Failed Run process from RSS: " & ess.commandRun, ex)
                                            End Try
                                        End If
                                    End If
                                Next

                                'add attributes to the item
                                If s.elementWithAttribute = True Then

                                    'get Itens
                                    Dim AttList As XmlAttributeCollection
                                    ' If the XPath finds no node, reading Attributes on Nothing
                                    ' throws, which is caught and treated as no attributes.
                                    Try
                                        AttList = node.SelectSingleNode(s.elementWithAttributeToMatch).Attributes
                                    Catch ex As Exception
                                        AttList = Nothing
                                    End Try

                                    If IsNothing(AttList) = False Then
                                        For Each ess In s.attributesAndCommands

                                            ' Every attribute on the node is compared with each
                                            ' configured attribute id. Each name match is stored
                                            ' and can trigger its own download or run command.
                                            For Each elem As XmlAttribute In AttList

                                                Dim Att As New attributesAndCommands

                                                If elem.Name = ess.attributeId Then
                                                    Att.attributeId = elem.Name
                                                    Att.attributeValue = elem.Value

                                                    rssitem.subAttributes.Add(Att)
                                                    ' An attribute match also turns on the notification
                                                    ' when the series asks for it.
                                                    If s.showRssNotification = True Then notifyRss = True


                                                    'dowload file needs commands
                                                    If IsNothing(ess.commandDownload) = False And ess.commandDownload <> "" Then
                                                        Try
                                                            Using cliente As New WebClient
                                                            cliente.DownloadFile(elem.Value, ess.commandDownload)
                                                            End Using
                                                        Catch ex As Exception
                                                            showError("Failed download file in Rss attri", ex)
                                                        End Try
                                                    End If

                                                    'run process command
                                                    If IsNothing(ess.commandRun) = False And ess.commandRun <> "" Then
                                                        Try
                                                            If ess.commandRun = "$value" Then
                                                                startFeedLink(elem.Value)
                                                            Else
                                                                System.Diagnostics.Process.Start(ess.commandRun)
                                                            End If

                                                        Catch ex As Exception
                                                            showError("Failed Run process from RSS attri: " & ess.commandRun, ex)
                                                        End Try
                                                    End If
                                                End If

                                            Next
                                        Next
                                    End If
                                End If
                                ' The item is kept even when none of its configured sub-elements
                                ' or attributes were found.
                                rssItemsList.Add(rssitem)
                            End If
                        End If
                    Next

                Next
                End Using
            Catch ex As Exception
                ' Any download, load or XPath failure ends processing of the whole feed; items
                ' added before the failure stay in rssItemsList.
                showError("Failed to connect to RSS feed", ex)
            End Try
        End If



        ' The window opens when notifications were requested and the count grew (3 before, 5 now).
        ' It also opens on the first non-empty result after an empty one (0 before, 2 now), even
        ' without the notification flag.
        If (notifyRss AndAlso numberOfNews < rssItemsList.Count) Or (numberOfNews = 0 AndAlso rssItemsList.Count <> 0) Then
            frm_main.showWindow("rss")
            frm_main.rtb_rssSeries.Clear()
            For Each l In rssItemsList

                ' Each item is written as "id: value" lines for the matched element, its
                ' sub-elements and its attributes, followed by a separator.
                frm_main.rtb_rssSeries.Text = frm_main.rtb_rssSeries.Text & l.elementToMatchId & ": " & l.elementToMatchValue & vbCrLf

                For Each i2 In l.subElements
                    frm_main.rtb_rssSeries.Text = frm_main.rtb_rssSeries.Text & i2.elementId & ": " & i2.elementValue & vbCrLf
                Next
                If IsNothing(l.subAttributes) = False And l.subAttributes.Count <> 0 Then
                    For Each att In l.subAttributes
                        frm_main.rtb_rssSeries.Text = frm_main.rtb_rssSeries.Text & att.attributeId & ": " & att.attributeValue & vbCrLf
                    Next
                End If
                frm_main.rtb_rssSeries.Text = frm_main.rtb_rssSeries.Text & "===================================" & vbCrLf
                formSeriesRss.lb_seriesRss.Items.Add(l.elementToMatchValue & " " & readLineTextFile(langPath, 63))
            Next

            formSeriesRss.Show()


        End If

    End Sub

    ''' <summary>
    ''' Downloads the general news feed and collects the configured elements of each item. It then
    ''' renders them all into an HTML page, returned as a StringBuilder for the caller to display.
    ''' </summary>
    Friend Function checkRSSFeedNews() As StringBuilder

        ' Cleared first, so a failed fetch or a missing news config still returns a page, just
        ' with an empty body.
        rssNewsItemsList.Clear()

        Dim rssNews As rssNewsConfig = getRssNewsConfig()

        If IsNothing(rssNews) = False Then
            Try
                If System.IO.File.Exists(Application.StartupPath & "\data\tempNewsRSS.xml") Then
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\tempNewsRSS.xml")
                End If
                Using client As New WebClient
                client.DownloadFile(readLineTextFile(fileConfig, 32), Application.StartupPath & "\data\tempNewsRSS.xml")
                Dim xmlfile As New XmlDocument
                xmlfile.Load(Application.StartupPath & "\data\tempNewsRSS.xml")


                Dim myNodeList As XmlNodeList = xmlfile.SelectNodes(readLineTextFile(fileConfig, 35))

                For Each node As XmlNode In myNodeList

                    ' One rssItem per feed node, holding whichever configured elements that node
                    ' has.
                    Dim rssitem As New rssItem

                    For Each ess In rssNews.elementsAndCommands


                        Dim att As New elementsAndCommands
                        Dim element As XmlNode

                        If ess.elementId.Contains(":") And rssNews.RssNameSpace <> "" And rssNews.RssNameSpaceLink <> "" Then
                            Dim namespaceManager As New XmlNamespaceManager(xmlfile.NameTable)
                            namespaceManager.AddNamespace(rssNews.RssNameSpace, rssNews.RssNameSpaceLink)
                            element = node.SelectSingleNode(ess.elementId, namespaceManager)
                        Else
                            element = node.SelectSingleNode(ess.elementId)
                        End If

                        If IsNothing(element) = False Then
                            att.elementId = ess.elementId
                            att.elementValue = element.InnerText


                            rssitem.subElements.Add(att)

                            ' rssItem does not override Equals, so this compares references. It
                            ' keeps a node's item from being added once per found element, and
                            ' items from different nodes are never treated as duplicates.
                            Dim jaExiste As Boolean = False
                            For Each n In rssNewsItemsList
                                If n.Equals(rssitem) Then
                                    jaExiste = True
                                End If
                            Next
                            If jaExiste = False Then rssNewsItemsList.Add(rssitem)

                        End If
                    Next

                Next
                End Using
            Catch ex As Exception
                showError("Failed get News Feed: ", ex)
            End Try
        End If
        Dim s As New StringBuilder
        s.Append("  <!DOCTYPE html> 
                            <html> 
                                <head> ")
        If readLineTextFile(fileConfig, 43) Then s.Append(" <style> img { width: " & readLineTextFile(fileConfig, 41) & "%; height:" & readLineTextFile(fileConfig, 42) & "%; } image { width:" & readLineTextFile(fileConfig, 41) & "%; height:" & readLineTextFile(fileConfig, 42) & "%; } body { width:" & readLineTextFile(fileConfig, 39) & "%; height:" & readLineTextFile(fileConfig, 40) & "%; } </style>")
        ' IE=edge asks the embedded browser control to render with its newest document mode
        ' instead of a legacy one.
        s.Append(" <meta http-equiv=" & Chr(34) & "X-UA-Compatible" & Chr(34) & " content=" & Chr(34) & "IE=edge" & Chr(34) & " />
                            </head>
                            <body>")

        For Each i In rssNewsItemsList
            For Each ele In i.subElements
                ' Values carrying width="1" or height="1" have those changed to "0", so one-pixel
                ' images take no space. The stored elementValue is overwritten, not just the
                ' output.
                If ele.elementValue.Contains("width=" & Chr(34) & "1" & Chr(34)) Or ele.elementValue.Contains("height=" & Chr(34) & "1" & Chr(34)) Then
                    Dim substring As String = ele.elementValue.Replace("width=" & Chr(34) & "1" & Chr(34), "width=" & Chr(34) & "0" & Chr(34))
                    substring = substring.Replace("height=" & Chr(34) & "1" & Chr(34), "height=" & Chr(34) & "0" & Chr(34))
                    ele.elementValue = substring
                End If
                ' Only an element whose id is exactly "link" becomes a clickable anchor; other
                ' values, including any HTML they carry, are inserted as they are.
                If ele.elementId = "link" Then
                    s.Append("<p>" & ele.elementId & ": <a href=" & ele.elementValue & ">" & ele.elementValue & "</a></p>")
                Else
                    s.Append("<p>" & ele.elementId & ": " & ele.elementValue & "</p>")
                End If

            Next
            s.Append("<p> ===================================================== </p>")
        Next
        s.Append(" </body> </html>")
        Return s


    End Function

    ''' <summary>
    ''' Reads the news feed set in the settings and keeps in rssSONews the items whose category
    ''' contains a fixed phrase.
    ''' </summary>
    Friend Sub checkSORSSFeedNews()


        Dim tempSONews As New List(Of rssItem)
        rssSONews.Clear()
        Try
            If System.IO.File.Exists(Application.StartupPath & "\data\tempSONewsRSS.xml") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\tempSONewsRSS.xml")
            End If
            Using client As New WebClient
            client.DownloadFile(My.Settings.soNewsFeedUrl, Application.StartupPath & "\data\tempSONewsRSS.xml")
            Dim xmlfile As New XmlDocument
            xmlfile.Load(Application.StartupPath & "\data\tempSONewsRSS.xml")


            ' In the standard RSS 2.0 layout, each rss/channel/item is one post.
            Dim myNodeList As XmlNodeList = xmlfile.SelectNodes("rss/channel/item")

            For Each node As XmlNode In myNodeList
                Dim rssitem As New rssItem


                ' test if blog post
                Dim title As XmlNode = node.SelectSingleNode("title")
                Dim category As XmlNode = node.SelectSingleNode("category")

                ' Only items with both a title and a category are kept; the category is the first
                ' and only sub-element.
                If IsNothing(title) = False And IsNothing(category) = False Then
                    rssitem.elementToMatchValue = title.InnerText
                    Dim att As New elementsAndCommands
                    att.elementId = "category"
                    att.elementValue = category.InnerText

                    rssitem.subElements.Add(att)
                    tempSONews.Add(rssitem)
                End If

            Next
            End Using
        Catch ex As Exception
            showError("Failed get SO News Feed: ", ex)
        End Try

        ' Filtering runs outside the Try, so items parsed before a failure are still filtered.
        ' subElements(0) is the category added above, and the check ignores case.
        For Each i In tempSONews
            If i.subElements(0).elementValue.ToLower.Contains("series organizer") Then rssSONews.Add(i)
        Next

    End Sub
End Module
