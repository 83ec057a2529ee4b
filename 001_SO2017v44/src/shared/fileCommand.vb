''' <summary>
''' The data files of the program, under Application.StartupPath\data:
''' SO2017.cfg (settings) and lang\language.txt (texts), read and written by line number;
''' series\id.xml (a series with its episodes and actors) and series\id\ (its banners and its RSS
''' config file, config.cfg, laid out as serieConfig tells).
''' </summary>
Module fileCommand
    Public Property seriesList As New List(Of Serie)
    Public Property selectedSerieId As String = ""
    Public Property selectedSeason As String = ""
    Public Property selectedEpisode As String = ""

    Private ReadOnly fileLock As New Object
    Private ReadOnly serieSerializer As New Xml.Serialization.XmlSerializer(GetType(Serie))
    Private instanceLock As IO.FileStream

    Private ReadOnly Property seriesFolder As String
        Get
            Return Application.StartupPath & "\data\series\"
        End Get
    End Property

    ''' <summary>
    ''' Line lineNumber (1 is the first) of the file, or "" when the file is shorter.
    ''' </summary>
    Public Function readLineTextFile(path As String, lineNumber As Integer) As String
        SyncLock fileLock
            Dim lines As String() = IO.File.ReadAllLines(path)
            If lineNumber >= 1 And lineNumber <= lines.Length Then Return lines(lineNumber - 1)
            Return ""
        End SyncLock
    End Function

    ''' <summary>
    ''' Replaces line lineNumber (1 is the first) of the file with value, adding empty lines when
    ''' the file is shorter; the file is made when missing. Line breaks in value are dropped, so
    ''' the other lines keep their numbers.
    ''' </summary>
    Public Sub writeLineTextFile(path As String, lineNumber As Integer, value As String)
        SyncLock fileLock
            Dim lines As New List(Of String)
            If IO.File.Exists(path) Then lines.AddRange(IO.File.ReadAllLines(path))
            Do While lines.Count < lineNumber
                lines.Add("")
            Loop
            lines(lineNumber - 1) = If(value, "").Replace(vbCr, "").Replace(vbLf, "")
            IO.File.WriteAllLines(path, lines)
        End SyncLock
    End Sub

    ''' <summary>
    ''' True when text is a whole number of minutes that a timer can take: 1 to 35791, as the
    ''' interval in milliseconds must fit an Integer.
    ''' </summary>
    Public Function validMinutes(text As String) As Boolean
        Dim minutes As Integer
        Return Integer.TryParse(text, minutes) AndAlso minutes > 0 AndAlso minutes <= Integer.MaxValue \ 60000
    End Function

    ''' <summary>
    ''' Opens a value that a feed hands to "run>$value" with the program that takes its kind of
    ''' link, when it is an http, https or magnet link. Anything else, a program's path among
    ''' them, throws UriFormatException and is not started.
    ''' </summary>
    Public Sub startFeedLink(value As String)
        If {"http", "https", "magnet"}.Contains(New Uri(value).Scheme) Then Process.Start(value) Else Throw New UriFormatException(value)
    End Sub

    ''' <summary>
    ''' Fills seriesList from every data\series\*.xml. A file that can't be read is logged and
    ''' left out.
    ''' </summary>
    Public Sub loadSeriesArray()
        Dim loaded As New List(Of Serie)
        If IO.Directory.Exists(seriesFolder) Then
            For Each file As String In IO.Directory.GetFiles(seriesFolder, "*.xml")
                Try
                    Using stream As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read)
                        loaded.Add(CType(serieSerializer.Deserialize(stream), Serie))
                    End Using
                Catch ex As Exception
                    writeErrorLog(Now & "- Error: Failed loading " & file & vbNewLine & Now & "Exp details: " & ex.ToString)
                End Try
            Next
        End If
        seriesList.Clear()
        seriesList.AddRange(loaded)
    End Sub

    ''' <summary>
    ''' Writes the series, its episodes (with their seen marks) and actors to data\series\id.xml
    ''' and makes its folder data\series\id\.
    ''' </summary>
    Public Sub writeSerieToXml(serie As Serie)
        IO.Directory.CreateDirectory(seriesFolder & serie.id & "\")
        SyncLock fileLock
            Using stream As New IO.FileStream(seriesFolder & serie.id & ".xml", IO.FileMode.Create, IO.FileAccess.Write)
                serieSerializer.Serialize(stream, serie)
            End Using
        End SyncLock
    End Sub

    ''' <summary>
    ''' The series of seriesList with this id (the same object, so changes to it are saved by
    ''' writeSerieToXml), or Nothing.
    ''' </summary>
    Public Function getSerie(serieId As String) As Serie
        For Each serie In seriesList
            If serie.id = serieId Then Return serie
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The episode of the series with this season and episode number, or Nothing.
    ''' </summary>
    Public Function getEpisode(serieId As String, season As String, episode As String) As Episode
        Dim serie As Serie = getSerie(serieId)
        If IsNothing(serie) Then Return Nothing
        For Each ep In serie.episodes
            If ep.airedSeason = season And ep.airedEpisodeNumber = episode Then Return ep
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The RSS settings of the series, from data\series\id\config.cfg. A missing file is made with
    ''' RSS off, "title" as the element to match and every other line empty.
    ''' </summary>
    Public Function getSerieConfig(serieId As String) As serieConfig
        Dim config As New serieConfig
        config.serieConfigFile = seriesFolder & serieId & "\config.cfg"
        If Not IO.File.Exists(config.serieConfigFile) Then
            IO.Directory.CreateDirectory(seriesFolder & serieId & "\")
            writeLineTextFile(config.serieConfigFile, 1, "false")
            writeLineTextFile(config.serieConfigFile, 2, "false")
            writeLineTextFile(config.serieConfigFile, 3, "title")
            writeLineTextFile(config.serieConfigFile, 7, "false")
            writeLineTextFile(config.serieConfigFile, 11, "")
        End If
        config.followRss = readLineTextFile(config.serieConfigFile, 1).ToLower = "true"
        config.showRssNotification = readLineTextFile(config.serieConfigFile, 2).ToLower = "true"
        config.elementToMatch = readLineTextFile(config.serieConfigFile, 3)
        config.RssKeywords = readLineTextFile(config.serieConfigFile, 4)
        config.RssNotKeywords = readLineTextFile(config.serieConfigFile, 5)
        config.elementsAndCommands = readElementsAndCommands(readLineTextFile(config.serieConfigFile, 6))
        config.elementWithAttribute = readLineTextFile(config.serieConfigFile, 7).ToLower = "true"
        config.elementWithAttributeToMatch = readLineTextFile(config.serieConfigFile, 8)
        For Each element In readElementsAndCommands(readLineTextFile(config.serieConfigFile, 9))
            config.attributesAndCommands.Add(New attributesAndCommands With {.attributeId = element.elementId, .commandDownload = element.commandDownload, .commandRun = element.commandRun})
        Next
        config.RssNameSpace = readLineTextFile(config.serieConfigFile, 10)
        config.RssNameSpaceLink = readLineTextFile(config.serieConfigFile, 11)
        Return config
    End Function

    ''' <summary>
    ''' The news feed settings, from lines of data\SO2017.cfg: 31 active, 34 notification, 36
    ''' namespace, 37 namespace link, 38 elements and commands (32 url, 33 minutes and 35 channel
    ''' path are read by their callers).
    ''' </summary>
    Public Function getRssNewsConfig() As rssNewsConfig
        Dim cfg As String = Application.StartupPath & "\data\SO2017.cfg"
        Dim config As New rssNewsConfig
        config.followRss = readLineTextFile(cfg, 31).ToLower = "true"
        config.showRssNotification = readLineTextFile(cfg, 34).ToLower = "true"
        config.RssNameSpace = readLineTextFile(cfg, 36)
        config.RssNameSpaceLink = readLineTextFile(cfg, 37)
        config.elementsAndCommands = readElementsAndCommands(readLineTextFile(cfg, 38))
        Return config
    End Function

    ''' <summary>
    ''' Reads "[id;download>path;run>command][id2]..." as the config forms write it; a command left
    ''' out stays Nothing.
    ''' </summary>
    Private Function readElementsAndCommands(line As String) As List(Of elementsAndCommands)
        Dim list As New List(Of elementsAndCommands)
        For Each entry As String In line.Replace(vbCr, "").Split("]"c)
            Dim parts As String() = entry.Trim.TrimStart("["c).Split(";"c)
            If parts(0) = "" Then Continue For
            Dim element As New elementsAndCommands With {.elementId = parts(0)}
            For Each part In parts.Skip(1)
                If part.StartsWith("download>") Then element.commandDownload = part.Substring(9)
                If part.StartsWith("run>") Then element.commandRun = part.Substring(4)
            Next
            list.Add(element)
        Next
        Return list
    End Function

    ''' <summary>
    ''' Adds the text to data\error.log.
    ''' </summary>
    Public Sub writeErrorLog(text As String)
        SyncLock fileLock
            IO.File.AppendAllText(Application.StartupPath & "\data\error.log", text & vbNewLine)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Refuses a second start while the program runs: the first start holds data\instance.lock
    ''' open and locked; a second one can't lock it, tells the user and ends.
    ''' </summary>
    Public Sub CheckForExistingInstance()
        Try
            instanceLock = New IO.FileStream(Application.StartupPath & "\data\instance.lock", IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.None)
            instanceLock.Lock(0, 1)
        Catch ex As IO.IOException
            MsgBox("The program is already running.")
            End
        End Try
    End Sub
End Module
