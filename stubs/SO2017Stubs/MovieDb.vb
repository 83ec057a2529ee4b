' Stand-in for the movie database's web API (version 3) and its image server, as called by
' 001_SO2017v44/src/api_theMovieDb.vb through My.Settings.movieDbUrl and movieDbImagesUrl.
' It answers /tmdb/3/tv/airing_today, /tmdb/3/discover/tv (vote_average.gte, first_air_date.gte,
' with_genres, include_null_first_air_dates, sort_by, page), /tmdb/3/genre/tv/list and
' /tmdb/3/tv/<id>/videos from the made-up series in data/moviedb.json, 20 results a page, and serves
' each series' poster (/tmdbimages/<poster_path>) as a blank placeholder PNG.
Module MovieDb
    Private Const PageSize As Integer = 20
    Private placeholderPng As Byte()

    Public Function Handle(ctx As HttpListenerContext) As Boolean
        Dim p As String = ctx.Request.Url.AbsolutePath
        Dim data As JObject = JObject.Parse(File.ReadAllText(Path.Combine(Program.DataDir, "moviedb.json")))
        Dim series As List(Of JObject) = data("series").Cast(Of JObject).ToList()

        If p.StartsWith("/tmdbimages/") Then
            Dim name As String = p.Substring("/tmdbimages/".Length).TrimStart("/"c)
            If Not series.Any(Function(s) CStr(s("poster_path")).TrimStart("/"c) = name) Then Return False
            ' Every known poster path gets the same blank grey image, whereas the real image
            ' server returns the series' own picture.
            Program.Reply(ctx, 200, "image/png", PosterPng())
            Return True
        End If

        If Not p.StartsWith("/tmdb/3/") Then Return False
        Dim q As Collections.Specialized.NameValueCollection = ctx.Request.QueryString
        ' Any non-empty api_key is accepted here, whereas the real API also answers keys that are
        ' not valid with this same 401 body.
        If String.IsNullOrEmpty(q("api_key")) Then
            Program.Reply(ctx, 401, "application/json", "{""status_code"":7,""status_message"":""Invalid API key: You must be granted a valid key."",""success"":false}")
            Return True
        End If

        Dim route As String = p.Substring("/tmdb/3".Length).TrimEnd("/"c)
        Dim parts As String() = route.Split("/"c)

        If route = "/genre/tv/list" Then
            Program.Reply(ctx, 200, "application/json", New JObject(New JProperty("genres", data("genres"))).ToString(Formatting.None))
            Return True
        End If

        If parts.Length = 4 AndAlso parts(1) = "tv" AndAlso parts(3) = "videos" Then
            Dim serie As JObject = series.FirstOrDefault(Function(s) CStr(s("id")) = parts(2))
            If serie Is Nothing Then
                Program.Reply(ctx, 404, "application/json", "{""status_code"":34,""status_message"":""The resource you requested could not be found."",""success"":false}")
            Else
                Dim answer As New JObject(New JProperty("id", serie("id")), New JProperty("results", serie("videos")))
                Program.Reply(ctx, 200, "application/json", answer.ToString(Formatting.None))
            End If
            Return True
        End If

        Dim found As IEnumerable(Of JObject)
        If route = "/tv/airing_today" Then
            ' Airing today is worked out here from each series' listed weekdays and first and last
            ' air dates, not from the air dates of its episodes as in the real API.
            found = series.Where(AddressOf AirsToday)
        ElseIf route = "/discover/tv" Then
            found = Discover(series, q)
        Else
            Return False
        End If

        ' Sorted by popularity (or vote_average) as sort_by asks, most popular first by default.
        Dim sortBy As String = If(q("sort_by"), "popularity.desc")
        ' Only vote_average and popularity are told apart here, so any other sort_by field the
        ' real API offers, such as first_air_date or name, sorts by popularity instead.
        Dim field As String = If(sortBy.StartsWith("vote_average"), "vote_average", "popularity")
        found = If(sortBy.EndsWith(".asc"), found.OrderBy(Function(s) CDbl(s(field))), found.OrderByDescending(Function(s) CDbl(s(field))))

        Dim page As Integer = 1
        If Not String.IsNullOrEmpty(q("page")) AndAlso (Not Integer.TryParse(q("page"), page) OrElse page < 1 OrElse page > 1000) Then
            Program.Reply(ctx, 422, "application/json", "{""errors"":[""page must be less than or equal to 1000""],""success"":false}")
            Return True
        End If

        Dim all As List(Of JObject) = found.ToList()
        Dim results As New JArray()
        For Each s As JObject In all.Skip((page - 1) * PageSize).Take(PageSize)
            ' Each result carries only these eight fields, fewer than the real API returns, which
            ' also gives fields such as backdrop_path, original_name and vote_count.
            results.Add(New JObject(
                New JProperty("id", s("id")), New JProperty("name", s("name")),
                New JProperty("overview", s("overview")), New JProperty("poster_path", s("poster_path")),
                New JProperty("vote_average", s("vote_average")), New JProperty("popularity", s("popularity")),
                New JProperty("first_air_date", s("first_air_date")), New JProperty("genre_ids", s("genre_ids"))))
        Next
        Dim body As New JObject(
            New JProperty("page", page), New JProperty("results", results),
            New JProperty("total_pages", CInt(Math.Ceiling(all.Count / PageSize))),
            New JProperty("total_results", all.Count))
        Program.Reply(ctx, 200, "application/json", body.ToString(Formatting.None))
        Return True
    End Function

    ' A series airs today when today's weekday is one of its air days and today lies between its
    ' first and (when it has ended) last air date.
    Private Function AirsToday(s As JObject) As Boolean
        Dim today As Date = Date.Today
        If Not s("air_days").Values(Of String)().Contains(today.DayOfWeek.ToString()) Then Return False
        Dim first As Date? = ParseDate(CStr(s("first_air_date")))
        Dim last As Date? = ParseDate(CStr(s("last_air_date")))
        Return first.HasValue AndAlso first.Value <= today AndAlso (Not last.HasValue OrElse last.Value >= today)
    End Function

    Private Function Discover(series As List(Of JObject), q As Collections.Specialized.NameValueCollection) As IEnumerable(Of JObject)
        Dim found As IEnumerable(Of JObject) = series

        Dim minVote As Double
        If Double.TryParse(q("vote_average.gte"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, minVote) Then
            found = found.Where(Function(s) CDbl(s("vote_average")) >= minVote)
        End If

        ' A bare year such as "2017" stands for its first day.
        Dim minDate As Date? = ParseDate(q("first_air_date.gte"))
        If minDate.HasValue Then
            found = found.Where(Function(s) ParseDate(CStr(s("first_air_date"))).HasValue AndAlso ParseDate(CStr(s("first_air_date"))).Value >= minDate.Value)
        ElseIf q("include_null_first_air_dates") = "false" Then
            found = found.Where(Function(s) ParseDate(CStr(s("first_air_date"))).HasValue)
        End If

        ' Commas join genres that must all be there, pipes genres of which one is enough.
        Dim genres As String = q("with_genres")
        If Not String.IsNullOrEmpty(genres) Then
            Dim anyOf As Boolean = genres.Contains("|")
            Dim wanted As String() = genres.Split(","c, "|"c).Where(Function(g) g.Trim() <> "").Select(Function(g) g.Trim()).ToArray()
            found = found.Where(Function(s)
                                    Dim has As String() = s("genre_ids").Values(Of String)().ToArray()
                                    Return If(anyOf, wanted.Any(Function(g) has.Contains(g)), wanted.All(Function(g) has.Contains(g)))
                                End Function)
        End If

        Return found
    End Function

    Private Function ParseDate(text As String) As Date?
        If String.IsNullOrEmpty(text) Then Return Nothing
        Dim d As Date
        If text.Length = 4 AndAlso Integer.TryParse(text, Nothing) Then text &= "-01-01"
        If Date.TryParseExact(text, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

    ' A blank grey poster, 154 by 231 like the real w154 posters, made once.
    Private Function PosterPng() As Byte()
        If placeholderPng Is Nothing Then
            Using bmp As New Drawing.Bitmap(154, 231), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp), ms As New MemoryStream()
                g.Clear(Drawing.Color.LightGray)
                bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
                placeholderPng = ms.ToArray()
            End Using
        End If
        Return placeholderPng
    End Function
End Module
