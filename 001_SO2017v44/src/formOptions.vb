' Builds the options dialog. On load it fills the theme list from the theme folders and the
' language list from the language files, sets the captions from the current language file, sets
' the controls from the config file, and then paints the panels with theme colors. Most checkbox
' and list handlers write their value back to one numbered config line at once. The two RSS save
' labels instead write the URL, channel and interval lines together. Several handlers also reach
' into frm_main to resize it or to switch its timers. The numbers passed to readLineTextFile and
' writeLineTextFile tie this code to the layout of the config and language files.
Imports System.IO

Public Class formOptions
    Dim loading As Boolean = False
    Private Sub formOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Captions come from fixed line numbers of the language file at langPath, so each number
        ' here must match that line in every language file.
        lbl_theme.Text = readLineTextFile(langPath, 44)
        cb_theme.Items.Clear()

        ' This is the length of the themes path prefix. Substring(fix) cuts it off and leaves only
        ' the folder name. A Byte holds at most 255. Mono puts a "/" before the folder name.
        Dim fix As Byte = (Application.StartupPath & "\data\themes\").Length

        Dim subdirectoryEntries As String() = Directory.GetDirectories(Application.StartupPath & "\data\themes\")
        Dim subdirectory As String
        For Each subdirectory In subdirectoryEntries
            cb_theme.Items.Add(subdirectory.Substring(fix).TrimStart("/"c))
        Next
        cb_theme.SelectedItem = readLineTextFile(fileConfig, 7)


        lbl_language.Text = readLineTextFile(langPath, 78)
        cb_language.Items.Clear()


        Dim lang_dir As New IO.DirectoryInfo(Application.StartupPath & "\data\lang\")
        Dim lang_filesArray As IO.FileInfo() = lang_dir.GetFiles("*.txt")
        Dim lang_file As IO.FileInfo
        For Each lang_file In lang_filesArray
            ' Shows the file name with ".txt" removed, so "en.txt" appears as "en". The handler at
            ' 181 adds the extension back to build the path.
            cb_language.Items.Add(lang_file.Name.Replace(".txt", ""))
        Next

        cb_language.SelectedItem = readLineTextFile(fileConfig, 1)


        bt_colorPicker.Text = readLineTextFile(langPath, 43)
        lbl_overrideText.Text = readLineTextFile(langPath, 45)
        bt_overrideLastUpdate.Text = readLineTextFile(langPath, 46)


        ckb_updateHours.Text = readLineTextFile(langPath, 79)
        cb_updateHours.Items.Clear()
        Dim i As Integer = 1
        Do
            cb_updateHours.Items.Add(i.ToString)
            i += 1
        Loop Until i > 24
        If readLineTextFile(fileConfig, 44).Split(";")(0).ToLower = "true" Then
            ckb_updateHours.Checked = True
        Else : ckb_updateHours.Checked = False
        End If
        cb_updateHours.SelectedItem = readLineTextFile(fileConfig, 44).Split(";")(1)

        ckb_seeUpdatedSeries.Text = readLineTextFile(langPath, 48)
        ' Assigning Checked raises the matching CheckedChanged handler whenever the value changes,
        ' and that handler writes the same value back to the same config line.
        If readLineTextFile(fileConfig, 26).ToLower = "true" Then
            ckb_seeUpdatedSeries.Checked = True
        Else : ckb_seeUpdatedSeries.Checked = False
        End If

        ckb_minimizeToTray.Text = readLineTextFile(langPath, 80)
        If readLineTextFile(fileConfig, 45).ToLower = "true" Then
            ckb_minimizeToTray.Checked = True
        Else : ckb_minimizeToTray.Checked = False
        End If


        ckb_lockBounds.Text = readLineTextFile(langPath, 106)
        If readLineTextFile(fileConfig, 2).ToLower = "true" Then
            ckb_lockBounds.Checked = True
        Else : ckb_lockBounds.Checked = False
        End If


        ckb_getInternetImg.Text = readLineTextFile(langPath, 82)
        If readLineTextFile(fileConfig, 47).ToLower = "true" Then
            ckb_getInternetImg.Checked = True
        Else : ckb_getInternetImg.Checked = False
        End If


        ckb_changeImages.Text = readLineTextFile(langPath, 88)
        If readLineTextFile(fileConfig, 48).ToLower = "true" Then
            ckb_changeImages.Checked = True
        Else : ckb_changeImages.Checked = False
        End If

        ckb_checkSONews.Text = readLineTextFile(langPath, 93)
        If readLineTextFile(fileConfig, 49).ToLower = "true" Then
            ckb_checkSONews.Checked = True
        Else : ckb_checkSONews.Checked = False
        End If

        ckb_rssActive.Text = readLineTextFile(langPath, 64)
        ' The RSS series panel is enabled to match the flag, so its fields can be edited only
        ' while the feed is active.
        If readLineTextFile(fileConfig, 27).ToLower = "true" Then
            ckb_rssActive.Checked = True
            pnl_rssSeries.Enabled = True
        Else
            ckb_rssActive.Checked = False
            pnl_rssSeries.Enabled = False
        End If
        lbl_rssUrl.Text = readLineTextFile(langPath, 60)
        tb_rssUrl.Text = readLineTextFile(fileConfig, 28)
        lbl_rssChannel.Text = readLineTextFile(langPath, 61)
        tb_rssChannel.Text = readLineTextFile(fileConfig, 29)
        lbl_rssUpdateTime.Text = readLineTextFile(langPath, 62)
        tb_rssUpdateTime.Text = readLineTextFile(fileConfig, 30)

        ckb_rssNewsActive.Text = readLineTextFile(langPath, 75)
        If readLineTextFile(fileConfig, 31).ToLower = "true" Then
            ckb_rssNewsActive.Checked = True
            pnl_rssNews.Enabled = True
        Else
            ckb_rssNewsActive.Checked = False
            pnl_rssNews.Enabled = False
        End If
        lbl_rssNewsUrl.Text = readLineTextFile(langPath, 60)
        tb_rssNewsUrl.Text = readLineTextFile(fileConfig, 32)
        lbl_rssNewsUpdateTime.Text = readLineTextFile(langPath, 62)
        tb_rssNewsUpdateTime.Text = readLineTextFile(fileConfig, 33)

        Me.BackColor = theme_middleView_backColor
        Me.ForeColor = theme_middleView_bt_textColor
        ' c is late bound, so properties such as FlatAppearance are looked up at run time. Every
        ' control in the panel gets the button background and text color, and buttons also get
        ' hover, press and border settings.
        For Each c In Panel1.Controls
            c.backColor = theme_middleView_bt_backColor
            c.ForeColor = theme_middleView_bt_textColor
            If TypeOf c Is Button Then
                c.backColor = theme_middleView_bt_backColor
                c.FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                c.FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                ' The border is 1 pixel when the bottom-bar border flag is set and 0 otherwise.
                c.FlatAppearance.BorderSize = IIf(theme_bottomBar_bt_border = True, 1, 0)
            End If
        Next
        For Each c In Panel2.Controls
            c.backColor = theme_middleView_bt_backColor
            c.ForeColor = theme_middleView_bt_textColor
            If TypeOf c Is Button Then
                c.backColor = theme_middleView_bt_backColor
                c.FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                c.FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                c.FlatAppearance.BorderSize = IIf(theme_bottomBar_bt_border = True, 1, 0)
            End If


        Next
        For Each c In pnl_rssNews.Controls
            ' Controls inside the two RSS panels that are not buttons get the series-panel
            ' background instead. Buttons are set back to the middle-view background at 150.
            c.backColor = theme_panelSerie_bt_backColor
            c.ForeColor = theme_middleView_bt_textColor
            If TypeOf c Is Button Then
                c.backColor = theme_middleView_bt_backColor
                c.FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                c.FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                c.FlatAppearance.BorderSize = IIf(theme_bottomBar_bt_border = True, 1, 0)
            End If
        Next

        For Each c In pnl_rssSeries.Controls
            c.backColor = theme_panelSerie_bt_backColor
            c.ForeColor = theme_middleView_bt_textColor
            If TypeOf c Is Button Then
                c.backColor = theme_middleView_bt_backColor
                c.FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                c.FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                c.FlatAppearance.BorderSize = IIf(theme_bottomBar_bt_border = True, 1, 0)
            End If
        Next
        ' The panel backgrounds are set after the loops, so the panels themselves use the
        ' middle-view background.
        Panel1.BackColor = theme_middleView_backColor
        Panel2.BackColor = theme_middleView_backColor


    End Sub

    Private Sub cb_theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_theme.SelectedIndexChanged
        If cb_theme.SelectedItem.ToString <> readLineTextFile(fileConfig, 7) Then
            writeLineTextFile(fileConfig, 7, cb_theme.SelectedItem.ToString)
            MsgBox(readLineTextFile(langPath, 42))
        End If
    End Sub
    Private Sub cb_language_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_language.SelectedIndexChanged
        If cb_language.SelectedItem.ToString <> readLineTextFile(fileConfig, 1) Then
            MsgBox(readLineTextFile(Application.StartupPath & "\data\lang\" & cb_language.SelectedItem.ToString & ".txt", 42))
            writeLineTextFile(fileConfig, 1, cb_language.SelectedItem.ToString)
        End If
    End Sub

    Private Sub ckb_updateHours_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_updateHours.CheckedChanged
        ' Keeps the stored hour part and replaces only the flag, so "false;6" becomes "true;6"
        ' when the box is checked.
        Dim a As String = readLineTextFile(fileConfig, 44).Split(";")(1)
        If loading = False Then writeLineTextFile(fileConfig, 44, sender.checked.ToString.ToLower & ";" & a)
    End Sub

    Private Sub cb_updateHours_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_updateHours.SelectedIndexChanged
        ' Rewrites both parts from the current controls, for example "true;12".
        If loading = False Then writeLineTextFile(fileConfig, 44, ckb_updateHours.Checked.ToString.ToLower & ";" & cb_updateHours.SelectedItem.ToString)

    End Sub

    Private Sub ckb_seeUpdatedSeries_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_seeUpdatedSeries.CheckedChanged
        writeLineTextFile(fileConfig, 26, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_minimizeToTray_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_minimizeToTray.CheckedChanged
        writeLineTextFile(fileConfig, 45, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_lockBounds_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_lockBounds.CheckedChanged
        writeLineTextFile(fileConfig, 2, sender.checked.ToString.ToLower)
        ' The "true" or "false" text just written is read back and converted to Boolean on
        ' assignment.
        lockSObounds = readLineTextFile(fileConfig, 2)
        If lockSObounds = True Then
            ' Fixes the main form's width to the three side-by-side panels plus 20. For example
            ' 200 + 400 + 300 + 20 gives 920, and a visible vertical scrollbar in the middle view
            ' adds 20 more for 940.
            frm_main.Width = frm_main.flp_main_leftMenu.Width + frm_main.flp_leftSide.Width + frm_main.flp_rightSide.Width + 20
            If frm_main.pnl_middleView.VerticalScroll.Visible = True Then
                frm_main.Width += 20
            End If
            ' A fixed dialog border with no maximize box keeps that width. Unchecking restores a
            ' sizable border.
            frm_main.FormBorderStyle = FormBorderStyle.FixedDialog
            frm_main.MaximizeBox = False
        Else
            frm_main.FormBorderStyle = FormBorderStyle.Sizable
            frm_main.MaximizeBox = True
        End If
    End Sub

    Private Sub ckb_getInternetImg_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_getInternetImg.CheckedChanged
        writeLineTextFile(fileConfig, 47, sender.checked.ToString.ToLower)
    End Sub


    Private Sub ckb_changeImages_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_changeImages.CheckedChanged
        writeLineTextFile(fileConfig, 48, sender.checked.ToString.ToLower)
        ' The "true" or "false" string is converted to Boolean when assigned to Enabled, so the
        ' image timer follows the box at once.
        frm_main.tmr_changeImages.Enabled = sender.checked.ToString.ToLower
    End Sub

    Private Sub ckb_checkSONews_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_checkSONews.CheckedChanged
        writeLineTextFile(fileConfig, 49, sender.checked.ToString.ToLower)
        ' Starts or stops the main form's news timer together with the saved flag.
        frm_main.tmr_rssGetSO.Enabled = sender.checked.ToString.ToLower
    End Sub

    Private Sub bt_overrideLastUpdate_Click_1(sender As Object, e As EventArgs) Handles bt_overrideLastUpdate.Click
        ' Sets lastUpdated to "1" on each series and on all of its episodes, and writes each
        ' series to XML.
        For Each s In seriesList
            s.lastUpdated = "1"
            For Each ep In s.episodes
                ep.lastUpdated = "1"
            Next
            writeSerieToXml(s)
        Next
        ' Called after every series has been written, so the rebuilt list reflects the reset
        ' values.
        loadSeriesArray()

        MsgBox("Done! Close the options menu and click the Update DB button on top to now update")
    End Sub

    Private Sub lbl_aboutSO_Click(sender As Object, e As MouseEventArgs) Handles lbl_aboutSO.Click
        ' Only a left click opens About, and ShowDialog blocks until it is closed.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            About.ShowDialog()
        End If
    End Sub
    Private Sub lbl_telroLorSoftware_Click(sender As Object, e As EventArgs) Handles lbl_telroLorSoftware.Click
        ' Any error from starting the browser is caught and ignored, so the click then has no
        ' effect.
        Try
            Process.Start("http://www.vendor-site.example")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Serves the hover of the two footer labels.
    ''' </summary>
    Private Sub lbl_telroLorSoftware_MouseHover(sender As Object, e As EventArgs) Handles lbl_telroLorSoftware.MouseHover, lbl_aboutSO.MouseHover
        lb_MouseHover(sender, e)
    End Sub

    Private Sub lbl_telroLorSoftware_MouseLeave(sender As Object, e As EventArgs) Handles lbl_telroLorSoftware.MouseLeave, lbl_aboutSO.MouseLeave
        ' Shares lb_MouseLeave with both footer labels, matching the shared hover handler above.
        lb_MouseLeave(sender, e)
    End Sub
    Private Sub cb_rssActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssActive.CheckedChanged
        writeLineTextFile(fileConfig, 27, sender.checked.ToString.ToLower)
        pnl_rssSeries.Enabled = sender.checked
        ' This converts minutes to milliseconds, so 15 gives 900000. Empty text or minutes that
        ' no timer takes (see validMinutes) keep the current interval.
        If validMinutes(tb_rssUpdateTime.Text) Then frm_main.tmr_rssGetFeed.Interval = 60000 * CInt(tb_rssUpdateTime.Text)
        ' The interval is updated before Enabled is set, so a timer started here runs at the
        ' interval from the text box.
        frm_main.tmr_rssGetFeed.Enabled = sender.checked
    End Sub

    Sub lbl_rssSaveSettings_Click(sender As Object, e As EventArgs) Handles lbl_rssSaveSettings.Click
        ' An empty interval passes this check. A non-empty one that fails validMinutes shows the
        ' interval caption with the value and exits before any config line is written.
        If tb_rssUpdateTime.Text <> "" And Not validMinutes(tb_rssUpdateTime.Text) Then MsgBox(readLineTextFile(langPath, 62) & ": " & tb_rssUpdateTime.Text, MsgBoxStyle.Exclamation) : Exit Sub
        writeLineTextFile(fileConfig, 28, tb_rssUrl.Text)
        writeLineTextFile(fileConfig, 29, tb_rssChannel.Text)
        writeLineTextFile(fileConfig, 30, tb_rssUpdateTime.Text)

        MsgBox(readLineTextFile(langPath, 67))

        ' Minutes that no timer takes were refused above, before anything was written. The timer
        ' is only started here. If the feed is inactive, the new values are saved but the timer is
        ' not touched.
        If ckb_rssActive.Checked And tb_rssUpdateTime.Text <> "" Then
            frm_main.tmr_rssGetFeed.Interval = CInt(tb_rssUpdateTime.Text) * 60000
            frm_main.tmr_rssGetFeed.Enabled = True
        End If
    End Sub
    Private Sub lbl_rssAdvanced_Click(sender As Object, e As EventArgs) Handles lbl_rssAdvanced.Click
        ' Opens the advanced RSS form modally, so the options dialog waits until it closes.
        formRssAdvanced.ShowDialog()
    End Sub

    Private Sub ckb_rssNewsActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssNewsActive.CheckedChanged
        writeLineTextFile(fileConfig, 31, sender.checked.ToString.ToLower)
        pnl_rssNews.Enabled = sender.checked
        ' Works the same way as the series feed at 275: the interval is applied first, then the
        ' news timer follows the checkbox.
        If validMinutes(tb_rssNewsUpdateTime.Text) Then frm_main.tmr_rssGetFeedNews.Interval = 60000 * CInt(tb_rssNewsUpdateTime.Text)
        frm_main.tmr_rssGetFeedNews.Enabled = sender.checked
    End Sub

    Private Sub lbl_rssNewsSaveSetting_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsSaveSetting.Click
        If tb_rssNewsUpdateTime.Text <> "" And Not validMinutes(tb_rssNewsUpdateTime.Text) Then MsgBox(readLineTextFile(langPath, 62) & ": " & tb_rssNewsUpdateTime.Text, MsgBoxStyle.Exclamation) : Exit Sub
        writeLineTextFile(fileConfig, 32, tb_rssNewsUrl.Text)
        writeLineTextFile(fileConfig, 33, tb_rssNewsUpdateTime.Text)

        MsgBox(readLineTextFile(langPath, 67))

        ' Starts the news timer only when the feed is active and an interval is given. For example
        ' "30" gives 1,800,000 ms.
        If ckb_rssNewsActive.Checked And tb_rssNewsUpdateTime.Text <> "" Then
            frm_main.tmr_rssGetFeedNews.Interval = CInt(tb_rssNewsUpdateTime.Text) * 60000
            frm_main.tmr_rssGetFeedNews.Enabled = True
        End If
    End Sub

    Private Sub lbl_rssNewsAdvanced_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsAdvanced.Click
        ' Opens the news feed settings modally.
        formRssNewsConfig.ShowDialog()
    End Sub

    Private Sub bt_colorPicker_Click(sender As Object, e As EventArgs) Handles bt_colorPicker.Click
        ' Show is non-modal, so the color picker stays open alongside this form.
        formColorPicker.Show()
    End Sub

    Private Sub lbl_aboutSO_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lbl_aboutSO.MouseDoubleClick
        ' Only a right-button double-click on the about label opens testd, and it opens
        ' non-modally.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            testd.Show()
        End If
    End Sub
End Class
