''' <summary>
''' Discover (airing today, advanced with genres, year, vote and lock), trailers and the add from the
''' discover page, against the movie database stand-in and its data file.
''' </summary>
<TestFixture>
Public Class DiscoverTests
    ''' <summary>
    ''' The JSON of the movie database data file, read again in each SetUp. Tests build their
    ''' expected ids from it, so their expectations follow the data file and not fixed lists.
    ''' </summary>
    Private movieDb As Newtonsoft.Json.Linq.JObject
    ''' <summary>
    ''' Counts the message boxes the timer has closed since the last reset. It is reset in SetUp,
    ''' and again inside a test just before the step whose message is being counted.
    ''' </summary>
    Private closedMessages As Integer
    ''' <summary>
    ''' WithEvents lets the Handles clause wire the Tick. A Windows Forms timer ticks on the UI
    ''' thread whenever messages are pumped, and a modal MsgBox pumps them, so a box that would
    ''' block the test still gets closed.
    ''' </summary>
    Private WithEvents messageCloser As New Timer With {.Interval = 200}

    <SetUp>
    Public Sub OpenDiscover()
        ' The data is re-read for each test, so whatever one test does to movieDb never reaches
        ' the next.
        movieDb = ReadStubData("moviedb.json")
        ' As Application.Run does for the program: its workers report back on this thread (NUnit
        ' gives each test the context it had before the first form).
        If Not TypeOf Threading.SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End If
        ' The main form is shown only when it is hidden, so later tests reuse the window an
        ' earlier test left open.
        If Not frm_main.Visible Then frm_main.Show()
        ' Waits until any drawing started by an earlier test has finished, so this test's first
        ' click reaches an idle worker.
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible And Not bWorker_drawDiscoverSeries.IsBusy), "the main window is free")
        ' Clicks only when discover is not already showing, so a window already on discover is not
        ' switched again.
        If Not frm_main.pnl_discoverMain.Visible Then frm_main.bt_topMenu_discover.PerformClick()
        ' The count is reset before the closer starts, so it covers only the test body.
        closedMessages = 0
        messageCloser.Start()
    End Sub

    <TearDown>
    Public Sub StopClosingMessages()
        ' Stopping here keeps this fixture's timer from closing, and so hiding, boxes that
        ' MainFormTests' own closer is meant to count.
        messageCloser.Stop()
    End Sub

    ''' <summary>Closes the program's message boxes (MsgBox) and counts them.</summary>
    Private Sub messageCloser_Tick(sender As Object, e As EventArgs) Handles messageCloser.Tick
        ' ToList takes a snapshot because closing a form changes Application.OpenForms. Any form
        ' whose type name contains "MessageBox" is closed.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' In a single-line If, both statements after the colon belong to Then, so only forms
            ' that are closed get counted.
            If f.GetType.Name.Contains("MessageBox") Then f.Close() : closedMessages += 1
        Next
    End Sub

    Private Shared Function ReadStubData(name As String) As Newtonsoft.Json.Linq.JObject
        ' Climbs four folders up from the test output directory to reach stubs\SO2017Stubs\data. A
        ' change in the output folder depth breaks this path.
        Dim file As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "stubs", "SO2017Stubs", "data", name)
        ' Dates stay text, as the stand-in reads them.
        Using reader As New Newtonsoft.Json.JsonTextReader(New StringReader(IO.File.ReadAllText(file))) With {.DateParseHandling = Newtonsoft.Json.DateParseHandling.None}
            ' JObject.Load needs the file to hold one JSON object at its top level.
            Return Newtonsoft.Json.Linq.JObject.Load(reader)
        End Using
    End Function

    Private Function SeriesIds(where As Func(Of Newtonsoft.Json.Linq.JToken, Boolean)) As List(Of String)
        ' Ids are turned into strings so they compare directly with the panels' Tag values.
        Return movieDb("series").Where(where).Select(Function(s) CStr(s("id"))).ToList()
    End Function

    Private Shared Function PanelIds() As List(Of String)
        ' Tests compare this list with EquivalentTo, so the order the panels were drawn in does
        ' not matter.
        Return discoverSeriesPanels.Select(Function(p) CStr(p.Tag)).ToList()
    End Function

    Private Shared Sub WaitForDiscover()
        ' Fails the test if the worker never finishes, rather than letting later asserts read a
        ' half-drawn list.
        Assert.That(WaitFor(Function() Not bWorker_drawDiscoverSeries.IsBusy And Not frm_main.panel_wait.Visible, 60), "discover finished")
    End Sub

    ''' <summary>Opens the advanced search from the discover menu, fills it in as a user and clicks search.</summary>
    Private Sub SearchAdvanced(genres As String(), year As String, vote As String, lock As Boolean)
        ' Held in a local so that the timer lambda and the assert after closing both refer to the
        ' same dialog instance.
        Dim dialog As frm_discoverAdvanced = frm_discoverAdvanced
        ' The dialog is modal (and Shown is raised only once a form): a timer fills it in once it is up.
        Using fill As New Timer With {.Interval = 100}
            ' Ticks do nothing until the dialog is up. The timer is stopped before filling, so a
            ' later tick cannot fill the dialog again while the search click runs.
            AddHandler fill.Tick, Sub()
                                      If Not dialog.Visible Then Return
                                      fill.Stop()
                                      ' Every genre gets set, so genres checked by an earlier
                                      ' search are unchecked. An empty array clears them all. Any
                                      ' control in flp_genres that is not a CheckBox makes the
                                      ' loop's cast fail.
                                      For Each genre As CheckBox In dialog.flp_genres.Controls
                                          genre.Checked = genres.Contains(genre.Text)
                                      Next
                                      dialog.cmb_year.SelectedItem = year
                                      dialog.cmb_voteAverage.SelectedItem = vote
                                      dialog.ckb_lockResults.Checked = lock
                                      ' The search click is what closes the dialog (checked
                                      ' below), and closing it lets the modal PerformClick
                                      ' underneath return.
                                      dialog.bt_search.PerformClick()
                                  End Sub
            ' The timer must start before the click, because PerformClick opens the dialog modally
            ' and does not return until it closes.
            fill.Start()
            frm_main.bt_discoverAdvanced.PerformClick()
        End Using
        Assert.That(dialog.Visible, Iz.False, "the advanced search closed")
        ' The search runs after the dialog closes, so drawing is awaited here.
        WaitForDiscover()
    End Sub

    <Test>
    Public Sub AiringTodayDrawsTheRunningSeriesOfTodaysWeekdayWithTheirPosters()
        ' Taken once, so all three date conditions use the same day even near midnight.
        Dim today As Date = Date.Today
        ' A series is expected when its air_days hold today's English weekday name (for example
        ' "Monday"), it first aired on or before today, and its last_air_date is absent or null
        ' (cast to Nothing) or falls on or after today.
        Dim expected = SeriesIds(Function(s) s("air_days").Values(Of String).Contains(today.DayOfWeek.ToString) AndAlso
                                     CType(s("first_air_date"), Date) <= today AndAlso
                                     (Not CType(s("last_air_date"), Date?).HasValue OrElse CType(s("last_air_date"), Date?).Value >= today))
        frm_main.bt_airingToday.PerformClick()
        WaitForDiscover()

        Assert.That(PanelIds(), Iz.EquivalentTo(expected))
        ' Counting the flow panel's controls as well shows that no panels from earlier searches
        ' are left.
        Assert.That(frm_main.flp_discoverMiddle.Controls.Count, Iz.EqualTo(expected.Count))
        For Each panel As Panel In discoverSeriesPanels
            ' Single throws if a panel's Tag matches no series, or more than one.
            Dim poster As String = CStr(movieDb("series").Single(Function(s) CStr(s("id")) = CStr(panel.Tag))("poster_path"))
            Dim banner As PictureBox = panel.Controls("discoverTv_pb_seriesBanner")
            ' The poster path from the data loses its leading slash. For example, "/abc.jpg" must
            ' appear as the images URL followed by "abc.jpg".
            Assert.That(banner.ImageLocation, Does.StartWith(Global.SO_2017_v4._4.My.MySettings.Default.movieDbImagesUrl).And.EndWith(poster.TrimStart("/"c)))
        Next
    End Sub

    <Test>
    Public Sub AdvancedSearchOffersTheGenresAndKeepsOnlySeriesMatchingGenreYearAndVote()
        ' The dialog keeps its controls after closing, so its genre boxes can still be read below.
        SearchAdvanced({"Drama"}, "2020", "7", True)

        ' The & operator turns each Tag into text. EqualTo compares in order, so the boxes must
        ' follow the order of the data file's genres.
        Dim genres = frm_discoverAdvanced.flp_genres.Controls.Cast(Of CheckBox).Select(Function(c) c.Tag & "=" & c.Text)
        Assert.That(genres, Iz.EqualTo(movieDb("genres").Select(Function(g) CStr(g("id")) & "=" & CStr(g("name")))))
        ' Year "2020" maps to a first air date on or after 1 Jan 2020, and vote "7" to
        ' vote_average of at least 7. A 2021 series rated 7.5 with genre id 18 is expected; a 2019
        ' one is not.
        Dim expected = SeriesIds(Function(s) s("genre_ids").Values(Of String).Contains("18") AndAlso
                                     CType(s("first_air_date"), Date) >= New Date(2020, 1, 1) AndAlso CDbl(s("vote_average")) >= 7)
        ' Without this guard, an empty result on both sides would pass the equivalence check with
        ' nothing tested.
        Assert.That(expected, Iz.Not.Empty)
        Assert.That(PanelIds(), Iz.EquivalentTo(expected))
    End Sub

    <Test>
    Public Sub LockedResultsStopAtTwentyAndUnlockedOnesTakeEveryPage()
        ' No genre, every year and vote 0 match all series, so only the lock can stop the list at
        ' 20. The data therefore needs more than 20 series.
        SearchAdvanced({}, "All", "0", True)
        Assert.That(discoverSeriesPanels.Count, Iz.EqualTo(20))

        SearchAdvanced({}, "All", "0", False)
        Assert.That(PanelIds(), Iz.EquivalentTo(SeriesIds(Function(s) True)), "all series, over two pages of 20")
    End Sub

    <Test>
    Public Sub ASearchThatFindsNothingOrFailsClearsTheEarlierResultsAndSaysSo()
        ' A search that finds results first, so the failing searches below have something to
        ' clear.
        SearchAdvanced({"Drama"}, "All", "0", False)
        closedMessages = 0

        ' With both genres checked, the test expects nothing found: no panels, an empty flow panel
        ' and exactly one message.
        SearchAdvanced({"Documentary", "Western"}, "All", "0", False)
        Assert.That(discoverSeriesPanels, Iz.Empty)
        Assert.That(frm_main.flp_discoverMiddle.Controls.Count, Iz.EqualTo(0))
        Assert.That(closedMessages, Iz.EqualTo(1), "the nothing-found message")

        SearchAdvanced({"Drama"}, "All", "0", False)
        closedMessages = 0
        ' The URL is changed through the settings indexer and restored in Finally, so an exception
        ' cannot leave later tests using the broken URL.
        Dim settings = Global.SO_2017_v4._4.My.MySettings.Default
        Dim movieDbUrl As String = settings.movieDbUrl
        settings("movieDbUrl") = movieDbUrl & "/missing"
        Try
            frm_main.bt_airingToday.PerformClick()
            WaitForDiscover()
        Finally
            settings("movieDbUrl") = movieDbUrl
        End Try
        ' The results of the Drama search just before must be gone after the failed page.
        Assert.That(frm_main.flp_discoverMiddle.Controls.Count, Iz.EqualTo(0), "a failed page shows no earlier results")
        ' The failed request raises the same single message as a search that finds nothing.
        Assert.That(closedMessages, Iz.EqualTo(1), "the nothing-found message")
    End Sub

    <Test>
    Public Sub TrailerLinkListsTheSeriesYouTubeTrailers()
        ' The expected names are series 5001's videos whose site is YouTube and type is Trailer,
        ' kept in file order.
        Dim trailers = movieDb("series").Single(Function(s) CStr(s("id")) = "5001")("videos").
            Where(Function(v) CStr(v("site")) = "YouTube" And CStr(v("type")) = "Trailer").ToList()
        Try
            ' The handler is called directly with a new Label; the test relies on the series id
            ' coming from the sender's Tag.
            lb_trailer_Click(New Label With {.Tag = "5001"}, EventArgs.Empty)
            Assert.That(frm_trailers.Visible, Iz.True)
            Assert.That(frm_trailers.lb_trailers.Items, Iz.EqualTo(trailers.Select(Function(v) CStr(v("name")))))
        Finally
            ' Closed in Finally so the window does not stay open for later tests when an assert
            ' fails.
            frm_trailers.Close()
        End Try
    End Sub

    <Test>
    Public Sub AddLinkOpensTheSeriesSearchFilledInWithItsResults()
        ' The expected entry comes from the series data file. Single requires exactly one series
        ' with that name.
        Dim match = ReadStubData("seriesdb.json")("series").Single(Function(s) CStr(s("seriesName")) = "Harbor Lights")
        Try
            lb_addShow_Click(New Label With {.Tag = "Harbor Lights"}, EventArgs.Empty)
            Assert.That(form_addSeries.Visible, Iz.True)
            Assert.That(form_addSeries.tb_searchSerie.Text, Iz.EqualTo("Harbor Lights"))
            ' The entry has the form "name (firstAired) - network", built from the same series
            ' record.
            Assert.That(form_addSeries.lb_searchResults.Items, Has.Member("Harbor Lights (" & CStr(match("firstAired")) & ") - " & CStr(match("network"))))
        Finally
            form_addSeries.Close()
        End Try
    End Sub
End Class
