''' <summary>
''' The swatch panels' BackColor is the only place a picked colour is kept. Nothing reaches the
''' theme file until bt_saveTheme_Click runs.
''' </summary>
Public Class formColorPicker

    Private Sub formColorPicker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ckb_leftMenu_icons.Checked = readLineTextFile(themePath, 29)
        flp_leftMenu_backColor.backColor = theme_leftMenu_backColor
        flp_leftMenu_btTextColor.backColor = theme_leftMenu_bt_textColor
        flp_leftMenu_btBackColor.backColor = theme_leftMenu_bt_backColor
        flp_leftMenu_btHoverColor.backColor = theme_leftMenu_bt_onHoverColor
        flp_leftMenu_btPressColor.backColor = theme_leftMenu_bt_onPressColor
        ckb_leftMenu_btBorders.Checked = theme_leftMenu_bt_border

        ckb_topMenu_icons.Checked = readLineTextFile(themePath, 30)
        flp_topMenu_backcolor.backColor = theme_topMenu_backColor
        flp_topMenu_btTextcolor.backColor = theme_topMenu_bt_textColor
        flp_topMenu_btBackcolor.backColor = theme_topMenu_bt_backColor
        flp_topMenu_btHovercolor.backColor = theme_topMenu_bt_onHoverColor
        flp_topMenu_btPresscolor.backColor = theme_topMenu_bt_onPressColor
        ckb_topMenu_btBorders.Checked = theme_topMenu_bt_border

        ' The bottom bar has no icons checkbox, so its preview button always shows plain text.
        flp_bottomBar_backcolor.backColor = theme_bottomBar_backColor
        flp_bottomBar_btTextcolor.backColor = theme_bottomBar_bt_textColor
        flp_bottomBar_btBackcolor.backColor = theme_bottomBar_bt_backColor
        flp_bottomBar_btHovercolor.backColor = theme_bottomBar_bt_onHoverColor
        flp_bottomBar_btPresscolor.backColor = theme_bottomBar_bt_onPressColor
        ckb_bottomBar_btBorders.Checked = theme_bottomBar_bt_border

        flp_middleView_backcolor.backColor = theme_middleView_backColor
        flp_middleView_btTextcolor.backColor = theme_middleView_bt_textColor
        flp_middleView_btBackcolor.backColor = theme_middleView_bt_backColor
        flp_middleView_btHovercolor.backColor = theme_middleView_bt_onHoverColor
        flp_middleView_btPresscolor.backColor = theme_middleView_bt_onPressColor
        ckb_middleView_btBorders.Checked = theme_middleView_bt_border

        ' The series panel has seven swatches and no border checkbox. Three of them colour label
        ' text rather than backgrounds.
        flp_panelSeries_backcolor.backColor = theme_panelSerie_backColor
        flp_panelSeries_serieNormal.backColor = theme_panelSerie_normalTextColor
        flp_panelSeries_serieToday.backColor = theme_panelSerie_todayTextColor
        flp_panelSeries_serieEnded.backColor = theme_panelSerie_endedColor
        flp_panelSeries_btBackcolor.backColor = theme_panelSerie_bt_backColor
        flp_panelSeries_btTextcolor.backColor = theme_panelSerie_bt_textColor
        flp_panelSeries_btHovercolor.backColor = theme_panelSerie_bt_onHoverColor
    End Sub

    ''' <summary>
    ''' Copies the current swatch colours and checkboxes onto the preview controls. Neither the
    ''' theme file nor the theme_* variables change, so it can be run any number of times before
    ''' saving.
    ''' </summary>
    Private Sub bt_testTheme_Click(sender As Object, e As EventArgs) Handles bt_testTheme.Click
        'set the left menu
        flp_test_left.backColor = flp_leftMenu_backColor.backColor
        ' Each swatch holds its colour in BackColor, so a text colour is read from a swatch's
        ' BackColor as well.
        With bt_test_left
            If ckb_leftMenu_icons.Checked Then
                .Text = "(img) Left Menu Button"
            Else
                .Text = "Left Menu Button"
            End If
            .foreColor = flp_leftMenu_btTextColor.backColor
            .backColor = flp_leftMenu_btBackColor.backColor
            ' Hover and press colours go through FlatAppearance, and they only show when the
            ' button's FlatStyle is Flat.
            .flatAppearance.MouseOverBackColor = flp_leftMenu_btHoverColor.backColor
            .flatAppearance.MouseDownBackColor = flp_leftMenu_btPressColor.backColor

            ' CheckState is Unchecked = 0, Checked = 1 or Indeterminate = 2, so CUInt of it is
            ' nonzero for both checked states. Checked gives 1, which gives a border of 1 pixel,
            ' and Unchecked gives 0.
            .flatAppearance.borderSize = IIf(CUInt(ckb_leftMenu_btBorders.CheckState), 1, 0)

        End With

        'set the top menu
        flp_test_Top.backColor = flp_topMenu_backcolor.backColor
        With bt_test_top
            If ckb_topMenu_icons.Checked Then
                .Text = "(img) Top Menu Button"
            Else
                .Text = "Top Menu Button"
            End If
            .foreColor = flp_topMenu_btTextcolor.backColor
            .backColor = flp_topMenu_btBackcolor.backColor
            .flatAppearance.MouseOverBackColor = flp_topMenu_btHovercolor.backColor
            .flatAppearance.MouseDownBackColor = flp_topMenu_btPresscolor.backColor

            ' Same rule as the left menu: Checked or Indeterminate gives a 1 pixel border,
            ' Unchecked gives none.
            .flatAppearance.borderSize = IIf(CUInt(ckb_topMenu_btBorders.CheckState), 1, 0)
        End With

        'set the bottom bar
        flp_test_bottom.backColor = flp_bottomBar_backcolor.backColor
        With bt_test_bottom
            ' The label is fixed because the bottom bar has no icons option.
            .Text = "Bottom Feed Button"
            .foreColor = flp_bottomBar_btTextcolor.backColor
            .backColor = flp_bottomBar_btBackcolor.backColor
            .flatAppearance.MouseOverBackColor = flp_bottomBar_btHovercolor.backColor
            .flatAppearance.MouseDownBackColor = flp_bottomBar_btPresscolor.backColor

            .flatAppearance.borderSize = IIf(CUInt(ckb_bottomBar_btBorders.CheckState), 1, 0)
        End With

        'set the middle view
        flp_test_middle.backColor = flp_middleView_backcolor.backColor
        With bt_test_middle
            ' The middle view also has no icons option, so its text never changes.
            .Text = "Center Window General Button"
            .foreColor = flp_middleView_btTextcolor.backColor
            .backColor = flp_middleView_btBackcolor.backColor
            .flatAppearance.MouseOverBackColor = flp_middleView_btHovercolor.backColor
            .flatAppearance.MouseDownBackColor = flp_middleView_btPresscolor.backColor

            .flatAppearance.borderSize = IIf(CUInt(ckb_middleView_btBorders.CheckState), 1, 0)
        End With

        'the series panel
        pnl_test_serie.backColor = flp_panelSeries_backcolor.backColor
        ' Every child of pnl_test_serie must be a Label, or this cast throws. bt_test_serie is a
        ' Label, so it is included.
        For Each lbl As Label In pnl_test_serie.Controls 'all the text labels
            ' The labels get the panel colour so they do not show as blocks of a different colour
            ' on the panel.
            lbl.backColor = flp_panelSeries_backcolor.backColor 'match the label background with the panel backcolor
        Next

        ' The three series labels differ only in text colour, which is taken from the normal,
        ' today and ended swatches.
        lbl_test_serieNormal.ForeColor = flp_panelSeries_serieNormal.backColor
        lbl_test_serieToday.ForeColor = flp_panelSeries_serieToday.backColor
        lbl_test_serieEnded.ForeColor = flp_panelSeries_serieEnded.backColor

        ' This must run after the loop above, which has just set bt_test_serie to the panel
        ' colour.
        bt_test_serie.backcolor = flp_panelSeries_btBackcolor.backColor
        ' If the series button's text colour matches its back colour, the button text cannot be
        ' seen in the preview.
        bt_test_serie.forecolor = flp_panelSeries_btTextcolor.backColor

    End Sub

    ''' <summary>
    ''' bt_test_serie is a Label with no FlatAppearance, so hover is imitated by hand. MouseHover
    ''' fires only after the pointer rests, so the colour changes with a short delay.
    ''' </summary>
    Private Sub bt_test_serie_MouseHover(sender As Object, e As EventArgs) Handles bt_test_serie.MouseHover
        ' sender is typed Object, so backcolor is resolved by late binding at run time. The hover
        ' colour is read fresh from its swatch on each hover.
        sender.backcolor = flp_panelSeries_btHovercolor.backColor
    End Sub

    ''' <summary>
    ''' Leaving restores the button back colour chosen in its swatch.
    ''' </summary>
    Private Sub bt_test_serie_MouseLeave(sender As Object, e As EventArgs) Handles bt_test_serie.MouseLeave
        ' This uses the button swatch even if Test has not been run yet, so the first
        ' hover-and-leave can show a colour the preview has not applied.
        sender.backcolor = flp_panelSeries_btBackcolor.backColor
    End Sub

    ''' <summary>
    ''' One handler serves every swatch, and sender is the swatch Panel that was double-clicked.
    ''' </summary>
    Private Sub flp_leftMenu_backColor_DoubleClick(sender As Object, e As EventArgs) Handles flp_leftMenu_backColor.DoubleClick, flp_leftMenu_btPressColor.DoubleClick, flp_leftMenu_btBackColor.DoubleClick, flp_leftMenu_btHoverColor.DoubleClick, flp_leftMenu_btTextColor.DoubleClick, flp_topMenu_btPresscolor.DoubleClick,
        flp_topMenu_btBackcolor.DoubleClick, flp_topMenu_btHovercolor.DoubleClick, flp_topMenu_btTextcolor.DoubleClick, flp_topMenu_backcolor.DoubleClick, flp_bottomBar_btPresscolor.DoubleClick, flp_bottomBar_btBackcolor.DoubleClick, flp_bottomBar_btHovercolor.DoubleClick, flp_bottomBar_btTextcolor.DoubleClick, flp_bottomBar_backcolor.DoubleClick, flp_middleView_btPresscolor.DoubleClick, flp_middleView_btBackcolor.DoubleClick, flp_middleView_btHovercolor.DoubleClick, flp_middleView_btTextcolor.DoubleClick, flp_middleView_backcolor.DoubleClick, flp_panelSeries_serieEnded.DoubleClick, flp_panelSeries_serieToday.DoubleClick, flp_panelSeries_serieNormal.DoubleClick, flp_panelSeries_btBackcolor.DoubleClick, flp_panelSeries_btHovercolor.DoubleClick, flp_panelSeries_btTextcolor.DoubleClick, flp_panelSeries_backcolor.DoubleClick

        ' The dialog opens on the swatch's current colour. Cancel leaves the swatch unchanged.
        Dim clr As New ColorDialog
        ' Late binding again: sender is whichever swatch raised DoubleClick, and its BackColor
        ' seeds the dialog.
        clr.Color = sender.BackColor
        If clr.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.backcolor = clr.Color
        End If
        ' The dialog is disposed whether or not the user pressed OK.
        clr.Dispose()
    End Sub

    Private Sub bt_saveTheme_Click(sender As Object, e As EventArgs) Handles bt_saveTheme.Click
        ' ToArgb packs alpha, red, green and blue into one signed 32-bit integer, written as
        ' decimal text. For example, opaque white is 0xFFFFFFFF, which is saved as "-1", and
        ' opaque black is saved as "-16777216".
        writeLineTextFile(themePath, 1, flp_leftMenu_backColor.backColor.ToArgb.ToString)
        ' Booleans are saved as lowercase "true" or "false".
        writeLineTextFile(themePath, 29, ckb_leftMenu_icons.Checked.ToString.ToLower)
        ' Each setting goes to a fixed line: 1–6 left menu, 7–12 top menu, 13–18 bottom bar, 19–22
        ' series panel, 23–28 middle view, 29–30 icon flags and 31–33 series button. The calls are
        ' not in line order, but each one names its line explicitly.
        writeLineTextFile(themePath, 2, flp_leftMenu_btTextColor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 3, flp_leftMenu_btBackColor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 4, flp_leftMenu_btHoverColor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 5, flp_leftMenu_btPressColor.backColor.ToArgb.ToString)
        ' A border flag is saved from Checked, so an Indeterminate box, which the preview draws
        ' with a border, is saved as "false".
        writeLineTextFile(themePath, 6, ckb_leftMenu_btBorders.Checked.ToString.ToLower)

        writeLineTextFile(themePath, 7, flp_topMenu_backcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 30, ckb_topMenu_icons.Checked.ToString.ToLower)
        writeLineTextFile(themePath, 8, flp_topMenu_btTextcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 9, flp_topMenu_btBackcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 10, flp_topMenu_btHovercolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 11, flp_topMenu_btPresscolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 12, ckb_topMenu_btBorders.Checked.ToString.ToLower)

        writeLineTextFile(themePath, 13, flp_bottomBar_backcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 14, flp_bottomBar_btTextcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 15, flp_bottomBar_btBackcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 16, flp_bottomBar_btHovercolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 17, flp_bottomBar_btPresscolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 18, ckb_bottomBar_btBorders.Checked.ToString.ToLower)


        writeLineTextFile(themePath, 23, flp_middleView_backcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 24, flp_middleView_btTextcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 25, flp_middleView_btBackcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 26, flp_middleView_btHovercolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 27, flp_middleView_btPresscolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 28, ckb_middleView_btBorders.Checked.ToString.ToLower)


        writeLineTextFile(themePath, 19, flp_panelSeries_backcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 20, flp_panelSeries_serieNormal.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 21, flp_panelSeries_serieToday.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 22, flp_panelSeries_serieEnded.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 31, flp_panelSeries_btBackcolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 32, flp_panelSeries_btHovercolor.backColor.ToArgb.ToString)
        writeLineTextFile(themePath, 33, flp_panelSeries_btTextcolor.backColor.ToArgb.ToString)

        MsgBox(readLineTextFile(langPath, 42))
    End Sub
End Class
