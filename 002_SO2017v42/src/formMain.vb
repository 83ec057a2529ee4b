' Drives the main window of the series manager. At load it applies the theme and menu, fills the
' series array, draws the filter panel, then draws the series list on a background worker while a
' wait panel is shown. Most handlers act on the serie chosen through selectedSerieId,
' selectedSeason and selectedEpisode: they fetch it with getSerie or getEpisode, change a field,
' persist it with writeSerieToXml and, for most edits, rebuild the in-memory array with
' loadSeriesArray. Per-serie RSS settings go to numbered entries of that serie's config file.
' Timers refresh the API token and trigger the RSS and RSS news checks.
Imports SO_2017_v4._2.visuals
Imports SO_2017_v4._2.rss
Imports SO_2017_v4._2.fileCommand
Imports SO_2017_v4._2.apiCommand
Imports Newtonsoft.Json.Linq

''' <summary>
''' Handlers that act on a selection do nothing while selectedSerieId is empty; the episode handlers
''' also need selectedSeason and selectedEpisode to be set.
''' </summary>
Public Class formMain

    Public Property updating As Boolean

    ''' <summary>
    ''' Order matters: loadSeriesArray fills the series data before drawFiltersPanel and the list
    ''' worker draw from it.
    ''' </summary>
    Private Sub formMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Load Things
        loadTheme()
        drawTopMenu()

        'Loads the Serie Array
        loadSeriesArray()

        'Draw series Command
        drawFiltersPanel()

        'Show that loads
        Me.panel_wait.Show()

        'Shows the hide Panel
        Me.flp_showHide.Visible = False

        'draw Lateral Menu And Series Section
        bWorker_drawSeriesList.RunWorkerAsync()

        'Sets the config for the rss feed
        If Not readLineTextFile(fileConfig, 30) = "" Then Me.tmr_rssGetFeed.Interval = CInt(readLineTextFile(fileConfig, 30)) * 60000
        ' The feed interval just set is read as minutes, so a stored 15 becomes 15 * 60000 =
        ' 900000 ms; a blank entry leaves the timer's designer interval. Config entry 27 then
        ' switches the feed timer on or off.
        Me.tmr_rssGetFeed.Enabled = CBool(readLineTextFile(fileConfig, 27))
        ' The news timer follows the same pattern: entry 33 holds its minutes and entry 31 its
        ' on/off flag.
        If Not readLineTextFile(fileConfig, 33) = "" Then Me.tmr_rssGetFeedNews.Interval = CInt(readLineTextFile(fileConfig, 33)) * 60000
        Me.tmr_rssGetFeedNews.Enabled = CBool(readLineTextFile(fileConfig, 31))

    End Sub

    'Add Series
    Private Sub button_addSerie_Click(sender As Object, e As EventArgs) Handles button_addSerie.Click
        ' The dialog is modal, so the main form waits until the add dialog closes.
        form_addSeries.ShowDialog()
    End Sub

    'Removes Series
    Private Sub button_removeSerie_Click(sender As Object, e As EventArgs) Handles button_removeSerie.Click
        ' With no serie selected the click does nothing.
        If selectedSerieId <> "" Then
            ' getSerie can return Nothing, which the next check handles before anything is
            ' deleted.
            Dim removeSerie As Serie = getSerie(selectedSerieId)

            ' AndAlso stops the confirmation box from appearing when the serie was not found. The
            ' prompt is language entry 41 followed by the serie name.
            If Not IsNothing(removeSerie) AndAlso MsgBox(readLineTextFile(langPath, 41) + " " + removeSerie.seriesName + "?", vbYesNo) = vbYes Then

                ' The in-memory list is changed only after all deletions succeed, so a failing
                ' delete reaches showError and leaves seriesList as it was.
                Try

                    'Removes serie Banner
                    If System.IO.File.Exists(Application.StartupPath + "\data\series\" + removeSerie.id + "\" + removeSerie.banner.Replace("/", "\")) Then
                        ' The banner is stored with forward slashes, so they are turned into
                        ' backslashes to form the path under data\series\<id>\.
                        My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\data\series\" + removeSerie.id + "\" + removeSerie.banner.Replace("/", "\"))
                    End If

                    'Removes serie Xml
                    If System.IO.File.Exists(Application.StartupPath + "\data\series\" + removeSerie.id + ".xml") Then
                        ' The serie's XML sits beside its folder and is named after the serie id.
                        My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\data\series\" + removeSerie.id + ".xml")
                    End If

                    'Removes serie images and banners
                    If My.Computer.FileSystem.DirectoryExists(Application.StartupPath + "\data\series\" + removeSerie.id + "\") Then
                        ' DeleteAllContents removes the serie folder with everything inside it.
                        My.Computer.FileSystem.DeleteDirectory(Application.StartupPath + "\data\series\" + removeSerie.id + "\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    End If


                    ' The selection is cleared so that no handler keeps acting on the removed
                    ' serie.
                    selectedSerieId = ""
                    selectedSeason = ""
                    selectedEpisode = ""

                    ' The serie is removed from seriesList, and loadSeriesArray then rebuilds the
                    ' array from that list.
                    seriesList.Remove(removeSerie)
                    loadSeriesArray()

                    ' The redraw follows the same sequence as the filter buttons: wait panel
                    ' shown, detail panels hidden, list worker started.
                    Me.panel_wait.Show()
                    Me.flp_rightSide.Hide()

                    'Hide the right side section
                    Me.flp_showHide.Visible = False

                    'draw Lateral Menu And Series Section 
                    bWorker_drawSeriesList.RunWorkerAsync()

                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If
    End Sub

    'Updates Serie Database
    Private Sub bt_updateDb_Click(sender As Object, e As EventArgs) Handles bt_updateDb.Click
        ' The detail panels are hidden while the database is updated.
        Me.flp_showHide.Hide()
        Me.flp_rightSide.Hide()
        Me.panel_wait.Show()
        ' RunWorkerAsync throws on a busy worker, so a second click during an update only hides
        ' the panels again.
        If Not bWorker_updateDatabase.IsBusy Then bWorker_updateDatabase.RunWorkerAsync()
    End Sub

    'Opens Options
    Private Sub button_Options_Click(sender As Object, e As EventArgs) Handles button_Options.Click
        formOptions.ShowDialog()
    End Sub

    'Place program On Top
    Private Sub button_onTop_Click(sender As Object, e As EventArgs) Handles button_onTop.Click
        ' Toggles whether the window stays above other windows.
        If Me.TopMost = False Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    'Expands the right side menu
    Private Sub button_expandRightSide_Click(sender As Object, e As EventArgs) Handles button_expandRightSide.Click

        ' expanded holds the text "true" or "false", and the same text is written to config entry
        ' 25 so the choice persists.
        If expanded = "true" Then
            expanded = "false"
            Me.flp_rightSide.Visible = False
            ' The width moves in steps of 50, then fits the panels as the font scaled them. The
            ' panel is hidden before shrinking and shown only after growing.
            For formWidth As Integer = 927 To 574 Step -50
                ' The shrink passes through 927, 877 and on down to 577, eight widths in all,
                ' before the exact fit below.
                Me.Width = formWidth
            Next
            ' The final width is the left panel's right edge plus the border width (Width minus
            ' ClientSize.Width). For example, a panel edge at 560 and 16 px of border give 576, so
            ' the client area ends at the left panel.
            Me.Width = flp_leftSide.Right + (Me.Width - Me.ClientSize.Width)
            writeLineTextFile(fileConfig, 25, "false")
        Else
            expanded = "true"
            ' The grow passes through 574, 624 and on up to 924.
            For formWidth As Integer = 574 To 927 Step 50
                Me.Width = formWidth
            Next
            ' The form is fitted to the right edge of the rightmost panel, and the right side is
            ' shown only once that width is set.
            Me.Width = flp_backMostRightside.Right + (Me.Width - Me.ClientSize.Width)
            Me.flp_rightSide.Visible = True
            writeLineTextFile(fileConfig, 25, "true")
        End If

    End Sub

#Region "Filter Series Button"

    'Filters Series - All
    Private Sub bt_allSeries_Click(sender As Object, e As EventArgs) Handles bt_allSeries.Click
        ' The filter text and type are captured before the worker starts. The types used here are
        ' "all", "archive" and "toSee". A click while the list is still drawn is left out.
        If bWorker_drawSeriesList.IsBusy Then Exit Sub
        ' The filter text and type are stored before the worker starts, since the worker draws
        ' from them.
        sortText = Me.tb_filter.Text
        sortType = "all"
        Me.panel_wait.Show()
        Me.flp_rightSide.Hide()

        'Hide the right side section
        Me.flp_showHide.Visible = False

        'draw Lateral Menu And Series Section
        bWorker_drawSeriesList.RunWorkerAsync()

    End Sub

    'Filters Series - Archived
    Private Sub bt_archive_Click(sender As Object, e As EventArgs) Handles bt_archive.Click
        ' Same sequence as the "all" filter, with the type "archive".
        If bWorker_drawSeriesList.IsBusy Then Exit Sub
        sortText = Me.tb_filter.Text
        sortType = "archive"
        Me.panel_wait.Show()
        Me.flp_rightSide.Hide()

        'Hide the right side section
        Me.flp_showHide.Visible = False

        'draw Lateral Menu And Series Section 
        bWorker_drawSeriesList.RunWorkerAsync()
    End Sub

    'Filters Series - Not Archived
    Private Sub bt_toSee_Click(sender As Object, e As EventArgs) Handles bt_toSee.Click
        ' Same sequence with the type "toSee".
        If bWorker_drawSeriesList.IsBusy Then Exit Sub
        sortText = Me.tb_filter.Text
        sortType = "toSee"
        Me.panel_wait.Show()
        Me.flp_rightSide.Hide()

        'Hide the right side section
        Me.flp_showHide.Visible = False

        'draw Lateral Menu And Series Section
        bWorker_drawSeriesList.RunWorkerAsync()
    End Sub

#End Region


    Private Sub bt_goBack2_Click(sender As Object, e As EventArgs)
        Me.panel_wait.Show()
        Me.flp_rightSide.Hide()

        'Hide the right side section
        Me.flp_showHide.Visible = False

        'Update database
        bWorker_updateDatabase.RunWorkerAsync()
    End Sub


    ''' <summary>
    ''' Runs on every tab change, but only the tab at index 3 (the RSS page) with a serie selected
    ''' reloads its fields from the stored serie and config.
    ''' </summary>
    Private Sub tab_seriesExpanded_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tab_seriesExpanded.SelectedIndexChanged

        'Sets the fields for the rss page
        If tab_seriesExpanded.SelectedIndex = 3 And selectedSerieId <> "" Then
            Dim selectedSerie As Serie = getSerie(selectedSerieId)
            Dim selectedSerieConfig As serieConfig = getSerieConfig(selectedSerieId)

            'Load's lates values in the serieConfig file

            If selectedSerie.arquived.ToLower = "true" Then
                ' Setting Checked from code raises cb_serieArchived_CheckedChanged when the value
                ' changes, and that handler writes the serie XML and reloads the array.
                Me.ckb_serieArchived.Checked = True
            Else
                Me.ckb_serieArchived.Checked = False
            End If

            ' Setting ckb_followRss raises its CheckedChanged handler when the value changes, and
            ' that handler writes config entry 1 again; the RSS panel is enabled only while
            ' following.
            If selectedSerieConfig.followRss = True Then
                Me.ckb_followRss.Checked = True
                Me.pnl_rssConfig.Enabled = True
            Else
                Me.ckb_followRss.Checked = False
                Me.pnl_rssConfig.Enabled = False
            End If

            If selectedSerieConfig.showRssNotification = True Then
                Me.ckb_showRssNotification.Checked = True
            Else
                Me.ckb_showRssNotification.Checked = False
            End If

            Me.tb_elementToMatch.Text = selectedSerieConfig.elementToMatch
            Me.tb_keywordsRss.Text = selectedSerieConfig.RssKeywords
            Me.tb_notKeywordsRss.Text = selectedSerieConfig.RssNotKeywords


            ' The box is cleared and rebuilt, so reopening the tab does not duplicate the entries.
            Me.rtb_elementsAndCommands.Clear()
            For Each elementAndCommand As elementsAndCommands In selectedSerieConfig.elementsAndCommands
                ' Each pair becomes one line of the form [id;download>cmd;run>cmd], and a part is
                ' left out when its command is Nothing. An element "e1" with download "d" and no
                ' run gives "[e1;download>d]".
                Me.rtb_elementsAndCommands.Text += "[" + elementAndCommand.elementId + IIf(Not IsNothing(elementAndCommand.commandDownload), ";download>" + elementAndCommand.commandDownload, "") + IIf(Not IsNothing(elementAndCommand.commandRun), ";run>" + elementAndCommand.commandRun, "") + "]" + vbCrLf
            Next

            If selectedSerieConfig.elementWithAttribute = True Then
                Me.ckb_attributesRss.Checked = True
            Else
                Me.ckb_attributesRss.Checked = False
            End If

            Me.tb_attributeToMatch.Text = selectedSerieConfig.elementWithAttributeToMatch

            Me.rtb_attributesAndCommands.Clear()
            ' Attribute pairs use the same bracketed line format as the element pairs.
            For Each attributeAndCommand As attributesAndCommands In selectedSerieConfig.attributesAndCommands
                Me.rtb_attributesAndCommands.Text += "[" + attributeAndCommand.attributeId + IIf(Not IsNothing(attributeAndCommand.commandDownload), ";download>" + attributeAndCommand.commandDownload, "") + IIf(Not IsNothing(attributeAndCommand.commandRun), ";run>" + attributeAndCommand.commandRun, "") + "]" + vbCrLf
            Next

            Me.tb_rssNameSpace.Text = selectedSerieConfig.RssNameSpace
            Me.tb_rssNameSpaceLink.Text = selectedSerieConfig.RssNameSpaceLink

        End If

    End Sub

#Region "Serie Config"

    'Edits and Open link1
    Private Sub bt_editLink1_Click(sender As Object, e As EventArgs) Handles bt_editLink1.Click

        ' With no serie selected the click does nothing.
        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim editSerie As Serie = getSerie(selectedSerieId)

            'Gets InputBox value
            Dim link1 As String = InputBox(readLineTextFile(Application.StartupPath + "\data\lang\" + readLineTextFile(Application.StartupPath + "\data\SO2017.cfg", 1) + ".txt", 33), "Link1", editSerie.userLink1)

            ' InputBox returns "" on cancel. An empty answer with no stored link shows an error;
            ' an empty answer with a stored link leaves the link unchanged because neither branch
            ' runs. The prompt is language entry 33, from the language file named by config entry
            ' 1.
            If link1 = "" And editSerie.userLink1 = "" Then
                showError("999", "Please insert a valid link!")
                Exit Sub
            ElseIf link1 <> "" Then
                Dim propertyWasWritten As Boolean = False

                If link1.Contains("https://") = True Then
                    propertyWasWritten = True
                    editSerie.userLink1 = link1
                ElseIf link1.Contains("http") = True And propertyWasWritten = False Then
                    editSerie.userLink1 = link1
                Else
                    editSerie.userLink1 = "http://" + link1
                End If

                'Writes Back to File
                writeSerieToXml(editSerie)
            End If

        End If

    End Sub

    'Edits and Open link2
    Private Sub bt_editLink2_Click(sender As Object, e As EventArgs) Handles bt_editLink2.Click

        ' Same flow as the Link1 editor, applied to userLink2.
        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim editSerie As Serie = getSerie(selectedSerieId)

            'Gets InputBox value
            Dim link2 As String = InputBox(readLineTextFile(Application.StartupPath + "\data\lang\" + readLineTextFile(Application.StartupPath + "\data\SO2017.cfg", 1) + ".txt", 33), "Link2", editSerie.userLink2)

            ' Cancel or empty input behaves as for Link1: an error only when no link is stored
            ' yet.
            If link2 = "" And editSerie.userLink2 = "" Then
                showError("999", "Please insert a valid link!")
                Exit Sub
            ElseIf link2 <> "" Then
                Dim propertyWasWritten As Boolean = False

                If link2.Contains("https://") = True Then
                    propertyWasWritten = True
                    editSerie.userLink2 = link2
                ElseIf link2.Contains("http") = True And propertyWasWritten = False Then
                    editSerie.userLink2 = link2
                Else
                    editSerie.userLink2 = "http://" + link2
                End If

                'Writes Back to File
                writeSerieToXml(editSerie)
            End If

        End If

    End Sub

    'Opens link1
    Private Sub bt_link1_Click(sender As Object, e As EventArgs) Handles bt_link1.Click

        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim browseToSerie As Serie = getSerie(selectedSerieId)

            ' An empty link shows an error. Otherwise Process.Start hands the URL to the system's
            ' default handler.
            If browseToSerie.userLink1 <> "" Then
                Try
                    Process.Start(browseToSerie.userLink1)
                Catch ex As Exception
                    showError("999", "Couldn't start browser!")
                End Try
            Else
                showError("999", "Link not valid!")
            End If

        End If

    End Sub

    'Opens link2
    Private Sub bt_link2_Click(sender As Object, e As EventArgs) Handles bt_link2.Click

        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim browseToSerie As Serie = getSerie(selectedSerieId)

            ' Same check as Link1, for userLink2.
            If browseToSerie.userLink2 <> "" Then
                Try
                    Process.Start(browseToSerie.userLink2)
                Catch ex As Exception
                    showError("999", "Couldn't start browser!")
                End Try

            Else
                showError("999", "Link not valid!")
            End If

        End If

    End Sub

    'Edit Serie Path
    Private Sub bt_editSeriePath_Click(sender As Object, e As EventArgs) Handles bt_editSeriePath.Click

        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim selectedSerie As Serie = getSerie(selectedSerieId)

            'Opens select Folder Dialog
            Dim folderDialog As FolderBrowserDialog = New FolderBrowserDialog
            ' The path changes only when the dialog returns OK; cancel leaves it as it was.
            If folderDialog.ShowDialog() = DialogResult.OK Then

                'Writes back to file
                selectedSerie.seriesPath = folderDialog.SelectedPath
                ' Saving and then reloading the array makes later getSerie calls see the new path.
                writeSerieToXml(selectedSerie)

                'Loads the Serie Array
                loadSeriesArray()

            End If

        End If
    End Sub

    'opens serie path
    Private Sub bt_openSeriePath_Click(sender As Object, e As EventArgs) Handles bt_openSeriePath.Click

        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim selectedSerie As Serie = getSerie(selectedSerieId)

            'Opens serie folder
            If selectedSerie.seriesPath <> "" Then
                Try
                    ' Process.Start on a folder path opens it in the shell; an empty path is
                    ' skipped silently.
                    Process.Start(selectedSerie.seriesPath)
                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If
    End Sub

    'Opens serie imdb page
    Private Sub bt_serieImdb_Click(sender As Object, e As EventArgs) Handles bt_serieImdb.Click
        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim browseToSerie As Serie = getSerie(selectedSerieId)

            ' An empty imdbId does nothing, with no message.
            If browseToSerie.imdbId <> "" Then
                Try
                    Process.Start("http://imdb.com/title/" + browseToSerie.imdbId)
                Catch ex As Exception
                    showError("999", "Couldn't start browser!")
                End Try
            End If
        End If
    End Sub

    'Change Archived Serie
    Private Sub cb_serieArchived_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_serieArchived.CheckedChanged
        ' The handler also fires when the RSS tab sets Checked from stored data, in which case the
        ' value written matches the one just read.
        If selectedSerieId <> "" Then

            'Create a serie, if exists, populated with the choosedSerie From Db
            Dim editSerie As Serie = getSerie(selectedSerieId)

            'Gets Value of checkBox
            If sender.checked = True Then
                ' The lower-case text matches the case-insensitive comparison used when the tab is
                ' loaded.
                editSerie.arquived = "true"
            Else
                editSerie.arquived = "false"
            End If

            writeSerieToXml(editSerie)
            loadSeriesArray()

        End If

    End Sub

    'Serie Follow RSS
    Private Sub ckb_followRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_followRss.CheckedChanged
        If selectedSerieId <> "" Then

            'Create a serieConfig, if exists, populated with the choosed Serie Config From Db
            Dim editSerieConfig As serieConfig = getSerieConfig(selectedSerieId)

            'Gets Value of checkBox
            If sender.checked = True Then
                ' Entry 1 of the serie config file holds the follow flag, and the RSS settings
                ' panel is enabled only while it is true.
                writeLineTextFile(editSerieConfig.serieConfigFile, 1, "true")
                Me.pnl_rssConfig.Enabled = True
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 1, "false")
                Me.pnl_rssConfig.Enabled = False
            End If

        End If

    End Sub

    'Serie Show Notification
    Private Sub ckb_showRssNotification_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_showRssNotification.CheckedChanged
        If selectedSerieId <> "" Then

            'Create a serieConfig, if exists, populated with the choosed Serie Config From Db
            Dim editSerieConfig As serieConfig = getSerieConfig(selectedSerieId)

            'Gets Value of checkBox
            If sender.checked = True Then
                ' Entry 2 holds the notification flag, written at once on each change.
                writeLineTextFile(editSerieConfig.serieConfigFile, 2, "true")
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 2, "false")
            End If

        End If
    End Sub

    'Serie Attribute
    Private Sub ckb_attributesRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attributesRss.CheckedChanged
        If selectedSerieId <> "" Then

            'Create a serieConfig, if exists, populated with the choosed Serie Config From Db
            Dim editSerieConfig As serieConfig = getSerieConfig(selectedSerieId)

            'Gets Value of checkBox
            If sender.checked = True Then
                ' Entry 7 holds the attribute-matching flag.
                writeLineTextFile(editSerieConfig.serieConfigFile, 7, "true")
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 7, "false")
            End If

        End If

    End Sub


    ''' <summary>
    ''' Saves the text fields to fixed entries of the serie config file: 3 to 6 and 8 to 11. The
    ''' flags in entries 1, 2 and 7 are written by their checkboxes as soon as they change.
    ''' </summary>
    Private Sub lbl_SaveSerieRSS_Click(sender As Object, e As EventArgs) Handles lbl_SaveSerieRSS.Click
        If selectedSerieId <> "" Then

            'Create a serieConfig, if exists, populated with the choosed Serie Config From Db
            Dim editSerieConfig As serieConfig = getSerieConfig(selectedSerieId)

            'Gets values from txtboxes and witres to file
            If Not IsNothing(tb_elementToMatch.Text) Then
                writeLineTextFile(editSerieConfig.serieConfigFile, 3, tb_elementToMatch.Text)
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 3, "")
            End If

            If Not IsNothing(tb_keywordsRss.Text) Then
                writeLineTextFile(editSerieConfig.serieConfigFile, 4, tb_keywordsRss.Text)
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 4, "")
            End If

            If Not IsNothing(tb_notKeywordsRss.Text) Then
                writeLineTextFile(editSerieConfig.serieConfigFile, 5, tb_notKeywordsRss.Text)
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 5, "")
            End If

            If Not IsNothing(rtb_elementsAndCommands.Text) Then
                ' Removing the line feeds joins the bracketed groups into one line, so the whole
                ' list fits in a single config entry while the brackets still keep the groups
                ' apart.
                writeLineTextFile(editSerieConfig.serieConfigFile, 6, rtb_elementsAndCommands.Text.Replace(vbLf, ""))
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 6, "")
            End If

            If Not IsNothing(tb_attributeToMatch.Text) Then
                writeLineTextFile(editSerieConfig.serieConfigFile, 8, tb_attributeToMatch.Text)
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 8, "")
            End If

            If Not IsNothing(rtb_attributesAndCommands.Text) Then
                ' The attribute list is joined into one line in the same way as the element list.
                writeLineTextFile(editSerieConfig.serieConfigFile, 9, rtb_attributesAndCommands.Text.Replace(vbLf, ""))
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 9, "")
            End If

            If Not IsNothing(tb_rssNameSpace.Text) Then
                writeLineTextFile(editSerieConfig.serieConfigFile, 10, tb_rssNameSpace.Text)
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 10, "")
            End If

            If Not IsNothing(tb_rssNameSpaceLink.Text) Then
                writeLineTextFile(editSerieConfig.serieConfigFile, 11, tb_rssNameSpaceLink.Text)
            Else
                writeLineTextFile(editSerieConfig.serieConfigFile, 11, "")
            End If

            'Show a simple messagebox with a predefined complitionText
            MsgBox(readLineTextFile(langPath, 67))
        End If
    End Sub

