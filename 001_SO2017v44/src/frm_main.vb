' The main window of the series program. On load it reads the saved series, starts
' bWorker_drawSeriesList behind the wait panel, and turns on the timers for the series feed, the
' news feed, image cycling, program news and the daily update, each according to a config line.
' Menu, filter and detail handlers work on the shared selection (selectedSerieId, selectedSeason,
' selectedEpisode) and on sortType and sortText. After a change to the saved series, a handler
' reloads them with loadSeriesArray and only then redraws with drawSeriesList. Background jobs are
' started only when their worker is idle, and lockScreen is called first.
Imports System.IO

Public Class frm_main
    ''' <summary>
    ''' Holds a yyyyMMdd day as text. tmr_updateSeries compares it with today and sets it when it
    ''' starts the scheduled update, so a given day starts that update only once.
    ''' </summary>
    Public Property lastUpdate As String
    ''' <summary>
    ''' Image file names relative to My.Settings.bannersUrl. bWorker_getImages_RunWorkerCompleted
    ''' fills them, and the click handlers cycle through them with nextImage.
    ''' </summary>
    Public Property selectedSerieBanners As New List(Of String)
    Public Property selectedSerieSeasons As New List(Of String)

    Private Sub frm_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The series array is loaded before the draw worker starts, so the first drawing has the
        ' saved series to show.
        loadScreen()
        loadSeriesArray()
        ' FixedDialog stops resizing by dragging the border, and without the maximize box the
        ' window keeps its layout size.
        If lockSObounds = True Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
        End If

        lockScreen()
        bWorker_drawSeriesList.RunWorkerAsync()

        'get series rss
        If readLineTextFile(fileConfig, 30) <> "" Then tmr_rssGetFeed.Interval = 60000 * CInt(readLineTextFile(fileConfig, 30))
        tmr_rssGetFeed.Enabled = readLineTextFile(fileConfig, 27)
        'get news rss
        If readLineTextFile(fileConfig, 33) <> "" Then tmr_rssGetFeedNews.Interval = 60000 * CInt(readLineTextFile(fileConfig, 33))
        tmr_rssGetFeedNews.Enabled = readLineTextFile(fileConfig, 31)
        'see if images changed automatically
        tmr_changeImages.Enabled = readLineTextFile(fileConfig, 48)
        'program news
        tmr_rssGetSO.Enabled = readLineTextFile(fileConfig, 49)
        'scheduled database update
        tmr_updateSeries.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the wait panel and keeps the user away from the menus and lists until unlockScreen.
    ''' </summary>
    Public Sub lockScreen()
        prg_wait.Value = 0
        lbl_wait.Text = readLineTextFile(langPath, 16)
        ' Integer division centres the panel; for example, a client 800 wide and a panel 300 wide
        ' give x = (800 - 300) \ 2 = 250.
        panel_wait.Location = New Point((Me.ClientSize.Width - panel_wait.Width) \ 2, (Me.ClientSize.Height - panel_wait.Height) \ 2)
        panel_wait.Visible = True
        panel_wait.BringToFront()
        ' The wait panel is not among the disabled containers, so its label and progress bar stay
        ' live for the progress handler.
        setScreenEnabled(False)
    End Sub

    Public Sub unlockScreen()
        ' Undoes lockScreen by hiding the panel and enabling again the same containers that
        ' setScreenEnabled lists.
        panel_wait.Visible = False
        setScreenEnabled(True)
    End Sub

    ''' <summary>
    ''' Lock and unlock share this single list. A container missing from it stays usable while a job
    ''' runs.
    ''' </summary>
    Private Sub setScreenEnabled(enabled As Boolean)
        flp_main_leftMenu.Enabled = enabled
        flp_main_topMenu.Enabled = enabled
        flp_bottomBar.Enabled = enabled
        pnl_middleView.Enabled = enabled
        pnl_discoverMain.Enabled = enabled
        pnl_rss.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Puts one view in the middle of the window: "rss" (series matches and news), "discover", or
    ''' any other name for the series list with its details.
    ''' </summary>
    Public Sub showWindow(window As String)
        ' Names are compared in lower case, and the three tests exclude each other, so exactly one
        ' view is visible for any name, including "".
        pnl_rss.Visible = (window.ToLower = "rss")
        pnl_discoverMain.Visible = (window.ToLower = "discover")
        pnl_middleView.Visible = (window.ToLower <> "rss" And window.ToLower <> "discover")
    End Sub

    ''' <summary>
    ''' Redraws the series list with the current sortType and sortText.
    ''' </summary>
    Private Sub drawSeriesList()
        showWindow("series")
        pnl_episodeDetails.Visible = False
        pnl_serieDetails.Visible = True
        ' While a draw runs, a second request is dropped rather than queued. The screen is locked
        ' only when a new draw actually starts.
        If Not bWorker_drawSeriesList.IsBusy Then
            lockScreen()
            bWorker_drawSeriesList.RunWorkerAsync()
        End If
    End Sub

