' Builds and themes the main window's interface for a list of TV series and their episodes.
' loadScreen reads the chosen theme and language from config files into this module's colour
' properties, then applies them with translated captions to the form's menus and detail panels.
' Two background workers build series-list panels and per-season episode panels into shared lists.
' Their completion handlers move those panels onto the form's left side and unlock the screen.
' Click handlers keep the selected series, season and episode in step, fill the detail panels and
' call the watched-marking routines, which save and reload the series and then redraw the episode
' list.
Imports System.ComponentModel
Imports System.Threading

Module visuals
    ''' <summary>
    ''' Holds panels built by the series-list worker. The worker clears it at the start of each run
    ''' and its completion handler adds every entry to the left side, so it only ever holds the
    ''' latest build.
    ''' </summary>
    Public Property tempSeriesPanels As New List(Of Panel)
    ''' <summary>
    ''' Holds panels built by the episode-list worker: a column header panel first, then one row per
    ''' episode of the selected season. The worker clears it before building.
    ''' </summary>
    Public Property tempEpisodesPanels As New List(Of Panel)
    ''' <summary>
    ''' Filter read by the series-list worker. "all" keeps unarchived series, "archive" keeps
    ''' archived ones, and "toSee" keeps unarchived series whose episode to see has an air date. Any
    ''' other value lets no series through.
    ''' </summary>
    Public Property sortType As String
    ''' <summary>
    ''' Substring the series name must contain, compared case-insensitively. loadScreen sets it to
    ''' the empty string, which matches every name.
    ''' </summary>
    Public Property sortText As String
    Public Property theme As String
    Public Property themeError As Boolean
    ''' <summary>
    ''' Main configuration file, read by entry index through readLineTextFile.
    ''' </summary>
    Public Property fileConfig As String
    Public Property langPath As String
    Public Property themePath As String
    ''' <summary>
    ''' Theme folder path that already ends in a directory separator, so icon file names such as
    ''' 11.png are appended to it directly.
    ''' </summary>
    Public Property themeImages As String
    ''' <summary>
    ''' Filled by loadScreen from entry 2 of the main config through an implicit conversion to
    ''' Boolean.
    ''' </summary>
    Public Property lockSObounds As Boolean

    ''' <summary>
    ''' Each theme group below (left menu, top menu, bottom bar, series panels, middle view) holds
    ''' colours for its container and its buttons. Most groups also have a flag for a one-pixel
    ''' button border. loadScreen fills them, and panel-building code reads them again whenever it
    ''' creates controls.
    ''' </summary>
    Public Property theme_leftMenu_backColor As Color
    Public Property theme_leftMenu_bt_textColor As Color
    Public Property theme_leftMenu_bt_backColor As Color
    Public Property theme_leftMenu_bt_onHoverColor As Color
    Public Property theme_leftMenu_bt_onPressColor As Color
    Public Property theme_leftMenu_bt_border As Boolean

    Public Property theme_topMenu_backColor As Color
    Public Property theme_topMenu_bt_textColor As Color
    Public Property theme_topMenu_bt_backColor As Color
    Public Property theme_topMenu_bt_onHoverColor As Color
    Public Property theme_topMenu_bt_onPressColor As Color
    Public Property theme_topMenu_bt_border As Boolean

    Public Property theme_bottomBar_backColor As Color
    Public Property theme_bottomBar_bt_textColor As Color
    Public Property theme_bottomBar_bt_backColor As Color
    Public Property theme_bottomBar_bt_onHoverColor As Color
    Public Property theme_bottomBar_bt_onPressColor As Color
    Public Property theme_bottomBar_bt_border As Boolean

    Public Property theme_panelSerie_backColor As Color
    Public Property theme_panelSerie_normalTextColor As Color
    Public Property theme_panelSerie_todayTextColor As Color
    Public Property theme_panelSerie_endedColor As Color
    Public Property theme_panelSerie_bt_backColor As Color
    Public Property theme_panelSerie_bt_onHoverColor As Color
    Public Property theme_panelSerie_bt_textColor As Color

    Public Property theme_middleView_backColor As Color
    Public Property theme_middleView_bt_textColor As Color
    Public Property theme_middleView_bt_backColor As Color
    Public Property theme_middleView_bt_onHoverColor As Color
    Public Property theme_middleView_bt_onPressColor As Color
    Public Property theme_middleView_bt_border As Boolean

    ''' <summary>
    ''' Reads the main config, the language file and the theme file, then applies colours, icons and
    ''' captions to frm_main. It also resets the series filter to unarchived series with no name
    ''' text.
    ''' </summary>
    Public Sub loadScreen()
        ' Entry 7 of the main config names the theme folder. It is read first because the theme
        ' file path and image folder below are built from it.
        theme = readLineTextFile(Application.StartupPath & "\data\SO2017.cfg", 7)
        themeError = False

        fileConfig = Application.StartupPath & "\data\SO2017.cfg"
        ' Entry 1 of the main config gives the language file's base name; a value en, for example,
        ' would give data\lang\en.txt.
        langPath = Application.StartupPath & "\data\lang\" & readLineTextFile(Application.StartupPath & "\data\SO2017.cfg", 1) & ".txt"
        themePath = Application.StartupPath & "\data\themes\" & theme & "\theme.cfg"
        themeImages = IO.Path.Combine(Application.StartupPath, "data", "themes", theme) & IO.Path.DirectorySeparatorChar

        ' The text of entry 2 is converted to Boolean implicitly, so it must read as True or
        ' False.
        lockSObounds = readLineTextFile(fileConfig, 2)

        sortText = ""
        sortType = "all"

        ' Each colour entry must hold an integer that Color.FromArgb takes as a packed ARGB value.
        ' Theme entries 1–6 feed the left menu, 7–12 the top menu, 13–18 the bottom bar, 23–28 the
        ' middle view, and 19–22 with 31–33 the series panels. Entries 6, 12, 18 and 28 are
        ' Boolean border flags.
        theme_leftMenu_backColor = Color.FromArgb(readLineTextFile(themePath, 1))
        theme_leftMenu_bt_textColor = Color.FromArgb(readLineTextFile(themePath, 2))
        theme_leftMenu_bt_backColor = Color.FromArgb(readLineTextFile(themePath, 3))
        theme_leftMenu_bt_onHoverColor = Color.FromArgb(readLineTextFile(themePath, 4))
        theme_leftMenu_bt_onPressColor = Color.FromArgb(readLineTextFile(themePath, 5))
        theme_leftMenu_bt_border = readLineTextFile(themePath, 6)

        theme_topMenu_backColor = Color.FromArgb(readLineTextFile(themePath, 7))
        theme_topMenu_bt_textColor = Color.FromArgb(readLineTextFile(themePath, 8))
        theme_topMenu_bt_backColor = Color.FromArgb(readLineTextFile(themePath, 9))
        theme_topMenu_bt_onHoverColor = Color.FromArgb(readLineTextFile(themePath, 10))
        theme_topMenu_bt_onPressColor = Color.FromArgb(readLineTextFile(themePath, 11))
        theme_topMenu_bt_border = readLineTextFile(themePath, 12)

        theme_bottomBar_backColor = Color.FromArgb(readLineTextFile(themePath, 13))
        theme_bottomBar_bt_textColor = Color.FromArgb(readLineTextFile(themePath, 14))
        theme_bottomBar_bt_backColor = Color.FromArgb(readLineTextFile(themePath, 15))
        theme_bottomBar_bt_onHoverColor = Color.FromArgb(readLineTextFile(themePath, 16))
        theme_bottomBar_bt_onPressColor = Color.FromArgb(readLineTextFile(themePath, 17))
        theme_bottomBar_bt_border = readLineTextFile(themePath, 18)

        theme_panelSerie_backColor = Color.FromArgb(readLineTextFile(themePath, 19))
        theme_panelSerie_normalTextColor = Color.FromArgb(readLineTextFile(themePath, 20))
        theme_panelSerie_todayTextColor = Color.FromArgb(readLineTextFile(themePath, 21))
        theme_panelSerie_endedColor = Color.FromArgb(readLineTextFile(themePath, 22))
        ' The series-panel button colours come from entries 31–33, after the two icon switches at
        ' entries 29 and 30, not straight after entry 22.
        theme_panelSerie_bt_backColor = Color.FromArgb(readLineTextFile(themePath, 31))
        theme_panelSerie_bt_onHoverColor = Color.FromArgb(readLineTextFile(themePath, 32))
        theme_panelSerie_bt_textColor = Color.FromArgb(readLineTextFile(themePath, 33))

        theme_middleView_backColor = Color.FromArgb(readLineTextFile(themePath, 23))
        theme_middleView_bt_textColor = Color.FromArgb(readLineTextFile(themePath, 24))
        theme_middleView_bt_backColor = Color.FromArgb(readLineTextFile(themePath, 25))
        theme_middleView_bt_onHoverColor = Color.FromArgb(readLineTextFile(themePath, 26))
        theme_middleView_bt_onPressColor = Color.FromArgb(readLineTextFile(themePath, 27))
        theme_middleView_bt_border = readLineTextFile(themePath, 28)

        With frm_main
            .flp_main_leftMenu.BackColor = theme_leftMenu_backColor
            ' The loop variable is typed Button, so every control placed in the left menu must be
            ' a Button or the cast fails.
            For Each bt As Button In .flp_main_leftMenu.Controls
                bt.ForeColor = theme_leftMenu_bt_textColor
                bt.BackColor = theme_leftMenu_bt_backColor
                bt.FlatAppearance.MouseOverBackColor = theme_leftMenu_bt_onHoverColor
                bt.FlatAppearance.MouseDownBackColor = theme_leftMenu_bt_onPressColor
                ' IIf turns the border flag into a border width of 1 pixel when it is on and 0
                ' when it is off. Every button group below does the same.
                bt.FlatAppearance.BorderSize = IIf(theme_leftMenu_bt_border, 1, 0)
            Next
            ' Each icon is loaded from the theme folder and copied at 15×15 pixels into the
            ' button. The full-size source bitmap is then disposed so the file is released. The
            ' expand button gets its icon and loses its text whatever the icon switch says.
            Dim images As New Bitmap(themeImages & "11.png")
            .bt_menuExpand.Image = New Bitmap(images, 15, 15)
            .bt_menuExpand.Text = ""
            images.Dispose()
            ' Theme entry 29 decides whether the left-menu buttons get icons. It goes through an
            ' implicit conversion to Boolean.
            If readLineTextFile(themePath, 29) Then
                images = New Bitmap(themeImages & "1.png")
                .bt_addSerie.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "2.png")
                .bt_removeSerie.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "10.png")
                .bt_updateDb.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "3.png")
                .bt_options.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "4.png")
                .bt_onTop.Image = New Bitmap(images, 15, 15)
                images.Dispose()
            End If
            ' Captions come from the language file by entry index and are set whether or not icons
            ' were applied.
            .bt_addSerie.Text = readLineTextFile(langPath, 1)
            .bt_removeSerie.Text = readLineTextFile(langPath, 2)
            .bt_updateDb.Text = readLineTextFile(langPath, 39)
            .bt_options.Text = readLineTextFile(langPath, 3)
            .bt_onTop.Text = readLineTextFile(langPath, 96)

            ' This loop is late bound. Every control gets the text and back colours, but only
            ' Buttons get hover, press and border settings, so other control types may sit in the
            ' top menu.
            For Each bt In .flp_main_topMenu.Controls
                bt.ForeColor = theme_topMenu_bt_textColor
                bt.BackColor = theme_topMenu_bt_backColor
                If TypeOf (bt) Is Button Then
                    bt.FlatAppearance.MouseOverBackColor = theme_topMenu_bt_onHoverColor
                    bt.FlatAppearance.MouseDownBackColor = theme_topMenu_bt_onPressColor
                    bt.FlatAppearance.BorderSize = IIf(theme_topMenu_bt_border, 1, 0)
                End If
            Next
            .flp_main_topMenu.BackColor = theme_topMenu_backColor
            ' The wait panel and its label take the system default colours rather than theme
            ' colours.
            .panel_wait.BackColor = Control.DefaultBackColor
            .lbl_wait.BackColor = Control.DefaultBackColor
            .lbl_wait.ForeColor = Control.DefaultForeColor
            ' Theme entry 30 decides whether the top-menu buttons get icons.
            If readLineTextFile(themePath, 30) Then
                images = New Bitmap(themeImages & "6.png")
                .bt_allSeries.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "8.png")
                .bt_toSee.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "7.png")
                .bt_archived.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "9.png")
                .bt_filter.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                ' One icon file serves both RSS buttons: two separate 15×15 copies are made before
                ' the source is disposed.
                images = New Bitmap(themeImages & "12.png")
                .bt_topMenu_rss.Image = New Bitmap(images, 15, 15)
                .bt_topMenu_openRSSNews.Image = New Bitmap(images, 15, 15)
                images.Dispose()
                images = New Bitmap(themeImages & "14.png")
                .bt_topMenu_discover.Image = New Bitmap(images, 15, 15)
                images.Dispose()
            End If
            .bt_allSeries.Text = readLineTextFile(langPath, 4)
            .bt_toSee.Text = readLineTextFile(langPath, 6)
            .bt_archived.Text = readLineTextFile(langPath, 5)
            .bt_filter.Text = readLineTextFile(langPath, 97)
            .bt_topMenu_rss.Text = readLineTextFile(langPath, 85)
            .bt_topMenu_openRSSNews.Text = readLineTextFile(langPath, 105)
            .bt_topMenu_discover.Text = readLineTextFile(langPath, 109)


            .flp_bottomBar.BackColor = theme_bottomBar_backColor
            ' Like the left menu, this loop casts every bottom-bar control to Button.
            For Each bt As Button In .flp_bottomBar.Controls
                bt.ForeColor = theme_bottomBar_bt_textColor
                bt.BackColor = theme_bottomBar_bt_backColor
                bt.FlatAppearance.MouseOverBackColor = theme_bottomBar_bt_onHoverColor
                bt.FlatAppearance.MouseDownBackColor = theme_bottomBar_bt_onPressColor
                bt.FlatAppearance.BorderSize = IIf(theme_bottomBar_bt_border, 1, 0)
            Next
            .bt_bottom_soNews.Text = readLineTextFile(langPath, 89)
            .bt_bottom_rssSeries.Text = readLineTextFile(langPath, 90)
            .bt_bottom_rssNews.Text = readLineTextFile(langPath, 91)


            ' The middle area and both side columns share the middle-view back colour.
            .pnl_middleView.BackColor = theme_middleView_backColor
            .flp_leftSide.BackColor = theme_middleView_backColor
            .flp_rightSide.BackColor = theme_middleView_backColor

            .pnl_serieDetails.BackColor = theme_middleView_backColor
            ' Both detail panels use middle-view colours with the same late-bound pattern as the
            ' top menu, so labels and text boxes only get text and back colours.
            For Each bt In .pnl_serieDetails.Controls
                bt.ForeColor = theme_middleView_bt_textColor
                bt.BackColor = theme_middleView_bt_backColor
                If TypeOf (bt) Is Button Then
                    bt.FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                    bt.FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                    bt.FlatAppearance.BorderSize = IIf(theme_middleView_bt_border, 1, 0)
                End If
            Next
            .bt_serieImdb.Text = "IMDB"
            .bt_searchSubtitles.Text = readLineTextFile(langPath, 23)
            .bt_openSeriePath.Text = readLineTextFile(langPath, 22)
            ' Both link buttons share one caption with a number appended, giving the caption
            ' followed by " 1 " or " 2 ".
            .bt_link1.Text = readLineTextFile(langPath, 20) & " 1 "
            .bt_link2.Text = readLineTextFile(langPath, 20) & " 2 "
            .bt_serieConfig.Text = readLineTextFile(langPath, 87)
            .lbl_serieActorsTip.Text = readLineTextFile(langPath, 102) & ":"
            ' Translates the first item of the copy context menu.
            .cms_Copy.Items(0).Text = readLineTextFile(langPath, 94)

            .pnl_episodeDetails.BackColor = theme_middleView_backColor
            For Each bt In .pnl_episodeDetails.Controls
                bt.ForeColor = theme_middleView_bt_textColor
                bt.BackColor = theme_middleView_bt_backColor
                If TypeOf (bt) Is Button Then
                    bt.FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                    bt.FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                    bt.FlatAppearance.BorderSize = IIf(theme_middleView_bt_border, 1, 0)
                End If
            Next
            .bt_episodeImdb.Text = "IMDB"
            .lbl_episodeComments.Text = readLineTextFile(langPath, 103) & ":"
            .lbl_saveEpComments.Text = readLineTextFile(langPath, 104)

            ' The discover area reuses the top-menu colours for its menu and the middle-view
            ' colour for its body.
            .flp_discoverMenu.BackColor = theme_topMenu_backColor
            .pnl_discoverMain.backcolor = theme_middleView_backColor
            .flp_discoverMiddle.backcolor = theme_middleView_backColor
            For Each bt In .flp_discoverMenu.Controls
                bt.ForeColor = theme_topMenu_bt_textColor
                bt.BackColor = theme_topMenu_bt_backColor
                If TypeOf (bt) Is Button Then
                    bt.FlatAppearance.MouseOverBackColor = theme_topMenu_bt_onHoverColor
                    bt.FlatAppearance.MouseDownBackColor = theme_topMenu_bt_onPressColor
                    bt.FlatAppearance.BorderSize = IIf(theme_topMenu_bt_border, 1, 0)
                End If
            Next
            .bt_airingToday.Text = readLineTextFile(langPath, 110)
            .bt_discoverRecent.Text = readLineTextFile(langPath, 121)
            .bt_discoverAdvanced.Text = readLineTextFile(langPath, 114)
        End With

    End Sub

    ''' <summary>
    ''' Clears the left side and releases what was on it, with the season strip's banner, once the
    ''' click that may have led here is over.
    ''' </summary>
    Private Sub clearLeftSide()
        ' The controls are copied to an array before Clear, because Clear empties the collection
        ' the deferred loop walks.
        Dim removed As Control() = frm_main.flp_leftSide.Controls.Cast(Of Control).ToArray
        frm_main.flp_leftSide.Controls.Clear()
        ' BeginInvoke posts the disposal to the form's message queue instead of running it inside
        ' the current call.
        frm_main.BeginInvoke(New MethodInvoker(Sub()
                                                   For Each old In removed
                                                       ' Each background image is disposed explicitly along
                                                       ' with its control.
                                                       If old.BackgroundImage IsNot Nothing Then old.BackgroundImage.Dispose()
                                                       old.Dispose()
                                                   Next
                                               End Sub))
    End Sub

    ''' <summary>
    ''' Replaces the left side with a 455×80 strip that shows the series banner, a go-back button
    ''' and one button per season. The episode worker later appends episode rows below this strip,
    ''' so callers draw it before starting that worker.
    ''' </summary>
    Public Sub drawSeasonPanel(ByVal serie As Serie)
        Dim pnlSeasons As New FlowLayoutPanel
        pnlSeasons.Width = 455
        pnlSeasons.Height = 80
        ' Clearing first makes the strip the first control on the left side.
        clearLeftSide()
        ' A banner path stored with forward slashes is switched to backslashes before it is joined
        ' to the series folder. For example, banner a/b.jpg for series 5 becomes
        ' data\series\5\a\b.jpg.
        If System.IO.File.Exists(Application.StartupPath & "\data\series\" & serie.id & "\" & IIf(serie.banner.Contains("/"), serie.banner.Replace("/", "\"), serie.banner)) Then
            ' The file is read into memory and decoded from a MemoryStream, so the image does not
            ' keep the banner file open.
            pnlSeasons.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Application.StartupPath & "\data\series\" & serie.id & "\" & IIf(serie.banner.Contains("/"), serie.banner.Replace("/", "\"), serie.banner))))
            pnlSeasons.BackgroundImageLayout = ImageLayout.Stretch
        Else
            ' When the banner is missing, the theme folder's Error.jpg is shown instead, so that
            ' file has to exist.
            pnlSeasons.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Application.StartupPath & "\data\themes\Error.jpg")))
            pnlSeasons.BackgroundImageLayout = ImageLayout.Stretch
        End If

        Dim bt_goBack = New Button
        With bt_goBack
            .Name = "bt_goBack"
            ' The tag holds the current selectedSerieId, not the id of the serie argument. The
            ' click handler reads selectedSerieId and ignores this tag.
            .Tag = selectedSerieId
            .FlatStyle = FlatStyle.Flat
            .ForeColor = theme_middleView_bt_textColor
            .BackColor = theme_middleView_bt_backColor
            With .FlatAppearance
                .MouseOverBackColor = theme_middleView_bt_onHoverColor
                .MouseDownBackColor = theme_middleView_bt_onPressColor
                .BorderSize = IIf(theme_middleView_bt_border, 1, 0)
            End With
            .Text = readLineTextFile(langPath, 12)
            .TextAlign = ContentAlignment.MiddleLeft
            .AutoSize = True
            .AutoSizeMode = AutoSizeMode.GrowAndShrink
        End With
        ' The go-back and season buttons share one handler, which tells them apart by Name.
        AddHandler bt_goBack.Click, AddressOf bt_season_Click
        pnlSeasons.Controls.Add(bt_goBack)

        ' Starting at "-1" guarantees the first non-blank season gets a button. A button is added
        ' whenever the season differs from the previous non-blank one, so each season appears once
        ' only if the episodes are grouped by season. Episodes with a blank season are skipped.
        Dim lastSeason As String = "-1"
        For Each ep In serie.episodes
            If Not ep.airedSeason = lastSeason And ep.airedSeason <> "" Then
                lastSeason = ep.airedSeason
                Dim bt_season = New Button
                With bt_season
                    ' The season is kept in the name, for example bt_season3, and bt_season_Click
                    ' strips the prefix to get 3 back.
                    .Name = "bt_season" & lastSeason
                    .Tag = selectedSerieId
                    .FlatStyle = FlatStyle.Flat
                    .ForeColor = theme_middleView_bt_textColor
                    .BackColor = theme_middleView_bt_backColor
                    With .FlatAppearance
                        .MouseOverBackColor = theme_middleView_bt_onHoverColor
                        .MouseDownBackColor = theme_middleView_bt_onPressColor
                        .BorderSize = IIf(theme_middleView_bt_border, 1, 0)
                    End With
                    .Text = lastSeason
                    .TextAlign = ContentAlignment.MiddleLeft
                    .AutoSize = True
                    .AutoSizeMode = AutoSizeMode.GrowAndShrink

                End With
                pnlSeasons.Controls.Add(bt_season)
                AddHandler bt_season.Click, AddressOf bt_season_Click
            End If
        Next

        ' The strip goes onto the form only after all its buttons exist.
        frm_main.flp_leftSide.Controls.Add(pnlSeasons)
    End Sub

#Region "BackGround Tasks"
    'Runs Background Task
    Public WithEvents bWorker_drawSeriesList As New ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Runs on a worker thread. It filters seriesList by sortType and sortText, sorts the result,
    ''' and builds one themed panel per series into tempSeriesPanels while reporting percent done.
    ''' It never touches frm_main; the completion handler places the panels.
    ''' </summary>
    Private Sub bWorker_drawSeriesListDoWork(ByVal sender As Object,
                                ByVal e As ComponentModel.DoWorkEventArgs) _
                                Handles bWorker_drawSeriesList.DoWork

        ' Progress reporting is switched on here, before the first ReportProgress call, which
        ' would throw if reporting were off.
        bWorker_drawSeriesList.WorkerReportsProgress = True
        bWorker_drawSeriesList.ReportProgress(0)
        Dim i As Integer = 0
        tempSeriesPanels.Clear()
        ' With no series at all the worker ends at once. The completion handler then clears the
        ' left side and leaves it empty.
        If seriesList.Count = 0 Then
            Exit Sub
        End If
        Dim seriesListtemp As New List(Of Serie)
        For Each ser In seriesList
            Select Case sortType
                Case "all"
                    ' Both sides are lower-cased, so the filter "los" matches the name "Lost".
                    If ser.arquived.ToLower = "false" And ser.seriesName.ToLower.Contains(sortText.tolower) Then
                        seriesListtemp.Add(ser)
                    End If
                Case "archive"
                    If ser.arquived.ToLower = "true" And ser.seriesName.ToLower.Contains(sortText.tolower) Then
                        seriesListtemp.Add(ser)
                    End If
                Case "toSee"
                    ' toSee is called once per series here, and again when that series' panel is
                    ' built below.
                    Dim temp = ser.toSee(ser)
                    If Not IsNothing(temp) Then
                        If temp.firstAired <> "" And ser.arquived.ToLower = "false" And ser.seriesName.ToLower.Contains(sortText.tolower) Then
                            seriesListtemp.Add(ser)
                        End If
                    End If
            End Select
        Next

        ' The sort uses the Serie type's own ordering.
        seriesListtemp.Sort()
        For Each serie As Serie In seriesListtemp
            ' Layout of each 455×72 panel: the left column has the banner (175×32 at 3,3) and two
            ' label-buttons at heights 37 and 54. The right column is 270 wide from x 180 and has
            ' the name at 3, the air day at 20, the episode to see at 37 and the next episode at
            ' 54.
            Dim seriesPanel As New Panel 'Panel for each serie
            seriesPanel.Name = "panel_" & serie.id
            ' Every child control also carries the series id as Tag, so seriesPanel_Click finds
            ' the series whichever part of the panel was clicked.
            seriesPanel.Tag = serie.id
            seriesPanel.Width = 455
            seriesPanel.Height = 72
            seriesPanel.BorderStyle = BorderStyle.FixedSingle
            seriesPanel.BackColor = theme_panelSerie_backColor

            Dim picBanner As New PictureBox 'Pic box for banner
            picBanner.SizeMode = PictureBoxSizeMode.StretchImage
            picBanner.Location = New Point(3, 3)
            picBanner.Width = 175
            picBanner.Height = 32
            picBanner.Tag = serie.id
            picBanner.Name = "pb_seriesBanner"

            Dim fs As System.IO.FileStream
            If System.IO.File.Exists(Application.StartupPath & "\data\series\" & serie.id & "\" & IIf(serie.banner.Contains("/"), serie.banner.Replace("/", "\"), serie.banner)) Then
                fs = New System.IO.FileStream(Application.StartupPath & "\data\series\" & serie.id & "\" & IIf(serie.banner.Contains("/"), serie.banner.Replace("/", "\"), serie.banner), System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ' Copying into a new Bitmap lets the stream be closed right after, because an
                ' image decoded from a stream still depends on that stream.
                picBanner.Image = New Bitmap(Image.FromStream(fs))
            Else
                fs = New System.IO.FileStream(Application.StartupPath & "\data\themes\error.jpg", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                picBanner.Image = New Bitmap(Image.FromStream(fs))
            End If
            fs.Close()

            seriesPanel.Controls.Add(picBanner)
            AddHandler picBanner.Click, AddressOf seriesPanel_Click

            Dim lb_next As New Label 'label to episode to see
            lb_next.Name = "lb_toSeeEp"
            lb_next.AutoSize = False
            lb_next.Location = New Point(180, 37)
            lb_next.Size = New Size(270, 14)
            lb_next.ForeColor = theme_panelSerie_normalTextColor
            lb_next.BackColor = theme_panelSerie_backColor
            lb_next.TextAlign = ContentAlignment.MiddleCenter
            lb_next.Tag = serie.id

            ' Both lookups run once per series and are reused by the labels below.
            Dim tempTosee = serie.toSee(serie)
            Dim tempNext As Episode = serie.getNextEp(serie)

            If Not IsNothing(tempTosee) Then
                ' The season text is compared with 0 through implicit conversion, so an episode to
                ' see from season 0 leaves this label blank.
                If tempTosee.airedSeason > 0 Then
                    ' Numbers below 10 get a leading zero. Season 3 episode 7 gives the season
                    ' word, " 03  ", the episode word, " 07 - " and the air date, while season 12
                    ' stays 12.
                    lb_next.Text = readLineTextFile(langPath, 6) & ": " & IIf(tempTosee.airedSeason < 10, readLineTextFile(langPath, 98) & " 0", readLineTextFile(langPath, 98) & " ") & tempTosee.airedSeason & "  " & IIf(tempTosee.airedEpisodeNumber < 10, readLineTextFile(langPath, 99) & " 0", readLineTextFile(langPath, 99) & " ") & tempTosee.airedEpisodeNumber & " - " & tempTosee.firstAired
                End If
            Else
                ' With nothing left to see, the label shows caption 6 followed by caption 7.
                lb_next.Text = readLineTextFile(langPath, 6) & ": " & readLineTextFile(langPath, 7)
                If serie.status.ToLower = "ended" Then
                    lb_next.ForeColor = theme_panelSerie_endedColor
                End If
            End If
            ' Colour precedence for this label: normal first, then the today colour if the next
            ' episode airs today, then the ended colour. The ended colour is applied last, so it
            ' wins.
            If Not IsNothing(tempNext) Then
                ' Dates are compared as strings from Serie's two date helpers, so a match needs
                ' both helpers to produce the same format.
                If Serie.replaceDateString(tempNext.firstAired) = Serie.replaceDate(Now) Then
                    lb_next.ForeColor = theme_panelSerie_todayTextColor
                End If
            End If
            If serie.status.ToLower = "ended" Then
                lb_next.ForeColor = theme_panelSerie_endedColor
            End If
            lb_next.Tag = serie.id
            AddHandler lb_next.Click, AddressOf seriesPanel_Click
            seriesPanel.Controls.Add(lb_next)

            Dim lb_nextep As New Label 'label to next episode
            lb_nextep.AutoSize = False
            lb_nextep.Location = New Point(180, 54)
            lb_nextep.Size = New Size(270, 14)
            lb_nextep.ForeColor = theme_panelSerie_normalTextColor
            lb_nextep.BackColor = theme_panelSerie_backColor
            lb_nextep.TextAlign = ContentAlignment.MiddleCenter
            lb_nextep.Name = "lb_nextEp"
            lb_nextep.Tag = serie.id
            If Not IsNothing(tempNext) Then
                ' A next episode with a blank number or a season of 0 or below shows caption 8
                ' instead of numbers.
                If tempNext.airedEpisodeNumber <> "" And tempNext.airedSeason > 0 Then
                    lb_nextep.Text = readLineTextFile(langPath, 9) & ": " & IIf(tempNext.airedSeason < 10, readLineTextFile(langPath, 98) & " 0", readLineTextFile(langPath, 98) & " ") & tempNext.airedSeason & "  " & IIf(tempNext.airedEpisodeNumber < 10, readLineTextFile(langPath, 99) & " 0", readLineTextFile(langPath, 99) & " ") & tempNext.airedEpisodeNumber & " - " & tempNext.firstAired
                Else
                    lb_nextep.Text = readLineTextFile(langPath, 8)
                End If
                lb_nextep.Tag = serie.id
                ' The same precedence as the label above applies: the today colour first, then the
                ' ended colour overrides it.
                If Serie.replaceDateString(tempNext.firstAired) = Serie.replaceDate(Now) Then
                    lb_nextep.ForeColor = theme_panelSerie_todayTextColor
                End If
                If serie.status.ToLower = "ended" Then
                    lb_nextep.ForeColor = theme_panelSerie_endedColor
                End If
            Else
                If serie.status.ToLower = "ended" Then
                    lb_nextep.ForeColor = theme_panelSerie_endedColor
                End If
                lb_nextep.Text = readLineTextFile(langPath, 9) & ": " & readLineTextFile(langPath, 8)
            End If
            AddHandler lb_nextep.Click, AddressOf seriesPanel_Click

            seriesPanel.Controls.Add(lb_nextep)

            Dim lb_airs As New Label 'label to airing day and time
            lb_airs.AutoSize = False
            lb_airs.Location = New Point(180, 20)
            lb_airs.Size = New Size(270, 14)
            lb_airs.ForeColor = theme_panelSerie_normalTextColor
            lb_airs.BackColor = theme_panelSerie_backColor
            lb_airs.TextAlign = ContentAlignment.MiddleCenter
            lb_airs.Name = "lb_airs"
            lb_airs.Tag = serie.id
            ' When the air day is unknown the label shows " - " in the normal colour. The air time
            ' is optional and is left empty when missing.
            If Not IsNothing(serie.airsDayOfWeek) Then
                lb_airs.Text = serie.airsDayOfWeek & " - " & IIf(Not IsNothing(serie.airsTime), serie.airsTime, "")
                lb_airs.Tag = serie.id
                If serie.status.ToLower = "ended" Then
                    lb_airs.ForeColor = theme_panelSerie_endedColor
                Else
                    If Not IsNothing(tempNext) Then
                        If Serie.replaceDateString(tempNext.firstAired) = Serie.replaceDate(Now) Then
                            lb_airs.ForeColor = theme_panelSerie_todayTextColor
                        End If
                    End If
                End If
            Else
                lb_airs.Text = " - "
            End If
            AddHandler lb_airs.Click, AddressOf seriesPanel_Click
            seriesPanel.Controls.Add(lb_airs)

            Dim lb_serieName As New Label 'label to serie name
            lb_serieName.AutoSize = False
            lb_serieName.Location = New Point(180, 3)
            lb_serieName.Size = New Size(270, 14)
            lb_serieName.ForeColor = theme_panelSerie_normalTextColor
            lb_serieName.BackColor = theme_panelSerie_backColor
            lb_serieName.TextAlign = ContentAlignment.MiddleCenter
            lb_serieName.Name = "lb_airs"
            lb_serieName.Tag = serie.id

            lb_serieName.Text = serie.seriesName
            ' The bold font is derived from the label's current font, so it keeps the same family
            ' and size.
            Dim fonteBold As New Font(lb_serieName.Font, FontStyle.Bold)
            lb_serieName.Font = fonteBold
            AddHandler lb_serieName.Click, AddressOf seriesPanel_Click
            seriesPanel.Controls.Add(lb_serieName)

            ' The two left-hand labels act as buttons. They use the series-panel button colours
            ' and swap their back colour on hover and leave. seriesPanel_Click recognises them by
            ' the names lb_upEp and lb_episodes.
            Dim lb_upEp As New Label 'label to update previous episodes
            lb_upEp.name = "lb_upEp"
            lb_upEp.AutoSize = False
            lb_upEp.Location = New Point(3, 37)
            lb_upEp.Size = New Size(175, 14)
            lb_upEp.Tag = serie.id
            lb_upEp.ForeColor = theme_panelSerie_bt_textColor
            lb_upEp.BackColor = theme_panelSerie_bt_backColor
            lb_upEp.Text = readLineTextFile(langPath, 11) 'Update previous episodes
            lb_upEp.TextAlign = ContentAlignment.MiddleCenter
            seriesPanel.Controls.Add(lb_upEp)
            AddHandler lb_upEp.Click, AddressOf seriesPanel_Click
            AddHandler lb_upEp.MouseHover, AddressOf bt_serie_MouseHover
            AddHandler lb_upEp.MouseLeave, AddressOf bt_serie_MouseLeave

            Dim lb_allEp As New Label 'label to check all episodes
            lb_allEp.Name = "lb_episodes"
            lb_allEp.AutoSize = False
            lb_allEp.Location = New Point(3, 54)
            lb_allEp.Size = New Size(175, 14)
            lb_allEp.Tag = serie.id
            lb_allEp.ForeColor = theme_panelSerie_bt_textColor
            lb_allEp.BackColor = theme_panelSerie_bt_backColor
            lb_allEp.Text = readLineTextFile(langPath, 10) ' "Episodes
            lb_allEp.TextAlign = ContentAlignment.MiddleCenter
            seriesPanel.Controls.Add(lb_allEp)
            AddHandler lb_allEp.Click, AddressOf seriesPanel_Click
            AddHandler lb_allEp.MouseHover, AddressOf bt_serie_MouseHover
            AddHandler lb_allEp.MouseLeave, AddressOf bt_serie_MouseLeave

            ' Clicking the panel background selects the series as well.
            AddHandler seriesPanel.Click, AddressOf seriesPanel_Click
            tempSeriesPanels.Add(seriesPanel)
            i += 1
            ' Progress is the share of filtered series built so far: the 3rd of 4 gives (3/4)*100
            ' = 75, and the Double result converts to the Integer argument implicitly.
            bWorker_drawSeriesList.ReportProgress((i / seriesListtemp.Count) * 100)
        Next
    End Sub
    'Work Progress
    Private Sub bWorker_drawSeriesListProgressChanged(ByVal sender As Object,
                                             ByVal e As ComponentModel.ProgressChangedEventArgs) _
                                             Handles bWorker_drawSeriesList.ProgressChanged


        ' Runs on the UI thread, so the form's wait label and progress bar can be set directly. A
        ' value of 75 shows caption 16 followed by 75%.
        frm_main.lbl_wait.Text = readLineTextFile(langPath, 16) & " " & e.ProgressPercentage.ToString & "%"
        frm_main.prg_wait.Refresh()
        frm_main.prg_wait.Value = e.ProgressPercentage

    End Sub
    'Work completed
    Private Sub bWorker_drawSeriesListWorkCompleted(ByVal sender As Object,
                                               ByVal e As ComponentModel.RunWorkerCompletedEventArgs) _
                                               Handles bWorker_drawSeriesList.RunWorkerCompleted
        ' The worker only builds panels. They are put on the form here, after the previous list is
        ' cleared. An error that stopped the worker is shown first.
        If Not e.Error Is Nothing Then MsgBox(e.Error.Message)
        ' Clearing happens here on the UI thread, just before the new panels go in, so the old
        ' list stays visible while the worker runs.
        clearLeftSide()
        For Each seriePanel As Panel In tempSeriesPanels 'Draw all seriesPanels
            frm_main.flp_leftSide.Controls.Add(seriePanel)
        Next
        ' When a vertical scrollbar shows, the list is made 483 wide instead of 463, and the form
        ' is sized to the three columns plus 20. For example, a menu of 100 and a right side of
        ' 300 give 100 + 483 + 300 + 20 = 903.
        If frm_main.flp_leftSide.VerticalScroll.Visible Then
            frm_main.flp_leftSide.Width = 483
            frm_main.Width = frm_main.flp_main_leftMenu.Width + frm_main.flp_leftSide.Width + frm_main.flp_rightSide.Width + 20
        Else
            frm_main.flp_leftSide.Width = 463
            frm_main.Width = frm_main.flp_main_leftMenu.Width + frm_main.flp_leftSide.Width + frm_main.flp_rightSide.Width + 20
        End If

        ' The screen, locked by whoever started the worker, is unlocked once the list is drawn.
        ' The season and episode selections are cleared because the series list replaced the
        ' episode view.
        frm_main.unlockScreen()
        selectedEpisode = ""
        selectedSeason = ""
    End Sub

    'Run Background Task Episodes
    Public WithEvents bWorker_drawEpisodesList As New ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Builds a header panel and one row per episode of selectedSeason for selectedSerieId into
    ''' tempEpisodesPanels. If either value is empty the list stays empty and nothing is added
    ''' later.
    ''' </summary>
    Private Sub bWorker_drawEpisodesListDoWork(ByVal sender As Object,
                                ByVal e As ComponentModel.DoWorkEventArgs) _
                                Handles bWorker_drawEpisodesList.DoWork

        tempEpisodesPanels.Clear()
        bWorker_drawEpisodesList.WorkerReportsProgress = True
        bWorker_drawEpisodesList.ReportProgress(0)
        Dim i As Integer = 0
        If selectedSerieId <> "" And selectedSeason <> "" Then

            Dim serie As Serie = getSerie(selectedSerieId)
            ' The season is copied into a local, so the count and the loop compare against one
            ' fixed value for the whole run.
            Dim season As String = selectedSeason
            ' The number of episodes in the season is the denominator for progress reporting.
            Dim seasonEpisodes As Integer = serie.episodes.Where(Function(x) x.airedSeason = season).Count

            'Titles
            With tempEpisodesPanels
                .Clear()
                ' The header is 455×35 with column titles at x 10, 60, 100 and 185, roughly over
                ' the row controls at 15, 60, 100 and 180.
                Dim flp_episodesBar As New Panel
                flp_episodesBar.Height = 35
                flp_episodesBar.Width = 455
                flp_episodesBar.Name = "flp_episodesBar"
                flp_episodesBar.BorderStyle = BorderStyle.Fixed3D
                flp_episodesBar.BackColor = theme_panelSerie_backColor
                flp_episodesBar.ForeColor = theme_panelSerie_normalTextColor

                With flp_episodesBar
                    Dim flp_checkSeen As New Label 'label to seen column
                    flp_checkSeen.Text = readLineTextFile(langPath, 15)
                    flp_checkSeen.BackColor = theme_panelSerie_backColor
                    flp_checkSeen.ForeColor = theme_panelSerie_normalTextColor
                    flp_checkSeen.Location = New Point(10, 10)
                    flp_checkSeen.AutoSize = True
                    .Controls.Add(flp_checkSeen)

                    Dim flp_indexEp As New Label 'label to episode number column
                    flp_indexEp.Text = "#"
                    flp_indexEp.BackColor = theme_panelSerie_backColor
                    flp_indexEp.ForeColor = theme_panelSerie_normalTextColor
                    flp_indexEp.Location = New Point(60, 10)
                    flp_indexEp.AutoSize = True
                    .Controls.Add(flp_indexEp)

                    Dim flp_firstAired As New Label 'label to first aired column
                    With flp_firstAired
                        .Text = "    " & readLineTextFile(langPath, 13)
                        .BackColor = theme_panelSerie_backColor
                        .ForeColor = theme_panelSerie_normalTextColor
                        .Location = New Point(100, 10)
                        .AutoSize = True
                    End With
                    .Controls.Add(flp_firstAired)

                    Dim flp_episodeName As New Label 'label to episode name
                    With flp_episodeName
                        .Text = "      " & readLineTextFile(langPath, 14)
                        .BackColor = theme_panelSerie_backColor
                        .ForeColor = theme_panelSerie_normalTextColor
                        .Location = New Point(185, 10)
                        .AutoSize = True
                    End With
                    .Controls.Add(flp_episodeName)
                End With
                .Add(flp_episodesBar)

                ' indexEp is the 1-based position of the episode within the season, and it becomes
                ' the Tag of the row and of its controls. pnl_episodes_Click treats that tag as
                ' the episode number, so a row maps to its episode when the season is numbered 1,
                ' 2, 3 in list order.
                Dim indexEp As Integer = 1
                For Each episode As Episode In serie.episodes
                    If episode.airedSeason = season Then
                        Dim flp_episodes As New Panel 'panel to every episode
                        With flp_episodes
                            .Name = "pnl_episodes" & indexEp.ToString
                            .Tag = indexEp.ToString
                            .Height = 25
                            .Width = 455
                            .BorderStyle = BorderStyle.FixedSingle
                            .BackColor = theme_panelSerie_backColor
                            .ForeColor = theme_panelSerie_normalTextColor

                            ' Season 0 rows get no checkbox, so those episodes cannot be marked
                            ' watched from this list.
                            If Not episode.airedSeason = "0" Then
                                Dim cb_checkSeen As New CheckBox 'checkbox to know if episode is seen
                                With cb_checkSeen
                                    .Location = New Point(15, 3)
                                    .Name = "cb_viewed"
                                    .Tag = indexEp.ToString
                                    .BackColor = theme_panelSerie_backColor
                                    .ForeColor = theme_panelSerie_normalTextColor
                                    ' The watched state is stored as text, and only "true" in any
                                    ' letter case checks the box.
                                    If episode.viewed.ToLower = "true" Then
                                        .Checked = True
                                        .CheckState = CheckState.Checked
                                    Else
                                        .Checked = False
                                        .CheckState = CheckState.Unchecked
                                    End If
                                    .Text = ""
                                    .AutoSize = True
                                End With
                                .Controls.Add(cb_checkSeen)
                                AddHandler cb_checkSeen.Click, AddressOf pnl_episodes_Click
                            End If

                            Dim flp_indexEp As New Label 'label to episode number
                            With flp_indexEp
                                ' A blank number, air date or name shows caption 8 instead.
                                If episode.airedEpisodeNumber <> "" Then
                                    .Text = episode.airedEpisodeNumber
                                Else
                                    .Text = readLineTextFile(langPath, 8)
                                End If
                                .Location = New Point(60, 5)
                                .Tag = indexEp.ToString
                                .BackColor = theme_panelSerie_backColor
                                .ForeColor = theme_panelSerie_normalTextColor
                                .AutoSize = True
                            End With
                            .Controls.Add(flp_indexEp)
                            AddHandler flp_indexEp.Click, AddressOf pnl_episodes_Click

                            Dim flp_firstAired As New Label 'label to episode first aired date
                            With flp_firstAired
                                If episode.firstAired <> "" Then
                                    .Text = episode.firstAired
                                Else
                                    .Text = readLineTextFile(langPath, 8)
                                End If
                                .Location = New Point(100, 5)
                                .Tag = indexEp.ToString
                                .BackColor = theme_panelSerie_backColor
                                .ForeColor = theme_panelSerie_normalTextColor
                                .AutoSize = True
                            End With
                            .Controls.Add(flp_firstAired)
                            AddHandler flp_firstAired.Click, AddressOf pnl_episodes_Click

                            Dim flp_episodeName As New Label 'label to episode name
                            With flp_episodeName
                                If episode.episodeName <> "" Then
                                    .Text = episode.episodeName
                                Else
                                    .Text = readLineTextFile(langPath, 8)
                                End If
                                .Location = New Point(180, 5)
                                .Tag = indexEp.ToString
                                .BackColor = theme_panelSerie_backColor
                                .ForeColor = theme_panelSerie_normalTextColor
                                .AutoSize = True
                                AddHandler flp_episodeName.Click, AddressOf pnl_episodes_Click
                            End With
                            .Controls.Add(flp_episodeName)
                        End With
                        AddHandler flp_episodes.Click, AddressOf pnl_episodes_Click
                        tempEpisodesPanels.Add(flp_episodes)

                        i += 1
                        ' Progress is rows built over the season's episode count: the 4th of 10
                        ' gives 40.
                        bWorker_drawEpisodesList.ReportProgress((i / seasonEpisodes) * 100)

                        indexEp += 1
                    End If
                Next
            End With
        End If
    End Sub
    'Work Progress
    Private Sub bWorker_drawEpisodesListProgressChanged(ByVal sender As Object,
                                          ByVal e As ComponentModel.ProgressChangedEventArgs) _
                                          Handles bWorker_drawEpisodesList.ProgressChanged

        ' Same as the series worker's progress handler, but with caption 18.
        frm_main.lbl_wait.Text = readLineTextFile(langPath, 18) & " " & e.ProgressPercentage.ToString & "%"
        frm_main.prg_wait.Refresh()
        frm_main.prg_wait.Value = e.ProgressPercentage

    End Sub
    'Work completed
    Private Sub bWorker_drawEpisodesListWorkCompleted(ByVal sender As Object,
                                            ByVal e As ComponentModel.RunWorkerCompletedEventArgs) _
                                            Handles bWorker_drawEpisodesList.RunWorkerCompleted

        ' The success branch appends rows after the season strip already on the left side and does
        ' not clear it. Callers therefore clear the left side and draw the strip before starting
        ' this worker.
        If e.Cancelled = True Then

            MsgBox(e.Error.Message)
        ElseIf Not e.Error Is Nothing Then

            ' On a worker error the message is shown and the screen unlocked, leaving only the
            ' season strip on the left side.
            MsgBox(e.Error.Message)
            frm_main.unlockScreen()

        Else
            ' A fresh episode list has no selected episode.
            selectedEpisode = ""
            For Each panel As Panel In tempEpisodesPanels 'Draw all episode panels
                frm_main.flp_leftSide.Controls.Add(panel)
            Next
            ' Same width rule as the series list: 483 wide with a scrollbar, otherwise 463, with
            ' the form resized to match.
            If frm_main.flp_leftSide.VerticalScroll.Visible Then
                frm_main.flp_leftSide.Width = 483
                frm_main.Width = frm_main.flp_main_leftMenu.Width + frm_main.flp_leftSide.Width + frm_main.flp_rightSide.Width + 20
            Else
                frm_main.flp_leftSide.Width = 463
                frm_main.Width = frm_main.flp_main_leftMenu.Width + frm_main.flp_leftSide.Width + frm_main.flp_rightSide.Width + 20
            End If
            frm_main.unlockScreen()
        End If
    End Sub

#End Region


    'Season Button Click
    Private Sub bt_season_Click(sender As Object, e As EventArgs)
        ' The season is reset before either branch, so going back leaves no season selected.
        selectedSeason = "" 'Reset season
        ' sender is late bound, and its Name tells the go-back button apart from the season
        ' buttons.
        If sender.Name = "bt_goBack" Then
            frm_main.lockScreen()
            ' The screen is locked before the series-list worker starts, and that worker's
            ' completion handler unlocks it. If the worker is already running, no new run is
            ' started.
            If Not bWorker_drawSeriesList.IsBusy Then bWorker_drawSeriesList.RunWorkerAsync()
        End If
        If sender.Name.ToString.Contains("bt_season") Then
            ' The season is recovered from the button name, so bt_season3 gives "3".
            selectedSeason = sender.Name.ToString.Replace("bt_season", "")
            frm_main.lockScreen()
            clearLeftSide()
            drawSeasonPanel(getSerie(selectedSerieId))
            ' The episode worker adds its rows below the strip drawn just before it.
            If Not bWorker_drawEpisodesList.IsBusy Then bWorker_drawEpisodesList.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Handles clicks on any part of a series panel and on its label-buttons. It highlights the
    ''' chosen series, fills the series detail panel, starts or cancels the image worker, and then
    ''' opens the season view or marks the next episode watched, depending on which label was
    ''' clicked.
    ''' </summary>
    Public Sub seriesPanel_Click(sender As Object, e As EventArgs)
        ' The tag of whatever was clicked holds the series id.
        selectedSerieId = sender.tag
        frm_main.pnl_episodeDetails.Visible = False
        frm_main.pnl_serieDetails.Visible = True
        ' Every left-side control is cast to Panel. The clicked series' panel gets a 3D border and
        ' all the others a single border.
        For Each panel As Panel In frm_main.flp_leftSide.Controls
            If panel.Tag.ToString = sender.tag.ToString Then

                frm_main.selectedSerieBanners.Clear()
                frm_main.pb_seriesDetailsBanner.ImageLocation = Nothing
                panel.BorderStyle = BorderStyle.Fixed3D
                Dim serie As Serie = getSerie(selectedSerieId)
                ' The detail banner is loaded through ImageLocation from the series folder. When
                ' the banner file is absent, the theme folder's Error.jpg is used instead.
                If System.IO.File.Exists(Application.StartupPath & "\data\series\" & serie.id & "\" & IIf(serie.banner.Contains("/"), serie.banner.Replace("/", "\"), serie.banner)) Then
                    frm_main.pb_seriesDetailsBanner.ImageLocation = IO.Path.Combine(Application.StartupPath, "data", "series", serie.id, serie.banner)
                Else
                    frm_main.pb_seriesDetailsBanner.ImageLocation = IO.Path.Combine(Application.StartupPath, "data", "themes", "Error.jpg")
                End If

                frm_main.rtb_serieDetails.Clear()
                ' The details text is assembled from language captions and series fields, one per
                ' line, with a blank line before the overview and before the comments.
                frm_main.rtb_serieDetails.Text = readLineTextFile(langPath, 24) & ": " & serie.seriesName & vbNewLine _
                & readLineTextFile(langPath, 25) & ": " & serie.status & vbNewLine _
                & readLineTextFile(langPath, 26) & ": " & serie.firstAired & vbNewLine _
                & readLineTextFile(langPath, 27) & ": " & serie.network & vbNewLine _
                & readLineTextFile(langPath, 28) & ": " & serie.runtime & vbNewLine _
                & readLineTextFile(langPath, 29) & ": " & serie.genre & vbNewLine _
                & readLineTextFile(langPath, 30) & ": " & serie.rating & vbNewLine _
                & readLineTextFile(langPath, 31) & ": " & serie.siteRating.ToString & "/" & serie.siteRatingCount.ToString & vbNewLine & vbNewLine _
                & readLineTextFile(langPath, 32) & ": " & serie.overview & vbNewLine & vbNewLine _
                & readLineTextFile(langPath, 101) & ": " & serie.comments
                frm_main.bt_serieImdb.Text = "IMDB: " & serie.imdbId
                frm_main.bt_searchSubtitles.Text = readLineTextFile(langPath, 23)
                frm_main.bt_openSeriePath.Text = readLineTextFile(langPath, 22)
                frm_main.bt_link1.Text = readLineTextFile(langPath, 20) & " 1: " & serie.userLink1
                frm_main.bt_link2.Text = readLineTextFile(langPath, 20) & " 2: " & serie.userLink2
                frm_main.bt_serieConfig.Text = readLineTextFile(langPath, 87)

                ' Only the first actor is shown. The actor fields are cleared first so a series
                ' without actors shows nothing.
                If selectedSerieId <> "" Then
                    frm_main.pb_actor.ImageLocation = Nothing
                    frm_main.lbl_actorName.Text = ""
                    frm_main.lbl_actorRole.Text = ""
                    If Not IsNothing(serie.actors) Then
                        If serie.actors.Count <> 0 Then
                            frm_main.lbl_actorName.Text = serie.actors(0).name & " " & readLineTextFile(langPath, 81) & ":"
                            frm_main.lbl_actorRole.Text = serie.actors(0).role
                            ' Config entry 47 set to "true" in any case turns on online pictures.
                            ' The actor picture is fetched from the configured banner address,
                            ' plus "_cache/", plus the actor's image name.
                            If readLineTextFile(fileConfig, 47).tolower = "true" Then
                                Try
                                    frm_main.pb_actor.ImageLocation = My.Settings.bannersUrl & "_cache/" & serie.actors(0).image
                                    ' The UI thread pauses for 300 ms after the picture location
                                    ' is set.
                                    Threading.Thread.Sleep(300)
                                Catch ex As Exception
                                End Try

                            End If
                        End If
                    End If
                End If


                If readLineTextFile(fileConfig, 47).tolower = "true" Then
                    ' If the image worker is running or already cancelling, this click only asks
                    ' it to cancel. Otherwise it is started, and a failed start is ignored.
                    If frm_main.bWorker_getImages.IsBusy Or frm_main.bWorker_getImages.CancellationPending Then
                        frm_main.bWorker_getImages.CancelAsync()
                    Else
                        Try
                            frm_main.bWorker_getImages.RunWorkerAsync()
                        Catch ex As Exception
                        End Try
                    End If

                Else
                    ' With online pictures off, the season picture is cleared.
                    frm_main.pb_seriesDetailsSeason.ImageLocation = Nothing
                End If

            Else
                panel.BorderStyle = BorderStyle.FixedSingle
            End If
        Next

        ' Clicking the Episodes label draws the season strip for that series. If the series has an
        ' episode to see, that episode's season is selected and its episode list is built.
        If sender.Name = "lb_episodes" Then
            For Each ser In seriesList
                If ser.id = sender.Tag Then
                    drawSeasonPanel(ser)
                    Dim epTosee = ser.toSee(ser)
                    If Not IsNothing(epTosee) Then
                        selectedSeason = epTosee.airedSeason
                        frm_main.lockScreen()
                        If Not bWorker_drawEpisodesList.IsBusy Then bWorker_drawEpisodesList.RunWorkerAsync()
                    End If
                End If
            Next
        End If
        ' Clicking the update label with a series id marks that series' next unwatched episode.
        If sender.name.ToString = "lb_upEp" And sender.tag <> "" Then
            upEp(getSerie(sender.tag))
        End If
    End Sub

    ''' <summary>
    ''' Marks the first unwatched episode in list order as watched, then saves, reloads and redraws
    ''' the series list. For example, with S1E1 watched and S1E2 not, S1E2 becomes watched. If every
    ''' episode is already watched, nothing changes but the save and redraw still happen.
    ''' </summary>
    Public Sub upEp(serie As Serie)
        For Each ep In serie.episodes
            If ep.viewed.tolower = "false" Then
                ep.viewed = "true"
                Exit For
            End If
        Next
        ' The series is written before loadSeriesArray runs, so the reloaded list includes the
        ' change.
        writeSerieToXml(serie)
        loadSeriesArray()
        frm_main.lockScreen()
        If Not bWorker_drawSeriesList.IsBusy Then bWorker_drawSeriesList.RunWorkerAsync()
    End Sub

    'Panels Episodes Click
    Private Sub pnl_episodes_Click(sender As Object, e As EventArgs)

        ' Clicks on the header bar or on controls without a tag are ignored.
        If sender.name.ToString <> "flp_episodesBar" And sender.tag <> "" Then
            ' The row tag, the episode's position within the season, becomes the selected episode.
            selectedEpisode = sender.tag
            For Each panel As Panel In frm_main.flp_leftSide.Controls
                ' The row whose tag matches gets a 3D border and every other left-side panel a
                ' single border.
                If panel.Tag = sender.Tag Then
                    panel.BorderStyle = BorderStyle.Fixed3D
                    Dim serie As Serie = getSerie(selectedSerieId)
                    For Each ep As Episode In serie.episodes
                        ' The episode is found by the selected season and by its number matching
                        ' the row tag.
                        If ep.airedSeason = selectedSeason And ep.airedEpisodeNumber = selectedEpisode Then
                            If ep.filename <> "" Then
                                Try
                                    ' The episode picture comes from the configured banner address
                                    ' plus the episode's file name. If setting it throws, the
                                    ' failure is logged and shown through showError with code "0".
                                    frm_main.pb_episodeBanner.ImageLocation = My.Settings.bannersUrl & ep.filename
                                Catch ex As Exception
                                    showError("0", "Couldn't load image: " & ep.filename)
                                End Try
                            Else
                                frm_main.pb_episodeBanner.ImageLocation = Nothing
                            End If

                            frm_main.rtb_episodeDetails.Clear()
                            frm_main.rtb_episodeDetails.Text = readLineTextFile(langPath, 32) & ": " & ep.overview & vbNewLine & vbNewLine _
                            & readLineTextFile(langPath, 34) & ": " & ep.guestStars & vbNewLine _
                            & readLineTextFile(langPath, 35) & ": " & ep.directors & vbNewLine _
                            & readLineTextFile(langPath, 36) & ": " & ep.writers & vbNewLine _
                            & readLineTextFile(langPath, 31) & ": " & ep.siteRating.ToString & "/" & ep.siteRatingCount.ToString
                            ' These link and reference captions use fixed English prefixes rather
                            ' than language file captions.
                            frm_main.bt_link1.Text = "Link1:" & serie.userLink1
                            frm_main.bt_link2.Text = "Link2:" & serie.userLink2
                            frm_main.bt_episodeImdb.Text = "IMDB:http://www.imdb.com/title/" & ep.imdbId
                            frm_main.rtb_episodeComments.Clear()
                            frm_main.rtb_episodeComments.Text = ep.comments

                            frm_main.pnl_serieDetails.Hide()
                            frm_main.pnl_episodeDetails.Visible = True
                        End If
                    Next
                Else
                    panel.BorderStyle = BorderStyle.FixedSingle
                End If
            Next

            ' Only the checkbox changes watched state. Its check state chooses between markSeenEp
            ' and markUnSeenEp for the selected series, season and row.
            If sender.name.ToString = "cb_viewed" Then

                If sender.checkstate.ToString = "Checked" Then
                    'This episode was seen
                    markSeenEp(selectedSerieId, selectedSeason, selectedEpisode)
                Else
                    'This episode was unseen
                    markUnSeenEp(selectedSerieId, selectedSeason, selectedEpisode)
                End If
            End If
        End If
    End Sub

    'Mark unseen episodes
    Public Sub markUnSeenEp(serieId As String, seasonNumber As String, epNumber As String)
        ' Makes the given episode and everything after it unwatched and everything before it
        ' watched. For season 2 episode 5: all of season 1, and S2E1 to S2E4, stay watched, while
        ' S2E5 onward and every later season become unwatched.
        Dim serie As Serie = getSerie(serieId)
        For Each ep As Episode In serie.episodes
            ' Every episode starts as watched. The two tests below then turn the given episode and
            ' the later ones back to unwatched.
            ep.viewed = "true"
            ' Val reads a blank season or episode number as 0.
            If ep.airedSeason = seasonNumber AndAlso Val(ep.airedEpisodeNumber) >= Val(epNumber) Then
                ep.viewed = "false"
            End If
            ' Seasons are compared numerically, so season 10 counts as after season 2. Season 0 is
            ' never after a regular season, so its episodes stay watched.
            If Val(ep.airedSeason) > Val(seasonNumber) Then
                ep.viewed = "false"
            End If
        Next
        ' Save, reload and redraw: the screen stays locked until the episode worker's completion
        ' handler runs.
        writeSerieToXml(getSerie(serieId))
        loadSeriesArray()
        frm_main.lockScreen()
        clearLeftSide()
        drawSeasonPanel(getSerie(selectedSerieId))
        If Not bWorker_drawEpisodesList.IsBusy Then bWorker_drawEpisodesList.RunWorkerAsync()
    End Sub

    'Mark Seen episodes
    Public Sub markSeenEp(serieId As String, seasonNumber As String, epNumber As String)
        ' Makes every episode up to and including the given one, in list order, watched and all
        ' later ones unwatched. Season 0 episodes always end up watched.
        Dim serie As Serie = getSerie(serieId)
        For Each ep As Episode In serie.episodes
            ' First pass: every episode is reset to unwatched, except season 0 episodes, which are
            ' set to watched.
            If ep.airedSeason = "0" Then
                ep.viewed = "true"
            Else
                ep.viewed = "false"
            End If
        Next
        ' The season text is compared with 0 through implicit conversion. For season 0 only the
        ' first pass applies.
        If seasonNumber > 0 Then
            For Each ep As Episode In serie.episodes
                ' The flag is set before the match test, so the matched episode itself becomes
                ' watched. With list order S0E1, S1E1, S1E2, S2E1, clicking S1E2 leaves only S2E1
                ' unwatched. If nothing matches, every episode ends up watched.
                ep.viewed = "true"
                ' Val reads a blank episode number as 0.
                If ep.airedSeason = seasonNumber AndAlso Val(ep.airedEpisodeNumber) = Val(epNumber) Then
                    Exit For
                End If
            Next
        End If
        ' Same save, reload and redraw sequence as markUnSeenEp, so the checkboxes are rebuilt
        ' from the saved state.
        writeSerieToXml(getSerie(serieId))
        loadSeriesArray()
        frm_main.lockScreen()
        clearLeftSide()
        drawSeasonPanel(getSerie(selectedSerieId))
        If Not bWorker_drawEpisodesList.IsBusy Then bWorker_drawEpisodesList.RunWorkerAsync()
    End Sub


    ''' <summary>
    ''' Hover and leave colours for labels styled as middle-view buttons.
    ''' </summary>
    Public Sub lb_MouseHover(sender As Object, e As EventArgs)
        sender.BackColor = theme_middleView_bt_onHoverColor
    End Sub
    Public Sub lb_MouseLeave(sender As Object, e As EventArgs)
        sender.BackColor = theme_middleView_bt_backColor
    End Sub

    ''' <summary>
    ''' Hover and leave colours for the two label-buttons on each series panel, wired by the
    ''' series-list worker.
    ''' </summary>
    Public Sub bt_serie_MouseHover(sender As Object, e As EventArgs)
        sender.BackColor = theme_panelSerie_bt_onHoverColor
    End Sub
    Public Sub bt_serie_MouseLeave(sender As Object, e As EventArgs)
        sender.BackColor = theme_panelSerie_bt_backColor
    End Sub
    ''' <summary>
    ''' Logs an error and, for code "0" only, also shows its message in a box; other codes are only
    ''' logged. ex may be an Exception, which logs its message and full details, or any other value,
    ''' which is cast to String and logged as the message.
    ''' </summary>
    Public Sub showError(erro As String, ByVal ex As Object)
        If erro = "0" Then
            If TypeOf ex Is Exception Then
                ' Each logged part is prefixed with the current date and time.
                writeErrorLog(Now & "- Error: " & erro & vbNewLine & Now & "Exp Message: " & ex.Message & vbNewLine & Now & "Exp details: " & ex.ToString)
                MsgBox(ex.Message)
            Else
                Dim ex2 As String = CType(ex, String)
                writeErrorLog(Now & "- Error: " & erro & vbNewLine & Now & "Exp Message: " & ex2)
                MsgBox(ex2)
            End If
        Else
            If TypeOf ex Is Exception Then
                writeErrorLog(Now & "- Error: " & erro & vbNewLine & Now & "Exp Message: " & ex.Message & vbNewLine & Now & "Exp details: " & ex.ToString)
            Else
                Dim ex2 As String = CType(ex, String)
                writeErrorLog(Now & "- Error: " & erro & vbNewLine & Now & "Exp Message: " & ex2)
            End If


        End If
    End Sub
End Module
