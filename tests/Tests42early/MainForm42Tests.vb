''' <summary>
''' 4.2 early formMain as the user works it (start, filters, details, seasons and episodes, links,
''' RSS settings, colour picker), with the shared 4.2 visuals tested here once.
''' </summary>
<TestFixture>
Public Class MainForm42Tests
    ''' <summary>
    ''' Holds the config text read before each test, so that TearDown can write it back after any
    ''' test that changes it.
    ''' </summary>
    Private savedConfig As String
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")

    <SetUp>
    Public Sub ThreeSeries()
        ' This is read before ShowMainWithThreeSeries runs, so the saved text is the config as it
        ' stood before this test changed anything.
        savedConfig = File.ReadAllText(configFile)
        ' Saves series 7201 Alpha, 7202 Beta (archived) and 7203 Gamma (season 1 seen), then shows
        ' formMain with no filter.
        ShowMainWithThreeSeries(7201)
    End Sub

    <TearDown>
    Public Sub PutConfigBack()
        File.WriteAllText(configFile, savedConfig)
    End Sub

    <Test>
    Public Sub StartsThemedWithTheSeriesThatAreNotArchived()
        ' RestartMain closes the form and releases the last run's instance lock, so the start path
        ' runs again; the archived 7202 must not be listed.
        RestartMain()
        Assert.That(formMain.flp_seriesList.Controls.Cast(Of Control).Select(Function(c) c.Tag.ToString), Iz.EqualTo({"7201", "7203"}))
        Assert.That(formMain.panel_wait.Visible, Iz.False)
        Assert.That(leftSideNormalColor.ToArgb, Iz.EqualTo(CInt(readLineTextFile(themePath, 1))))
        Assert.That(formMain.BackColor, Iz.EqualTo(leftSideNormalColor))
    End Sub

    <Test>
    Public Sub FiltersShowArchivedToSeeAllAndByName()
        Assert.That(ShownTags(formMain.bt_archive), Iz.EqualTo({"7202"}))
        ' Gamma is left out of to-see because ShowMainWithThreeSeries marked its season-1 episodes
        ' viewed.
        Assert.That(ShownTags(formMain.bt_toSee), Iz.EqualTo({"7201"}), "a series with every aired episode seen has nothing to see")
        Assert.That(ShownTags(formMain.bt_allSeries), Iz.EqualTo({"7201", "7203"}))
        ' The second click comes without waiting for the first list, so the drawing worker is
        ' still busy; the expected result is the archive list alone.
        Click(formMain.bt_archive) : Click(formMain.bt_toSee)
        Assert.That(WaitFor(Function() Not formMain.panel_wait.Visible) AndAlso ListedIds.SequenceEqual({"7202"}), "a second filter while the list is drawn is left out")
        ' The mixed-case text checks that the name filter ignores case: only "Gamma Seen" matches.
        ' Gamma has nothing to see, so to-see is then empty.
        formMain.tb_filter.Text = "gAM"
        Assert.That(ShownTags(formMain.bt_allSeries), Iz.EqualTo({"7203"}))
        Assert.That(ShownTags(formMain.bt_toSee), Iz.Empty)
    End Sub

    <Test>
    Public Sub GoBackEmptiesSeasonsAndEpisodesAndRedrawsTheList()
        SelectSerie("7201")
        Click(formMain.flp_seasons.Controls("bt_season1"))
        ' Three episode rows are expected in season 1 of the made-up Alpha.
        Assert.That(formMain.flp_episodesList.Controls.Count, Iz.EqualTo(3))
        Click(formMain.flp_seasons.Controls("bt_goBack"))
        Assert.That(WaitFor(Function() Not formMain.panel_wait.Visible), "the list is drawn again")
        ' Going back must clear both the seasons panel and the episodes panel, and it must reset
        ' selectedSeason.
        Assert.That(formMain.flp_seasons.Controls.Count + formMain.flp_episodesList.Controls.Count, Iz.EqualTo(0))
        Assert.That(selectedSeason, Iz.EqualTo(""))
        Assert.That(formMain.flp_seriesList.Controls.Count, Iz.EqualTo(2))
    End Sub

    <Test>
    Public Sub ExpandShowsTheRightSideAndKeepsItInTheConfigAndOnTopToggles()
        writeLineTextFile(fileConfig, 25, "false")
        loadTheme()
        Dim narrow As Integer = formMain.Width
        Click(formMain.button_expandRightSide)
        Assert.That(expanded, Iz.EqualTo("true"))
        Assert.That(readLineTextFile(fileConfig, 25), Iz.EqualTo("true"))
        Assert.That(formMain.flp_rightSide.Visible, Iz.True)
        ' The client area must end exactly at flp_backMostRightside's right edge.
        Assert.That(formMain.ClientSize.Width, Iz.EqualTo(formMain.flp_backMostRightside.Right), "the whole right side fits")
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
    Public Sub SeriesPanelShowsDetailsSeasonsAndEpisodesAndTheSeenMarkIsSaved()
        SelectSerie("7201")
        Assert.That(selectedSerieId, Iz.EqualTo("7201"))
        Assert.That(formMain.rtb_serieDetails.Text, Does.Contain("Alpha"))
        Assert.That(formMain.flp_seasons.Controls.Cast(Of Control).Select(Function(c) c.Name), Iz.EqualTo({"bt_goBack", "bt_season1", "bt_season2"}))

        Click(formMain.flp_seasons.Controls("bt_season1"))
        Assert.That(selectedSeason, Iz.EqualTo("1"))
        Assert.That(formMain.flp_episodesList.Controls.Count, Iz.EqualTo(3))
        ' The second row is expected to be episode 2.
        Dim row As Control = formMain.flp_episodesList.Controls(1)
        Click(row)
        Assert.That(selectedEpisode, Iz.EqualTo("2"))
        Assert.That(formMain.rtb_episodeDetails.Text, Does.Contain("Alpha S1E2"))

        ' Clicking the check box flips it. loadSeriesArray rereads the saved data, so the
        ' assertions test what was written and not the state in memory.
        Click(row.Controls("cb_viewed"))
        loadSeriesArray()
        Assert.That(getEpisode("7201", "1", "2").viewed, Iz.EqualTo("true"))
        Assert.That(getEpisode("7201", "1", "3").viewed, Iz.EqualTo("false"))
    End Sub

    <Test>
    Public Sub EditedLinksAndChosenFolderAreSaved()
        SelectSerie("7201")
        AnswerDialog(Sub() Click(formMain.bt_editLink1), Sub(d) TypeAndAccept(d, "example.org/alpha"))
        AnswerDialog(Sub() Click(formMain.bt_editLink2), Sub(d) TypeAndAccept(d, "https://example.org/two"))
        loadSeriesArray()
        Assert.That(getSerie("7201").userLink1, Iz.EqualTo("http://example.org/alpha"))
        Assert.That(getSerie("7201").userLink2, Iz.EqualTo("https://example.org/two"))

        ' ChooseTopFolder picks the first tree node, which is expected to be the desktop folder.
        AnswerDialog(Sub() Click(formMain.bt_editSeriePath), AddressOf ChooseTopFolder)
        loadSeriesArray()
        Assert.That(getSerie("7201").seriesPath, Iz.EqualTo(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)))

        AnswerDialog(Sub() Click(formMain.bt_editLink1), Sub(d) TypeAndAccept(d, ""))
        loadSeriesArray()
        Assert.That(getSerie("7201").userLink1, Iz.EqualTo("http://example.org/alpha"), "an empty answer keeps the link")
    End Sub

    <Test>
    Public Sub SeriesRssSettingsAreSavedAndShownAgain()
        SelectSerie("7201")
        ' Tab 3 is the RSS page that SaveRssSettingsOf fills in.
        formMain.tab_seriesExpanded.SelectedIndex = 3
        SaveRssSettingsOf("7201")

        ' Leaving the RSS page and coming back should reload its fields from the series config, so
        ' the cleared keywords come back.
        formMain.tab_seriesExpanded.SelectedIndex = 0
        formMain.tb_keywordsRss.Text = ""
        formMain.tab_seriesExpanded.SelectedIndex = 3
        Assert.That(formMain.tb_keywordsRss.Text, Iz.EqualTo("alpha;720p"))
        Assert.That(formMain.rtb_elementsAndCommands.Text, Does.StartWith("[link;download>c:\dl]"))
    End Sub

    <Test>
    Public Sub SavedThemeColoursAreLoadedBack()
        ' The theme file is restored and reloaded in Finally, even when an assertion fails.
        Dim savedTheme As String = File.ReadAllText(themePath)
        Try
            Using picker As New formColorPicker
                picker.Show()
                picker.flp_leftSideNormalColor.BackColor = Color.FromArgb(255, 10, 20, 30)
                picker.flp_tab_button_textColor.BackColor = Color.FromArgb(255, 200, 100, 50)
                Click(picker.bt_saveTheme)
            End Using
            Assert.That(readLineTextFile(themePath, 1), Iz.EqualTo(Color.FromArgb(255, 10, 20, 30).ToArgb.ToString))
            Assert.That(readLineTextFile(themePath, 9), Iz.EqualTo(Color.FromArgb(255, 200, 100, 50).ToArgb.ToString))
            Assert.That(readLineTextFile(themePath, 2), Iz.EqualTo(flpFiltersNormalColor.ToArgb.ToString), "an unchanged colour is kept")
            loadTheme()
            Assert.That(leftSideNormalColor.ToArgb, Iz.EqualTo(Color.FromArgb(255, 10, 20, 30).ToArgb))
            Assert.That(tab_button_textColor.ToArgb, Iz.EqualTo(Color.FromArgb(255, 200, 100, 50).ToArgb))
            ' loadTheme also recolours formMain, not only the shared colour fields.
            Assert.That(formMain.BackColor.ToArgb, Iz.EqualTo(Color.FromArgb(255, 10, 20, 30).ToArgb))
        Finally
            File.WriteAllText(themePath, savedTheme)
            loadTheme()
        End Try
    End Sub
End Class