#Region "Left menu"
    Private Sub bt_menuExpand_Click(sender As Object, e As EventArgs) Handles bt_menuExpand.Click
        ' Folded, the menu keeps only the width of the icons.
        If flp_main_leftMenu.Width > 40 Then
            flp_main_leftMenu.Width = 30
        Else
            flp_main_leftMenu.Width = 150
        End If
        ' The window width is the sum of the three columns plus 20; for example, 150 + 400 + 300 +
        ' 20 = 870.
        Me.Width = flp_main_leftMenu.Width + flp_leftSide.Width + flp_rightSide.Width + 20
    End Sub

    Private Sub bt_addSerie_Click(sender As Object, e As EventArgs) Handles bt_addSerie.Click
        form_addSeries.ShowDialog()
    End Sub

    Private Sub bt_removeSerie_Click(sender As Object, e As EventArgs) Handles bt_removeSerie.Click
        If selectedSerieId <> "" Then
            ' The result is checked for Nothing before the confirmation prompt, so an id with no
            ' loaded series ends the click without deleting anything.
            Dim thisSerie As Serie = getSerie(selectedSerieId)

            'confirm user
            If Not IsNothing(thisSerie) AndAlso MsgBox(readLineTextFile(langPath, 41) & " " & thisSerie.seriesName & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' If a deletion throws, the error is shown and every later step is skipped, so the
                ' selection and details stay as they were.
                Try
                    'delete serie xml file
                    If File.Exists(Application.StartupPath & "\data\series\" & thisSerie.id & ".xml") Then
                        ' The series xml sits beside the folder of the same id; the two are
                        ' removed separately.
                        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\series\" & thisSerie.id & ".xml")
                    End If

                    'delete serie directory, with its banner and config
                    If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\data\series\" & thisSerie.id & "\") Then
                        My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\data\series\" & thisSerie.id & "\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If

                    'reset selected values
                    selectedSerieId = ""
                    ' The selection and every detail control are cleared, so nothing keeps
                    ' pointing at the removed series.
                    selectedSeason = ""
                    selectedEpisode = ""
                    rtb_serieDetails.Clear()
                    pb_seriesDetailsBanner.ImageLocation = Nothing
                    pb_seriesDetailsBanner.Image = Nothing
                    bt_serieImdb.Text = "IMDB"
                    pb_seriesDetailsSeason.ImageLocation = Nothing
                    pb_actor.ImageLocation = Nothing
                    lbl_actorName.Text = ""
                    lbl_actorRole.Text = ""

                    ' The reload reads the files again so the removed series is gone from the
                    ' array before the list is redrawn from it.
                    loadSeriesArray()
                    drawSeriesList()
                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If
    End Sub

    Private Sub bt_updateDb_Click(sender As Object, e As EventArgs) Handles bt_updateDb.Click
        ' Only one update runs at a time. apiCommand's completion handler for this worker shows
        ' the result and redraws the list.
        If Not apiCommand.bWorker_updateDatabase.IsBusy Then
            showWindow("series")
            lockScreen()
            apiCommand.bWorker_updateDatabase.RunWorkerAsync()
        End If
    End Sub

    Private Sub bt_options_Click(sender As Object, e As EventArgs) Handles bt_options.Click
        formOptions.ShowDialog()
    End Sub

    Private Sub bt_onTop_Click(sender As Object, e As EventArgs) Handles bt_onTop.Click
        Me.TopMost = Not Me.TopMost
    End Sub
#End Region

#Region "Filters"
    Private Sub bt_allSeries_Click(sender As Object, e As EventArgs) Handles bt_allSeries.Click
        ' Each filter button stores the text box contents before setting its sort type.
        ' bt_filter_Click changes only the text and keeps the current sortType.
        sortText = tb_filter.Text
        sortType = "all"
        drawSeriesList()
    End Sub

    Private Sub bt_toSee_Click(sender As Object, e As EventArgs) Handles bt_toSee.Click
        sortText = tb_filter.Text
        sortType = "toSee"
        drawSeriesList()
    End Sub

    Private Sub bt_archived_Click(sender As Object, e As EventArgs) Handles bt_archived.Click
        sortText = tb_filter.Text
        sortType = "archive"
        drawSeriesList()
    End Sub

    Private Sub bt_filter_Click(sender As Object, e As EventArgs) Handles bt_filter.Click
        sortText = tb_filter.Text
        drawSeriesList()
    End Sub
#End Region

#Region "Series and episode details"
    Private Sub bt_link1_Click(sender As Object, e As EventArgs) Handles bt_link1.Click
        ' An empty link still reaches openLink, which reports it as not valid.
        If selectedSerieId <> "" Then openLink(getSerie(selectedSerieId).userLink1)
    End Sub

    Private Sub bt_link2_Click(sender As Object, e As EventArgs) Handles bt_link2.Click
        If selectedSerieId <> "" Then openLink(getSerie(selectedSerieId).userLink2)
    End Sub

    ''' <summary>
    ''' Process.Start hands the link to the shell, which opens it with the default program. Any
    ''' failure there is reported as a browser error.
    ''' </summary>
    Private Sub openLink(link As String)
        If link <> "" Then
            Try
                System.Diagnostics.Process.Start(link)
            Catch ex As Exception
                showError("999", "Couldn't start browser!")
            End Try
        Else
            showError("999", "Link not valid!")
        End If
    End Sub

    Private Sub bt_serieImdb_Click(sender As Object, e As EventArgs) Handles bt_serieImdb.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            ' The id is appended to the title address; for example, an imdbId of "tt0000001" ends
            ' the address with "title/tt0000001".
            If thisSerie.imdbId <> "" Then openLink("http://www.imdb.com/title/" & thisSerie.imdbId)
        End If
    End Sub

    Private Sub bt_episodeImdb_Click(sender As Object, e As EventArgs) Handles bt_episodeImdb.Click
        ' getEpisode gets the current season and episode selection. Its result is tested for
        ' Nothing, so a click with no episode chosen does nothing.
        Dim ep As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)
        If Not IsNothing(ep) AndAlso ep.imdbId <> "" Then openLink("http://www.imdb.com/title/" & ep.imdbId)
    End Sub

    Private Sub bt_openSeriePath_Click(sender As Object, e As EventArgs) Handles bt_openSeriePath.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            If thisSerie.seriesPath <> "" Then
                Try
                    ' A folder path given to Process.Start is opened by the shell, and a file path
                    ' opens in its associated program.
                    System.Diagnostics.Process.Start(thisSerie.seriesPath)
                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Config line 46 holds the subtitle sites as "name*url;name*url", every "$" in a url standing
    ''' for the series name. The button lists the sites and the chosen one is opened.
    ''' </summary>
    Private Sub bt_searchSubtitles_Click(sender As Object, e As EventArgs) Handles bt_searchSubtitles.Click
        If selectedSerieId <> "" Then
            Dim menu As New ContextMenuStrip
            ' Entries without "*" are skipped. An entry is cut at each "*", so only the first two
            ' parts are used.
            For Each subtitle In readLineTextFile(fileConfig, 46).Split(";")
                If subtitle.Contains("*") Then
                    ' For example, the entry "Subs*search?q=$" and the series "Harbor Lights" give
                    ' the label "Subs" and the target "search?q=Harbor Lights".
                    Dim target As String = subtitle.Split("*")(1).Replace("$", getSerie(selectedSerieId).seriesName)
                    ' target is declared inside the loop, so each lambda captures its own address
                    ' and each item opens its own site.
                    menu.Items.Add(subtitle.Split("*")(0), Nothing, Sub() openLink(target))
                End If
            Next
            ' The menu opens at the button's lower left corner.
            menu.Show(bt_searchSubtitles, New Point(0, bt_searchSubtitles.Height))
        End If
    End Sub

    Private Sub bt_serieConfig_Click(sender As Object, e As EventArgs) Handles bt_serieConfig.Click
        If selectedSerieId <> "" Then
            ' The reload and redraw run however the dialog was closed, so any saved change appears
            ' in the list.
            frm_serieConfig.ShowDialog()
            loadSeriesArray()
            drawSeriesList()
        End If
    End Sub

    Private Sub lbl_saveEpComments_Click(sender As Object, e As EventArgs) Handles lbl_saveEpComments.Click
        Dim thisSerie As Serie = getSerie(selectedSerieId)
        Dim ep As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)
        If Not IsNothing(ep) Then
            ep.comments = rtb_episodeComments.Text
            ' The whole series is written and then loaded back, so the array in memory matches the
            ' file that holds the new comment.
            writeSerieToXml(thisSerie)
            loadSeriesArray()
            MsgBox(readLineTextFile(langPath, 67))
        End If
    End Sub

    Private Sub tsmi_copy_Click(sender As Object, e As EventArgs) Handles tsmi_copy.Click
        ' SourceControl is the control the menu was opened on. Any control that is not a
        ' RichTextBox gives Nothing and is ignored.
        Dim source As RichTextBox = TryCast(cms_Copy.SourceControl, RichTextBox)
        If Not IsNothing(source) AndAlso source.Text <> "" Then
            ' Clipboard.SetText throws on an empty string, hence the empty-text guard. The
            ' selection is copied when there is one, otherwise the whole text.
            Clipboard.SetText(IIf(source.SelectedText <> "", source.SelectedText, source.Text))
        End If
    End Sub

    Private Sub lbl_saveEpComments_MouseHover(sender As Object, e As EventArgs) Handles lbl_saveEpComments.MouseHover
        lb_MouseHover(sender, e)
    End Sub

    Private Sub lbl_saveEpComments_MouseLeave(sender As Object, e As EventArgs) Handles lbl_saveEpComments.MouseLeave
        lb_MouseLeave(sender, e)
    End Sub
