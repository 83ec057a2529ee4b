''' <summary>
''' Edits what the news feed check reads, in the news lines of the config file: 34 notification
''' (show the news page), 35 the item path in the feed, 36 namespace, 37 namespace link, 38 the
''' elements shown of each item with their commands ("[title][link][description]"), as
''' fileCommand.getRssNewsConfig reads them.
''' </summary>
Public Class formRssNewsConfig

    Private Sub formRssNewsConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ckb_showRssNotification.Checked = fileCommand.readLineTextFile(visuals.fileConfig, 34).ToLower = "true"
        tb_rssChannel.Text = fileCommand.readLineTextFile(visuals.fileConfig, 35)
        tb_rssNameSpace.Text = fileCommand.readLineTextFile(visuals.fileConfig, 36)
        tb_rssNameSpaceLink.Text = fileCommand.readLineTextFile(visuals.fileConfig, 37)
        ' One entry a line here; the file keeps them on one line, as the series' settings do.
        rtb_elementsAndCommands.Text = fileCommand.readLineTextFile(visuals.fileConfig, 38).Replace("][", "]" & vbLf & "[")
    End Sub

    Private Sub bt_rssNewsSave_Click(sender As Object, e As EventArgs) Handles bt_rssNewsSave.Click
        fileCommand.writeLineTextFile(visuals.fileConfig, 34, ckb_showRssNotification.Checked.ToString.ToLower)
        fileCommand.writeLineTextFile(visuals.fileConfig, 35, tb_rssChannel.Text)
        fileCommand.writeLineTextFile(visuals.fileConfig, 36, tb_rssNameSpace.Text)
        fileCommand.writeLineTextFile(visuals.fileConfig, 37, tb_rssNameSpaceLink.Text)
        fileCommand.writeLineTextFile(visuals.fileConfig, 38, rtb_elementsAndCommands.Text.Replace(vbLf, ""))
        MsgBox(fileCommand.readLineTextFile(visuals.langPath, 67))
    End Sub

    Private Sub bt_rssNewsAutoFill_Click(sender As Object, e As EventArgs) Handles bt_rssNewsAutoFill.Click
        ckb_showRssNotification.Checked = True
        tb_rssChannel.Text = "rss/channel/item"
        tb_rssNameSpace.Text = ""
        tb_rssNameSpaceLink.Text = ""
        rtb_elementsAndCommands.Text = "[title]" & vbLf & "[link]" & vbLf & "[description]"
    End Sub
End Class
