''' <summary>
''' What only 4.2 later does: one instance, the subtitle site, the tray, pictures cycled from the
''' series database stand-in, and its own options.
''' </summary>
<TestFixture>
Public Class Later42Tests
    Private savedConfig As String
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")

    <SetUp>
    Public Sub ShowMainWithConfigSaved()
        savedConfig = File.ReadAllText(configFile)
        ShowMain()
        Assert.That(WaitFor(Function() Not bWorker_updateDatabase.IsBusy And Not bWorker_drawSeriesList.IsBusy), "the program is free")
    End Sub

    <TearDown>
    Public Sub PutConfigBack()
        File.WriteAllText(configFile, savedConfig)
        formMain.tmr_changeImages.Enabled = False
    End Sub

    Private Sub ShowSerie(serie As String)
        ShownTags(formMain.bt_allSeries)
        SelectSerie(serie)
    End Sub

    ''' <summary>
    ''' This run's formMain holds the instance lock since its start; the program started again beside
    ''' it tells the user and ends by itself once the message is answered.
    ''' </summary>
    <Test>
    Public Sub SecondStartIsRefused()
        Dim child As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", "SO2017v42.exe") With {
            .WorkingDirectory = Application.StartupPath, .UseShellExecute = False})
        Dim told As Boolean = False
        Try
            ' The message box is the only window titled as the program's assembly.
            Assert.That(WaitFor(Function()
                                    Dim box As String = Run("xdotool", "search --name ^SO2017v42$")
                                    If box <> "" Then told = True : Run("xdotool", "key --window " & box.Split(CChar(vbLf))(0) & " Return")
                                    Return child.HasExited
                                End Function, 40), "the second start ends")
            Assert.That(told, "the user is told")
        Finally
            If Not child.HasExited Then child.Kill()
        End Try
    End Sub

    Private Shared Function Run(tool As String, args As String) As String
        Using p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(tool, args) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim out As String = p.StandardOutput.ReadToEnd.Trim
            p.WaitForExit()
            Return out
        End Using
    End Function

    ''' <summary>
    ''' The site is picked by its place in config line 46 ("name*address;...", "$" standing for the
    ''' series name). Mono here opens no web address, so the second site's address is a local
    ''' program that notes that it was started.
    ''' </summary>
    <Test>
    Public Sub SubtitleSearchOpensTheChosenSiteForTheSeries()
        ResetSeries(MakeSerie("7501", "Alpha"))
        Assert.That(formMain.cb_serieSubtitles.Items.Cast(Of String), Iz.EqualTo({"OpenSubtitles", "Addic7ed"}), "the site names of line 46 at the start")
        Dim folder As String = Path.Combine(Path.GetTempPath(), "so42subtitles")
        Directory.CreateDirectory(folder)
        Dim opener As String = Path.Combine(folder, "search-Alpha.sh")
        Dim opened As String = Path.Combine(folder, "opened.txt")
        File.Delete(opened)
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$0"" > " & opened & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & opener).WaitForExit()
        writeLineTextFile(configFile, 46, "OpenSubtitles*https://www.opensubtitles.org/en/search2/moviename-$;Addic7ed*" & Path.Combine(folder, "search-$.sh"))
        Try
            ShowSerie("7501")
            formMain.cb_serieSubtitles.SelectedIndex = 1
            Click(formMain.bt_serieSubtitle)
            Assert.That(WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened).Trim = opener, 10), "the site's address is opened with the series name")
        Finally
            formMain.cb_serieSubtitles.SelectedIndex = 0
            Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' No window manager runs under the tests' Xvfb: the test does its part of a minimize and of a
    ''' restore, marking the window's frame hidden (_NET_WM_STATE) and clearing the mark.
    ''' Going to the tray makes the window anew, which raises Load again: a second start would show
    ''' the one-instance message.
    ''' </summary>
    <Test>
    Public Sub MinimizedGoesToTheTrayAndDoubleClickBringsItBack()
        writeLineTextFile(configFile, 45, "true")
        Dim message As String = AnswerDialog(
            Sub()
                FrameState("-f _NET_WM_STATE 32a -set _NET_WM_STATE _NET_WM_STATE_HIDDEN")
                Assert.That(WaitFor(Function() Not formMain.Visible And formMain.tray_so.Visible, 10), "the window goes to the tray")
                ' The tray icon has no control that raises its double click.
                formMain.GetType.GetMethod("tray_so_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(
                    formMain, {formMain.tray_so, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
                FrameState("-remove _NET_WM_STATE")
                Assert.That(WaitFor(Function() formMain.Visible And formMain.WindowState = FormWindowState.Normal And Not formMain.tray_so.Visible, 10), "the window is back")
            End Sub, Sub(d) d.Close())
        Assert.That(message, Iz.Null, "no message")
    End Sub

    Private Shared Sub FrameState(xpropArgs As String)
        Dim tree As String = Run("xwininfo", "-tree -id " & formMain.Handle.ToString)
        Dim frame As String = tree.Split(CChar(vbLf)).First(Function(l) l.Contains("Parent window id")).Split(" "c).First(Function(x) x.StartsWith("0x"))
        Run("xprop", "-id " & frame & " " & xpropArgs)
    End Sub

    <Test>
    Public Sub BannerActorAndSeasonPicturesCycleByClickAndByTimer()
        writeLineTextFile(configFile, 47, "true")
        writeLineTextFile(configFile, 48, "true")
        ResetSeries()
        addSerie("80101")
        loadSeriesArray()
        ShowSerie("80101")
        Dim url As String = Global.SO_2017_v4._2.My.Settings.bannersUrl
        Assert.That(formMain.selectedSerieBanners, Iz.EqualTo({"graphical/80101-g1.jpg", "graphical/80101-g2.jpg"}))
        Assert.That(formMain.lbl_actorName.Text, Does.StartWith("Mara Vell"))
        formMain.pb_seriesDetailsBanner.ImageLocation = Nothing
        Click(formMain.pb_seriesDetailsBanner)
        Assert.That(formMain.pb_seriesDetailsBanner.ImageLocation, Iz.EqualTo(url & "graphical/80101-g1.jpg"))
        Click(formMain.pb_seriesDetailsBanner)
        Assert.That(formMain.pb_seriesDetailsBanner.ImageLocation, Iz.EqualTo(url & "graphical/80101-g2.jpg"))

        Dim season As String = formMain.pb_seriesDetailsSeason.ImageLocation
        Dim interval As Integer = formMain.tmr_changeImages.Interval
        formMain.tmr_changeImages.Interval = 100
        formMain.tmr_changeImages.Enabled = True
        Assert.That(WaitFor(Function() formMain.lbl_actorName.Text.StartsWith("Tomas Reed"), 10), "the timer shows the next actor")
        formMain.tmr_changeImages.Enabled = False
        formMain.tmr_changeImages.Interval = interval
        Assert.That(formMain.pb_actor.ImageLocation, Iz.EqualTo(url & "actors/80101-1.jpg"))
        Assert.That(formMain.pb_seriesDetailsBanner.ImageLocation, Iz.EqualTo(url & "graphical/80101-g1.jpg"), "the banner wraps round")
        Assert.That(formMain.pb_seriesDetailsSeason.ImageLocation, Iz.Not.EqualTo(season).And.StartWith(url & "seasons/80101-"))
    End Sub

    <Test>
    Public Sub OptionsSetLanguageUpdateHourTrayAndPictures()
        For Each line In {45, 47, 48}
            writeLineTextFile(configFile, line, "false")
        Next
        writeLineTextFile(configFile, 44, "false;8")
        Dim languages As String() = Nothing
        AnswerDialog(Sub() Click(formMain.button_Options),
                     Sub(d)
                         Dim options As formOptions = CType(d, formOptions)
                         languages = options.cb_language.Items.Cast(Of String).ToArray
                         Click(options.ckb_minimizeToTray)
                         Click(options.ckb_getInternetImg)
                         Click(options.ckb_changeImages)
                         Click(options.ckb_updateHours)
                         options.cb_updateHours.SelectedItem = "5"
                         d.Close()
                     End Sub)
        Assert.That(languages, Iz.EqualTo({"English"}))
        Assert.That({44, 45, 47, 48}.Select(Function(n) readLineTextFile(configFile, n)), Iz.EqualTo({"true;5", "true", "true", "true"}))
        Assert.That(formMain.tmr_changeImages.Enabled, "the pictures change by timer now")
    End Sub
End Class