#End Region

#Region "Images"
    ''' <summary>
    ''' Fetches, for the selected series, the banner and season picture lists from the series
    ''' database. It runs when seriesPanel_Click starts it with internet images on.
    ''' </summary>
    Private Sub bWorker_getImages_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bWorker_getImages.DoWork
        ' The id is read once, so a selection change during the work cannot mix two series between
        ' the two queries.
        Dim serieId As String = selectedSerieId
        ' Index 0 holds the banners and index 1 the season pictures; the completion handler reads
        ' them in that order.
        e.Result = {getSerieImages(serieId, "series"), getSerieImages(serieId, "season")}
        ' Cancellation is checked only after both queries finish, so a cancel discards the results
        ' but does not shorten the downloads.
        If bWorker_getImages.CancellationPending Then e.Cancel = True
    End Sub

    Private Sub bWorker_getImages_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bWorker_getImages.RunWorkerCompleted
        If Not IsNothing(e.Error) Then showError("999", e.Error)
        ' On cancel or error the method returns before the lists are cleared, so the previous
        ' series' images stay in them.
        If e.Cancelled Or Not IsNothing(e.Error) Then Exit Sub
        selectedSerieBanners.Clear()
        selectedSerieSeasons.Clear()
        If Not IsNothing(e.Result(0)) Then selectedSerieBanners.AddRange(e.Result(0))
        If Not IsNothing(e.Result(1)) Then selectedSerieSeasons.AddRange(e.Result(1))
        pb_seriesDetailsSeason.ImageLocation = Nothing
        ' Only the season picture is reset to the first fetched image. The banner keeps what it
        ' already shows.
        If selectedSerieSeasons.Count <> 0 Then pb_seriesDetailsSeason.ImageLocation = My.Settings.bannersUrl & selectedSerieSeasons(0)
    End Sub

    ''' <summary>
    ''' Shows the banner after the current one and wraps to the first.
    ''' </summary>
    Private Sub pb_seriesDetailsBanner_Click() Handles pb_seriesDetailsBanner.Click
        If selectedSerieId <> "" And selectedSerieBanners.Count <> 0 And readLineTextFile(fileConfig, 47).ToLower = "true" Then
            pb_seriesDetailsBanner.ImageLocation = My.Settings.bannersUrl & nextImage(selectedSerieBanners, pb_seriesDetailsBanner.ImageLocation)
        End If
    End Sub

    Private Sub pb_seriesDetailsSeason_Click() Handles pb_seriesDetailsSeason.Click
        If selectedSerieId <> "" And selectedSerieSeasons.Count <> 0 And readLineTextFile(fileConfig, 47).ToLower = "true" Then
            pb_seriesDetailsSeason.ImageLocation = My.Settings.bannersUrl & nextImage(selectedSerieSeasons, pb_seriesDetailsSeason.ImageLocation)
        End If
    End Sub

    ''' <summary>
    ''' The entry after the one shown, or the first when the last or none of them is shown.
    ''' </summary>
    Private Function nextImage(images As List(Of String), shown As String) As String
        ' Each name is compared with the shown address as a full URL, ignoring case, and the last
        ' match wins. A Nothing or unmatched address leaves i at 0. With {a, b, c}: when b is
        ' shown, i = 2 and c is returned; when c is shown, i = 3 wraps to 0 and a is returned. The
        ' list must not be empty, which the callers check.
        Dim i As Integer = 0
        For j As Integer = 0 To images.Count - 1
            If (My.Settings.bannersUrl & images(j)).ToLower = (shown & "").ToLower Then i = j + 1
        Next
        If i = images.Count Then i = 0
        Return images(i)
    End Function

    ''' <summary>
    ''' Shows the actor after the one named in lbl_actorName and wraps to the first.
    ''' </summary>
    Private Sub pb_actor_Click() Handles pb_actor.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            If Not IsNothing(thisSerie.actors) AndAlso thisSerie.actors.Count <> 0 Then
                Dim i As Integer = 0
                For j As Integer = 0 To thisSerie.actors.Count - 1
                    If lbl_actorName.Text.ToLower.StartsWith(thisSerie.actors(j).name.ToLower & " ") Then i = j + 1
                Next
                If i = thisSerie.actors.Count Then i = 0
                ' The actor's name and role are always cycled; the picture changes only when
                ' images are on.
                If readLineTextFile(fileConfig, 47).ToLower = "true" Then
                    pb_actor.ImageLocation = My.Settings.bannersUrl & thisSerie.actors(i).image
                End If
                lbl_actorName.Text = thisSerie.actors(i).name & " " & readLineTextFile(langPath, 81) & ":"
                lbl_actorRole.Text = thisSerie.actors(i).role
            End If
        End If
    End Sub

    Private Sub tmr_changeImages_Tick(sender As Object, e As EventArgs) Handles tmr_changeImages.Tick
        ' AndAlso stops at the first failing test. Each click handler called below checks its own
        ' conditions again.
        If selectedSerieId <> "" AndAlso readLineTextFile(fileConfig, 47).ToLower = "true" AndAlso readLineTextFile(fileConfig, 48).ToLower = "true" Then
            pb_seriesDetailsBanner_Click()
            pb_seriesDetailsSeason_Click()
            pb_actor_Click()
        End If
    End Sub
#End Region

#Region "RSS and news"
    Private Sub bt_topMenu_rss_Click(sender As Object, e As EventArgs) Handles bt_topMenu_rss.Click
        ' This button refreshes the feed without changing the view; the bottom button also shows
        ' the RSS view.
        checkRSSFeed()
    End Sub

    Private Sub bt_bottom_rssSeries_Click(sender As Object, e As EventArgs) Handles bt_bottom_rssSeries.Click
        checkRSSFeed()
        showWindow("rss")
    End Sub

    Private Sub bt_topMenu_openRSSNews_Click(sender As Object, e As EventArgs) Handles bt_topMenu_openRSSNews.Click, bt_bottom_rssNews.Click
        showRssNews()
    End Sub

    ''' <summary>
    ''' Reads the news feed and puts its matching items as a page in the RSS view, which is brought
    ''' to the front when show is True.
    ''' </summary>
    Private Sub showRssNews(Optional show As Boolean = True)
        ' Made on first use, on the window's thread, as the page control wants a single-threaded
        ' apartment; the workers that reach frm_main from their own thread build a hidden copy of
        ' the window, which so goes without it.
        If IsNothing(wb_rssNews) Then
            wb_rssNews = New WebBrowser With {.Name = "wb_rssNews", .Dock = DockStyle.Fill, .ScriptErrorsSuppressed = True}
            pnl_rss.Controls.Add(wb_rssNews)
            wb_rssNews.BringToFront()
        End If
        ' Each call replaces the whole page with a fresh read of the news feed.
        wb_rssNews.DocumentText = checkRSSFeedNews().ToString
        If show Then showWindow("rss")
    End Sub

    Private Sub bt_bottom_soNews_Click(sender As Object, e As EventArgs) Handles bt_bottom_soNews.Click
        showSONews()
        showWindow("rss")
    End Sub

    ''' <summary>
    ''' Reads the program's news feed and lists its titles in the RSS view.
    ''' </summary>
    Private Sub showSONews()
        ' checkSORSSFeedNews fills rssSONews, which is read right after, so the order matters.
        checkSORSSFeedNews()
        ' Clearing first keeps repeated timer ticks from appending the same titles again.
        rtb_soNews.Clear()
        For Each item In rssSONews
            rtb_soNews.AppendText(item.elementToMatchValue & vbCrLf)
        Next
    End Sub

    Private Sub tmr_rssGetFeed_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetFeed.Tick
        checkRSSFeed()
    End Sub

    Private Sub tmr_rssGetFeedNews_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetFeedNews.Tick
        showRssNews(readLineTextFile(fileConfig, 34).ToLower = "true")
    End Sub

    Private Sub tmr_rssGetSO_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetSO.Tick
        showSONews()
    End Sub