#End Region

#Region "Serie Details Section"

    ''' <summary>
    ''' One hover handler serves every listed control. sender is late-bound, so any control with a
    ''' BackColor works.
    ''' </summary>
    Public Sub serieDetailsLabels_MouseHover(sender As Object, e As EventArgs) Handles rtb_serieComments.MouseHover, rtb_serieDetails.MouseHover, bt_serieImdb.MouseHover, bt_serieSubtitle.MouseHover, bt_editSeriePath.MouseHover, bt_openSeriePath.MouseHover, bt_editLink1.MouseHover, bt_link1.MouseHover, bt_editLink2.MouseHover, bt_link2.MouseHover, rtb_episodeDetails.MouseHover, rtb_episodeComments.MouseHover, bt_openEpisodePath.MouseHover, bt_editEpisodePath.MouseHover, bt_episodeImdb.MouseHover, rtb_elementsAndCommands.MouseHover, rtb_attributesAndCommands.MouseHover, tb_attributeToMatch.MouseHover, tb_notKeywordsRss.MouseHover, tb_keywordsRss.MouseHover, tb_elementToMatch.MouseHover, lbl_SaveSerieRSS.MouseHover, rtb_rss.MouseHover, lbl_checkRssNewsNow.MouseHover, lbl_checkRssNow.MouseHover, tb_rssNameSpaceLink.MouseHover, tb_rssNameSpace.MouseHover
        sender.BackColor = tab_button_OnHoverColor
    End Sub

    Public Sub serieDetailsLabels_MouseLeave(sender As Object, e As EventArgs) Handles rtb_serieComments.MouseLeave, rtb_serieDetails.MouseLeave, bt_serieImdb.MouseLeave, bt_serieSubtitle.MouseLeave, bt_editSeriePath.MouseLeave, bt_openSeriePath.MouseLeave, bt_editLink1.MouseLeave, bt_link1.MouseLeave, bt_editLink2.MouseLeave, bt_link2.MouseLeave, rtb_episodeDetails.MouseLeave, rtb_episodeComments.MouseLeave, bt_openEpisodePath.MouseLeave, bt_editEpisodePath.MouseLeave, bt_episodeImdb.MouseLeave, rtb_elementsAndCommands.MouseLeave, rtb_attributesAndCommands.MouseLeave, tb_attributeToMatch.MouseLeave, tb_notKeywordsRss.MouseLeave, tb_keywordsRss.MouseLeave, tb_elementToMatch.MouseLeave, lbl_SaveSerieRSS.MouseLeave, rtb_rss.MouseLeave, lbl_checkRssNewsNow.MouseLeave, lbl_checkRssNow.MouseLeave, tb_rssNameSpaceLink.MouseLeave, tb_rssNameSpace.MouseLeave
        ' Leaving a control restores its colour and also acts as the save point for the two
        ' comment boxes.
        sender.BackColor = tab_button_NormalColor

        'Updates On Exit    
        If TypeOf sender Is RichTextBox Then

            ' Leaving the serie comments box writes its text to the serie XML and reloads the
            ' array.
            If sender.name = "rtb_serieComments" And selectedSerieId <> "" Then
                Dim editSerie As Serie = getSerie(selectedSerieId)
                editSerie.comments = rtb_serieComments.Text
                writeSerieToXml(editSerie)
                loadSeriesArray()
            ElseIf sender.name = "rtb_episodeComments" And selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then

                ' Episode comments need the full selection of serie, season and episode.
                Dim editSerie As Serie = getSerie(selectedSerieId)
                Dim editEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)

                ' The edit is applied to the episode inside editSerie, matched by id, because that
                ' is the object writeSerieToXml persists.
                For Each episodeXml As Episode In editSerie.episodes
                    If editEpisode.id = episodeXml.id Then
                        episodeXml.comments = rtb_episodeComments.Text
                        writeSerieToXml(editSerie)
                        loadSeriesArray()
                    End If
                Next

            End If

        End If

    End Sub

    'Opens episode imdb
    Private Sub bt_episodeImdb_Click(sender As Object, e As EventArgs) Handles bt_episodeImdb.Click
        ' Needs the full selection, and getEpisode can still return Nothing, which is checked
        ' next.
        If selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then

            'Create a episode, if exists, populated with the choosed Episode From Db
            Dim browseToEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)

            If Not IsNothing(browseToEpisode) Then
                If browseToEpisode.imdbId <> "" Then
                    Try
                        Process.Start("http://imdb.com/title/" + browseToEpisode.imdbId)
                    Catch ex As Exception
                        showError("999", "Couldn't start browser!")
                    End Try
                End If
            End If

        End If
    End Sub

    'Edit Episode Path
    Private Sub bt_editEpisodePath_Click(sender As Object, e As EventArgs) Handles bt_editEpisodePath.Click

        If selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then

            'Create a episode, if exists, populated with the choosed Episode From Db
            Dim pathEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)

            'Opens select Folder Dialog
            Dim folderDialog As FolderBrowserDialog = New FolderBrowserDialog
            ' Only OK changes the episode path.
            If folderDialog.ShowDialog() = DialogResult.OK Then

                'Writes back to file
                pathEpisode.filePath = folderDialog.SelectedPath

                'Create a serie, if exists, populated with the choosedSerie From Db
                Dim episodeSerie As Serie = getSerie(selectedSerieId)

                'Writes back to file
                For Each episodeXml As Episode In episodeSerie.episodes
                    ' The path is copied to the matching episode within the serie object, since
                    ' the serie is what gets written to XML.
                    If pathEpisode.id = episodeXml.id Then
                        episodeXml.filePath = pathEpisode.filePath
                        writeSerieToXml(episodeSerie)
                        loadSeriesArray()
                    End If
                Next

            End If

        End If

    End Sub

    'opens episode path
    Private Sub bt_openEpisodePath_Click(sender As Object, e As EventArgs) Handles bt_openEpisodePath.Click
        If selectedSerieId <> "" And selectedEpisode <> "" And selectedSeason <> "" Then

            'Create a episode, if exists, populated with the choosed Episode From Db
            Dim pathEpisode As Episode = getEpisode(selectedSerieId, selectedSeason, selectedEpisode)

            'Opens serie folder
            If pathEpisode.filePath <> "" Then
                Try
                    ' Opens the episode folder in the shell; an empty path is skipped.
                    Process.Start(pathEpisode.filePath)
                Catch ex As Exception
                    showError("999", ex)
                End Try
            End If
        End If
    End Sub

