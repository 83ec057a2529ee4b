''' <summary>
''' Copies one set of RSS matching settings from this form's controls into the config file of every
''' series, and offers an auto-fill that resets the controls to defaults. The save handler walks
''' fileCommand.seriesList and writes values at fixed line positions 1 to 11 of each series file
''' through fileCommand.writeLineTextFile. rssUpdatingAll stays True while that bulk save runs.
''' Auto-fill only changes the controls plus two lines of the main config, so the series files
''' change only when the save button is pressed afterwards. Titles and messages come from numbered
''' lines of the language file.
''' </summary>
Public Class formRssAdvanced
    ''' <summary>
    ''' Set True at the start of the save loop and back to False only after the confirmation message
    ''' box closes.
    ''' </summary>
    Public Property rssUpdatingAll As Boolean = False

    Private Sub lbl_SaveSerieRSS_Click(sender As Object, e As EventArgs) Handles Button2.Click
        rssUpdatingAll = True
        For Each serie In fileCommand.seriesList
            Try
                Dim configFile As serieConfig = fileCommand.getSerieConfig(serie.id)

                'RSS elements
                fileCommand.writeLineTextFile(configFile.serieConfigFile, 1, ckb_showRssNotification.Checked.ToString)
                fileCommand.writeLineTextFile(configFile.serieConfigFile, 2, ckb_showRssNotification.Checked.ToString)
                If Not IsNothing(tb_elementToMatch.Text) Then fileCommand.writeLineTextFile(configFile.serieConfigFile, 3, tb_elementToMatch.Text) Else fileCommand.writeLineTextFile(configFile.serieConfigFile, 3, "")
                If Not IsNothing(tb_keywordsRss.Text) Then
                    ' The $serieName placeholder is replaced per series by the words of its name,
                    ' each followed by ";". For example, "Show Name (2017)" splits into Show, Name
                    ' and (2017). Because the name contains "(", the last word is dropped, giving
                    ' "Show;Name;". Empty pieces from repeated spaces are skipped.
                    If tb_keywordsRss.Text.Contains("$serieName") Then
                        Dim keywords As List(Of String) = serie.seriesName.Split(" ").ToList
                        If serie.seriesName.Contains("(") Then keywords.RemoveAt(keywords.Count - 1)
                        Dim keywordsLine As String = ""
                        For Each _key In keywords
                            If _key <> "" Then keywordsLine = keywordsLine & _key & ";"
                        Next
                        fileCommand.writeLineTextFile(configFile.serieConfigFile, 4, keywordsLine)
                    Else
                        fileCommand.writeLineTextFile(configFile.serieConfigFile, 4, tb_keywordsRss.Text)
                    End If
                Else : fileCommand.writeLineTextFile(configFile.serieConfigFile, 4, "")
                End If
                If Not IsNothing(tb_notKeywordsRss.Text) Then fileCommand.writeLineTextFile(configFile.serieConfigFile, 5, tb_notKeywordsRss.Text) Else fileCommand.writeLineTextFile(configFile.serieConfigFile, 5, "")
                If Not IsNothing(rtb_elementsAndCommands.Text) Then fileCommand.writeLineTextFile(configFile.serieConfigFile, 6, rtb_elementsAndCommands.Text.Replace(vbLf, "")) Else fileCommand.writeLineTextFile(configFile.serieConfigFile, 6, "")

                'RSS attributes
                fileCommand.writeLineTextFile(configFile.serieConfigFile, 7, ckb_attributesRss.Checked.ToString)
                If Not IsNothing(tb_attributeToMatch.Text) Then fileCommand.writeLineTextFile(configFile.serieConfigFile, 8, tb_attributeToMatch.Text) Else fileCommand.writeLineTextFile(configFile.serieConfigFile, 8, "")
                If Not IsNothing(rtb_attributesAndCommands.Text) Then fileCommand.writeLineTextFile(configFile.serieConfigFile, 9, rtb_attributesAndCommands.Text.Replace(vbLf, "")) Else fileCommand.writeLineTextFile(configFile.serieConfigFile, 9, "")

                'RSS NameSpace
                If Not IsNothing(tb_rssNameSpace.Text) Then fileCommand.writeLineTextFile(configFile.serieConfigFile, 10, tb_rssNameSpace.Text) Else fileCommand.writeLineTextFile(configFile.serieConfigFile, 10, "")
                If Not IsNothing(tb_rssNameSpaceLink.Text) Then fileCommand.writeLineTextFile(configFile.serieConfigFile, 11, tb_rssNameSpaceLink.Text) Else fileCommand.writeLineTextFile(configFile.serieConfigFile, 11, "")
            Catch ex As Exception
                ' A failure is reported for that series only, and the loop goes on with the next
                ' one.
                visuals.showError("Failed creating config file for " & serie.seriesName, ex)
            End Try
        Next
        MsgBox(fileCommand.readLineTextFile(visuals.langPath, 67))
        rssUpdatingAll = False
    End Sub

    Private Sub lbl_rssAutoFill_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ckb_showRssNotification.Checked = True
        tb_elementToMatch.Text = "title"
        tb_keywordsRss.Text = "$serieName"
        tb_notKeywordsRss.Text = ""
        rtb_elementsAndCommands.Text = "[link]" & vbNewLine & "[description]" & vbNewLine & "[details]"
        ckb_attributesRss.Checked = False
        tb_attributeToMatch.Text = ""
        rtb_attributesAndCommands.Text = ""
        tb_rssNameSpace.Text = ""
        tb_rssNameSpaceLink.Text = ""
        formOptions.tb_rssChannel.Text = "rss/channel/item"
        formOptions.tb_rssUpdateTime.Text = 5
        fileCommand.writeLineTextFile(visuals.fileConfig, 29, "rss/channel/item")
        fileCommand.writeLineTextFile(visuals.fileConfig, 30, "5")
        MsgBox(fileCommand.readLineTextFile(visuals.langPath, 65))
    End Sub

    Private Sub formRssAdvanced_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = fileCommand.readLineTextFile(visuals.langPath, 66)
    End Sub

End Class
