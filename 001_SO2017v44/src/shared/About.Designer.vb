<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class About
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
        Me.lbl_aboutName = New System.Windows.Forms.Label()
        Me.lbl_aboutVersion = New System.Windows.Forms.Label()
        Me.lbl_aboutCopyright = New System.Windows.Forms.Label()
        Me.bt_aboutOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_aboutName
        '
        Me.lbl_aboutName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_aboutName.Location = New System.Drawing.Point(12, 12)
        Me.lbl_aboutName.Name = "lbl_aboutName"
        Me.lbl_aboutName.Size = New System.Drawing.Size(276, 25)
        Me.lbl_aboutName.Text = "About"
        '
        'lbl_aboutVersion
        '
        Me.lbl_aboutVersion.Location = New System.Drawing.Point(12, 44)
        Me.lbl_aboutVersion.Name = "lbl_aboutVersion"
        Me.lbl_aboutVersion.Size = New System.Drawing.Size(276, 20)
        '
        'lbl_aboutCopyright
        '
        Me.lbl_aboutCopyright.Location = New System.Drawing.Point(12, 68)
        Me.lbl_aboutCopyright.Name = "lbl_aboutCopyright"
        Me.lbl_aboutCopyright.Size = New System.Drawing.Size(276, 20)
        '
        'bt_aboutOk
        '
        Me.bt_aboutOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt_aboutOk.Location = New System.Drawing.Point(213, 100)
        Me.bt_aboutOk.Name = "bt_aboutOk"
        Me.bt_aboutOk.Size = New System.Drawing.Size(75, 25)
        Me.bt_aboutOk.Text = "OK"
        '
        'About
        '
        Me.AcceptButton = Me.bt_aboutOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 137)
        Me.Controls.Add(Me.lbl_aboutName)
        Me.Controls.Add(Me.lbl_aboutVersion)
        Me.Controls.Add(Me.lbl_aboutCopyright)
        Me.Controls.Add(Me.bt_aboutOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_aboutName As Label
    Friend WithEvents lbl_aboutVersion As Label
    Friend WithEvents lbl_aboutCopyright As Label
    Friend WithEvents bt_aboutOk As Button
End Class
