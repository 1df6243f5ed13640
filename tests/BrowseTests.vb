''' <summary>
''' Checks the folder tree of frmLibrary, using a Desk whose temporary folder holds sub, a.txt
''' ("alpha") and b.dat ("beta"). At start the form fills the working area and lists each drive.
''' Expanding a node reads folders and then files from disk, anew on each expansion. Selecting a
''' node fills the property labels, and txtData shows text only for .txt files. Refresh reads the
''' selected file again.
''' </summary>
Public Class BrowseTests
    <Fact>
    Public Sub StartListsEachDriveAndDisablesWhatNeedsASelection()
        Using d As New Desk
            Dim f = d.Library
            Assert.Equal(Screen.PrimaryScreen.WorkingArea, f.DesktopBounds)
            Assert.Equal(IO.Directory.GetLogicalDrives(), f.objTreeView.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' Each drive starts with exactly one child, which gives it an expand sign before its
            ' contents are read.
            Assert.All(f.objTreeView.Nodes.Cast(Of TreeNode), Sub(n) Assert.Equal(1, n.Nodes.Count))
            ' With nothing selected, every menu that acts on a selection starts disabled.
            Assert.False(f.mnuEdit_Delete.Enabled OrElse f.mnuEdit_Undo.Enabled OrElse f.mnuEdit_Paste.Enabled OrElse f.mnuFile_Open.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExpandingListsFoldersThenFilesFromTheDiskEachTime()
        Using d As New Desk
            Dim folder = d.Reach(d.Folder)
            folder.Expand()
            Dim names = Function() folder.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList()
            ' Folders are listed before files, so sub comes first and carries its own single
            ' placeholder child.
            Assert.Equal("sub", names()(0))
            Assert.Equal(1, folder.Nodes(0).Nodes.Count)
            ' Files follow the folders in no checked order, hence the sort.
            Assert.Equal({"a.txt", "b.dat"}, names().Skip(1).OrderBy(Function(n) n))
            IO.File.WriteAllText(IO.Path.Combine(d.Folder, "c.txt"), "")
            IO.Directory.Delete(IO.Path.Combine(d.Folder, "sub"))
            ' Collapsing and expanding again rereads the disk: c.txt now appears and the deleted
            ' sub is gone.
            folder.Collapse()
            folder.Expand()
            Assert.Equal({"a.txt", "b.dat", "c.txt"}, names().OrderBy(Function(n) n))
            ' A folder that can't be read ends with no children.
            IO.Directory.CreateDirectory(IO.Path.Combine(d.Folder, "gone"))
            folder.Collapse()
            folder.Expand()
            ' gone was listed with a placeholder and is deleted before its own expansion, so
            ' expanding Nodes(0), which is now gone, finds no folder to read.
            IO.Directory.Delete(IO.Path.Combine(d.Folder, "gone"))
            folder.Nodes(0).Expand()
            Assert.Equal(0, folder.Nodes(0).Nodes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingShowsPropertiesAndTheTextOfTxtFilesOnly()
        Using d As New Desk
            Dim f = d.Library
            Dim txt As New IO.FileInfo(IO.Path.Combine(d.Folder, "a.txt"))
            d.Pick("a.txt")
            ' Each label joins a caption, two spaces and the value's ToString, so the expected
            ' texts are built the same way from a FileInfo read before the selection.
            Assert.Equal({"Name:  a.txt", "Created:  " & txt.CreationTime.ToString, "Attributes:  " & txt.Attributes.ToString,
                          "Last Access Time:  " & txt.LastAccessTime, "Last Write Time:  " & txt.LastWriteTime},
                         {f.lblName.Text, f.lblCreated.Text, f.lblAttributes.Text, f.lblLastAccess.Text, f.lblLastWrite.Text})
            Assert.Equal("alpha", f.txtData.Text)
            Assert.True(f.mnuEdit_Delete.Enabled AndAlso f.mnuFile_Open.Enabled)
            d.Pick("b.dat")
            Assert.Equal("Name:  b.dat", f.lblName.Text)
            ' A file that is not .txt puts a notice in txtData in place of its content.
            Assert.Contains("This object browser will only function with Text Files", f.txtData.Text)
            Dim folder As New IO.DirectoryInfo(IO.Path.Combine(d.Folder, "sub"))
            d.Pick("sub")
            Assert.Equal({"Name:  sub", "Created:  " & folder.CreationTime.ToString, "Last Write Time:  " & folder.LastWriteTime},
                         {f.lblName.Text, f.lblCreated.Text, f.lblLastWrite.Text})
            Assert.Equal("", f.txtData.Text)
            ' For a folder, Delete stays disabled while Open is enabled.
            Assert.False(f.mnuEdit_Delete.Enabled)
            Assert.True(f.mnuFile_Open.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RefreshReadsTheSelectedFileAgain()
        Using d As New Desk
            d.Library.mnuFile_Refresh.PerformClick()
            ' With no selection, Refresh leaves the name label at its bare caption.
            Assert.Equal("Name:", d.Library.lblName.Text)
            d.Pick("a.txt")
            IO.File.WriteAllText(IO.Path.Combine(d.Folder, "a.txt"), "changed")
            ' The second Refresh picks up the write made after selection, so the file is read from
            ' disk again and not kept from the first read.
            d.Library.mnuFile_Refresh.PerformClick()
            Assert.Equal("changed", d.Library.txtData.Text)
        End Using
    End Sub
End Class
