<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formColorPicker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formColorPicker))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.flp_leftMenu_btPressColor = New System.Windows.Forms.Panel()
        Me.flp_leftMenu_btBackColor = New System.Windows.Forms.Panel()
        Me.flp_leftMenu_btHoverColor = New System.Windows.Forms.Panel()
        Me.flp_leftMenu_btTextColor = New System.Windows.Forms.Panel()
        Me.flp_leftMenu_backColor = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ckb_leftMenu_icons = New System.Windows.Forms.CheckBox()
        Me.ckb_leftMenu_btBorders = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckb_topMenu_icons = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.flp_topMenu_btPresscolor = New System.Windows.Forms.Panel()
        Me.flp_topMenu_btBackcolor = New System.Windows.Forms.Panel()
        Me.flp_topMenu_btHovercolor = New System.Windows.Forms.Panel()
        Me.flp_topMenu_btTextcolor = New System.Windows.Forms.Panel()
        Me.flp_topMenu_backcolor = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ckb_topMenu_btBorders = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.flp_bottomBar_btPresscolor = New System.Windows.Forms.Panel()
        Me.flp_bottomBar_btBackcolor = New System.Windows.Forms.Panel()
        Me.flp_bottomBar_btHovercolor = New System.Windows.Forms.Panel()
        Me.flp_bottomBar_btTextcolor = New System.Windows.Forms.Panel()
        Me.flp_bottomBar_backcolor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ckb_bottomBar_btBorders = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.flp_middleView_btPresscolor = New System.Windows.Forms.Panel()
        Me.flp_middleView_btBackcolor = New System.Windows.Forms.Panel()
        Me.flp_middleView_btHovercolor = New System.Windows.Forms.Panel()
        Me.flp_middleView_btTextcolor = New System.Windows.Forms.Panel()
        Me.flp_middleView_backcolor = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ckb_middleView_btBorders = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.flp_panelSeries_serieEnded = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.flp_panelSeries_serieToday = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.flp_panelSeries_serieNormal = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.flp_panelSeries_btBackcolor = New System.Windows.Forms.Panel()
        Me.flp_panelSeries_btHovercolor = New System.Windows.Forms.Panel()
        Me.flp_panelSeries_btTextcolor = New System.Windows.Forms.Panel()
        Me.flp_panelSeries_backcolor = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.bt_testTheme = New System.Windows.Forms.Button()
        Me.bt_saveTheme = New System.Windows.Forms.Button()
        Me.flp_test_Top = New System.Windows.Forms.Panel()
        Me.bt_test_top = New System.Windows.Forms.Button()
        Me.flp_test_left = New System.Windows.Forms.Panel()
        Me.bt_test_left = New System.Windows.Forms.Button()
        Me.flp_test_bottom = New System.Windows.Forms.Panel()
        Me.bt_test_bottom = New System.Windows.Forms.Button()
        Me.flp_test_middle = New System.Windows.Forms.Panel()
        Me.pnl_test_serie = New System.Windows.Forms.Panel()
        Me.bt_test_serie = New System.Windows.Forms.Label()
        Me.lbl_test_serieEnded = New System.Windows.Forms.Label()
        Me.lbl_test_serieNormal = New System.Windows.Forms.Label()
        Me.lbl_test_serieToday = New System.Windows.Forms.Label()
        Me.bt_test_middle = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.flp_test_Top.SuspendLayout()
        Me.flp_test_left.SuspendLayout()
        Me.flp_test_bottom.SuspendLayout()
        Me.flp_test_middle.SuspendLayout()
        Me.pnl_test_serie.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.flp_leftMenu_btPressColor)
        Me.GroupBox1.Controls.Add(Me.flp_leftMenu_btBackColor)
        Me.GroupBox1.Controls.Add(Me.flp_leftMenu_btHoverColor)
        Me.GroupBox1.Controls.Add(Me.flp_leftMenu_btTextColor)
        Me.GroupBox1.Controls.Add(Me.flp_leftMenu_backColor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ckb_leftMenu_icons)
        Me.GroupBox1.Controls.Add(Me.ckb_leftMenu_btBorders)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 184)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Left Menu"
        '
        'flp_leftMenu_btPressColor
        '
        Me.flp_leftMenu_btPressColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_leftMenu_btPressColor.Location = New System.Drawing.Point(125, 135)
        Me.flp_leftMenu_btPressColor.Name = "flp_leftMenu_btPressColor"
        Me.flp_leftMenu_btPressColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_leftMenu_btPressColor.TabIndex = 17
        '
        'flp_leftMenu_btBackColor
        '
        Me.flp_leftMenu_btBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_leftMenu_btBackColor.Location = New System.Drawing.Point(125, 85)
        Me.flp_leftMenu_btBackColor.Name = "flp_leftMenu_btBackColor"
        Me.flp_leftMenu_btBackColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_leftMenu_btBackColor.TabIndex = 17
        '
        'flp_leftMenu_btHoverColor
        '
        Me.flp_leftMenu_btHoverColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_leftMenu_btHoverColor.Location = New System.Drawing.Point(125, 110)
        Me.flp_leftMenu_btHoverColor.Name = "flp_leftMenu_btHoverColor"
        Me.flp_leftMenu_btHoverColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_leftMenu_btHoverColor.TabIndex = 16
        '
        'flp_leftMenu_btTextColor
        '
        Me.flp_leftMenu_btTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_leftMenu_btTextColor.Location = New System.Drawing.Point(125, 60)
        Me.flp_leftMenu_btTextColor.Name = "flp_leftMenu_btTextColor"
        Me.flp_leftMenu_btTextColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_leftMenu_btTextColor.TabIndex = 15
        '
        'flp_leftMenu_backColor
        '
        Me.flp_leftMenu_backColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_leftMenu_backColor.Location = New System.Drawing.Point(125, 35)
        Me.flp_leftMenu_backColor.Name = "flp_leftMenu_backColor"
        Me.flp_leftMenu_backColor.Size = New System.Drawing.Size(20, 20)
        Me.flp_leftMenu_backColor.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Menu Backcolor:"
        '
        'ckb_leftMenu_icons
        '
        Me.ckb_leftMenu_icons.AutoSize = True
        Me.ckb_leftMenu_icons.Location = New System.Drawing.Point(9, 18)
        Me.ckb_leftMenu_icons.Name = "ckb_leftMenu_icons"
        Me.ckb_leftMenu_icons.Size = New System.Drawing.Size(125, 17)
        Me.ckb_leftMenu_icons.TabIndex = 10
        Me.ckb_leftMenu_icons.Text = "See Left Menu Icons"
        Me.ckb_leftMenu_icons.UseVisualStyleBackColor = True
        '
        'ckb_leftMenu_btBorders
        '
        Me.ckb_leftMenu_btBorders.AutoSize = True
        Me.ckb_leftMenu_btBorders.Location = New System.Drawing.Point(9, 167)
        Me.ckb_leftMenu_btBorders.Name = "ckb_leftMenu_btBorders"
        Me.ckb_leftMenu_btBorders.Size = New System.Drawing.Size(96, 17)
        Me.ckb_leftMenu_btBorders.TabIndex = 12
        Me.ckb_leftMenu_btBorders.Text = "Button Borders"
        Me.ckb_leftMenu_btBorders.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Button on Press Color:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Button on Hover Color:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Button Back Color:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Button Text Color:"
        '
        'ckb_topMenu_icons
        '
        Me.ckb_topMenu_icons.AutoSize = True
        Me.ckb_topMenu_icons.Location = New System.Drawing.Point(6, 18)
        Me.ckb_topMenu_icons.Name = "ckb_topMenu_icons"
        Me.ckb_topMenu_icons.Size = New System.Drawing.Size(126, 17)
        Me.ckb_topMenu_icons.TabIndex = 11
        Me.ckb_topMenu_icons.Text = "See Top Menu Icons"
        Me.ckb_topMenu_icons.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.flp_topMenu_btPresscolor)
        Me.GroupBox2.Controls.Add(Me.flp_topMenu_btBackcolor)
        Me.GroupBox2.Controls.Add(Me.ckb_topMenu_icons)
        Me.GroupBox2.Controls.Add(Me.flp_topMenu_btHovercolor)
        Me.GroupBox2.Controls.Add(Me.flp_topMenu_btTextcolor)
        Me.GroupBox2.Controls.Add(Me.flp_topMenu_backcolor)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ckb_topMenu_btBorders)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(169, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 184)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Top Menu"
        '
        'flp_topMenu_btPresscolor
        '
        Me.flp_topMenu_btPresscolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_topMenu_btPresscolor.Location = New System.Drawing.Point(125, 135)
        Me.flp_topMenu_btPresscolor.Name = "flp_topMenu_btPresscolor"
        Me.flp_topMenu_btPresscolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_topMenu_btPresscolor.TabIndex = 17
        '
        'flp_topMenu_btBackcolor
        '
        Me.flp_topMenu_btBackcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_topMenu_btBackcolor.Location = New System.Drawing.Point(125, 85)
        Me.flp_topMenu_btBackcolor.Name = "flp_topMenu_btBackcolor"
        Me.flp_topMenu_btBackcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_topMenu_btBackcolor.TabIndex = 17
        '
        'flp_topMenu_btHovercolor
        '
        Me.flp_topMenu_btHovercolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_topMenu_btHovercolor.Location = New System.Drawing.Point(125, 110)
        Me.flp_topMenu_btHovercolor.Name = "flp_topMenu_btHovercolor"
        Me.flp_topMenu_btHovercolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_topMenu_btHovercolor.TabIndex = 16
        '
        'flp_topMenu_btTextcolor
        '
        Me.flp_topMenu_btTextcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_topMenu_btTextcolor.Location = New System.Drawing.Point(125, 60)
        Me.flp_topMenu_btTextcolor.Name = "flp_topMenu_btTextcolor"
        Me.flp_topMenu_btTextcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_topMenu_btTextcolor.TabIndex = 15
        '
        'flp_topMenu_backcolor
        '
        Me.flp_topMenu_backcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_topMenu_backcolor.Location = New System.Drawing.Point(125, 35)
        Me.flp_topMenu_backcolor.Name = "flp_topMenu_backcolor"
        Me.flp_topMenu_backcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_topMenu_backcolor.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Menu Backcolor:"
        '
        'ckb_topMenu_btBorders
        '
        Me.ckb_topMenu_btBorders.AutoSize = True
        Me.ckb_topMenu_btBorders.Location = New System.Drawing.Point(9, 167)
        Me.ckb_topMenu_btBorders.Name = "ckb_topMenu_btBorders"
        Me.ckb_topMenu_btBorders.Size = New System.Drawing.Size(96, 17)
        Me.ckb_topMenu_btBorders.TabIndex = 12
        Me.ckb_topMenu_btBorders.Text = "Button Borders"
        Me.ckb_topMenu_btBorders.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Button on Press Color:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Button on Hover Color:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Button Back Color:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Button Text Color:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.flp_bottomBar_btPresscolor)
        Me.GroupBox3.Controls.Add(Me.flp_bottomBar_btBackcolor)
        Me.GroupBox3.Controls.Add(Me.flp_bottomBar_btHovercolor)
        Me.GroupBox3.Controls.Add(Me.flp_bottomBar_btTextcolor)
        Me.GroupBox3.Controls.Add(Me.flp_bottomBar_backcolor)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.ckb_bottomBar_btBorders)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 193)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 165)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bottom Bar"
        '
        'flp_bottomBar_btPresscolor
        '
        Me.flp_bottomBar_btPresscolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_bottomBar_btPresscolor.Location = New System.Drawing.Point(125, 113)
        Me.flp_bottomBar_btPresscolor.Name = "flp_bottomBar_btPresscolor"
        Me.flp_bottomBar_btPresscolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_bottomBar_btPresscolor.TabIndex = 17
        '
        'flp_bottomBar_btBackcolor
        '
        Me.flp_bottomBar_btBackcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_bottomBar_btBackcolor.Location = New System.Drawing.Point(125, 63)
        Me.flp_bottomBar_btBackcolor.Name = "flp_bottomBar_btBackcolor"
        Me.flp_bottomBar_btBackcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_bottomBar_btBackcolor.TabIndex = 17
        '
        'flp_bottomBar_btHovercolor
        '
        Me.flp_bottomBar_btHovercolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_bottomBar_btHovercolor.Location = New System.Drawing.Point(125, 88)
        Me.flp_bottomBar_btHovercolor.Name = "flp_bottomBar_btHovercolor"
        Me.flp_bottomBar_btHovercolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_bottomBar_btHovercolor.TabIndex = 16
        '
        'flp_bottomBar_btTextcolor
        '
        Me.flp_bottomBar_btTextcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_bottomBar_btTextcolor.Location = New System.Drawing.Point(125, 38)
        Me.flp_bottomBar_btTextcolor.Name = "flp_bottomBar_btTextcolor"
        Me.flp_bottomBar_btTextcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_bottomBar_btTextcolor.TabIndex = 15
        '
        'flp_bottomBar_backcolor
        '
        Me.flp_bottomBar_backcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_bottomBar_backcolor.Location = New System.Drawing.Point(125, 13)
        Me.flp_bottomBar_backcolor.Name = "flp_bottomBar_backcolor"
        Me.flp_bottomBar_backcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_bottomBar_backcolor.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Menu Backcolor:"
        '
        'ckb_bottomBar_btBorders
        '
        Me.ckb_bottomBar_btBorders.AutoSize = True
        Me.ckb_bottomBar_btBorders.Location = New System.Drawing.Point(9, 145)
        Me.ckb_bottomBar_btBorders.Name = "ckb_bottomBar_btBorders"
        Me.ckb_bottomBar_btBorders.Size = New System.Drawing.Size(96, 17)
        Me.ckb_bottomBar_btBorders.TabIndex = 12
        Me.ckb_bottomBar_btBorders.Text = "Button Borders"
        Me.ckb_bottomBar_btBorders.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Button on Press Color:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Button on Hover Color:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Button Back Color:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Button Text Color:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.flp_middleView_btPresscolor)
        Me.GroupBox4.Controls.Add(Me.flp_middleView_btBackcolor)
        Me.GroupBox4.Controls.Add(Me.flp_middleView_btHovercolor)
        Me.GroupBox4.Controls.Add(Me.flp_middleView_btTextcolor)
        Me.GroupBox4.Controls.Add(Me.flp_middleView_backcolor)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.ckb_middleView_btBorders)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Location = New System.Drawing.Point(169, 193)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 165)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Center Windows"
        '
        'flp_middleView_btPresscolor
        '
        Me.flp_middleView_btPresscolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_middleView_btPresscolor.Location = New System.Drawing.Point(125, 113)
        Me.flp_middleView_btPresscolor.Name = "flp_middleView_btPresscolor"
        Me.flp_middleView_btPresscolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_middleView_btPresscolor.TabIndex = 17
        '
        'flp_middleView_btBackcolor
        '
        Me.flp_middleView_btBackcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_middleView_btBackcolor.Location = New System.Drawing.Point(125, 63)
        Me.flp_middleView_btBackcolor.Name = "flp_middleView_btBackcolor"
        Me.flp_middleView_btBackcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_middleView_btBackcolor.TabIndex = 17
        '
        'flp_middleView_btHovercolor
        '
        Me.flp_middleView_btHovercolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_middleView_btHovercolor.Location = New System.Drawing.Point(125, 88)
        Me.flp_middleView_btHovercolor.Name = "flp_middleView_btHovercolor"
        Me.flp_middleView_btHovercolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_middleView_btHovercolor.TabIndex = 16
        '
        'flp_middleView_btTextcolor
        '
        Me.flp_middleView_btTextcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_middleView_btTextcolor.Location = New System.Drawing.Point(125, 38)
        Me.flp_middleView_btTextcolor.Name = "flp_middleView_btTextcolor"
        Me.flp_middleView_btTextcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_middleView_btTextcolor.TabIndex = 15
        '
        'flp_middleView_backcolor
        '
        Me.flp_middleView_backcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_middleView_backcolor.Location = New System.Drawing.Point(125, 13)
        Me.flp_middleView_backcolor.Name = "flp_middleView_backcolor"
        Me.flp_middleView_backcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_middleView_backcolor.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Menu Backcolor:"
        '
        'ckb_middleView_btBorders
        '
        Me.ckb_middleView_btBorders.AutoSize = True
        Me.ckb_middleView_btBorders.Location = New System.Drawing.Point(9, 145)
        Me.ckb_middleView_btBorders.Name = "ckb_middleView_btBorders"
        Me.ckb_middleView_btBorders.Size = New System.Drawing.Size(96, 17)
        Me.ckb_middleView_btBorders.TabIndex = 12
        Me.ckb_middleView_btBorders.Text = "Button Borders"
        Me.ckb_middleView_btBorders.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Button on Press Color:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 95)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Button on Hover Color:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Button Back Color:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(92, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Button Text Color:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.flp_panelSeries_serieEnded)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.flp_panelSeries_serieToday)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.flp_panelSeries_serieNormal)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.flp_panelSeries_btBackcolor)
        Me.GroupBox5.Controls.Add(Me.flp_panelSeries_btHovercolor)
        Me.GroupBox5.Controls.Add(Me.flp_panelSeries_btTextcolor)
        Me.GroupBox5.Controls.Add(Me.flp_panelSeries_backcolor)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Location = New System.Drawing.Point(335, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(160, 204)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Panel Series"
        '
        'flp_panelSeries_serieEnded
        '
        Me.flp_panelSeries_serieEnded.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_panelSeries_serieEnded.Location = New System.Drawing.Point(130, 88)
        Me.flp_panelSeries_serieEnded.Name = "flp_panelSeries_serieEnded"
        Me.flp_panelSeries_serieEnded.Size = New System.Drawing.Size(20, 20)
        Me.flp_panelSeries_serieEnded.TabIndex = 23
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 95)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(116, 13)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "Serie Ended Text Color"
        '
        'flp_panelSeries_serieToday
        '
        Me.flp_panelSeries_serieToday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_panelSeries_serieToday.Location = New System.Drawing.Point(130, 63)
        Me.flp_panelSeries_serieToday.Name = "flp_panelSeries_serieToday"
        Me.flp_panelSeries_serieToday.Size = New System.Drawing.Size(20, 20)
        Me.flp_panelSeries_serieToday.TabIndex = 21
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 70)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(115, 13)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Serie Today Text Color"
        '
        'flp_panelSeries_serieNormal
        '
        Me.flp_panelSeries_serieNormal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_panelSeries_serieNormal.Location = New System.Drawing.Point(130, 38)
        Me.flp_panelSeries_serieNormal.Name = "flp_panelSeries_serieNormal"
        Me.flp_panelSeries_serieNormal.Size = New System.Drawing.Size(20, 20)
        Me.flp_panelSeries_serieNormal.TabIndex = 19
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(118, 13)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "Serie Normal Text Color"
        '
        'flp_panelSeries_btBackcolor
        '
        Me.flp_panelSeries_btBackcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_panelSeries_btBackcolor.Location = New System.Drawing.Point(130, 118)
        Me.flp_panelSeries_btBackcolor.Name = "flp_panelSeries_btBackcolor"
        Me.flp_panelSeries_btBackcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_panelSeries_btBackcolor.TabIndex = 17
        '
        'flp_panelSeries_btHovercolor
        '
        Me.flp_panelSeries_btHovercolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_panelSeries_btHovercolor.Location = New System.Drawing.Point(130, 168)
        Me.flp_panelSeries_btHovercolor.Name = "flp_panelSeries_btHovercolor"
        Me.flp_panelSeries_btHovercolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_panelSeries_btHovercolor.TabIndex = 16
        '
        'flp_panelSeries_btTextcolor
        '
        Me.flp_panelSeries_btTextcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_panelSeries_btTextcolor.Location = New System.Drawing.Point(130, 143)
        Me.flp_panelSeries_btTextcolor.Name = "flp_panelSeries_btTextcolor"
        Me.flp_panelSeries_btTextcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_panelSeries_btTextcolor.TabIndex = 15
        '
        'flp_panelSeries_backcolor
        '
        Me.flp_panelSeries_backcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_panelSeries_backcolor.Location = New System.Drawing.Point(130, 13)
        Me.flp_panelSeries_backcolor.Name = "flp_panelSeries_backcolor"
        Me.flp_panelSeries_backcolor.Size = New System.Drawing.Size(20, 20)
        Me.flp_panelSeries_backcolor.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 13)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Panel Backcolor:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 175)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(115, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Button on Hover Color:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 125)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Button Back Color:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 150)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Button Text Color:"
        '
        'bt_testTheme
        '
        Me.bt_testTheme.Location = New System.Drawing.Point(335, 213)
        Me.bt_testTheme.Name = "bt_testTheme"
        Me.bt_testTheme.Size = New System.Drawing.Size(160, 53)
        Me.bt_testTheme.TabIndex = 22
        Me.bt_testTheme.Text = "Apply in test Window->"
        Me.bt_testTheme.UseVisualStyleBackColor = True
        '
        'bt_saveTheme
        '
        Me.bt_saveTheme.Location = New System.Drawing.Point(335, 305)
        Me.bt_saveTheme.Name = "bt_saveTheme"
        Me.bt_saveTheme.Size = New System.Drawing.Size(160, 53)
        Me.bt_saveTheme.TabIndex = 23
        Me.bt_saveTheme.Text = "Save to theme file"
        Me.bt_saveTheme.UseVisualStyleBackColor = True
        '
        'flp_test_Top
        '
        Me.flp_test_Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_test_Top.Controls.Add(Me.bt_test_top)
        Me.flp_test_Top.Location = New System.Drawing.Point(146, 3)
        Me.flp_test_Top.Name = "flp_test_Top"
        Me.flp_test_Top.Size = New System.Drawing.Size(308, 35)
        Me.flp_test_Top.TabIndex = 24
        '
        'bt_test_top
        '
        Me.bt_test_top.AutoSize = True
        Me.bt_test_top.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_test_top.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_test_top.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_test_top.Location = New System.Drawing.Point(3, 4)
        Me.bt_test_top.Name = "bt_test_top"
        Me.bt_test_top.Size = New System.Drawing.Size(127, 25)
        Me.bt_test_top.TabIndex = 24
        Me.bt_test_top.Text = "(img) Top Menu Button"
        Me.bt_test_top.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_test_top.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_test_top.UseVisualStyleBackColor = True
        '
        'flp_test_left
        '
        Me.flp_test_left.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_test_left.Controls.Add(Me.bt_test_left)
        Me.flp_test_left.Location = New System.Drawing.Point(6, 3)
        Me.flp_test_left.Name = "flp_test_left"
        Me.flp_test_left.Size = New System.Drawing.Size(138, 316)
        Me.flp_test_left.TabIndex = 25
        '
        'bt_test_left
        '
        Me.bt_test_left.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_test_left.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_test_left.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_test_left.Location = New System.Drawing.Point(3, 4)
        Me.bt_test_left.Name = "bt_test_left"
        Me.bt_test_left.Size = New System.Drawing.Size(130, 25)
        Me.bt_test_left.TabIndex = 24
        Me.bt_test_left.Text = "(img) Left Menu Button"
        Me.bt_test_left.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_test_left.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_test_left.UseVisualStyleBackColor = True
        '
        'flp_test_bottom
        '
        Me.flp_test_bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_test_bottom.Controls.Add(Me.bt_test_bottom)
        Me.flp_test_bottom.Location = New System.Drawing.Point(3, 325)
        Me.flp_test_bottom.Name = "flp_test_bottom"
        Me.flp_test_bottom.Size = New System.Drawing.Size(451, 35)
        Me.flp_test_bottom.TabIndex = 25
        '
        'bt_test_bottom
        '
        Me.bt_test_bottom.AutoSize = True
        Me.bt_test_bottom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_test_bottom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_test_bottom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_test_bottom.Location = New System.Drawing.Point(3, 4)
        Me.bt_test_bottom.Name = "bt_test_bottom"
        Me.bt_test_bottom.Size = New System.Drawing.Size(105, 25)
        Me.bt_test_bottom.TabIndex = 24
        Me.bt_test_bottom.Text = "Bottom Bar Button"
        Me.bt_test_bottom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_test_bottom.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_test_bottom.UseVisualStyleBackColor = True
        '
        'flp_test_middle
        '
        Me.flp_test_middle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flp_test_middle.Controls.Add(Me.pnl_test_serie)
        Me.flp_test_middle.Controls.Add(Me.bt_test_middle)
        Me.flp_test_middle.Location = New System.Drawing.Point(146, 41)
        Me.flp_test_middle.Name = "flp_test_middle"
        Me.flp_test_middle.Size = New System.Drawing.Size(308, 278)
        Me.flp_test_middle.TabIndex = 26
        '
        'pnl_test_serie
        '
        Me.pnl_test_serie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_test_serie.Controls.Add(Me.bt_test_serie)
        Me.pnl_test_serie.Controls.Add(Me.lbl_test_serieEnded)
        Me.pnl_test_serie.Controls.Add(Me.lbl_test_serieNormal)
        Me.pnl_test_serie.Controls.Add(Me.lbl_test_serieToday)
        Me.pnl_test_serie.Location = New System.Drawing.Point(5, 44)
        Me.pnl_test_serie.Name = "pnl_test_serie"
        Me.pnl_test_serie.Size = New System.Drawing.Size(158, 121)
        Me.pnl_test_serie.TabIndex = 27
        '
        'bt_test_serie
        '
        Me.bt_test_serie.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_test_serie.Location = New System.Drawing.Point(20, 93)
        Me.bt_test_serie.Name = "bt_test_serie"
        Me.bt_test_serie.Size = New System.Drawing.Size(115, 13)
        Me.bt_test_serie.TabIndex = 24
        Me.bt_test_serie.Text = "Serie Button"
        Me.bt_test_serie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_test_serieEnded
        '
        Me.lbl_test_serieEnded.AutoSize = True
        Me.lbl_test_serieEnded.Location = New System.Drawing.Point(17, 56)
        Me.lbl_test_serieEnded.Name = "lbl_test_serieEnded"
        Me.lbl_test_serieEnded.Size = New System.Drawing.Size(116, 13)
        Me.lbl_test_serieEnded.TabIndex = 26
        Me.lbl_test_serieEnded.Text = "Serie Ended Text Color"
        '
        'lbl_test_serieNormal
        '
        Me.lbl_test_serieNormal.AutoSize = True
        Me.lbl_test_serieNormal.Location = New System.Drawing.Point(17, 6)
        Me.lbl_test_serieNormal.Name = "lbl_test_serieNormal"
        Me.lbl_test_serieNormal.Size = New System.Drawing.Size(118, 13)
        Me.lbl_test_serieNormal.TabIndex = 24
        Me.lbl_test_serieNormal.Text = "Serie Normal Text Color"
        '
        'lbl_test_serieToday
        '
        Me.lbl_test_serieToday.AutoSize = True
        Me.lbl_test_serieToday.Location = New System.Drawing.Point(17, 31)
        Me.lbl_test_serieToday.Name = "lbl_test_serieToday"
        Me.lbl_test_serieToday.Size = New System.Drawing.Size(115, 13)
        Me.lbl_test_serieToday.TabIndex = 25
        Me.lbl_test_serieToday.Text = "Serie Today Text Color"
        '
        'bt_test_middle
        '
        Me.bt_test_middle.AutoSize = True
        Me.bt_test_middle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_test_middle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_test_middle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_test_middle.Location = New System.Drawing.Point(3, 4)
        Me.bt_test_middle.Name = "bt_test_middle"
        Me.bt_test_middle.Size = New System.Drawing.Size(160, 25)
        Me.bt_test_middle.TabIndex = 24
        Me.bt_test_middle.Text = "Center window general button"
        Me.bt_test_middle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_test_middle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_test_middle.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.flp_test_middle)
        Me.Panel1.Controls.Add(Me.flp_test_left)
        Me.Panel1.Controls.Add(Me.flp_test_Top)
        Me.Panel1.Controls.Add(Me.flp_test_bottom)
        Me.Panel1.Location = New System.Drawing.Point(511, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(458, 363)
        Me.Panel1.TabIndex = 27
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.bt_saveTheme)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.bt_testTheme)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(502, 363)
        Me.Panel2.TabIndex = 28
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(977, 370)
        Me.FlowLayoutPanel1.TabIndex = 29
        '
        'formColorPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(977, 370)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "formColorPicker"
        Me.Text = "Color picker"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.flp_test_Top.ResumeLayout(False)
        Me.flp_test_Top.PerformLayout()
        Me.flp_test_left.ResumeLayout(False)
        Me.flp_test_bottom.ResumeLayout(False)
        Me.flp_test_bottom.PerformLayout()
        Me.flp_test_middle.ResumeLayout(False)
        Me.flp_test_middle.PerformLayout()
        Me.pnl_test_serie.ResumeLayout(False)
        Me.pnl_test_serie.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ckb_leftMenu_icons As CheckBox
    Friend WithEvents ckb_topMenu_icons As CheckBox
    Friend WithEvents flp_leftMenu_btPressColor As Panel
    Friend WithEvents flp_leftMenu_btBackColor As Panel
    Friend WithEvents flp_leftMenu_btHoverColor As Panel
    Friend WithEvents flp_leftMenu_btTextColor As Panel
    Friend WithEvents flp_leftMenu_backColor As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents ckb_leftMenu_btBorders As CheckBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents flp_topMenu_btPresscolor As Panel
    Friend WithEvents flp_topMenu_btBackcolor As Panel
    Friend WithEvents flp_topMenu_btHovercolor As Panel
    Friend WithEvents flp_topMenu_btTextcolor As Panel
    Friend WithEvents flp_topMenu_backcolor As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents ckb_topMenu_btBorders As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents flp_bottomBar_btPresscolor As Panel
    Friend WithEvents flp_bottomBar_btBackcolor As Panel
    Friend WithEvents flp_bottomBar_btHovercolor As Panel
    Friend WithEvents flp_bottomBar_btTextcolor As Panel
    Friend WithEvents flp_bottomBar_backcolor As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents ckb_bottomBar_btBorders As CheckBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents flp_middleView_btPresscolor As Panel
    Friend WithEvents flp_middleView_btBackcolor As Panel
    Friend WithEvents flp_middleView_btHovercolor As Panel
    Friend WithEvents flp_middleView_btTextcolor As Panel
    Friend WithEvents flp_middleView_backcolor As Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents ckb_middleView_btBorders As CheckBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents flp_panelSeries_serieEnded As Panel
    Friend WithEvents flp_panelSeries_serieToday As Panel
    Friend WithEvents Label27 As Label
    Friend WithEvents flp_panelSeries_serieNormal As Panel
    Friend WithEvents Label26 As Label
    Friend WithEvents flp_panelSeries_btBackcolor As Panel
    Friend WithEvents flp_panelSeries_btHovercolor As Panel
    Friend WithEvents flp_panelSeries_btTextcolor As Panel
    Friend WithEvents flp_panelSeries_backcolor As Panel
    Friend WithEvents Label21 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents bt_testTheme As Button
    Friend WithEvents bt_saveTheme As Button
    Friend WithEvents flp_test_Top As Panel
    Friend WithEvents bt_test_top As Button
    Friend WithEvents flp_test_left As Panel
    Friend WithEvents bt_test_left As Button
    Friend WithEvents flp_test_bottom As Panel
    Friend WithEvents bt_test_bottom As Button
    Friend WithEvents flp_test_middle As Panel
    Friend WithEvents bt_test_middle As Button
    Friend WithEvents pnl_test_serie As Panel
    Friend WithEvents Label28 As Label
    Friend WithEvents bt_test_serie As Label
    Friend WithEvents lbl_test_serieEnded As Label
    Friend WithEvents lbl_test_serieNormal As Label
    Friend WithEvents lbl_test_serieToday As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
End Class
