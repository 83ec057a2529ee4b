''' <summary>
''' 4.4's add, remove and update of a series, and what the three programs share of the series
''' database (apiCommand, form_addSeries, the token that 4.2 keeps fresh), against
''' the series database stand-in and its data file.
''' </summary>
<TestFixture>
Public Class SeriesDbTests
    ''' <summary>
    ''' Path of the JSON data file that the series database server reads; setup locates it and
    ''' teardown writes its original text back.
    ''' </summary>
    Private stubFile As String
    ''' <summary>
    ''' The data file's text as read at setup. StubData parses this text, not the current file, so
    ''' each ChangeStub starts again from the original data and a later change replaces an earlier
    ''' one instead of adding to it.
    ''' </summary>
    Private stubText As String
    ''' <summary>
    ''' Text of every message box the closer handled, in order. Setup clears it and the tests assert
    ''' on it.
    ''' </summary>
    Private messages As New List(Of String)
    ''' <summary>The button that answers the program's next message boxes; they are closed when empty.</summary>
    Private answer As String
    ''' <summary>
    ''' Polls for the program's message boxes every 200 ms so that a modal box never blocks a test.
    ''' WithEvents lets the Handles clause below wire its Tick.
    ''' </summary>
    Private WithEvents messageCloser As New Timer With {.Interval = 200}

    ''' <summary>
    ''' Order matters here: the data file is saved before anything changes it, the series folder is
    ''' emptied, and the box closer starts only once the main window is idle.
    ''' </summary>
    <SetUp>
    Public Sub OpenWithNoSeries()
        ' The program's workers report to the UI thread through the context that Application.Run gives.
        If Not TypeOf Threading.SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        End If
        ' Climbs four folders from the test output directory to the data folder of the Debug build
        ' of the server's project, so this path depends on that build layout.
        stubFile = Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "stubs", "SO2017Stubs", "bin", "Debug", "data", "seriesdb.json")
        stubText = File.ReadAllText(stubFile)
        ' With no arguments, ResetSeries leaves data\series empty and reloads the series array, so
        ' every test starts with no series.
        ResetSeries()
        If Not frm_main.Visible Then frm_main.Show()
        ' Waits up to the default 20 seconds for the wait panel to hide and the update worker to
        ' stop; a timeout fails setup.
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible And Not bWorker_updateDatabase.IsBusy), "the main window is free")
        messages.Clear()
        ' An empty answer matches no button, so each box is closed without a click until a test
        ' sets one.
        answer = ""
        messageCloser.Start()
    End Sub

    <TearDown>
    Public Sub PutBackTheStubData()
        ' Stopped first so that no tick records or answers a box between this test and the next
        ' setup.
        messageCloser.Stop()
        ' Restores the original JSON even when ChangeStub rewrote it, so the next test's server
        ' reads unchanged data.
        File.WriteAllText(stubFile, stubText)
        ' A test can leave the add form open on purpose, so it is closed here.
        If form_addSeries.Visible Then form_addSeries.Close()
    End Sub

    Private Sub messageCloser_Tick(sender As Object, e As EventArgs) Handles messageCloser.Tick
        ' ToList takes a snapshot, because closing a box or clicking its button changes OpenForms
        ' while the loop runs.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name.Contains("MessageBox")).ToList()
            Dim texts As List(Of Control) = AllControls(f).ToList()
            ' Mono's message box draws its text, which it keeps in msgbox_text.
            Dim text As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Each entry is the field's text, or empty when the field is absent, followed by every
            ' control's text joined by spaces. For that reason the asserts use Contains and never
            ' equality.
            messages.Add(If(IsNothing(text), "", CStr(text.GetValue(f))) & " " & String.Join(" ", texts.Select(Function(c) c.Text)))
            ' Mnemonic ampersands are removed before comparing, so a button shown as "&Yes"
            ' matches the answer "Yes".
            Dim bt As Button = texts.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
            ' When no button matches, the box is closed without a click.
            If IsNothing(bt) Then f.Close() Else bt.PerformClick()
        Next
    End Sub

    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        ' Depth first: each child comes before its own descendants. The parent itself is not
        ' included.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>The stand-in's series of this id, as its data file holds it now.</summary>
    Private Function StubSerie(data As Newtonsoft.Json.Linq.JObject, id As String) As Newtonsoft.Json.Linq.JObject
        ' Ids are compared as text. First throws when no series has the id.
        Return data("series").Cast(Of Newtonsoft.Json.Linq.JObject).First(Function(s) CStr(s("id")) = id)
    End Function

    ''' <summary>Changes the stand-in's data file, which it reads again on every call.</summary>
    Private Function ChangeStub(change As Action(Of Newtonsoft.Json.Linq.JObject)) As Newtonsoft.Json.Linq.JObject
        ' Starts from the data as read at setup, not from the file's current content.
        Dim data As Newtonsoft.Json.Linq.JObject = StubData()
        change(data)
        File.WriteAllText(stubFile, data.ToString())
        ' Returned so that the test can take its expected values from what the server now holds.
        Return data
    End Function

    ''' <summary>The stand-in's data as the test found it (dates kept as text).</summary>
    Private Function StubData() As Newtonsoft.Json.Linq.JObject
        ' DateParseHandling.None keeps dates as string values, so writing them back and comparing
        ' them with CStr give the saved text unchanged.
        Using reader As New Newtonsoft.Json.JsonTextReader(New StringReader(stubText)) With {.DateParseHandling = Newtonsoft.Json.DateParseHandling.None}
            Return Newtonsoft.Json.Linq.JObject.Load(reader)
        End Using
    End Function

    Private Shared Function XmlFile(id As String) As String
        Return Path.Combine(Application.StartupPath, "data", "series", id & ".xml")
    End Function

    Private Shared Function ErrorLog() As String
        Dim logFile As String = Path.Combine(Application.StartupPath, "data", "error.log")
        ' Returns empty when there is no log yet. Tests take its length before an action and look
        ' only at the text added after it.
        Return If(File.Exists(logFile), File.ReadAllText(logFile), "")
    End Function

    <Test>
    Public Sub AddSearchesByNameAndSavesThePickedSeries()
        Dim listed As New List(Of String)
        ' The main button's click does not return until the add form closes, so the form is driven
        ' from this timer, which ticks inside the form's message loop.
        Dim driver As New Timer With {.Interval = 200}
        AddHandler driver.Tick, Sub()
                                    ' Ticks that come before the form is shown do nothing.
                                    If Not form_addSeries.Visible Then Return
                                    ' Stopped before the work, because the add shows a message box
                                    ' whose loop would otherwise let this handler run again.
                                    driver.Stop()
                                    form_addSeries.tb_searchSerie.Text = "harbor"
                                    form_addSeries.bt_searchSerie.PerformClick()
                                    listed.AddRange(form_addSeries.lb_searchResults.Items.Cast(Of String))
                                    ' The prefix "Harbor Lights (" leaves out "Harbor Lights:
                                    ' Origins (". If the entry were absent, FindIndex would give
                                    ' -1 and clear the selection.
                                    form_addSeries.lb_searchResults.SelectedIndex = listed.FindIndex(Function(s) s.StartsWith("Harbor Lights ("))
                                    form_addSeries.bt_addSerie.PerformClick()
                                    ' Closing the form lets the main button's click return.
                                    If form_addSeries.Visible Then form_addSeries.Close()
                                End Sub
        driver.Start()
        frm_main.bt_addSerie.PerformClick()
        driver.Dispose()

        Assert.That(listed.Count, Iz.EqualTo(2), "both series named Harbor are found")
        Assert.That(listed, Has.Some.StartsWith("Harbor Lights: Origins ("))
        Assert.That(messages, Has.Some.Contains(readLineTextFile(langPath, 40)), "the user is told that it is added")
        ' The expected values come from the original data, since this test changes nothing on the
        ' server.
        Dim expected As Newtonsoft.Json.Linq.JObject = StubSerie(StubData(), "80101")
        Assert.That(File.Exists(XmlFile("80101")))
        ' The banner field is a relative path with forward slashes; it is converted to the
        ' platform separator and looked up under the series' id folder.
        Assert.That(File.Exists(Path.Combine(Application.StartupPath, "data", "series", "80101", CStr(expected("banner")).Replace("/", Path.DirectorySeparatorChar))), "the banner is in its folder")
        ' The list is redrawn in the background; each panel's Tag holds its series id.
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible And frm_main.flp_leftSide.Controls.Count = 1), "the list is drawn again")
        Assert.That(frm_main.flp_leftSide.Controls(0).Tag, Iz.EqualTo("80101"))
        ' Reloading from the XML files makes the checks read what was saved, not what is in
        ' memory.
        loadSeriesArray()
        Dim added As Serie = getSerie("80101")
        Assert.That(added.seriesName, Iz.EqualTo("Harbor Lights"))
        Assert.That(added.episodes.Select(Function(ep) ep.episodeName), Iz.EqualTo(expected("episodes").Select(Function(ep) CStr(ep("episodeName")))))
        Assert.That(added.actors.Select(Function(a) a.name), Iz.EqualTo(expected("actors").Select(Function(a) CStr(a("name")))))
    End Sub

    <Test>
    Public Sub RemoveAsksFirstThenDeletesTheFiles()
        ' Adds the series without the form, so this test only drives the removal.
        addSerie("80101")
        redrawSeriesList()
        Assert.That(WaitFor(Function() Not bWorker_drawSeriesList.IsBusy And Not frm_main.panel_wait.Visible), "the list is drawn")
        ' Calls the panel's click handler directly to select the series, as a click on the first
        ' panel would.
        seriesPanel_Click(frm_main.flp_leftSide.Controls(0), EventArgs.Empty)

        answer = "No"
        frm_main.bt_removeSerie.PerformClick()
        ' Single proves that exactly one box, the question with the series name, was shown for the
        ' No.
        Assert.That(messages.Single, Does.Contain(readLineTextFile(langPath, 41) & " Harbor Lights?"))
        Assert.That(File.Exists(XmlFile("80101")), "a No keeps the series")

        answer = "Yes"
        frm_main.bt_removeSerie.PerformClick()
        Assert.That(File.Exists(XmlFile("80101")), Iz.False)
        Assert.That(Directory.Exists(Path.Combine(Application.StartupPath, "data", "series", "80101")), Iz.False)
        ' getSerie gives Nothing once the series is gone from the array.
        Assert.That(getSerie("80101"), Iz.Null)
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible And frm_main.flp_leftSide.Controls.Count = 0), "the list is drawn without it")
        Assert.That(frm_main.pb_seriesDetailsBanner.Image Is Nothing And frm_main.bt_serieImdb.Text = "IMDB", "its details are gone")
    End Sub

    ''' <summary>
    ''' The update fetches a series that the database changed, and one whose last update the options
    ''' overrode ("1"), keeping what the user marked; a series that didn't change keeps what is saved.
    ''' </summary>
    <Test>
    Public Sub UpdateRewritesChangedSeriesAndKeepsSeenMarks()
        For Each id In {"80101", "80102", "80103"} : addSerie(id) : Next
        loadSeriesArray()
        Dim harbor As Serie = getSerie("80101")
        ' Marks the second episode as seen and saves it, so the test can check that the mark
        ' survives a fetch.
        Dim marked As Episode = harbor.episodes(1)
        marked.viewed = "true"
        writeSerieToXml(harbor)
        Dim orchard As Serie = getSerie("80102")
        ' Stored last update "1", with a local edit that a fetch would overwrite; the later assert
        ' expects the server's name and last update back.
        orchard.lastUpdated = "1"
        orchard.episodes(0).episodeName = "Edited here"
        writeSerieToXml(orchard)
        Dim couriers As Serie = getSerie("80103")
        ' Only an edit here, with the last update left as saved, so a surviving edit shows that
        ' this series was not fetched.
        couriers.episodes(0).episodeName = "Edited here"
        writeSerieToXml(couriers)
        loadSeriesArray()
        Dim data As Newtonsoft.Json.Linq.JObject = ChangeStub(Sub(d)
                                                                  Dim s As Newtonsoft.Json.Linq.JObject = StubSerie(d, "80101")
                                                                  ' Raising the server's last update by 1000 makes the
                                                                  ' saved one older, so the update must fetch this
                                                                  ' series.
                                                                  s("lastUpdated") = CLng(s("lastUpdated")) + 1000
                                                                  s("episodes").Children.First(Function(ep) CStr(ep("id")) = marked.id)("episodeName") = "Renamed at the database"
                                                              End Sub)

        frm_main.bt_updateDb.PerformClick()
        ' Allows 60 seconds, because the update fetches from the server in a background worker.
        Assert.That(WaitFor(Function() Not bWorker_updateDatabase.IsBusy And Not frm_main.panel_wait.Visible, 60), "the update ends")

        ' updatedSeries holds the names of the fetched series; EquivalentTo ignores their order.
        Assert.That(updatedSeries, Iz.EquivalentTo({"Harbor Lights", "The Quiet Orchard"}))
        loadSeriesArray()
        harbor = getSerie("80101")
        Assert.That(harbor.lastUpdated, Iz.EqualTo(CStr(StubSerie(data, "80101")("lastUpdated"))))
        Dim updated As Episode = harbor.episodes.Find(Function(ep) ep.id = marked.id)
        Assert.That(updated.episodeName, Iz.EqualTo("Renamed at the database"))
        Assert.That(updated.viewed, Iz.EqualTo("true"), "the seen mark is kept")
        Assert.That(getSerie("80102").episodes(0).episodeName, Iz.EqualTo(CStr(StubSerie(data, "80102")("episodes")(0)("episodeName"))), "override last update fetches it again")
        Assert.That(getSerie("80102").lastUpdated, Iz.EqualTo(CStr(StubSerie(data, "80102")("lastUpdated"))))
        Assert.That(getSerie("80103").episodes(0).episodeName, Iz.EqualTo("Edited here"), "an unchanged series is not fetched")
    End Sub

    ''' <summary>
    ''' The token as 4.2's tmr_refreshToken keeps it: a refresh gives a new one and the server refuses
    ''' the old one from then on, and a refused token is replaced by a new login.
    ''' </summary>
    <Test>
    Public Sub RefreshedTokenReplacesTheOldAndARefusedTokenLogsInAgain()
        ' An empty token makes the first call log in.
        apiToken = ""
        Assert.That(searchSeries("orchard").Select(Function(s) s.seriesName), Iz.EqualTo({"The Quiet Orchard"}))
        Dim first As String = apiToken
        Assert.That(first, Iz.Not.Empty, "the first call logs in")

        ' Assigned as the refresh timer does it; from here on the server refuses the first token.
        apiToken = refreshToken()
        Assert.That(apiToken, Iz.Not.Empty.And.Not.EqualTo(first))
        Dim refreshed As String = apiToken

        ' Puts back the token that the server now refuses.
        apiToken = first
        Assert.That(searchSeries("orchard").Count, Iz.EqualTo(1), "a call with the refused token still answers")
        Assert.That(apiToken, Iz.Not.EqualTo(first).And.Not.EqualTo(refreshed), "the refused token is replaced by a new login")
    End Sub

    <Test>
    Public Sub AddSeriesFormShowsServerErrorsAndAsksForAName()
        form_addSeries.Show()
        ' If any call reached the server, a login would fill the token, so an empty token
        ' afterwards shows that none was made.
        apiToken = ""
        ' A name of only spaces counts as no name.
        form_addSeries.tb_searchSerie.Text = "  "
        form_addSeries.bt_searchSerie.PerformClick()
        Assert.That(messages, Has.Some.Contains(readLineTextFile(langPath, 38)))
        Assert.That(apiToken, Iz.Empty, "an empty search calls no server")

        ' The series is gone from the database between the search and the add.
        form_addSeries.tb_searchSerie.Text = "starlight"
        form_addSeries.bt_searchSerie.PerformClick()
        Assert.That(form_addSeries.lb_searchResults.Items.Count, Iz.EqualTo(1))
        form_addSeries.lb_searchResults.SelectedIndex = 0
        ' Removed after the search, so the add asks the server for a series that is no longer
        ' there.
        ChangeStub(Sub(d) StubSerie(d, "80103").Remove())
        Dim logBefore As Integer = ErrorLog().Length
        form_addSeries.bt_addSerie.PerformClick()
        Assert.That(ErrorLog().Substring(logBefore), Does.Contain("404"), "the error is logged")
        Assert.That(File.Exists(XmlFile("80103")), Iz.False)
        Assert.That(form_addSeries.Visible, "the form stays open")
        Assert.That(messages, Has.None.Contains(readLineTextFile(langPath, 40)))

        ' The database refuses the program's key: the search shows the error and finds nothing.
        ChangeStub(Sub(d) d("apikeys") = New Newtonsoft.Json.Linq.JArray())
        apiToken = ""
        ' refreshToken gives empty when the login is refused.
        Assert.That(refreshToken(), Iz.Empty)
        form_addSeries.tb_searchSerie.Text = "harbor"
        logBefore = ErrorLog().Length
        form_addSeries.bt_searchSerie.PerformClick()
        Assert.That(ErrorLog().Substring(logBefore), Does.Contain("401"))
        Assert.That(form_addSeries.lb_searchResults.Items.Count, Iz.EqualTo(0))
        ' Last is the box that this search showed.
        Assert.That(messages.Last, Does.Contain(readLineTextFile(langPath, 122)))
    End Sub
End Class
