''' <summary>
''' The 4.2 look of formMain: the theme colours read by loadTheme, the top menu and filter buttons,
''' and the series list that bWorker_drawSeriesList builds, with the seasons and episodes views and
''' the details shown on the right side (tab_seriesExpanded and the episodes tab).
''' </summary>
Module visuals
    ''' <summary>
    ''' sortType is "all", "archive" or "toSee"; sortText is the name filter.
    ''' </summary>
    Public Property sortType As String = "all"
    ''' <summary>
    ''' DoWork matches this text case-insensitively as a substring of each series name. An empty
    ''' text keeps every series, since any name contains "". loadTheme resets both filters.
    ''' </summary>
    Public Property sortText As String = ""
    ''' <summary>
    ''' "true" while the right side is shown, as stored on line 25 of the config file.
    ''' </summary>
    Public Property expanded As String
    Public Property theme As String
    ''' <summary>
    ''' These paths stay Nothing until loadTheme runs. formRssNewsConfig and the other forms read
    ''' the config and language files through them, so loadTheme must run before any of those forms.
    ''' </summary>
    Public Property fileConfig As String
    Public Property langPath As String
    ''' <summary>
    ''' formColorPicker writes the nine colour lines back to this same file.
    ''' </summary>
    Public Property themePath As String

    ''' <summary>
    ''' These hold the colours as loadTheme last read them, and formColorPicker starts its swatches
    ''' from them. Setting one alone recolours nothing; loadTheme and the draw routines apply them.
    ''' </summary>
    Public Property leftSideNormalColor As Color
    Public Property flpFiltersNormalColor As Color
    Public Property flpFiltersActiveColor As Color
    Public Property flpFiltersOnHoverColor As Color
    Public Property flpFiltersOnHoverTextColor As Color
    Public Property flpFiltersTextColor As Color
    Public Property tab_button_NormalColor As Color
    Public Property tab_button_OnHoverColor As Color
    Public Property tab_button_textColor As Color

    ''' <summary>
    ''' Reads the config, language and theme paths and the theme colours, and colours formMain.
    ''' The theme file is data\themes\&lt;theme&gt;\theme.cfg (the theme name is line 7 of
    ''' data\SO2017.cfg), one colour a line as a 32-bit ARGB integer (-16777216 is opaque black):
    ''' 1 leftSideNormalColor (window and list background), 2 flpFiltersNormalColor (menu and
    ''' filter buttons), 3 flpFiltersActiveColor (selected button), 4 flpFiltersOnHoverColor,
    ''' 5 flpFiltersOnHoverTextColor, 6 flpFiltersTextColor, 7 tab_button_NormalColor (series
    ''' panels and the right side's labels and boxes), 8 tab_button_OnHoverColor,
    ''' 9 tab_button_textColor.
    ''' </summary>
    Public Sub loadTheme()
        ' The paths come first, because every later step reads through fileConfig, langPath or
        ' themePath.
        fileConfig = Application.StartupPath & "\data\SO2017.cfg"
        langPath = Application.StartupPath & "\data\lang\" & readLineTextFile(fileConfig, 1) & ".txt"
        theme = readLineTextFile(fileConfig, 7)
        themePath = Application.StartupPath & "\data\themes\" & theme & "\theme.cfg"

        ' The filters are reset here, so after a theme save the redrawn list again shows every
        ' unarchived series with no name filter.
        sortText = ""
        sortType = "all"

        ' Each line goes through CInt into Color.FromArgb; for example "-1" gives opaque white. An
        ' empty or missing line makes CInt throw, so a theme file with fewer than nine lines stops
        ' loadTheme before formMain is coloured.
        leftSideNormalColor = Color.FromArgb(CInt(readLineTextFile(themePath, 1)))
        flpFiltersNormalColor = Color.FromArgb(CInt(readLineTextFile(themePath, 2)))
        flpFiltersActiveColor = Color.FromArgb(CInt(readLineTextFile(themePath, 3)))
        flpFiltersOnHoverColor = Color.FromArgb(CInt(readLineTextFile(themePath, 4)))
        flpFiltersOnHoverTextColor = Color.FromArgb(CInt(readLineTextFile(themePath, 5)))
        flpFiltersTextColor = Color.FromArgb(CInt(readLineTextFile(themePath, 6)))
        tab_button_NormalColor = Color.FromArgb(CInt(readLineTextFile(themePath, 7)))
        tab_button_OnHoverColor = Color.FromArgb(CInt(readLineTextFile(themePath, 8)))
        tab_button_textColor = Color.FromArgb(CInt(readLineTextFile(themePath, 9)))

        With formMain
            .BackColor = leftSideNormalColor
            ' The window and its main panels all take the background colour, so the gaps between
            ' series panels match the window.
            For Each flp As Control In {.flp_leftSide, .flp_showHide, .flp_filters, .flp_seasons, .flp_episodesList, .flp_seriesList, .flp_backMostRightside, .flp_rightSide, .panel_wait}
                flp.BackColor = leftSideNormalColor
            Next
            .lbl_wait.ForeColor = flpFiltersTextColor
            ' colourPage recurses into each page's panels and tabs, so controls nested on the
            ' right side are coloured too.
            For Each page As TabPage In {.tab_series, .tab_episodes, .tab_rss}
                colourPage(page)
            Next

            ' Button captions come from fixed lines of the language file. The IMDB captions are
            ' fixed text, and drawSerieDetails and episodeRow_Click later append the ids to them.
            .bt_serieImdb.Text = "IMDB"
            .bt_serieSubtitle.Text = readLineTextFile(langPath, 23)
            .bt_editSeriePath.Text = readLineTextFile(langPath, 21)
            .bt_openSeriePath.Text = readLineTextFile(langPath, 22)
            .bt_editLink1.Text = readLineTextFile(langPath, 19) & " 1"
            .bt_link1.Text = readLineTextFile(langPath, 20) & " 1"
            .bt_editLink2.Text = readLineTextFile(langPath, 19) & " 2"
            .bt_link2.Text = readLineTextFile(langPath, 20) & " 2"
            .bt_episodeImdb.Text = "IMDB"
            .bt_editEpisodePath.Text = readLineTextFile(langPath, 21)
            .bt_openEpisodePath.Text = readLineTextFile(langPath, 22)
            .ckb_serieArchived.Text = readLineTextFile(langPath, 5)
            .ckb_followRss.Text = readLineTextFile(langPath, 50)
            .ckb_showRssNotification.Text = readLineTextFile(langPath, 51)
            .lbl_elementToMatch.Text = readLineTextFile(langPath, 52)
            .lbl_rssKeywords.Text = readLineTextFile(langPath, 53)
            .lbl_rssNotKeywords.Text = readLineTextFile(langPath, 54)
            .lbl_rssNameSpace.Text = readLineTextFile(langPath, 55)
            .lbl_elementsAndCommands.Text = readLineTextFile(langPath, 56)
            .ckb_attributesRss.Text = readLineTextFile(langPath, 57)
            .lbl_attributesAndCommands.Text = readLineTextFile(langPath, 58)
            .lbl_SaveSerieRSS.Text = readLineTextFile(langPath, 59)

            ' The window is as wide as the left side, or reaches to the right side's end.
            expanded = readLineTextFile(fileConfig, 25)
            If expanded = "true" Then
                .Width = .flp_backMostRightside.Right + (.Width - .ClientSize.Width)
                .flp_rightSide.Visible = True
            Else
                .flp_rightSide.Visible = False
                .Width = .flp_leftSide.Right + (.Width - .ClientSize.Width)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Labels, boxes and check boxes of a right side page, nested panels and tabs included.
    ''' </summary>
    Private Sub colourPage(parent As Control)
        ' A TabPage with UseVisualStyleBackColor set paints its visual-style background instead of
        ' BackColor, so it is switched off first.
        If TypeOf parent Is TabPage Then CType(parent, TabPage).UseVisualStyleBackColor = False
        parent.BackColor = leftSideNormalColor
        For Each ctrl As Control In parent.Controls
            ' Text-bearing controls take the panel colours, and check boxes sit on the window
            ' colour. Buttons, picture boxes and any other controls keep their own colours.
            If TypeOf ctrl Is Label Or TypeOf ctrl Is TextBoxBase Or TypeOf ctrl Is ComboBox Then
                ctrl.BackColor = tab_button_NormalColor
                ctrl.ForeColor = tab_button_textColor
            ElseIf TypeOf ctrl Is CheckBox Then
                ctrl.BackColor = leftSideNormalColor
                ctrl.ForeColor = flpFiltersTextColor
            ElseIf TypeOf ctrl Is Panel Or TypeOf ctrl Is TabControl Then
                colourPage(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The top menu, the filter buttons and the season buttons all pass through here, so the five
    ''' filter colours of the picker apply to all of them.
    ''' </summary>
    Private Sub colourButton(bt As Bunifu.Framework.UI.BunifuFlatButton)
        bt.Normalcolor = flpFiltersNormalColor
        bt.Activecolor = flpFiltersActiveColor
        bt.OnHovercolor = flpFiltersOnHoverColor
        bt.OnHoverTextColor = flpFiltersOnHoverTextColor
        bt.Textcolor = flpFiltersTextColor
        bt.BackColor = flpFiltersNormalColor
    End Sub

    Public Sub drawTopMenu()
        With formMain
            .flp_topMenu.BackColor = leftSideNormalColor
            .button_addSerie.Text = readLineTextFile(langPath, 1)
            .button_removeSerie.Text = readLineTextFile(langPath, 2)
            .bt_updateDb.Text = readLineTextFile(langPath, 39)
            .button_Options.Text = readLineTextFile(langPath, 3)
            For Each bt In {.button_addSerie, .button_removeSerie, .bt_updateDb, .button_Options, .button_onTop, .button_expandRightSide}
                colourButton(bt)
            Next
        End With
    End Sub

    Public Sub drawFiltersPanel()
        With formMain
            .flp_filters.BackColor = leftSideNormalColor
            .bt_allSeries.Text = readLineTextFile(langPath, 4)
            .bt_archive.Text = readLineTextFile(langPath, 5)
            .bt_toSee.Text = readLineTextFile(langPath, 6)
            For Each bt In {.bt_allSeries, .bt_archive, .bt_toSee, .bt_filter}
                colourButton(bt)
            Next
            .tb_filter.BackColor = tab_button_NormalColor
            .tb_filter.ForeColor = tab_button_textColor
        End With
    End Sub

    ''' <summary>
    ''' The local banner of a series, or the theme folder's Error.jpg when it has none.
    ''' </summary>
    Private Function loadBanner(serie As Serie) As Image
        ' "/" in the stored banner becomes "\". For example, a banner "graphical/abc.jpg" is
        ' looked for at data\series\<id>\graphical\abc.jpg.
        Dim path As String = Application.StartupPath & "\data\series\" & serie.id & "\" & serie.banner.Replace("/", "\")
        ' The fallback picture lies directly in data\themes, not in the folder of the chosen
        ' theme.
        If serie.banner = "" OrElse Not System.IO.File.Exists(path) Then path = Application.StartupPath & "\data\themes\Error.jpg"
        ' When neither file exists, the PictureBox gets Nothing and shows no picture.
        If Not System.IO.File.Exists(path) Then Return Nothing
        ' The image is copied into a new Bitmap before the Using block closes the stream. An image
        ' made by Image.FromStream needs its stream for as long as it lives, so the copy lets the
        ' file be closed and not stay locked.
        Using fs As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Return New Bitmap(Image.FromStream(fs))
        End Using
    End Function

    ''' <summary>"Season 01  Episode 02 - date" for an episode.</summary>
    Private Function episodeText(ep As Episode) As String
        Return readLineTextFile(langPath, 98) & IIf(Val(ep.airedSeason) < 10, " 0", " ") & ep.airedSeason & "  " & readLineTextFile(langPath, 99) & IIf(Val(ep.airedEpisodeNumber) < 10, " 0", " ") & ep.airedEpisodeNumber & " - " & ep.firstAired
    End Function

    Private Function newLabel(text As String, x As Integer, y As Integer, width As Integer, tag As String) As Label
        Dim lb As New Label
        ' With AutoSize off and a fixed height of 15, long text is cut at the given width. The tag
        ' repeats the series id or episode number, so a click on the label resolves the same way
        ' as a click on its row.
        lb.AutoSize = False
        lb.Location = New Point(x, y)
        lb.Size = New Size(width, 15)
        lb.Text = text
        lb.Tag = tag
        lb.BackColor = tab_button_NormalColor
        lb.ForeColor = tab_button_textColor
        lb.TextAlign = ContentAlignment.MiddleLeft
        Return lb
    End Function

#Region "Series list"
    ''' <summary>
    ''' Builds a panel for each series that the filter keeps; the panels are put on
    ''' formMain.flp_seriesList when the work completes. It must not touch formMain, whose
    ''' default instance belongs to the UI thread.
    ''' </summary>
    Public WithEvents bWorker_drawSeriesList As New ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True}

    ''' <summary>
    ''' This handler runs on the worker thread. It reads seriesList, sortText and sortType as they
    ''' are when the work starts.
    ''' </summary>
    Private Sub bWorker_drawSeriesList_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles bWorker_drawSeriesList.DoWork
        Dim shownSeries As New List(Of Serie)
        For Each ser As Serie In seriesList
            If Not ser.seriesName.ToLower.Contains(sortText.ToLower) Then Continue For
            Select Case sortType
                Case "all"
                    ' "all" means not archived; archived series appear only under "archive". An
                    ' arquived value other than true or false, in any case, fits none of the three
                    ' filters. Any other sortType shows no series at all.
                    If ser.arquived.ToLower = "false" Then shownSeries.Add(ser)
                Case "archive"
                    If ser.arquived.ToLower = "true" Then shownSeries.Add(ser)
                Case "toSee"
                    ' Not archived, with a next unseen episode that has aired or has an air date.
                    Dim nextToSee As Episode = ser.toSee(ser)
                    If ser.arquived.ToLower = "false" AndAlso Not IsNothing(nextToSee) AndAlso nextToSee.firstAired <> "" Then shownSeries.Add(ser)
            End Select
        Next
        ' The list is ordered by Serie's own default comparison.
        shownSeries.Sort()

        Dim panels As New List(Of Panel)
        Dim i As Integer = 0
        For Each serie As Serie In shownSeries
            Dim seriesPanel As New Panel
            ' The panel's Tag carries the series id. RunWorkerCompleted and seriesPanel_Click read
            ' it to mark and select the series.
            seriesPanel.Name = "panel_" & serie.id
            seriesPanel.Tag = serie.id
            ' Layout: the panel is 505 wide. The banner is 175 wide at the left, and four 15-high
            ' labels stand at y 3, 20, 37 and 54, each running from x 185 to 500.
            seriesPanel.Size = New Size(505, 72)
            seriesPanel.BorderStyle = BorderStyle.FixedSingle
            seriesPanel.BackColor = tab_button_NormalColor

            Dim picBanner As New PictureBox
            picBanner.SizeMode = PictureBoxSizeMode.StretchImage
            picBanner.Location = New Point(3, 3)
            picBanner.Size = New Size(175, 64)
            picBanner.Tag = serie.id
            picBanner.Image = loadBanner(serie)
            seriesPanel.Controls.Add(picBanner)

            Dim lb_name As Label = newLabel(serie.seriesName, 185, 3, 315, serie.id)
            lb_name.Font = New Font(lb_name.Font, FontStyle.Bold)
            seriesPanel.Controls.Add(lb_name)

            seriesPanel.Controls.Add(newLabel(serie.airsDayOfWeek & " - " & serie.airsTime & "  " & serie.network, 185, 20, 315, serie.id))

            Dim nextToSee As Episode = serie.toSee(serie)
            Dim lb_toSee As Label
            If Not IsNothing(nextToSee) Then
                lb_toSee = newLabel(readLineTextFile(langPath, 6) & ": " & episodeText(nextToSee), 185, 37, 315, serie.id)
            Else
                lb_toSee = newLabel(readLineTextFile(langPath, 6) & ": " & readLineTextFile(langPath, 7), 185, 37, 315, serie.id)
            End If
            seriesPanel.Controls.Add(lb_toSee)

            Dim nextEp As Episode = serie.getNextEp(serie)
            If Not IsNothing(nextEp) Then
                seriesPanel.Controls.Add(newLabel(readLineTextFile(langPath, 9) & ": " & episodeText(nextEp), 185, 54, 315, serie.id))
            Else
                seriesPanel.Controls.Add(newLabel(readLineTextFile(langPath, 9) & ": " & readLineTextFile(langPath, 8), 185, 54, 315, serie.id))
            End If

            ' Every child carries the series id as its tag, so a click on the banner or on any
            ' label selects the series just as a click on the panel does.
            AddHandler seriesPanel.Click, AddressOf seriesPanel_Click
            For Each ctrl As Control In seriesPanel.Controls
                AddHandler ctrl.Click, AddressOf seriesPanel_Click
            Next
            panels.Add(seriesPanel)

            i += 1
            ' Integer "/" yields a Double here. For example, 1 of 3 gives 33.33, which CInt turns
            ' into 33; the last panel always gives 100. The loop never runs on an empty list, so
            ' there is no division by zero.
            bWorker_drawSeriesList.ReportProgress(CInt(i / shownSeries.Count * 100))
        Next
        e.Result = panels
    End Sub

    Private Sub bWorker_drawSeriesList_ProgressChanged(sender As Object, e As ComponentModel.ProgressChangedEventArgs) Handles bWorker_drawSeriesList.ProgressChanged
        formMain.lbl_wait.Text = readLineTextFile(langPath, 16) & " " & e.ProgressPercentage.ToString & "%"
        ' The clamp keeps the value inside the bar's 0 to 100 range, which a ProgressBar requires.
        formMain.prg_wait.Value = Math.Min(100, Math.Max(0, e.ProgressPercentage))
    End Sub

    Private Sub bWorker_drawSeriesList_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles bWorker_drawSeriesList.RunWorkerCompleted
        With formMain
            ' Reading e.Result after a failure throws, so on an error the old panels are left in
            ' place and only the error is logged.
            If e.Error IsNot Nothing Then
                showError("999", e.Error)
            Else
                ' Suspending layout lets the flow panel arrange all the new panels once, instead
                ' of after each one.
                .flp_seriesList.SuspendLayout()
                .flp_seriesList.Controls.Clear()
                For Each seriesPanel As Panel In CType(e.Result, List(Of Panel))
                    ' The selected series keeps its Fixed3D border across redraws, such as a theme
                    ' save or a go back.
                    If seriesPanel.Tag.ToString = selectedSerieId Then seriesPanel.BorderStyle = BorderStyle.Fixed3D
                    .flp_seriesList.Controls.Add(seriesPanel)
                Next
                .flp_seriesList.ResumeLayout()
            End If
            ' The wait panel is hidden on success and on error alike.
            .prg_wait.Value = 0
            .panel_wait.Hide()
            .flp_showHide.Visible = True
            ' In a single-line If, both statements after Then depend on the condition. Only when
            ' no series is selected are the seasons and episodes emptied.
            If selectedSerieId = "" Then .flp_seasons.Controls.Clear() : .flp_episodesList.Controls.Clear()
            ' bt_season_Click hid the right side on go back. It comes back only when the window is
            ' expanded and a series is still selected.
            If expanded = "true" And selectedSerieId <> "" Then .flp_rightSide.Show()
        End With
    End Sub

    ''' <summary>
    ''' Selects the series whose panel was clicked, shows its details and its seasons.
    ''' </summary>
    Public Sub seriesPanel_Click(sender As Object, e As EventArgs)
        ' The sender may be the panel, its banner or a label; all of them carry the series id. Any
        ' earlier season and episode choice is dropped.
        selectedSerieId = sender.Tag.ToString
        selectedSeason = ""
        selectedEpisode = ""
        For Each seriesPanel As Control In formMain.flp_seriesList.Controls
            ' Every control in flp_seriesList is a Panel added by RunWorkerCompleted. IIf returns
            ' an Object, which is converted back to a BorderStyle here.
            CType(seriesPanel, Panel).BorderStyle = IIf(seriesPanel.Tag.ToString = selectedSerieId, BorderStyle.Fixed3D, BorderStyle.FixedSingle)
        Next

        Dim serie As Serie = getSerie(selectedSerieId)
        ' A series missing from seriesList changes only the borders and leaves the right side as
        ' it was.
        If IsNothing(serie) Then Exit Sub
        drawSerieDetails(serie)
        drawSeasons(serie)
        ' Episodes of the previously chosen season are removed, since no season of the new series
        ' is chosen yet.
        formMain.flp_episodesList.Controls.Clear()
        If expanded = "true" Then formMain.flp_rightSide.Show()
    End Sub

    Private Sub drawSerieDetails(serie As Serie)
        With formMain
            ' The first page shows the new series; the settings page is filled when it is opened.
            .tab_main.SelectedIndex = 0
            .tab_seriesExpanded.SelectedIndex = 0
            .rtb_serieDetails.Text = readLineTextFile(langPath, 24) & ": " & serie.seriesName & vbNewLine _
                & readLineTextFile(langPath, 25) & ": " & serie.status & vbNewLine _
                & readLineTextFile(langPath, 26) & ": " & serie.firstAired & vbNewLine _
                & readLineTextFile(langPath, 27) & ": " & serie.network & vbNewLine _
                & readLineTextFile(langPath, 28) & ": " & serie.runtime & vbNewLine _
                & readLineTextFile(langPath, 29) & ": " & serie.genre & vbNewLine _
                & readLineTextFile(langPath, 30) & ": " & serie.rating & vbNewLine _
                & readLineTextFile(langPath, 31) & ": " & serie.siteRating & "/" & serie.siteRatingCount & vbNewLine & vbNewLine _
                & readLineTextFile(langPath, 32) & ": " & serie.overview
            .rtb_serieComments.Text = serie.comments
            .bt_serieImdb.Text = "IMDB: " & serie.imdbId
            .bt_link1.Text = readLineTextFile(langPath, 20) & " 1: " & serie.userLink1
            .bt_link2.Text = readLineTextFile(langPath, 20) & " 2: " & serie.userLink2
            .bt_openSeriePath.Text = readLineTextFile(langPath, 22) & ": " & serie.seriesPath
            .pb_seriesDetailsBanner.SizeMode = PictureBoxSizeMode.Zoom
            .pb_seriesDetailsBanner.Image = loadBanner(serie)

            ' The later 4.2 shows the first actor beside the details.
            Dim found() As Control = .Controls.Find("lbl_actorName", True)
            ' Controls.Find searches nested controls too. Both labels are cleared first, so a
            ' series without actors doesn't keep the previous series' actor.
            If found.Length <> 0 Then
                found(0).Text = ""
                .Controls.Find("lbl_actorRole", True)(0).Text = ""
                If Not IsNothing(serie.actors) AndAlso serie.actors.Count <> 0 Then
                    found(0).Text = serie.actors(0).name & " " & readLineTextFile(langPath, 81) & ":"
                    .Controls.Find("lbl_actorRole", True)(0).Text = serie.actors(0).role
                End If
            End If
        End With
    End Sub
#End Region

#Region "Seasons and episodes"
    ''' <summary>
    ''' A go back button and a button for each season of the series, in formMain.flp_seasons.
    ''' </summary>
    Private Sub drawSeasons(serie As Serie)
        ' Seasons appear in the order they first occur among the episodes. The Name check drops
        ' duplicates and empty seasons are skipped; for example, seasons "1", "1", "2", "0" give
        ' go back, 1, 2 and 0.
        Dim flp As FlowLayoutPanel = formMain.flp_seasons
        flp.Controls.Clear()
        flp.Controls.Add(seasonButton("bt_goBack", readLineTextFile(langPath, 12)))
        For Each ep As Episode In serie.episodes
            If ep.airedSeason <> "" AndAlso Not flp.Controls.ContainsKey("bt_season" & ep.airedSeason) Then
                flp.Controls.Add(seasonButton("bt_season" & ep.airedSeason, readLineTextFile(langPath, 98) & " " & ep.airedSeason))
            End If
        Next
    End Sub

    Private Function seasonButton(name As String, text As String) As Bunifu.Framework.UI.BunifuFlatButton
        Dim bt As New Bunifu.Framework.UI.BunifuFlatButton
        bt.Name = name
        bt.Text = text
        ' Only the season buttons are tabs; go back is a plain button.
        bt.IsTab = name <> "bt_goBack"
        bt.IconVisible = False
        bt.TextAlign = ContentAlignment.MiddleCenter
        ' Each button is as wide as its measured text plus 12 pixels of padding, and 25 pixels
        ' high.
        bt.Size = New Size(TextRenderer.MeasureText(text, bt.TextFont).Width + 12, 25)
        bt.Cursor = Cursors.Hand
        colourButton(bt)
        AddHandler bt.Click, AddressOf bt_season_Click
        Return bt
    End Function

    Private Sub bt_season_Click(sender As Object, e As EventArgs)
        selectedEpisode = ""
        ' The button's Name tells go back apart from a season. A season button's name carries the
        ' season, so "bt_season3" selects "3".
        If sender.Name = "bt_goBack" Then
            ' Back to the series list alone, drawn again with the filter in use.
            selectedSeason = ""
            With formMain
                .flp_seasons.Controls.Clear()
                .flp_episodesList.Controls.Clear()
                .panel_wait.Show()
                .flp_rightSide.Hide()
                .flp_showHide.Visible = False
            End With
            ' RunWorkerAsync throws while the worker is busy. The running work then finishes the
            ' redraw and hides the wait panel itself.
            If Not bWorker_drawSeriesList.IsBusy Then bWorker_drawSeriesList.RunWorkerAsync()
        Else
            selectedSeason = sender.Name.ToString.Replace("bt_season", "")
            drawEpisodes(getSerie(selectedSerieId), selectedSeason)
        End If
    End Sub

    ''' <summary>
    ''' A row for each episode of the season in formMain.flp_episodesList: seen, number, air date
    ''' and name. Each row's Tag is the episode number that selectedEpisode takes.
    ''' </summary>
    Private Sub drawEpisodes(serie As Serie, season As String)
        ' A season is matched as an exact string, so "1" and "01" count as different seasons. Rows
        ' follow the episodes' stored order.
        Dim flp As FlowLayoutPanel = formMain.flp_episodesList
        flp.SuspendLayout()
        flp.Controls.Clear()
        For Each ep As Episode In serie.episodes
            If ep.airedSeason = season Then
                Dim row As New Panel
                row.Name = "pnl_episode" & ep.airedEpisodeNumber
                ' The row and all its children carry the episode number, so episodeRow_Click
                ' resolves it whichever part is clicked.
                row.Tag = ep.airedEpisodeNumber
                row.Size = New Size(505, 25)
                row.BorderStyle = BorderStyle.FixedSingle
                row.BackColor = tab_button_NormalColor

                Dim cb_viewed As New CheckBox
                ' episodeRow_Click looks for this exact name to tell a seen-mark click from a
                ' plain selection.
                cb_viewed.Name = "cb_viewed"
                cb_viewed.Tag = ep.airedEpisodeNumber
                cb_viewed.Location = New Point(8, 3)
                cb_viewed.Size = New Size(16, 17)
                cb_viewed.Checked = ep.viewed.ToLower = "true"
                row.Controls.Add(cb_viewed)

                ' Columns: number at x 35 (width 35), air date at x 75 (width 80) and name at x
                ' 160 (width 340), ending at 500 within the 505-wide row.
                row.Controls.Add(newLabel(ep.airedEpisodeNumber, 35, 4, 35, ep.airedEpisodeNumber))
                row.Controls.Add(newLabel(ep.firstAired, 75, 4, 80, ep.airedEpisodeNumber))
                row.Controls.Add(newLabel(ep.episodeName, 160, 4, 340, ep.airedEpisodeNumber))

                AddHandler row.Click, AddressOf episodeRow_Click
                For Each ctrl As Control In row.Controls
                    AddHandler ctrl.Click, AddressOf episodeRow_Click
                Next
                flp.Controls.Add(row)
            End If
        Next
        flp.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Selects the episode of the clicked row and shows it on the episodes page. A click on the
    ''' row's check box also marks the episode seen or unseen.
    ''' </summary>
    Private Sub episodeRow_Click(sender As Object, e As EventArgs)
        selectedEpisode = sender.Tag.ToString
        For Each row As Control In formMain.flp_episodesList.Controls
            ' Every control in flp_episodesList is a row Panel added by drawEpisodes.
            CType(row, Panel).BorderStyle = IIf(row.Tag.ToString = selectedEpisode, BorderStyle.Fixed3D, BorderStyle.FixedSingle)
        Next

        Dim serie As Serie = getSerie(selectedSerieId)
        ' The lookup uses selectedSeason from bt_season_Click together with the row's episode
        ' number.
        Dim ep As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)
        If IsNothing(ep) Then Exit Sub
        ' The CheckBox toggles itself before raising Click, so Checked is already the new state.
        ' The whole series file is written, and seriesList is then reloaded from disk. The series
        ' panels keep their old texts until the worker draws them again.
        If sender.Name = "cb_viewed" Then
            ep.viewed = sender.Checked.ToString.ToLower
            writeSerieToXml(serie)
            loadSeriesArray()
        End If
        With formMain
            .rtb_episodeDetails.Text = episodeText(ep) & vbNewLine & ep.episodeName & vbNewLine & vbNewLine _
                & readLineTextFile(langPath, 32) & ": " & ep.overview & vbNewLine & vbNewLine _
                & readLineTextFile(langPath, 34) & ": " & ep.guestStars & vbNewLine _
                & readLineTextFile(langPath, 35) & ": " & ep.directors & vbNewLine _
                & readLineTextFile(langPath, 36) & ": " & ep.writers & vbNewLine _
                & readLineTextFile(langPath, 31) & ": " & ep.siteRating & "/" & ep.siteRatingCount
            .rtb_episodeComments.Text = ep.comments
            .bt_episodeImdb.Text = "IMDB: " & ep.imdbId
            .bt_openEpisodePath.Text = readLineTextFile(langPath, 22) & ": " & ep.filePath
            .pb_episodeBanner.SizeMode = PictureBoxSizeMode.Zoom
            ' The picture is cleared first, so an episode without a filename shows no picture
            ' rather than the previous episode's.
            .pb_episodeBanner.Image = Nothing
            If ep.filename <> "" Then
                Try
                    ' The picture loads synchronously from the bannersUrl setting plus the
                    ' filename. A failure is only logged, under code "999".
                    .pb_episodeBanner.Load(My.Settings.bannersUrl & ep.filename)
                Catch ex As Exception
                    showError("999", "Couldn't load image: " & ep.filename)
                End Try
            End If
            .tab_main.SelectedIndex = 1
            ' The episodes page is brought to the front, and the right side is shown only in
            ' expanded mode.
            If expanded = "true" Then .flp_rightSide.Show()
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Writes the error to the error log. Code "0" also shows the message. ex is an Exception or
    ''' a String.
    ''' </summary>
    Public Sub showError(erro As String, ByVal ex As Object)
        Dim message As String
        ' ex is an Object so callers can pass either kind. An Exception adds its full ToString to
        ' the log, while a String is logged as the message alone.
        If TypeOf ex Is Exception Then
            message = CType(ex, Exception).Message
            writeErrorLog(Now & "- Error: " & erro & vbNewLine & Now & "Exp Message: " & message & vbNewLine & Now & "Exp details: " & ex.ToString)
        Else
            message = CType(ex, String)
            writeErrorLog(Now & "- Error: " & erro & vbNewLine & Now & "Exp Message: " & message)
        End If
        ' Only code "0" shows the message. testd's show button passes "0"; the other calls in
        ' these files pass "999" and only write to the log.
        If erro = "0" Then MsgBox(message)
    End Sub
End Module
