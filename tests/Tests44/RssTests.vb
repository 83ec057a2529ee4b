''' <summary>
''' 4.4's series RSS, RSS news and program news on the stand-in feeds that data\SO2017.cfg and
''' My.Settings name, and the shared RSS forms (tested here once for the three programs).
''' </summary>
<TestFixture>
Public Class RssTests
    Private savedConfig As String
    ''' <summary>
    ''' data\SO2017.cfg, whose numbered lines the tests rewrite; PutConfigBack restores it.
    ''' </summary>
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")

    <SetUp>
    Public Sub ShowMainWithNoRssItems()
        ' Saved before any test edits it.
        savedConfig = File.ReadAllText(configFile)
        If Not frm_main.Visible Then frm_main.Show()
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible), "the main window is free")
        ' Starts on the series view, so asserts that the RSS view appears cannot pass on what an
        ' earlier test left.
        frm_main.showWindow("series")
        ' Empties the three item lists, so each test sees only its own results.
        rssItemsList.Clear() : rssNewsItemsList.Clear() : rssSONews.Clear()
    End Sub

    <TearDown>
    Public Sub PutConfigBack()
        ' Closes RSS forms left open (on a snapshot, since closing changes OpenForms) before the
        ' config is restored.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is formSeriesRss OrElse TypeOf x Is formRssNewsConfig OrElse TypeOf x Is formRssAdvanced).ToList
            f.Close()
        Next
        File.WriteAllText(configFile, savedConfig)
        ResetSeries()
    End Sub

    ''' <summary>Writes the series' RSS config file, one line a value as serieConfig lays it out.</summary>
    Private Sub SetSerieRss(id As String, ParamArray lines As String())
        File.WriteAllLines(getSerieConfig(id).serieConfigFile, lines)
    End Sub

    ''' <summary>Runs an action of the program that ends in a message box, and closes the box.</summary>
    Private Sub ClosingMessage(programAction As Action)
        ' Forms open before the action. The timer closes every visible form outside that set, not
        ' only message boxes.
        Dim known As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) Not known.Contains(x) AndAlso x.Visible).ToList
                                     f.Close()
                                 Next
                             End Sub
        tmr.Start()
        Try
            programAction()
        Finally
            ' Disposed in Finally, so ticks stop even when the action throws.
            tmr.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub RssButtonListsTheFollowedSeriesItemsWithTheirElementsAndAttributes()
        ResetSeries(MakeSerie("7401", "Harbor Lights"), MakeSerie("7402", "Copper Valley"))
        ' Keywords "harbor;lights" with exclusion "origins", a [link] sub-element, and [url] of
        ' the enclosure attribute.
        SetSerieRss("7401", "true", "true", "title", "harbor;lights", "origins", "[link]", "true", "enclosure", "[url]", "", "")

        frm_main.bt_topMenu_rss.PerformClick()

        Dim titles As String() = rssItemsList.Select(Function(i) i.elementToMatchValue).ToArray
        ' Both Harbor Lights items are expected, in feed order.
        Assert.That(titles, Iz.EqualTo({"Harbor Lights S02E05 720p", "Harbor Lights S02E05 1080p"}))
        Assert.That(titles, Has.None.Contains("Origins"), "the not-keyword leaves the other series out")
        Assert.That(rssItemsList(1).subElements.Single.elementValue, Does.EndWith("#harbor-lights-s02e05-1080p"))
        Assert.That(rssItemsList(1).subAttributes.Single.attributeValue, Does.EndWith("#harbor-lights-s02e05-1080p.torrent"))
        Assert.That(formSeriesRss.Visible And formSeriesRss.lb_seriesRss.Items.Count = 2, "the window lists both items")
        Assert.That(frm_main.pnl_rss.Visible, "the RSS view is shown")
        Assert.That(frm_main.rtb_rssSeries.Text, Does.Contain("title: Harbor Lights S02E05 720p").And.Contains("link: ").And.Contains("url: "))
    End Sub

    <Test>
    Public Sub AFollowedSeriesNotSetYetLeavesTheOthersMatchesListed()
        ResetSeries(MakeSerie("7401", "Harbor Lights"), MakeSerie("7402", "Copper Valley"))
        SetSerieRss("7401", "true", "false", "title", "harbor;lights;1080p", "", "", "false", "", "", "", "")
        selectedSerieId = "7402"
        ' Ticking follow for Copper Valley through its config form (disposed unshown) leaves it
        ' followed with no RSS lines set.
        Using config As New frm_serieConfig
            config.ckb_followRss.Checked = True
        End Using

        frm_main.bt_topMenu_rss.PerformClick()

        Assert.That(rssItemsList.Select(Function(i) i.elementToMatchValue), Iz.EqualTo({"Harbor Lights S02E05 1080p"}))
    End Sub

    <Test>
    Public Sub AFeedThatCannotBeReadIsLoggedAndShowsNothing()
        ResetSeries(MakeSerie("7401", "Harbor Lights"))
        SetSerieRss("7401", "true", "true", "title", "harbor;lights", "", "[link]", "false", "", "", "", "")
        writeLineTextFile(configFile, 28, readLineTextFile(configFile, 28) & "-missing")
        Dim errorLog As String = Path.Combine(Application.StartupPath, "data", "error.log")
        Dim logged As Integer = If(File.Exists(errorLog), File.ReadAllText(errorLog).Length, 0)

        frm_main.bt_topMenu_rss.PerformClick()

        Assert.That(rssItemsList, Iz.Empty)
        Assert.That(Application.OpenForms.OfType(Of formSeriesRss).Any(Function(f) f.Visible), Iz.False)
        Assert.That(File.ReadAllText(errorLog).Substring(logged), Does.Contain("Failed to connect to RSS feed"))
    End Sub

    <Test>
    Public Sub AValueToRunIsOpenedOnlyAsALink()
        Dim feed As String = Path.Combine(Path.GetTempPath(), "so2017-run-feed.xml")
        ' A local feed whose link and enclosure url both hold /bin/true.
        File.WriteAllText(feed, "<rss><channel><item><title>Harbor Lights S02E06</title><link>/bin/true</link><enclosure url=""/bin/true""/></item></channel></rss>")
        writeLineTextFile(configFile, 28, feed)
        ResetSeries(MakeSerie("7401", "Harbor Lights"))
        ' Both the link element and the url attribute carry a run>$value command.
        SetSerieRss("7401", "true", "false", "title", "harbor;lights", "", "[link;run>$value]", "true", "enclosure", "[url;run>$value]", "", "")
        Dim errorLog As String = Path.Combine(Application.StartupPath, "data", "error.log")
        Dim logged As Integer = If(File.Exists(errorLog), File.ReadAllText(errorLog).Length, 0)

        frm_main.bt_topMenu_rss.PerformClick()

        Assert.That(rssItemsList.Select(Function(i) i.elementToMatchValue), Iz.EqualTo({"Harbor Lights S02E06"}))
        ' The test expects each logged failure to name the literal "$value".
        Assert.That(File.ReadAllText(errorLog).Substring(logged), Does.Contain("Failed Run process from RSS: $value").And.Contains("Failed Run process from RSS attri: $value"))
    End Sub

    <Test>
    Public Sub NewsButtonShowsThePageOfTheConfiguredElementsOfEachItem()
        writeLineTextFile(configFile, 35, "rss/channel/item")
        writeLineTextFile(configFile, 36, "dc")
        writeLineTextFile(configFile, 37, "http://purl.org/dc/elements/1.1/")
        writeLineTextFile(configFile, 38, "[title][dc:creator][description]")

        frm_main.bt_topMenu_openRSSNews.PerformClick()
        Assert.That(frm_main.pnl_rss.Visible And rssNewsItemsList.Count = 3, "the RSS view is shown after the check")

        ' The page control takes the page but gives nothing back under Mono: the page is read from the check.
        Dim page As String = checkRSSFeedNews().ToString
        ' Every one of the three items shows its title as a "<p>title: …</p>" line.
        For Each title In {"Harbor Lights renewed for a third season", "Starlight Couriers finale date announced", "Three new comedies join the autumn line-up"}
            Assert.That(page, Does.Contain("<p>title: " & title & "</p>"))
        Next
        ' The namespaced creator element is shown under its prefixed name.
        Assert.That(page, Does.Contain("<p>dc:creator: Rui Costa</p>"))
        ' An image with a width of 1 must come out with width and height 0.
        Assert.That(page, Does.Contain("width=""0"" height=""0""").And.Not.Contains("width=""1"""), "a tracking pixel is hidden")
    End Sub

    <Test>
    Public Sub NewsTimerChecksTheFeedAndShowsTheViewOnlyWithNotificationOn()
        ' Timer.OnTick is protected. Invoking it runs the timer's handler once without waiting for
        ' its interval.
        Dim tick As Reflection.MethodInfo = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        writeLineTextFile(configFile, 34, "false")
        tick.Invoke(frm_main.tmr_rssGetFeedNews, {EventArgs.Empty})
        Assert.That(rssNewsItemsList.Count = 3 And Not frm_main.pnl_rss.Visible, "checked, with the view left hidden")

        writeLineTextFile(configFile, 34, "true")
        tick.Invoke(frm_main.tmr_rssGetFeedNews, {EventArgs.Empty})
        Assert.That(frm_main.pnl_rss.Visible, "the RSS view is shown")
    End Sub

    <Test>
    Public Sub ProgramNewsButtonListsOnlyThePostsOfTheProgramsCategory()
        frm_main.bt_bottom_soNews.PerformClick()

        ' Only the two posts of the program's category are kept, in feed order.
        Assert.That(rssSONews.Select(Function(i) i.elementToMatchValue), Iz.EqualTo({"Version 4.4.1 brings the discover page", "Themes can now be shared"}))
        Assert.That(frm_main.rtb_soNews.Text, Does.Contain("Themes can now be shared").And.Not.Contains("hiking").And.Not.Contains("no category"))
    End Sub

    <Test>
    Public Sub NewsConfigSaveKeepsTheFieldsThatTheNewsCheckReads()
        formRssNewsConfig.Show()
        formRssNewsConfig.ckb_showRssNotification.Checked = False
        formRssNewsConfig.tb_rssChannel.Text = "/rss/channel/item"
        formRssNewsConfig.tb_rssNameSpace.Text = "dc"
        formRssNewsConfig.tb_rssNameSpaceLink.Text = "http://purl.org/dc/elements/1.1/"
        ' The elements are separated by a bare line feed.
        formRssNewsConfig.rtb_elementsAndCommands.Text = "[title]" & vbLf & "[dc:creator]"

        ' Saving ends in a message box, which ClosingMessage closes.
        ClosingMessage(Sub() formRssNewsConfig.bt_rssNewsSave.PerformClick())

        Dim config As rssNewsConfig = getRssNewsConfig()
        ' The saved text is read back as two element ids, in order.
        Assert.That(config.elementsAndCommands.Select(Function(e) e.elementId), Iz.EqualTo({"title", "dc:creator"}))
        Assert.That(config.RssNameSpace & " " & config.RssNameSpaceLink, Iz.EqualTo("dc http://purl.org/dc/elements/1.1/"))
        Assert.That(config.showRssNotification, Iz.False)
        ' The channel path is kept with its leading slash.
        Assert.That(readLineTextFile(configFile, 35), Iz.EqualTo("/rss/channel/item"))
    End Sub

    <Test>
    Public Sub AdvancedAutoFillAndUpdateAllMatchEverySeriesByTheWordsOfItsName()
        ResetSeries(MakeSerie("7403", "The Quiet Orchard"), MakeSerie("7404", "Copper Valley (2019)"))
        formRssAdvanced.Show()

        ' Both buttons are clicked in this order, and each ends in a message box.
        ClosingMessage(Sub() formRssAdvanced.Button1.PerformClick())
        ClosingMessage(Sub() formRssAdvanced.Button2.PerformClick())

        ' Each word of the name is followed by ";".
        Assert.That(readLineTextFile(getSerieConfig("7403").serieConfigFile, 4), Iz.EqualTo("The;Quiet;Orchard;"))
        Assert.That(readLineTextFile(getSerieConfig("7404").serieConfigFile, 4), Iz.EqualTo("Copper;Valley;"), "the bracketed year is left out")
        frm_main.bt_topMenu_rss.PerformClick()
        Assert.That(rssItemsList.Select(Function(i) i.elementToMatchValue), Iz.EqualTo({"The Quiet Orchard S02E03 720p", "Copper Valley S01E08 720p"}))
        ' The first item's sub-elements come back as link then description.
        Assert.That(rssItemsList(0).subElements.Select(Function(e) e.elementId), Iz.EqualTo({"link", "description"}))
    End Sub
End Class
