''' <summary>
''' The data layer that the three programs share (001_SO2017v44/src/shared): numbered lines of the
''' settings and language files, series files with their episodes, and each series' RSS config.
''' </summary>
<TestFixture>
Public Class DataLayerTests
    ''' <summary>
    ''' Scratch file for the numbered-line test; it is deleted first so each run starts from an
    ''' empty file.
    ''' </summary>
    Private ReadOnly scratch As String = Path.Combine(Application.StartupPath, "data", "test-lines.cfg")

    <Test>
    Public Sub NumberedLinesAreReadAndWrittenFromOne()
        If File.Exists(scratch) Then File.Delete(scratch)
        writeLineTextFile(scratch, 3, "third")
        ' Line breaks in a value are removed so it stays on one line: "first", a newline and
        ' "still first" become "firststill first".
        writeLineTextFile(scratch, 1, "first" & vbNewLine & "still first")
        Assert.That(File.ReadAllLines(scratch), Iz.EqualTo({"firststill first", "", "third"}))
        Assert.That(readLineTextFile(scratch, 3), Iz.EqualTo("third"))
        ' A line past the end of the file reads as an empty string.
        Assert.That(readLineTextFile(scratch, 9), Iz.EqualTo(""))
    End Sub

    <Test>
    Public Sub SeriesAreSavedAndLoadedWithTheirEpisodesAndSeenMarks()
        Dim serie As Serie = MakeSerie("7001", "Round Trip")
        serie.episodes(4).viewed = "true"
        ResetSeries(serie)
        Assert.That(Directory.Exists(Path.Combine(Application.StartupPath, "data", "series", "7001")))
        Dim loaded As Serie = getSerie("7001")
        Assert.That(loaded.seriesName, Iz.EqualTo("Round Trip"))
        ' Six episodes: index 0 comes from MakeSerie already seen, index 4 is marked seen by this
        ' test, and the saved marks come back the same.
        Assert.That(loaded.episodes.Select(Function(ep) ep.viewed), Iz.EqualTo({"true", "false", "false", "false", "true", "false"}))
        ' Episodes are found by series id, season and episode number.
        Assert.That(getEpisode("7001", "2", "2").episodeName, Iz.EqualTo("Round Trip S2E2"))
        Assert.That(loaded.actors(0).name, Iz.EqualTo("Actor of Round Trip"))
    End Sub

    <Test>
    Public Sub ToSeeIsTheFirstAiredUnseenEpisodeAndNextIsTheFirstToCome()
        Dim serie As Serie = MakeSerie("7002", "Dates")
        ' With S1E1 seen, S1E2 is the first aired unseen episode; S2E1 is the first one still to
        ' air.
        Assert.That(serie.toSee(serie).episodeName, Iz.EqualTo("Dates S1E2"))
        Assert.That(serie.getNextEp(serie).episodeName, Iz.EqualTo("Dates S2E1"))
        For Each ep In serie.episodes.Where(Function(e) e.airedSeason = "1")
            ep.viewed = "true"
        Next
        ' Once all of season 1 is seen, only unaired episodes are unseen, so nothing is returned.
        Assert.That(serie.toSee(serie), Iz.Null, "an episode not aired yet is never to see")
    End Sub

    <Test>
    Public Sub SeriesConfigIsMadeWithRssOffAndReadBack()
        ResetSeries(MakeSerie("7003", "Configured"))
        Dim config As serieConfig = getSerieConfig("7003")
        ' A new series config has follow RSS off.
        Assert.That(config.followRss, Iz.False)
        Dim configFile As String = Application.StartupPath & "\data\series\7003\config.cfg"
        ' "True" with a capital letter still reads as on.
        writeLineTextFile(configFile, 1, "True")
        writeLineTextFile(configFile, 6, "[link;download>p;run>$value][description]")
        writeLineTextFile(configFile, 9, "[url;run>c]")
        config = getSerieConfig("7003")
        Assert.That(config.followRss, Iz.True)
        Assert.That(config.elementsAndCommands.Count, Iz.EqualTo(2))
        Assert.That(config.elementsAndCommands(0).commandDownload, Iz.EqualTo("p"))
        Assert.That(config.elementsAndCommands(1).commandRun, Iz.Null)
    End Sub
End Class
