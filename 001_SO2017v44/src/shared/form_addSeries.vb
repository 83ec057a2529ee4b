''' <summary>
''' Searches the series database by name and adds the chosen series to the followed ones. The 4.4
''' discover page opens it with tb_searchSerie filled in and bt_searchSerie clicked.
''' </summary>
Public Class form_addSeries

    ''' <summary>
    ''' The series of the last search, in the order of lb_searchResults.
    ''' </summary>
    Private foundSeries As New List(Of Serie)

    Private Sub form_addSeries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = readLineTextFile(langPath, 1)
        bt_searchSerie.Text = readLineTextFile(langPath, 37)
        bt_addSerie.Text = readLineTextFile(langPath, 1)
    End Sub

    'Search by name
    Private Sub bt_searchSerie_Click(sender As Object, e As EventArgs) Handles bt_searchSerie.Click
        If tb_searchSerie.Text.Trim = "" Then
            MsgBox(readLineTextFile(langPath, 38))
            Exit Sub
        End If
        lb_searchResults.Items.Clear()
        Try
            foundSeries = searchSeries(tb_searchSerie.Text.Trim)
        Catch ex As Exception
            foundSeries = New List(Of Serie)
            showError("999", ex)
        End Try
        If foundSeries.Count = 0 Then MsgBox(readLineTextFile(langPath, 122))
        For Each serie As Serie In foundSeries
            ' Name, first aired and network, e.g. "Harbor Lights (2014-03-02) - Channel 9".
            lb_searchResults.Items.Add(serie.seriesName & " (" & serie.firstAired & ") - " & serie.network)
        Next
    End Sub

    'Adds the chosen series, saves it and redraws the list of the main window
    Private Sub bt_addSerie_Click(sender As Object, e As EventArgs) Handles bt_addSerie.Click
        If lb_searchResults.SelectedIndex = -1 Then Exit Sub
        Try
            addSerie(foundSeries(lb_searchResults.SelectedIndex).id)
        Catch ex As Exception
            showError("999", ex)
            Exit Sub
        End Try
        redrawSeriesList()
        MsgBox(readLineTextFile(langPath, 40))
        Me.Close()
    End Sub

End Class
