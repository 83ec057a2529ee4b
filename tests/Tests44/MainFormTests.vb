''' <summary>
''' frm_main as the program starts it and as the user works its series list: start, browse, seen,
''' unseen and next, filters, links, and errors with the test window.
''' </summary>
<TestFixture>
Public Class MainFormTests
    ''' <summary>
    ''' The error log beside the program. LogAddedBy and the test-window test read the text appended
    ''' to it.
    ''' </summary>
    Private ReadOnly errorLog As String = Path.Combine(Application.StartupPath, "data", "error.log")
    ''' <summary>
    ''' The config file's text as it was before the test, written back in TearDown because tests
    ''' rewrite its lines.
    ''' </summary>
    Private config As String
    ''' <summary>
    ''' Message boxes closed by messageCloser since SetUp reset it.
    ''' </summary>
    Private messages As Integer
    Private WithEvents messageCloser As New Timer With {.Interval = 200}

    <SetUp>
    Public Sub OpenWithThreeSeries()
        ' NUnit puts back the thread's synchronization context after each test: the program's workers
        ' need the one of the window's message loop to finish on its thread, as under Application.Run.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' Read before any test writes to the file.
        config = File.ReadAllText(Path.Combine(Application.StartupPath, "data", "SO2017.cfg"))
        Dim archived As Serie = MakeSerie("7102", "Beta Archived")
        ' Flags are the strings "true"/"false": SeenOnDisk below also compares viewed with "true".
        archived.arquived = "true"
        Dim allSeen As Serie = MakeSerie("7103", "Gamma")
        ' Only Gamma's season-1 episodes are marked seen; the to-see filter test expects that to
        ' leave Gamma out.
        For Each ep In allSeen.episodes.Where(Function(e) e.airedSeason = "1")
            ep.viewed = "true"
        Next
        ' The list then holds Alpha (plain), Beta (archived) and Gamma. Tests assume these exact
        ' three ids.
        ResetSeries(MakeSerie("7101", "Alpha"), archived, allSeen)
        If Not frm_main.Visible Then frm_main.Show()
        WaitDrawn()
        ' Clearing the filter text and showing all series undoes what a filter test may have left
        ' behind.
        frm_main.tb_filter.Text = ""
        frm_main.bt_allSeries.PerformClick()
        WaitDrawn()
        messages = 0
        ' Started after the reset, so only boxes raised by the test body are counted.
        messageCloser.Start()
    End Sub

    <TearDown>
    Public Sub PutBackTheConfig()
        messageCloser.Stop()
        ' The closer stops before the restore, so no late tick counts a box during TearDown.
        File.WriteAllText(Path.Combine(Application.StartupPath, "data", "SO2017.cfg"), config)
    End Sub

    ''' <summary>Closes the program's message boxes and counts them.</summary>
    Private Sub messageCloser_Tick(sender As Object, e As EventArgs) Handles messageCloser.Tick
        ' A snapshot, because closing forms changes OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name.Contains("MessageBox") Then
                messages += 1
                f.Close()
            End If
        Next
    End Sub

    Private Shared Sub WaitDrawn()
        ' The list counts as drawn only when the wait panel is hidden and neither the series nor
        ' the episodes worker is busy.
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible And Not bWorker_drawSeriesList.IsBusy And Not bWorker_drawEpisodesList.IsBusy), "the list is drawn")
    End Sub

    Private Shared Function Listed() As String()
        ' Returns the Tags in screen order. Tests compare them with EqualTo, so order (by name)
        ' matters.
        Return frm_main.flp_leftSide.Controls.Cast(Of Control).Select(Function(c) CStr(c.Tag)).ToArray()
    End Function

    ''' <summary>Clicks a control drawn by the program, which has no PerformClick (labels, panels, check boxes).</summary>
    Private Shared Sub Click(control As Control)
        ' Control.OnClick is protected, so reflection raises Click the way a user click would. No
        ' mouse events are raised.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Private Shared Function SeriesPanel(id As String) As Control
        ' Panels are named "panel_" & id. A missing one returns Nothing, and the caller's
        ' .Controls then throws.
        Return frm_main.flp_leftSide.Controls("panel_" & id)
    End Function

    ''' <summary>The episode rows after the season strip and the column titles.</summary>
    Private Shared Function EpisodeRows() As List(Of Control)
        Return frm_main.flp_leftSide.Controls.Cast(Of Control).Where(Function(c) c.Name.StartsWith("pnl_episodes")).ToList()
    End Function

    Private Shared Function SeenOnDisk(id As String) As Boolean()
        ' Reloads from disk first, so the flags show what the program saved, one per episode in
        ' stored order (S1E1–S1E3 then S2E1–S2E3 here).
        loadSeriesArray()
        Return getSerie(id).episodes.Select(Function(ep) ep.viewed = "true").ToArray()
    End Function

    Private Function LogAddedBy(action As Action) As String
        ' Size before the action. The returned text starts at that offset, so it is only what the
        ' action appended (or the whole file if none existed).
        Dim before As Long = If(File.Exists(errorLog), New FileInfo(errorLog).Length, 0)
        action()
        Return If(File.Exists(errorLog), File.ReadAllText(errorLog).Substring(CInt(before)), "")
    End Function

    <Test>
    Public Sub StartsThemedInTheConfiguredLanguageWithTheSeriesList()
        Dim cfg As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")
        Dim themeFile As String = Path.Combine(Application.StartupPath, "data", "themes", readLineTextFile(cfg, 7), "theme.cfg")
        Dim languageFile As String = Path.Combine(Application.StartupPath, "data", "lang", readLineTextFile(cfg, 1) & ".txt")
        ' The left menu colour must equal the ARGB integer on the theme file's first line.
        Assert.That(frm_main.flp_main_leftMenu.BackColor.ToArgb, Iz.EqualTo(CInt(readLineTextFile(themeFile, 1))))
        Assert.That(frm_main.bt_addSerie.Text, Iz.EqualTo(readLineTextFile(languageFile, 1)).And.Not.Empty)
        ' Beta is archived and so left out; Alpha comes before Gamma.
        Assert.That(Listed(), Iz.EqualTo({"7101", "7103"}), "one panel a series that is not archived, by name")
        ' Alpha's S1E1 is seen, so the label shows season " 01 " and episode " 02 - ".
        Assert.That(SeriesPanel("7101").Controls("lb_toSeeEp").Text, Does.Contain(" 01  ").And.Contains(" 02 - "), "Alpha's next episode to see is S01E02")
    End Sub

    <Test>
    Public Sub AStartAfterEmptyMinutesLinesKeepsTheTimersOwnIntervals()
        Dim cfg As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")
        writeLineTextFile(cfg, 30, "")
        writeLineTextFile(cfg, 31, "true")
        writeLineTextFile(cfg, 33, "")
        ' Closing disposes the default instance, so Show creates a new frm_main and runs its
        ' startup again.
        frm_main.Close()
        frm_main.Show()
        WaitDrawn()
        Assert.That(frm_main.tmr_rssGetFeedNews.Enabled, "the start goes on to the news timer")
        ' 300000 ms is 5 × 60 × 1000, the intervals the timers already had.
        Assert.That(frm_main.tmr_rssGetFeed.Interval = 300000 And frm_main.tmr_rssGetFeedNews.Interval = 300000, "the designer's five minutes")
    End Sub

    <Test>
    Public Sub EpisodesLinkOpensTheSeasonOfTheNextEpisodeToSeeAndARowShowsItsEpisode()
        ' Alpha's next episode to see is S01E02, so its link opens season 1.
        Click(SeriesPanel("7101").Controls("lb_episodes"))
        WaitDrawn()
        ' The season strip is the first control: a go-back button, then one button per season.
        Dim strip As Control = frm_main.flp_leftSide.Controls(0)
        Assert.That(strip.Controls.Cast(Of Control).Select(Function(c) c.Name), Iz.EqualTo({"bt_goBack", "bt_season1", "bt_season2"}))
        ' Control index 3 of a row holds the episode title, so tests depend on the order of a
        ' row's controls.
        Assert.That(EpisodeRows().Select(Function(r) r.Controls(3).Text), Iz.EqualTo({"Alpha S1E1", "Alpha S1E2", "Alpha S1E3"}))
        Assert.That(EpisodeRows().Select(Function(r) CType(r.Controls("cb_viewed"), CheckBox).Checked), Iz.EqualTo({True, False, False}))
        Assert.That(frm_main.rtb_serieDetails.Text, Does.Contain("Alpha").And.Contains("Alpha overview"))
        Assert.That(frm_main.lbl_actorName.Text, Does.StartWith("Actor of Alpha"))

        ' Clicking the title of the second row swaps the series details panel for the episode
        ' details panel.
        Click(EpisodeRows()(1).Controls(3))
        Assert.That(frm_main.pnl_episodeDetails.Visible And Not frm_main.pnl_serieDetails.Visible)
        Assert.That(frm_main.rtb_episodeDetails.Text, Does.Contain("Episode 2"))

        ' The old strip is kept in a variable to check below that drawing season 2 disposes it.
        ' WaitFor allows for the release coming later.
        CType(strip.Controls("bt_season2"), Button).PerformClick()
        WaitDrawn()
        Assert.That(WaitFor(Function() strip.IsDisposed), "the season strip that was replaced is released")
        Assert.That(EpisodeRows().Select(Function(r) r.Controls(3).Text), Iz.EqualTo({"Alpha S2E1", "Alpha S2E2", "Alpha S2E3"}))

        ' The new strip is again at index 0, and its go-back button returns to the series list.
        CType(frm_main.flp_leftSide.Controls(0).Controls("bt_goBack"), Button).PerformClick()
        WaitDrawn()
        Assert.That(Listed(), Iz.EqualTo({"7101", "7103"}))
    End Sub

    <Test>
    Public Sub TickingMarksUpToTheEpisodeUntickingFromItAndUpEpMarksTheNextOne()
        Click(SeriesPanel("7101").Controls("lb_episodes"))
        WaitDrawn()
        ' Ticking row 3 (S1E3) marks S1E1 to S1E3 on disk, and the rows are redrawn ticked.
        Click(EpisodeRows()(2).Controls("cb_viewed"))
        WaitDrawn()
        Assert.That(SeenOnDisk("7101"), Iz.EqualTo({True, True, True, False, False, False}))
        Assert.That(EpisodeRows().Select(Function(r) CType(r.Controls("cb_viewed"), CheckBox).Checked), Iz.EqualTo({True, True, True}), "the rows are redrawn")

        ' Unticking S1E2 unmarks it and everything after it, S1E3 included, so only S1E1 stays
        ' seen.
        Click(EpisodeRows()(1).Controls("cb_viewed"))
        WaitDrawn()
        Assert.That(SeenOnDisk("7101"), Iz.EqualTo({True, False, False, False, False, False}))

        frm_main.bt_allSeries.PerformClick()
        WaitDrawn()
        ' Each click marks the first unseen episode: first S1E2, then S1E3.
        Click(SeriesPanel("7101").Controls("lb_upEp"))
        WaitDrawn()
        Assert.That(SeenOnDisk("7101"), Iz.EqualTo({True, True, False, False, False, False}))
        Click(SeriesPanel("7101").Controls("lb_upEp"))
        WaitDrawn()
        Assert.That(SeenOnDisk("7101"), Iz.EqualTo({True, True, True, False, False, False}))
        Assert.That(SeriesPanel("7101").Controls("lb_toSeeEp").Text, Does.EndWith(": " & readLineTextFile(langPath, 7)), "nothing aired is left to see")
    End Sub

    <Test>
    Public Sub ABlankEpisodeNumberLetsTheOthersBeMarkedAndAListThatFailsFreesTheScreen()
        Dim alpha As Serie = getSerie("7101")
        ' The first episode's number is blanked, saved and reloaded, so the program draws from the
        ' changed data.
        alpha.episodes(0).airedEpisodeNumber = ""
        writeSerieToXml(alpha)
        loadSeriesArray()
        Click(SeriesPanel("7101").Controls("lb_episodes"))
        WaitDrawn()
        ' Ticking S1E2 still marks it and keeps S1E1; unticking then clears only S1E2.
        Click(EpisodeRows()(1).Controls("cb_viewed"))
        WaitDrawn()
        Assert.That(SeenOnDisk("7101"), Iz.EqualTo({True, True, False, False, False, False}))
        Click(EpisodeRows()(1).Controls("cb_viewed"))
        WaitDrawn()
        Assert.That(SeenOnDisk("7101"), Iz.EqualTo({True, False, False, False, False, False}))

        ' An id with no series. The screen is locked first, so WaitDrawn shows that the failing
        ' run unlocks it, and one error message is expected.
        selectedSerieId = "7199"
        frm_main.lockScreen()
        bWorker_drawEpisodesList.RunWorkerAsync()
        WaitDrawn()
        Assert.That(messages, Iz.EqualTo(1), "the error is shown")
    End Sub

    <Test>
    Public Sub FiltersShowArchivedByNameWithoutCaseAndOnlySeriesWithSomethingToSee()
        ' showWindow shows exactly one of the RSS, discover and series panels.
        frm_main.showWindow("discover")
        Assert.That({frm_main.pnl_rss.Visible, frm_main.pnl_discoverMain.Visible, frm_main.pnl_middleView.Visible}, Iz.EqualTo({False, True, False}))
        frm_main.showWindow("rss")
        Assert.That({frm_main.pnl_rss.Visible, frm_main.pnl_discoverMain.Visible, frm_main.pnl_middleView.Visible}, Iz.EqualTo({True, False, False}))

        frm_main.bt_archived.PerformClick()
        WaitDrawn()
        Assert.That({frm_main.pnl_rss.Visible, frm_main.pnl_discoverMain.Visible, frm_main.pnl_middleView.Visible}, Iz.EqualTo({False, False, True}), "a filter brings back the series view")
        Assert.That(Listed(), Iz.EqualTo({"7102"}))

        frm_main.bt_allSeries.PerformClick()
        WaitDrawn()
        ' "aLP" must match "Alpha" with case ignored.
        frm_main.tb_filter.Text = "aLP"
        frm_main.bt_filter.PerformClick()
        WaitDrawn()
        Assert.That(Listed(), Iz.EqualTo({"7101"}))

        frm_main.tb_filter.Text = ""
        ' To-see keeps only Alpha: Beta is archived and Gamma has nothing left.
        frm_main.bt_toSee.PerformClick()
        WaitDrawn()
        Assert.That(Listed(), Iz.EqualTo({"7101"}), "Gamma has seen all that aired, Beta is archived")
    End Sub

    <Test>
    Public Sub AnEmptyLinkIsLoggedAsNotValid()
        ' Clicking the panel selects Alpha before its empty first link is used.
        Click(SeriesPanel("7101"))
        Dim logged As String = LogAddedBy(Sub() frm_main.bt_link1.PerformClick())
        Assert.That(logged, Does.Contain("Link not valid!"))
        Assert.That(messages, Iz.EqualTo(0))
    End Sub

    <Test>
    Public Sub ShowErrorLogsEveryErrorAndShowsOnlyCodeZero()
        ' Code "999" is logged but raises no box; WaitFor with 1 must time out.
        Dim logged As String = LogAddedBy(Sub() showError("999", "quiet error"))
        Assert.That(logged, Does.Contain("Error: 999").And.Contains("quiet error"))
        Assert.That(WaitFor(Function() messages > 0, 1), Iz.False, "no message for 999")

        ' With code "0", the exception's type name and message reach the log, and exactly one box
        ' is shown.
        logged = LogAddedBy(Sub() showError("0", New InvalidOperationException("loud error")))
        Assert.That(logged, Does.Contain("Error: 0").And.Contains("loud error").And.Contains("InvalidOperationException"))
        Assert.That(messages, Iz.EqualTo(1))
    End Sub

    <Test>
    Public Sub ARightDoubleClickOnAboutOpensTheTestWindowWithTheLog()
        ' Logs an entry first, so the test window has known text to show when it opens.
        showError("999", "logged before")
        Dim shownAtOpen As String = Nothing, shownAfterLogButton As String = Nothing
        ' bt_options opens the options form modally, so this timer does the work while
        ' PerformClick is blocked. It stops itself before acting, so it runs only once.
        Dim driver As New Timer With {.Interval = 200}
        AddHandler driver.Tick,
            Sub()
                Dim options As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f Is formOptions)
                If IsNothing(options) Then Exit Sub
                driver.Stop()
                ' Find searches nested controls. Index 0 throws if the label is absent.
                Dim about As Control = options.Controls.Find("lbl_aboutSO", True)(0)
                ' OnMouseDoubleClick is protected: this raises a right-button, two-click event at
                ' (5, 5) on the label.
                GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                    Invoke(about, {New MouseEventArgs(MouseButtons.Right, 2, 5, 5, 0)})
                ' If the test window did not open, shownAtOpen stays Nothing and the assert below
                ' fails.
                Dim test As testd = Application.OpenForms.OfType(Of testd).FirstOrDefault()
                If Not IsNothing(test) Then
                    shownAtOpen = test.rtb_errorLog.Text
                    test.bt_testLogError.PerformClick()
                    shownAfterLogButton = test.rtb_errorLog.Text
                    test.Close()
                End If
                ' Closing options lets the blocked PerformClick return.
                options.Close()
            End Sub
        driver.Start()
        Try
            frm_main.bt_options.PerformClick()
        Finally
            driver.Dispose()
        End Try
        Assert.That(shownAtOpen, Iz.Not.Null, "the test window opened")
        ' Carriage returns are stripped because the file's line ends may differ from the
        ' RichTextBox text.
        Dim log As String = File.ReadAllText(errorLog).Replace(vbCr, "")
        Assert.That(log, Does.StartWith(shownAtOpen.Replace(vbCr, "")))
        Assert.That(shownAtOpen, Does.Contain("logged before"))
        ' After its log button, the window must show the whole log, the new "Test error" included.
        Assert.That(shownAfterLogButton.Replace(vbCr, ""), Iz.EqualTo(log).And.Contains("Test error"))
    End Sub
End Class
