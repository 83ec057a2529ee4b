''' <summary>
''' A followed series as the series database answers it (member names as in its JSON), plus
''' what the user keeps with it (arquived, links, path, comments).
''' fileCommand.writeSerieToXml saves it to data\series\id.xml with its episodes and actors.
''' </summary>
Public Class Serie
    Implements IComparable(Of Serie)

    Public Property id As String = ""
    Public Property seriesName As String = ""
    Public Property banner As String = ""
    Public Property status As String = ""
    Public Property firstAired As String = ""
    Public Property network As String = ""
    Public Property runtime As String = ""
    Public Property genre As String = ""
    Public Property rating As String = ""
    Public Property siteRating As String = ""
    Public Property siteRatingCount As String = ""
    Public Property overview As String = ""
    Public Property imdbId As String = ""
    Public Property airsDayOfWeek As String = ""
    Public Property airsTime As String = ""
    Public Property lastUpdated As String = ""
    Public Property episodes As New List(Of Episode)
    Public Property actors As New List(Of Actor)

    Public Property arquived As String = "false"
    Public Property seriesPath As String = ""
    Public Property userLink1 As String = ""
    Public Property userLink2 As String = ""
    Public Property comments As String = ""

    ''' <summary>
    ''' The first episode in list order that has aired (air date up to today) and is not seen, or
    ''' Nothing.
    ''' </summary>
    Public Function toSee(serie As Serie) As Episode
        For Each ep In serie.episodes
            If ep.viewed.ToLower <> "true" And replaceDateString(ep.firstAired) <> 0 And replaceDateString(ep.firstAired) <= replaceDate(Now) Then
                Return ep
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The episode with the earliest air date from today on, or Nothing.
    ''' </summary>
    Public Function getNextEp(serie As Serie) As Episode
        Dim nextEp As Episode = Nothing
        For Each ep In serie.episodes
            Dim aired As Integer = replaceDateString(ep.firstAired)
            If aired >= replaceDate(Now) And (IsNothing(nextEp) OrElse aired < replaceDateString(nextEp.firstAired)) Then
                nextEp = ep
            End If
        Next
        Return nextEp
    End Function

    ''' <summary>
    ''' A date as a yyyyMMdd number, e.g. 5 March 2017 gives 20170305.
    ''' </summary>
    Public Shared Function replaceDate(data As Date) As Integer
        Return CInt(Format(data, "yyyyMMdd"))
    End Function

    ''' <summary>
    ''' An air date text such as "2017-03-05" as a yyyyMMdd number; 0 when it holds no date.
    ''' </summary>
    Public Shared Function replaceDateString(data As String) As Integer
        Dim digits As String = If(data, "").Replace("-", "").Replace("/", "").Replace(".", "").Trim
        Dim result As Integer
        If digits.Length = 8 AndAlso Integer.TryParse(digits, result) Then Return result
        Return 0
    End Function

    Public Function CompareTo(other As Serie) As Integer Implements IComparable(Of Serie).CompareTo
        Return String.Compare(seriesName, other.seriesName, StringComparison.OrdinalIgnoreCase)
    End Function
End Class

Public Class Episode
    Public Property id As String = ""
    Public Property airedSeason As String = ""
    Public Property airedEpisodeNumber As String = ""
    Public Property episodeName As String = ""
    Public Property firstAired As String = ""
    Public Property overview As String = ""
    Public Property guestStars As String = ""
    Public Property directors As String = ""
    Public Property writers As String = ""
    Public Property siteRating As String = ""
    Public Property siteRatingCount As String = ""
    Public Property imdbId As String = ""
    Public Property filename As String = ""
    Public Property lastUpdated As String = ""

    Public Property viewed As String = "false"
    Public Property filePath As String = ""
    Public Property comments As String = ""
End Class

Public Class Actor
    Public Property name As String = ""
    Public Property role As String = ""
    Public Property image As String = ""
End Class
