''' <summary>
''' The series database, reached at My.Settings.seriesDbUrl with a login token: logs in and keeps
''' the token fresh, searches series by name, fetches a series with its episodes, actors and banner
''' names, and updates the saved series in the background (bWorker_updateDatabase). The main window
''' is reached through Application.OpenForms, so this module serves all three programs.
''' </summary>
Module apiCommand

    ''' <summary>
    ''' Sent once to the login call; every later call carries the token it returns.
    ''' </summary>
    Const api_seriesDb_key As String = "SO2017-SERIESDB-KEY"

    ''' <summary>
    ''' The token of the last login or refresh; empty until the first call logs in.
    ''' </summary>
    Public Property apiToken As String = ""

    ''' <summary>
    ''' Names of the series that the last database update rewrote.
    ''' </summary>
    Public Property updatedSeries As New List(Of String)

    'Logs in and returns a new token
    Public Function login() As String
        Dim client As New Net.WebClient()
        Try
            client.Headers("content-type") = "application/json"
            Dim answer As String = client.UploadString(My.Settings.seriesDbUrl & "/login", New Newtonsoft.Json.Linq.JObject(New Newtonsoft.Json.Linq.JProperty("apikey", api_seriesDb_key)).ToString)
            Return Newtonsoft.Json.Linq.JObject.Parse(answer).SelectToken("token")
        Finally
            client.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Swaps the token for a fresh one, logging in again when there is none yet. On failure the
    ''' error is shown and "" is returned, so the next call logs in again.
    ''' </summary>
    Public Function refreshToken() As String
        Try
            If apiToken = "" Then Return login()
            Return getJson("/refresh_token").SelectToken("token")
        Catch ex As Exception
            showError("999", ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Answers a GET on the series database with the token; a refused token (expired) is replaced
    ''' by a new login once.
    ''' </summary>
    Private Function getJson(path As String) As Newtonsoft.Json.Linq.JObject
        If apiToken = "" Then apiToken = login()
        Dim client As New Net.WebClient()
        client.Encoding = Text.Encoding.UTF8
        Try
            client.Headers("Authorization") = "Bearer " & apiToken
            Try
                Return Newtonsoft.Json.Linq.JObject.Parse(client.DownloadString(My.Settings.seriesDbUrl & path))
            Catch ex As Net.WebException When TypeOf ex.Response Is Net.HttpWebResponse AndAlso CType(ex.Response, Net.HttpWebResponse).StatusCode = Net.HttpStatusCode.Unauthorized
                apiToken = login()
                client.Headers("Authorization") = "Bearer " & apiToken
                Return Newtonsoft.Json.Linq.JObject.Parse(client.DownloadString(My.Settings.seriesDbUrl & path))
            End Try
        Finally
            client.Dispose()
        End Try
    End Function

    'Text of a value that may be missing, null or a list (lists are joined with ", ")
    Private Function jsonText(token As Newtonsoft.Json.Linq.JToken, name As String) As String
        Dim value As Newtonsoft.Json.Linq.JToken = token.SelectToken(name)
        If IsNothing(value) OrElse value.Type = Newtonsoft.Json.Linq.JTokenType.Null Then Return ""
        If value.Type = Newtonsoft.Json.Linq.JTokenType.Array Then Return String.Join(", ", value.Values(Of String))
        Return value.ToString
    End Function

    ''' <summary>
    ''' The series whose name holds the given text, with the fields a result list shows.
    ''' </summary>
    Public Function searchSeries(name As String) As List(Of Serie)
        Dim found As New List(Of Serie)
        For Each result In getJson("/search/series?name=" & Uri.EscapeDataString(name)).SelectToken("data")
            Dim serie As New Serie
            serie.id = jsonText(result, "id")
            serie.seriesName = jsonText(result, "seriesName")
            serie.firstAired = jsonText(result, "firstAired")
            serie.network = jsonText(result, "network")
            serie.status = jsonText(result, "status")
            serie.overview = jsonText(result, "overview")
            serie.banner = jsonText(result, "banner")
            found.Add(serie)
        Next
        Return found
    End Function

    ''' <summary>
    ''' Fetches a series with its episodes and actors from the database into the given Serie. What
    ''' the user made stays: the series' own fields (archived, links, path, comments) are not
    ''' touched, and an episode already held keeps viewed, comments and file path.
    ''' </summary>
    Public Sub getSerieFromDb(serie As Serie)
        Dim data = getJson("/series/" & serie.id).SelectToken("data")
        serie.seriesName = jsonText(data, "seriesName")
        serie.status = jsonText(data, "status")
        serie.firstAired = jsonText(data, "firstAired")
        serie.network = jsonText(data, "network")
        serie.runtime = jsonText(data, "runtime")
        serie.genre = jsonText(data, "genre")
        serie.rating = jsonText(data, "rating")
        serie.siteRating = jsonText(data, "siteRating")
        serie.siteRatingCount = jsonText(data, "siteRatingCount")
        serie.overview = jsonText(data, "overview")
        serie.imdbId = jsonText(data, "imdbId")
        serie.airsDayOfWeek = jsonText(data, "airsDayOfWeek")
        serie.airsTime = jsonText(data, "airsTime")
        serie.banner = jsonText(data, "banner")
        serie.lastUpdated = jsonText(data, "lastUpdated")

        Dim episodes As New List(Of Episode)
        For Each item In getJson("/series/" & serie.id & "/episodes").SelectToken("data")
            Dim episode As Episode = Nothing
            If Not IsNothing(serie.episodes) Then episode = serie.episodes.Find(Function(ep) ep.id = jsonText(item, "id"))
            If IsNothing(episode) Then
                episode = New Episode
                episode.id = jsonText(item, "id")
            End If
            episode.airedSeason = jsonText(item, "airedSeason")
            episode.airedEpisodeNumber = jsonText(item, "airedEpisodeNumber")
            episode.episodeName = jsonText(item, "episodeName")
            episode.firstAired = jsonText(item, "firstAired")
            episode.overview = jsonText(item, "overview")
            episode.guestStars = jsonText(item, "guestStars")
            episode.directors = jsonText(item, "directors")
            episode.writers = jsonText(item, "writers")
            episode.siteRating = jsonText(item, "siteRating")
            episode.siteRatingCount = jsonText(item, "siteRatingCount")
            episode.imdbId = jsonText(item, "imdbId")
            episode.filename = jsonText(item, "filename")
            episode.lastUpdated = jsonText(item, "lastUpdated")
            episodes.Add(episode)
        Next
        serie.episodes = episodes

        Dim actors As New List(Of Actor)
        For Each item In getJson("/series/" & serie.id & "/actors").SelectToken("data")
            Dim actor As New Actor
            actor.name = jsonText(item, "name")
            actor.role = jsonText(item, "role")
            actor.image = jsonText(item, "image")
            actors.Add(actor)
        Next
        serie.actors = actors
    End Sub

    ''' <summary>
    ''' The image file names of a series of one kind ("series" for banners, "season" for season
    ''' pictures), to be put after My.Settings.bannersUrl.
    ''' </summary>
    Public Function getSerieImages(serieId As String, keyType As String) As List(Of String)
        Dim names As New List(Of String)
        For Each item In getJson("/series/" & serieId & "/images/query?keyType=" & keyType).SelectToken("data")
            names.Add(jsonText(item, "fileName"))
        Next
        Return names
    End Function

    ''' <summary>
    ''' Fetches a series from the database and saves it as followed: its banner in its folder
    ''' (data\series\id\) and its xml.
    ''' </summary>
    Public Sub addSerie(serieId As String)
        Dim serie As New Serie
        serie.id = serieId
        getSerieFromDb(serie)
        saveSerie(serie)
    End Sub

    'Downloads the banner into the series folder and writes the series xml
    Private Sub saveSerie(serie As Serie)
        If serie.banner <> "" Then
            Dim bannerFile As String = Application.StartupPath & "\data\series\" & serie.id & "\" & serie.banner.Replace("/", "\")
            IO.Directory.CreateDirectory(bannerFile.Substring(0, bannerFile.LastIndexOf("\")))
            Dim client As New Net.WebClient()
            Try
                client.DownloadFile(My.Settings.bannersUrl & serie.banner, bannerFile)
            Finally
                client.Dispose()
            End Try
        End If
        writeSerieToXml(serie)
    End Sub

    ''' <summary>
    ''' Reloads the saved series and redraws the list of the main window, its wait panel shown
    ''' meanwhile.
    ''' </summary>
    Public Sub redrawSeriesList()
        loadSeriesArray()
        Dim panelWait As Control = mainControl("panel_wait")
        If Not IsNothing(panelWait) Then panelWait.Show()
        If Not bWorker_drawSeriesList.IsBusy Then bWorker_drawSeriesList.RunWorkerAsync()
    End Sub

    'The control of that name on the main window (the first form opened: frm_main or formMain)
    Private Function mainControl(name As String) As Control
        If Application.OpenForms.Count = 0 Then Return Nothing
        Return Application.OpenForms(0).Controls.Find(name, True).FirstOrDefault
    End Function

#Region "Update Database"

    Public WithEvents bWorker_updateDatabase As New ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Asks the database which series changed since the oldest lastUpdated of the saved series (the
    ''' options' "override last update" sets them all to "1", so every series is fetched again) and
    ''' rewrites each saved series that the database holds newer.
    ''' </summary>
    Private Sub bWorker_updateDatabaseDoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles bWorker_updateDatabase.DoWork
        bWorker_updateDatabase.WorkerReportsProgress = True
        setUpdating(True)
        updatedSeries.Clear()
        Dim saved As List(Of Serie) = seriesList.ToList
        If saved.Count = 0 Then Exit Sub

        Dim fromTime As Long = saved.Min(Function(s) CLng(Val(s.lastUpdated)))
        Dim changed As New Dictionary(Of String, Long)
        For Each item In getJson("/updated/query?fromTime=" & fromTime).SelectToken("data")
            changed(jsonText(item, "id")) = CLng(Val(jsonText(item, "lastUpdated")))
        Next

        Dim i As Integer = 0
        For Each serie As Serie In saved
            If changed.ContainsKey(serie.id) AndAlso changed(serie.id) > Val(serie.lastUpdated) Then
                getSerieFromDb(serie)
                saveSerie(serie)
                updatedSeries.Add(serie.seriesName)
            End If
            i += 1
            bWorker_updateDatabase.ReportProgress(CInt(i / saved.Count * 100))
        Next
    End Sub

    Private Sub bWorker_updateDatabaseProgressChanged(sender As Object, e As ComponentModel.ProgressChangedEventArgs) Handles bWorker_updateDatabase.ProgressChanged
        Dim lblWait As Control = mainControl("lbl_wait")
        Dim prgWait As ProgressBar = mainControl("prg_wait")
        If Not IsNothing(lblWait) Then lblWait.Text = readLineTextFile(langPath, 17) & " " & e.ProgressPercentage.ToString & "%"
        If Not IsNothing(prgWait) Then prgWait.Value = e.ProgressPercentage
    End Sub

    'Shows the error or, when the options ask for it, the updated series; then redraws the list
    Private Sub bWorker_updateDatabaseWorkCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles bWorker_updateDatabase.RunWorkerCompleted
        If Not IsNothing(e.Error) Then
            showError("999", e.Error)
        ElseIf readLineTextFile(fileConfig, 26).ToLower = "true" Then
            ' e.g. "Series updated: Harbor Lights, The Quiet Orchard", or "No series updated".
            MsgBox(If(updatedSeries.Count > 0, readLineTextFile(langPath, 47) & ": " & String.Join(", ", updatedSeries), readLineTextFile(langPath, 49)))
        End If
        setUpdating(False)
        redrawSeriesList()
    End Sub

    'Sets the 4.2 formMain's updating, which keeps its update timer from starting a second update
    Private Sub setUpdating(value As Boolean)
        Dim mainForm As Object = If(Application.OpenForms.Count > 0, Application.OpenForms(0), Nothing)
        If Not IsNothing(mainForm) AndAlso Not IsNothing(mainForm.GetType.GetProperty("updating")) Then mainForm.updating = value
    End Sub

#End Region

End Module
