' Stand-in for the series database's web API and its banner image server, as called by
' 001_SO2017v44/src/shared/apiCommand.vb through My.Settings.seriesDbUrl and bannersUrl.
' It answers, from the made-up series in data/seriesdb.json (read again on every call, so an edit is
' seen at once):
'   POST /tvdb/login {"apikey": key}          -> {"token"}, for a key listed in "apikeys"
'   GET  /tvdb/refresh_token                  -> {"token"}, a new one for the one carried
'   GET  /tvdb/search/series?name=            -> {"data": [series]} whose name holds the text
'   GET  /tvdb/series/{id}                    -> {"data": series}
'   GET  /tvdb/series/{id}/episodes           -> {"data": [episode]}
'   GET  /tvdb/series/{id}/actors             -> {"data": [actor]}
'   GET  /tvdb/series/{id}/images/query?keyType=series|season -> {"data": [{"fileName"}]}
'   GET  /tvdb/updated/query?fromTime=        -> {"data": [{"id", "lastUpdated"}]} changed after it
' Every call but login carries "Authorization: Bearer <token>" (24 hours valid), else 401.
' /banners/<file> and /banners/_cache/<file> serve a PNG drawn at run time for each image file that
' the data names (banners, season pictures, actors, episodes).
Module SeriesDb
    Private ReadOnly tokens As New Dictionary(Of String, Date)

    Public Function Handle(ctx As HttpListenerContext) As Boolean
        Dim p As String = ctx.Request.Url.AbsolutePath
        Dim data As JObject = JObject.Parse(File.ReadAllText(Path.Combine(Program.DataDir, "seriesdb.json")))
        Dim series As List(Of JObject) = data("series").Cast(Of JObject).ToList()

        If p.StartsWith("/banners/") Then
            Dim name As String = p.Substring("/banners/".Length)
            If name.StartsWith("_cache/") Then name = name.Substring("_cache/".Length)
            If Not series.Any(Function(s) imageNames(s).Contains(name)) Then Return False
            Program.Reply(ctx, 200, "image/png", imagePng(name))
            Return True
        End If

        Dim route As String = p.Substring("/tvdb".Length).TrimEnd("/"c)
        If route = "/login" AndAlso ctx.Request.HttpMethod = "POST" Then
            Dim key As String = ""
            Try
                Using reader As New StreamReader(ctx.Request.InputStream)
                    key = CStr(JObject.Parse(reader.ReadToEnd())("apikey"))
                End Using
            Catch ex As JsonException
            End Try
            If key = "" OrElse Not data("apikeys").Values(Of String).Contains(key) Then
                Program.Reply(ctx, 401, "application/json", "{""Error"":""API Key Required""}")
            Else
                Program.Reply(ctx, 200, "application/json", New JObject(New JProperty("token", newToken())).ToString(Formatting.None))
            End If
            Return True
        End If

        Dim auth As String = If(ctx.Request.Headers("Authorization"), "")
        Dim token As String = If(auth.StartsWith("Bearer "), auth.Substring("Bearer ".Length), "")
        SyncLock tokens
            If Not tokens.ContainsKey(token) OrElse tokens(token) < Now Then
                Program.Reply(ctx, 401, "application/json", "{""Error"":""Not Authorized""}")
                Return True
            End If
            If route = "/refresh_token" Then tokens.Remove(token)
        End SyncLock

        Dim q As Collections.Specialized.NameValueCollection = ctx.Request.QueryString
        Dim parts As String() = route.Split("/"c)
        Dim answer As JToken = Nothing
        If route = "/refresh_token" Then
            Program.Reply(ctx, 200, "application/json", New JObject(New JProperty("token", newToken())).ToString(Formatting.None))
            Return True
        ElseIf route = "/search/series" AndAlso Not String.IsNullOrEmpty(q("name")) Then
            answer = New JArray(series.Where(Function(s) CStr(s("seriesName")).ToLower.Contains(q("name").ToLower)).Select(Function(s) summary(s)))
        ElseIf route = "/updated/query" AndAlso IsNumeric(q("fromTime")) Then
            answer = New JArray(series.Where(Function(s) CLng(s("lastUpdated")) > CLng(q("fromTime"))).Select(Function(s) New JObject(New JProperty("id", s("id")), New JProperty("lastUpdated", s("lastUpdated")))))
        ElseIf parts.Length >= 3 AndAlso parts(1) = "series" Then
            Dim serie As JObject = series.FirstOrDefault(Function(s) CStr(s("id")) = parts(2))
            If serie Is Nothing Then
                Program.Reply(ctx, 404, "application/json", "{""Error"":""ID: " & parts(2) & " not found""}")
                Return True
            End If
            If parts.Length = 3 Then
                Dim whole As JObject = CType(serie.DeepClone(), JObject)
                whole.Remove("episodes") : whole.Remove("actors") : whole.Remove("images")
                answer = whole
            ElseIf parts.Length = 4 AndAlso (parts(3) = "episodes" OrElse parts(3) = "actors") Then
                answer = serie(parts(3))
            ElseIf route.EndsWith("/images/query") AndAlso serie("images")(If(q("keyType"), "")) IsNot Nothing Then
                answer = New JArray(serie("images")(q("keyType")).Select(Function(f) New JObject(New JProperty("keyType", q("keyType")), New JProperty("fileName", f))))
            End If
        End If

        If answer Is Nothing Then
            Program.Reply(ctx, 404, "application/json", "{""Error"":""Resource not found""}")
        Else
            Program.Reply(ctx, 200, "application/json", New JObject(New JProperty("data", answer)).ToString(Formatting.None))
        End If
        Return True
    End Function

    Private Function newToken() As String
        Dim token As String = Guid.NewGuid().ToString("N")
        SyncLock tokens
            tokens(token) = Now.AddHours(24)
        End SyncLock
        Return token
    End Function

    ' The fields of a series that a search lists
    Private Function summary(serie As JObject) As JObject
        Return New JObject(From name In {"id", "seriesName", "banner", "firstAired", "network", "overview", "status"} Select New JProperty(name, serie(name)))
    End Function

    ' Every image file that a series names
    Private Function imageNames(serie As JObject) As List(Of String)
        Dim names As New List(Of String) From {CStr(serie("banner"))}
        For Each kind As JProperty In serie("images").Children(Of JProperty)()
            names.AddRange(kind.Value.Values(Of String))
        Next
        names.AddRange(serie("actors").Select(Function(a) CStr(a("image"))))
        names.AddRange(serie("episodes").Select(Function(ep) CStr(ep("filename"))))
        Return names
    End Function

    ' A picture in the shape of its kind (banner, season, actor, episode), coloured after its file
    ' name and showing it
    Private Function imagePng(name As String) As Byte()
        Dim size As New Drawing.Size(758, 140)
        If name.StartsWith("seasons/") Then size = New Drawing.Size(400, 578)
        If name.StartsWith("actors/") Then size = New Drawing.Size(300, 450)
        If name.StartsWith("episodes/") Then size = New Drawing.Size(400, 225)
        Dim hash As Integer = name.Aggregate(17, Function(h, c) (h * 31 + AscW(c)) And &HFFFFFF)
        Using bmp As New Drawing.Bitmap(size.Width, size.Height), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp), ms As New MemoryStream()
            g.Clear(Drawing.Color.FromArgb(255, 64 + (hash And 127), 64 + ((hash >> 8) And 127), 64 + ((hash >> 16) And 127)))
            Using font As New Drawing.Font(Drawing.FontFamily.GenericSansSerif, 14)
                g.DrawString(name, font, Drawing.Brushes.White, 8, 8)
            End Using
            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function
End Module
