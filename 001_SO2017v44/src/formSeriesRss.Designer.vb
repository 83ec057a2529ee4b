<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formSeriesRss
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
        Me.lb_seriesRss = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lb_seriesRss
        '
        Me.lb_seriesRss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_seriesRss.FormattingEnabled = True
        Me.lb_seriesRss.HorizontalScrollbar = True
        Me.lb_seriesRss.Location = New System.Drawing.Point(0, 0)
        Me.lb_seriesRss.Name = "lb_seriesRss"
        Me.lb_seriesRss.Size = New System.Drawing.Size(384, 161)
        Me.lb_seriesRss.TabIndex = 0
        '
        'formSeriesRss
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 161)
        Me.Controls.Add(Me.lb_seriesRss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "formSeriesRss"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RSS"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lb_seriesRss As System.Windows.Forms.ListBox
End Class
