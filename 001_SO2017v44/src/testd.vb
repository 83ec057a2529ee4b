''' <summary>
''' The hidden test window, opened by a right double-click on the About label of the options: it
''' raises a test error through showError, shown or only logged, and shows the error log.
''' </summary>
Public Class testd

    Private Sub testd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        showErrorLog()
    End Sub

    Private Sub bt_testShowError_Click(sender As Object, e As EventArgs) Handles bt_testShowError.Click
        showError("0", New Exception("Test error"))
        showErrorLog()
    End Sub

    Private Sub bt_testLogError_Click(sender As Object, e As EventArgs) Handles bt_testLogError.Click
        showError("999", "Test error")
        showErrorLog()
    End Sub

    Private Sub showErrorLog()
        rtb_errorLog.Clear()
        If IO.File.Exists(Application.StartupPath & "\data\error.log") Then
            rtb_errorLog.Text = IO.File.ReadAllText(Application.StartupPath & "\data\error.log")
        End If
    End Sub

End Class
