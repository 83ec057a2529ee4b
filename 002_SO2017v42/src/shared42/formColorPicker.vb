''' <summary>
''' The 4.2 theme colours that visuals.loadTheme reads. The swatch panels' BackColor is the only
''' place a picked colour is kept. Nothing reaches the theme file until bt_saveTheme_Click runs.
''' </summary>
Public Class formColorPicker

    ''' <summary>
    ''' Each swatch starts at the colour the theme currently uses, so a swatch that is never
    ''' double-clicked saves its present value unchanged.
    ''' </summary>
    Private Sub formColorPicker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        flp_leftSideNormalColor.BackColor = leftSideNormalColor
        flp_flpFiltersNormalColor.BackColor = flpFiltersNormalColor
        flp_flpFiltersTextColor.BackColor = flpFiltersTextColor
        flp_flpFiltersOnHoverColor.BackColor = flpFiltersOnHoverColor
        flp_flpFiltersOnHoverTextColor.BackColor = flpFiltersOnHoverTextColor
        flp_flpFiltersActiveColor.BackColor = flpFiltersActiveColor

        flp_tab_button_NormalColor.BackColor = tab_button_NormalColor
        flp_tab_button_textColor.BackColor = tab_button_textColor
        flp_tab_button_OnHoverColor.BackColor = tab_button_OnHoverColor
    End Sub

    ''' <summary>
    ''' One handler serves all nine swatches. The sender arrives as Object, so BackColor is read and
    ''' set late-bound on whichever panel was double-clicked. Cancelling the dialog leaves that
    ''' swatch as it was.
    ''' </summary>
    Private Sub flp_leftSideNormalColor_DoubleClick(sender As Object, e As EventArgs) Handles flp_leftSideNormalColor.DoubleClick, flp_flpFiltersNormalColor.DoubleClick, flp_flpFiltersTextColor.DoubleClick, flp_flpFiltersOnHoverColor.DoubleClick, flp_flpFiltersOnHoverTextColor.DoubleClick, flp_flpFiltersActiveColor.DoubleClick, flp_tab_button_NormalColor.DoubleClick, flp_tab_button_textColor.DoubleClick, flp_tab_button_OnHoverColor.DoubleClick
        Dim clr As New ColorDialog
        clr.Color = sender.BackColor
        If clr.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.backcolor = clr.Color
        End If
        ' A new dialog is made on each double-click and freed here.
        clr.Dispose()
    End Sub

    ''' <summary>
    ''' The theme file keeps one colour per line: 1 left side, 2 filters, 3 filters active, 4
    ''' filters hover, 5 filters hover text, 6 filters text, 7 tab, 8 tab hover, 9 tab text. This is
    ''' not the order used in Load, and loadTheme must read the same numbers. ToArgb writes a signed
    ''' integer, so opaque white is stored as -1.
    ''' </summary>
    Private Sub bt_saveTheme_Click(sender As Object, e As EventArgs) Handles bt_saveTheme.Click
        writeLineTextFile(themePath, 1, flp_leftSideNormalColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 2, flp_flpFiltersNormalColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 3, flp_flpFiltersActiveColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 4, flp_flpFiltersOnHoverColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 5, flp_flpFiltersOnHoverTextColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 6, flp_flpFiltersTextColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 7, flp_tab_button_NormalColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 8, flp_tab_button_OnHoverColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 9, flp_tab_button_textColor.BackColor.ToArgb.ToString)

        ' The main window takes the saved colours as it does at start.
        loadTheme()
        drawTopMenu()
        drawFiltersPanel()
        ' If a series-list redraw is already running, none is started here, so that list is not
        ' redrawn for this save.
        If Not bWorker_drawSeriesList.IsBusy Then
            formMain.panel_wait.Show()
            formMain.flp_showHide.Visible = False
            bWorker_drawSeriesList.RunWorkerAsync()
        End If
    End Sub
End Class
