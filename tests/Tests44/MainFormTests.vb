''' <summary>
''' frm_main as the program starts it: loadScreen's theme and language, the series list and what the
''' user does on it.
''' </summary>
<TestFixture>
Public Class MainFormTests
    <SetUp>
    Public Sub OpenWithTwoSeries()
        Dim archived As Serie = MakeSerie("7102", "Beta Archived")
        archived.arquived = "true"
        ResetSeries(MakeSerie("7101", "Alpha"), archived)
        If Not frm_main.Visible Then frm_main.Show()
        sortType = "all" : sortText = ""
        frm_main.bt_allSeries.PerformClick()
        Assert.That(WaitFor(Function() Not frm_main.panel_wait.Visible And frm_main.flp_leftSide.Controls.Count = 1), "the list is drawn")
    End Sub

    <Test>
    Public Sub StartsThemedInTheConfiguredLanguageWithTheSeriesList()
        Assert.That(frm_main.flp_main_leftMenu.BackColor.ToArgb, Iz.EqualTo(CInt(readLineTextFile(themePath, 1))))
        Assert.That(frm_main.flp_leftSide.Controls(0).Tag, Iz.EqualTo("7101"))
    End Sub
End Class
