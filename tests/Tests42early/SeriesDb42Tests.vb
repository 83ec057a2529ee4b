''' <summary>
''' 4.2's add, remove and update of a series from formMain's buttons (with the token kept
''' fresh by tmr_refreshToken), against the series database stand-in; linked into Tests42later, as
''' 002 and 003 have their own formMain.
''' </summary>
<TestFixture>
Public Class SeriesDb42Tests
    <SetUp>
    Public Sub OpenWithNoSeries()
        ResetSeries()
        ShowMain()
        ' The test waits until both background workers are idle, so it starts with no update or
        ' list drawing running.
        Assert.That(WaitFor(Function() Not bWorker_updateDatabase.IsBusy And Not bWorker_drawSeriesList.IsBusy), "the program is free")
    End Sub

    <Test>
    Public Sub AddUpdateAndRemoveFromTheMainWindow()
        ' The search for "orchard" adds series 80102, whose saved file is checked next.
        AddFromSearch("orchard")
        Assert.That(File.Exists(Path.Combine(Application.StartupPath, "data", "series", "80102.xml")))
        Assert.That(WaitFor(Function() ListedIds.SequenceEqual({"80102"}) And Not formMain.panel_wait.Visible), "the added series is listed")

        ' EditHere changes the stored episode name and returns the name the database gives, so
        ' only a real update brings it back.
        Dim fetched As String = EditHere("80102")
        ' The second click lands while the first update runs and must not start another.
        Click(formMain.bt_updateDb) : Click(formMain.bt_updateDb)
        Assert.That(WaitForUpdate(), "the update ends; a second click while it runs starts none")
        loadSeriesArray()
        Assert.That(getSerie("80102").episodes(0).episodeName, Iz.EqualTo(fetched))

        Click(formMain.flp_seriesList.Controls(0))
        ' The confirmation is answered Yes; "&" is stripped because a button text may carry a
        ' mnemonic marker.
        AnswerDialog(Sub() Click(formMain.button_removeSerie),
                     Sub(message) AllControls(message).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick())
        Assert.That(File.Exists(Path.Combine(Application.StartupPath, "data", "series", "80102.xml")), Iz.False)
        Assert.That(Directory.Exists(Path.Combine(Application.StartupPath, "data", "series", "80102")), Iz.False)
        Assert.That(getSerie("80102"), Iz.Null)
        Assert.That(WaitFor(Function() ListedIds.Length = 0 And Not formMain.panel_wait.Visible), "the list is drawn without it")
        Assert.That(formMain.flp_seasons.Controls, Iz.Empty, "none of its seasons stays to be clicked")

        ' Pointing the selection at the removed id shows that the remove button then opens no
        ' dialog, so AnswerDialog returns Nothing.
        selectedSerieId = "80102"
        Assert.That(AnswerDialog(Sub() Click(formMain.button_removeSerie), Sub(d) d.Close()), Iz.Null, "a series no longer saved asks nothing")
        ' Cleared so later tests don't start with a selection.
        selectedSerieId = ""
    End Sub

    <Test>
    Public Sub TokenTimerPutsAFreshToken()
        ' An empty token makes searchSeries fetch one, giving a first token to compare against.
        apiToken = ""
        searchSeries("orchard")
        Dim first As String = apiToken
        ' The handler is non-public, so reflection calls it directly instead of waiting for the
        ' timer.
        formMain.GetType.GetMethod("tmr_refreshToken_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(formMain, {formMain.tmr_refreshToken, EventArgs.Empty})
        Assert.That(apiToken, Iz.Not.Empty.And.Not.EqualTo(first))
    End Sub
End Class
