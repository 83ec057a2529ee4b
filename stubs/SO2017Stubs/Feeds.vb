' Stands in for the RSS feeds that the programs read: the series feed (release items whose titles name a
' series with its season and episode tags), the news feed and the program's own news feed. Each feed is a
' small made-up RSS file in data/feeds/ that is served as it stands: /feeds/<name> answers
' data/feeds/<name>.xml, so a feed is changed or added by editing or dropping a file there.
Module Feeds
    Public Function Handle(ctx As HttpListenerContext) As Boolean
        Dim name As String = ctx.Request.Url.AbsolutePath.Substring("/feeds/".Length).Trim("/"c)
        If name = "" OrElse name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name.Contains("..") Then Return False
        Dim file As String = Path.Combine(DataDir, "feeds", name & ".xml")
        If Not IO.File.Exists(file) Then Return False
        Reply(ctx, 200, "application/rss+xml; charset=utf-8", IO.File.ReadAllBytes(file))
        Return True
    End Function
End Module