#End Region

#Region "Discover"
    Private Sub bt_topMenu_discover_Click(sender As Object, e As EventArgs) Handles bt_topMenu_discover.Click
        ' The same button toggles between the discover view and the series list.
        showWindow(IIf(pnl_discoverMain.Visible, "series", "discover"))
    End Sub

    Private Sub bt_airingToday_Click(sender As Object, e As EventArgs) Handles bt_airingToday.Click
        discoverTv("airing_today")
    End Sub

    Private Sub bt_discoverRecent_Click(sender As Object, e As EventArgs) Handles bt_discoverRecent.Click
        discoverTv("discover_recent")
    End Sub

    Private Sub bt_discoverAdvanced_Click(sender As Object, e As EventArgs) Handles bt_discoverAdvanced.Click
        frm_discoverAdvanced.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' With minimize to tray on (config line 45), a minimized window leaves the taskbar for the
    ''' tray icon; a double-click on the icon brings it back.
    ''' </summary>
    Private Sub frm_main_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized AndAlso readLineTextFile(fileConfig, 45).ToLower = "true" Then
            ' A NotifyIcon without an icon is not displayed, so the window's icon is given to it
            ' before it is shown.
            tray_so.Icon = Me.Icon
            tray_so.Visible = True
            Me.Visible = False
            Me.ShowInTaskbar = False
        End If
    End Sub

    Private Sub tray_so_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles tray_so.MouseDoubleClick
        ' The window is made visible before its state is restored, undoing the minimize steps in
        ' reverse.
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
        Me.ShowInTaskbar = True
        tray_so.Visible = False
    End Sub

    ''' <summary>
    ''' Checks every two minutes; on the first tick of a new day it starts the database update at
    ''' the hour set in the options (config line 44, "true;hour").
    ''' </summary>
    Private Sub tmr_updateSeries_Tick(sender As Object, e As EventArgs) Handles tmr_updateSeries.Tick
        ' Serie.replaceDate gives today as yyyyMMdd; for example, a lastUpdate of "20170304" on 5
        ' March 2017 passes because 20170305 > 20170304.
        If Serie.replaceDate(Now) > CInt(lastUpdate) Then
            If readLineTextFile(fileConfig, 44).Split(";")(0).ToLower = "true" Then
                If Format(Now, "%H") = readLineTextFile(fileConfig, 44).Split(";")(1) Then
                    ' lastUpdate is set before the update starts, so later ticks in the same hour
                    ' do not start it again.
                    lastUpdate = Serie.replaceDate(Now)
                    ' Going through the button handler reuses its busy check and screen lock.
                    bt_updateDb_Click(bt_updateDb, EventArgs.Empty)
                End If
            End If
        End If
    End Sub
End Class
