<TestFixture>
Public Class DebugTmp
    <Test>
    Public Sub Dbg()
        Console.WriteLine("desk " & Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & " home " & Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        Dim fb As New FolderBrowserDialog
        Console.WriteLine(AnswerDialog(Sub() Console.WriteLine(fb.ShowDialog()), Sub(d)
            Dim tv = AllControls(d).OfType(Of TreeView).First
            tv.Nodes(0).Expand()
            For Each n As TreeNode In tv.Nodes(0).Nodes
              Console.WriteLine(n.Text & " tag " & If(n.Tag Is Nothing, "-", n.Tag.ToString) & " " & n.GetType.FullName)
            Next
            tv.SelectedNode = tv.Nodes(0).Nodes(tv.Nodes(0).Nodes.Count - 1)
            CType(d.AcceptButton, Button).PerformClick()
        End Sub))
        Console.WriteLine("result " & fb.SelectedPath)
    End Sub
End Class
