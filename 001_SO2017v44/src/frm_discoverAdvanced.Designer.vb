<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_discoverAdvanced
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
        Me.lbl_genres = New System.Windows.Forms.Label()
        Me.flp_genres = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_year = New System.Windows.Forms.Label()
        Me.cmb_year = New System.Windows.Forms.ComboBox()
        Me.lbl_voteAverage = New System.Windows.Forms.Label()
        Me.cmb_voteAverage = New System.Windows.Forms.ComboBox()
        Me.ckb_lockResults = New System.Windows.Forms.CheckBox()
        Me.bt_search = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_genres
        '
        Me.lbl_genres.AutoSize = True
        Me.lbl_genres.Location = New System.Drawing.Point(12, 9)
        Me.lbl_genres.Name = "lbl_genres"
        Me.lbl_genres.Size = New System.Drawing.Size(41, 13)
        Me.lbl_genres.TabIndex = 0
        Me.lbl_genres.Text = "Genres"
        '
        'flp_genres
        '
        Me.flp_genres.AutoScroll = True
        Me.flp_genres.Location = New System.Drawing.Point(12, 25)
        Me.flp_genres.Name = "flp_genres"
        Me.flp_genres.Size = New System.Drawing.Size(360, 150)
        Me.flp_genres.TabIndex = 1
        '
        'lbl_year
        '
        Me.lbl_year.AutoSize = True
        Me.lbl_year.Location = New System.Drawing.Point(12, 188)
        Me.lbl_year.Name = "lbl_year"
        Me.lbl_year.Size = New System.Drawing.Size(29, 13)
        Me.lbl_year.TabIndex = 2
        Me.lbl_year.Text = "Year"
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.FormattingEnabled = True
        Me.cmb_year.Location = New System.Drawing.Point(100, 185)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(90, 21)
        Me.cmb_year.TabIndex = 3
        '
        'lbl_voteAverage
        '
        Me.lbl_voteAverage.AutoSize = True
        Me.lbl_voteAverage.Location = New System.Drawing.Point(12, 215)
        Me.lbl_voteAverage.Name = "lbl_voteAverage"
        Me.lbl_voteAverage.Size = New System.Drawing.Size(72, 13)
        Me.lbl_voteAverage.TabIndex = 4
        Me.lbl_voteAverage.Text = "Vote average"
        '
        'cmb_voteAverage
        '
        Me.cmb_voteAverage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_voteAverage.FormattingEnabled = True
        Me.cmb_voteAverage.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmb_voteAverage.Location = New System.Drawing.Point(100, 212)
        Me.cmb_voteAverage.Name = "cmb_voteAverage"
        Me.cmb_voteAverage.Size = New System.Drawing.Size(90, 21)
        Me.cmb_voteAverage.TabIndex = 5
        '
        'ckb_lockResults
        '
        Me.ckb_lockResults.AutoSize = True
        Me.ckb_lockResults.Checked = True
        Me.ckb_lockResults.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckb_lockResults.Location = New System.Drawing.Point(210, 187)
        Me.ckb_lockResults.Name = "ckb_lockResults"
        Me.ckb_lockResults.Size = New System.Drawing.Size(125, 17)
        Me.ckb_lockResults.TabIndex = 6
        Me.ckb_lockResults.Text = "Lock results to 20"
        Me.ckb_lockResults.UseVisualStyleBackColor = True
        '
        'bt_search
        '
        Me.bt_search.Location = New System.Drawing.Point(210, 210)
        Me.bt_search.Name = "bt_search"
        Me.bt_search.Size = New System.Drawing.Size(162, 25)
        Me.bt_search.TabIndex = 7
        Me.bt_search.Text = "Search"
        Me.bt_search.UseVisualStyleBackColor = True
        '
        'frm_discoverAdvanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 247)
        Me.Controls.Add(Me.bt_search)
        Me.Controls.Add(Me.ckb_lockResults)
        Me.Controls.Add(Me.cmb_voteAverage)
        Me.Controls.Add(Me.lbl_voteAverage)
        Me.Controls.Add(Me.cmb_year)
        Me.Controls.Add(Me.lbl_year)
        Me.Controls.Add(Me.flp_genres)
        Me.Controls.Add(Me.lbl_genres)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_discoverAdvanced"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frm_discoverAdvanced"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_genres As System.Windows.Forms.Label
    Friend WithEvents flp_genres As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbl_year As System.Windows.Forms.Label
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_voteAverage As System.Windows.Forms.Label
    Friend WithEvents cmb_voteAverage As System.Windows.Forms.ComboBox
    Friend WithEvents ckb_lockResults As System.Windows.Forms.CheckBox
    Friend WithEvents bt_search As System.Windows.Forms.Button
End Class