#End Region

#Region "Timers"

    'Token timer
    Private Sub tmr_refreshToken_Tick(sender As Object, e As EventArgs) Handles tmr_refreshToken.Tick
        ' Each tick replaces apiToken with the value returned by refreshToken.
        apiToken = refreshToken()
    End Sub

    'RSS Refresh
    Private Sub tmr_rssGetFeed_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetFeed.Tick
        ' Runs the same check as the manual "check RSS now" label.
        checkRSSFeed()
    End Sub

    'RSS News Refresh
    Private Sub tmr_rssGetFeedNews_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetFeedNews.Tick

        checkRSSFeedNews()

        ' Config entry 34 decides whether the news reader window opens after each check.
        If CBool(readLineTextFile(fileConfig, 34)) Then
            rssNewsReader.Show()
        End If
    End Sub

#End Region

#Region "RSS Manual Refresh"

    Private Sub lbl_checkRssNewsNow_Click(sender As Object, e As EventArgs) Handles lbl_checkRssNewsNow.Click

        ' The manual check behaves like the timer tick, including the entry-34 rule for opening
        ' the reader.
        checkRSSFeedNews()

        If CBool(readLineTextFile(fileConfig, 34)) Then
            rssNewsReader.Show()
        End If
    End Sub

    Private Sub lbl_checkRssNow_Click(sender As Object, e As EventArgs) Handles lbl_checkRssNow.Click
        ' Runs the same feed check as tmr_rssGetFeed, on demand.
        checkRSSFeed()
    End Sub

#End Region

End Class
