''' <summary>
''' 4.2's series RSS and RSS news on the stand-in feeds that data\SO2017.cfg names;
''' 002's rss.vb is linked into 003, so it is tested here once.
''' </summary>
<TestFixture>
Public Class Rss42Tests
    Private savedConfig As String
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")

    <SetUp>
    Public Sub ShowMainWithNoRssItems()
        savedConfig = File.ReadAllText(configFile)
        ShowMain()
        ' The lists are cleared after ShowMain, so only items found by this test's clicks are
        ' counted.
        rssItemsList.Clear() : rssNewsItemsList.Clear()
        formSeriesUpdated.lb_seriesUpdated.Items.Clear()
    End Sub

    <TearDown>
    Public Sub PutConfigBack()
        ' ToList takes a copy first, because closing a form changes OpenForms while it is being
        ' walked.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is formSeriesUpdated OrElse TypeOf x Is rssNewsReader).ToList
            f.Close()
        Next
        File.WriteAllText(configFile, savedConfig)
        ' No series are left for the fixtures that follow.
        ResetSeries()
    End Sub

    <Test>
    Public Sub CheckNowListsTheNewMatchesOfFollowedSeriesOnce()
        ResetSeries(MakeSerie("7421", "The Quiet Orchard"), MakeSerie("7422", "Harbor Lights"))
        ' Per-series config lines as these tests use them: 1 follow RSS, 2 notify, 3 element to
        ' match, 4 keywords split by ";", 5 words that keep an item out, 6 elements shown in
        ' brackets; 7421 notifies and 7422 does not.
        File.WriteAllLines(getSerieConfig("7421").serieConfigFile, {"true", "true", "title", "quiet;orchard", "", "[link]", "true", "enclosure", "[url]", "", ""})
        File.WriteAllLines(getSerieConfig("7422").serieConfigFile, {"true", "false", "title", "harbor;lights", "origins", "", "false", "", "", "", ""})

        Click(formMain.lbl_checkRssNow)

        ' Matches are kept in feed order; the two Harbor Lights items come before the Quiet
        ' Orchard one.
        Assert.That(rssItemsList.Select(Function(i) i.elementToMatchValue), Iz.EqualTo({"Harbor Lights S02E05 720p", "Harbor Lights S02E05 1080p", "The Quiet Orchard S02E03 720p"}), "the not-keyword leaves the other series out")
        Assert.That(formSeriesUpdated.Visible, "the notification window is shown")
        Assert.That(formSeriesUpdated.lb_seriesUpdated.Items.Cast(Of String), Iz.EqualTo({"The Quiet Orchard S02E03 720p " & readLineTextFile(langPath, 63)}), "only the series with notification on is listed")
        ' Each element named in brackets is written to rtb_rss as "name: value".
        Assert.That(formMain.rtb_rss.Text, Does.Contain("title: The Quiet Orchard S02E03 720p").And.Contains("link: ").And.Contains("url: ").And.Contains("#the-quiet-orchard-s02e03-720p.torrent"))

        ' Hiding the window means a second check that showed it again would be caught by the
        ' assert below.
        formSeriesUpdated.Hide()
        Click(formMain.lbl_checkRssNow)
        ' Items already in rssItemsList are not added again, so the count stays at 3 and no new
        ' notification appears.
        Assert.That(rssItemsList.Count = 3 And formSeriesUpdated.lb_seriesUpdated.Items.Count = 1 And Not formSeriesUpdated.Visible, "a second check finds nothing new")
    End Sub

    <Test>
    Public Sub ANewMatchBeforeAKnownOneIsShown()
        ResetSeries(MakeSerie("7422", "Harbor Lights"), MakeSerie("7424", "Copper Valley"))
        ' The "1080p" keyword narrows 7422 to a single item, so the first check knows only the
        ' 1080p one.
        File.WriteAllLines(getSerieConfig("7422").serieConfigFile, {"true", "true", "title", "harbor;lights;1080p", "origins", "", "false", "", "", "", ""})
        File.WriteAllLines(getSerieConfig("7424").serieConfigFile, {"true", "false", "title", "copper;valley", "", "", "false", "", "", "", ""})
        Click(formMain.lbl_checkRssNow)
        Assert.That(formSeriesUpdated.lb_seriesUpdated.Items.Cast(Of String), Iz.EqualTo({"Harbor Lights S02E05 1080p " & readLineTextFile(langPath, 63)}), "a later series without notification is not listed")
        formSeriesUpdated.Hide()
        formSeriesUpdated.lb_seriesUpdated.Items.Clear()
        ' Dropping "1080p" lets the 720p item match too; it is new although the known 1080p item
        ' is still in the feed.
        writeLineTextFile(getSerieConfig("7422").serieConfigFile, 4, "harbor;lights")

        Click(formMain.lbl_checkRssNow)

        Assert.That(formSeriesUpdated.Visible, "the notification window is shown")
        Assert.That(formSeriesUpdated.lb_seriesUpdated.Items.Cast(Of String), Iz.EqualTo({"Harbor Lights S02E05 720p " & readLineTextFile(langPath, 63)}))
    End Sub

    <Test>
    Public Sub CheckNewsNowReadsTheConfiguredElementsOfEachItemInOrder()
        ' News config: 34 active, 35 item path, 36 and 37 a namespace prefix and its URI (Dublin
        ' Core), 38 the elements to read, in order.
        writeLineTextFile(configFile, 34, "true")
        writeLineTextFile(configFile, 35, "rss/channel/item")
        writeLineTextFile(configFile, 36, "dc")
        writeLineTextFile(configFile, 37, "http://purl.org/dc/elements/1.1/")
        writeLineTextFile(configFile, 38, "[dc:creator][title]")

        Click(formMain.lbl_checkRssNewsNow)

        Assert.That(rssNewsItemsList.Select(Function(i) String.Join("|", i.subElements.Select(Function(e) e.elementId & ": " & e.elementValue))), Iz.EqualTo({
            "dc:creator: Ana Marsh|title: Harbor Lights renewed for a third season",
            "dc:creator: Rui Costa|title: Starlight Couriers finale date announced",
            "dc:creator: Ana Marsh|title: Three new comedies join the autumn line-up"}))
        ' The page control takes the page but gives nothing back under Mono: only its showing is seen.
        Assert.That(rssNewsReader.Visible, "the news page is shown")
    End Sub
End Class
