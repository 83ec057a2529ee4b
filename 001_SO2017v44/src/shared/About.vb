''' <summary>
''' The About box opened from the options of every program: its name, version and copyright, read
''' from the running program's assembly.
''' </summary>
Public Class About

    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        lbl_aboutName.Text = My.Application.Info.Title
        lbl_aboutVersion.Text = "Version " & My.Application.Info.Version.ToString
        lbl_aboutCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub bt_aboutOk_Click(sender As Object, e As EventArgs) Handles bt_aboutOk.Click
        Me.Close()
    End Sub

End Class
