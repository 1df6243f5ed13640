''' <summary>
''' Checks the file actions. Their dialogs are answered in turn by Desk, and the programs they start
''' are logged by the recorder on PATH. Add and New ask for a path, warn on an empty or existing
''' one, and confirm the folder before starting notepad. Edit, Open and Print hand only .txt files
''' to notepad. Delete asks first and removes the file only on Yes.
''' </summary>
Public Class FileTests
    <Fact>
    Public Sub AddSuggestsTheSelectionsFolderAndOpensNotepadOnTheFileVerified()
        Using d As New Desk
            d.Pick("a.txt")
            Dim suggested As String = d.Folder & "\Text01.txt"
            ' After the warning of an existing file, the new entry is the one verified.
            d.Answer(d.Folder & "\a.txt", "Yes", suggested, "No", suggested, "Yes")
            d.Library.btnAdd.PerformClick()
            ' The input box first suggests Text01.txt in the selected file's folder.
            Assert.Equal("Add Text File: " & suggested, d.Seen(0))
            Assert.Equal(6, d.Seen.Count)
            Dim verify As String = "Verify Path: Your text file 'Text01.txt' is to be saved in the directory '" & d.Folder & "'"
            Assert.StartsWith(verify, d.Seen(3))
            Assert.StartsWith(verify, d.Seen(5))
            ' Started turns backslashes into slashes, so the logged path reads with a slash before
            ' Text01.txt.
            Assert.Equal({"notepad " & d.Folder & "/Text01.txt"}, d.Started(1))
        End Using
    End Sub

    <Fact>
    Public Sub AddPutsABareNameWithTxtIntoMyDirectoryUnderTheWorkingFolder()
        Using d As New Desk
            Environment.CurrentDirectory = d.Folder
            d.Answer("notes", "Yes")
            d.Library.mnuFile_New.PerformClick()
            Assert.True(IO.Directory.Exists(IO.Path.Combine(d.Folder, "MyDirectory")))
            ' A bare name gains .txt and is placed under MyDirectory in the working folder; the
            ' doubled separator in the logged path is checked as it stands.
            Assert.Equal({"notepad " & d.Folder & "/MyDirectory//notes.txt"}, d.Started(1))
        End Using
    End Sub

    <Fact>
    Public Sub AddAsksAgainAfterAnEmptyAnswerAndWarnsOfAnExistingFile()
        Using d As New Desk
            ' The empty answer brings the invalid-directory question, and Yes asks again. The
            ' existing a.txt brings the exists warning, and No ends Add without starting notepad.
            d.Answer("", "Yes", d.Folder & "\a.txt", "No")
            d.Library.btnAdd.PerformClick()
            Assert.Equal({"Error!: The directory you selected was invalid do you wish to continue?",
                          "Error!: The File name exists under the selected directory, do you wish to continue?"},
                         {d.Seen(1), d.Seen(3)})
            Assert.Equal(4, d.Seen.Count)
            ' Started(0) returns at once; an empty result means notepad was never run.
            Assert.Empty(d.Started(0))
        End Using
    End Sub

    <Fact>
    Public Sub EditOpensOnlyATxtFileInNotepad()
        Using d As New Desk
            d.Pick("b.dat")
            ' Edit on b.dat starts nothing, so the one logged line comes from Open on a.txt.
            d.Library.btnEdit.PerformClick()
            d.Pick("a.txt")
            d.Library.mnuFile_Open.PerformClick()
            Assert.Equal({"notepad " & d.Folder & "/a.txt"}, d.Started(1))
        End Using
    End Sub

    <Fact>
    Public Sub PrintHandsTheTxtFileToNotepad()
        Using d As New Desk
            d.Pick("a.txt")
            d.Library.mnuFile_Print.PerformClick()
            Assert.Equal({"notepad " & d.Folder & "/a.txt"}, d.Started(1))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteAsksAndOnlyYesDeletes()
        Using d As New Desk
            Dim path As String = IO.Path.Combine(d.Folder, "a.txt")
            IO.Directory.CreateDirectory(IO.Path.Combine(d.Folder, "sub", "inner"))
            d.Pick("a.txt")
            ' Expanding a folder leaves the selected file's path as it was.
            d.Reach(IO.Path.Combine(d.Folder, "sub")).Expand()
            d.Library.ActiveControl = d.Library.objTreeView
            ' No keeps the file on the first Delete, and Yes removes it on the second.
            d.Answer("No", "Yes")
            d.Library.mnuEdit_Delete.PerformClick()
            Assert.True(IO.File.Exists(path))
            d.Library.mnuEdit_Delete.PerformClick()
            Assert.False(IO.File.Exists(path))
            ' The question names the file without its extension, a for a.txt, and Seen(1) is the
            ' second, answered Yes.
            Assert.Equal("Delete File?: You are about to delete the file named:  a do you wish to continue?", d.Seen(1))
        End Using
    End Sub
End Class
