''' <summary>
''' Builds a filter dialog for TV discovery: on load it themes itself, fills a year list and adds
''' one genre checkbox per genre from getTvGenres. The search button calls discoverTv in
''' "discover_advanced" mode, then closes the dialog.
''' </summary>
Public Class frm_discoverAdvanced

    Private Sub frm_discoverAdvanced_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = theme_middleView_backColor
        Me.ForeColor = theme_middleView_bt_textColor
        Me.Text = readLineTextFile(langPath, 114)

        bt_search.BackColor = theme_middleView_bt_backColor
        bt_search.ForeColor = theme_middleView_bt_textColor

        'Years: "All" (read by discoverTv as 1950) then this year back to 1950
        cmb_year.Items.Clear()
        cmb_year.Items.Add("All")
        For year As Integer = Date.Today.Year To 1950 Step -1
            cmb_year.Items.Add(year.ToString)
        Next
        ' Index 0 is "All", so no year is picked by default.
        cmb_year.SelectedIndex = 0
        cmb_voteAverage.SelectedIndex = 0

        'One checkbox per genre; its Tag is the genre id that discoverTv sends in with_genres
        flp_genres.Controls.Clear()
        Dim listOfGenres As List(Of Genres) = getTvGenres()
        ' When getTvGenres gives Nothing, the genre panel stays empty.
        If Not IsNothing(listOfGenres) Then
            For Each genre As Genres In listOfGenres
                Dim ckb_genre As New CheckBox
                ckb_genre.Name = "ckb_genre_" & genre.id
                ckb_genre.Text = genre.name
                ckb_genre.Tag = genre.id
                ckb_genre.AutoSize = True
                ' Shows an "&" in a genre name as plain text instead of an access-key marker.
                ckb_genre.UseMnemonic = False
                flp_genres.Controls.Add(ckb_genre)
            Next
        End If
    End Sub

    Private Sub bt_search_Click(sender As Object, e As EventArgs) Handles bt_search.Click
        ' Runs before Close, while the chosen filters are still on the form.
        discoverTv("discover_advanced")
        Me.Close()
    End Sub

End Class
