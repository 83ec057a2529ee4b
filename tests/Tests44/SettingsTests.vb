''' <summary>
''' 4.4's series config, options and theme editor, used in
''' their windows as the program opens them.
''' </summary>
<TestFixture>
Public Class SettingsTests
    ''' <summary>
    ''' Setup saves this file's text and teardown writes it back.
    ''' </summary>
    Private ReadOnly configFile As String = Path.Combine(Application.StartupPath, "data", "SO2017.cfg")
    Private ReadOnly themeFolder As String = Path.Combine(Application.StartupPath, "data", "themes")
    Private savedConfig As String
    Private savedTheme As String

    <SetUp>
    Public Sub ShowMain()
        savedConfig = File.ReadAllText(configFile)
        ' Saved before a test changes the Default theme's file.
        savedTheme = File.ReadAllText(Path.Combine(themeFolder, "Default", "theme.cfg"))
        If Not frm_main.Visible Then frm_main.Show()
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible), "the main window is ready")
    End Sub

    <TearDown>
    Public Sub PutSettingsBack()
        File.WriteAllText(configFile, savedConfig)
        File.WriteAllText(Path.Combine(themeFolder, "Default", "theme.cfg"), savedTheme)
        ' The Night theme folder that a test creates is removed with its files.
        If Directory.Exists(Path.Combine(themeFolder, "Night")) Then Directory.Delete(Path.Combine(themeFolder, "Night"), True)
        ' Redraws the main window from the restored configuration and theme.
        loadScreen()
        ' One test turns this news timer on, so it is turned off here.
        frm_main.tmr_rssGetSO.Enabled = False
        ResetSeries()
    End Sub

    ''' <summary>
    ''' Runs a program action that opens a window and waits in it; answer gets the window once it
    ''' shows, then the window is closed. A failure inside answer fails the test.
    ''' </summary>
    Private Shared Sub InWindow(programAction As Action, answer As Action(Of Form))
        ' Windows visible before the action. The new window is the first visible form not in this
        ' list.
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList
        Dim shown As Form = Nothing
        Dim failure As Exception = Nothing
        ' A timer is needed because programAction may block in a modal dialog until its window
        ' closes.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 shown = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f))
                                 If shown Is Nothing Then Return
                                 ' Stopped before answer runs, so that nested InWindow calls,
                                 ' which run their own timers inside answer, do not meet this one
                                 ' ticking again.
                                 tmr.Stop()
                                 Try
                                     If answer IsNot Nothing Then answer(shown)
                                 Catch ex As Exception
                                     failure = ex
                                 End Try
                                 ' answer may already have closed the window.
                                 If Not shown.IsDisposed AndAlso shown.Visible Then shown.Close()
                             End Sub
        tmr.Start()
        Try
            programAction()
            ' When programAction returned without the window being handled, pumps messages for up
            ' to 5 seconds until the window has shown and been closed.
            If shown Is Nothing Then WaitFor(Function() shown IsNot Nothing AndAlso Not shown.Visible, 5)
        Finally
            ' Disposed even when the action throws, so the timer cannot tick into the next test.
            tmr.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
        Assert.That(shown, Iz.Not.Null, "a window opened")
    End Sub

    ''' <summary>A click on a Label, which raises its Click event as the mouse does.</summary>
    Private Shared Sub Click(label As Control)
        ' Label has no PerformClick. OnClick is protected, so it is invoked by reflection, which
        ' runs the Click handlers.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(label, {EventArgs.Empty})
    End Sub

    ''' <summary>Types the answer into an input box and presses its OK button.</summary>
    Private Shared Sub Answer(box As Form, text As String)
        Dim controls As New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             controls.Add(c)
                                             For Each child As Control In c.Controls : walk(child) : Next
                                         End Sub
        walk(box)
        ' Single requires the box to hold exactly one TextBox.
        controls.OfType(Of TextBox).Single.Text = text
        CType(box.AcceptButton, Button).PerformClick()
    End Sub

    <Test>
    Public Sub SeriesConfigSavesArchivedAndRssSettingsAndShowsThemAgain()
        ResetSeries(MakeSerie("7801", "Orchard Road"))
        ' Selects the series that the config window opens for.
        selectedSerieId = "7801"

        InWindow(Sub() frm_serieConfig.ShowDialog(),
                 Sub(w)
                     frm_serieConfig.ckb_serieArchived.Checked = True
                     frm_serieConfig.ckb_followRss.Checked = True
                     frm_serieConfig.ckb_attributesRss.Checked = True
                     frm_serieConfig.tb_keywordsRss.Text = "orchard 720p"
                     ' The save shows a window, which the inner call closes.
                     InWindow(Sub() Click(frm_serieConfig.lbl_SaveSerieRSS), Nothing)
                 End Sub)

        loadSeriesArray()
        ' The field name arquived is used as the Serie class spells it.
        Assert.That(getSerie("7801").arquived, Iz.EqualTo("true"))
        Dim config As serieConfig = getSerieConfig("7801")
        Assert.That(config.followRss And config.elementWithAttribute, "follow RSS and attributes are on")
        Assert.That(config.RssKeywords, Iz.EqualTo("orchard 720p"))

        ' A new instance shows what loading gives from the saved data, not state left in the
        ' default instance.
        Using fresh As New frm_serieConfig
            InWindow(Sub() fresh.ShowDialog(),
                     Sub(w)
                         Assert.That(fresh.ckb_serieArchived.Checked And fresh.ckb_followRss.Checked And fresh.ckb_attributesRss.Checked, "the boxes show what was saved")
                         Assert.That(fresh.pnl_rssConfig.Enabled, "the RSS settings can be edited")
                         Assert.That(fresh.tb_keywordsRss.Text, Iz.EqualTo("orchard 720p"))
                     End Sub)
        End Using
    End Sub

    <Test>
    Public Sub Link1GetsHttpWhenItHasNoneAndKeepsHttps()
        ResetSeries(MakeSerie("7802", "Quiet Harbour"))
        selectedSerieId = "7802"
        For Each link As String() In {New String() {"site.example/x", "http://site.example/x"}, New String() {"https://a.example", "https://a.example"}}
            InWindow(Sub() frm_serieConfig.ShowDialog(),
                     Sub(w) InWindow(Sub() Click(frm_serieConfig.lbl_editLink1), Sub(box) Answer(box, link(0))))
            Assert.That(getSerie("7802").userLink1, Iz.EqualTo(link(1)))
        Next
    End Sub

    <Test>
    Public Sub FeedMinutesThatNoTimerTakesAreRefusedAtSaveAndKeepTheIntervalWhenTicked()
        Dim feedLines As Func(Of List(Of String)) = Function() Enumerable.Range(28, 6).Select(Function(i) readLineTextFile(configFile, i)).ToList
        Dim saved As List(Of String) = feedLines()
        InWindow(Sub() frm_main.bt_options.PerformClick(),
                 Sub(w)
                     ' For each of the two feeds: its checkbox, minutes box, timer and save label.
                     For Each feed In {New Object() {formOptions.ckb_rssActive, formOptions.tb_rssUpdateTime, frm_main.tmr_rssGetFeed, formOptions.lbl_rssSaveSettings},
                                       New Object() {formOptions.ckb_rssNewsActive, formOptions.tb_rssNewsUpdateTime, frm_main.tmr_rssGetFeedNews, formOptions.lbl_rssNewsSaveSetting}}
                         Dim timer As Timer = feed(2)
                         feed(0).Checked = False
                         ' A known interval of 300000 ms (5 minutes) to check against.
                         timer.Interval = 300000
                         ' Text that is not a number, zero, and a very large number.
                         For Each minutes In {"abc", "0", "99999999"}
                             feed(1).Text = minutes
                             ' Ticking the box starts the timer but must leave the interval as it
                             ' was.
                             feed(0).Checked = True
                             Assert.That(timer.Interval = 300000 And timer.Enabled, "the interval stays and the timer runs")
                             ' The save shows a window, which is closed.
                             InWindow(Sub() Click(feed(3)), Nothing)
                             feed(0).Checked = False
                         Next
                     Next
                 End Sub)
        Assert.That(feedLines(), Iz.EqualTo(saved), "nothing was written")
    End Sub

    <Test>
    Public Sub OptionsListThemesAndLanguagesAndSaveTheThemeAndProgramNews()
        Dim night As String = Path.Combine(themeFolder, "Night")
        Directory.CreateDirectory(night)
        For Each f In Directory.GetFiles(Path.Combine(themeFolder, "Default"))
            File.Copy(f, Path.Combine(night, Path.GetFileName(f)))
        Next
        ' Night is a copy of Default whose first theme line holds purple's ARGB value.
        writeLineTextFile(Path.Combine(night, "theme.cfg"), 1, Color.Purple.ToArgb.ToString)

        InWindow(Sub() frm_main.bt_options.PerformClick(),
                 Sub(w)
                     Assert.That(formOptions.cb_theme.Items, Does.Contain("Default").And.Contains("Night"))
                     Assert.That(formOptions.cb_language.Items, Does.Contain("English"))
                     ' Selecting the theme opens a window, which is closed.
                     InWindow(Sub() formOptions.cb_theme.SelectedItem = "Night", Nothing)
                     formOptions.ckb_checkSONews.Checked = True
                 End Sub)

        Assert.That(readLineTextFile(configFile, 7), Iz.EqualTo("Night"))
        Assert.That(readLineTextFile(configFile, 49), Iz.EqualTo("true"))
        Assert.That(frm_main.tmr_rssGetSO.Enabled, "the program news timer runs")
        loadScreen()
        ' themePath can hold backslashes, so it is converted to the platform separator before
        ' comparing.
        Assert.That(themePath.Replace("\"c, Path.DirectorySeparatorChar), Iz.EqualTo(Path.Combine(night, "theme.cfg")))
        Assert.That(frm_main.flp_main_leftMenu.BackColor.ToArgb, Iz.EqualTo(Color.Purple.ToArgb))
    End Sub

    <Test>
    Public Sub ThemeEditorTriesTheLeftMenuColourAndSavesItToTheTheme()
        InWindow(Sub() frm_main.bt_options.PerformClick(),
                 Sub(w)
                     formOptions.bt_colorPicker.PerformClick()
                     ' The theme editor opens without blocking, so the test waits for it to show.
                     Assert.That(WaitFor(Function() formColorPicker.Visible, 5), "the theme editor opens")
                     formColorPicker.flp_leftMenu_backColor.BackColor = Color.Green
                     ' The test button applies the picked colour to the preview panel.
                     formColorPicker.bt_testTheme.PerformClick()
                     Assert.That(formColorPicker.flp_test_left.BackColor.ToArgb, Iz.EqualTo(Color.Green.ToArgb))
                     ' The save shows a window, which is closed.
                     InWindow(Sub() formColorPicker.bt_saveTheme.PerformClick(), Nothing)
                     ' Closing the editor first leaves the options window as the one the outer
                     ' call closes.
                     formColorPicker.Close()
                 End Sub)

        ' The theme's first line now holds green's ARGB value as text.
        Assert.That(readLineTextFile(themePath, 1), Iz.EqualTo(Color.Green.ToArgb.ToString))
        loadScreen()
        Assert.That(frm_main.flp_main_leftMenu.BackColor.ToArgb, Iz.EqualTo(Color.Green.ToArgb))
    End Sub
End Class
