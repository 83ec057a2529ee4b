' Main window of a series tracker, which loads the saved series and redraws their list on a
' BackgroundWorker while panel_wait covers the panels. Removing a series, the sort buttons, the
' update button and the hourly timer all repeat one pattern: hide the panels, show panel_wait,
' then start bWorker_drawSeriesList or apiCommand.bWorker_updateDatabase. Most details handlers
' act only when the shared selectedSerieId (and, for episodes, selectedSeason and selectedEpisode)
' is not empty. They fetch the series with getSerie, change it, then save it with writeSerieToXml,
' and most also call loadSeriesArray. Per-series RSS settings are kept one per line in
' serieConfigFile, loaded into the RSS tab when it is opened and written back line by line. Timers
' run the RSS checks, token refresh, the scheduled database update and the image rotation, and
' each one reads its settings from numbered lines of the config file when it fires.
Imports System.IO

Public Class formMain
    ''' <summary>
    ''' Read by tmr_updateSeries_Tick: while this is True, the scheduled database update is not
    ''' started on the hour.
    ''' </summary>
    Public Property updating As Boolean
    ''' <summary>
    ''' Hour of the last update check in yyyyMMddHH form, as written by tmr_updateSeries_Tick.
    ''' </summary>
    Public Property lastUpdate As String
    ''' <summary>
    ''' Banner file names of the selected series; each one is shown by putting
    ''' My.Settings.bannersUrl in front of it. rtb_serieDetails_TextChanged fills the list and
    ''' pb_seriesDetailsBanner_Click steps through it. An empty list makes the banner click show the
    ''' local banner file instead.
    ''' </summary>
    Public Property selectedSerieBanners As New List(Of String)
    ''' <summary>
    ''' Season picture names, filled together with the banners and stepped through in the same way
    ''' by pb_seriesDetailsSeason_Click; an empty list clears the season picture.
    ''' </summary>
    Public Property selectedSerieSeasons As New List(Of String)

    ''' <summary>
    ''' Mono raises Load again whenever the window is made anew, as when ShowInTaskbar changes on
    ''' going to the tray and back. The start runs once.
    ''' </summary>
    Private started As Boolean

    ''' <summary>
    ''' Start-up order: the instance check, theme and top menu come first, then loadSeriesArray
    ''' before drawFiltersPanel, and only then the list redraw on the worker. The subtitle list and
    ''' the three timers are set up afterwards from the config file, while the redraw is still
    ''' running.
    ''' </summary>
    Private Sub formMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If started Then Exit Sub
        started = True

        fileCommand.CheckForExistingInstance()
        loadTheme()
        drawTopMenu()
        loadSeriesArray()
        drawFiltersPanel()

        panel_wait.Show()
        flp_showHide.Visible = False
        ' RunWorkerAsync throws while the worker is still busy, so the buttons and the timer of
        ' this form start bWorker_drawSeriesList and bWorker_updateDatabase only when it is free.
        bWorker_drawSeriesList.RunWorkerAsync()

        'subtitles
        'get them from file
        Dim allSubtitles() As String = fileCommand.readLineTextFile(fileConfig, 46).Split(";")
        cb_serieSubtitles.Items.Clear()

        For Each subtitle In allSubtitles
            cb_serieSubtitles.Items.Add(subtitle.Split("*")(0))
        Next

        If Not IsNothing(cb_serieSubtitles.Items) Then
            cb_serieSubtitles.SelectedIndex = 0
        End If

        'get series rss
        If fileCommand.readLineTextFile(fileConfig, 30) <> "" Then tmr_rssGetFeed.Interval = (60000 * CInt(fileCommand.readLineTextFile(fileConfig, 30)))
        tmr_rssGetFeed.Enabled = fileCommand.readLineTextFile(fileConfig, 27)

        'get news rss
        If fileCommand.readLineTextFile(fileConfig, 33) <> "" Then tmr_rssGetFeedNews.Interval = (60000 * CInt(fileCommand.readLineTextFile(fileConfig, 33)))
        tmr_rssGetFeedNews.Enabled = fileCommand.readLineTextFile(fileConfig, 31)

        'see if images changed automatically
        tmr_changeImages.Enabled = fileCommand.readLineTextFile(fileConfig, 48)

    End Sub
    Private Sub button_addSerie_Click(sender As Object, e As EventArgs) Handles button_addSerie.Click
        form_addSeries.ShowDialog()
    End Sub
    Private Sub button_removeSerie_Click(sender As Object, e As EventArgs) Handles button_removeSerie.Click

        If selectedSerieId <> "" Then

            Dim thisSerie As Serie = getSerie(selectedSerieId)

            'confirm user
            If Not IsNothing(thisSerie) AndAlso MsgBox(readLineTextFile(langPath, 41) & " " & thisSerie.seriesName & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The banner path is stored with "/" and is turned into a Windows path here. The
                ' banner file, the series xml beside the folder and then the folder with all its
                ' contents are removed in that order, and each step is skipped when its target is
                ' missing. An exception stops the remaining steps, and the series stays in
                ' seriesList.
                Try
                    'delete banner
                    If File.Exists(Application.StartupPath & "\data\series\" & thisSerie.id & "\" & thisSerie.banner.Replace("/", "\")) Then
                        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\series\" & thisSerie.id & "\" & thisSerie.banner.Replace("/", "\"))
                    End If

                    'delete serie xml file
                    If File.Exists(Application.StartupPath & "\data\series\" & thisSerie.id & ".xml") Then
                        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\series\" & thisSerie.id & ".xml")
                    End If

                    'delete serie directory
                    If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\data\series\" & thisSerie.id & "\") Then
                        My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\data\series\" & thisSerie.id & "\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If

                    'reset selected values
                    selectedSerieId = ""
                    ' Clearing the selection before the redraw means every handler that tests
                    ' selectedSerieId <> "" ignores the removed series from now on.
                    selectedSeason = ""
                    selectedEpisode = ""

                    'remove from series list and reload array
                    seriesList.Remove(thisSerie)
                    loadSeriesArray()

                    'refresh series list
                    panel_wait.Show()
                    flp_rightSide.Hide()

                    flp_showHide.Visible = False
                    bWorker_drawSeriesList.RunWorkerAsync()
                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' The panels are hidden and panel_wait is shown even when an update is already running; in
    ''' that case the running update simply goes on and no second one is started.
    ''' </summary>
    Private Sub bt_updateDb_Click(sender As Object, e As EventArgs) Handles bt_updateDb.Click
        flp_showHide.Hide()
        flp_rightSide.Hide()
        panel_wait.Show()
        If Not apiCommand.bWorker_updateDatabase.IsBusy Then apiCommand.bWorker_updateDatabase.RunWorkerAsync()
    End Sub
    Private Sub button_Options_Click(sender As Object, e As EventArgs) Handles button_Options.Click
        formOptions.ShowDialog()
    End Sub
    Private Sub button_onTop_Click(sender As Object, e As EventArgs) Handles button_onTop.Click
        If Me.TopMost = False Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub
    Private Sub button_expandRightSide_Click(sender As Object, e As EventArgs) Handles button_expandRightSide.Click
        If expanded = "true" Then
            expanded = "false"
            flp_rightSide.Visible = False
            For i = 1105 To 570 Step -5
                Me.Width = i
            Next
            ' Me.Width minus ClientSize.Width is the frame width. For example, with a frame of 16
            ' and flp_leftSide.Right at 560, the window becomes 576 wide and the client area ends
            ' exactly at the left panel.
            Me.Width = flp_leftSide.Right + (Me.Width - Me.ClientSize.Width)
            writeLineTextFile(fileConfig, 25, "false")
        Else
            expanded = "true"
            For i = 570 To 1105 Step 5
                Me.Width = i
            Next
            Me.Width = flp_backMostRightside.Right + (Me.Width - Me.ClientSize.Width)
            flp_rightSide.Visible = True
            writeLineTextFile(fileConfig, 25, "true")
        End If
    End Sub
    ''' <summary>
    ''' Each sort button ("all", "archive", "toSee") stores the filter text and its sortType in the
    ''' shared fields, then starts the redraw. A click while a redraw is running is ignored, because
    ''' RunWorkerAsync throws on a busy worker.
    ''' </summary>
    Private Sub bt_allSeries_Click(sender As Object, e As EventArgs) Handles bt_allSeries.Click
        If bWorker_drawSeriesList.IsBusy Then Exit Sub
        sortText = tb_filter.Text
        sortType = "all"
        panel_wait.Show()
        flp_rightSide.Hide()

        flp_showHide.Visible = False
        bWorker_drawSeriesList.RunWorkerAsync()
    End Sub
    Private Sub bt_archive_Click(sender As Object, e As EventArgs) Handles bt_archive.Click
        If bWorker_drawSeriesList.IsBusy Then Exit Sub
        sortText = tb_filter.Text
        sortType = "archive"
        panel_wait.Show()
        flp_rightSide.Hide()

        flp_showHide.Visible = False
        bWorker_drawSeriesList.RunWorkerAsync()
    End Sub
    Private Sub bt_toSee_Click(sender As Object, e As EventArgs) Handles bt_toSee.Click
        If bWorker_drawSeriesList.IsBusy Then Exit Sub
        sortText = tb_filter.Text
        sortType = "toSee"
        panel_wait.Show()
        flp_rightSide.Hide()

        flp_showHide.Visible = False
        bWorker_drawSeriesList.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Only sortText changes here, so the last chosen sortType stays in force when the filter is
    ''' applied.
    ''' </summary>
    Private Sub bt_filter_Click(sender As Object, e As EventArgs) Handles bt_filter.Click
        If bWorker_drawSeriesList.IsBusy Then Exit Sub
        sortText = tb_filter.Text
        panel_wait.Show()

        flp_showHide.Visible = False
        bWorker_drawSeriesList.RunWorkerAsync()
    End Sub
    Private Sub bt_goBack2_Click(sender As Object, e As EventArgs)
        panel_wait.Show()
        flp_rightSide.Hide()
        flp_showHide.Visible = False
        apiCommand.bWorker_updateDatabase.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Opening tab 1 loads the selected series' archive flag and RSS settings into the controls.
    ''' Setting Checked to a new value raises the CheckedChanged handlers below. Those handlers
    ''' write back the same value that was just read, so loading the tab rewrites the series xml and
    ''' config lines but does not change their content.
    ''' </summary>
    Private Sub tab_seriesExpanded_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tab_seriesExpanded.SelectedIndexChanged
        If tab_seriesExpanded.SelectedIndex = 1 And selectedSerieId <> "" Then

            Dim thisSerie As Serie = getSerie(selectedSerieId)

            'serie config
            Dim thisConfig As serieConfig = getSerieConfig(selectedSerieId)

            'serie config
            'archieved
            If thisSerie.arquived.ToLower = "true" Then
                ckb_serieArchived.Checked = True
            Else
                ckb_serieArchived.Checked = False
            End If

            'follow rss
            If thisConfig.followRss = True Then
                ckb_followRss.Checked = True
                pnl_rssConfig.Enabled = True
            Else
                ckb_followRss.Checked = False
                pnl_rssConfig.Enabled = False
            End If

            If thisConfig.showRssNotification = True Then
                ckb_showRssNotification.Checked = True
            Else
                ckb_showRssNotification.Checked = False
            End If

            tb_elementToMatch.Text = thisConfig.elementToMatch
            tb_keywordsRss.Text = thisConfig.RssKeywords
            tb_notKeywordsRss.Text = thisConfig.RssNotKeywords

            rtb_elementsAndCommands.Clear()
            For Each elementAndCommand In thisConfig.elementsAndCommands
                rtb_elementsAndCommands.Text += "[" & elementAndCommand.elementId & IIf(Not IsNothing(elementAndCommand.commandDownload), ";" & "download>" & elementAndCommand.commandDownload, "") & IIf(Not IsNothing(elementAndCommand.commandRun), ";" & "run>" & elementAndCommand.commandRun, "") & "]" + vbCrLf
            Next

            'attributes
            If thisConfig.elementWithAttribute = True Then
                ckb_attributesRss.Checked = True
            Else
                ckb_attributesRss.Checked = False
            End If
            tb_attributeToMatch.Text = thisConfig.elementWithAttributeToMatch

            rtb_attributesAndCommands.Clear()
            For Each attributeAndCommand In thisConfig.attributesAndCommands
                rtb_attributesAndCommands.Text += "[" & attributeAndCommand.attributeId & IIf(Not IsNothing(attributeAndCommand.commandDownload), ";" & "download>" & attributeAndCommand.commandDownload, "") & IIf(Not IsNothing(attributeAndCommand.commandRun), ";" & "run>" & attributeAndCommand.commandRun, "") & "]" + vbCrLf
            Next

            'element namespace
            tb_rssNameSpace.Text = thisConfig.RssNameSpace
            'element namespace link
            tb_rssNameSpaceLink.Text = thisConfig.RssNameSpaceLink

        End If
    End Sub
    Private Sub bt_editLink1_Click(sender As Object, e As EventArgs) Handles bt_editLink1.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)

            Dim link As String = InputBox(readLineTextFile(Application.StartupPath & "\data\lang\" & readLineTextFile(Application.StartupPath & "\data\SO2017.cfg", 1) & ".txt", 33), "Link1", thisSerie.userLink1)
            If link = "" And thisSerie.userLink1 = "" Then
                showError("999", "Please insert a valid link!")
            Else
                If link <> "" Then
                    Dim tmpCheck As Boolean = False
                    If link.Contains("https://") Then
                        tmpCheck = True
                        thisSerie.userLink1 = link
                    ElseIf link.Contains("http") And tmpCheck = False Then
                        thisSerie.userLink1 = link
                    Else
                        thisSerie.userLink1 = "http://" & link
                    End If
                    writeSerieToXml(thisSerie)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as bt_editLink1_Click, applied to userLink2.
    ''' </summary>
    Private Sub bt_editLink2_Click(sender As Object, e As EventArgs) Handles bt_editLink2.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            Dim link As String = InputBox(readLineTextFile(Application.StartupPath & "\data\lang\" & readLineTextFile(Application.StartupPath & "\data\SO2017.cfg", 1) & ".txt", 33), "Link2", thisSerie.userLink2)
            If link = "" And thisSerie.userLink2 = "" Then
                showError("999", "Please insert a valid link!")
            Else
                If link <> "" Then
                    Dim tmpCheck As Boolean = False
                    If link.Contains("https://") Then
                        tmpCheck = True
                        thisSerie.userLink2 = link
                    ElseIf link.Contains("http") And tmpCheck = False Then
                        thisSerie.userLink2 = link
                    Else
                        thisSerie.userLink2 = "http://" & link
                    End If
                    writeSerieToXml(thisSerie)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Process.Start hands the stored link to the shell, which opens it with the default handler. A
    ''' failure is reported as a browser error, and an empty link is reported as not valid.
    ''' </summary>
    Private Sub bt_link1_Click(sender As Object, e As EventArgs) Handles bt_link1.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            If thisSerie.userLink1 <> "" Then
                Try
                    System.Diagnostics.Process.Start(thisSerie.userLink1)
                Catch ex As Exception
                    showError("999", "Couldn't start browser!")
                End Try
            Else
                showError("999", "Link not valid!")
            End If
        End If
    End Sub
    Private Sub bt_link2_Click(sender As Object, e As EventArgs) Handles bt_link2.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            If thisSerie.userLink2 <> "" Then
                Try
                    System.Diagnostics.Process.Start(thisSerie.userLink2)
                Catch ex As Exception
                    showError("999", "Couldn't start browser!")
                End Try
            Else
                showError("999", "Link not valid!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The chosen folder replaces seriesPath and is saved right away. Cancelling the dialog leaves
    ''' the path unchanged.
    ''' </summary>
    Private Sub bt_editSeriePath_Click(sender As Object, e As EventArgs) Handles bt_editSeriePath.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            Dim folder = New FolderBrowserDialog
            If folder.ShowDialog = DialogResult.OK Then
                thisSerie.seriesPath = folder.SelectedPath
                writeSerieToXml(thisSerie)
                loadSeriesArray()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The folder is opened through the shell. Nothing happens when no path is stored, and a
    ''' failure is shown with the exception.
    ''' </summary>
    Private Sub bt_openSeriePath_Click(sender As Object, e As EventArgs) Handles bt_openSeriePath.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            If thisSerie.seriesPath <> "" Then
                Try
                    System.Diagnostics.Process.Start(thisSerie.seriesPath)
                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' The title page address is built from imdbId; a series with no imdbId does nothing.
    ''' </summary>
    Private Sub bt_serieImdb_Click(sender As Object, e As EventArgs) Handles bt_serieImdb.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            If thisSerie.imdbId <> "" Then
                Try
                    System.Diagnostics.Process.Start("http://imdb.com/title/" & thisSerie.imdbId)
                Catch ex As Exception
                    showError("999", "Couldn't start browser!")
                End Try
            End If
        End If
    End Sub
    Private Sub bt_serieSubtitle_Click(sender As Object, e As EventArgs) Handles bt_serieSubtitle.Click
        If selectedSerieId <> "" AndAlso cb_serieSubtitles.SelectedIndex <> -1 Then
            ' The combo index picks the matching "name*url" entry, and every "$" in the url is
            ' replaced by the series name. An entry with no "*", or a link that nothing opens, is
            ' logged as the other links are.
            Try
                Dim target As String = fileCommand.readLineTextFile(fileConfig, 46).Split(";")(cb_serieSubtitles.SelectedIndex).Split("*")(1).Replace("$", getSerie(selectedSerieId).seriesName)
                System.Diagnostics.Process.Start(target)
            Catch ex As Exception
                showError("999", ex)
            End Try
        End If
    End Sub
    Private Sub pb_seriesDetailsBanner_Click() Handles pb_seriesDetailsBanner.Click
        If selectedSerieId <> "" And readLineTextFile(fileConfig, 47).ToLower = "true" Then
            If selectedSerieBanners.Count <> 0 Then
                If Not IsNothing(selectedSerieBanners) Then
                    If Not IsNothing(pb_seriesDetailsBanner.ImageLocation) Then
                        Dim tmpNumber As Byte = 0
                        ' The loop keeps the position after the last match. With three banners and
                        ' the second one showing (i = 1), tmpNumber becomes 2, so the third is
                        ' shown next. With the third showing, tmpNumber becomes 3, which equals
                        ' Count, so it resets to 0.
                        For i As Byte = 0 To selectedSerieBanners.Count - 1
                            If pb_seriesDetailsBanner.ImageLocation.ToLower = (My.Settings.bannersUrl & selectedSerieBanners(i).ToLower).ToLower Then
                                tmpNumber = i + 1
                            End If
                        Next
                        If tmpNumber = selectedSerieBanners.Count Then tmpNumber = 0
                        Try
                            pb_seriesDetailsBanner.ImageLocation = My.Settings.bannersUrl & selectedSerieBanners(tmpNumber)
                        Catch
                        End Try
                    Else
                        pb_seriesDetailsBanner.ImageLocation = My.Settings.bannersUrl & selectedSerieBanners(0)
                    End If
                End If
            Else
                Dim thisSerie As Serie = getSerie(selectedSerieId)
                If File.Exists(Application.StartupPath & "\data\series\" & thisSerie.id & "\" & IIf(thisSerie.banner.Contains("/"), thisSerie.banner.Replace("/", "\"), thisSerie.banner)) Then
                    ' Image.FromStream needs its stream to stay open for as long as the image is
                    ' used, so a copy of it is shown and the stream is closed. The stored banner
                    ' path uses "/" and is turned into a Windows path here.
                    Using fileStream As New FileStream(Application.StartupPath & "\data\series\" & thisSerie.id & "\" & IIf(thisSerie.banner.Contains("/"), thisSerie.banner.Replace("/", "\"), thisSerie.banner), FileMode.Open, FileAccess.Read), banner As Image = Image.FromStream(fileStream)
                        pb_seriesDetailsBanner.Image = New Bitmap(banner)
                    End Using
                Else
                    Using fileStream As New FileStream(Application.StartupPath & "\data\themes\" & "Error.jpg", FileMode.Open, FileAccess.Read), banner As Image = Image.FromStream(fileStream)
                        pb_seriesDetailsBanner.Image = New Bitmap(banner)
                    End Using
                End If
            End If
        End If
    End Sub
    Private Sub pb_actor_Click() Handles pb_actor.Click
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)
            If Not IsNothing(thisSerie.actors) Then
                If thisSerie.actors.Count <> 0 Then
                    Dim tmpNumber As Byte = 0
                    For i As Byte = 0 To thisSerie.actors.Count - 1
                        If lbl_actorName.Text.ToLower.Contains(thisSerie.actors(i).name.ToLower) Then
                            tmpNumber = i + 1
                        End If
                    Next
                    If tmpNumber = thisSerie.actors.Count Then tmpNumber = 0
                    If readLineTextFile(fileConfig, 47).ToLower = "true" Then
                        Try
                            pb_actor.ImageLocation = My.Settings.bannersUrl & thisSerie.actors(tmpNumber).image
                        Catch
                        End Try
                    End If
                    lbl_actorName.Text = thisSerie.actors(tmpNumber).name & " " & readLineTextFile(langPath, 81) & ":"
                    lbl_actorRole.Text = thisSerie.actors(tmpNumber).role
                End If
            End If
        End If
    End Sub
    Private Sub pb_seriesDetailsSeason_Click() Handles pb_seriesDetailsSeason.Click
        If selectedSerieId <> "" And readLineTextFile(fileConfig, 47).ToLower = "true" Then
            If selectedSerieSeasons.Count <> 0 Then
                If Not IsNothing(selectedSerieSeasons) Then
                    If Not IsNothing(pb_seriesDetailsSeason.ImageLocation) Then
                        Dim tmpNumber As Byte = 0
                        For i As Byte = 0 To selectedSerieSeasons.Count - 1
                            If pb_seriesDetailsSeason.ImageLocation.ToLower = (My.Settings.bannersUrl & selectedSerieSeasons(i).ToLower).ToLower Then
                                tmpNumber = i + 1
                            End If
                        Next
                        If tmpNumber = selectedSerieSeasons.Count Then tmpNumber = 0
                        Try
                            pb_seriesDetailsSeason.ImageLocation = My.Settings.bannersUrl & selectedSerieSeasons(tmpNumber)
                        Catch
                        End Try
                    Else
                        pb_seriesDetailsSeason.ImageLocation = My.Settings.bannersUrl & selectedSerieSeasons(0)
                    End If
                End If
            Else
                pb_seriesDetailsSeason.ImageLocation = Nothing
            End If
        Else
            pb_seriesDetailsSeason.ImageLocation = Nothing
        End If
    End Sub
    ''' <summary>
    ''' visuals.drawSerieDetails fills this read-only box for each series shown. Its banner and
    ''' season picture names are fetched then, and its first actor and season picture shown.
    ''' </summary>
    Private Sub rtb_serieDetails_TextChanged(sender As Object, e As EventArgs) Handles rtb_serieDetails.TextChanged
        ' The lists and the actor picture are cleared first, so an exception from the fetch leaves
        ' them empty rather than holding the previous series' pictures.
        selectedSerieBanners.Clear()
        selectedSerieSeasons.Clear()
        pb_actor.ImageLocation = Nothing
        If selectedSerieId <> "" AndAlso readLineTextFile(fileConfig, 47).ToLower = "true" Then
            Try
                selectedSerieBanners = apiCommand.getSerieImages(selectedSerieId, "series")
                selectedSerieSeasons = apiCommand.getSerieImages(selectedSerieId, "season")
                If getSerie(selectedSerieId).actors.Count <> 0 Then pb_actor.ImageLocation = My.Settings.bannersUrl & getSerie(selectedSerieId).actors(0).image
            Catch ex As Exception
                showError("999", ex)
            End Try
        End If
        ' The picture still on screen belongs to the previous series and matches no entry in the
        ' new list, so the call shows the new list's first season picture, or clears the picture
        ' when the list is empty.
        pb_seriesDetailsSeason_Click()
    End Sub
    ''' <summary>
    ''' Stores the check state as the text "true" or "false" in arquived, saves the series and
    ''' reloads the array. sender.checked is late-bound, so it is resolved at run time.
    ''' </summary>
    Private Sub cb_serieArchived_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_serieArchived.CheckedChanged
        If selectedSerieId <> "" Then
            Dim thisSerie As Serie = getSerie(selectedSerieId)

            If sender.checked = True Then
                thisSerie.arquived = "true"
            Else
                thisSerie.arquived = "false"
            End If
            writeSerieToXml(thisSerie)
            loadSeriesArray()
        End If
    End Sub
    Private Sub ckb_followRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_followRss.CheckedChanged
        'serie config
        If selectedSerieId <> "" Then
            Dim thisConfig As serieConfig = getSerieConfig(selectedSerieId)

            If sender.checked = True Then
                writeLineTextFile(thisConfig.serieConfigFile, 1, "true")
                pnl_rssConfig.Enabled = True
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 1, "false")
                pnl_rssConfig.Enabled = False
            End If

        End If
    End Sub
    Private Sub ckb_showRssNotification_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_showRssNotification.CheckedChanged
        'serie config
        If selectedSerieId <> "" Then
            Dim thisConfig As serieConfig = getSerieConfig(selectedSerieId)

            If sender.checked = True Then
                writeLineTextFile(thisConfig.serieConfigFile, 2, "true")
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 2, "false")
            End If
        End If
    End Sub
    Private Sub ckb_attributesRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attributesRss.CheckedChanged
        'serie config
        If selectedSerieId <> "" Then
            Dim thisConfig As serieConfig = getSerieConfig(selectedSerieId)

            If sender.checked = True Then
                writeLineTextFile(thisConfig.serieConfigFile, 7, "true")
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 7, "false")
            End If

        End If
    End Sub
    Private Sub lbl_SaveSerieRSS_Click(sender As Object, e As EventArgs) Handles lbl_SaveSerieRSS.Click
        'serie config
        If selectedSerieId <> "" Then
            Dim thisConfig As serieConfig = getSerieConfig(selectedSerieId)

            If Not IsNothing(tb_elementToMatch.Text) Then
                writeLineTextFile(thisConfig.serieConfigFile, 3, tb_elementToMatch.Text)
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 3, "")
            End If
            If Not IsNothing(tb_keywordsRss.Text) Then
                writeLineTextFile(thisConfig.serieConfigFile, 4, tb_keywordsRss.Text)
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 4, "")
            End If
            If Not IsNothing(tb_notKeywordsRss.Text) Then
                writeLineTextFile(thisConfig.serieConfigFile, 5, tb_notKeywordsRss.Text)
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 5, "")
            End If

            If Not IsNothing(rtb_elementsAndCommands.Text) Then
                ' Removing the line feeds joins the bracketed entries into one line, so they fit
                ' the single config line and do not spill onto the lines that follow.
                writeLineTextFile(thisConfig.serieConfigFile, 6, rtb_elementsAndCommands.Text.Replace(vbLf, ""))
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 6, "")
            End If


            If Not IsNothing(tb_attributeToMatch.Text) Then
                writeLineTextFile(thisConfig.serieConfigFile, 8, tb_attributeToMatch.Text)
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 8, "")
            End If
            If Not IsNothing(rtb_attributesAndCommands.Text) Then
                writeLineTextFile(thisConfig.serieConfigFile, 9, rtb_attributesAndCommands.Text.Replace(vbLf, ""))
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 9, "")
            End If

            If Not IsNothing(tb_rssNameSpace.Text) Then
                writeLineTextFile(thisConfig.serieConfigFile, 10, tb_rssNameSpace.Text)
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 10, "")
            End If
            If Not IsNothing(tb_rssNameSpaceLink.Text) Then
                writeLineTextFile(thisConfig.serieConfigFile, 11, tb_rssNameSpaceLink.Text)
            Else
                writeLineTextFile(thisConfig.serieConfigFile, 11, "")
            End If

            MsgBox(readLineTextFile(langPath, 67))
        End If
    End Sub
    ''' <summary>
    ''' One handler for every listed control in the details and RSS tabs: the hover colour is set
    ''' through late binding on BackColor.
    ''' </summary>
    Public Sub serieDetailsLabels_MouseHover(sender As Object, e As EventArgs) Handles rtb_episodeComments.MouseHover, bt_openEpisodePath.MouseHover, _
            bt_editEpisodePath.MouseHover, rtb_episodeDetails.MouseHover, bt_episodeImdb.MouseHover, rtb_rss.MouseHover, _
            lbl_checkRssNewsNow.MouseHover, lbl_checkRssNow.MouseHover, bt_serieSubtitle.MouseHover, lbl_actorRole.MouseHover, _
            lbl_actorName.MouseHover, rtb_serieComments.MouseHover, rtb_serieDetails.MouseHover, bt_serieImdb.MouseHover, _
            bt_openSeriePath.MouseHover, bt_editSeriePath.MouseHover, bt_link2.MouseHover, bt_editLink2.MouseHover, _
            bt_link1.MouseHover, bt_editLink1.MouseHover, lbl_SaveSerieRSS.MouseHover, rtb_attributesAndCommands.MouseHover, _
            tb_rssNameSpaceLink.MouseHover, tb_attributeToMatch.MouseHover, rtb_elementsAndCommands.MouseHover, _
            tb_rssNameSpace.MouseHover, tb_notKeywordsRss.MouseHover, tb_elementToMatch.MouseHover, tb_keywordsRss.MouseHover
        sender.BackColor = tab_button_OnHoverColor
    End Sub
    Public Sub serieDetailsLabels_MouseLeave(sender As Object, e As EventArgs) Handles rtb_episodeComments.MouseLeave, bt_openEpisodePath.MouseLeave, _
            bt_editEpisodePath.MouseLeave, rtb_episodeDetails.MouseLeave, bt_episodeImdb.MouseLeave, rtb_rss.MouseLeave, _
            lbl_checkRssNewsNow.MouseLeave, lbl_checkRssNow.MouseLeave, bt_serieSubtitle.MouseLeave, lbl_actorRole.MouseLeave, _
            lbl_actorName.MouseLeave, rtb_serieComments.MouseLeave, rtb_serieDetails.MouseLeave, bt_serieImdb.MouseLeave, _
            bt_openSeriePath.MouseLeave, bt_editSeriePath.MouseLeave, bt_link2.MouseLeave, bt_editLink2.MouseLeave, _
            bt_link1.MouseLeave, bt_editLink1.MouseLeave, lbl_SaveSerieRSS.MouseLeave, rtb_attributesAndCommands.MouseLeave, _
            tb_rssNameSpaceLink.MouseLeave, tb_attributeToMatch.MouseLeave, rtb_elementsAndCommands.MouseLeave, _
            tb_rssNameSpace.MouseLeave, tb_notKeywordsRss.MouseLeave, tb_elementToMatch.MouseLeave, tb_keywordsRss.MouseLeave
        ' Leaving a control restores its normal colour. Leaving one of the two comment boxes also
        ' saves its text, even when nothing was changed.
        sender.BackColor = tab_button_NormalColor


        If TypeOf sender Is RichTextBox Then
            ' The series comments are saved to the series xml and the array is reloaded.
            If sender.name = "rtb_serieComments" And selectedSerieId <> "" Then
                Dim thisSerie As Serie = getSerie(selectedSerieId)
                thisSerie.comments = rtb_serieComments.Text
                writeSerieToXml(thisSerie)
                loadSeriesArray()
            End If

            ' The episode is found through getEpisode and then matched by id in
            ' thisSerie.episodes. The comment is written into that list, which is the one
            ' writeSerieToXml saves. An episode with no match saves nothing.
            If sender.name = "rtb_episodeComments" And selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then
                Dim thisSerie As Serie = getSerie(selectedSerieId)
                Dim tmpEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)

                For Each episod In thisSerie.episodes
                    If tmpEpisode.id = episod.id Then
                        episod.comments = rtb_episodeComments.Text
                        writeSerieToXml(thisSerie)
                        loadSeriesArray()
                    End If
                Next

            End If

        End If
    End Sub
    ''' <summary>
    ''' The episode's title page address is built from its imdbId. Nothing happens when the episode
    ''' is not found or has no imdbId.
    ''' </summary>
    Private Sub bt_episodeImdb_Click(sender As Object, e As EventArgs) Handles bt_episodeImdb.Click
        If selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then
            Dim tmpEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)
            If Not IsNothing(tmpEpisode) Then
                If tmpEpisode.imdbId <> "" Then
                    Try
                        System.Diagnostics.Process.Start("http://imdb.com/title/" & tmpEpisode.imdbId)
                    Catch ex As Exception
                        showError("999", "Couldn't start browser!")
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The chosen folder is copied onto the episode with the same id inside thisSerie.episodes,
    ''' because that list is what writeSerieToXml saves; the series is then saved and the array
    ''' reloaded.
    ''' </summary>
    Private Sub bt_editEpisodePath_Click(sender As Object, e As EventArgs) Handles bt_editEpisodePath.Click
        If selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then
            Dim tmpEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)

            Dim folder As New FolderBrowserDialog
            If folder.ShowDialog = DialogResult.OK Then
                tmpEpisode.filePath = folder.SelectedPath

                Dim thisSerie As Serie = getSerie(selectedSerieId)
                For Each episod In thisSerie.episodes
                    If tmpEpisode.id = episod.id Then
                        episod.filePath = tmpEpisode.filePath
                        writeSerieToXml(thisSerie)
                        loadSeriesArray()
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' The episode's stored path is opened through the shell; an empty path does nothing.
    ''' </summary>
    Private Sub bt_openEpisodePath_Click(sender As Object, e As EventArgs) Handles bt_openEpisodePath.Click
        If selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then

            Dim tmpEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)

            If tmpEpisode.filePath <> "" Then
                Try
                    System.Diagnostics.Process.Start(tmpEpisode.filePath)
                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If
    End Sub
    Private Sub lbl_checkRssNewsNow_Click(sender As Object, e As EventArgs) Handles lbl_checkRssNewsNow.Click
        rss.checkRSSFeedNews()
        If readLineTextFile(fileConfig, 34) = True Then
            rssNewsReader.Show()
        End If
    End Sub
    ''' <summary>
    ''' Runs the series feed check at once, outside the tmr_rssGetFeed schedule.
    ''' </summary>
    Private Sub lbl_checkRssNow_Click(sender As Object, e As EventArgs) Handles lbl_checkRssNow.Click
        rss.checkRSSFeed()
    End Sub
    ''' <summary>
    ''' Replaces the shared apiToken with the one returned by apiCommand.refreshToken each time the
    ''' timer fires.
    ''' </summary>
    Private Sub tmr_refreshToken_Tick(sender As Object, e As EventArgs) Handles tmr_refreshToken.Tick
        apiToken = apiCommand.refreshToken
    End Sub
    Private Sub tmr_rssGetFeed_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetFeed.Tick
        rss.checkRSSFeed()
    End Sub
    Private Sub tmr_rssGetFeedNews_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetFeedNews.Tick
        rss.checkRSSFeedNews()
        If readLineTextFile(fileConfig, 34) = True Then
            rssNewsReader.Show()
        End If
    End Sub
    Private Sub tmr_updateSeries_Tick(sender As Object, e As EventArgs) Handles tmr_updateSeries.Tick
        ' lastUpdate must hold a yyyyMMddHH number. It is advanced before the hour checks below, so
        ' those checks run only on the first tick of each hour. The designer sets this timer to
        ' tick every two minutes.
        Dim thisHour As String = replaceDate(Now) & Format(Now, "HH")
        If CLng(thisHour) > CLng(lastUpdate) Then

            lastUpdate = thisHour
            If readLineTextFile(fileConfig, 44).Split(";")(0).ToLower = "true" And updating <> True Then
                ' "%H" gives the hour with no leading zero, so the stored hour has to be written
                ' the same way, "3" and not "03".
                If Format(Now, "%H") = readLineTextFile(fileConfig, 44).Split(";")(1) Then
                    flp_showHide.Hide()
                    flp_rightSide.Hide()
                    panel_wait.Show()
                    apiCommand.bWorker_updateDatabase.RunWorkerAsync()
                End If
            End If

            ' With "%H" the midnight hour reads "0", so the list is redrawn on the first tick of a
            ' new day.
            If Format(Now, "%H") = "24" Or Format(Now, "%H") = "0" Then
                panel_wait.Show()
                flp_showHide.Visible = False
                If Not bWorker_drawSeriesList.IsBusy Then bWorker_drawSeriesList.RunWorkerAsync()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the date as a yyyyMMdd number. In a .NET format string, "/" stands for the culture's
    ''' date separator, so the text can come out with "-", "." or "/" between the parts, and all
    ''' three are removed before the conversion. tmr_updateSeries_Tick appends the hour to this
    ''' number to compare whole hours.
    ''' </summary>
    Public Function replaceDate(data As Date) As Integer
        Dim needToReplace As String = Format(data, "yyyy/MM/dd")
        If needToReplace.Contains("-") Then needToReplace = needToReplace.Replace("-", "")
        If needToReplace.Contains("/") Then needToReplace = needToReplace.Replace("/", "")
        If needToReplace.Contains(".") Then needToReplace = needToReplace.Replace(".", "")
        Return CInt(needToReplace)
    End Function
    ''' <summary>
    ''' Undoes formMain_Resize: the window is shown again, put back in the taskbar, and the tray
    ''' icon is hidden.
    ''' </summary>
    Private Sub tray_so_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles tray_so.MouseDoubleClick
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
        Me.ShowInTaskbar = True
        tray_so.Visible = False
    End Sub
    Private Sub formMain_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If readLineTextFile(Application.StartupPath & "\data\SO2017.cfg", 45).ToLower = "true" Then
            If CType(sender, Form).WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Minimized
                Me.Visible = False
                Me.ShowInTaskbar = False
                tray_so.Visible = True
            End If
        End If
    End Sub
    Private Sub tmr_changeImages_Tick(sender As Object, e As EventArgs) Handles tmr_changeImages.Tick
        If selectedSerieId <> "" AndAlso readLineTextFile(fileConfig, 47).ToLower = "true" AndAlso readLineTextFile(fileConfig, 48).ToLower = "true" Then
            pb_seriesDetailsBanner_Click()
            pb_seriesDetailsSeason_Click()
            pb_actor_Click()

        End If
    End Sub
End Class
