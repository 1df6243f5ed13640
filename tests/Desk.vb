' What the tests share: a shown frmLibrary, a folder of the test's own reached through its tree,
' answers to the dialogs that a job opens (MessageBox and InputBox are forms under Mono), and a
' recorder, first on PATH, of the programs that a job starts.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Class Desk
    Implements IDisposable

    Private Shared ReadOnly Bin As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Private Shared ReadOnly Log As String = IO.Path.Combine(Bin, "started.log")

    Public ReadOnly Library As New frmLibrary
    ' A dot in the folder's name, as GetRandomFileName gives, must survive in the tree.
    Public ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    ' Each dialog answered, as its caption and its message or suggested text.
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Replies As New Queue(Of String)
    Private ReadOnly Answered As New HashSet(Of Form)
    Private WithEvents Answerer As New Timer With {.Interval = 50}

    Shared Sub New()
        For Each name In {"notepad", "IExplore.exe"}
            IO.File.WriteAllText(IO.Path.Combine(Bin, name), "#!/bin/sh" & vbLf & "printf '%s %s\n' """ & name & """ ""$*"" >> " & Log & vbLf)
            Process.Start("chmod", "+x " & IO.Path.Combine(Bin, name)).WaitForExit()
        Next
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        IO.File.Delete(Log)
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "sub"))
        IO.File.WriteAllText(IO.Path.Combine(Folder, "a.txt"), "alpha")
        IO.File.WriteAllText(IO.Path.Combine(Folder, "b.dat"), "beta")
        Library.Show()
    End Sub

    ''' <summary>Expands the tree from the drive down to the node of the path.</summary>
    Public Function Reach(ByVal path As String) As TreeNode
        Dim root As String = IO.Path.GetPathRoot(path)
        Dim node As TreeNode = Library.objTreeView.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = root)
        For Each part In path.Substring(root.Length).Split(IO.Path.DirectorySeparatorChar)
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = part)
        Next
        Return node
    End Function

    ''' <summary>Selects the node of a name in the test's folder.</summary>
    Public Sub Pick(ByVal name As String)
        Library.objTreeView.SelectedNode = Reach(IO.Path.Combine(Folder, name))
    End Sub

    ''' <summary>Answers the next dialogs in turn: a button's text, or the text for an input box.</summary>
    Public Sub Answer(ByVal ParamArray replies() As String)
        Array.ForEach(replies, AddressOf Me.Replies.Enqueue)
        Answerer.Start()
    End Sub

    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing OrElse Not Answered.Add(dialog) Then Exit Sub
        Dim input As TextBox = dialog.Controls.OfType(Of TextBox).FirstOrDefault()
        Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Seen.Add(dialog.Text & ": " & If(input IsNot Nothing, input.Text, message?.GetValue(dialog)))
        ' A dialog that the test did not expect is closed, so that the test fails and does not hang.
        If Replies.Count = 0 Then dialog.Close() : Exit Sub
        Dim reply As String = Replies.Dequeue()
        If input IsNot Nothing Then input.Text = reply : reply = "OK"
        dialog.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
    End Sub

    ''' <summary>Waits for the recorder to have the number of lines; returns them with slashes for backslashes.</summary>
    Public Function Started(ByVal count As Integer) As String()
        Dim lines As String() = {}
        For i = 1 To 100
            If IO.File.Exists(Log) Then lines = IO.File.ReadAllLines(Log)
            If lines.Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return lines.Select(Function(l) l.Replace("\", "/")).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
