''' <summary>
''' Lists trailers and plays the chosen one in an embedded browser. It looks each one up by its
''' display name in the shared listOfTrailers collection, which this form empties when it closes so
''' the next opening starts without stale entries.
''' </summary>
Public Class frm_trailers
    Private Sub frm_trailers_load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = fileCommand.readLineTextFile(langPath, 113)

        lb_trailers.BackColor = theme_middleView_backColor
        lb_trailers.ForeColor = theme_middleView_bt_textColor
    End Sub

    Private Sub lb_trailers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb_trailers.SelectedIndexChanged
        If IsNothing(lb_trailers.SelectedItem) = False Then
            If listOfTrailers.Count > 0 Then
                For Each t In listOfTrailers
                    If t.name = lb_trailers.SelectedItem.ToString Then
                        Try
                            ' The trailer key is appended to the embed path; a key that fails Uri
                            ' parsing is reported rather than loaded.
                            Dim link As New Uri("https://www.youtube.com/embed/" & t.key)
                            wb_trailers.Url = link
                        Catch ex As Exception
                            showError("loading trailer", ex)
                        End Try
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub frm_trailers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        listOfTrailers.Clear()
    End Sub
End Class
