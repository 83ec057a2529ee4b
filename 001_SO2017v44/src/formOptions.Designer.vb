<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formOptions))
        Me.lbl_theme = New System.Windows.Forms.Label()
        Me.cb_theme = New System.Windows.Forms.ComboBox()
        Me.lbl_overrideText = New System.Windows.Forms.Label()
        Me.lbl_aboutSO = New System.Windows.Forms.Label()
        Me.ckb_seeUpdatedSeries = New System.Windows.Forms.CheckBox()
        Me.ckb_rssActive = New System.Windows.Forms.CheckBox()
        Me.tb_rssUrl = New System.Windows.Forms.TextBox()
        Me.lbl_rssUpdateTime = New System.Windows.Forms.Label()
        Me.tb_rssChannel = New System.Windows.Forms.TextBox()
        Me.pnl_rssSeries = New System.Windows.Forms.Panel()
        Me.lbl_rssSaveSettings = New System.Windows.Forms.Button()
        Me.tb_rssUpdateTime = New System.Windows.Forms.TextBox()
        Me.lbl_rssAdvanced = New System.Windows.Forms.Button()
        Me.lbl_rssChannel = New System.Windows.Forms.Label()
        Me.lbl_rssUrl = New System.Windows.Forms.Label()
        Me.pnl_rssNews = New System.Windows.Forms.Panel()
        Me.lbl_rssNewsSaveSetting = New System.Windows.Forms.Button()
        Me.lbl_rssNewsAdvanced = New System.Windows.Forms.Button()
        Me.tb_rssNewsUpdateTime = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsUrl = New System.Windows.Forms.Label()
        Me.tb_rssNewsUrl = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsUpdateTime = New System.Windows.Forms.Label()
        Me.ckb_rssNewsActive = New System.Windows.Forms.CheckBox()
        Me.cb_language = New System.Windows.Forms.ComboBox()
        Me.lbl_language = New System.Windows.Forms.Label()
        Me.lbl_hh = New System.Windows.Forms.Label()
        Me.cb_updateHours = New System.Windows.Forms.ComboBox()
        Me.ckb_updateHours = New System.Windows.Forms.CheckBox()
        Me.ckb_minimizeToTray = New System.Windows.Forms.CheckBox()
        Me.ckb_getInternetImg = New System.Windows.Forms.CheckBox()
        Me.ckb_changeImages = New System.Windows.Forms.CheckBox()
        Me.lbl_telroLorSoftware = New System.Windows.Forms.Label()
        Me.ckb_checkSONews = New System.Windows.Forms.CheckBox()
        Me.bt_colorPicker = New System.Windows.Forms.Button()
        Me.bt_overrideLastUpdate = New System.Windows.Forms.Button()
        Me.ckb_lockBounds = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnl_rssSeries.SuspendLayout()
        Me.pnl_rssNews.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_theme
        '
        Me.lbl_theme.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_theme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_theme.Location = New System.Drawing.Point(4, 6)
        Me.lbl_theme.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_theme.Name = "lbl_theme"
        Me.lbl_theme.Size = New System.Drawing.Size(400, 31)
        Me.lbl_theme.TabIndex = 1
        Me.lbl_theme.Text = "Theme"
        Me.lbl_theme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_theme
        '
        Me.cb_theme.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cb_theme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_theme.FormattingEnabled = True
        Me.cb_theme.Location = New System.Drawing.Point(4, 42)
        Me.cb_theme.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_theme.Name = "cb_theme"
        Me.cb_theme.Size = New System.Drawing.Size(399, 24)
        Me.cb_theme.TabIndex = 2
        '
        'lbl_overrideText
        '
        Me.lbl_overrideText.Location = New System.Drawing.Point(0, 567)
        Me.lbl_overrideText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_overrideText.Name = "lbl_overrideText"
        Me.lbl_overrideText.Size = New System.Drawing.Size(404, 102)
        Me.lbl_overrideText.TabIndex = 4
        Me.lbl_overrideText.Text = "Click this button once when upgrading from SO3. This will override the last updat" &
    "e for the series and episodes so they're all updated once to grab all the necess" &
    "ary information for SO 4"
        '
        'lbl_aboutSO
        '
        Me.lbl_aboutSO.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_aboutSO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_aboutSO.Location = New System.Drawing.Point(4, 626)
        Me.lbl_aboutSO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_aboutSO.Name = "lbl_aboutSO"
        Me.lbl_aboutSO.Size = New System.Drawing.Size(408, 31)
        Me.lbl_aboutSO.TabIndex = 5
        Me.lbl_aboutSO.Text = "About SO 4.4.0"
        Me.lbl_aboutSO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckb_seeUpdatedSeries
        '
        Me.ckb_seeUpdatedSeries.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_seeUpdatedSeries.Location = New System.Drawing.Point(4, 256)
        Me.ckb_seeUpdatedSeries.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_seeUpdatedSeries.Name = "ckb_seeUpdatedSeries"
        Me.ckb_seeUpdatedSeries.Size = New System.Drawing.Size(400, 31)
        Me.ckb_seeUpdatedSeries.TabIndex = 6
        Me.ckb_seeUpdatedSeries.Text = "See Updated Series after updating"
        Me.ckb_seeUpdatedSeries.UseVisualStyleBackColor = False
        '
        'ckb_rssActive
        '
        Me.ckb_rssActive.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_rssActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_rssActive.Location = New System.Drawing.Point(4, 256)
        Me.ckb_rssActive.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_rssActive.Name = "ckb_rssActive"
        Me.ckb_rssActive.Size = New System.Drawing.Size(403, 31)
        Me.ckb_rssActive.TabIndex = 7
        Me.ckb_rssActive.Text = "RSS Feed"
        Me.ckb_rssActive.UseVisualStyleBackColor = False
        '
        'tb_rssUrl
        '
        Me.tb_rssUrl.Location = New System.Drawing.Point(4, 34)
        Me.tb_rssUrl.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssUrl.Name = "tb_rssUrl"
        Me.tb_rssUrl.Size = New System.Drawing.Size(399, 22)
        Me.tb_rssUrl.TabIndex = 8
        '
        'lbl_rssUpdateTime
        '
        Me.lbl_rssUpdateTime.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssUpdateTime.Location = New System.Drawing.Point(4, 130)
        Me.lbl_rssUpdateTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssUpdateTime.Name = "lbl_rssUpdateTime"
        Me.lbl_rssUpdateTime.Size = New System.Drawing.Size(400, 31)
        Me.lbl_rssUpdateTime.TabIndex = 9
        Me.lbl_rssUpdateTime.Text = "RSS Update Time (min)"
        Me.lbl_rssUpdateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_rssChannel
        '
        Me.tb_rssChannel.Location = New System.Drawing.Point(4, 100)
        Me.tb_rssChannel.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssChannel.Name = "tb_rssChannel"
        Me.tb_rssChannel.Size = New System.Drawing.Size(399, 22)
        Me.tb_rssChannel.TabIndex = 10
        '
        'pnl_rssSeries
        '
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssSaveSettings)
        Me.pnl_rssSeries.Controls.Add(Me.tb_rssUpdateTime)
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssAdvanced)
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssChannel)
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssUrl)
        Me.pnl_rssSeries.Controls.Add(Me.tb_rssChannel)
        Me.pnl_rssSeries.Controls.Add(Me.tb_rssUrl)
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssUpdateTime)
        Me.pnl_rssSeries.Location = New System.Drawing.Point(4, 294)
        Me.pnl_rssSeries.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_rssSeries.Name = "pnl_rssSeries"
        Me.pnl_rssSeries.Size = New System.Drawing.Size(409, 276)
        Me.pnl_rssSeries.TabIndex = 11
        '
        'lbl_rssSaveSettings
        '
        Me.lbl_rssSaveSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.lbl_rssSaveSettings.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssSaveSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_rssSaveSettings.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_rssSaveSettings.Location = New System.Drawing.Point(4, 234)
        Me.lbl_rssSaveSettings.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_rssSaveSettings.Name = "lbl_rssSaveSettings"
        Me.lbl_rssSaveSettings.Size = New System.Drawing.Size(400, 33)
        Me.lbl_rssSaveSettings.TabIndex = 42
        Me.lbl_rssSaveSettings.Text = "Save"
        Me.lbl_rssSaveSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lbl_rssSaveSettings.UseVisualStyleBackColor = False
        '
        'tb_rssUpdateTime
        '
        Me.tb_rssUpdateTime.Location = New System.Drawing.Point(159, 165)
        Me.tb_rssUpdateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssUpdateTime.Name = "tb_rssUpdateTime"
        Me.tb_rssUpdateTime.Size = New System.Drawing.Size(99, 22)
        Me.tb_rssUpdateTime.TabIndex = 14
        '
        'lbl_rssAdvanced
        '
        Me.lbl_rssAdvanced.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.lbl_rssAdvanced.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_rssAdvanced.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_rssAdvanced.Location = New System.Drawing.Point(4, 197)
        Me.lbl_rssAdvanced.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_rssAdvanced.Name = "lbl_rssAdvanced"
        Me.lbl_rssAdvanced.Size = New System.Drawing.Size(400, 33)
        Me.lbl_rssAdvanced.TabIndex = 41
        Me.lbl_rssAdvanced.Text = "Auto/Advanced"
        Me.lbl_rssAdvanced.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lbl_rssAdvanced.UseVisualStyleBackColor = False
        '
        'lbl_rssChannel
        '
        Me.lbl_rssChannel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssChannel.Location = New System.Drawing.Point(4, 65)
        Me.lbl_rssChannel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssChannel.Name = "lbl_rssChannel"
        Me.lbl_rssChannel.Size = New System.Drawing.Size(400, 31)
        Me.lbl_rssChannel.TabIndex = 13
        Me.lbl_rssChannel.Text = "RSS Channel:"
        Me.lbl_rssChannel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_rssUrl
        '
        Me.lbl_rssUrl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssUrl.Location = New System.Drawing.Point(4, 4)
        Me.lbl_rssUrl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssUrl.Name = "lbl_rssUrl"
        Me.lbl_rssUrl.Size = New System.Drawing.Size(400, 31)
        Me.lbl_rssUrl.TabIndex = 12
        Me.lbl_rssUrl.Text = "RSS URL:"
        Me.lbl_rssUrl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_rssNews
        '
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsSaveSetting)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsAdvanced)
        Me.pnl_rssNews.Controls.Add(Me.tb_rssNewsUpdateTime)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsUrl)
        Me.pnl_rssNews.Controls.Add(Me.tb_rssNewsUrl)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsUpdateTime)
        Me.pnl_rssNews.Location = New System.Drawing.Point(4, 38)
        Me.pnl_rssNews.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_rssNews.Name = "pnl_rssNews"
        Me.pnl_rssNews.Size = New System.Drawing.Size(409, 210)
        Me.pnl_rssNews.TabIndex = 17
        '
        'lbl_rssNewsSaveSetting
        '
        Me.lbl_rssNewsSaveSetting.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.lbl_rssNewsSaveSetting.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsSaveSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_rssNewsSaveSetting.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_rssNewsSaveSetting.Location = New System.Drawing.Point(5, 170)
        Me.lbl_rssNewsSaveSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_rssNewsSaveSetting.Name = "lbl_rssNewsSaveSetting"
        Me.lbl_rssNewsSaveSetting.Size = New System.Drawing.Size(400, 33)
        Me.lbl_rssNewsSaveSetting.TabIndex = 40
        Me.lbl_rssNewsSaveSetting.Text = "Save"
        Me.lbl_rssNewsSaveSetting.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lbl_rssNewsSaveSetting.UseVisualStyleBackColor = False
        '
        'lbl_rssNewsAdvanced
        '
        Me.lbl_rssNewsAdvanced.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.lbl_rssNewsAdvanced.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_rssNewsAdvanced.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_rssNewsAdvanced.Location = New System.Drawing.Point(5, 133)
        Me.lbl_rssNewsAdvanced.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_rssNewsAdvanced.Name = "lbl_rssNewsAdvanced"
        Me.lbl_rssNewsAdvanced.Size = New System.Drawing.Size(400, 33)
        Me.lbl_rssNewsAdvanced.TabIndex = 39
        Me.lbl_rssNewsAdvanced.Text = "Auto/Advanced"
        Me.lbl_rssNewsAdvanced.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lbl_rssNewsAdvanced.UseVisualStyleBackColor = False
        '
        'tb_rssNewsUpdateTime
        '
        Me.tb_rssNewsUpdateTime.Location = New System.Drawing.Point(144, 101)
        Me.tb_rssNewsUpdateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssNewsUpdateTime.Name = "tb_rssNewsUpdateTime"
        Me.tb_rssNewsUpdateTime.Size = New System.Drawing.Size(99, 22)
        Me.tb_rssNewsUpdateTime.TabIndex = 14
        '
        'lbl_rssNewsUrl
        '
        Me.lbl_rssNewsUrl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsUrl.Location = New System.Drawing.Point(4, 4)
        Me.lbl_rssNewsUrl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssNewsUrl.Name = "lbl_rssNewsUrl"
        Me.lbl_rssNewsUrl.Size = New System.Drawing.Size(400, 31)
        Me.lbl_rssNewsUrl.TabIndex = 12
        Me.lbl_rssNewsUrl.Text = "RSS URL:"
        Me.lbl_rssNewsUrl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_rssNewsUrl
        '
        Me.tb_rssNewsUrl.Location = New System.Drawing.Point(4, 36)
        Me.tb_rssNewsUrl.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssNewsUrl.Name = "tb_rssNewsUrl"
        Me.tb_rssNewsUrl.Size = New System.Drawing.Size(399, 22)
        Me.tb_rssNewsUrl.TabIndex = 8
        '
        'lbl_rssNewsUpdateTime
        '
        Me.lbl_rssNewsUpdateTime.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsUpdateTime.Location = New System.Drawing.Point(4, 66)
        Me.lbl_rssNewsUpdateTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssNewsUpdateTime.Name = "lbl_rssNewsUpdateTime"
        Me.lbl_rssNewsUpdateTime.Size = New System.Drawing.Size(400, 31)
        Me.lbl_rssNewsUpdateTime.TabIndex = 9
        Me.lbl_rssNewsUpdateTime.Text = "RSS Update Time (min)"
        Me.lbl_rssNewsUpdateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckb_rssNewsActive
        '
        Me.ckb_rssNewsActive.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_rssNewsActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_rssNewsActive.Location = New System.Drawing.Point(4, 4)
        Me.ckb_rssNewsActive.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_rssNewsActive.Name = "ckb_rssNewsActive"
        Me.ckb_rssNewsActive.Size = New System.Drawing.Size(408, 31)
        Me.ckb_rssNewsActive.TabIndex = 18
        Me.ckb_rssNewsActive.Text = "RSS Feed"
        Me.ckb_rssNewsActive.UseVisualStyleBackColor = False
        '
        'cb_language
        '
        Me.cb_language.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cb_language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_language.FormattingEnabled = True
        Me.cb_language.Location = New System.Drawing.Point(4, 154)
        Me.cb_language.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_language.Name = "cb_language"
        Me.cb_language.Size = New System.Drawing.Size(399, 24)
        Me.cb_language.TabIndex = 22
        '
        'lbl_language
        '
        Me.lbl_language.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_language.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_language.Location = New System.Drawing.Point(4, 119)
        Me.lbl_language.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_language.Name = "lbl_language"
        Me.lbl_language.Size = New System.Drawing.Size(400, 31)
        Me.lbl_language.TabIndex = 21
        Me.lbl_language.Text = "Language"
        Me.lbl_language.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_hh
        '
        Me.lbl_hh.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_hh.Location = New System.Drawing.Point(372, 230)
        Me.lbl_hh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_hh.Name = "lbl_hh"
        Me.lbl_hh.Size = New System.Drawing.Size(31, 18)
        Me.lbl_hh.TabIndex = 25
        Me.lbl_hh.Text = "HH"
        Me.lbl_hh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_updateHours
        '
        Me.cb_updateHours.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cb_updateHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_updateHours.FormattingEnabled = True
        Me.cb_updateHours.Location = New System.Drawing.Point(4, 226)
        Me.cb_updateHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cb_updateHours.Name = "cb_updateHours"
        Me.cb_updateHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cb_updateHours.Size = New System.Drawing.Size(360, 24)
        Me.cb_updateHours.TabIndex = 24
        '
        'ckb_updateHours
        '
        Me.ckb_updateHours.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_updateHours.Location = New System.Drawing.Point(4, 191)
        Me.ckb_updateHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckb_updateHours.Name = "ckb_updateHours"
        Me.ckb_updateHours.Size = New System.Drawing.Size(400, 31)
        Me.ckb_updateHours.TabIndex = 23
        Me.ckb_updateHours.Text = "Update Hours"
        Me.ckb_updateHours.UseVisualStyleBackColor = False
        '
        'ckb_minimizeToTray
        '
        Me.ckb_minimizeToTray.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_minimizeToTray.Location = New System.Drawing.Point(4, 414)
        Me.ckb_minimizeToTray.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_minimizeToTray.Name = "ckb_minimizeToTray"
        Me.ckb_minimizeToTray.Size = New System.Drawing.Size(400, 31)
        Me.ckb_minimizeToTray.TabIndex = 26
        Me.ckb_minimizeToTray.Text = "Minimize SO to tray"
        Me.ckb_minimizeToTray.UseVisualStyleBackColor = False
        '
        'ckb_getInternetImg
        '
        Me.ckb_getInternetImg.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_getInternetImg.Location = New System.Drawing.Point(4, 336)
        Me.ckb_getInternetImg.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_getInternetImg.Name = "ckb_getInternetImg"
        Me.ckb_getInternetImg.Size = New System.Drawing.Size(400, 31)
        Me.ckb_getInternetImg.TabIndex = 27
        Me.ckb_getInternetImg.Text = "Get Internet Images"
        Me.ckb_getInternetImg.UseVisualStyleBackColor = False
        '
        'ckb_changeImages
        '
        Me.ckb_changeImages.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_changeImages.Location = New System.Drawing.Point(4, 372)
        Me.ckb_changeImages.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_changeImages.Name = "ckb_changeImages"
        Me.ckb_changeImages.Size = New System.Drawing.Size(400, 31)
        Me.ckb_changeImages.TabIndex = 28
        Me.ckb_changeImages.Text = "Auto switch available images"
        Me.ckb_changeImages.UseVisualStyleBackColor = False
        '
        'lbl_telroLorSoftware
        '
        Me.lbl_telroLorSoftware.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_telroLorSoftware.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_telroLorSoftware.Location = New System.Drawing.Point(4, 590)
        Me.lbl_telroLorSoftware.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_telroLorSoftware.Name = "lbl_telroLorSoftware"
        Me.lbl_telroLorSoftware.Size = New System.Drawing.Size(409, 31)
        Me.lbl_telroLorSoftware.TabIndex = 29
        Me.lbl_telroLorSoftware.Text = "TelroLor Software"
        Me.lbl_telroLorSoftware.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckb_checkSONews
        '
        Me.ckb_checkSONews.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_checkSONews.Location = New System.Drawing.Point(4, 299)
        Me.ckb_checkSONews.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_checkSONews.Name = "ckb_checkSONews"
        Me.ckb_checkSONews.Size = New System.Drawing.Size(400, 31)
        Me.ckb_checkSONews.TabIndex = 30
        Me.ckb_checkSONews.Text = "Check for SO News"
        Me.ckb_checkSONews.UseVisualStyleBackColor = False
        '
        'bt_colorPicker
        '
        Me.bt_colorPicker.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_colorPicker.BackColor = System.Drawing.SystemColors.ControlLight
        Me.bt_colorPicker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_colorPicker.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_colorPicker.Location = New System.Drawing.Point(4, 73)
        Me.bt_colorPicker.Margin = New System.Windows.Forms.Padding(4)
        Me.bt_colorPicker.Name = "bt_colorPicker"
        Me.bt_colorPicker.Size = New System.Drawing.Size(400, 33)
        Me.bt_colorPicker.TabIndex = 36
        Me.bt_colorPicker.Text = "Color Picker"
        Me.bt_colorPicker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_colorPicker.UseVisualStyleBackColor = False
        '
        'bt_overrideLastUpdate
        '
        Me.bt_overrideLastUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_overrideLastUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_overrideLastUpdate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_overrideLastUpdate.Location = New System.Drawing.Point(4, 510)
        Me.bt_overrideLastUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.bt_overrideLastUpdate.Name = "bt_overrideLastUpdate"
        Me.bt_overrideLastUpdate.Size = New System.Drawing.Size(400, 34)
        Me.bt_overrideLastUpdate.TabIndex = 37
        Me.bt_overrideLastUpdate.Text = "override"
        Me.bt_overrideLastUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_overrideLastUpdate.UseVisualStyleBackColor = True
        '
        'ckb_lockBounds
        '
        Me.ckb_lockBounds.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_lockBounds.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ckb_lockBounds.Location = New System.Drawing.Point(4, 450)
        Me.ckb_lockBounds.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_lockBounds.Name = "ckb_lockBounds"
        Me.ckb_lockBounds.Size = New System.Drawing.Size(400, 31)
        Me.ckb_lockBounds.TabIndex = 38
        Me.ckb_lockBounds.Text = "Lock SO Size"
        Me.ckb_lockBounds.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ckb_lockBounds.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.lbl_theme)
        Me.Panel1.Controls.Add(Me.ckb_lockBounds)
        Me.Panel1.Controls.Add(Me.cb_theme)
        Me.Panel1.Controls.Add(Me.bt_overrideLastUpdate)
        Me.Panel1.Controls.Add(Me.lbl_overrideText)
        Me.Panel1.Controls.Add(Me.bt_colorPicker)
        Me.Panel1.Controls.Add(Me.ckb_seeUpdatedSeries)
        Me.Panel1.Controls.Add(Me.ckb_checkSONews)
        Me.Panel1.Controls.Add(Me.lbl_language)
        Me.Panel1.Controls.Add(Me.cb_language)
        Me.Panel1.Controls.Add(Me.ckb_changeImages)
        Me.Panel1.Controls.Add(Me.ckb_updateHours)
        Me.Panel1.Controls.Add(Me.cb_updateHours)
        Me.Panel1.Controls.Add(Me.ckb_getInternetImg)
        Me.Panel1.Controls.Add(Me.lbl_hh)
        Me.Panel1.Controls.Add(Me.ckb_minimizeToTray)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 669)
        Me.Panel1.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.pnl_rssSeries)
        Me.Panel2.Controls.Add(Me.pnl_rssNews)
        Me.Panel2.Controls.Add(Me.ckb_rssActive)
        Me.Panel2.Controls.Add(Me.ckb_rssNewsActive)
        Me.Panel2.Controls.Add(Me.lbl_aboutSO)
        Me.Panel2.Controls.Add(Me.lbl_telroLorSoftware)
        Me.Panel2.Location = New System.Drawing.Point(420, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(417, 657)
        Me.Panel2.TabIndex = 40
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(843, 678)
        Me.FlowLayoutPanel1.TabIndex = 41
        '
        'formOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 678)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "formOptions"
        Me.Text = "Options"
        Me.pnl_rssSeries.ResumeLayout(False)
        Me.pnl_rssSeries.PerformLayout()
        Me.pnl_rssNews.ResumeLayout(False)
        Me.pnl_rssNews.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_theme As Label
    Friend WithEvents cb_theme As ComboBox
    Friend WithEvents lbl_overrideText As Label
    Friend WithEvents lbl_aboutSO As Label
    Friend WithEvents ckb_seeUpdatedSeries As CheckBox
    Friend WithEvents ckb_rssActive As CheckBox
    Friend WithEvents tb_rssUrl As TextBox
    Friend WithEvents lbl_rssUpdateTime As Label
    Friend WithEvents tb_rssChannel As TextBox
    Friend WithEvents pnl_rssSeries As Panel
    Friend WithEvents tb_rssUpdateTime As TextBox
    Friend WithEvents lbl_rssChannel As Label
    Friend WithEvents lbl_rssUrl As Label
    Friend WithEvents pnl_rssNews As Panel
    Friend WithEvents tb_rssNewsUpdateTime As TextBox
    Friend WithEvents lbl_rssNewsUrl As Label
    Friend WithEvents tb_rssNewsUrl As TextBox
    Friend WithEvents lbl_rssNewsUpdateTime As Label
    Friend WithEvents ckb_rssNewsActive As CheckBox
    Friend WithEvents cb_language As ComboBox
    Friend WithEvents lbl_language As Label
    Friend WithEvents lbl_hh As Label
    Friend WithEvents cb_updateHours As ComboBox
    Friend WithEvents ckb_updateHours As CheckBox
    Friend WithEvents ckb_minimizeToTray As CheckBox
    Friend WithEvents ckb_getInternetImg As CheckBox
    Friend WithEvents ckb_changeImages As CheckBox
    Friend WithEvents lbl_telroLorSoftware As Label
    Friend WithEvents ckb_checkSONews As CheckBox
    Friend WithEvents bt_colorPicker As Button
    Friend WithEvents bt_overrideLastUpdate As Button
    Friend WithEvents ckb_lockBounds As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lbl_rssNewsAdvanced As Button
    Friend WithEvents lbl_rssNewsSaveSetting As Button
    Friend WithEvents lbl_rssSaveSettings As Button
    Friend WithEvents lbl_rssAdvanced As Button
End Class
