''' <summary>
''' 4.2 later jobs 2, 3 and 4 (add, remove and update a series from formMain's buttons) and 16 (the
''' series update by timer at the hour of config line 44), against the series database stand-in.
''' </summary>
<TestFixture>
Public Class UpdateTimerTests
    Private savedConfig As String
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")

    <SetUp>
    Public Sub OpenWithNoSeries()
        savedConfig = File.ReadAllText(configFile)
        ResetSeries()
        ShowMain()
        Assert.That(WaitFor(Function() Not bWorker_updateDatabase.IsBusy And Not bWorker_drawSeriesList.IsBusy), "the program is free")
    End Sub

    <TearDown>
    Public Sub PutConfigBack()
        File.WriteAllText(configFile, savedConfig)
    End Sub

    ''' <summary>The series, saved with its first episode renamed here and its last update overridden.</summary>
    Private Shared Function EditHere(id As String) As String
        loadSeriesArray()
        Dim serie As Serie = getSerie(id)
        Dim fetched As String = serie.episodes(0).episodeName
        serie.episodes(0).episodeName = "Edited here"
        serie.lastUpdated = "1"
        writeSerieToXml(serie)
        loadSeriesArray()
        Return fetched
    End Function

    Private Shared Function WaitForUpdate() As Boolean
        Return WaitFor(Function() Not bWorker_updateDatabase.IsBusy And Not bWorker_drawSeriesList.IsBusy And Not formMain.panel_wait.Visible, 60)
    End Function

    <Test>
    Public Sub AddUpdateAndRemoveFromTheMainWindow()
        AddFromSearch("orchard")
        Assert.That(File.Exists(Path.Combine(Application.StartupPath, "data", "series", "80102.xml")))
        Assert.That(WaitFor(Function() ListedIds.SequenceEqual({"80102"}) And Not formMain.panel_wait.Visible), "the added series is listed")

        Dim fetched As String = EditHere("80102")
        Click(formMain.bt_updateDb)
        Assert.That(WaitForUpdate(), "the update ends")
        loadSeriesArray()
        Assert.That(getSerie("80102").episodes(0).episodeName, Iz.EqualTo(fetched))

        Click(formMain.flp_seriesList.Controls(0))
        AnswerDialog(Sub() Click(formMain.button_removeSerie),
                     Sub(message) AllControls(message).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick())
        Assert.That(File.Exists(Path.Combine(Application.StartupPath, "data", "series", "80102.xml")), Iz.False)
        Assert.That(Directory.Exists(Path.Combine(Application.StartupPath, "data", "series", "80102")), Iz.False)
        Assert.That(getSerie("80102"), Iz.Null)
        Assert.That(WaitFor(Function() ListedIds.Length = 0 And Not formMain.panel_wait.Visible), "the list is drawn without it")
    End Sub

    ''' <summary>
    ''' The timer starts the update on its first tick of the configured hour, unless an update is
    ''' running; in another hour, or a second time in the same hour, it does nothing.
    ''' </summary>
    <Test>
    Public Sub TimerUpdatesOnceAtTheConfiguredHour()
        addSerie("80102")
        Dim fetched As String = EditHere("80102")
        ' In the midnight hour each tick of a new hour also redraws the list: the ticks here come
        ' closer than the timer's, so each waits for the last drawing.
        Dim tick As Action = Sub()
                                 WaitFor(Function() Not bWorker_drawSeriesList.IsBusy)
                                 formMain.GetType.GetMethod("tmr_updateSeries_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(formMain, {formMain.tmr_updateSeries, EventArgs.Empty})
                             End Sub
        Dim thisHour As String = Format(Now, "%H")

        writeLineTextFile(fileConfig, 44, "true;" & (CInt(thisHour) + 1) Mod 24)
        formMain.lastUpdate = "0"
        tick()
        Assert.That(bWorker_updateDatabase.IsBusy, Iz.False, "another hour")
        Assert.That(formMain.lastUpdate, Iz.EqualTo(Format(Now, "yyyyMMddHH")))

        writeLineTextFile(fileConfig, 44, "true;" & thisHour)
        tick()
        Assert.That(bWorker_updateDatabase.IsBusy, Iz.False, "the hour was checked already")
        formMain.lastUpdate = "0"
        formMain.updating = True
        tick()
        Assert.That(bWorker_updateDatabase.IsBusy, Iz.False, "an update is running")
        formMain.updating = False
        loadSeriesArray()
        Assert.That(getSerie("80102").episodes(0).episodeName, Iz.EqualTo("Edited here"))

        formMain.lastUpdate = "0"
        tick()
        Assert.That(WaitForUpdate(), "the update ends")
        Assert.That(formMain.updating, Iz.False)
        loadSeriesArray()
        Assert.That(getSerie("80102").episodes(0).episodeName, Iz.EqualTo(fetched))
    End Sub
End Class
