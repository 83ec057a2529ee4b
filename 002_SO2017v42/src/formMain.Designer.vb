<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMain))
        Me.flp_filters = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_allSeries = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_archive = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_toSee = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_filter = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.tb_filter = New System.Windows.Forms.TextBox()
        Me.flp_seriesList = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_topMenu = New System.Windows.Forms.FlowLayoutPanel()
        Me.panel_wait = New System.Windows.Forms.Panel()
        Me.prg_wait = New System.Windows.Forms.ProgressBar()
        Me.lbl_wait = New System.Windows.Forms.Label()
        Me.button_addSerie = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.button_removeSerie = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_updateDb = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.button_Options = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.button_onTop = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.button_expandRightSide = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.flp_seasons = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_episodesList = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_leftSide = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_showHide = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_rightSide = New System.Windows.Forms.FlowLayoutPanel()
        Me.tab_main = New System.Windows.Forms.TabControl()
        Me.tab_series = New System.Windows.Forms.TabPage()
        Me.tab_seriesExpanded = New System.Windows.Forms.TabControl()
        Me.tab_SeriesDetails = New System.Windows.Forms.TabPage()
        Me.rtb_serieComments = New System.Windows.Forms.RichTextBox()
        Me.bt_serieSubtitle = New System.Windows.Forms.Label()
        Me.bt_serieImdb = New System.Windows.Forms.Label()
        Me.bt_openSeriePath = New System.Windows.Forms.Label()
        Me.bt_editSeriePath = New System.Windows.Forms.Label()
        Me.bt_link2 = New System.Windows.Forms.Label()
        Me.bt_editLink2 = New System.Windows.Forms.Label()
        Me.bt_link1 = New System.Windows.Forms.Label()
        Me.bt_editLink1 = New System.Windows.Forms.Label()
        Me.cb_serieSubtitles = New System.Windows.Forms.ComboBox()
        Me.rtb_serieDetails = New System.Windows.Forms.RichTextBox()
        Me.tab_serieImages = New System.Windows.Forms.TabPage()
        Me.pb_seriesDetailsBanner = New System.Windows.Forms.PictureBox()
        Me.tab_serieActors = New System.Windows.Forms.TabPage()
        Me.tab_serieSettings = New System.Windows.Forms.TabPage()
        Me.pnl_rssConfig = New System.Windows.Forms.Panel()
        Me.LabelRssNamespaceClose = New System.Windows.Forms.Label()
        Me.lbl_SaveSerieRSS = New System.Windows.Forms.Label()
        Me.rtb_attributesAndCommands = New System.Windows.Forms.RichTextBox()
        Me.tb_rssNameSpaceLink = New System.Windows.Forms.TextBox()
        Me.lbl_attributesAndCommands = New System.Windows.Forms.Label()
        Me.ckb_attributesRss = New System.Windows.Forms.CheckBox()
        Me.LabelRssNamespaceEquals = New System.Windows.Forms.Label()
        Me.tb_attributeToMatch = New System.Windows.Forms.TextBox()
        Me.rtb_elementsAndCommands = New System.Windows.Forms.RichTextBox()
        Me.tb_rssNameSpace = New System.Windows.Forms.TextBox()
        Me.lbl_elementsAndCommands = New System.Windows.Forms.Label()
        Me.LabelRssNamespaceOpen = New System.Windows.Forms.Label()
        Me.ckb_showRssNotification = New System.Windows.Forms.CheckBox()
        Me.lbl_rssNameSpace = New System.Windows.Forms.Label()
        Me.tb_notKeywordsRss = New System.Windows.Forms.TextBox()
        Me.lbl_rssNotKeywords = New System.Windows.Forms.Label()
        Me.tb_elementToMatch = New System.Windows.Forms.TextBox()
        Me.tb_keywordsRss = New System.Windows.Forms.TextBox()
        Me.lbl_elementToMatch = New System.Windows.Forms.Label()
        Me.lbl_rssKeywords = New System.Windows.Forms.Label()
        Me.ckb_serieArchived = New System.Windows.Forms.CheckBox()
        Me.ckb_followRss = New System.Windows.Forms.CheckBox()
        Me.tab_episodes = New System.Windows.Forms.TabPage()
        Me.bt_episodeImdb = New System.Windows.Forms.Label()
        Me.rtb_episodeComments = New System.Windows.Forms.RichTextBox()
        Me.bt_openEpisodePath = New System.Windows.Forms.Label()
        Me.bt_editEpisodePath = New System.Windows.Forms.Label()
        Me.rtb_episodeDetails = New System.Windows.Forms.RichTextBox()
        Me.pb_episodeBanner = New System.Windows.Forms.PictureBox()
        Me.tab_rss = New System.Windows.Forms.TabPage()
        Me.lbl_checkRssNewsNow = New System.Windows.Forms.Label()
        Me.lbl_checkRssNow = New System.Windows.Forms.Label()
        Me.rtb_rss = New System.Windows.Forms.RichTextBox()
        Me.flp_backMostRightside = New System.Windows.Forms.FlowLayoutPanel()
        Me.tmr_refreshToken = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_rssGetFeed = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_rssGetFeedNews = New System.Windows.Forms.Timer(Me.components)
        Me.flp_filters.SuspendLayout()
        Me.flp_topMenu.SuspendLayout()
        Me.panel_wait.SuspendLayout()
        Me.flp_leftSide.SuspendLayout()
        Me.flp_showHide.SuspendLayout()
        Me.flp_rightSide.SuspendLayout()
        Me.tab_main.SuspendLayout()
        Me.tab_series.SuspendLayout()
        Me.tab_seriesExpanded.SuspendLayout()
        Me.tab_SeriesDetails.SuspendLayout()
        Me.tab_serieImages.SuspendLayout()
        CType(Me.pb_seriesDetailsBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_serieSettings.SuspendLayout()
        Me.pnl_rssConfig.SuspendLayout()
        Me.tab_episodes.SuspendLayout()
        CType(Me.pb_episodeBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_rss.SuspendLayout()
        Me.flp_backMostRightside.SuspendLayout()
        Me.SuspendLayout()
        '
        'flp_filters
        '
        Me.flp_filters.Controls.Add(Me.bt_allSeries)
        Me.flp_filters.Controls.Add(Me.bt_archive)
        Me.flp_filters.Controls.Add(Me.bt_toSee)
        Me.flp_filters.Controls.Add(Me.bt_filter)
        Me.flp_filters.Controls.Add(Me.tb_filter)
        Me.flp_filters.Location = New System.Drawing.Point(3, 3)
        Me.flp_filters.Name = "flp_filters"
        Me.flp_filters.Size = New System.Drawing.Size(533, 30)
        Me.flp_filters.TabIndex = 5
        '
        'bt_allSeries
        '
        Me.bt_allSeries.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_allSeries.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_allSeries.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_allSeries.BorderRadius = 0
        Me.bt_allSeries.ButtonText = "All series"
        Me.bt_allSeries.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_allSeries.DisabledColor = System.Drawing.Color.Gray
        Me.bt_allSeries.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_allSeries.Iconimage = CType(resources.GetObject("bt_allSeries.Iconimage"), System.Drawing.Image)
        Me.bt_allSeries.Iconimage_right = Nothing
        Me.bt_allSeries.Iconimage_right_Selected = Nothing
        Me.bt_allSeries.Iconimage_Selected = Nothing
        Me.bt_allSeries.IconMarginLeft = 0
        Me.bt_allSeries.IconMarginRight = 0
        Me.bt_allSeries.IconRightVisible = True
        Me.bt_allSeries.IconRightZoom = 0.0R
        Me.bt_allSeries.IconVisible = True
        Me.bt_allSeries.IconZoom = 100.0R
        Me.bt_allSeries.IsTab = False
        Me.bt_allSeries.Location = New System.Drawing.Point(3, 3)
        Me.bt_allSeries.Name = "bt_allSeries"
        Me.bt_allSeries.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_allSeries.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.bt_allSeries.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_allSeries.selected = False
        Me.bt_allSeries.Size = New System.Drawing.Size(107, 25)
        Me.bt_allSeries.TabIndex = 9
        Me.bt_allSeries.Text = "All series"
        Me.bt_allSeries.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_allSeries.Textcolor = System.Drawing.Color.White
        Me.bt_allSeries.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'bt_archive
        '
        Me.bt_archive.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_archive.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_archive.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_archive.BorderRadius = 0
        Me.bt_archive.ButtonText = "Archive"
        Me.bt_archive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_archive.DisabledColor = System.Drawing.Color.Gray
        Me.bt_archive.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_archive.Iconimage = CType(resources.GetObject("bt_archive.Iconimage"), System.Drawing.Image)
        Me.bt_archive.Iconimage_right = Nothing
        Me.bt_archive.Iconimage_right_Selected = Nothing
        Me.bt_archive.Iconimage_Selected = Nothing
        Me.bt_archive.IconMarginLeft = 0
        Me.bt_archive.IconMarginRight = 0
        Me.bt_archive.IconRightVisible = True
        Me.bt_archive.IconRightZoom = 0.0R
        Me.bt_archive.IconVisible = True
        Me.bt_archive.IconZoom = 100.0R
        Me.bt_archive.IsTab = False
        Me.bt_archive.Location = New System.Drawing.Point(116, 3)
        Me.bt_archive.Name = "bt_archive"
        Me.bt_archive.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_archive.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.bt_archive.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_archive.selected = False
        Me.bt_archive.Size = New System.Drawing.Size(107, 25)
        Me.bt_archive.TabIndex = 10
        Me.bt_archive.Text = "Archive"
        Me.bt_archive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_archive.Textcolor = System.Drawing.Color.White
        Me.bt_archive.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'bt_toSee
        '
        Me.bt_toSee.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_toSee.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_toSee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_toSee.BorderRadius = 0
        Me.bt_toSee.ButtonText = "To watch"
        Me.bt_toSee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_toSee.DisabledColor = System.Drawing.Color.Gray
        Me.bt_toSee.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_toSee.Iconimage = CType(resources.GetObject("bt_toSee.Iconimage"), System.Drawing.Image)
        Me.bt_toSee.Iconimage_right = Nothing
        Me.bt_toSee.Iconimage_right_Selected = Nothing
        Me.bt_toSee.Iconimage_Selected = Nothing
        Me.bt_toSee.IconMarginLeft = 0
        Me.bt_toSee.IconMarginRight = 0
        Me.bt_toSee.IconRightVisible = True
        Me.bt_toSee.IconRightZoom = 0.0R
        Me.bt_toSee.IconVisible = True
        Me.bt_toSee.IconZoom = 100.0R
        Me.bt_toSee.IsTab = False
        Me.bt_toSee.Location = New System.Drawing.Point(229, 3)
        Me.bt_toSee.Name = "bt_toSee"
        Me.bt_toSee.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_toSee.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.bt_toSee.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_toSee.selected = False
        Me.bt_toSee.Size = New System.Drawing.Size(107, 25)
        Me.bt_toSee.TabIndex = 11
        Me.bt_toSee.Text = "To watch"
        Me.bt_toSee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_toSee.Textcolor = System.Drawing.Color.White
        Me.bt_toSee.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'bt_filter
        '
        Me.bt_filter.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_filter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_filter.BorderRadius = 0
        Me.bt_filter.ButtonText = ""
        Me.bt_filter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_filter.DisabledColor = System.Drawing.Color.Gray
        Me.bt_filter.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_filter.Iconimage = CType(resources.GetObject("bt_filter.Iconimage"), System.Drawing.Image)
        Me.bt_filter.Iconimage_right = Nothing
        Me.bt_filter.Iconimage_right_Selected = Nothing
        Me.bt_filter.Iconimage_Selected = Nothing
        Me.bt_filter.IconMarginLeft = 0
        Me.bt_filter.IconMarginRight = 0
        Me.bt_filter.IconRightVisible = True
        Me.bt_filter.IconRightZoom = 0.0R
        Me.bt_filter.IconVisible = True
        Me.bt_filter.IconZoom = 90.0R
        Me.bt_filter.IsTab = False
        Me.bt_filter.Location = New System.Drawing.Point(342, 3)
        Me.bt_filter.Name = "bt_filter"
        Me.bt_filter.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_filter.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.bt_filter.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_filter.selected = False
        Me.bt_filter.Size = New System.Drawing.Size(25, 25)
        Me.bt_filter.TabIndex = 14
        Me.bt_filter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_filter.Textcolor = System.Drawing.Color.White
        Me.bt_filter.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'tb_filter
        '
        Me.tb_filter.Location = New System.Drawing.Point(373, 3)
        Me.tb_filter.Name = "tb_filter"
        Me.tb_filter.Size = New System.Drawing.Size(154, 20)
        Me.tb_filter.TabIndex = 13
        '
        'flp_seriesList
        '
        Me.flp_seriesList.AutoScroll = True
        Me.flp_seriesList.Location = New System.Drawing.Point(3, 257)
        Me.flp_seriesList.Name = "flp_seriesList"
        Me.flp_seriesList.Size = New System.Drawing.Size(533, 203)
        Me.flp_seriesList.TabIndex = 6
        '
        'flp_topMenu
        '
        Me.flp_topMenu.Controls.Add(Me.panel_wait)
        Me.flp_topMenu.Controls.Add(Me.button_addSerie)
        Me.flp_topMenu.Controls.Add(Me.button_removeSerie)
        Me.flp_topMenu.Controls.Add(Me.bt_updateDb)
        Me.flp_topMenu.Controls.Add(Me.button_Options)
        Me.flp_topMenu.Controls.Add(Me.button_onTop)
        Me.flp_topMenu.Controls.Add(Me.button_expandRightSide)
        Me.flp_topMenu.Location = New System.Drawing.Point(3, 3)
        Me.flp_topMenu.Name = "flp_topMenu"
        Me.flp_topMenu.Size = New System.Drawing.Size(533, 30)
        Me.flp_topMenu.TabIndex = 6
        '
        'panel_wait
        '
        Me.panel_wait.Controls.Add(Me.prg_wait)
        Me.panel_wait.Controls.Add(Me.lbl_wait)
        Me.panel_wait.Location = New System.Drawing.Point(3, 3)
        Me.panel_wait.Name = "panel_wait"
        Me.panel_wait.Size = New System.Drawing.Size(482, 25)
        Me.panel_wait.TabIndex = 14
        '
        'prg_wait
        '
        Me.prg_wait.Location = New System.Drawing.Point(3, 3)
        Me.prg_wait.Name = "prg_wait"
        Me.prg_wait.Size = New System.Drawing.Size(157, 20)
        Me.prg_wait.TabIndex = 1
        '
        'lbl_wait
        '
        Me.lbl_wait.AutoSize = True
        Me.lbl_wait.Location = New System.Drawing.Point(166, 6)
        Me.lbl_wait.Name = "lbl_wait"
        Me.lbl_wait.Size = New System.Drawing.Size(57, 13)
        Me.lbl_wait.TabIndex = 0
        Me.lbl_wait.Text = "Loading ..."
        '
        'button_addSerie
        '
        Me.button_addSerie.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_addSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_addSerie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button_addSerie.BorderRadius = 0
        Me.button_addSerie.ButtonText = "button_addSerie"
        Me.button_addSerie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_addSerie.DisabledColor = System.Drawing.Color.Gray
        Me.button_addSerie.Iconcolor = System.Drawing.Color.Transparent
        Me.button_addSerie.Iconimage = CType(resources.GetObject("button_addSerie.Iconimage"), System.Drawing.Image)
        Me.button_addSerie.Iconimage_right = Nothing
        Me.button_addSerie.Iconimage_right_Selected = Nothing
        Me.button_addSerie.Iconimage_Selected = Nothing
        Me.button_addSerie.IconMarginLeft = 0
        Me.button_addSerie.IconMarginRight = 0
        Me.button_addSerie.IconRightVisible = True
        Me.button_addSerie.IconRightZoom = 0.0R
        Me.button_addSerie.IconVisible = True
        Me.button_addSerie.IconZoom = 100.0R
        Me.button_addSerie.IsTab = False
        Me.button_addSerie.Location = New System.Drawing.Point(3, 34)
        Me.button_addSerie.Name = "button_addSerie"
        Me.button_addSerie.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_addSerie.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.button_addSerie.OnHoverTextColor = System.Drawing.Color.White
        Me.button_addSerie.selected = False
        Me.button_addSerie.Size = New System.Drawing.Size(110, 25)
        Me.button_addSerie.TabIndex = 1
        Me.button_addSerie.Text = "button_addSerie"
        Me.button_addSerie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button_addSerie.Textcolor = System.Drawing.Color.White
        Me.button_addSerie.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'button_removeSerie
        '
        Me.button_removeSerie.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_removeSerie.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_removeSerie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button_removeSerie.BorderRadius = 0
        Me.button_removeSerie.ButtonText = "rem Serierem Serie"
        Me.button_removeSerie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_removeSerie.DisabledColor = System.Drawing.Color.Gray
        Me.button_removeSerie.Iconcolor = System.Drawing.Color.Transparent
        Me.button_removeSerie.Iconimage = CType(resources.GetObject("button_removeSerie.Iconimage"), System.Drawing.Image)
        Me.button_removeSerie.Iconimage_right = Nothing
        Me.button_removeSerie.Iconimage_right_Selected = Nothing
        Me.button_removeSerie.Iconimage_Selected = Nothing
        Me.button_removeSerie.IconMarginLeft = 0
        Me.button_removeSerie.IconMarginRight = 0
        Me.button_removeSerie.IconRightVisible = True
        Me.button_removeSerie.IconRightZoom = 0.0R
        Me.button_removeSerie.IconVisible = True
        Me.button_removeSerie.IconZoom = 90.0R
        Me.button_removeSerie.IsTab = False
        Me.button_removeSerie.Location = New System.Drawing.Point(119, 34)
        Me.button_removeSerie.Name = "button_removeSerie"
        Me.button_removeSerie.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_removeSerie.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.button_removeSerie.OnHoverTextColor = System.Drawing.Color.White
        Me.button_removeSerie.selected = False
        Me.button_removeSerie.Size = New System.Drawing.Size(110, 25)
        Me.button_removeSerie.TabIndex = 2
        Me.button_removeSerie.Text = "rem Serierem Serie"
        Me.button_removeSerie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button_removeSerie.Textcolor = System.Drawing.Color.White
        Me.button_removeSerie.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'bt_updateDb
        '
        Me.bt_updateDb.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_updateDb.BackColor = System.Drawing.Color.Silver
        Me.bt_updateDb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_updateDb.BorderRadius = 0
        Me.bt_updateDb.ButtonText = "Update"
        Me.bt_updateDb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_updateDb.DisabledColor = System.Drawing.Color.Gray
        Me.bt_updateDb.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_updateDb.Iconimage = CType(resources.GetObject("bt_updateDb.Iconimage"), System.Drawing.Image)
        Me.bt_updateDb.Iconimage_right = Nothing
        Me.bt_updateDb.Iconimage_right_Selected = Nothing
        Me.bt_updateDb.Iconimage_Selected = Nothing
        Me.bt_updateDb.IconMarginLeft = 0
        Me.bt_updateDb.IconMarginRight = 0
        Me.bt_updateDb.IconRightVisible = True
        Me.bt_updateDb.IconRightZoom = 0.0R
        Me.bt_updateDb.IconVisible = True
        Me.bt_updateDb.IconZoom = 90.0R
        Me.bt_updateDb.IsTab = False
        Me.bt_updateDb.Location = New System.Drawing.Point(235, 34)
        Me.bt_updateDb.Name = "bt_updateDb"
        Me.bt_updateDb.Normalcolor = System.Drawing.Color.Silver
        Me.bt_updateDb.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.bt_updateDb.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_updateDb.selected = False
        Me.bt_updateDb.Size = New System.Drawing.Size(110, 25)
        Me.bt_updateDb.TabIndex = 15
        Me.bt_updateDb.Text = "Update"
        Me.bt_updateDb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_updateDb.Textcolor = System.Drawing.Color.White
        Me.bt_updateDb.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'button_Options
        '
        Me.button_Options.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_Options.BackColor = System.Drawing.Color.Silver
        Me.button_Options.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button_Options.BorderRadius = 0
        Me.button_Options.ButtonText = "Options"
        Me.button_Options.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_Options.DisabledColor = System.Drawing.Color.Gray
        Me.button_Options.Iconcolor = System.Drawing.Color.Transparent
        Me.button_Options.Iconimage = CType(resources.GetObject("button_Options.Iconimage"), System.Drawing.Image)
        Me.button_Options.Iconimage_right = Nothing
        Me.button_Options.Iconimage_right_Selected = Nothing
        Me.button_Options.Iconimage_Selected = Nothing
        Me.button_Options.IconMarginLeft = 0
        Me.button_Options.IconMarginRight = 0
        Me.button_Options.IconRightVisible = True
        Me.button_Options.IconRightZoom = 0.0R
        Me.button_Options.IconVisible = True
        Me.button_Options.IconZoom = 90.0R
        Me.button_Options.IsTab = False
        Me.button_Options.Location = New System.Drawing.Point(351, 34)
        Me.button_Options.Name = "button_Options"
        Me.button_Options.Normalcolor = System.Drawing.Color.Silver
        Me.button_Options.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.button_Options.OnHoverTextColor = System.Drawing.Color.White
        Me.button_Options.selected = False
        Me.button_Options.Size = New System.Drawing.Size(110, 25)
        Me.button_Options.TabIndex = 3
        Me.button_Options.Text = "Options"
        Me.button_Options.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button_Options.Textcolor = System.Drawing.Color.White
        Me.button_Options.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'button_onTop
        '
        Me.button_onTop.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_onTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_onTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button_onTop.BorderRadius = 0
        Me.button_onTop.ButtonText = ""
        Me.button_onTop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_onTop.DisabledColor = System.Drawing.Color.Gray
        Me.button_onTop.Iconcolor = System.Drawing.Color.Transparent
        Me.button_onTop.Iconimage = CType(resources.GetObject("button_onTop.Iconimage"), System.Drawing.Image)
        Me.button_onTop.Iconimage_right = Nothing
        Me.button_onTop.Iconimage_right_Selected = Nothing
        Me.button_onTop.Iconimage_Selected = Nothing
        Me.button_onTop.IconMarginLeft = 0
        Me.button_onTop.IconMarginRight = 0
        Me.button_onTop.IconRightVisible = True
        Me.button_onTop.IconRightZoom = 0.0R
        Me.button_onTop.IconVisible = True
        Me.button_onTop.IconZoom = 70.0R
        Me.button_onTop.IsTab = False
        Me.button_onTop.Location = New System.Drawing.Point(467, 34)
        Me.button_onTop.Name = "button_onTop"
        Me.button_onTop.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_onTop.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.button_onTop.OnHoverTextColor = System.Drawing.Color.White
        Me.button_onTop.selected = False
        Me.button_onTop.Size = New System.Drawing.Size(25, 25)
        Me.button_onTop.TabIndex = 4
        Me.button_onTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button_onTop.Textcolor = System.Drawing.Color.White
        Me.button_onTop.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'button_expandRightSide
        '
        Me.button_expandRightSide.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_expandRightSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_expandRightSide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.button_expandRightSide.BorderRadius = 0
        Me.button_expandRightSide.ButtonText = ""
        Me.button_expandRightSide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_expandRightSide.DisabledColor = System.Drawing.Color.Gray
        Me.button_expandRightSide.Iconcolor = System.Drawing.Color.Transparent
        Me.button_expandRightSide.Iconimage = CType(resources.GetObject("button_expandRightSide.Iconimage"), System.Drawing.Image)
        Me.button_expandRightSide.Iconimage_right = Nothing
        Me.button_expandRightSide.Iconimage_right_Selected = Nothing
        Me.button_expandRightSide.Iconimage_Selected = Nothing
        Me.button_expandRightSide.IconMarginLeft = 0
        Me.button_expandRightSide.IconMarginRight = 0
        Me.button_expandRightSide.IconRightVisible = True
        Me.button_expandRightSide.IconRightZoom = 0.0R
        Me.button_expandRightSide.IconVisible = True
        Me.button_expandRightSide.IconZoom = 70.0R
        Me.button_expandRightSide.IsTab = False
        Me.button_expandRightSide.Location = New System.Drawing.Point(498, 34)
        Me.button_expandRightSide.Name = "button_expandRightSide"
        Me.button_expandRightSide.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.button_expandRightSide.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.button_expandRightSide.OnHoverTextColor = System.Drawing.Color.White
        Me.button_expandRightSide.selected = False
        Me.button_expandRightSide.Size = New System.Drawing.Size(25, 25)
        Me.button_expandRightSide.TabIndex = 5
        Me.button_expandRightSide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.button_expandRightSide.Textcolor = System.Drawing.Color.White
        Me.button_expandRightSide.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'flp_seasons
        '
        Me.flp_seasons.AutoScroll = True
        Me.flp_seasons.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flp_seasons.Location = New System.Drawing.Point(3, 39)
        Me.flp_seasons.Name = "flp_seasons"
        Me.flp_seasons.Size = New System.Drawing.Size(533, 60)
        Me.flp_seasons.TabIndex = 6
        '
        'flp_episodesList
        '
        Me.flp_episodesList.AutoScroll = True
        Me.flp_episodesList.Location = New System.Drawing.Point(3, 105)
        Me.flp_episodesList.Name = "flp_episodesList"
        Me.flp_episodesList.Size = New System.Drawing.Size(533, 146)
        Me.flp_episodesList.TabIndex = 7
        '
        'flp_leftSide
        '
        Me.flp_leftSide.Controls.Add(Me.flp_topMenu)
        Me.flp_leftSide.Controls.Add(Me.flp_showHide)
        Me.flp_leftSide.Location = New System.Drawing.Point(0, 0)
        Me.flp_leftSide.Name = "flp_leftSide"
        Me.flp_leftSide.Size = New System.Drawing.Size(552, 630)
        Me.flp_leftSide.TabIndex = 8
        '
        'flp_showHide
        '
        Me.flp_showHide.Controls.Add(Me.flp_filters)
        Me.flp_showHide.Controls.Add(Me.flp_seasons)
        Me.flp_showHide.Controls.Add(Me.flp_episodesList)
        Me.flp_showHide.Controls.Add(Me.flp_seriesList)
        Me.flp_showHide.Location = New System.Drawing.Point(3, 39)
        Me.flp_showHide.Name = "flp_showHide"
        Me.flp_showHide.Size = New System.Drawing.Size(540, 585)
        Me.flp_showHide.TabIndex = 14
        '
        'flp_rightSide
        '
        Me.flp_rightSide.Controls.Add(Me.tab_main)
        Me.flp_rightSide.Location = New System.Drawing.Point(3, 3)
        Me.flp_rightSide.Name = "flp_rightSide"
        Me.flp_rightSide.Size = New System.Drawing.Size(343, 624)
        Me.flp_rightSide.TabIndex = 13
        '
        'tab_main
        '
        Me.tab_main.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tab_main.Controls.Add(Me.tab_series)
        Me.tab_main.Controls.Add(Me.tab_episodes)
        Me.tab_main.Controls.Add(Me.tab_rss)
        Me.tab_main.Location = New System.Drawing.Point(3, 3)
        Me.tab_main.Name = "tab_main"
        Me.tab_main.SelectedIndex = 0
        Me.tab_main.Size = New System.Drawing.Size(339, 621)
        Me.tab_main.TabIndex = 0
        '
        'tab_series
        '
        Me.tab_series.Controls.Add(Me.tab_seriesExpanded)
        Me.tab_series.Location = New System.Drawing.Point(4, 25)
        Me.tab_series.Name = "tab_series"
        Me.tab_series.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_series.Size = New System.Drawing.Size(331, 592)
        Me.tab_series.TabIndex = 0
        Me.tab_series.Text = "Series"
        Me.tab_series.UseVisualStyleBackColor = True
        '
        'tab_seriesExpanded
        '
        Me.tab_seriesExpanded.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tab_seriesExpanded.Controls.Add(Me.tab_SeriesDetails)
        Me.tab_seriesExpanded.Controls.Add(Me.tab_serieImages)
        Me.tab_seriesExpanded.Controls.Add(Me.tab_serieActors)
        Me.tab_seriesExpanded.Controls.Add(Me.tab_serieSettings)
        Me.tab_seriesExpanded.Location = New System.Drawing.Point(3, 9)
        Me.tab_seriesExpanded.Name = "tab_seriesExpanded"
        Me.tab_seriesExpanded.SelectedIndex = 0
        Me.tab_seriesExpanded.Size = New System.Drawing.Size(323, 577)
        Me.tab_seriesExpanded.TabIndex = 1
        '
        'tab_SeriesDetails
        '
        Me.tab_SeriesDetails.Controls.Add(Me.rtb_serieComments)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_serieSubtitle)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_serieImdb)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_openSeriePath)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_editSeriePath)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_link2)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_editLink2)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_link1)
        Me.tab_SeriesDetails.Controls.Add(Me.bt_editLink1)
        Me.tab_SeriesDetails.Controls.Add(Me.cb_serieSubtitles)
        Me.tab_SeriesDetails.Controls.Add(Me.rtb_serieDetails)
        Me.tab_SeriesDetails.Location = New System.Drawing.Point(4, 25)
        Me.tab_SeriesDetails.Name = "tab_SeriesDetails"
        Me.tab_SeriesDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_SeriesDetails.Size = New System.Drawing.Size(315, 548)
        Me.tab_SeriesDetails.TabIndex = 0
        Me.tab_SeriesDetails.Text = "Serie Details"
        Me.tab_SeriesDetails.UseVisualStyleBackColor = True
        '
        'rtb_serieComments
        '
        Me.rtb_serieComments.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_serieComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_serieComments.Location = New System.Drawing.Point(5, 433)
        Me.rtb_serieComments.Name = "rtb_serieComments"
        Me.rtb_serieComments.Size = New System.Drawing.Size(303, 109)
        Me.rtb_serieComments.TabIndex = 2
        Me.rtb_serieComments.Text = ""
        '
        'bt_serieSubtitle
        '
        Me.bt_serieSubtitle.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_serieSubtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_serieSubtitle.Location = New System.Drawing.Point(5, 409)
        Me.bt_serieSubtitle.Name = "bt_serieSubtitle"
        Me.bt_serieSubtitle.Size = New System.Drawing.Size(149, 18)
        Me.bt_serieSubtitle.TabIndex = 20
        Me.bt_serieSubtitle.Text = "Label6"
        Me.bt_serieSubtitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_serieImdb
        '
        Me.bt_serieImdb.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_serieImdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_serieImdb.Location = New System.Drawing.Point(5, 378)
        Me.bt_serieImdb.Name = "bt_serieImdb"
        Me.bt_serieImdb.Size = New System.Drawing.Size(303, 25)
        Me.bt_serieImdb.TabIndex = 19
        Me.bt_serieImdb.Text = "Label5"
        Me.bt_serieImdb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_openSeriePath
        '
        Me.bt_openSeriePath.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_openSeriePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_openSeriePath.Location = New System.Drawing.Point(53, 328)
        Me.bt_openSeriePath.Name = "bt_openSeriePath"
        Me.bt_openSeriePath.Size = New System.Drawing.Size(255, 45)
        Me.bt_openSeriePath.TabIndex = 18
        Me.bt_openSeriePath.Text = "Label3"
        Me.bt_openSeriePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_editSeriePath
        '
        Me.bt_editSeriePath.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_editSeriePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_editSeriePath.Location = New System.Drawing.Point(5, 328)
        Me.bt_editSeriePath.Name = "bt_editSeriePath"
        Me.bt_editSeriePath.Size = New System.Drawing.Size(45, 45)
        Me.bt_editSeriePath.TabIndex = 17
        Me.bt_editSeriePath.Text = "Label1"
        Me.bt_editSeriePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_link2
        '
        Me.bt_link2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_link2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_link2.Location = New System.Drawing.Point(53, 280)
        Me.bt_link2.Name = "bt_link2"
        Me.bt_link2.Size = New System.Drawing.Size(255, 45)
        Me.bt_link2.TabIndex = 16
        Me.bt_link2.Text = "Label1"
        Me.bt_link2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_editLink2
        '
        Me.bt_editLink2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_editLink2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_editLink2.Location = New System.Drawing.Point(5, 280)
        Me.bt_editLink2.Name = "bt_editLink2"
        Me.bt_editLink2.Size = New System.Drawing.Size(45, 45)
        Me.bt_editLink2.TabIndex = 15
        Me.bt_editLink2.Text = "Label1"
        Me.bt_editLink2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_link1
        '
        Me.bt_link1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_link1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_link1.Location = New System.Drawing.Point(54, 231)
        Me.bt_link1.Name = "bt_link1"
        Me.bt_link1.Size = New System.Drawing.Size(255, 45)
        Me.bt_link1.TabIndex = 14
        Me.bt_link1.Text = "Label1"
        Me.bt_link1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_editLink1
        '
        Me.bt_editLink1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_editLink1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_editLink1.Location = New System.Drawing.Point(5, 231)
        Me.bt_editLink1.Name = "bt_editLink1"
        Me.bt_editLink1.Size = New System.Drawing.Size(45, 45)
        Me.bt_editLink1.TabIndex = 13
        Me.bt_editLink1.Text = "Edit Link1aaaaaaaaaa"
        Me.bt_editLink1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_serieSubtitles
        '
        Me.cb_serieSubtitles.FormattingEnabled = True
        Me.cb_serieSubtitles.Location = New System.Drawing.Point(160, 406)
        Me.cb_serieSubtitles.Name = "cb_serieSubtitles"
        Me.cb_serieSubtitles.Size = New System.Drawing.Size(148, 21)
        Me.cb_serieSubtitles.TabIndex = 12
        '
        'rtb_serieDetails
        '
        Me.rtb_serieDetails.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_serieDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_serieDetails.Location = New System.Drawing.Point(5, 5)
        Me.rtb_serieDetails.Name = "rtb_serieDetails"
        Me.rtb_serieDetails.ReadOnly = True
        Me.rtb_serieDetails.Size = New System.Drawing.Size(303, 222)
        Me.rtb_serieDetails.TabIndex = 1
        Me.rtb_serieDetails.Text = ""
        '
        'tab_serieImages
        '
        Me.tab_serieImages.Controls.Add(Me.pb_seriesDetailsBanner)
        Me.tab_serieImages.Location = New System.Drawing.Point(4, 25)
        Me.tab_serieImages.Name = "tab_serieImages"
        Me.tab_serieImages.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_serieImages.Size = New System.Drawing.Size(315, 548)
        Me.tab_serieImages.TabIndex = 1
        Me.tab_serieImages.Text = "Images"
        Me.tab_serieImages.UseVisualStyleBackColor = True
        '
        'pb_seriesDetailsBanner
        '
        Me.pb_seriesDetailsBanner.InitialImage = Nothing
        Me.pb_seriesDetailsBanner.Location = New System.Drawing.Point(3, 3)
        Me.pb_seriesDetailsBanner.Name = "pb_seriesDetailsBanner"
        Me.pb_seriesDetailsBanner.Size = New System.Drawing.Size(306, 58)
        Me.pb_seriesDetailsBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_seriesDetailsBanner.TabIndex = 1
        Me.pb_seriesDetailsBanner.TabStop = False
        '
        'tab_serieActors
        '
        Me.tab_serieActors.Location = New System.Drawing.Point(4, 25)
        Me.tab_serieActors.Name = "tab_serieActors"
        Me.tab_serieActors.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_serieActors.Size = New System.Drawing.Size(315, 548)
        Me.tab_serieActors.TabIndex = 2
        Me.tab_serieActors.Text = "Actors"
        Me.tab_serieActors.UseVisualStyleBackColor = True
        '
        'tab_serieSettings
        '
        Me.tab_serieSettings.Controls.Add(Me.pnl_rssConfig)
        Me.tab_serieSettings.Controls.Add(Me.ckb_serieArchived)
        Me.tab_serieSettings.Controls.Add(Me.ckb_followRss)
        Me.tab_serieSettings.Location = New System.Drawing.Point(4, 25)
        Me.tab_serieSettings.Name = "tab_serieSettings"
        Me.tab_serieSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_serieSettings.Size = New System.Drawing.Size(315, 548)
        Me.tab_serieSettings.TabIndex = 3
        Me.tab_serieSettings.Text = "Serie Config"
        Me.tab_serieSettings.UseVisualStyleBackColor = True
        '
        'pnl_rssConfig
        '
        Me.pnl_rssConfig.Controls.Add(Me.LabelRssNamespaceClose)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_SaveSerieRSS)
        Me.pnl_rssConfig.Controls.Add(Me.rtb_attributesAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.tb_rssNameSpaceLink)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_attributesAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.ckb_attributesRss)
        Me.pnl_rssConfig.Controls.Add(Me.LabelRssNamespaceEquals)
        Me.pnl_rssConfig.Controls.Add(Me.tb_attributeToMatch)
        Me.pnl_rssConfig.Controls.Add(Me.rtb_elementsAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.tb_rssNameSpace)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_elementsAndCommands)
        Me.pnl_rssConfig.Controls.Add(Me.LabelRssNamespaceOpen)
        Me.pnl_rssConfig.Controls.Add(Me.ckb_showRssNotification)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssNameSpace)
        Me.pnl_rssConfig.Controls.Add(Me.tb_notKeywordsRss)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssNotKeywords)
        Me.pnl_rssConfig.Controls.Add(Me.tb_elementToMatch)
        Me.pnl_rssConfig.Controls.Add(Me.tb_keywordsRss)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_elementToMatch)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssKeywords)
        Me.pnl_rssConfig.Location = New System.Drawing.Point(6, 43)
        Me.pnl_rssConfig.Name = "pnl_rssConfig"
        Me.pnl_rssConfig.Size = New System.Drawing.Size(303, 499)
        Me.pnl_rssConfig.TabIndex = 34
        '
        'LabelRssNamespaceClose
        '
        Me.LabelRssNamespaceClose.AutoSize = True
        Me.LabelRssNamespaceClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRssNamespaceClose.Location = New System.Drawing.Point(279, 166)
        Me.LabelRssNamespaceClose.Name = "LabelRssNamespaceClose"
        Me.LabelRssNamespaceClose.Size = New System.Drawing.Size(20, 13)
        Me.LabelRssNamespaceClose.TabIndex = 39
        Me.LabelRssNamespaceClose.Text = """>"
        '
        'lbl_SaveSerieRSS
        '
        Me.lbl_SaveSerieRSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SaveSerieRSS.Location = New System.Drawing.Point(122, 460)
        Me.lbl_SaveSerieRSS.Name = "lbl_SaveSerieRSS"
        Me.lbl_SaveSerieRSS.Size = New System.Drawing.Size(65, 30)
        Me.lbl_SaveSerieRSS.TabIndex = 33
        Me.lbl_SaveSerieRSS.Text = "SAVE CHANGES"
        '
        'rtb_attributesAndCommands
        '
        Me.rtb_attributesAndCommands.Location = New System.Drawing.Point(6, 363)
        Me.rtb_attributesAndCommands.Name = "rtb_attributesAndCommands"
        Me.rtb_attributesAndCommands.Size = New System.Drawing.Size(291, 90)
        Me.rtb_attributesAndCommands.TabIndex = 30
        Me.rtb_attributesAndCommands.Text = "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]" & Global.Microsoft.VisualBasic.ChrW(10) & "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]"
        '
        'tb_rssNameSpaceLink
        '
        Me.tb_rssNameSpaceLink.Location = New System.Drawing.Point(27, 163)
        Me.tb_rssNameSpaceLink.Name = "tb_rssNameSpaceLink"
        Me.tb_rssNameSpaceLink.Size = New System.Drawing.Size(247, 20)
        Me.tb_rssNameSpaceLink.TabIndex = 38
        '
        'lbl_attributesAndCommands
        '
        Me.lbl_attributesAndCommands.AutoSize = True
        Me.lbl_attributesAndCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_attributesAndCommands.Location = New System.Drawing.Point(66, 342)
        Me.lbl_attributesAndCommands.Name = "lbl_attributesAndCommands"
        Me.lbl_attributesAndCommands.Size = New System.Drawing.Size(193, 13)
        Me.lbl_attributesAndCommands.TabIndex = 29
        Me.lbl_attributesAndCommands.Text = "Attributes to grab and commands"
        '
        'ckb_attributesRss
        '
        Me.ckb_attributesRss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attributesRss.Location = New System.Drawing.Point(6, 303)
        Me.ckb_attributesRss.Name = "ckb_attributesRss"
        Me.ckb_attributesRss.Size = New System.Drawing.Size(82, 30)
        Me.ckb_attributesRss.TabIndex = 27
        Me.ckb_attributesRss.Text = "Attributes"
        Me.ckb_attributesRss.UseVisualStyleBackColor = True
        '
        'LabelRssNamespaceEquals
        '
        Me.LabelRssNamespaceEquals.AutoSize = True
        Me.LabelRssNamespaceEquals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRssNamespaceEquals.Location = New System.Drawing.Point(3, 166)
        Me.LabelRssNamespaceEquals.Name = "LabelRssNamespaceEquals"
        Me.LabelRssNamespaceEquals.Size = New System.Drawing.Size(20, 13)
        Me.LabelRssNamespaceEquals.TabIndex = 37
        Me.LabelRssNamespaceEquals.Text = "=" & """"
        '
        'tb_attributeToMatch
        '
        Me.tb_attributeToMatch.Location = New System.Drawing.Point(94, 308)
        Me.tb_attributeToMatch.Name = "tb_attributeToMatch"
        Me.tb_attributeToMatch.Size = New System.Drawing.Size(203, 20)
        Me.tb_attributeToMatch.TabIndex = 28
        '
        'rtb_elementsAndCommands
        '
        Me.rtb_elementsAndCommands.Location = New System.Drawing.Point(6, 207)
        Me.rtb_elementsAndCommands.Name = "rtb_elementsAndCommands"
        Me.rtb_elementsAndCommands.Size = New System.Drawing.Size(291, 90)
        Me.rtb_elementsAndCommands.TabIndex = 31
        Me.rtb_elementsAndCommands.Text = "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]" & Global.Microsoft.VisualBasic.ChrW(10) & "[elementName;" & Global.Microsoft.VisualBasic.ChrW(10) & "download>path;" & Global.Microsoft.VisualBasic.ChrW(10) & "run>path]"
        '
        'tb_rssNameSpace
        '
        Me.tb_rssNameSpace.Location = New System.Drawing.Point(158, 140)
        Me.tb_rssNameSpace.Name = "tb_rssNameSpace"
        Me.tb_rssNameSpace.Size = New System.Drawing.Size(139, 20)
        Me.tb_rssNameSpace.TabIndex = 36
        '
        'lbl_elementsAndCommands
        '
        Me.lbl_elementsAndCommands.AutoSize = True
        Me.lbl_elementsAndCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_elementsAndCommands.Location = New System.Drawing.Point(66, 188)
        Me.lbl_elementsAndCommands.Name = "lbl_elementsAndCommands"
        Me.lbl_elementsAndCommands.Size = New System.Drawing.Size(190, 13)
        Me.lbl_elementsAndCommands.TabIndex = 26
        Me.lbl_elementsAndCommands.Text = "Elements to grab and commands"
        '
        'LabelRssNamespaceOpen
        '
        Me.LabelRssNamespaceOpen.AutoSize = True
        Me.LabelRssNamespaceOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRssNamespaceOpen.Location = New System.Drawing.Point(3, 143)
        Me.LabelRssNamespaceOpen.Name = "LabelRssNamespaceOpen"
        Me.LabelRssNamespaceOpen.Size = New System.Drawing.Size(149, 13)
        Me.LabelRssNamespaceOpen.TabIndex = 35
        Me.LabelRssNamespaceOpen.Text = "<rss version=""x.y"" xmlns:"
        '
        'ckb_showRssNotification
        '
        Me.ckb_showRssNotification.AutoSize = True
        Me.ckb_showRssNotification.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_showRssNotification.Location = New System.Drawing.Point(17, 13)
        Me.ckb_showRssNotification.Name = "ckb_showRssNotification"
        Me.ckb_showRssNotification.Size = New System.Drawing.Size(280, 17)
        Me.ckb_showRssNotification.TabIndex = 18
        Me.ckb_showRssNotification.Text = "Show notification when one element is found"
        Me.ckb_showRssNotification.UseVisualStyleBackColor = True
        '
        'lbl_rssNameSpace
        '
        Me.lbl_rssNameSpace.AutoSize = True
        Me.lbl_rssNameSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNameSpace.Location = New System.Drawing.Point(108, 120)
        Me.lbl_rssNameSpace.Name = "lbl_rssNameSpace"
        Me.lbl_rssNameSpace.Size = New System.Drawing.Size(75, 13)
        Me.lbl_rssNameSpace.TabIndex = 34
        Me.lbl_rssNameSpace.Text = "NameSpace"
        '
        'tb_notKeywordsRss
        '
        Me.tb_notKeywordsRss.Location = New System.Drawing.Point(94, 92)
        Me.tb_notKeywordsRss.Name = "tb_notKeywordsRss"
        Me.tb_notKeywordsRss.Size = New System.Drawing.Size(203, 20)
        Me.tb_notKeywordsRss.TabIndex = 25
        '
        'lbl_rssNotKeywords
        '
        Me.lbl_rssNotKeywords.AutoSize = True
        Me.lbl_rssNotKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNotKeywords.Location = New System.Drawing.Point(3, 95)
        Me.lbl_rssNotKeywords.Name = "lbl_rssNotKeywords"
        Me.lbl_rssNotKeywords.Size = New System.Drawing.Size(85, 13)
        Me.lbl_rssNotKeywords.TabIndex = 24
        Me.lbl_rssNotKeywords.Text = "Not Keywords"
        '
        'tb_elementToMatch
        '
        Me.tb_elementToMatch.Location = New System.Drawing.Point(111, 40)
        Me.tb_elementToMatch.Name = "tb_elementToMatch"
        Me.tb_elementToMatch.Size = New System.Drawing.Size(186, 20)
        Me.tb_elementToMatch.TabIndex = 19
        '
        'tb_keywordsRss
        '
        Me.tb_keywordsRss.Location = New System.Drawing.Point(82, 66)
        Me.tb_keywordsRss.Name = "tb_keywordsRss"
        Me.tb_keywordsRss.Size = New System.Drawing.Size(216, 20)
        Me.tb_keywordsRss.TabIndex = 22
        '
        'lbl_elementToMatch
        '
        Me.lbl_elementToMatch.AutoSize = True
        Me.lbl_elementToMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_elementToMatch.Location = New System.Drawing.Point(3, 43)
        Me.lbl_elementToMatch.Name = "lbl_elementToMatch"
        Me.lbl_elementToMatch.Size = New System.Drawing.Size(105, 13)
        Me.lbl_elementToMatch.TabIndex = 20
        Me.lbl_elementToMatch.Text = "Element to match"
        '
        'lbl_rssKeywords
        '
        Me.lbl_rssKeywords.AutoSize = True
        Me.lbl_rssKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssKeywords.Location = New System.Drawing.Point(3, 69)
        Me.lbl_rssKeywords.Name = "lbl_rssKeywords"
        Me.lbl_rssKeywords.Size = New System.Drawing.Size(61, 13)
        Me.lbl_rssKeywords.TabIndex = 21
        Me.lbl_rssKeywords.Text = "Keywords"
        '
        'ckb_serieArchived
        '
        Me.ckb_serieArchived.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_serieArchived.Location = New System.Drawing.Point(6, 6)
        Me.ckb_serieArchived.Name = "ckb_serieArchived"
        Me.ckb_serieArchived.Size = New System.Drawing.Size(83, 30)
        Me.ckb_serieArchived.TabIndex = 1
        Me.ckb_serieArchived.Text = "Archived bbbbbbbbbb"
        Me.ckb_serieArchived.UseVisualStyleBackColor = True
        '
        'ckb_followRss
        '
        Me.ckb_followRss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_followRss.Location = New System.Drawing.Point(117, 6)
        Me.ckb_followRss.Name = "ckb_followRss"
        Me.ckb_followRss.Size = New System.Drawing.Size(151, 30)
        Me.ckb_followRss.TabIndex = 17
        Me.ckb_followRss.Text = "Follow Serie on RSS"
        Me.ckb_followRss.UseVisualStyleBackColor = True
        '
        'tab_episodes
        '
        Me.tab_episodes.Controls.Add(Me.bt_episodeImdb)
        Me.tab_episodes.Controls.Add(Me.rtb_episodeComments)
        Me.tab_episodes.Controls.Add(Me.bt_openEpisodePath)
        Me.tab_episodes.Controls.Add(Me.bt_editEpisodePath)
        Me.tab_episodes.Controls.Add(Me.rtb_episodeDetails)
        Me.tab_episodes.Controls.Add(Me.pb_episodeBanner)
        Me.tab_episodes.Location = New System.Drawing.Point(4, 25)
        Me.tab_episodes.Name = "tab_episodes"
        Me.tab_episodes.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_episodes.Size = New System.Drawing.Size(331, 592)
        Me.tab_episodes.TabIndex = 1
        Me.tab_episodes.Text = "Episodes"
        Me.tab_episodes.UseVisualStyleBackColor = True
        '
        'bt_episodeImdb
        '
        Me.bt_episodeImdb.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_episodeImdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_episodeImdb.Location = New System.Drawing.Point(3, 465)
        Me.bt_episodeImdb.Name = "bt_episodeImdb"
        Me.bt_episodeImdb.Size = New System.Drawing.Size(325, 25)
        Me.bt_episodeImdb.TabIndex = 20
        Me.bt_episodeImdb.Text = "Label5"
        Me.bt_episodeImdb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rtb_episodeComments
        '
        Me.rtb_episodeComments.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_episodeComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_episodeComments.Location = New System.Drawing.Point(3, 540)
        Me.rtb_episodeComments.Name = "rtb_episodeComments"
        Me.rtb_episodeComments.Size = New System.Drawing.Size(325, 46)
        Me.rtb_episodeComments.TabIndex = 17
        Me.rtb_episodeComments.Text = ""
        '
        'bt_openEpisodePath
        '
        Me.bt_openEpisodePath.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_openEpisodePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_openEpisodePath.Location = New System.Drawing.Point(53, 492)
        Me.bt_openEpisodePath.Name = "bt_openEpisodePath"
        Me.bt_openEpisodePath.Size = New System.Drawing.Size(275, 45)
        Me.bt_openEpisodePath.TabIndex = 16
        Me.bt_openEpisodePath.Text = "Label1"
        Me.bt_openEpisodePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt_editEpisodePath
        '
        Me.bt_editEpisodePath.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_editEpisodePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_editEpisodePath.Location = New System.Drawing.Point(4, 492)
        Me.bt_editEpisodePath.Name = "bt_editEpisodePath"
        Me.bt_editEpisodePath.Size = New System.Drawing.Size(45, 45)
        Me.bt_editEpisodePath.TabIndex = 15
        Me.bt_editEpisodePath.Text = "Edit Link1aaaaaaaaaa"
        Me.bt_editEpisodePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rtb_episodeDetails
        '
        Me.rtb_episodeDetails.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_episodeDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_episodeDetails.Location = New System.Drawing.Point(3, 189)
        Me.rtb_episodeDetails.Name = "rtb_episodeDetails"
        Me.rtb_episodeDetails.ReadOnly = True
        Me.rtb_episodeDetails.Size = New System.Drawing.Size(325, 273)
        Me.rtb_episodeDetails.TabIndex = 2
        Me.rtb_episodeDetails.Text = ""
        '
        'pb_episodeBanner
        '
        Me.pb_episodeBanner.Location = New System.Drawing.Point(3, 3)
        Me.pb_episodeBanner.Name = "pb_episodeBanner"
        Me.pb_episodeBanner.Size = New System.Drawing.Size(325, 181)
        Me.pb_episodeBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_episodeBanner.TabIndex = 1
        Me.pb_episodeBanner.TabStop = False
        '
        'tab_rss
        '
        Me.tab_rss.Controls.Add(Me.lbl_checkRssNewsNow)
        Me.tab_rss.Controls.Add(Me.lbl_checkRssNow)
        Me.tab_rss.Controls.Add(Me.rtb_rss)
        Me.tab_rss.Location = New System.Drawing.Point(4, 25)
        Me.tab_rss.Name = "tab_rss"
        Me.tab_rss.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_rss.Size = New System.Drawing.Size(331, 592)
        Me.tab_rss.TabIndex = 2
        Me.tab_rss.Text = "RSS"
        Me.tab_rss.UseVisualStyleBackColor = True
        '
        'lbl_checkRssNewsNow
        '
        Me.lbl_checkRssNewsNow.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_checkRssNewsNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_checkRssNewsNow.Location = New System.Drawing.Point(189, 8)
        Me.lbl_checkRssNewsNow.Name = "lbl_checkRssNewsNow"
        Me.lbl_checkRssNewsNow.Size = New System.Drawing.Size(100, 35)
        Me.lbl_checkRssNewsNow.TabIndex = 17
        Me.lbl_checkRssNewsNow.Text = "Check News Feed Now"
        Me.lbl_checkRssNewsNow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_checkRssNow
        '
        Me.lbl_checkRssNow.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_checkRssNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_checkRssNow.Location = New System.Drawing.Point(47, 9)
        Me.lbl_checkRssNow.Name = "lbl_checkRssNow"
        Me.lbl_checkRssNow.Size = New System.Drawing.Size(100, 35)
        Me.lbl_checkRssNow.TabIndex = 15
        Me.lbl_checkRssNow.Text = "Check Series Feed Now"
        Me.lbl_checkRssNow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rtb_rss
        '
        Me.rtb_rss.Location = New System.Drawing.Point(6, 47)
        Me.rtb_rss.Name = "rtb_rss"
        Me.rtb_rss.ReadOnly = True
        Me.rtb_rss.Size = New System.Drawing.Size(319, 527)
        Me.rtb_rss.TabIndex = 0
        Me.rtb_rss.Text = ""
        '
        'flp_backMostRightside
        '
        Me.flp_backMostRightside.AutoScroll = True
        Me.flp_backMostRightside.Controls.Add(Me.flp_rightSide)
        Me.flp_backMostRightside.Location = New System.Drawing.Point(560, 0)
        Me.flp_backMostRightside.Name = "flp_backMostRightside"
        Me.flp_backMostRightside.Size = New System.Drawing.Size(352, 630)
        Me.flp_backMostRightside.TabIndex = 8
        '
        'tmr_refreshToken
        '
        Me.tmr_refreshToken.Enabled = True
        Me.tmr_refreshToken.Interval = 4968000
        '
        'tmr_rssGetFeed
        '
        Me.tmr_rssGetFeed.Interval = 300000
        '
        'tmr_rssGetFeedNews
        '
        Me.tmr_rssGetFeedNews.Interval = 300000
        '
        'formMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1354, 636)
        Me.Controls.Add(Me.flp_backMostRightside)
        Me.Controls.Add(Me.flp_leftSide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "formMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Series Organizer 2017 v4.2.0"
        Me.flp_filters.ResumeLayout(False)
        Me.flp_filters.PerformLayout()
        Me.flp_topMenu.ResumeLayout(False)
        Me.panel_wait.ResumeLayout(False)
        Me.panel_wait.PerformLayout()
        Me.flp_leftSide.ResumeLayout(False)
        Me.flp_showHide.ResumeLayout(False)
        Me.flp_rightSide.ResumeLayout(False)
        Me.tab_main.ResumeLayout(False)
        Me.tab_series.ResumeLayout(False)
        Me.tab_seriesExpanded.ResumeLayout(False)
        Me.tab_SeriesDetails.ResumeLayout(False)
        Me.tab_serieImages.ResumeLayout(False)
        CType(Me.pb_seriesDetailsBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_serieSettings.ResumeLayout(False)
        Me.pnl_rssConfig.ResumeLayout(False)
        Me.pnl_rssConfig.PerformLayout()
        Me.tab_episodes.ResumeLayout(False)
        CType(Me.pb_episodeBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_rss.ResumeLayout(False)
        Me.flp_backMostRightside.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents button_expandRightSide As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents button_addSerie As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents button_onTop As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents button_removeSerie As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents button_Options As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents flp_filters As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flp_seriesList As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flp_topMenu As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flp_seasons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bt_allSeries As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents flp_episodesList As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bt_archive As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents bt_toSee As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents tb_filter As System.Windows.Forms.TextBox
    Friend WithEvents bt_filter As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents panel_wait As System.Windows.Forms.Panel
    Friend WithEvents prg_wait As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_wait As System.Windows.Forms.Label
    Friend WithEvents flp_leftSide As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flp_showHide As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flp_rightSide As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents tab_main As System.Windows.Forms.TabControl
    Friend WithEvents tab_series As System.Windows.Forms.TabPage
    Friend WithEvents tab_episodes As System.Windows.Forms.TabPage
    Friend WithEvents tab_seriesExpanded As System.Windows.Forms.TabControl
    Friend WithEvents tab_SeriesDetails As System.Windows.Forms.TabPage
    Friend WithEvents tab_serieImages As System.Windows.Forms.TabPage
    Friend WithEvents tab_serieActors As System.Windows.Forms.TabPage
    Friend WithEvents rtb_serieComments As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_serieDetails As System.Windows.Forms.RichTextBox
    Friend WithEvents tab_serieSettings As System.Windows.Forms.TabPage
    Friend WithEvents ckb_serieArchived As System.Windows.Forms.CheckBox
    Friend WithEvents cb_serieSubtitles As System.Windows.Forms.ComboBox
    Friend WithEvents bt_openSeriePath As System.Windows.Forms.Label
    Friend WithEvents bt_editSeriePath As System.Windows.Forms.Label
    Friend WithEvents bt_link2 As System.Windows.Forms.Label
    Friend WithEvents bt_editLink2 As System.Windows.Forms.Label
    Friend WithEvents bt_link1 As System.Windows.Forms.Label
    Friend WithEvents bt_editLink1 As System.Windows.Forms.Label
    Friend WithEvents bt_serieSubtitle As System.Windows.Forms.Label
    Friend WithEvents bt_serieImdb As System.Windows.Forms.Label
    Friend WithEvents pb_seriesDetailsBanner As System.Windows.Forms.PictureBox
    Friend WithEvents rtb_episodeComments As System.Windows.Forms.RichTextBox
    Friend WithEvents bt_openEpisodePath As System.Windows.Forms.Label
    Friend WithEvents bt_editEpisodePath As System.Windows.Forms.Label
    Friend WithEvents rtb_episodeDetails As System.Windows.Forms.RichTextBox
    Friend WithEvents pb_episodeBanner As System.Windows.Forms.PictureBox
    Friend WithEvents bt_episodeImdb As System.Windows.Forms.Label
    Friend WithEvents bt_updateDb As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents flp_backMostRightside As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents tmr_refreshToken As System.Windows.Forms.Timer
    Friend WithEvents rtb_elementsAndCommands As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb_attributesAndCommands As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_attributesAndCommands As System.Windows.Forms.Label
    Friend WithEvents tb_attributeToMatch As System.Windows.Forms.TextBox
    Friend WithEvents ckb_attributesRss As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_elementsAndCommands As System.Windows.Forms.Label
    Friend WithEvents tb_notKeywordsRss As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssNotKeywords As System.Windows.Forms.Label
    Friend WithEvents tb_keywordsRss As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssKeywords As System.Windows.Forms.Label
    Friend WithEvents lbl_elementToMatch As System.Windows.Forms.Label
    Friend WithEvents tb_elementToMatch As System.Windows.Forms.TextBox
    Friend WithEvents ckb_showRssNotification As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_followRss As System.Windows.Forms.CheckBox
    Friend WithEvents tab_rss As System.Windows.Forms.TabPage
    Friend WithEvents rtb_rss As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_SaveSerieRSS As System.Windows.Forms.Label
    Friend WithEvents LabelRssNamespaceClose As System.Windows.Forms.Label
    Friend WithEvents tb_rssNameSpaceLink As System.Windows.Forms.TextBox
    Friend WithEvents LabelRssNamespaceEquals As System.Windows.Forms.Label
    Friend WithEvents tb_rssNameSpace As System.Windows.Forms.TextBox
    Friend WithEvents LabelRssNamespaceOpen As System.Windows.Forms.Label
    Friend WithEvents lbl_rssNameSpace As System.Windows.Forms.Label
    Friend WithEvents pnl_rssConfig As System.Windows.Forms.Panel
    Public WithEvents tmr_rssGetFeed As System.Windows.Forms.Timer
    Public WithEvents tmr_rssGetFeedNews As System.Windows.Forms.Timer
    Friend WithEvents lbl_checkRssNewsNow As Label
    Friend WithEvents lbl_checkRssNow As Label
End Class
