' Stand-in for the servers that the programs reach and that can't be had here: the series database and
' its banners (SeriesDb.vb), the movie database and its images (MovieDb.vb), and the RSS feeds (Feeds.vb).
' One HttpListener on 127.0.0.1 (port 8417, or the first argument) hands each request to the part that
' owns its path; the data each part answers from lies in data/ beside the exe.
Module Program
    Public ReadOnly Property DataDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")

    Sub Main(args As String())
        Dim port As String = If(args.Length > 0, args(0), "8417")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("SO2017Stubs listening on http://127.0.0.1:" & port & "/")
        While True
            Dim ctx As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(ctx))
        End While
    End Sub

    Private Sub Serve(ctx As HttpListenerContext)
        Try
            Dim p As String = ctx.Request.Url.AbsolutePath
            Dim handled As Boolean =
                (p.StartsWith("/tvdb/") OrElse p.StartsWith("/banners/")) AndAlso SeriesDb.Handle(ctx) OrElse
                (p.StartsWith("/tmdb/") OrElse p.StartsWith("/tmdbimages/")) AndAlso MovieDb.Handle(ctx) OrElse
                p.StartsWith("/feeds/") AndAlso Feeds.Handle(ctx)
            If Not handled Then Reply(ctx, 404, "text/plain", "not found")
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
            Try
                Reply(ctx, 500, "text/plain", ex.Message)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>Sends a whole text answer.</summary>
    Public Sub Reply(ctx As HttpListenerContext, status As Integer, contentType As String, body As String)
        Reply(ctx, status, contentType, Encoding.UTF8.GetBytes(body))
    End Sub

    Public Sub Reply(ctx As HttpListenerContext, status As Integer, contentType As String, body As Byte())
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = body.Length
        ctx.Response.OutputStream.Write(body, 0, body.Length)
        ctx.Response.OutputStream.Close()
    End Sub
End Module
