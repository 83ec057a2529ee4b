''' <summary>
''' 4.2 later's series update by timer at the hour of config line 44, against the series database
''' stand-in; add, remove and update by button are in the linked SeriesDb42Tests.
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
