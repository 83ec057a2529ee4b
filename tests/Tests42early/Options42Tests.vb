''' <summary>
''' The options of each 4.2 program (linked into Tests42later, as 002 and
''' 003 have their own formOptions), opened from formMain: saved to data\SO2017.cfg and applied to
''' formMain's timers, and the empty update time that the RSS save keeps out of the timer and the
''' next start must read.
''' </summary>
<TestFixture>
Public Class Options42Tests
    ''' <summary>
    ''' Holds the whole settings file as it was before the test, so TearDown can write back every
    ''' numbered line that a test changed.
    ''' </summary>
    Private savedConfig As String
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")
    ''' <summary>
    ''' Theme folder made only by OptionsAreSavedAndApplied; TearDown deletes it when present and
    ''' then reloads the theme, so later tests never run with it.
    ''' </summary>
    Private ReadOnly otherTheme As String = Path.Combine(Application.StartupPath, "data", "themes", "Other42")

    <SetUp>
    Public Sub OneSeries()
        ' The file is read before ResetSeries and ShowMain, so what TearDown restores is the
        ' config as it stood before this test.
        savedConfig = File.ReadAllText(configFile)
        ' Series 7251 is the one whose lastUpdated marks are checked after the override button.
        ResetSeries(MakeSerie("7251", "Options Alpha"))
        ShowMain()
    End Sub

    <TearDown>
    Public Sub PutConfigBack()
        File.WriteAllText(configFile, savedConfig)
        If Directory.Exists(otherTheme) Then Directory.Delete(otherTheme, True)
        loadTheme()
        ' The tests turn both RSS timers on; switching them off keeps them from ticking into later
        ' fixtures.
        formMain.tmr_rssGetFeed.Enabled = False
        formMain.tmr_rssGetFeedNews.Enabled = False
    End Sub

    <Test>
    Public Sub OptionsAreSavedAndApplied()
        Directory.CreateDirectory(otherTheme)
        ' A copy of the current theme.cfg gives the theme box a second valid theme to pick.
        File.Copy(themePath, Path.Combine(otherTheme, "theme.cfg"))
        writeLineTextFile(fileConfig, 26, "false")
        writeLineTextFile(fileConfig, 27, "false")
        writeLineTextFile(fileConfig, 31, "false")
        InOptions(Sub(o)
                      ' Choosing a theme shows a message; the second lambda closes it so the form
                      ' can go on.
                      AnswerDialog(Sub() o.cb_theme.SelectedItem = "Other42", Sub(m) m.Close())
                      o.ckb_seeUpdatedSeries.Checked = True
                      o.ckb_rssActive.Checked = True
                      o.tb_rssUrl.Text = "http://feeds.example.org/series"
                      o.tb_rssChannel.Text = "rss/channel/entry"
                      o.tb_rssUpdateTime.Text = "7"
                      AnswerDialog(Sub() Click(o.lbl_rssSaveSettings), Sub(m) m.Close())
                      o.ckb_rssNewsActive.Checked = True
                      o.tb_rssNewsUrl.Text = "http://feeds.example.org/news"
                      o.tb_rssNewsUpdateTime.Text = "9"
                      AnswerDialog(Sub() Click(o.lbl_rssNewsSaveSetting), Sub(m) m.Close())
                      AnswerDialog(Sub() Click(o.bt_overrideLastUpdate), Sub(m) m.Close())
                  End Sub)

        ' Config lines paired with expected values: 7 theme, 26 and 27 the first two checkboxes,
        ' 28 series URL, 29 channel path, 30 series minutes, 31 news active, 32 news URL, 33 news
        ' minutes.
        Assert.That({7, 26, 27, 28, 29, 30, 31, 32, 33}.Select(Function(n) readLineTextFile(fileConfig, n)), Iz.EqualTo(
            {"Other42", "true", "true", "http://feeds.example.org/series", "rss/channel/entry", "7", "true", "http://feeds.example.org/news", "9"}))
        ' Intervals are in milliseconds, minutes times 60000: 7 minutes gives 420000.
        Assert.That(formMain.tmr_rssGetFeed.Enabled And formMain.tmr_rssGetFeed.Interval = 7 * 60000, "the series feed timer runs every 7 minutes")
        Assert.That(formMain.tmr_rssGetFeedNews.Enabled And formMain.tmr_rssGetFeedNews.Interval = 9 * 60000, "the news timer runs every 9 minutes")
        ' Reloading from disk makes the check see what the override saved, not objects held in
        ' memory.
        loadSeriesArray()
        ' Joining both marks checks them in one assert: "1" & "1" gives "11".
        Assert.That(getSerie("7251").lastUpdated & getSerie("7251").episodes(5).lastUpdated, Iz.EqualTo("11"), "the next update fetches everything")
        loadTheme()
        Assert.That(themePath, Does.Contain("Other42"), "the chosen theme is the one loaded")
    End Sub

    <Test>
    Public Sub AnEmptyUpdateTimeLeavesTheRunningTimerAloneAndTheNextStartToo()
        writeLineTextFile(fileConfig, 27, "true")
        writeLineTextFile(fileConfig, 30, "5")
        formMain.tmr_rssGetFeed.Interval = 5 * 60000
        InOptions(Sub(o)
                      o.tb_rssUpdateTime.Text = ""
                      AnswerDialog(Sub() Click(o.lbl_rssSaveSettings), Sub(m) m.Close())
                  End Sub)
        Assert.That(readLineTextFile(fileConfig, 30), Iz.EqualTo(""))
        Assert.That(formMain.tmr_rssGetFeed.Interval, Iz.EqualTo(5 * 60000))

        writeLineTextFile(fileConfig, 31, "true")
        writeLineTextFile(fileConfig, 33, "")
        RestartMain()
        Assert.That(formMain.tmr_rssGetFeedNews.Enabled, "the start goes on to the news timer")
        ' 300000 ms is 5 minutes: with both lines empty, each timer keeps the interval it was
        ' given before the config is read.
        Assert.That(formMain.tmr_rssGetFeed.Interval = 300000 And formMain.tmr_rssGetFeedNews.Interval = 300000, "the designer's five minutes")
    End Sub

    <Test>
    Public Sub BadMinutesAreRefusedAtSaveAndAToggleKeepsTheInterval()
        writeLineTextFile(fileConfig, 27, "true") : writeLineTextFile(fileConfig, 30, "5")
        writeLineTextFile(fileConfig, 31, "true") : writeLineTextFile(fileConfig, 33, "10")
        ' Saved minutes and running intervals agree, giving a baseline that refused values must
        ' leave untouched.
        formMain.tmr_rssGetFeed.Interval = 5 * 60000 : formMain.tmr_rssGetFeedNews.Interval = 10 * 60000
        InOptions(Sub(o)
                      o.tb_rssUpdateTime.Text = "0"
                      o.tb_rssNewsUpdateTime.Text = "ten"
                      Assert.That(AnswerDialog(Sub() Click(o.lbl_rssSaveSettings), Sub(m) m.Close()) & AnswerDialog(Sub() Click(o.lbl_rssNewsSaveSetting), Sub(m) m.Close()),
                                  Does.Contain(readLineTextFile(langPath, 62) & ": 0").And.Contains(": ten").And.Not.Contains(readLineTextFile(langPath, 67)))
                      o.ckb_rssActive.Checked = False : o.ckb_rssNewsActive.Checked = False
                      o.ckb_rssActive.Checked = True : o.ckb_rssNewsActive.Checked = True
                  End Sub)
        Assert.That({30, 33}.Select(Function(n) readLineTextFile(fileConfig, n)), Iz.EqualTo({"5", "10"}), "nothing is saved")
        Assert.That(formMain.tmr_rssGetFeed.Interval = 5 * 60000 And formMain.tmr_rssGetFeedNews.Interval = 10 * 60000, "the timers keep their minutes")
        Assert.That(formMain.tmr_rssGetFeed.Enabled And formMain.tmr_rssGetFeedNews.Enabled, "and follow their boxes")
    End Sub
End Class
