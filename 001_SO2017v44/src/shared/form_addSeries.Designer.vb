<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_addSeries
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
        Me.tb_searchSerie = New System.Windows.Forms.TextBox()
        Me.bt_searchSerie = New System.Windows.Forms.Button()
        Me.lb_searchResults = New System.Windows.Forms.ListBox()
        Me.bt_addSerie = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tb_searchSerie
        '
        Me.tb_searchSerie.Location = New System.Drawing.Point(12, 12)
        Me.tb_searchSerie.Name = "tb_searchSerie"
        Me.tb_searchSerie.Size = New System.Drawing.Size(300, 20)
        Me.tb_searchSerie.TabIndex = 0
        '
        'bt_searchSerie
        '
        Me.bt_searchSerie.Location = New System.Drawing.Point(318, 10)
        Me.bt_searchSerie.Name = "bt_searchSerie"
        Me.bt_searchSerie.Size = New System.Drawing.Size(100, 23)
        Me.bt_searchSerie.TabIndex = 1
        Me.bt_searchSerie.Text = "Search"
        Me.bt_searchSerie.UseVisualStyleBackColor = True
        '
        'lb_searchResults
        '
        Me.lb_searchResults.FormattingEnabled = True
        Me.lb_searchResults.HorizontalScrollbar = True
        Me.lb_searchResults.Location = New System.Drawing.Point(12, 40)
        Me.lb_searchResults.Name = "lb_searchResults"
        Me.lb_searchResults.Size = New System.Drawing.Size(406, 199)
        Me.lb_searchResults.TabIndex = 2
        '
        'bt_addSerie
        '
        Me.bt_addSerie.Location = New System.Drawing.Point(318, 245)
        Me.bt_addSerie.Name = "bt_addSerie"
        Me.bt_addSerie.Size = New System.Drawing.Size(100, 23)
        Me.bt_addSerie.TabIndex = 3
        Me.bt_addSerie.Text = "Add"
        Me.bt_addSerie.UseVisualStyleBackColor = True
        '
        'form_addSeries
        '
        Me.AcceptButton = Me.bt_searchSerie
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 280)
        Me.Controls.Add(Me.bt_addSerie)
        Me.Controls.Add(Me.lb_searchResults)
        Me.Controls.Add(Me.bt_searchSerie)
        Me.Controls.Add(Me.tb_searchSerie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "form_addSeries"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "form_addSeries"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb_searchSerie As System.Windows.Forms.TextBox
    Friend WithEvents bt_searchSerie As System.Windows.Forms.Button
    Friend WithEvents lb_searchResults As System.Windows.Forms.ListBox
    Friend WithEvents bt_addSerie As System.Windows.Forms.Button
End Class
