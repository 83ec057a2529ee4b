<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.flp_main_topMenu = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_allSeries = New System.Windows.Forms.Button()
        Me.bt_toSee = New System.Windows.Forms.Button()
        Me.bt_archived = New System.Windows.Forms.Button()
        Me.tb_filter = New System.Windows.Forms.TextBox()
        Me.bt_filter = New System.Windows.Forms.Button()
        Me.bt_topMenu_rss = New System.Windows.Forms.Button()
        Me.bt_topMenu_openRSSNews = New System.Windows.Forms.Button()
        Me.bt_topMenu_discover = New System.Windows.Forms.Button()
        Me.flp_main_leftMenu = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_menuExpand = New System.Windows.Forms.Button()
        Me.bt_addSerie = New System.Windows.Forms.Button()
        Me.bt_removeSerie = New System.Windows.Forms.Button()
        Me.bt_updateDb = New System.Windows.Forms.Button()
        Me.bt_options = New System.Windows.Forms.Button()
        Me.bt_onTop = New System.Windows.Forms.Button()
        Me.flp_bottomBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_bottom_soNews = New System.Windows.Forms.Button()
        Me.bt_bottom_rssSeries = New System.Windows.Forms.Button()
        Me.bt_bottom_rssNews = New System.Windows.Forms.Button()
        Me.pnl_middleView = New System.Windows.Forms.Panel()
        Me.flp_leftSide = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_rightSide = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnl_serieDetails = New System.Windows.Forms.Panel()
        Me.pb_seriesDetailsBanner = New System.Windows.Forms.PictureBox()
        Me.rtb_serieDetails = New System.Windows.Forms.RichTextBox()
        Me.cms_Copy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi_copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_serieImdb = New System.Windows.Forms.Button()
        Me.bt_searchSubtitles = New System.Windows.Forms.Button()
        Me.bt_openSeriePath = New System.Windows.Forms.Button()
        Me.bt_serieConfig = New System.Windows.Forms.Button()
        Me.bt_link1 = New System.Windows.Forms.Button()
        Me.bt_link2 = New System.Windows.Forms.Button()
        Me.pb_seriesDetailsSeason = New System.Windows.Forms.PictureBox()
        Me.lbl_serieActorsTip = New System.Windows.Forms.Label()
        Me.pb_actor = New System.Windows.Forms.PictureBox()
        Me.lbl_actorName = New System.Windows.Forms.Label()
        Me.lbl_actorRole = New System.Windows.Forms.Label()
        Me.pnl_episodeDetails = New System.Windows.Forms.Panel()
        Me.pb_episodeBanner = New System.Windows.Forms.PictureBox()
        Me.rtb_episodeDetails = New System.Windows.Forms.RichTextBox()
        Me.bt_episodeImdb = New System.Windows.Forms.Button()
        Me.lbl_episodeComments = New System.Windows.Forms.Label()
        Me.rtb_episodeComments = New System.Windows.Forms.RichTextBox()
        Me.lbl_saveEpComments = New System.Windows.Forms.Label()
        Me.pnl_discoverMain = New System.Windows.Forms.Panel()
        Me.flp_discoverMiddle = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_discoverMenu = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_airingToday = New System.Windows.Forms.Button()
        Me.bt_discoverRecent = New System.Windows.Forms.Button()
        Me.bt_discoverAdvanced = New System.Windows.Forms.Button()
        Me.pnl_rss = New System.Windows.Forms.Panel()
        Me.rtb_soNews = New System.Windows.Forms.RichTextBox()
        Me.rtb_rssSeries = New System.Windows.Forms.RichTextBox()
        Me.panel_wait = New System.Windows.Forms.Panel()
        Me.lbl_wait = New System.Windows.Forms.Label()
        Me.prg_wait = New System.Windows.Forms.ProgressBar()
        Me.tmr_rssGetFeed = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_rssGetFeedNews = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_rssGetSO = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_changeImages = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_updateSeries = New System.Windows.Forms.Timer(Me.components)
        Me.bWorker_getImages = New System.ComponentModel.BackgroundWorker()
        Me.tray_so = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.flp_main_topMenu.SuspendLayout()
        Me.flp_main_leftMenu.SuspendLayout()
        Me.flp_bottomBar.SuspendLayout()
        Me.pnl_middleView.SuspendLayout()
        Me.flp_rightSide.SuspendLayout()
        Me.pnl_serieDetails.SuspendLayout()
        Me.pnl_episodeDetails.SuspendLayout()
        Me.pnl_discoverMain.SuspendLayout()
        Me.flp_discoverMenu.SuspendLayout()
        Me.pnl_rss.SuspendLayout()
        Me.panel_wait.SuspendLayout()
        Me.cms_Copy.SuspendLayout()
        Me.SuspendLayout()
        '
        'flp_main_topMenu
        '
        Me.flp_main_topMenu.Controls.Add(Me.bt_allSeries)
        Me.flp_main_topMenu.Controls.Add(Me.bt_toSee)
        Me.flp_main_topMenu.Controls.Add(Me.bt_archived)
        Me.flp_main_topMenu.Controls.Add(Me.tb_filter)
        Me.flp_main_topMenu.Controls.Add(Me.bt_filter)
        Me.flp_main_topMenu.Controls.Add(Me.bt_topMenu_rss)
        Me.flp_main_topMenu.Controls.Add(Me.bt_topMenu_openRSSNews)
        Me.flp_main_topMenu.Controls.Add(Me.bt_topMenu_discover)
        Me.flp_main_topMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.flp_main_topMenu.Name = "flp_main_topMenu"
        Me.flp_main_topMenu.Size = New System.Drawing.Size(1033, 30)
        Me.flp_main_topMenu.WrapContents = False
        '
        'bt_allSeries
        '
        Me.bt_allSeries.AutoSize = True
        Me.bt_allSeries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_allSeries.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_allSeries.Name = "bt_allSeries"
        Me.bt_allSeries.Size = New System.Drawing.Size(90, 25)
        Me.bt_allSeries.Text = "All series"
        Me.bt_allSeries.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_toSee
        '
        Me.bt_toSee.AutoSize = True
        Me.bt_toSee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_toSee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_toSee.Name = "bt_toSee"
        Me.bt_toSee.Size = New System.Drawing.Size(90, 25)
        Me.bt_toSee.Text = "To see"
        Me.bt_toSee.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_archived
        '
        Me.bt_archived.AutoSize = True
        Me.bt_archived.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_archived.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_archived.Name = "bt_archived"
        Me.bt_archived.Size = New System.Drawing.Size(90, 25)
        Me.bt_archived.Text = "Archived"
        Me.bt_archived.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tb_filter
        '
        Me.tb_filter.Margin = New System.Windows.Forms.Padding(3, 5, 0, 3)
        Me.tb_filter.Name = "tb_filter"
        Me.tb_filter.Size = New System.Drawing.Size(150, 20)
        '
        'bt_filter
        '
        Me.bt_filter.AutoSize = True
        Me.bt_filter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_filter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_filter.Name = "bt_filter"
        Me.bt_filter.Size = New System.Drawing.Size(75, 25)
        Me.bt_filter.Text = "Filter"
        Me.bt_filter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_topMenu_rss
        '
        Me.bt_topMenu_rss.AutoSize = True
        Me.bt_topMenu_rss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_topMenu_rss.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_topMenu_rss.Name = "bt_topMenu_rss"
        Me.bt_topMenu_rss.Size = New System.Drawing.Size(75, 25)
        Me.bt_topMenu_rss.Text = "RSS"
        Me.bt_topMenu_rss.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_topMenu_openRSSNews
        '
        Me.bt_topMenu_openRSSNews.AutoSize = True
        Me.bt_topMenu_openRSSNews.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_topMenu_openRSSNews.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_topMenu_openRSSNews.Name = "bt_topMenu_openRSSNews"
        Me.bt_topMenu_openRSSNews.Size = New System.Drawing.Size(75, 25)
        Me.bt_topMenu_openRSSNews.Text = "RSS News"
        Me.bt_topMenu_openRSSNews.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_topMenu_discover
        '
        Me.bt_topMenu_discover.AutoSize = True
        Me.bt_topMenu_discover.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_topMenu_discover.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_topMenu_discover.Name = "bt_topMenu_discover"
        Me.bt_topMenu_discover.Size = New System.Drawing.Size(75, 25)
        Me.bt_topMenu_discover.Text = "Discover"
        Me.bt_topMenu_discover.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'flp_main_leftMenu
        '
        Me.flp_main_leftMenu.Controls.Add(Me.bt_menuExpand)
        Me.flp_main_leftMenu.Controls.Add(Me.bt_addSerie)
        Me.flp_main_leftMenu.Controls.Add(Me.bt_removeSerie)
        Me.flp_main_leftMenu.Controls.Add(Me.bt_updateDb)
        Me.flp_main_leftMenu.Controls.Add(Me.bt_options)
        Me.flp_main_leftMenu.Controls.Add(Me.bt_onTop)
        Me.flp_main_leftMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.flp_main_leftMenu.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flp_main_leftMenu.Name = "flp_main_leftMenu"
        Me.flp_main_leftMenu.Size = New System.Drawing.Size(150, 560)
        Me.flp_main_leftMenu.WrapContents = False
        '
        'bt_menuExpand
        '
        Me.bt_menuExpand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_menuExpand.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_menuExpand.Name = "bt_menuExpand"
        Me.bt_menuExpand.Size = New System.Drawing.Size(144, 30)
        Me.bt_menuExpand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_addSerie
        '
        Me.bt_addSerie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_addSerie.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_addSerie.Name = "bt_addSerie"
        Me.bt_addSerie.Size = New System.Drawing.Size(144, 30)
        Me.bt_addSerie.Text = "Add series"
        Me.bt_addSerie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_addSerie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_removeSerie
        '
        Me.bt_removeSerie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_removeSerie.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_removeSerie.Name = "bt_removeSerie"
        Me.bt_removeSerie.Size = New System.Drawing.Size(144, 30)
        Me.bt_removeSerie.Text = "Remove series"
        Me.bt_removeSerie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_removeSerie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_updateDb
        '
        Me.bt_updateDb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_updateDb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_updateDb.Name = "bt_updateDb"
        Me.bt_updateDb.Size = New System.Drawing.Size(144, 30)
        Me.bt_updateDb.Text = "Update DB"
        Me.bt_updateDb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_updateDb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_options
        '
        Me.bt_options.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_options.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_options.Name = "bt_options"
        Me.bt_options.Size = New System.Drawing.Size(144, 30)
        Me.bt_options.Text = "Options"
        Me.bt_options.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_options.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_onTop
        '
        Me.bt_onTop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_onTop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_onTop.Name = "bt_onTop"
        Me.bt_onTop.Size = New System.Drawing.Size(144, 30)
        Me.bt_onTop.Text = "On top"
        Me.bt_onTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_onTop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'flp_bottomBar
        '
        Me.flp_bottomBar.Controls.Add(Me.bt_bottom_soNews)
        Me.flp_bottomBar.Controls.Add(Me.bt_bottom_rssSeries)
        Me.flp_bottomBar.Controls.Add(Me.bt_bottom_rssNews)
        Me.flp_bottomBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.flp_bottomBar.Name = "flp_bottomBar"
        Me.flp_bottomBar.Size = New System.Drawing.Size(1033, 30)
        Me.flp_bottomBar.WrapContents = False
        '
        'bt_bottom_soNews
        '
        Me.bt_bottom_soNews.AutoSize = True
        Me.bt_bottom_soNews.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_bottom_soNews.Name = "bt_bottom_soNews"
        Me.bt_bottom_soNews.Size = New System.Drawing.Size(75, 25)
        Me.bt_bottom_soNews.Text = "News"
        '
        'bt_bottom_rssSeries
        '
        Me.bt_bottom_rssSeries.AutoSize = True
        Me.bt_bottom_rssSeries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_bottom_rssSeries.Name = "bt_bottom_rssSeries"
        Me.bt_bottom_rssSeries.Size = New System.Drawing.Size(75, 25)
        Me.bt_bottom_rssSeries.Text = "RSS series"
        '
        'bt_bottom_rssNews
        '
        Me.bt_bottom_rssNews.AutoSize = True
        Me.bt_bottom_rssNews.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_bottom_rssNews.Name = "bt_bottom_rssNews"
        Me.bt_bottom_rssNews.Size = New System.Drawing.Size(75, 25)
        Me.bt_bottom_rssNews.Text = "RSS news"
        '
        'pnl_middleView
        '
        Me.pnl_middleView.Controls.Add(Me.flp_rightSide)
        Me.pnl_middleView.Controls.Add(Me.flp_leftSide)
        Me.pnl_middleView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_middleView.Name = "pnl_middleView"
        Me.pnl_middleView.Size = New System.Drawing.Size(883, 560)
        '
        'flp_leftSide
        '
        Me.flp_leftSide.AutoScroll = True
        Me.flp_leftSide.Dock = System.Windows.Forms.DockStyle.Left
        Me.flp_leftSide.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flp_leftSide.Name = "flp_leftSide"
        Me.flp_leftSide.Size = New System.Drawing.Size(463, 560)
        Me.flp_leftSide.WrapContents = False
        '
        'flp_rightSide
        '
        Me.flp_rightSide.AutoScroll = True
        Me.flp_rightSide.Controls.Add(Me.pnl_serieDetails)
        Me.flp_rightSide.Controls.Add(Me.pnl_episodeDetails)
        Me.flp_rightSide.Dock = System.Windows.Forms.DockStyle.Left
        Me.flp_rightSide.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flp_rightSide.Name = "flp_rightSide"
        Me.flp_rightSide.Size = New System.Drawing.Size(400, 560)
        Me.flp_rightSide.WrapContents = False
        '
        'pnl_serieDetails
        '
        Me.pnl_serieDetails.Controls.Add(Me.pb_seriesDetailsBanner)
        Me.pnl_serieDetails.Controls.Add(Me.rtb_serieDetails)
        Me.pnl_serieDetails.Controls.Add(Me.bt_serieImdb)
        Me.pnl_serieDetails.Controls.Add(Me.bt_searchSubtitles)
        Me.pnl_serieDetails.Controls.Add(Me.bt_openSeriePath)
        Me.pnl_serieDetails.Controls.Add(Me.bt_serieConfig)
        Me.pnl_serieDetails.Controls.Add(Me.bt_link1)
        Me.pnl_serieDetails.Controls.Add(Me.bt_link2)
        Me.pnl_serieDetails.Controls.Add(Me.pb_seriesDetailsSeason)
        Me.pnl_serieDetails.Controls.Add(Me.lbl_serieActorsTip)
        Me.pnl_serieDetails.Controls.Add(Me.pb_actor)
        Me.pnl_serieDetails.Controls.Add(Me.lbl_actorName)
        Me.pnl_serieDetails.Controls.Add(Me.lbl_actorRole)
        Me.pnl_serieDetails.Name = "pnl_serieDetails"
        Me.pnl_serieDetails.Size = New System.Drawing.Size(380, 545)
        '
        'pb_seriesDetailsBanner
        '
        Me.pb_seriesDetailsBanner.Location = New System.Drawing.Point(0, 0)
        Me.pb_seriesDetailsBanner.Name = "pb_seriesDetailsBanner"
        Me.pb_seriesDetailsBanner.Size = New System.Drawing.Size(378, 70)
        Me.pb_seriesDetailsBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_seriesDetailsBanner.TabStop = False
        '
        'rtb_serieDetails
        '
        Me.rtb_serieDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_serieDetails.ContextMenuStrip = Me.cms_Copy
        Me.rtb_serieDetails.Location = New System.Drawing.Point(0, 74)
        Me.rtb_serieDetails.Name = "rtb_serieDetails"
        Me.rtb_serieDetails.ReadOnly = True
        Me.rtb_serieDetails.Size = New System.Drawing.Size(378, 180)
        Me.rtb_serieDetails.Text = ""
        '
        'cms_Copy
        '
        Me.cms_Copy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_copy})
        Me.cms_Copy.Name = "cms_Copy"
        Me.cms_Copy.Size = New System.Drawing.Size(103, 26)
        '
        'tsmi_copy
        '
        Me.tsmi_copy.Name = "tsmi_copy"
        Me.tsmi_copy.Size = New System.Drawing.Size(102, 22)
        Me.tsmi_copy.Text = "Copy"
        '
        'bt_serieImdb
        '
        Me.bt_serieImdb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_serieImdb.Location = New System.Drawing.Point(0, 258)
        Me.bt_serieImdb.Name = "bt_serieImdb"
        Me.bt_serieImdb.Size = New System.Drawing.Size(187, 25)
        Me.bt_serieImdb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_searchSubtitles
        '
        Me.bt_searchSubtitles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_searchSubtitles.Location = New System.Drawing.Point(191, 258)
        Me.bt_searchSubtitles.Name = "bt_searchSubtitles"
        Me.bt_searchSubtitles.Size = New System.Drawing.Size(187, 25)
        Me.bt_searchSubtitles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_openSeriePath
        '
        Me.bt_openSeriePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_openSeriePath.Location = New System.Drawing.Point(0, 287)
        Me.bt_openSeriePath.Name = "bt_openSeriePath"
        Me.bt_openSeriePath.Size = New System.Drawing.Size(187, 25)
        Me.bt_openSeriePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_serieConfig
        '
        Me.bt_serieConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_serieConfig.Location = New System.Drawing.Point(191, 287)
        Me.bt_serieConfig.Name = "bt_serieConfig"
        Me.bt_serieConfig.Size = New System.Drawing.Size(187, 25)
        Me.bt_serieConfig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_link1
        '
        Me.bt_link1.AutoEllipsis = True
        Me.bt_link1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_link1.Location = New System.Drawing.Point(0, 316)
        Me.bt_link1.Name = "bt_link1"
        Me.bt_link1.Size = New System.Drawing.Size(378, 25)
        Me.bt_link1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_link2
        '
        Me.bt_link2.AutoEllipsis = True
        Me.bt_link2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_link2.Location = New System.Drawing.Point(0, 345)
        Me.bt_link2.Name = "bt_link2"
        Me.bt_link2.Size = New System.Drawing.Size(378, 25)
        Me.bt_link2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pb_seriesDetailsSeason
        '
        Me.pb_seriesDetailsSeason.Location = New System.Drawing.Point(0, 376)
        Me.pb_seriesDetailsSeason.Name = "pb_seriesDetailsSeason"
        Me.pb_seriesDetailsSeason.Size = New System.Drawing.Size(115, 165)
        Me.pb_seriesDetailsSeason.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_seriesDetailsSeason.TabStop = False
        '
        'lbl_serieActorsTip
        '
        Me.lbl_serieActorsTip.AutoSize = True
        Me.lbl_serieActorsTip.Location = New System.Drawing.Point(120, 376)
        Me.lbl_serieActorsTip.Name = "lbl_serieActorsTip"
        Me.lbl_serieActorsTip.Size = New System.Drawing.Size(40, 13)
        '
        'pb_actor
        '
        Me.pb_actor.Location = New System.Drawing.Point(120, 394)
        Me.pb_actor.Name = "pb_actor"
        Me.pb_actor.Size = New System.Drawing.Size(100, 147)
        Me.pb_actor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_actor.TabStop = False
        '
        'lbl_actorName
        '
        Me.lbl_actorName.Location = New System.Drawing.Point(225, 394)
        Me.lbl_actorName.Name = "lbl_actorName"
        Me.lbl_actorName.Size = New System.Drawing.Size(153, 40)
        '
        'lbl_actorRole
        '
        Me.lbl_actorRole.Location = New System.Drawing.Point(225, 438)
        Me.lbl_actorRole.Name = "lbl_actorRole"
        Me.lbl_actorRole.Size = New System.Drawing.Size(153, 40)
        '
        'pnl_episodeDetails
        '
        Me.pnl_episodeDetails.Controls.Add(Me.pb_episodeBanner)
        Me.pnl_episodeDetails.Controls.Add(Me.rtb_episodeDetails)
        Me.pnl_episodeDetails.Controls.Add(Me.bt_episodeImdb)
        Me.pnl_episodeDetails.Controls.Add(Me.lbl_episodeComments)
        Me.pnl_episodeDetails.Controls.Add(Me.rtb_episodeComments)
        Me.pnl_episodeDetails.Controls.Add(Me.lbl_saveEpComments)
        Me.pnl_episodeDetails.Name = "pnl_episodeDetails"
        Me.pnl_episodeDetails.Size = New System.Drawing.Size(380, 545)
        Me.pnl_episodeDetails.Visible = False
        '
        'pb_episodeBanner
        '
        Me.pb_episodeBanner.Location = New System.Drawing.Point(0, 0)
        Me.pb_episodeBanner.Name = "pb_episodeBanner"
        Me.pb_episodeBanner.Size = New System.Drawing.Size(378, 200)
        Me.pb_episodeBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_episodeBanner.TabStop = False
        '
        'rtb_episodeDetails
        '
        Me.rtb_episodeDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_episodeDetails.ContextMenuStrip = Me.cms_Copy
        Me.rtb_episodeDetails.Location = New System.Drawing.Point(0, 204)
        Me.rtb_episodeDetails.Name = "rtb_episodeDetails"
        Me.rtb_episodeDetails.ReadOnly = True
        Me.rtb_episodeDetails.Size = New System.Drawing.Size(378, 170)
        Me.rtb_episodeDetails.Text = ""
        '
        'bt_episodeImdb
        '
        Me.bt_episodeImdb.AutoEllipsis = True
        Me.bt_episodeImdb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_episodeImdb.Location = New System.Drawing.Point(0, 378)
        Me.bt_episodeImdb.Name = "bt_episodeImdb"
        Me.bt_episodeImdb.Size = New System.Drawing.Size(378, 25)
        Me.bt_episodeImdb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_episodeComments
        '
        Me.lbl_episodeComments.AutoSize = True
        Me.lbl_episodeComments.Location = New System.Drawing.Point(0, 408)
        Me.lbl_episodeComments.Name = "lbl_episodeComments"
        Me.lbl_episodeComments.Size = New System.Drawing.Size(60, 13)
        '
        'rtb_episodeComments
        '
        Me.rtb_episodeComments.Location = New System.Drawing.Point(0, 426)
        Me.rtb_episodeComments.Name = "rtb_episodeComments"
        Me.rtb_episodeComments.Size = New System.Drawing.Size(378, 85)
        Me.rtb_episodeComments.Text = ""
        '
        'lbl_saveEpComments
        '
        Me.lbl_saveEpComments.Location = New System.Drawing.Point(0, 515)
        Me.lbl_saveEpComments.Name = "lbl_saveEpComments"
        Me.lbl_saveEpComments.Size = New System.Drawing.Size(378, 22)
        Me.lbl_saveEpComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_discoverMain
        '
        Me.pnl_discoverMain.Controls.Add(Me.flp_discoverMiddle)
        Me.pnl_discoverMain.Controls.Add(Me.flp_discoverMenu)
        Me.pnl_discoverMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_discoverMain.Name = "pnl_discoverMain"
        Me.pnl_discoverMain.Size = New System.Drawing.Size(883, 560)
        Me.pnl_discoverMain.Visible = False
        '
        'flp_discoverMiddle
        '
        Me.flp_discoverMiddle.AutoScroll = True
        Me.flp_discoverMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_discoverMiddle.Name = "flp_discoverMiddle"
        Me.flp_discoverMiddle.Size = New System.Drawing.Size(883, 530)
        '
        'flp_discoverMenu
        '
        Me.flp_discoverMenu.Controls.Add(Me.bt_airingToday)
        Me.flp_discoverMenu.Controls.Add(Me.bt_discoverRecent)
        Me.flp_discoverMenu.Controls.Add(Me.bt_discoverAdvanced)
        Me.flp_discoverMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.flp_discoverMenu.Name = "flp_discoverMenu"
        Me.flp_discoverMenu.Size = New System.Drawing.Size(883, 30)
        Me.flp_discoverMenu.WrapContents = False
        '
        'bt_airingToday
        '
        Me.bt_airingToday.AutoSize = True
        Me.bt_airingToday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_airingToday.Name = "bt_airingToday"
        Me.bt_airingToday.Size = New System.Drawing.Size(75, 25)
        Me.bt_airingToday.Text = "Airing today"
        '
        'bt_discoverRecent
        '
        Me.bt_discoverRecent.AutoSize = True
        Me.bt_discoverRecent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_discoverRecent.Name = "bt_discoverRecent"
        Me.bt_discoverRecent.Size = New System.Drawing.Size(75, 25)
        Me.bt_discoverRecent.Text = "Recent"
        '
        'bt_discoverAdvanced
        '
        Me.bt_discoverAdvanced.AutoSize = True
        Me.bt_discoverAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_discoverAdvanced.Name = "bt_discoverAdvanced"
        Me.bt_discoverAdvanced.Size = New System.Drawing.Size(75, 25)
        Me.bt_discoverAdvanced.Text = "Advanced"
        '
        'pnl_rss
        '
        Me.pnl_rss.Controls.Add(Me.rtb_soNews)
        Me.pnl_rss.Controls.Add(Me.rtb_rssSeries)
        Me.pnl_rss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_rss.Name = "pnl_rss"
        Me.pnl_rss.Size = New System.Drawing.Size(883, 560)
        Me.pnl_rss.Visible = False
        '
        'rtb_soNews
        '
        Me.rtb_soNews.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtb_soNews.Name = "rtb_soNews"
        Me.rtb_soNews.ReadOnly = True
        Me.rtb_soNews.Size = New System.Drawing.Size(883, 100)
        Me.rtb_soNews.Text = ""
        '
        'rtb_rssSeries
        '
        Me.rtb_rssSeries.ContextMenuStrip = Me.cms_Copy
        Me.rtb_rssSeries.Dock = System.Windows.Forms.DockStyle.Top
        Me.rtb_rssSeries.Name = "rtb_rssSeries"
        Me.rtb_rssSeries.ReadOnly = True
        Me.rtb_rssSeries.Size = New System.Drawing.Size(883, 200)
        Me.rtb_rssSeries.Text = ""
        '
        'panel_wait
        '
        Me.panel_wait.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_wait.Controls.Add(Me.lbl_wait)
        Me.panel_wait.Controls.Add(Me.prg_wait)
        Me.panel_wait.Location = New System.Drawing.Point(330, 250)
        Me.panel_wait.Name = "panel_wait"
        Me.panel_wait.Size = New System.Drawing.Size(300, 70)
        Me.panel_wait.Visible = False
        '
        'lbl_wait
        '
        Me.lbl_wait.Location = New System.Drawing.Point(10, 8)
        Me.lbl_wait.Name = "lbl_wait"
        Me.lbl_wait.Size = New System.Drawing.Size(278, 20)
        Me.lbl_wait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'prg_wait
        '
        Me.prg_wait.Location = New System.Drawing.Point(10, 34)
        Me.prg_wait.Name = "prg_wait"
        Me.prg_wait.Size = New System.Drawing.Size(278, 22)
        '
        'tmr_rssGetFeed
        '
        Me.tmr_rssGetFeed.Interval = 300000
        '
        'tmr_rssGetFeedNews
        '
        Me.tmr_rssGetFeedNews.Interval = 300000
        '
        'tmr_rssGetSO
        '
        Me.tmr_rssGetSO.Interval = 3600000
        '
        'tmr_changeImages
        '
        Me.tmr_changeImages.Interval = 10000
        '
        'tmr_updateSeries
        '
        Me.tmr_updateSeries.Interval = 120000
        '
        'bWorker_getImages
        '
        Me.bWorker_getImages.WorkerSupportsCancellation = True
        '
        'tray_so
        '
        Me.tray_so.Text = "SO 2017 4.4"
        '
        'frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1033, 620)
        Me.Controls.Add(Me.panel_wait)
        Me.Controls.Add(Me.pnl_middleView)
        Me.Controls.Add(Me.pnl_discoverMain)
        Me.Controls.Add(Me.pnl_rss)
        Me.Controls.Add(Me.flp_main_leftMenu)
        Me.Controls.Add(Me.flp_bottomBar)
        Me.Controls.Add(Me.flp_main_topMenu)
        Me.Name = "frm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SO 2017 4.4"
        Me.flp_main_topMenu.ResumeLayout(False)
        Me.flp_main_topMenu.PerformLayout()
        Me.flp_main_leftMenu.ResumeLayout(False)
        Me.flp_bottomBar.ResumeLayout(False)
        Me.flp_bottomBar.PerformLayout()
        Me.pnl_middleView.ResumeLayout(False)
        Me.flp_rightSide.ResumeLayout(False)
        Me.pnl_serieDetails.ResumeLayout(False)
        Me.pnl_serieDetails.PerformLayout()
        Me.pnl_episodeDetails.ResumeLayout(False)
        Me.pnl_episodeDetails.PerformLayout()
        Me.pnl_discoverMain.ResumeLayout(False)
        Me.flp_discoverMenu.ResumeLayout(False)
        Me.flp_discoverMenu.PerformLayout()
        Me.pnl_rss.ResumeLayout(False)
        Me.panel_wait.ResumeLayout(False)
        Me.cms_Copy.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents flp_main_topMenu As FlowLayoutPanel
    Friend WithEvents bt_allSeries As Button
    Friend WithEvents bt_toSee As Button
    Friend WithEvents bt_archived As Button
    Friend WithEvents tb_filter As TextBox
    Friend WithEvents bt_filter As Button
    Friend WithEvents bt_topMenu_rss As Button
    Friend WithEvents bt_topMenu_openRSSNews As Button
    Friend WithEvents bt_topMenu_discover As Button
    Friend WithEvents flp_main_leftMenu As FlowLayoutPanel
    Friend WithEvents bt_menuExpand As Button
    Friend WithEvents bt_addSerie As Button
    Friend WithEvents bt_removeSerie As Button
    Friend WithEvents bt_updateDb As Button
    Friend WithEvents bt_options As Button
    Friend WithEvents bt_onTop As Button
    Friend WithEvents flp_bottomBar As FlowLayoutPanel
    Friend WithEvents bt_bottom_soNews As Button
    Friend WithEvents bt_bottom_rssSeries As Button
    Friend WithEvents bt_bottom_rssNews As Button
    Friend WithEvents pnl_middleView As Panel
    Friend WithEvents flp_leftSide As FlowLayoutPanel
    Friend WithEvents flp_rightSide As FlowLayoutPanel
    Friend WithEvents pnl_serieDetails As Panel
    Friend WithEvents pb_seriesDetailsBanner As PictureBox
    Friend WithEvents rtb_serieDetails As RichTextBox
    Friend WithEvents cms_Copy As ContextMenuStrip
    Friend WithEvents tsmi_copy As ToolStripMenuItem
    Friend WithEvents bt_serieImdb As Button
    Friend WithEvents bt_searchSubtitles As Button
    Friend WithEvents bt_openSeriePath As Button
    Friend WithEvents bt_serieConfig As Button
    Friend WithEvents bt_link1 As Button
    Friend WithEvents bt_link2 As Button
    Friend WithEvents pb_seriesDetailsSeason As PictureBox
    Friend WithEvents lbl_serieActorsTip As Label
    Friend WithEvents pb_actor As PictureBox
    Friend WithEvents lbl_actorName As Label
    Friend WithEvents lbl_actorRole As Label
    Friend WithEvents pnl_episodeDetails As Panel
    Friend WithEvents pb_episodeBanner As PictureBox
    Friend WithEvents rtb_episodeDetails As RichTextBox
    Friend WithEvents bt_episodeImdb As Button
    Friend WithEvents lbl_episodeComments As Label
    Friend WithEvents rtb_episodeComments As RichTextBox
    Friend WithEvents lbl_saveEpComments As Label
    Friend WithEvents pnl_discoverMain As Panel
    Friend WithEvents flp_discoverMiddle As FlowLayoutPanel
    Friend WithEvents flp_discoverMenu As FlowLayoutPanel
    Friend WithEvents bt_airingToday As Button
    Friend WithEvents bt_discoverRecent As Button
    Friend WithEvents bt_discoverAdvanced As Button
    Friend WithEvents pnl_rss As Panel
    Friend WithEvents wb_rssNews As WebBrowser
    Friend WithEvents rtb_soNews As RichTextBox
    Friend WithEvents rtb_rssSeries As RichTextBox
    Friend WithEvents panel_wait As Panel
    Friend WithEvents lbl_wait As Label
    Friend WithEvents prg_wait As ProgressBar
    Friend WithEvents tmr_rssGetFeed As Timer
    Friend WithEvents tmr_rssGetFeedNews As Timer
    Friend WithEvents tmr_rssGetSO As Timer
    Friend WithEvents tmr_changeImages As Timer
    Friend WithEvents tmr_updateSeries As Timer
    Friend WithEvents bWorker_getImages As System.ComponentModel.BackgroundWorker
    Friend WithEvents tray_so As NotifyIcon
End Class
