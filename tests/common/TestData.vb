''' <summary>
''' Series that the tests make in the program's data\series folder, as a user's added series are kept.
''' </summary>
Public Module TestData
    ''' <summary>
    ''' A series with two seasons of three episodes: season 1 aired last year and its first episode
    ''' is seen, season 2 airs from next month on.
    ''' </summary>
    Public Function MakeSerie(id As String, name As String) As Serie
        Dim serie As New Serie With {.id = id, .seriesName = name, .status = "Continuing",
            .firstAired = Format(Now.AddYears(-1), "yyyy-MM-dd"), .imdbId = "tt" & id, .overview = name & " overview",
            .airsDayOfWeek = "Monday", .airsTime = "21:00", .network = "Test Network"}
        For season As Integer = 1 To 2
            For number As Integer = 1 To 3
                Dim aired As Date = If(season = 1, Now.AddYears(-1).AddDays(7 * number), Now.AddMonths(1).AddDays(7 * number))
                serie.episodes.Add(New Episode With {.id = id & season & number, .airedSeason = CStr(season),
                    .airedEpisodeNumber = CStr(number), .episodeName = name & " S" & season & "E" & number,
                    .firstAired = Format(aired, "yyyy-MM-dd"), .overview = "Episode " & number,
                    .viewed = If(season = 1 And number = 1, "true", "false")})
            Next
        Next
        serie.actors.Add(New Actor With {.name = "Actor of " & name, .role = "Lead"})
        Return serie
    End Function

    ''' <summary>Empties data\series and writes the given series there.</summary>
    Public Sub ResetSeries(ParamArray series As Serie())
        Dim folder As String = Path.Combine(Application.StartupPath, "data", "series")
        If Directory.Exists(folder) Then
            For Each f In Directory.GetFiles(folder, "*.xml") : File.Delete(f) : Next
            For Each d In Directory.GetDirectories(folder) : Directory.Delete(d, True) : Next
        End If
        For Each s In series
            writeSerieToXml(s)
        Next
        loadSeriesArray()
    End Sub
End Module
