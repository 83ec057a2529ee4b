<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formSeriesUpdated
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
        Me.lb_seriesUpdated = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lb_seriesUpdated
        '
        Me.lb_seriesUpdated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_seriesUpdated.FormattingEnabled = True
        Me.lb_seriesUpdated.HorizontalScrollbar = True
        Me.lb_seriesUpdated.Location = New System.Drawing.Point(0, 0)
        Me.lb_seriesUpdated.Name = "lb_seriesUpdated"
        Me.lb_seriesUpdated.Size = New System.Drawing.Size(384, 161)
        Me.lb_seriesUpdated.TabIndex = 0
        '
        'formSeriesUpdated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 161)
        Me.Controls.Add(Me.lb_seriesUpdated)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "formSeriesUpdated"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RSS"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lb_seriesUpdated As System.Windows.Forms.ListBox
End Class
