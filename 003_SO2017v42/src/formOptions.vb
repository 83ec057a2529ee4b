' Builds an options form that shows and edits the program's settings. Setting values come from
' visuals.fileConfig and visible text comes from visuals.langPath, each fetched by a fixed line
' index through readLineTextFile and written back with writeLineTextFile. The Load handler lists
' the theme folders and language files, colors every control from visuals, and sets each checkbox
' and combo box from its config entry. Each change handler then writes its entry back immediately.
' The RSS handlers also switch formMain's two feed timers on and off, and their intervals are
' entered in minutes.
Imports System.IO
Imports System.Media
Imports SO_2017_v4._2.fileCommand


Public Class formOptions

    ''' <summary>
    ''' Read only by the two update-hours handlers, which write config entry 44 only while this is
    ''' False.
    ''' </summary>
    Dim loading As Boolean = False

    ''' <summary>
    ''' Each section follows the same pattern: label text from a language line, colors from visuals,
    ''' then the stored value from a config line. Assigning Checked or SelectedItem here can raise
    ''' the matching change handler, which then writes back the value just read.
    ''' </summary>
    Private Sub formOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackColor = visuals.leftSideNormalColor

        'THEME
        lbl_theme.Text = readLineTextFile(visuals.langPath, 44)
        lbl_theme.BackColor = visuals.leftSideNormalColor
        lbl_theme.ForeColor = visuals.flpFiltersTextColor

        cb_theme.Items.Clear()

        ' Mono puts a "/" before the folder name.
        Dim startIndex As Byte = (Application.StartupPath & "\data\themes\").Length
        For Each folderTheme As String In IO.Directory.GetDirectories(Application.StartupPath & "\data\themes\")
            cb_theme.Items.Add(folderTheme.Substring(startIndex).TrimStart("/"c))
        Next

        ' Assigning this raises cb_theme_SelectedIndexChanged, which compares against this same
        ' config entry and so neither writes nor shows a message.
        cb_theme.SelectedItem = readLineTextFile(visuals.fileConfig, 7)

        cb_theme.BackColor = visuals.flpFiltersNormalColor
        cb_theme.ForeColor = visuals.flpFiltersTextColor


        'LANGUAGE
        lbl_language.Text = readLineTextFile(visuals.langPath, 78)
        lbl_language.BackColor = visuals.leftSideNormalColor
        lbl_language.ForeColor = visuals.flpFiltersTextColor

        cb_language.Items.Clear()

        Dim di = New IO.DirectoryInfo(Application.StartupPath & "\data\lang\")
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.txt")
        Dim fi As IO.FileInfo

        For Each fi In aryFi
            ' Turns the file name into the language name, for example "en.txt" becomes "en". The
            ' config entry read below must match one of these names to be selected.
            cb_language.Items.Add(fi.Name.Replace(".txt", ""))
        Next

        cb_language.SelectedItem = readLineTextFile(visuals.fileConfig, 1)

        cb_language.BackColor = visuals.flpFiltersNormalColor
        cb_language.ForeColor = visuals.flpFiltersTextColor

        'COLOR PICKER
        bt_colorPicker.Text = readLineTextFile(visuals.langPath, 43)
        bt_colorPicker.Normalcolor = visuals.flpFiltersNormalColor
        bt_colorPicker.Activecolor = visuals.flpFiltersActiveColor
        bt_colorPicker.OnHovercolor = visuals.flpFiltersOnHoverColor
        bt_colorPicker.OnHoverTextColor = visuals.flpFiltersOnHoverTextColor
        bt_colorPicker.Textcolor = visuals.flpFiltersTextColor

        'OVERRIDE LASTUPDATE
        lbl_overrideText.Text = readLineTextFile(visuals.langPath, 45)
        lbl_overrideText.BackColor = visuals.flpFiltersNormalColor
        lbl_overrideText.ForeColor = visuals.flpFiltersTextColor

        bt_overrideLastUpdate.Text = readLineTextFile(visuals.langPath, 46)
        bt_overrideLastUpdate.Normalcolor = visuals.flpFiltersNormalColor
        bt_overrideLastUpdate.Activecolor = visuals.flpFiltersActiveColor
        bt_overrideLastUpdate.OnHovercolor = visuals.flpFiltersOnHoverColor
        bt_overrideLastUpdate.OnHoverTextColor = visuals.flpFiltersOnHoverTextColor
        bt_overrideLastUpdate.Textcolor = visuals.flpFiltersTextColor


        'UPDATE FROM THE WEB
        'UPDATE HOURS
        ckb_updateHours.Text = readLineTextFile(visuals.langPath, 79)
        ckb_updateHours.BackColor = visuals.leftSideNormalColor
        ckb_updateHours.ForeColor = visuals.flpFiltersTextColor

        lbl_hh.BackColor = visuals.leftSideNormalColor
        lbl_hh.ForeColor = visuals.flpFiltersTextColor

        cb_updateHours.Items.Clear()

        ' Items are added as strings "1" to "24", so the hour text stored in config entry 44 can
        ' match one of them directly as SelectedItem.
        For hour As Integer = 1 To 24
            cb_updateHours.Items.Add(hour.ToString)
        Next
        ' Config entry 44 holds "flag;hour", for example "true;6". Field 0 is the checkbox state
        ' and field 1 is the hour. An entry with no ";" makes the (1) index below throw.
        If readLineTextFile(visuals.fileConfig, 44).Split(";")(0).ToLower = "true" Then
            ckb_updateHours.Checked = True
        Else
            ckb_updateHours.Checked = False
        End If

        cb_updateHours.SelectedItem = readLineTextFile(visuals.fileConfig, 44).Split(";")(1)

        'SEE UPDATED SERIES AS DEFAULT
        ckb_seeUpdatedSeries.Text = readLineTextFile(visuals.langPath, 48)
        ckb_seeUpdatedSeries.BackColor = visuals.leftSideNormalColor
        ckb_seeUpdatedSeries.ForeColor = visuals.flpFiltersTextColor

        ' Boolean entries are compared after ToLower, so "True" and "true" both check the box. Any
        ' other text, including an empty line, unchecks it.
        If readLineTextFile(visuals.fileConfig, 26).ToLower = "true" Then
            ckb_seeUpdatedSeries.Checked = True
        Else
            ckb_seeUpdatedSeries.Checked = False
        End If


        'MINIMIZE TO TRAY
        ckb_minimizeToTray.Text = readLineTextFile(visuals.langPath, 80)
        ckb_minimizeToTray.BackColor = visuals.leftSideNormalColor
        ckb_minimizeToTray.ForeColor = visuals.flpFiltersTextColor

        If readLineTextFile(visuals.fileConfig, 45).ToLower = "true" Then
            ckb_minimizeToTray.Checked = True
        Else
            ckb_minimizeToTray.Checked = False
        End If

        'GET INTERNET IMAGES
        ckb_getInternetImg.Text = readLineTextFile(visuals.langPath, 82)
        ckb_getInternetImg.BackColor = visuals.leftSideNormalColor
        ckb_getInternetImg.ForeColor = visuals.flpFiltersTextColor

        If readLineTextFile(visuals.fileConfig, 47).ToLower = "true" Then
            ckb_getInternetImg.Checked = True
        Else
            ckb_getInternetImg.Checked = False
        End If

        'AUTO CHANGE IMAGES
        ckb_changeImages.Text = readLineTextFile(visuals.langPath, 88)
        ckb_changeImages.BackColor = visuals.leftSideNormalColor
        ckb_changeImages.ForeColor = visuals.flpFiltersTextColor

        If readLineTextFile(visuals.fileConfig, 48).ToLower = "true" Then
            ckb_changeImages.Checked = True
        Else
            ckb_changeImages.Checked = False
        End If

        'RSS SERIES
        ckb_rssActive.Text = readLineTextFile(visuals.langPath, 64)
        ckb_rssActive.BackColor = visuals.tab_button_NormalColor
        ckb_rssActive.ForeColor = visuals.flpFiltersTextColor

        ' The options panel is enabled only when the feed is active, and this same pairing is kept
        ' in cb_rssActive_CheckedChanged.
        If readLineTextFile(visuals.fileConfig, 27).ToLower = "true" Then
            ckb_rssActive.Checked = True
            pnl_rssOptions.Enabled = True
        Else
            ckb_rssActive.Checked = False
            pnl_rssOptions.Enabled = False
        End If

        lbl_rssUrl.Text = readLineTextFile(visuals.langPath, 60)
        lbl_rssUrl.BackColor = visuals.tab_button_NormalColor
        lbl_rssUrl.ForeColor = visuals.flpFiltersTextColor
        tb_rssUrl.BackColor = visuals.tab_button_NormalColor
        tb_rssUrl.ForeColor = visuals.tab_button_textColor
        tb_rssUrl.Text = readLineTextFile(visuals.fileConfig, 28)

        lbl_rssChannel.Text = readLineTextFile(visuals.langPath, 61)
        lbl_rssChannel.BackColor = visuals.tab_button_NormalColor
        lbl_rssChannel.ForeColor = visuals.flpFiltersTextColor
        tb_rssChannel.BackColor = visuals.tab_button_NormalColor
        tb_rssChannel.ForeColor = visuals.tab_button_textColor
        tb_rssChannel.Text = readLineTextFile(visuals.fileConfig, 29)

        lbl_rssUpdateTime.Text = readLineTextFile(visuals.langPath, 62)
        lbl_rssUpdateTime.BackColor = visuals.tab_button_NormalColor
        lbl_rssUpdateTime.ForeColor = visuals.flpFiltersTextColor
        tb_rssUpdateTime.BackColor = visuals.tab_button_NormalColor
        tb_rssUpdateTime.ForeColor = visuals.tab_button_textColor
        ' The stored value is a number of minutes; the RSS handlers multiply it by 60000 to get
        ' the timer interval in milliseconds.
        tb_rssUpdateTime.Text = readLineTextFile(visuals.fileConfig, 30)

        pnl_rssNewsColor.BackColor = visuals.tab_button_NormalColor
        pnl_rssSerieColor.BackColor = visuals.tab_button_NormalColor


        'RSS NEWS
        ckb_rssNewsActive.Text = readLineTextFile(visuals.langPath, 75)
        ckb_rssNewsActive.BackColor = visuals.tab_button_NormalColor
        ckb_rssNewsActive.ForeColor = visuals.flpFiltersTextColor

        If readLineTextFile(visuals.fileConfig, 31).ToLower = "true" Then
            ckb_rssNewsActive.Checked = True

            pnl_rssNews.Enabled = True
        Else
            ckb_rssNewsActive.Checked = False

            pnl_rssNews.Enabled = False
        End If

        lbl_rssNewsUrl.Text = readLineTextFile(visuals.langPath, 60)
        lbl_rssNewsUrl.BackColor = visuals.tab_button_NormalColor
        lbl_rssNewsUrl.ForeColor = visuals.flpFiltersTextColor
        tb_rssNewsUrl.BackColor = visuals.tab_button_NormalColor
        tb_rssNewsUrl.ForeColor = visuals.tab_button_textColor
        tb_rssNewsUrl.Text = readLineTextFile(visuals.fileConfig, 32)

        lbl_rssNewsUpdateTime.Text = readLineTextFile(visuals.langPath, 62)
        lbl_rssNewsUpdateTime.BackColor = visuals.tab_button_NormalColor
        lbl_rssNewsUpdateTime.ForeColor = visuals.flpFiltersTextColor
        tb_rssNewsUpdateTime.BackColor = visuals.tab_button_NormalColor
        tb_rssNewsUpdateTime.ForeColor = visuals.tab_button_textColor
        ' The news feed keeps its URL and minutes in config entries 32 and 33, separate from the
        ' series feed's entries 28 to 30.
        tb_rssNewsUpdateTime.Text = readLineTextFile(visuals.fileConfig, 33)

        'ABOUT SO4
        lbl_aboutSO.BackColor = visuals.leftSideNormalColor
        lbl_aboutSO.ForeColor = visuals.flpFiltersTextColor

    End Sub

    Private Sub cb_theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_theme.SelectedIndexChanged

        ' The comparison with the stored value stops a write and a message when the selection
        ' merely repeats what Load set.
        If Not cb_theme.SelectedItem.ToString = readLineTextFile(visuals.fileConfig, 7) Then
            writeLineTextFile(visuals.fileConfig, 7, cb_theme.SelectedItem.ToString)
            MsgBox(readLineTextFile(visuals.langPath, 42))
        End If

    End Sub

    Private Sub cb_language_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_language.SelectedIndexChanged

        If Not cb_language.SelectedItem.ToString = readLineTextFile(visuals.fileConfig, 1) Then
            ' The message is read from the newly chosen language file before the config is
            ' updated, so the user sees it in the language just picked.
            MsgBox(readLineTextFile(Application.StartupPath & "\data\lang\" & cb_language.SelectedItem.ToString & ".txt", 42))

            writeLineTextFile(visuals.fileConfig, 1, cb_language.SelectedItem.ToString)

        End If
    End Sub

    Private Sub ckb_updateHours_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_updateHours.CheckedChanged

        ' Only the hour field is taken from the config, so toggling the checkbox keeps the stored
        ' hour even if the combo box shows something else.
        Dim hourSelected As String = readLineTextFile(visuals.fileConfig, 44).Split(";")(1)

        If Not loading Then
            writeLineTextFile(visuals.fileConfig, 44, sender.checked.ToString.ToLower & ";" & hourSelected)
        End If

    End Sub

    Private Sub cb_updateHours_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_updateHours.SelectedIndexChanged
        If Not loading Then
            ' Rebuilds both fields of entry 44 from the current controls, for example "false;12".
            writeLineTextFile(visuals.fileConfig, 44, ckb_updateHours.Checked.ToString.ToLower & ";" & cb_updateHours.SelectedItem.ToString)
        End If
    End Sub

    Private Sub ckb_seeUpdatedSeries_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_seeUpdatedSeries.CheckedChanged
        writeLineTextFile(visuals.fileConfig, 26, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_minimizeToTray_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_minimizeToTray.CheckedChanged
        writeLineTextFile(visuals.fileConfig, 45, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_getInternetImg_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_getInternetImg.CheckedChanged
        writeLineTextFile(visuals.fileConfig, 47, sender.checked.ToString.ToLower)

    End Sub

    Private Sub ckb_changeImages_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_changeImages.CheckedChanged
        writeLineTextFile(visuals.fileConfig, 48, sender.checked.ToString.ToLower)

        ' Enabled receives the text "true" or "false", which Visual Basic converts to a Boolean
        ' when the assignment is made, so the timer follows the checkbox.
        formMain.tmr_changeImages.Enabled = sender.checked.ToString.ToLower
    End Sub

    Private Sub bt_overrideLastUpdate_Click(sender As Object, e As EventArgs) Handles bt_overrideLastUpdate.Click
        ' Sets lastUpdated to "1" on every series and on every one of its episodes. Each series is
        ' then saved to XML, and the array is reloaded from the saved data afterwards.
        For Each serie As Serie In seriesList
            serie.lastUpdated = "1"
            For Each episode As Episode In serie.episodes
                episode.lastUpdated = "1"
            Next
            writeSerieToXml(serie)
        Next
        loadSeriesArray()
        MsgBox("Done! Close the options menu and click the Update DB button on top to now update")
    End Sub

    Private Sub bt_colorPicker_Click(sender As Object, e As EventArgs) Handles bt_colorPicker.Click
        'SELECT THE COLOR THIS Class HAS AND OPTIONS

        formColorPicker.ShowDialog()

    End Sub

    Private Sub lbl_aboutSO_Click(sender As Object, e As EventArgs) Handles lbl_aboutSO.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves all the RSS text boxes and labels and the about label, and hands the
    ''' hover on to formMain's shared handler, with the mouse-leave handler below doing the same.
    ''' </summary>
    Private Sub tb_rssUrl_MouseHover(sender As Object, e As EventArgs) Handles tb_rssUrl.MouseHover, tb_rssUpdateTime.MouseHover, lbl_rssAdvanced.MouseHover, lbl_rssSaveSettings.MouseHover, tb_rssChannel.MouseHover, tb_rssNewsUrl.MouseHover, tb_rssNewsUpdateTime.MouseHover, lbl_rssNewsSaveSetting.MouseHover, lbl_rssNewsAdvanced.MouseHover, lbl_aboutSO.MouseHover
        formMain.serieDetailsLabels_MouseHover(sender, e)
    End Sub

    Private Sub tb_rssUrl_MouseLeave(sender As Object, e As EventArgs) Handles tb_rssUrl.MouseLeave, tb_rssUpdateTime.MouseLeave, lbl_rssAdvanced.MouseLeave, lbl_rssSaveSettings.MouseLeave, tb_rssChannel.MouseLeave, tb_rssNewsUrl.MouseLeave, tb_rssNewsUpdateTime.MouseLeave, lbl_rssNewsSaveSetting.MouseLeave, lbl_rssNewsAdvanced.MouseLeave, lbl_aboutSO.MouseLeave
        formMain.serieDetailsLabels_MouseLeave(sender, e)
    End Sub


    'RSS SERIES
    Private Sub cb_rssActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssActive.CheckedChanged

        ' The flag is saved at once, while the URL, channel and minutes are saved only through
        ' lbl_rssSaveSettings_Click.
        writeLineTextFile(visuals.fileConfig, 27, sender.checked.ToString.ToLower)

        pnl_rssOptions.Enabled = sender.checked

        ' An empty box, or text that is not a valid number of minutes (validMinutes), leaves the
        ' timer's current interval unchanged.
        If validMinutes(tb_rssUpdateTime.Text) Then
            ' Minutes become milliseconds, for example "15" gives 15 × 60000 = 900000. The
            ' interval is set before Enabled is assigned, so a timer being switched on starts with
            ' it.
            formMain.tmr_rssGetFeed.Interval = 60000 * CInt(tb_rssUpdateTime.Text)
        End If

        ' Unchecking the box stops the timer here. The save handler below only ever starts it
        ' again.
        formMain.tmr_rssGetFeed.Enabled = sender.checked
    End Sub

    Sub lbl_rssSaveSettings_Click(sender As Object, e As EventArgs) Handles lbl_rssSaveSettings.Click
        ' An interval that is not a valid number of minutes is refused before anything is saved.
        If tb_rssUpdateTime.Text <> "" And Not validMinutes(tb_rssUpdateTime.Text) Then MsgBox(readLineTextFile(visuals.langPath, 62) & ": " & tb_rssUpdateTime.Text, MsgBoxStyle.Exclamation) : Exit Sub

        ' The three entries are written only after the check above passes, and an empty update
        ' time is stored as an empty line.
        writeLineTextFile(visuals.fileConfig, 28, tb_rssUrl.Text)
        writeLineTextFile(visuals.fileConfig, 29, tb_rssChannel.Text)
        writeLineTextFile(visuals.fileConfig, 30, tb_rssUpdateTime.Text)

        MsgBox(readLineTextFile(visuals.langPath, 67))

        ' The timer is restarted only when the feed is active and a time was entered. The text
        ' already passed validMinutes in this path, so it is converted with CInt.
        If ckb_rssActive.Checked And Not tb_rssUpdateTime.Text = "" Then
            formMain.tmr_rssGetFeed.Interval = CInt(tb_rssUpdateTime.Text) * 60000
            formMain.tmr_rssGetFeed.Enabled = True
        End If

    End Sub

    Private Sub lbl_rssAdvanced_Click(sender As Object, e As EventArgs) Handles lbl_rssAdvanced.Click
        ' Opened modally, so the options form waits until the advanced RSS form closes.
        formRssAdvanced.ShowDialog()
    End Sub

    'RSS NEWS
    Private Sub ckb_rssNewsActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssNewsActive.CheckedChanged
        ' This mirrors the series feed handler, using entry 31 for the flag, pnl_rssNews for the
        ' panel and tmr_rssGetFeedNews for the timer.
        writeLineTextFile(visuals.fileConfig, 31, sender.checked.ToString.ToLower)

        pnl_rssNews.Enabled = sender.checked

        ' Text that fails validMinutes, such as an empty box, leaves the news timer's current
        ' interval unchanged.
        If validMinutes(tb_rssNewsUpdateTime.Text) Then
            formMain.tmr_rssGetFeedNews.Interval = 60000 * CInt(tb_rssNewsUpdateTime.Text)
        End If

        formMain.tmr_rssGetFeedNews.Enabled = sender.checked

    End Sub

    Private Sub lbl_rssNewsSaveSetting_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsSaveSetting.Click
        If tb_rssNewsUpdateTime.Text <> "" And Not validMinutes(tb_rssNewsUpdateTime.Text) Then MsgBox(readLineTextFile(visuals.langPath, 62) & ": " & tb_rssNewsUpdateTime.Text, MsgBoxStyle.Exclamation) : Exit Sub

        writeLineTextFile(visuals.fileConfig, 32, tb_rssNewsUrl.Text)
        writeLineTextFile(visuals.fileConfig, 33, tb_rssNewsUpdateTime.Text)

        MsgBox(readLineTextFile(visuals.langPath, 67))

        ' As with the series feed, an empty time or an unchecked box leaves the news timer as it
        ' is.
        If ckb_rssNewsActive.Checked And Not tb_rssNewsUpdateTime.Text = "" Then
            formMain.tmr_rssGetFeedNews.Interval = CInt(tb_rssNewsUpdateTime.Text) * 60000
            formMain.tmr_rssGetFeedNews.Enabled = True
        End If

    End Sub

    Private Sub lbl_rssNewsAdvanced_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsAdvanced.Click
        ' Opened modally, like the series advanced form.
        formRssNewsConfig.ShowDialog()
    End Sub
End Class
