''' <summary>
''' The 4.2 program's own default form instance (My.Forms), which its code uses by name, and the
''' answer that a test gives to a modal dialog that the program opens (MsgBox, InputBox, folder
''' dialog). Linked into Tests42later too: both 4.2 programs have the same root namespace.
''' </summary>
Public Module Forms42
    Friend ReadOnly Property formMain As formMain
        Get
            Return Global.SO_2017_v4._2.My.MyProject.Forms.formMain
        End Get
    End Property

    Friend ReadOnly Property formSeriesUpdated As formSeriesUpdated
        Get
            Return Global.SO_2017_v4._2.My.MyProject.Forms.formSeriesUpdated
        End Get
    End Property
    Friend ReadOnly Property rssNewsReader As rssNewsReader
        Get
            Return Global.SO_2017_v4._2.My.MyProject.Forms.rssNewsReader
        End Get
    End Property

    ''' <summary>
    ''' Shows formMain as the program starts it (formMain_Load) and waits for the series list.
    ''' </summary>
    Public Sub ShowMain()
        ' NUnit puts back its own synchronization context for each test: the program's background
        ' workers report to the UI thread only through the one that Application.Run would give.
        If Not TypeOf Threading.SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        End If
        If Not formMain.Visible Then formMain.Show()
        Assert.That(WaitFor(Function() Not formMain.panel_wait.Visible), "the list is drawn")
    End Sub

    ''' <summary>
    ''' Starts formMain again as a new run of the program: the window is closed and the lock that the
    ''' last run holds (CheckForExistingInstance, 4.2 later) is let go, as when that run ends.
    ''' </summary>
    Public Sub RestartMain()
        formMain.Close()
        Dim held As IDisposable = GetType(formMain).Assembly.GetType("SO_2017_v4._2.fileCommand").GetField("instanceLock",
            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        If held IsNot Nothing Then held.Dispose()
        ShowMain()
    End Sub

    ''' <summary>
    ''' Saves three series, ids firstId to firstId + 2: Alpha, an archived Beta, and Gamma with its
    ''' first season seen; no selection; formMain shown with all series and no name filter.
    ''' </summary>
    Public Sub ShowMainWithThreeSeries(firstId As Integer)
        Dim archived As Serie = MakeSerie(CStr(firstId + 1), "Beta Archived")
        archived.arquived = "true"
        Dim allSeen As Serie = MakeSerie(CStr(firstId + 2), "Gamma Seen")
        For Each ep In allSeen.episodes.Where(Function(x) x.airedSeason = "1")
            ep.viewed = "true"
        Next
        ResetSeries(MakeSerie(CStr(firstId), "Alpha"), archived, allSeen)
        selectedSerieId = "" : selectedSeason = "" : selectedEpisode = ""
        ShowMain()
        formMain.tb_filter.Text = ""
        ShownTags(formMain.bt_allSeries)
    End Sub

    Public Sub SelectSerie(id As String)
        Click(formMain.flp_seriesList.Controls.Cast(Of Control).First(Function(p) p.Tag.ToString = id))
    End Sub

    Public Function ListedIds() As String()
        Return formMain.flp_seriesList.Controls.Cast(Of Control).Select(Function(c) c.Tag.ToString).ToArray
    End Function

    ''' <summary>
    ''' Adds the first series that the search form finds for the name, from formMain's add button.
    ''' </summary>
    Public Sub AddFromSearch(name As String)
        AnswerDialog(Sub() Click(formMain.button_addSerie),
                     Sub(d)
                         Dim search As form_addSeries = CType(d, form_addSeries)
                         search.tb_searchSerie.Text = name
                         search.bt_searchSerie.PerformClick()
                         search.lb_searchResults.SelectedIndex = 0
                         AnswerDialog(Sub() search.bt_addSerie.PerformClick(), Sub(message) message.Close())
                         If search.Visible Then search.Close()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Types RSS settings into the open RSS page of the selected series and saves them with
    ''' lbl_SaveSerieRSS; the user must be told, and the series' config file must hold them.
    ''' </summary>
    Public Sub SaveRssSettingsOf(serieId As String)
        formMain.tb_elementToMatch.Text = "title"
        formMain.tb_keywordsRss.Text = "alpha;720p"
        formMain.tb_notKeywordsRss.Text = "cam"
        formMain.rtb_elementsAndCommands.Text = "[link;download>c:\dl]" & vbLf & "[title]"
        formMain.tb_attributeToMatch.Text = "enclosure"
        formMain.rtb_attributesAndCommands.Text = "[url;run>c:\run.exe]"
        formMain.tb_rssNameSpace.Text = "torrent"
        formMain.tb_rssNameSpaceLink.Text = "http://ns.example.org"
        Dim shown As String = AnswerDialog(Sub() Click(formMain.lbl_SaveSerieRSS), Sub(d) d.Close())
        Assert.That(shown, Does.Contain(readLineTextFile(langPath, 67)), "the user is told that it is saved")

        Dim serieConfigFile As String = getSerieConfig(serieId).serieConfigFile
        Assert.That({3, 4, 5, 6, 8, 9, 10, 11}.Select(Function(n) readLineTextFile(serieConfigFile, n)), Iz.EqualTo(
            {"title", "alpha;720p", "cam", "[link;download>c:\dl][title]", "enclosure", "[url;run>c:\run.exe]", "torrent", "http://ns.example.org"}))
    End Sub

    ''' <summary>
    ''' Saves the series with its first episode renamed here and its last update overridden, so that
    ''' the next update fetches it again; returns the fetched name.
    ''' </summary>
    Public Function EditHere(id As String) As String
        loadSeriesArray()
        Dim serie As Serie = getSerie(id)
        Dim fetched As String = serie.episodes(0).episodeName
        serie.episodes(0).episodeName = "Edited here"
        serie.lastUpdated = "1"
        writeSerieToXml(serie)
        loadSeriesArray()
        Return fetched
    End Function

    Public Function WaitForUpdate() As Boolean
        Return WaitFor(Function() Not bWorker_updateDatabase.IsBusy And Not bWorker_drawSeriesList.IsBusy And Not formMain.panel_wait.Visible, 60)
    End Function

    ''' <summary>Clicks a filter button and waits until the drawing worker has put the list.</summary>
    Public Function ShownTags(filterButton As Control) As String()
        WaitFor(Function() Not bWorker_drawSeriesList.IsBusy)
        Click(filterButton)
        Assert.That(WaitFor(Function() Not formMain.panel_wait.Visible), "the list is drawn")
        Return ListedIds()
    End Function

    ''' <summary>
    ''' Runs an action of the program that opens a modal dialog, and gives the dialog its answer
    ''' from a timer that runs in the dialog's own message loop. Returns the dialog's title and text.
    ''' </summary>
    Public Function AnswerDialog(programAction As Action, answer As Action(Of Form)) As String
        Dim known As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
        Dim seen As String = Nothing
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) Not known.Contains(f) AndAlso f.Visible)
                                 If IsNothing(dialog) Then Return
                                 tmr.Stop()
                                 ' A message box draws its text: it is kept in a field of the dialog.
                                 seen = dialog.Text & ": " & String.Join(" ", AllControls(dialog).Select(Function(c) c.Text)) & " " &
                                     String.Join(" ", dialog.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) f.GetValue(dialog)))
                                 answer(dialog)
                             End Sub
        tmr.Start()
        Try
            programAction()
        Finally
            tmr.Stop() : tmr.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Clicks a control as the mouse does: its OnClick raises Click (the Bunifu buttons, labels and
    ''' panels have no PerformClick; a check box also turns over).
    ''' </summary>
    Public Sub Click(ctrl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctrl, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Opens the options with formMain's button, does the steps in them and closes them; an error of
    ''' the steps is thrown here once the options are closed.
    ''' </summary>
    Public Sub InOptions(steps As Action(Of formOptions))
        Dim failure As Exception = Nothing
        Dim shown As String = AnswerDialog(Sub() Click(formMain.button_Options), Sub(d)
                                                                                   Try
                                                                                       steps(CType(d, formOptions))
                                                                                   Catch ex As Exception
                                                                                       failure = ex
                                                                                   Finally
                                                                                       d.Close()
                                                                                   End Try
                                                                               End Sub)
        Assert.That(shown, Iz.Not.Null, "the options are shown")
        If failure IsNot Nothing Then Throw New Exception("in the options", failure)
    End Sub

    ''' <summary>Types the text in the dialog's text box and presses its OK button.</summary>
    Public Sub TypeAndAccept(dialog As Form, text As String)
        AllControls(dialog).OfType(Of TextBox).First.Text = text
        CType(dialog.AcceptButton, Button).PerformClick()
    End Sub

    ''' <summary>Picks the top folder of a folder dialog's tree (the desktop folder) and presses OK.</summary>
    Public Sub ChooseTopFolder(dialog As Form)
        Dim tree As TreeView = AllControls(dialog).OfType(Of TreeView).First
        tree.SelectedNode = tree.Nodes(0)
        CType(dialog.AcceptButton, Button).PerformClick()
    End Sub

    Public Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Module
