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
        Me.bt_colorPicker = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.lbl_overrideText = New System.Windows.Forms.Label()
        Me.lbl_aboutSO = New System.Windows.Forms.Label()
        Me.ckb_seeUpdatedSeries = New System.Windows.Forms.CheckBox()
        Me.ckb_rssActive = New System.Windows.Forms.CheckBox()
        Me.tb_rssUrl = New System.Windows.Forms.TextBox()
        Me.lbl_rssUpdateTime = New System.Windows.Forms.Label()
        Me.tb_rssChannel = New System.Windows.Forms.TextBox()
        Me.pnl_rssOptions = New System.Windows.Forms.Panel()
        Me.lbl_rssAdvanced = New System.Windows.Forms.Label()
        Me.lbl_rssSaveSettings = New System.Windows.Forms.Label()
        Me.tb_rssUpdateTime = New System.Windows.Forms.TextBox()
        Me.lbl_rssChannel = New System.Windows.Forms.Label()
        Me.lbl_rssUrl = New System.Windows.Forms.Label()
        Me.pnl_rssNews = New System.Windows.Forms.Panel()
        Me.lbl_rssNewsAdvanced = New System.Windows.Forms.Label()
        Me.lbl_rssNewsSaveSetting = New System.Windows.Forms.Label()
        Me.tb_rssNewsUpdateTime = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsUrl = New System.Windows.Forms.Label()
        Me.tb_rssNewsUrl = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsUpdateTime = New System.Windows.Forms.Label()
        Me.ckb_rssNewsActive = New System.Windows.Forms.CheckBox()
        Me.pnl_rssNewsColor = New System.Windows.Forms.Panel()
        Me.pnl_rssSerieColor = New System.Windows.Forms.Panel()
        Me.bt_overrideLastUpdate = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.cb_language = New System.Windows.Forms.ComboBox()
        Me.lbl_language = New System.Windows.Forms.Label()
        Me.lbl_hh = New System.Windows.Forms.Label()
        Me.cb_updateHours = New System.Windows.Forms.ComboBox()
        Me.ckb_updateHours = New System.Windows.Forms.CheckBox()
        Me.ckb_minimizeToTray = New System.Windows.Forms.CheckBox()
        Me.ckb_getInternetImg = New System.Windows.Forms.CheckBox()
        Me.ckb_changeImages = New System.Windows.Forms.CheckBox()
        Me.pnl_rssOptions.SuspendLayout()
        Me.pnl_rssNews.SuspendLayout()
        Me.pnl_rssNewsColor.SuspendLayout()
        Me.pnl_rssSerieColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_theme
        '
        Me.lbl_theme.AutoSize = True
        Me.lbl_theme.Location = New System.Drawing.Point(7, 8)
        Me.lbl_theme.Name = "lbl_theme"
        Me.lbl_theme.Size = New System.Drawing.Size(40, 13)
        Me.lbl_theme.TabIndex = 1
        Me.lbl_theme.Text = "Theme"
        '
        'cb_theme
        '
        Me.cb_theme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_theme.FormattingEnabled = True
        Me.cb_theme.Location = New System.Drawing.Point(57, 5)
        Me.cb_theme.Name = "cb_theme"
        Me.cb_theme.Size = New System.Drawing.Size(184, 21)
        Me.cb_theme.TabIndex = 2
        '
        'bt_colorPicker
        '
        Me.bt_colorPicker.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_colorPicker.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_colorPicker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_colorPicker.BorderRadius = 0
        Me.bt_colorPicker.ButtonText = "bt_colorPicker"
        Me.bt_colorPicker.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_colorPicker.DisabledColor = System.Drawing.Color.Gray
        Me.bt_colorPicker.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_colorPicker.Iconimage = Nothing
        Me.bt_colorPicker.Iconimage_right = Nothing
        Me.bt_colorPicker.Iconimage_right_Selected = Nothing
        Me.bt_colorPicker.Iconimage_Selected = Nothing
        Me.bt_colorPicker.IconMarginLeft = 0
        Me.bt_colorPicker.IconMarginRight = 0
        Me.bt_colorPicker.IconRightVisible = True
        Me.bt_colorPicker.IconRightZoom = 0.0R
        Me.bt_colorPicker.IconVisible = False
        Me.bt_colorPicker.IconZoom = 90.0R
        Me.bt_colorPicker.IsTab = False
        Me.bt_colorPicker.Location = New System.Drawing.Point(251, 6)
        Me.bt_colorPicker.Name = "bt_colorPicker"
        Me.bt_colorPicker.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_colorPicker.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.bt_colorPicker.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_colorPicker.selected = False
        Me.bt_colorPicker.Size = New System.Drawing.Size(103, 21)
        Me.bt_colorPicker.TabIndex = 3
        Me.bt_colorPicker.Text = "bt_colorPicker"
        Me.bt_colorPicker.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_colorPicker.Textcolor = System.Drawing.Color.White
        Me.bt_colorPicker.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'lbl_overrideText
        '
        Me.lbl_overrideText.Location = New System.Drawing.Point(440, 217)
        Me.lbl_overrideText.Name = "lbl_overrideText"
        Me.lbl_overrideText.Size = New System.Drawing.Size(235, 86)
        Me.lbl_overrideText.TabIndex = 4
        Me.lbl_overrideText.Text = "Click this button once when upgrading from SO3. This will override the last updat" & _
    "e for the series and episodes so they're all updated once to grab all the neces" & _
    "sary information for SO 4"
        '
        'lbl_aboutSO
        '
        Me.lbl_aboutSO.AutoSize = True
        Me.lbl_aboutSO.Location = New System.Drawing.Point(240, 486)
        Me.lbl_aboutSO.Name = "lbl_aboutSO"
        Me.lbl_aboutSO.Size = New System.Drawing.Size(80, 13)
        Me.lbl_aboutSO.TabIndex = 5
        Me.lbl_aboutSO.Text = "About SO 4.3.0"
        '
        'ckb_seeUpdatedSeries
        '
        Me.ckb_seeUpdatedSeries.AutoSize = True
        Me.ckb_seeUpdatedSeries.Location = New System.Drawing.Point(10, 94)
        Me.ckb_seeUpdatedSeries.Name = "ckb_seeUpdatedSeries"
        Me.ckb_seeUpdatedSeries.Size = New System.Drawing.Size(189, 17)
        Me.ckb_seeUpdatedSeries.TabIndex = 6
        Me.ckb_seeUpdatedSeries.Text = "See Updated Series after updating"
        Me.ckb_seeUpdatedSeries.UseVisualStyleBackColor = True
        '
        'ckb_rssActive
        '
        Me.ckb_rssActive.AutoSize = True
        Me.ckb_rssActive.Location = New System.Drawing.Point(235, 8)
        Me.ckb_rssActive.Name = "ckb_rssActive"
        Me.ckb_rssActive.Size = New System.Drawing.Size(75, 17)
        Me.ckb_rssActive.TabIndex = 7
        Me.ckb_rssActive.Text = "RSS Feed"
        Me.ckb_rssActive.UseVisualStyleBackColor = True
        '
        'tb_rssUrl
        '
        Me.tb_rssUrl.Location = New System.Drawing.Point(68, 8)
        Me.tb_rssUrl.Name = "tb_rssUrl"
        Me.tb_rssUrl.Size = New System.Drawing.Size(148, 20)
        Me.tb_rssUrl.TabIndex = 8
        '
        'lbl_rssUpdateTime
        '
        Me.lbl_rssUpdateTime.AutoSize = True
        Me.lbl_rssUpdateTime.Location = New System.Drawing.Point(5, 60)
        Me.lbl_rssUpdateTime.Name = "lbl_rssUpdateTime"
        Me.lbl_rssUpdateTime.Size = New System.Drawing.Size(118, 13)
        Me.lbl_rssUpdateTime.TabIndex = 9
        Me.lbl_rssUpdateTime.Text = "RSS Update Time (min)"
        '
        'tb_rssChannel
        '
        Me.tb_rssChannel.Location = New System.Drawing.Point(87, 33)
        Me.tb_rssChannel.Name = "tb_rssChannel"
        Me.tb_rssChannel.Size = New System.Drawing.Size(129, 20)
        Me.tb_rssChannel.TabIndex = 10
        '
        'pnl_rssOptions
        '
        Me.pnl_rssOptions.Controls.Add(Me.lbl_rssAdvanced)
        Me.pnl_rssOptions.Controls.Add(Me.lbl_rssSaveSettings)
        Me.pnl_rssOptions.Controls.Add(Me.tb_rssUpdateTime)
        Me.pnl_rssOptions.Controls.Add(Me.lbl_rssChannel)
        Me.pnl_rssOptions.Controls.Add(Me.lbl_rssUrl)
        Me.pnl_rssOptions.Controls.Add(Me.tb_rssChannel)
        Me.pnl_rssOptions.Controls.Add(Me.tb_rssUrl)
        Me.pnl_rssOptions.Controls.Add(Me.lbl_rssUpdateTime)
        Me.pnl_rssOptions.Location = New System.Drawing.Point(3, 8)
        Me.pnl_rssOptions.Name = "pnl_rssOptions"
        Me.pnl_rssOptions.Size = New System.Drawing.Size(226, 142)
        Me.pnl_rssOptions.TabIndex = 11
        '
        'lbl_rssAdvanced
        '
        Me.lbl_rssAdvanced.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssAdvanced.Location = New System.Drawing.Point(119, 88)
        Me.lbl_rssAdvanced.Name = "lbl_rssAdvanced"
        Me.lbl_rssAdvanced.Size = New System.Drawing.Size(70, 30)
        Me.lbl_rssAdvanced.TabIndex = 16
        Me.lbl_rssAdvanced.Text = "Advanced/ Auto Create"
        '
        'lbl_rssSaveSettings
        '
        Me.lbl_rssSaveSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssSaveSettings.Location = New System.Drawing.Point(19, 88)
        Me.lbl_rssSaveSettings.Name = "lbl_rssSaveSettings"
        Me.lbl_rssSaveSettings.Size = New System.Drawing.Size(70, 30)
        Me.lbl_rssSaveSettings.TabIndex = 15
        Me.lbl_rssSaveSettings.Text = "Save Settings"
        '
        'tb_rssUpdateTime
        '
        Me.tb_rssUpdateTime.Location = New System.Drawing.Point(141, 57)
        Me.tb_rssUpdateTime.Name = "tb_rssUpdateTime"
        Me.tb_rssUpdateTime.Size = New System.Drawing.Size(75, 20)
        Me.tb_rssUpdateTime.TabIndex = 14
        '
        'lbl_rssChannel
        '
        Me.lbl_rssChannel.AutoSize = True
        Me.lbl_rssChannel.Location = New System.Drawing.Point(5, 36)
        Me.lbl_rssChannel.Name = "lbl_rssChannel"
        Me.lbl_rssChannel.Size = New System.Drawing.Size(74, 13)
        Me.lbl_rssChannel.TabIndex = 13
        Me.lbl_rssChannel.Text = "RSS Channel:"
        '
        'lbl_rssUrl
        '
        Me.lbl_rssUrl.AutoSize = True
        Me.lbl_rssUrl.Location = New System.Drawing.Point(5, 11)
        Me.lbl_rssUrl.Name = "lbl_rssUrl"
        Me.lbl_rssUrl.Size = New System.Drawing.Size(57, 13)
        Me.lbl_rssUrl.TabIndex = 12
        Me.lbl_rssUrl.Text = "RSS URL:"
        '
        'pnl_rssNews
        '
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsAdvanced)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsSaveSetting)
        Me.pnl_rssNews.Controls.Add(Me.tb_rssNewsUpdateTime)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsUrl)
        Me.pnl_rssNews.Controls.Add(Me.tb_rssNewsUrl)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsUpdateTime)
        Me.pnl_rssNews.Location = New System.Drawing.Point(3, 6)
        Me.pnl_rssNews.Name = "pnl_rssNews"
        Me.pnl_rssNews.Size = New System.Drawing.Size(226, 101)
        Me.pnl_rssNews.TabIndex = 17
        '
        'lbl_rssNewsAdvanced
        '
        Me.lbl_rssNewsAdvanced.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNewsAdvanced.Location = New System.Drawing.Point(119, 64)
        Me.lbl_rssNewsAdvanced.Name = "lbl_rssNewsAdvanced"
        Me.lbl_rssNewsAdvanced.Size = New System.Drawing.Size(70, 30)
        Me.lbl_rssNewsAdvanced.TabIndex = 16
        Me.lbl_rssNewsAdvanced.Text = "Advanced/ Auto Create"
        '
        'lbl_rssNewsSaveSetting
        '
        Me.lbl_rssNewsSaveSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNewsSaveSetting.Location = New System.Drawing.Point(19, 64)
        Me.lbl_rssNewsSaveSetting.Name = "lbl_rssNewsSaveSetting"
        Me.lbl_rssNewsSaveSetting.Size = New System.Drawing.Size(70, 30)
        Me.lbl_rssNewsSaveSetting.TabIndex = 15
        Me.lbl_rssNewsSaveSetting.Text = "Save Settings"
        '
        'tb_rssNewsUpdateTime
        '
        Me.tb_rssNewsUpdateTime.Location = New System.Drawing.Point(141, 33)
        Me.tb_rssNewsUpdateTime.Name = "tb_rssNewsUpdateTime"
        Me.tb_rssNewsUpdateTime.Size = New System.Drawing.Size(75, 20)
        Me.tb_rssNewsUpdateTime.TabIndex = 14
        '
        'lbl_rssNewsUrl
        '
        Me.lbl_rssNewsUrl.AutoSize = True
        Me.lbl_rssNewsUrl.Location = New System.Drawing.Point(5, 11)
        Me.lbl_rssNewsUrl.Name = "lbl_rssNewsUrl"
        Me.lbl_rssNewsUrl.Size = New System.Drawing.Size(57, 13)
        Me.lbl_rssNewsUrl.TabIndex = 12
        Me.lbl_rssNewsUrl.Text = "RSS URL:"
        '
        'tb_rssNewsUrl
        '
        Me.tb_rssNewsUrl.Location = New System.Drawing.Point(68, 8)
        Me.tb_rssNewsUrl.Name = "tb_rssNewsUrl"
        Me.tb_rssNewsUrl.Size = New System.Drawing.Size(148, 20)
        Me.tb_rssNewsUrl.TabIndex = 8
        '
        'lbl_rssNewsUpdateTime
        '
        Me.lbl_rssNewsUpdateTime.AutoSize = True
        Me.lbl_rssNewsUpdateTime.Location = New System.Drawing.Point(5, 36)
        Me.lbl_rssNewsUpdateTime.Name = "lbl_rssNewsUpdateTime"
        Me.lbl_rssNewsUpdateTime.Size = New System.Drawing.Size(118, 13)
        Me.lbl_rssNewsUpdateTime.TabIndex = 9
        Me.lbl_rssNewsUpdateTime.Text = "RSS Update Time (min)"
        '
        'ckb_rssNewsActive
        '
        Me.ckb_rssNewsActive.AutoSize = True
        Me.ckb_rssNewsActive.Location = New System.Drawing.Point(235, 6)
        Me.ckb_rssNewsActive.Name = "ckb_rssNewsActive"
        Me.ckb_rssNewsActive.Size = New System.Drawing.Size(75, 17)
        Me.ckb_rssNewsActive.TabIndex = 18
        Me.ckb_rssNewsActive.Text = "RSS Feed"
        Me.ckb_rssNewsActive.UseVisualStyleBackColor = True
        '
        'pnl_rssNewsColor
        '
        Me.pnl_rssNewsColor.Controls.Add(Me.pnl_rssNews)
        Me.pnl_rssNewsColor.Controls.Add(Me.ckb_rssNewsActive)
        Me.pnl_rssNewsColor.Location = New System.Drawing.Point(10, 190)
        Me.pnl_rssNewsColor.Name = "pnl_rssNewsColor"
        Me.pnl_rssNewsColor.Size = New System.Drawing.Size(344, 113)
        Me.pnl_rssNewsColor.TabIndex = 19
        '
        'pnl_rssSerieColor
        '
        Me.pnl_rssSerieColor.Controls.Add(Me.pnl_rssOptions)
        Me.pnl_rssSerieColor.Controls.Add(Me.ckb_rssActive)
        Me.pnl_rssSerieColor.Location = New System.Drawing.Point(10, 308)
        Me.pnl_rssSerieColor.Name = "pnl_rssSerieColor"
        Me.pnl_rssSerieColor.Size = New System.Drawing.Size(344, 153)
        Me.pnl_rssSerieColor.TabIndex = 20
        '
        'bt_overrideLastUpdate
        '
        Me.bt_overrideLastUpdate.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_overrideLastUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_overrideLastUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_overrideLastUpdate.BorderRadius = 0
        Me.bt_overrideLastUpdate.ButtonText = "Override Lastupdate"
        Me.bt_overrideLastUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_overrideLastUpdate.DisabledColor = System.Drawing.Color.Gray
        Me.bt_overrideLastUpdate.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_overrideLastUpdate.Iconimage = CType(resources.GetObject("bt_overrideLastUpdate.Iconimage"), System.Drawing.Image)
        Me.bt_overrideLastUpdate.Iconimage_right = Nothing
        Me.bt_overrideLastUpdate.Iconimage_right_Selected = Nothing
        Me.bt_overrideLastUpdate.Iconimage_Selected = Nothing
        Me.bt_overrideLastUpdate.IconMarginLeft = 0
        Me.bt_overrideLastUpdate.IconMarginRight = 0
        Me.bt_overrideLastUpdate.IconRightVisible = True
        Me.bt_overrideLastUpdate.IconRightZoom = 0.0R
        Me.bt_overrideLastUpdate.IconVisible = False
        Me.bt_overrideLastUpdate.IconZoom = 90.0R
        Me.bt_overrideLastUpdate.IsTab = False
        Me.bt_overrideLastUpdate.Location = New System.Drawing.Point(10, 467)
        Me.bt_overrideLastUpdate.Name = "bt_overrideLastUpdate"
        Me.bt_overrideLastUpdate.Normalcolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_overrideLastUpdate.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.bt_overrideLastUpdate.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_overrideLastUpdate.selected = False
        Me.bt_overrideLastUpdate.Size = New System.Drawing.Size(189, 49)
        Me.bt_overrideLastUpdate.TabIndex = 0
        Me.bt_overrideLastUpdate.Text = "Override Lastupdate"
        Me.bt_overrideLastUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_overrideLastUpdate.Textcolor = System.Drawing.Color.White
        Me.bt_overrideLastUpdate.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cb_language
        '
        Me.cb_language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_language.FormattingEnabled = True
        Me.cb_language.Location = New System.Drawing.Point(68, 41)
        Me.cb_language.Name = "cb_language"
        Me.cb_language.Size = New System.Drawing.Size(173, 21)
        Me.cb_language.TabIndex = 22
        '
        'lbl_language
        '
        Me.lbl_language.AutoSize = True
        Me.lbl_language.Location = New System.Drawing.Point(7, 44)
        Me.lbl_language.Name = "lbl_language"
        Me.lbl_language.Size = New System.Drawing.Size(55, 13)
        Me.lbl_language.TabIndex = 21
        Me.lbl_language.Text = "Language"
        '
        'lbl_hh
        '
        Me.lbl_hh.AutoSize = True
        Me.lbl_hh.Location = New System.Drawing.Point(248, 72)
        Me.lbl_hh.Name = "lbl_hh"
        Me.lbl_hh.Size = New System.Drawing.Size(23, 13)
        Me.lbl_hh.TabIndex = 25
        Me.lbl_hh.Text = "HH"
        '
        'cb_updateHours
        '
        Me.cb_updateHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_updateHours.FormattingEnabled = True
        Me.cb_updateHours.Location = New System.Drawing.Point(201, 69)
        Me.cb_updateHours.Margin = New System.Windows.Forms.Padding(2)
        Me.cb_updateHours.Name = "cb_updateHours"
        Me.cb_updateHours.Size = New System.Drawing.Size(40, 21)
        Me.cb_updateHours.TabIndex = 24
        '
        'ckb_updateHours
        '
        Me.ckb_updateHours.AutoSize = True
        Me.ckb_updateHours.Location = New System.Drawing.Point(10, 72)
        Me.ckb_updateHours.Margin = New System.Windows.Forms.Padding(2)
        Me.ckb_updateHours.Name = "ckb_updateHours"
        Me.ckb_updateHours.Size = New System.Drawing.Size(92, 17)
        Me.ckb_updateHours.TabIndex = 23
        Me.ckb_updateHours.Text = "Update Hours"
        Me.ckb_updateHours.UseVisualStyleBackColor = True
        '
        'ckb_minimizeToTray
        '
        Me.ckb_minimizeToTray.AutoSize = True
        Me.ckb_minimizeToTray.Location = New System.Drawing.Point(10, 117)
        Me.ckb_minimizeToTray.Name = "ckb_minimizeToTray"
        Me.ckb_minimizeToTray.Size = New System.Drawing.Size(116, 17)
        Me.ckb_minimizeToTray.TabIndex = 26
        Me.ckb_minimizeToTray.Text = "Minimize SO to tray"
        Me.ckb_minimizeToTray.UseVisualStyleBackColor = True
        '
        'ckb_getInternetImg
        '
        Me.ckb_getInternetImg.AutoSize = True
        Me.ckb_getInternetImg.Location = New System.Drawing.Point(10, 140)
        Me.ckb_getInternetImg.Name = "ckb_getInternetImg"
        Me.ckb_getInternetImg.Size = New System.Drawing.Size(119, 17)
        Me.ckb_getInternetImg.TabIndex = 27
        Me.ckb_getInternetImg.Text = "Get Internet Images"
        Me.ckb_getInternetImg.UseVisualStyleBackColor = True
        '
        'ckb_changeImages
        '
        Me.ckb_changeImages.AutoSize = True
        Me.ckb_changeImages.Location = New System.Drawing.Point(10, 163)
        Me.ckb_changeImages.Name = "ckb_changeImages"
        Me.ckb_changeImages.Size = New System.Drawing.Size(162, 17)
        Me.ckb_changeImages.TabIndex = 28
        Me.ckb_changeImages.Text = "Auto switch available images"
        Me.ckb_changeImages.UseVisualStyleBackColor = True
        '
        'formOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 520)
        Me.Controls.Add(Me.ckb_changeImages)
        Me.Controls.Add(Me.ckb_getInternetImg)
        Me.Controls.Add(Me.ckb_minimizeToTray)
        Me.Controls.Add(Me.lbl_hh)
        Me.Controls.Add(Me.cb_updateHours)
        Me.Controls.Add(Me.ckb_updateHours)
        Me.Controls.Add(Me.cb_language)
        Me.Controls.Add(Me.lbl_language)
        Me.Controls.Add(Me.pnl_rssSerieColor)
        Me.Controls.Add(Me.lbl_aboutSO)
        Me.Controls.Add(Me.pnl_rssNewsColor)
        Me.Controls.Add(Me.ckb_seeUpdatedSeries)
        Me.Controls.Add(Me.lbl_overrideText)
        Me.Controls.Add(Me.bt_colorPicker)
        Me.Controls.Add(Me.cb_theme)
        Me.Controls.Add(Me.lbl_theme)
        Me.Controls.Add(Me.bt_overrideLastUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "formOptions"
        Me.Text = "Options"
        Me.pnl_rssOptions.ResumeLayout(False)
        Me.pnl_rssOptions.PerformLayout()
        Me.pnl_rssNews.ResumeLayout(False)
        Me.pnl_rssNews.PerformLayout()
        Me.pnl_rssNewsColor.ResumeLayout(False)
        Me.pnl_rssNewsColor.PerformLayout()
        Me.pnl_rssSerieColor.ResumeLayout(False)
        Me.pnl_rssSerieColor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_overrideLastUpdate As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents lbl_theme As System.Windows.Forms.Label
    Friend WithEvents cb_theme As System.Windows.Forms.ComboBox
    Friend WithEvents bt_colorPicker As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents lbl_overrideText As System.Windows.Forms.Label
    Friend WithEvents lbl_aboutSO As System.Windows.Forms.Label
    Friend WithEvents ckb_seeUpdatedSeries As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_rssActive As System.Windows.Forms.CheckBox
    Friend WithEvents tb_rssUrl As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssUpdateTime As System.Windows.Forms.Label
    Friend WithEvents tb_rssChannel As System.Windows.Forms.TextBox
    Friend WithEvents pnl_rssOptions As System.Windows.Forms.Panel
    Friend WithEvents lbl_rssAdvanced As System.Windows.Forms.Label
    Friend WithEvents lbl_rssSaveSettings As System.Windows.Forms.Label
    Friend WithEvents tb_rssUpdateTime As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssChannel As System.Windows.Forms.Label
    Friend WithEvents lbl_rssUrl As System.Windows.Forms.Label
    Friend WithEvents pnl_rssNews As System.Windows.Forms.Panel
    Friend WithEvents lbl_rssNewsAdvanced As System.Windows.Forms.Label
    Friend WithEvents lbl_rssNewsSaveSetting As System.Windows.Forms.Label
    Friend WithEvents tb_rssNewsUpdateTime As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssNewsUrl As System.Windows.Forms.Label
    Friend WithEvents tb_rssNewsUrl As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssNewsUpdateTime As System.Windows.Forms.Label
    Friend WithEvents ckb_rssNewsActive As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_rssNewsColor As System.Windows.Forms.Panel
    Friend WithEvents pnl_rssSerieColor As System.Windows.Forms.Panel
    Friend WithEvents cb_language As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_language As System.Windows.Forms.Label
    Friend WithEvents lbl_hh As System.Windows.Forms.Label
    Friend WithEvents cb_updateHours As System.Windows.Forms.ComboBox
    Friend WithEvents ckb_updateHours As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_minimizeToTray As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_getInternetImg As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_changeImages As System.Windows.Forms.CheckBox
End Class
