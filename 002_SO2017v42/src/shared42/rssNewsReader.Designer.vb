<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rssNewsReader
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
        Me.wb_rssNewsReader = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'wb_rssNewsReader
        '
        Me.wb_rssNewsReader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb_rssNewsReader.Location = New System.Drawing.Point(0, 0)
        Me.wb_rssNewsReader.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb_rssNewsReader.Name = "wb_rssNewsReader"
        Me.wb_rssNewsReader.ScriptErrorsSuppressed = True
        Me.wb_rssNewsReader.Size = New System.Drawing.Size(704, 498)
        Me.wb_rssNewsReader.TabIndex = 0
        '
        'rssNewsReader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 498)
        Me.Controls.Add(Me.wb_rssNewsReader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "rssNewsReader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RSS News"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wb_rssNewsReader As System.Windows.Forms.WebBrowser
End Class
