''' <summary>
''' 4.2 later formMain as the user works it (start, filters, links, RSS settings); the shared 4.2
''' visuals are tested once, with 4.2 early, and what only 003 does in Later42Tests and UpdateTimerTests.
''' </summary>
<TestFixture>
Public Class MainForm42LaterTests
    Private savedConfig As String
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")

    <SetUp>
    Public Sub ThreeSeries()
        savedConfig = File.ReadAllText(configFile)
        ' Series 7301 to 7303 are set up, with 7302 the archived one, as the filter asserts show.
        ShowMainWithThreeSeries(7301)
    End Sub

    <TearDown>
    Public Sub PutConfigBack()
        File.WriteAllText(configFile, savedConfig)
    End Sub

    <Test>
    Public Sub StartsThemedWithTheSeriesThatAreNotArchived()
        ' Restarting goes through the start path again: the list drawn at start leaves archived
        ' series out.
        RestartMain()
        Assert.That(formMain.flp_seriesList.Controls.Cast(Of Control).Select(Function(c) c.Tag.ToString), Iz.EqualTo({"7301", "7303"}))
        Assert.That(leftSideNormalColor.ToArgb, Iz.EqualTo(CInt(readLineTextFile(themePath, 1))))
        Assert.That(formMain.BackColor, Iz.EqualTo(leftSideNormalColor))
    End Sub

    <Test>
    Public Sub FiltersShowArchivedToSeeAllAndTheNameFilterKeepsTheType()
        ' The second click comes while the archive list is still drawing and is dropped, so only
        ' 7302 is listed.
        Click(formMain.bt_archive) : Click(formMain.bt_allSeries)
        Assert.That(WaitFor(Function() Not formMain.panel_wait.Visible) AndAlso ListedIds.SequenceEqual({"7302"}), "a second filter while the list is drawn is left out")
        Assert.That(ShownTags(formMain.bt_archive), Iz.EqualTo({"7302"}))
        Assert.That(ShownTags(formMain.bt_toSee), Iz.EqualTo({"7301"}))
        Assert.That(ShownTags(formMain.bt_allSeries), Iz.EqualTo({"7301", "7303"}))
        ' "ALP" finds 7301 whatever the case, within the non-archived series shown by the last
        ' filter.
        formMain.tb_filter.Text = "ALP"
        Assert.That(ShownTags(formMain.bt_filter), Iz.EqualTo({"7301"}))
        ' Switching to archive first makes the name filter search only archived series, where
        ' "beta" finds 7302.
        ShownTags(formMain.bt_archive)
        formMain.tb_filter.Text = "beta"
        Assert.That(ShownTags(formMain.bt_filter), Iz.EqualTo({"7302"}), "the name filter stays on archived series")
    End Sub

    <Test>
    Public Sub ExpandShowsTheRightSideAndKeepsItInTheConfigAndOnTopToggles()
        writeLineTextFile(fileConfig, 25, "false")
        loadTheme()
        Dim narrow As Integer = formMain.Width
        Click(formMain.button_expandRightSide)
        Assert.That(expanded, Iz.EqualTo("true"))
        Assert.That(readLineTextFile(fileConfig, 25), Iz.EqualTo("true"))
        ' The whole right side is shown when the client width reaches the right edge of
        ' flp_backMostRightside.
        Assert.That(formMain.flp_rightSide.Visible And formMain.ClientSize.Width = formMain.flp_backMostRightside.Right, "the whole right side is shown")
        Click(formMain.button_expandRightSide)
        Assert.That(readLineTextFile(fileConfig, 25), Iz.EqualTo("false"))
        Assert.That(formMain.flp_rightSide.Visible, Iz.False)
        Assert.That(formMain.Width, Iz.EqualTo(narrow), "the left side with its expand button fits")

        Click(formMain.button_onTop)
        Assert.That(formMain.TopMost, Iz.True)
        Click(formMain.button_onTop)
        Assert.That(formMain.TopMost, Iz.False)
    End Sub

    <Test>
    Public Sub EditedLinksAndChosenFolderAreSaved()
        SelectSerie("7301")
        AnswerDialog(Sub() Click(formMain.bt_editLink1), Sub(d) TypeAndAccept(d, "example.org/alpha"))
        AnswerDialog(Sub() Click(formMain.bt_editLink2), Sub(d) TypeAndAccept(d, "https://example.org/two"))
        loadSeriesArray()
        Assert.That(getSerie("7301").userLink1, Iz.EqualTo("http://example.org/alpha"))
        Assert.That(getSerie("7301").userLink2, Iz.EqualTo("https://example.org/two"))

        ' ChooseTopFolder picks the top folder of the dialog, which the check expects to be the
        ' desktop.
        AnswerDialog(Sub() Click(formMain.bt_editSeriePath), AddressOf ChooseTopFolder)
        loadSeriesArray()
        Assert.That(getSerie("7301").seriesPath, Iz.EqualTo(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)))
    End Sub

    <Test>
    Public Sub SeriesRssSettingsAreSavedAndNeedASelection()
        ' With no series selected, saving shows no dialog at all.
        Assert.That(AnswerDialog(Sub() Click(formMain.lbl_SaveSerieRSS), Sub(d) d.Close()), Iz.Null, "nothing is said with no series selected")

        SelectSerie("7301")
        ' Tab 1 holds the RSS settings; SaveRssSettingsOf fills and saves them for 7301.
        formMain.tab_seriesExpanded.SelectedIndex = 1
        SaveRssSettingsOf("7301")
        formMain.tab_seriesExpanded.SelectedIndex = 0
        formMain.tb_keywordsRss.Text = ""
        formMain.tab_seriesExpanded.SelectedIndex = 1
        ' Clearing the box on another tab and coming back shows "alpha;720p" again, so the tab
        ' refills it from the saved settings.
        Assert.That(formMain.tb_keywordsRss.Text, Iz.EqualTo("alpha;720p"))
    End Sub

End Class
