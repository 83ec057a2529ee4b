''' <summary>
''' What the tests of the three programs share: running the message loop while a background worker
''' or a timer of the program finishes its work.
''' </summary>
Public Module TestUtil
    ''' <summary>Pumps Windows Forms messages until the condition holds; False when time ran out.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 20) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        While Date.Now < deadline
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function
End Module
