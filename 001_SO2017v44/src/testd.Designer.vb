<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class testd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.bt_testShowError = New System.Windows.Forms.Button()
        Me.bt_testLogError = New System.Windows.Forms.Button()
        Me.rtb_errorLog = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'bt_testShowError
        '
        Me.bt_testShowError.Location = New System.Drawing.Point(12, 12)
        Me.bt_testShowError.Name = "bt_testShowError"
        Me.bt_testShowError.Size = New System.Drawing.Size(150, 25)
        Me.bt_testShowError.Text = "Show a test error"
        '
        'bt_testLogError
        '
        Me.bt_testLogError.Location = New System.Drawing.Point(168, 12)
        Me.bt_testLogError.Name = "bt_testLogError"
        Me.bt_testLogError.Size = New System.Drawing.Size(150, 25)
        Me.bt_testLogError.Text = "Log a test error"
        '
        'rtb_errorLog
        '
        Me.rtb_errorLog.Location = New System.Drawing.Point(12, 43)
        Me.rtb_errorLog.Name = "rtb_errorLog"
        Me.rtb_errorLog.ReadOnly = True
        Me.rtb_errorLog.Size = New System.Drawing.Size(460, 306)
        Me.rtb_errorLog.Text = ""
        '
        'testd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.Controls.Add(Me.bt_testShowError)
        Me.Controls.Add(Me.bt_testLogError)
        Me.Controls.Add(Me.rtb_errorLog)
        Me.Name = "testd"
        Me.Text = "testd"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bt_testShowError As Button
    Friend WithEvents bt_testLogError As Button
    Friend WithEvents rtb_errorLog As RichTextBox
End Class
