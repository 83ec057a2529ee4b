' Queries a movie-database web API at My.Settings.movieDbUrl for TV listings, TV genres and show
' videos, and turns the listings into clickable display panels. discoverTv writes a paged query
' URL and search options into module fields, locks the main screen and starts the background
' worker. The worker's DoWork downloads the pages, builds Serie objects and then panels into
' discoverSeriesPanels. ProgressChanged updates the wait label and bar, and RunWorkerCompleted
' swaps the panels into frm_main and unlocks the screen. Panel labels carry the show id or name in
' Tag, which the click handlers read to fetch trailers or open the add-series form.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Module api_theMovieDb

    ''' <summary>
    ''' Appended to every query URL, and masked with "***" when the discover URL is shown in an
    ''' error message.
    ''' </summary>
    Const api_theMovieDb_key As String = "YOUR_TMDB_API_KEY"

    '----- To get the List of Tv Shows -----

    Dim mainURLquery As String = ""
    ''' <summary>
    ''' Search options shared between discoverTv and the worker; discoverTv resets them on every
    ''' call before choosing a mode, so no value carries over from an earlier search.
    ''' </summary>
    Dim advancedSearch_rating As String
    Dim advancedSearch_airdate As String
    Dim advancedSearch_genres As String
    ''' <summary>
    ''' Read by DoWork once all pages are fetched; True trims the results to the first 20 shows.
    ''' </summary>
    Dim advancedSearch_limitResult As Boolean

    'Main function for discover
    Friend Sub discoverTv(ByVal queryType As String)
        ' Every mode's URL ends in "&page=", so DoWork only has to append the page number. An
        ' unrecognised queryType leaves mainURLquery empty, and the worker still starts with that
        ' empty URL.
        mainURLquery = ""
        advancedSearch_rating = ""
        advancedSearch_airdate = ""
        advancedSearch_genres = ""
        advancedSearch_limitResult = True

        'DISCOVER IN TV

        If queryType.ToLower = "airing_today" Then
            ' This mode keeps every result instead of the first 20.
            advancedSearch_limitResult = False
            mainURLquery = My.Settings.movieDbUrl & "/tv/airing_today" &
                           "?api_key=" & api_theMovieDb_key &
                           "&language=en-US&page="

        End If

        If queryType.ToLower = "discover_recent" Then
            advancedSearch_limitResult = True
            mainURLquery = My.Settings.movieDbUrl & "/discover/tv" &
                           "?api_key=" & api_theMovieDb_key &
                           "&language=en-US" &
                           "&sort_by=popularity.desc" &
                           "&timezone=America%2FNew_York" &
                           "&vote_average.gte=6" &
                           "&first_air_date.gte=2017" &
                           "&with_genres=" &
                           "&include_null_first_air_dates=false" &
                           "&page="

        End If

        If queryType.ToLower = "discover_advanced" Then

            ' CheckState converts implicitly to Boolean: Unchecked gives False, and both Checked
            ' and Indeterminate give True.
            advancedSearch_limitResult = frm_discoverAdvanced.ckb_lockResults.CheckState

            advancedSearch_rating = frm_discoverAdvanced.cmb_voteAverage.SelectedItem.ToString

            If frm_discoverAdvanced.cmb_year.SelectedItem.ToString = "All" Then
                ' The integer becomes the string "1950", which is sent as the first_air_date.gte
                ' lower bound when the year box says "All".
                advancedSearch_airdate = 1950
            Else
                advancedSearch_airdate = frm_discoverAdvanced.cmb_year.SelectedItem.ToString
            End If

            For Each genre As CheckBox In frm_discoverAdvanced.flp_genres.Controls
                ' The Tag of each checked genre box is appended with a trailing comma. For
                ' example, checked boxes tagged 10 and 16 give "10,16,".
                If genre.CheckState Then advancedSearch_genres += genre.Tag + ","
            Next

            If advancedSearch_genres <> "" Then
                ' Drops the last comma, so "10,16," becomes "10,16". With no boxes checked the
                ' string stays empty, and with_genres is sent with no value.
                If advancedSearch_genres(advancedSearch_genres.Count - 1) = "," Then
                    advancedSearch_genres = advancedSearch_genres.Remove(advancedSearch_genres.Count - 1, 1)
                End If

            Else
                advancedSearch_genres = ""
            End If

            mainURLquery = My.Settings.movieDbUrl & "/discover/tv" &
                           "?api_key=" & api_theMovieDb_key &
                           "&language=en-US" &
                           "&sort_by=popularity.desc" &
                           "&timezone=America%2FNew_York" &
                           "&vote_average.gte=" & advancedSearch_rating &
                           "&first_air_date.gte=" & advancedSearch_airdate &
                           "&with_genres=" & advancedSearch_genres &
                           "&include_null_first_air_dates=false" &
                           "&page="

        End If

        'run background worker
        If Not bWorker_drawDiscoverSeries.IsBusy Then
            ' The screen stays locked until RunWorkerCompleted calls unlockScreen. If the worker
            ' is already busy, neither the lock nor the new run happens.
            frm_main.lockScreen()
            bWorker_drawDiscoverSeries.RunWorkerAsync()
        End If

    End Sub

    'Get Genres available for tvshows
    Friend Function getTvGenres() As List(Of Genres)

        ' Returns the genres that have both an id and a name, or Nothing if the download or the
        ' parse throws. Callers must handle Nothing, not just an empty list.
        Dim ListOfGenres As New List(Of Genres)

        Dim query As String = My.Settings.movieDbUrl & "/genre/tv/list" &
                              "?api_key=" & api_theMovieDb_key &
                              "&language=en-US"
        Using client As WebClient = New WebClient()
        Try
            client.Headers("content-type") = "application/json"

            Dim Response As Byte() = client.DownloadData(query)

            Dim getData As JObject = JObject.Parse(Encoding.UTF8.GetString(Response))
            ' A missing "genres" key makes the For Each below throw, which the Catch turns into a
            ' Nothing result.
            Dim arrayOfResults As Object = getData.SelectToken("genres")

            For Each genre As JObject In arrayOfResults

                Dim tmp_genre As New Genres

                ' SelectToken returns Nothing for a missing key, and the JToken converts
                ' implicitly to String otherwise. That is why both properties are tested for
                ' Nothing before the genre is added.
                tmp_genre.id = genre.SelectToken("id")
                tmp_genre.name = genre.SelectToken("name")

                If Not IsNothing(tmp_genre.id) And
                    Not IsNothing(tmp_genre.name) Then ListOfGenres.Add(tmp_genre)
            Next

        Catch ex As Exception
            ListOfGenres = Nothing
            showError("In getTvGenres", ex)
        End Try
        End Using

        Return ListOfGenres

    End Function

    '----- Background worker for drawing the panels for the List of Tv Shows -----
    Public WithEvents bWorker_drawDiscoverSeries As New System.ComponentModel.BackgroundWorker

    'do work -- get data and make panels
    Private Sub bWorker_drawDiscoverSeriesDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) _
        Handles bWorker_drawDiscoverSeries.DoWork

        ' Collects every show from all fetched pages before any panel is built, so the 20-result
        ' limit applies across pages.
        Dim temp_discoverSeries As New List(Of Serie)

        'Get Data and make objects and collection of object ready for creating the panels

        Dim runCont As Boolean = True
        Dim pages As Integer = 1
        ' Starts at 1 so the first page is always requested. Each response then replaces it with
        ' its total_pages value.
        Dim pageMax As Integer = 1

        While runCont = True

            ' For example, if total_pages is 3, pages 1 to 3 are fetched, and when pages reaches 4
            ' the loop ends here.
            If pages <= pageMax Then

                Dim query As String = mainURLquery & pages.ToString

                Using client As WebClient = New WebClient()
                Try
                    client.Headers("content-type") = "application/json"

                    Dim Response As Byte() = client.DownloadData(query)

                    Dim getData As JObject = JObject.Parse(Encoding.UTF8.GetString(Response))
                    ' A response without total_pages converts to 0, and the loop then ends after
                    ' this page.
                    pageMax = getData.SelectToken("total_pages")

                    Dim arrayOfResults As Object = getData.SelectToken("results")

                    For Each serie As JObject In arrayOfResults

                        Dim tmp_serie As New Serie
                        tmp_serie.id = serie.SelectToken("id")

                        ' Shows without an id are skipped entirely. The other missing fields get
                        ' fallbacks: readLineTextFile(langPath, 8) for the name and overview, and
                        ' "" for the rating and poster.
                        If Not IsNothing(tmp_serie.id) Then

                            tmp_serie.seriesName = serie.SelectToken("name")
                            If IsNothing(tmp_serie.seriesName) Then tmp_serie.seriesName = readLineTextFile(langPath, 8)

                            tmp_serie.siteRating = serie.SelectToken("vote_average")
                            If IsNothing(tmp_serie.siteRating) Then tmp_serie.siteRating = ""

                            tmp_serie.banner = serie.SelectToken("poster_path")
                            If IsNothing(tmp_serie.banner) Then tmp_serie.banner = ""

                            tmp_serie.overview = serie.SelectToken("overview")
                            If IsNothing(tmp_serie.overview) Then tmp_serie.overview = readLineTextFile(langPath, 8)

                            temp_discoverSeries.Add(tmp_serie)
                        End If

                    Next

                    'move to next page
                    pages += 1

                    ' Hard page cap: pages is incremented after each page, so at most pages 1 to
                    ' 38 are fetched, whatever total_pages says.
                    If pages = 39 Then
                        runCont = False
                    End If

                Catch ex As Exception
                    ' Any failed page discards every show collected so far and ends the loop. The
                    ' run then builds no panels, and RunWorkerCompleted shows its no-results
                    ' message.
                    temp_discoverSeries.Clear()
                    showError("In discoverSeries - URL:" & mainURLquery.Replace(api_theMovieDb_key, "***"), ex)
                    discoverSeries = Nothing
                    runCont = False
                End Try
                End Using
            Else
                runCont = False
            End If

        End While

        'make a limit on results
        If advancedSearch_limitResult = True And temp_discoverSeries.Count > 20 Then
            ' Walks down from the last index to 20 and keeps indices 0 to 19. For example, 57
            ' shows lose indices 56 through 20 and leave 20.
            For index As Integer = temp_discoverSeries.Count - 1 To 20 Step -1
                temp_discoverSeries.Remove(temp_discoverSeries(index))
            Next
        End If

        'send the size of the collection for the background worker work to report progress
        ' Must be True before the first ReportProgress call, which otherwise throws
        ' InvalidOperationException.
        bWorker_drawDiscoverSeries.WorkerReportsProgress = True
        ' Sends 0% so the wait bar restarts at zero before any panel is built.
        bWorker_drawDiscoverSeries.ReportProgress(0)

        Dim count As Integer = 0

        'make panel
        discoverSeriesPanels.Clear()
        If temp_discoverSeries.Count > 0 Then

            For Each serie As Serie In temp_discoverSeries

                Dim newPanel As New Panel
                ' Fixed 285 x 230 layout: name label 3 to 37, poster 37 to 167, rating row at 37,
                ' overview 60 to 169, trailer button 173 to 198, add button 200 to 225.
                With newPanel
                    .Name = "discoverTv_panel_" & serie.id
                    ' Child controls repeat the show id in Tag. The trailer click handler reads it
                    ' from the label that was clicked.
                    .Tag = serie.id
                    .Width = 285
                    .Height = 230
                    .BorderStyle = BorderStyle.FixedSingle
                    .BackColor = theme_panelSerie_backColor


                    Dim newLabel As New Label
                    Dim newFont As New Font(newLabel.Font, FontStyle.Bold)
                    newLabel.Font = newFont

                    newLabel.Name = "lb_serieName"
                    newLabel.AutoSize = False
                    newLabel.Size = New Size(279, 34)
                    newLabel.Location = New Point(3, 3)
                    newLabel.ForeColor = theme_panelSerie_normalTextColor
                    newLabel.BackColor = theme_panelSerie_backColor
                    newLabel.TextAlign = ContentAlignment.TopCenter
                    newLabel.Tag = serie.id
                    newLabel.Text = serie.seriesName
                    .Controls.Add(newLabel)

                    Dim pb_banner As New PictureBox
                    pb_banner.SizeMode = PictureBoxSizeMode.StretchImage
                    pb_banner.Location = New Point(3, 37)
                    pb_banner.Width = 90
                    pb_banner.Height = 130
                    pb_banner.Tag = serie.id
                    pb_banner.Name = "discoverTv_pb_seriesBanner"

                    Try
                        ' A show without a poster path throws here, so it takes the same fallback
                        ' path as a failed ImageLocation assignment.
                        If serie.banner = "" Then Throw New FileNotFoundException(readLineTextFile(langPath, 8))
                        pb_banner.ImageLocation = My.Settings.movieDbImagesUrl & serie.banner
                        ' Adds a 100 ms pause for each panel that has a poster, so 20 such panels
                        ' add about two seconds to the run.
                        Thread.Sleep(100)
                    Catch errorImage As Exception

                        ' Fallback poster loaded from the application folder when the show has no
                        ' poster or its location cannot be set.
                        Dim fs As New FileStream(Application.StartupPath & "\data\themes\Error2.jpg", FileMode.Open, FileAccess.Read)
                        ' New Bitmap copies the decoded image, so the picture still displays after
                        ' the stream is closed on the next line.
                        pb_banner.Image = New Bitmap(Drawing.Image.FromStream(fs))
                        fs.Close()

                    End Try

                    .Controls.Add(pb_banner)

                    'vote image
                    Dim pb_voteImage As New PictureBox
                    pb_voteImage.SizeMode = PictureBoxSizeMode.StretchImage
                    pb_voteImage.Location = New Point(96, 37)
                    pb_voteImage.Width = 15
                    pb_voteImage.Height = 15
                    pb_voteImage.Tag = serie.id
                    pb_voteImage.Name = "discoverTv_pb_voteImage"

                    Try

                        ' If the rating icon cannot be opened, the empty Catch leaves the box
                        ' without an image and the panel is still built.
                        Dim fs As New FileStream(themeImages & "13.png", FileMode.Open, FileAccess.Read)
                        pb_voteImage.Image = New Bitmap(Drawing.Image.FromStream(fs))
                        fs.Close()
                    Catch ex As Exception

                    End Try

                    .Controls.Add(pb_voteImage)

                    'vote label
                    Dim lb_rating As New Label
                    ' Shares the bold font made for the name label.
                    lb_rating.Font = newFont

                    lb_rating.Name = "lb_rating"
                    lb_rating.Location = New Point(116, 37)
                    lb_rating.ForeColor = theme_panelSerie_normalTextColor
                    lb_rating.BackColor = theme_panelSerie_backColor
                    lb_rating.TextAlign = ContentAlignment.TopLeft
                    lb_rating.Tag = serie.id
                    lb_rating.Text = serie.siteRating
                    .Controls.Add(lb_rating)

                    Dim newrtxt As New RichTextBox
                    newrtxt.Name = "rtb_overview"
                    newrtxt.Size = New Size(186, 109)
                    newrtxt.Location = New Point(96, 60)
                    newrtxt.ForeColor = theme_panelSerie_normalTextColor
                    newrtxt.BackColor = theme_panelSerie_backColor
                    newrtxt.Tag = serie.id
                    newrtxt.Text = readLineTextFile(langPath, 32) & ": " & serie.overview
                    newrtxt.ReadOnly = True
                    .Controls.Add(newrtxt)

                    Dim newBt_trailer As New Label
                    newBt_trailer.Name = "lb_trailer"
                    newBt_trailer.Location = New Point(3, 173)
                    newBt_trailer.Size = New Size(279, 25)
                    newBt_trailer.Tag = serie.id
                    newBt_trailer.ForeColor = theme_panelSerie_bt_textColor
                    newBt_trailer.BackColor = theme_panelSerie_bt_backColor
                    newBt_trailer.Text = readLineTextFile(langPath, 107)
                    newBt_trailer.TextAlign = ContentAlignment.MiddleCenter
                    .Controls.Add(newBt_trailer)

                    AddHandler newBt_trailer.Click, New System.EventHandler(AddressOf lb_trailer_Click)
                    AddHandler newBt_trailer.MouseHover, AddressOf bt_serie_MouseHover
                    AddHandler newBt_trailer.MouseLeave, AddressOf bt_serie_MouseLeave


                    Dim newBt_addShow As New Label
                    newBt_addShow.Name = "lb_addShow"
                    newBt_addShow.Location = New Point(3, 200)
                    newBt_addShow.Size = New Size(279, 25)
                    ' Unlike the other controls, this Tag holds the show name, because
                    ' lb_addShow_Click uses it as search text.
                    newBt_addShow.Tag = serie.seriesName
                    newBt_addShow.ForeColor = theme_panelSerie_bt_textColor
                    newBt_addShow.BackColor = theme_panelSerie_bt_backColor
                    newBt_addShow.Text = readLineTextFile(langPath, 108)
                    newBt_addShow.TextAlign = ContentAlignment.MiddleCenter
                    .Controls.Add(newBt_addShow)

                    AddHandler newBt_addShow.Click, New System.EventHandler(AddressOf lb_addShow_Click)
                    AddHandler newBt_addShow.MouseHover, AddressOf bt_serie_MouseHover
                    AddHandler newBt_addShow.MouseLeave, AddressOf bt_serie_MouseLeave

                End With

                ' Only the panel background is wired here. Clicks on its child controls reach only
                ' the handlers added to those controls.
                AddHandler newPanel.Click, New System.EventHandler(AddressOf seriesPanel_Click)

                discoverSeriesPanels.Add(newPanel)

                'advance progress bar in base of count of work has been done
                count += 1
                ' Percentage of panels built. For example, the 7th of 20 reports CInt(35.0) = 35,
                ' and the 1st of 3 reports 33.
                bWorker_drawDiscoverSeries.ReportProgress(CInt((count / temp_discoverSeries.Count) * 100))

            Next

        End If

    End Sub

    'update progress bar
    Private Sub bWorker_drawDiscoverSeriesProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) _
        Handles bWorker_drawDiscoverSeries.ProgressChanged

        ' Handled on the UI thread, so the main form's wait label and progress bar can be updated
        ' directly.
        frm_main.lbl_wait.Text = readLineTextFile(langPath, 111) & e.ProgressPercentage.ToString & "%"
        frm_main.prg_wait.Refresh()
        frm_main.prg_wait.Value = e.ProgressPercentage

    End Sub

    'work completed -- load panels to middle panel
    Private Sub bWorker_drawDiscoverSeriesWorkCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles bWorker_drawDiscoverSeries.RunWorkerCompleted

        ' Disposes the controls now in the middle panel unless they are in the new panel list,
        ' then clears the container so only the new panels are added back.
        For Each old As Control In frm_main.flp_discoverMiddle.Controls.Cast(Of Control).Except(discoverSeriesPanels).ToList
            old.Dispose()
        Next
        frm_main.flp_discoverMiddle.Controls.Clear()

        If discoverSeriesPanels.Count > 0 Then

            For Each panel As Panel In discoverSeriesPanels
                frm_main.flp_discoverMiddle.Controls.Add(panel)
            Next

        Else

            ' Reached when the query returned no usable shows or a page failed.
            MsgBox(readLineTextFile(langPath, 122))

        End If

        ' Pairs with lockScreen in discoverTv. It runs in both branches, so the screen unlocks
        ' even when nothing was found.
        frm_main.unlockScreen()

    End Sub

    Public discoverSeries As New List(Of Serie)
    Public discoverSeriesPanels As New List(Of Panel)

    '----- To get the trailer and play it -----

    Public discoverSeriesSelectedSerieId As String
    ''' <summary>
    ''' Replaced on each trailer click, and its order matches the entries shown in
    ''' frm_trailers.lb_trailers.
    ''' </summary>
    Public listOfTrailers As New List(Of Trailers)

    ''' <summary>
    ''' Returns Nothing if the download or parse fails. Otherwise it returns only entries with a
    ''' non-empty key whose site is "youtube" and type is "trailer", both case-insensitive; this
    ''' list may be empty.
    ''' </summary>
    Public Function discover_getTrailers(ByVal serieId As String) As List(Of Trailers)

        Dim tm_listOfTrailers As New List(Of Trailers)
        Dim query As String = My.Settings.movieDbUrl & "/tv/" & serieId & "/videos" &
                              "?api_key=" & api_theMovieDb_key &
                              "&language=en-US"
        Using client As WebClient = New WebClient()
        Try
            client.Headers("content-type") = "application/json"

            Dim Response As Byte() = client.DownloadData(query)

            Dim getData As JObject = JObject.Parse(Encoding.UTF8.GetString(Response))
            Dim arrayOfResults As Object = getData.SelectToken("results")

            For Each trailerdata As JObject In arrayOfResults

                Dim trailer As New Trailers

                trailer.key = trailerdata.SelectToken("key")
                ' Missing fields become "" (or fallback text for the name), so the filter below
                ' can call ToLower without hitting Nothing.
                If IsNothing(trailer.key) Then trailer.key = ""

                trailer.name = trailerdata.SelectToken("name")
                If IsNothing(trailer.name) Then trailer.name = readLineTextFile(langPath, 8)

                trailer.site = trailerdata.SelectToken("site")
                If IsNothing(trailer.site) Then trailer.site = ""

                trailer.type = trailerdata.SelectToken("type")
                If IsNothing(trailer.type) Then trailer.type = ""

                tm_listOfTrailers.Add(trailer)

            Next

        Catch ex As Exception
            tm_listOfTrailers = Nothing
            showError("Error In temp trailers", ex)
        End Try
        End Using

        If Not IsNothing(tm_listOfTrailers) Then

            Dim fnl_listOfTrailers As New List(Of Trailers)

            For Each trailer As Trailers In tm_listOfTrailers
                ' And does not short-circuit, so all three conditions are evaluated, which works
                ' because every field was defaulted above.
                If Not trailer.key = "" And trailer.site.ToLower = "youtube" And trailer.type.ToLower = "trailer" Then fnl_listOfTrailers.Add(trailer)
            Next

            Return fnl_listOfTrailers

        End If

        Return Nothing

    End Function

    Sub lb_trailer_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' sender is late-bound, and its Tag is the show id set when the panel was built.
        If Not sender.Tag = "" Then

            discoverSeriesSelectedSerieId = sender.tag
            listOfTrailers = discover_getTrailers(discoverSeriesSelectedSerieId)
            frm_trailers.lb_trailers.Items.Clear()
            ' A failed request (Nothing) and an empty result both show the same message.
            ' Afterwards listOfTrailers is an empty list, never Nothing.
            If Not IsNothing(listOfTrailers) Then
                If listOfTrailers.Count > 0 Then
                    For Each trailer As Trailers In listOfTrailers
                        ' Names are added in list order, so each item's position in the list box
                        ' lines up with its entry in listOfTrailers.
                        frm_trailers.lb_trailers.Items.Add(trailer.name)
                    Next
                    frm_trailers.Show()
                Else
                    MsgBox(readLineTextFile(langPath, 112))
                    listOfTrailers.Clear()
                End If
            Else
                MsgBox(readLineTextFile(langPath, 112))
                listOfTrailers = New List(Of Trailers)
            End If
        End If
    End Sub

    '----- Add series to SO -----

    Sub lb_addShow_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Here Tag is the show name. The form is shown before the text is set, and PerformClick
        ' then runs the form's own search on that name.
        If Not sender.Tag = "" Then

            form_addSeries.Show()
            form_addSeries.tb_searchSerie.Text = sender.tag
            form_addSeries.bt_searchSerie.PerformClick()

        End If

    End Sub

End Module

''' <summary>
''' One video entry from the videos endpoint. discover_getTrailers fills every property, using "" or
''' fallback text when the JSON lacks the field.
''' </summary>
Friend Class Trailers

    Public Property key As String
    Public Property name As String
    Public Property site As String
    Public Property type As String

End Class

''' <summary>
''' One genre from getTvGenres. The id stays a string, and discoverTv uses the string tags of the
''' genre check boxes to build with_genres.
''' </summary>
Friend Class Genres

    Public Property id As String
    Public Property name As String

End Class
