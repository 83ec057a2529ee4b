''' <summary>
''' Options dialog that colors its controls from the shared theme color variables, takes their
''' captions from numbered lines of the language file and fills them from numbered lines of the
''' config file. The theme and the two checkbox flags are written back to their config lines as soon
''' as they change. The RSS URL, channel and update times are written only when a save label is
''' clicked. The two RSS checkboxes and their save labels also start, stop and time formMain's two
''' feed timers by turning minutes into milliseconds. Other controls open modal dialogs or reset the
''' update markers of every loaded series.
''' </summary>
Public Class formOptions
    Private Sub formOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyBase.BackColor = leftSideNormalColor

        lbl_theme.Text = readLineTextFile(langPath, 44)
        lbl_theme.BackColor = leftSideNormalColor
        lbl_theme.ForeColor = flpFiltersTextColor

        ' Cleared so that the list holds only the theme folders found on this load.
        cb_theme.Items.Clear()
        ' Length of the themes folder path, so the Substring below keeps only the folder name,
        ' e.g. "C:\App\data\themes\Dark" minus 19 characters gives "Dark". A startup path longer
        ' than 255 characters overflows the Byte and throws. Mono puts a "/" before the folder name.
        Dim pathChars As Byte = (Application.StartupPath & "\data\themes\").Length
        ' Each subfolder of data\themes is one theme choice. GetDirectories throws if that folder
        ' does not exist.
        For Each di As String In System.IO.Directory.GetDirectories(Application.StartupPath & "\data\themes\")
            cb_theme.Items.Add(di.Substring(pathChars).TrimStart("/"c))
        Next di
        cb_theme.SelectedItem = readLineTextFile(fileConfig, 7)
        cb_theme.BackColor = flpFiltersNormalColor
        cb_theme.ForeColor = flpFiltersTextColor

        bt_colorPicker.Text = readLineTextFile(langPath, 43)
        bt_colorPicker.Normalcolor = flpFiltersNormalColor
        bt_colorPicker.Activecolor = flpFiltersActiveColor
        bt_colorPicker.OnHovercolor = flpFiltersOnHoverColor
        bt_colorPicker.OnHoverTextColor = flpFiltersOnHoverTextColor
        bt_colorPicker.Textcolor = flpFiltersTextColor

        lbl_overrideText.Text = readLineTextFile(langPath, 45)
        lbl_overrideText.BackColor = flpFiltersNormalColor
        lbl_overrideText.ForeColor = flpFiltersTextColor
        bt_overrideLastUpdate.Text = readLineTextFile(langPath, 46)
        bt_overrideLastUpdate.Normalcolor = flpFiltersNormalColor
        bt_overrideLastUpdate.Activecolor = flpFiltersActiveColor
        bt_overrideLastUpdate.OnHovercolor = flpFiltersOnHoverColor
        bt_overrideLastUpdate.OnHoverTextColor = flpFiltersOnHoverTextColor
        bt_overrideLastUpdate.Textcolor = flpFiltersTextColor

        ckb_seeUpdatedSeries.Text = readLineTextFile(langPath, 48)
        ckb_seeUpdatedSeries.BackColor = leftSideNormalColor
        ckb_seeUpdatedSeries.ForeColor = flpFiltersTextColor
        If readLineTextFile(fileConfig, 26).ToLower = "true" Then
            ckb_seeUpdatedSeries.Checked = True
        Else
            ckb_seeUpdatedSeries.Checked = False
        End If

        ckb_rssActive.Text = readLineTextFile(langPath, 64)
        ckb_rssActive.BackColor = tab_button_NormalColor
        ckb_rssActive.ForeColor = flpFiltersTextColor
        ' The panel follows the flag, so the RSS fields can be edited only while RSS is active. A
        ' change of Checked here runs cb_rssActive_CheckedChanged, which sets formMain's timer
        ' before tb_rssUpdateTime receives its saved value below.
        If readLineTextFile(fileConfig, 27).ToLower = "true" Then
            ckb_rssActive.Checked = True
            pnl_rssOptions.Enabled = True
        Else
            ckb_rssActive.Checked = False
            pnl_rssOptions.Enabled = False
        End If

        lbl_rssUrl.Text = readLineTextFile(langPath, 60)
        lbl_rssUrl.BackColor = tab_button_NormalColor
        lbl_rssUrl.ForeColor = flpFiltersTextColor

        tb_rssUrl.BackColor = tab_button_NormalColor
        tb_rssUrl.ForeColor = tab_button_textColor
        tb_rssUrl.Text = readLineTextFile(fileConfig, 28)

        lbl_rssChannel.Text = readLineTextFile(langPath, 61)
        lbl_rssChannel.BackColor = tab_button_NormalColor
        lbl_rssChannel.ForeColor = flpFiltersTextColor
        tb_rssChannel.BackColor = tab_button_NormalColor
        tb_rssChannel.ForeColor = tab_button_textColor
        tb_rssChannel.Text = readLineTextFile(fileConfig, 29)

        lbl_rssUpdateTime.Text = readLineTextFile(langPath, 62)
        lbl_rssUpdateTime.BackColor = tab_button_NormalColor
        lbl_rssUpdateTime.ForeColor = flpFiltersTextColor
        tb_rssUpdateTime.BackColor = tab_button_NormalColor
        tb_rssUpdateTime.ForeColor = tab_button_textColor
        tb_rssUpdateTime.Text = readLineTextFile(fileConfig, 30)

        pnl_rssNewsColor.BackColor = tab_button_NormalColor
        pnl_rssSerieColor.BackColor = tab_button_NormalColor
        ckb_rssNewsActive.Text = readLineTextFile(langPath, 75)
        ckb_rssNewsActive.BackColor = tab_button_NormalColor
        ckb_rssNewsActive.ForeColor = flpFiltersTextColor
        If readLineTextFile(fileConfig, 31).ToLower = "true" Then
            ckb_rssNewsActive.Checked = True
            pnl_rssNews.Enabled = True
        Else
            ckb_rssNewsActive.Checked = False
            pnl_rssNews.Enabled = False
        End If

        ' The news fields reuse the language lines of the matching series feed fields.
        lbl_rssNewsUrl.Text = readLineTextFile(langPath, 60)
        lbl_rssNewsUrl.BackColor = tab_button_NormalColor
        lbl_rssNewsUrl.ForeColor = flpFiltersTextColor
        tb_rssNewsUrl.BackColor = tab_button_NormalColor
        tb_rssNewsUrl.ForeColor = tab_button_textColor
        tb_rssNewsUrl.Text = readLineTextFile(fileConfig, 32)

        lbl_rssNewsUpdateTime.Text = readLineTextFile(langPath, 62)
        lbl_rssNewsUpdateTime.BackColor = tab_button_NormalColor
        lbl_rssNewsUpdateTime.ForeColor = flpFiltersTextColor
        tb_rssNewsUpdateTime.BackColor = tab_button_NormalColor
        tb_rssNewsUpdateTime.ForeColor = tab_button_textColor
        tb_rssNewsUpdateTime.Text = readLineTextFile(fileConfig, 33)

        lbl_aboutSO.BackColor = leftSideNormalColor
        lbl_aboutSO.ForeColor = flpFiltersTextColor
    End Sub

    Private Sub cb_theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_theme.SelectedIndexChanged
        If Not cb_theme.SelectedItem.ToString = readLineTextFile(fileConfig, 7) Then
            writeLineTextFile(fileConfig, 7, cb_theme.SelectedItem.ToString)
            MsgBox(readLineTextFile(langPath, 42))
        End If
    End Sub

    Private Sub bt_overrideLastUpdate_Click(sender As Object, e As EventArgs) Handles bt_overrideLastUpdate.Click
        For Each s In seriesList
            ' Every series and each of its episodes gets lastUpdated "1", and the series is
            ' written to XML before the loop moves to the next one.
            s.lastUpdated = "1"
            For Each ep In s.episodes
                ep.lastUpdated = "1"
            Next
            writeSerieToXml(s)
        Next
        ' Reloads from the written files so that seriesList matches what was saved.
        loadSeriesArray()
        MsgBox("Done! Close the options menu and click the Update DB button on top to now update")
    End Sub

    Private Sub bt_colorPicker_Click(sender As Object, e As EventArgs) Handles bt_colorPicker.Click
        ' Modal, so this handler returns only after the color picker is closed.
        formColorPicker.ShowDialog()
    End Sub

    Private Sub lbl_aboutSO_Click(sender As Object, e As EventArgs) Handles lbl_aboutSO.Click
        About.ShowDialog()
    End Sub

    Private Sub ckb_seeUpdatedSeries_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_seeUpdatedSeries.CheckedChanged
        ' Late-bound read of the sender's Checked. The lowercase text matches what Load compares
        ' against.
        writeLineTextFile(fileConfig, 26, sender.checked.ToString.ToLower)
    End Sub

    ''' <summary>
    ''' One handler serves ten controls. It hands the hovered control on as sender to formMain's
    ''' hover handling, so all of them share that behavior.
    ''' </summary>
    Private Sub tb_rssUrl_MouseHover(sender As Object, e As EventArgs) Handles tb_rssUrl.MouseHover, tb_rssUpdateTime.MouseHover, tb_rssChannel.MouseHover, lbl_rssSaveSettings.MouseHover, lbl_rssAdvanced.MouseHover, lbl_rssNewsAdvanced.MouseHover, lbl_rssNewsSaveSetting.MouseHover, tb_rssNewsUrl.MouseHover, tb_rssNewsUpdateTime.MouseHover, lbl_aboutSO.MouseHover
        formMain.serieDetailsLabels_MouseHover(sender, e)
    End Sub

    ''' <summary>
    ''' Counterpart of the hover handler, restoring through formMain's leave handling.
    ''' </summary>
    Private Sub tb_rssUrl_MouseLeave(sender As Object, e As EventArgs) Handles tb_rssUrl.MouseLeave, tb_rssUpdateTime.MouseLeave, tb_rssChannel.MouseLeave, lbl_rssSaveSettings.MouseLeave, lbl_rssAdvanced.MouseLeave, lbl_rssNewsAdvanced.MouseLeave, lbl_rssNewsSaveSetting.MouseLeave, tb_rssNewsUrl.MouseLeave, tb_rssNewsUpdateTime.MouseLeave, lbl_aboutSO.MouseLeave
        formMain.serieDetailsLabels_MouseLeave(sender, e)
    End Sub

    Private Sub cb_rssActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssActive.CheckedChanged
        ' Order matters: the flag is saved, then the panel is enabled or disabled, then the timer
        ' is updated.
        writeLineTextFile(fileConfig, 27, sender.checked.ToString.ToLower)
        pnl_rssOptions.Enabled = sender.checked
        ' Minutes to milliseconds, e.g. 5 gives 300000. Text that is not a valid number of minutes
        ' (validMinutes), empty included, keeps the timer's interval.
        If validMinutes(tb_rssUpdateTime.Text) Then formMain.tmr_rssGetFeed.Interval = 60000 * CInt(tb_rssUpdateTime.Text)
        ' Unchecking stops feed fetching at once. The interval stays as it was for the next time
        ' the timer is enabled.
        formMain.tmr_rssGetFeed.Enabled = sender.checked
    End Sub
    Sub lbl_rssSaveSettings_Click(sender As Object, e As EventArgs) Handles lbl_rssSaveSettings.Click
        ' A time that is not a valid number of minutes is refused before anything is saved.
        If tb_rssUpdateTime.Text <> "" And Not validMinutes(tb_rssUpdateTime.Text) Then MsgBox(readLineTextFile(langPath, 62) & ": " & tb_rssUpdateTime.Text, MsgBoxStyle.Exclamation) : Exit Sub
        writeLineTextFile(fileConfig, 28, tb_rssUrl.Text)
        writeLineTextFile(fileConfig, 29, tb_rssChannel.Text)
        writeLineTextFile(fileConfig, 30, tb_rssUpdateTime.Text)
        MsgBox(readLineTextFile(langPath, 67))
        ' An empty time leaves the timer alone. A valid one, for example 15, sets Interval to 15 *
        ' 60000 = 900000 ms, and the timer starts only if RSS is active. Saving never stops the
        ' timer.
        If ckb_rssActive.Checked And Not tb_rssUpdateTime.Text = "" Then
            formMain.tmr_rssGetFeed.Interval = CInt(tb_rssUpdateTime.Text) * 60000
            formMain.tmr_rssGetFeed.Enabled = True
        End If
    End Sub

    Private Sub lbl_rssAdvanced_Click(sender As Object, e As EventArgs) Handles lbl_rssAdvanced.Click
        formRssAdvanced.ShowDialog()
    End Sub

    Private Sub ckb_rssNewsActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssNewsActive.CheckedChanged
        writeLineTextFile(fileConfig, 31, sender.checked.ToString.ToLower)
        pnl_rssNews.Enabled = sender.checked
        If validMinutes(tb_rssNewsUpdateTime.Text) Then formMain.tmr_rssGetFeedNews.Interval = 60000 * CInt(tb_rssNewsUpdateTime.Text)
        formMain.tmr_rssGetFeedNews.Enabled = sender.checked
    End Sub

    Private Sub lbl_rssNewsSaveSetting_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsSaveSetting.Click
        ' Same rule as the series save: an empty time is accepted, while any other invalid text
        ' shows a warning and nothing is saved.
        If tb_rssNewsUpdateTime.Text <> "" And Not validMinutes(tb_rssNewsUpdateTime.Text) Then MsgBox(readLineTextFile(langPath, 62) & ": " & tb_rssNewsUpdateTime.Text, MsgBoxStyle.Exclamation) : Exit Sub
        writeLineTextFile(fileConfig, 32, tb_rssNewsUrl.Text)
        writeLineTextFile(fileConfig, 33, tb_rssNewsUpdateTime.Text)
        MsgBox(readLineTextFile(langPath, 67))
        ' As for the series feed, for example 30 minutes gives 1800000 ms. The news timer is
        ' started only when news RSS is checked and a time is given.
        If ckb_rssNewsActive.Checked And Not tb_rssNewsUpdateTime.Text = "" Then
            formMain.tmr_rssGetFeedNews.Interval = CInt(tb_rssNewsUpdateTime.Text) * 60000
            formMain.tmr_rssGetFeedNews.Enabled = True
        End If
    End Sub

    Private Sub lbl_rssNewsAdvanced_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsAdvanced.Click
        formRssNewsConfig.ShowDialog()
    End Sub
End Class
