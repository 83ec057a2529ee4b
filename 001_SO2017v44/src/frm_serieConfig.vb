Public Class frm_serieConfig

    Private Sub frm_serieConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = theme_middleView_backColor
        Me.ForeColor = theme_middleView_bt_textColor
        Me.Text = readLineTextFile(langPath, 87)

        'Menu Buttons Color
        For Each item As Object In Controls

            ' The item is typed As Object, so these property sets are late bound. Only direct
            ' children of the form are visited, not controls nested inside panels.
            item.backColor = theme_middleView_bt_backColor
            item.ForeColor = theme_middleView_bt_textColor

        Next

        Dim serie As Serie = getSerie(selectedSerieId)
        Dim serieconfig As serieConfig = getSerieConfig(selectedSerieId)

        'Load Values

        'Serie Archived
        If serie.arquived.ToLower = "true" Then
            ' Setting Checked here raises ckb_serieArchived_CheckedChanged when the value changes,
            ' which writes the same value straight back to the series record.
            ckb_serieArchived.Checked = True
        Else
            ckb_serieArchived.Checked = False
        End If

        'Serie Follow Rss
        If serieconfig.followRss = True Then
            ckb_followRss.Checked = True
            ' The RSS panel is enabled only while following is on, matching what
            ' ckb_followRss_CheckedChanged does later.
            pnl_rssConfig.Enabled = True
        Else
            ckb_followRss.Checked = False
            pnl_rssConfig.Enabled = False
        End If

        'Serie Show Notification
        If serieconfig.showRssNotification = True Then
            ckb_showRssNotification.Checked = True
        Else
            ckb_showRssNotification.Checked = False
        End If

        'Element to match
        tb_elementToMatch.Text = serieconfig.elementToMatch

        'Keywords
        tb_keywordsRss.Text = serieconfig.RssKeywords

        'Not Keywords
        tb_notKeywordsRss.Text = serieconfig.RssNotKeywords

        'Elements and commands
        rtb_elementsAndCommands.Text = ""
        For Each item In serieconfig.elementsAndCommands
            ' Each pair becomes one bracketed entry per line, and a part is left out when its
            ' command is Nothing. For example, element "e1" with download command "dl" and no run
            ' command gives "[e1;download>dl]".
            rtb_elementsAndCommands.Text += "[" + item.elementId + IIf(Not IsNothing(item.commandDownload),
                                            ";download>" + item.commandDownload, "") + IIf(Not IsNothing(item.commandRun),
                                            ";run>" + item.commandRun, "") + "]" + vbNewLine
        Next

        'Element with attribute
        If serieconfig.elementWithAttribute = True Then
            ckb_attributesRss.Checked = True
        Else
            ckb_attributesRss.Checked = False
        End If

        'Element with attribute to match
        tb_attributeToMatch.Text = serieconfig.elementWithAttributeToMatch

        rtb_attributesAndCommands.Text = ""
        For Each item In serieconfig.attributesAndCommands
            ' Same bracketed format as the elements list, keyed by attributeId.
            rtb_attributesAndCommands.Text += "[" + item.attributeId + IIf(Not IsNothing(item.commandDownload),
                                            ";download>" + item.commandDownload, "") + IIf(Not IsNothing(item.commandRun),
                                            ";run>" + item.commandRun, "") + "]" + vbNewLine
        Next

        'serie rss Namespace
        tb_rssNameSpace.Text = serieconfig.RssNameSpace

        'serie rss Namespace Link
        tb_rssNameSpaceLink.Text = serieconfig.RssNameSpaceLink

        'comments
        rtb_serieComments.Clear()
        rtb_serieComments.Text = serie.comments

        'Labels
        ckb_serieArchived.Text = readLineTextFile(langPath, 5)
        ckb_followRss.Text = readLineTextFile(langPath, 50)
        ckb_showRssNotification.Text = readLineTextFile(langPath, 51)
        lbl_elementToMatch.Text = readLineTextFile(langPath, 52)
        lbl_rssKeywords.Text = readLineTextFile(langPath, 53)
        lbl_rssNotKeywords.Text = readLineTextFile(langPath, 54)
        lbl_rssNameSpace.Text = readLineTextFile(langPath, 55)
        lbl_elementsAndCommands.Text = readLineTextFile(langPath, 56)
        ckb_attributesRss.Text = readLineTextFile(langPath, 57)
        lbl_attributesAndCommands.Text = readLineTextFile(langPath, 58)
        lbl_SaveSerieRSS.Text = readLineTextFile(langPath, 59)

        lbl_editSeriePath.Text = readLineTextFile(langPath, 21)
        lbl_editLink1.Text = readLineTextFile(langPath, 19) & " 1"
        lbl_editLink2.Text = readLineTextFile(langPath, 19) & " 2"
        lbl_serieComments.Text = readLineTextFile(langPath, 101) & ":"
        lbl_saveComments.Text = readLineTextFile(langPath, 59)

    End Sub

    ''' <summary>
    ''' Writes every RSS text field in one pass. The three flags are not written here because their
    ''' checkbox handlers save them as soon as they change.
    ''' </summary>
    Private Sub lbl_SaveSerieRSS_Click(sender As Object, e As EventArgs) Handles lbl_SaveSerieRSS.Click
        Dim serieconfig As serieConfig = getSerieConfig(selectedSerieId)

        If Not IsNothing(tb_elementToMatch.Text) Then
            writeLineTextFile(serieconfig.serieConfigFile, 3, tb_elementToMatch.Text)
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 3, "")
        End If

        If Not IsNothing(tb_keywordsRss.Text) Then
            writeLineTextFile(serieconfig.serieConfigFile, 4, tb_keywordsRss.Text)
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 4, "")
        End If

        If Not IsNothing(tb_notKeywordsRss.Text) Then
            writeLineTextFile(serieconfig.serieConfigFile, 5, tb_notKeywordsRss.Text)
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 5, "")
        End If

        If Not IsNothing(rtb_elementsAndCommands.Text) Then
            ' The rich text box separates lines with a line feed, so removing it joins the entries
            ' into one config line. For example, "[a;run>x]" + LF + "[b]" + LF becomes
            ' "[a;run>x][b]". The load code can rebuild the lines because each entry is closed by
            ' "]".
            writeLineTextFile(serieconfig.serieConfigFile, 6, rtb_elementsAndCommands.Text.Replace(vbLf, ""))
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 6, "")
        End If

        If Not IsNothing(tb_attributeToMatch.Text) Then
            writeLineTextFile(serieconfig.serieConfigFile, 8, tb_attributeToMatch.Text)
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 8, "")
        End If

        If Not IsNothing(rtb_attributesAndCommands.Text) Then

            writeLineTextFile(serieconfig.serieConfigFile, 9, rtb_attributesAndCommands.Text.Replace(vbLf, ""))
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 9, "")
        End If

        If Not IsNothing(tb_rssNameSpace.Text) Then
            writeLineTextFile(serieconfig.serieConfigFile, 10, tb_rssNameSpace.Text)
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 10, "")
        End If

        If Not IsNothing(tb_rssNameSpaceLink.Text) Then
            writeLineTextFile(serieconfig.serieConfigFile, 11, tb_rssNameSpaceLink.Text)
        Else
            writeLineTextFile(serieconfig.serieConfigFile, 11, "")
        End If

        ' Confirmation is shown only after all eight lines have been written.
        MsgBox(readLineTextFile(langPath, 67))

    End Sub

    ''' <summary>
    ''' One shared hover effect is given to all five clickable labels by passing them to
    ''' lb_MouseHover.
    ''' </summary>
    Private Sub lbl_SaveSerieRSS_MouseHover(sender As Object, e As EventArgs) Handles lbl_saveComments.MouseHover, lbl_SaveSerieRSS.MouseHover, lbl_editSeriePath.MouseHover, lbl_editLink2.MouseHover, lbl_editLink1.MouseHover
        lb_MouseHover(sender, e)
    End Sub

    Private Sub lbl_SaveSerieRSS_MouseLeave(sender As Object, e As EventArgs) Handles lbl_saveComments.MouseLeave, lbl_SaveSerieRSS.MouseLeave, lbl_editSeriePath.MouseLeave, lbl_editLink2.MouseLeave, lbl_editLink1.MouseLeave
        lb_MouseLeave(sender, e)
    End Sub

    Private Sub ckb_serieArchived_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_serieArchived.CheckedChanged
        ' The zero check stops the write when no series is selected.
        If selectedSerieId <> 0 Then
            Dim serie As Serie = getSerie(selectedSerieId)

            If sender.checked = True Then
                ' Stored as the lowercase text the load code compares against.
                serie.arquived = "true"
            Else
                serie.arquived = "false"
            End If

            writeSerieToXml(serie)

            ' The record is written before loadSeriesArray runs, so the reload comes after the
            ' change is stored.
            loadSeriesArray()
        End If

    End Sub

    Private Sub ckb_followRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_followRss.CheckedChanged
        If selectedSerieId <> 0 Then
            Dim serieconfig As serieConfig = getSerieConfig(selectedSerieId)

            If sender.checked = True Then
                writeLineTextFile(serieconfig.serieConfigFile, 1, "true")
                pnl_rssConfig.Enabled = True
            Else
                writeLineTextFile(serieconfig.serieConfigFile, 1, "false")
                pnl_rssConfig.Enabled = False
            End If
        End If
    End Sub

    Private Sub ckb_showRssNotification_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_showRssNotification.CheckedChanged
        If selectedSerieId <> 0 Then
            Dim serieconfig As serieConfig = getSerieConfig(selectedSerieId)
            If sender.checked = True Then
                writeLineTextFile(serieconfig.serieConfigFile, 2, "true")
            Else
                writeLineTextFile(serieconfig.serieConfigFile, 2, "false")
            End If
        End If

    End Sub

    Private Sub ckb_attributesRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attributesRss.CheckedChanged
        If selectedSerieId <> 0 Then
            writeLineTextFile(getSerieConfig(selectedSerieId).serieConfigFile, 7, sender.checked.ToString.ToLower)
        End If
    End Sub

    Private Sub lbl_editSeriePath_Click(sender As Object, e As EventArgs) Handles lbl_editSeriePath.Click
        If selectedSerieId <> "" Then
            Dim serie As Serie = getSerie(selectedSerieId)

            Dim fd As New FolderBrowserDialog
            ' Nothing changes if the dialog is cancelled.
            If fd.ShowDialog() = DialogResult.OK Then
                serie.seriesPath = fd.SelectedPath
                writeSerieToXml(serie)
                loadSeriesArray()
            End If
        End If
    End Sub

    Private Sub lbl_editLink1_Click(sender As Object, e As EventArgs) Handles lbl_editLink1.Click
        If selectedSerieId <> "" Then
            Dim serie As Serie = getSerie(selectedSerieId)

            Dim tempURL As String = InputBox(readLineTextFile(Application.StartupPath + "\data\lang\" & readLineTextFile(Application.StartupPath + "\data\SO2017.cfg", 1) & ".txt", 33), "Link1", serie.userLink1)

            ' InputBox returns an empty string on cancel or empty input. This is an error only
            ' when no link is stored yet. With a link already stored, the empty result leaves it
            ' unchanged and nothing is written.
            If tempURL = "" And serie.userLink1 = "" Then
                showError("999", "Please insert a valid link!")
                Exit Sub
            End If

            If tempURL <> "" Then

                Dim err As Boolean = False

                If tempURL.Contains("https://") Then
                    err = True
                    serie.userLink1 = tempURL
                ElseIf tempURL.Contains("http") And Not err Then
                    serie.userLink1 = tempURL
                Else
                    serie.userLink1 = "http://" & tempURL
                End If

                writeSerieToXml(serie)
                loadSeriesArray()
            End If
        End If
    End Sub

    Private Sub lbl_editLink2_Click(sender As Object, e As EventArgs) Handles lbl_editLink2.Click
        If selectedSerieId <> "" Then
            Dim serie As Serie = getSerie(selectedSerieId)

            ' Same prompt lookup as Link1, titled "Link2".
            Dim tempURL As String = InputBox(readLineTextFile(Application.StartupPath + "\data\lang\" & readLineTextFile(Application.StartupPath + "\data\SO2017.cfg", 1) & ".txt", 33), "Link2", serie.userLink2)

            If tempURL = "" And serie.userLink2 = "" Then
                showError("999", "Please insert a valid link!")
                Exit Sub
            End If

            If tempURL <> "" Then

                Dim err As Boolean = False

                ' Same prefix rule as Link1, applied to userLink2.
                If tempURL.Contains("https://") Then
                    err = True
                    serie.userLink2 = tempURL
                ElseIf tempURL.Contains("http") And Not err Then
                    serie.userLink2 = tempURL
                Else
                    serie.userLink2 = "http://" & tempURL
                End If

                ' Unlike the Link1 handler, this one writes the record without calling
                ' loadSeriesArray afterwards.
                writeSerieToXml(serie)
            End If
        End If
    End Sub

    Private Sub lbl_saveComments_Click(sender As Object, e As EventArgs) Handles lbl_saveComments.Click

        ' This handler does not check selectedSerieId. It replaces the stored comments with
        ' whatever text is in the box, including empty text.
        Dim serie As Serie = getSerie(selectedSerieId)
        serie.comments = rtb_serieComments.Text
        writeSerieToXml(serie)
        loadSeriesArray()

        MsgBox(readLineTextFile(langPath, 67))
    End Sub

End Class
