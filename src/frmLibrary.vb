''' <summary>
''' Presents a file browser: a tree of drives, folders and files whose selected node fills property
''' labels and, for .txt files, a text box with the file's contents. Tree nodes are filled lazily:
''' each drive or folder gets a placeholder child that BeforeExpand swaps for the real listing, and
''' node Tags tell files from directories. The selected path is kept in strPathSelect, which
''' AfterSelect writes and the print, edit, refresh, delete and new-file commands read, so those
''' commands act on whatever was last selected. The Edit menu items share one handler that works on
''' the focused text box, and text files are opened in Notepad through Shell.
''' </summary>
Public Class frmLibrary

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Full path of the last file or directory picked in the tree. It is set only by AfterSelect
    ''' for nodes tagged "File" or "Directory", so selecting a drive root leaves the previous value
    ''' in place. It stays Nothing until the first such selection.
    ''' </summary>
    Private strPathSelect As String

    ''' <summary>
    ''' Does not print. It opens the selected .txt file in Notepad, the same as btnEdit_Click. Any
    ''' other extension, or no selection yet, does nothing.
    ''' </summary>
    Private Sub mnuFile_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Print.Click
        If System.IO.Path.GetExtension(strPathSelect) = ".txt" Then
            Shell("notepad " & strPathSelect, AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, without the usual form closing sequence.
    ''' </summary>
    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        End
    End Sub

    ''' <summary>
    ''' One handler serves five menu items. The sender picks the action, and the target is the
    ''' direct child of the form whose name matches the focused control.
    ''' </summary>
    Private Sub Clipboard_Handler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Undo.Click, mnuEdit_Cut.Click, mnuEdit_Copy.Click, mnuEdit_Paste.Click, mnuEdit_Delete.Click

        Dim strAction As String
        Dim cntrl As Control
        Dim blnHandled As Boolean
        blnHandled = False

        Dim strWhichControl As String
        ' Only the name is kept, so the loop below finds the control again by comparing names.
        strWhichControl = Me.ActiveControl.Name

        If sender Is mnuEdit_Cut Then
            strAction = "Cut"
        ElseIf sender Is mnuEdit_Copy Then
            strAction = "Copy"
        ElseIf sender Is mnuEdit_Paste Then
            strAction = "Paste"
        ElseIf sender Is mnuEdit_Undo Then
            strAction = "Undo"
        ElseIf sender Is mnuEdit_Delete Then
            strAction = "Delete"
        End If

        ' Only direct children of the form are searched by name. If no control matches, blnHandled
        ' stays False and the error box below is shown.
        For Each cntrl In Me.Controls
            If cntrl.Name = strWhichControl Then
                Dim txt As TextBox
                txt = TryCast(cntrl, TextBox)
                ' Every action except Delete needs a TextBox. Leaving here before blnHandled is
                ' set makes the error message below appear. Delete goes on even when the focused
                ' control is not a TextBox, because it acts on strPathSelect rather than on text.
                If txt Is Nothing AndAlso strAction <> "Delete" Then Exit For
                Select Case strAction
                    Case "Cut"
                        If txt.SelectedText <> String.Empty Then
                            ' The second argument keeps the text on the clipboard after the
                            ' application exits.
                            Clipboard.SetDataObject(txt.SelectedText, True)
                            mnuEdit_Paste.Enabled = True
                            mnuEdit_Undo.Enabled = True
                            ' Assigning an empty string to SelectedText removes the selection from
                            ' the box, which finishes the cut.
                            txt.SelectedText = String.Empty
                        End If
                    Case "Copy"
                        If txt.SelectedText <> String.Empty Then
                            Clipboard.SetDataObject(txt.SelectedText, True)
                            mnuEdit_Paste.Enabled = True
                            mnuEdit_Undo.Enabled = True
                        End If
                    Case "Paste"
                        If txt.ContainsFocus Then
                            ' Selects the current selection again so that Paste replaces it rather
                            ' than inserting beside it.
                            txt.Select(txt.SelectionStart, txt.SelectionLength)
                            txt.Paste()
                            mnuEdit_Undo.Enabled = True
                        End If
                    Case "Undo"
                        If txt.ContainsFocus Then
                            txt.Undo()
                            ' ClearUndo after Undo stops a second Undo from reversing the first.
                            ' The menu item is therefore turned off until a later cut, copy or
                            ' paste turns it back on.
                            txt.ClearUndo()
                            mnuEdit_Undo.Enabled = False
                        End If
                    Case "Delete"
                        Dim strMessage As String
                        strMessage = "You are about to delete the file named: " & " " & System.IO.Path.GetFileNameWithoutExtension(strPathSelect) & " " & "do you wish to continue?"
                        ' Only Yes deletes. No and Cancel both leave the file alone. The prompt
                        ' names the file without its extension.
                        Select Case MessageBox.Show(strMessage, "Delete File?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            Case DialogResult.Yes
                                Try
                                    System.IO.File.Delete(strPathSelect)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message, "File Error")
                                End Try
                            Case DialogResult.No
                            Case DialogResult.Cancel

                        End Select
                End Select
                ' This is reached after any matching control that was not turned away at the
                ' TextBox check, even when the action had nothing to do (for example Copy with an
                ' empty selection).
                blnHandled = True
                Exit For
            End If
        Next
        If blnHandled = False Then
            MessageBox.Show("An error has occured and the clipboard action failed", "Clipboard Error", _
             MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub mnuEdit_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_SelectAll.Click
        'This select all function uses the GetSourceTextBox public function so that it can be
        'Easily adapted for adding a control button into the form.
        Dim txt As TextBox
        ' From a context menu the text box is the menu's SourceControl. From the main menu it is
        ' the focused control. Anything that is not a TextBox ends the handler quietly.
        If TypeOf CType(sender, MenuItem).Parent Is ContextMenu Then
            txt = GetSourceTextBox(sender)
        Else
            txt = TryCast(Me.ActiveControl, TextBox)
        End If
        If txt Is Nothing Then Exit Sub

        txt.SelectionStart = 0
        txt.SelectionLength = txt.TextLength
        txt = Nothing

    End Sub

    Private Sub mnuHelp_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click
        ' A new, non-modal About window is created on every click.
        Dim frm As New frmAbout
        frm.Show()

    End Sub

    ''' <summary>
    ''' Assumes sender is a MenuItem whose parent is a ContextMenu opened over a TextBox. Any other
    ''' case makes the casts throw.
    ''' </summary>
    Public Function GetSourceTextBox(ByVal sender As Object) As TextBox
        Dim item As MenuItem
        Dim menu As ContextMenu

        item = CType(sender, MenuItem)
        menu = CType(item.Parent, ContextMenu)

        Return CType(menu.SourceControl, TextBox)
    End Function


    Private Sub frmLibrary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Resets the world at Something like 0,0

        Me.DesktopLocation = New Point(0, 0)
        ' Setting the bounds to the primary screen's working area fills the screen apart from the
        ' taskbar. This replaces the location set just above.
        Me.DesktopBounds = Screen.PrimaryScreen.WorkingArea

        Dim objNode As TreeNode
        Dim strRoot As String
        'View Drive Letters
        For Each strRoot In IO.Directory.GetLogicalDrives
            objNode = objTreeView.Nodes.Add(strRoot)
            ' The placeholder gives each drive an expand marker without reading the drive.
            ' BeforeExpand removes it and adds the real entries. Drive roots get no Tag, so
            ' AfterSelect treats them through Case Else.
            objNode.Nodes.Add("Dummy")
            objNode = Nothing
        Next

        mnuEdit_Delete.Enabled = False
        mnuEdit_Undo.Enabled = False
        mnuEdit_Paste.Enabled = False
        mnuFile_Open.Enabled = False
    End Sub

    ''' <summary>
    ''' The children are cleared and read again on every expansion, so a folder reopened later shows
    ''' its current contents.
    ''' </summary>
    Private Sub objTreeView_BeforeExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles objTreeView.BeforeExpand
        Dim strName As String
        Dim dirCurrent As String
        Dim objChildNode As TreeNode
        Dim e1 As Exception

        Dim objNode As TreeNode = e.Node
        objNode.Nodes.Clear()
        Try
            dirCurrent = NodePath(objNode)

            'Populate Node with Sub Directory Nodes
            For Each strName In IO.Directory.GetDirectories(dirCurrent)
                objChildNode = objNode.Nodes.Add(IO.Path.GetFileName(strName))
                objChildNode.Tag = "Directory"
                ' Every folder gets a placeholder too, so the tree goes only one level deeper than
                ' what the user has opened.
                objChildNode.Nodes.Add("Dummy")
                objChildNode = Nothing
            Next
            'Populate Node with File Nodes
            For Each strName In IO.Directory.GetFiles(dirCurrent)
                objChildNode = objNode.Nodes.Add(IO.Path.GetFileName(strName))
                objChildNode.Tag = "File"
                objChildNode = Nothing
            Next
        Catch e1
            'Do Nothing
        End Try

        objNode = Nothing


    End Sub

    Private Sub objTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles objTreeView.AfterSelect
        Dim objNode As TreeNode = e.Node
        ' Tags are set by BeforeExpand: "File", "Directory", or nothing for drive roots and
        ' placeholders.
        Select Case objNode.Tag
            Case "File"
                Dim fi As New System.IO.FileInfo(NodePath(objNode))
                Dim ext As String
                strPathSelect = NodePath(objNode)
                ext = System.IO.Path.GetExtension(NodePath(objNode))
                Call Display_Common_Properties(fi)
                If ext = ".txt" Then
                    ' Only an exact, case-sensitive ".txt" extension is loaded. "A.TXT" gets the
                    ' message below instead.
                    txtData.Text = GetData(fi)
                Else
                    txtData.Text = vbCrLf & vbCrLf & vbTab & "This object browser will only function with Text Files with the '.txt' extension."
                End If
                ' Delete is enabled only while a file is selected, so the Delete action in
                ' Clipboard_Handler is reached only from a file selection.
                mnuEdit_Delete.Enabled = True
            Case "Directory"
                Dim di As New System.IO.DirectoryInfo(NodePath(objNode))
                strPathSelect = NodePath(objNode)
                Call Display_Common_Properties(di)
                txtData.Text = String.Empty
                mnuEdit_Delete.Enabled = False
            Case Else
                mnuEdit_Delete.Enabled = False
        End Select
        objNode = Nothing
        ' Open is enabled after any selection, including drive roots, but btnEdit_Click acts only
        ' when strPathSelect ends in .txt.
        mnuFile_Open.Enabled = True
    End Sub

    ''' <summary>
    ''' A drive root already ends with a separator, after which FullPath puts the tree's PathSeparator.
    ''' Windows reads the doubled separator as one; Mono reads "/\tmp" as a UNC path, so it is made one.
    ''' </summary>
    Private Function NodePath(ByVal objNode As TreeNode) As String
        ' Example with "\" as the separator: root "C:\" with child "Windows" gives the FullPath
        ' "C:\\Windows", which becomes "C:\Windows". Every doubled pair in the path is reduced,
        ' not only the one after the root.
        Return objNode.FullPath.Replace(IO.Path.DirectorySeparatorChar & objTreeView.PathSeparator, IO.Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' Accepts both FileInfo and DirectoryInfo through their shared base type, which is why
    ''' AfterSelect and btnRefresh_Click can call it for either.
    ''' </summary>
    Private Sub Display_Common_Properties(ByVal fsi As IO.FileSystemInfo)
        lblName.Text = "Name: " & " " & fsi.Name
        lblCreated.Text = "Created: " & " " & fsi.CreationTime.ToString
        lblAttributes.Text = "Attributes: " & " " & fsi.Attributes.ToString
        lblLastAccess.Text = "Last Access Time: " & " " & fsi.LastAccessTime
        lblLastWrite.Text = "Last Write Time: " & " " & fsi.LastWriteTime
    End Sub

    ''' <summary>
    ''' Fills the same five labels as Display_Common_Properties, but only for a DirectoryInfo.
    ''' </summary>
    Private Sub Display_Directory_Properties(ByVal di As IO.DirectoryInfo)
        lblName.Text = "Name: " & " " & di.Name
        lblCreated.Text = "Created: " & " " & di.CreationTime.ToString
        lblAttributes.Text = "Attributes: " & " " & di.Attributes.ToString
        lblLastAccess.Text = "Last Access Time: " & " " & di.LastAccessTime
        lblLastWrite.Text = "Last Write Time: " & " " & di.LastWriteTime
    End Sub

    Private Function GetData(ByVal fi As IO.FileInfo) As String
        Dim st As IO.StreamReader
        Dim strText As String

        ' OpenText reads the file as UTF-8. On failure a message box is shown and the function
        ' falls through to the final Return with whatever strText holds.
        Try
            st = fi.OpenText
            strText = st.ReadToEnd
            Return strText
        Catch ex As Exception
            MessageBox.Show(ex.Message, "File Error")
        Finally
            ' Finally closes the reader whether the read succeeded, failed or returned early.
            If Not st Is Nothing Then
                st.Close()
            End If
        End Try
        Return strText
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, mnuFile_New.Click
        Dim blnContinue As Boolean = True
        Dim blnExit As Boolean = False
        Dim strDirectory As String
        Dim strFileName As String
        ' The suggested entry is Text01.txt in the folder that holds the current selection.
        Dim DefaultPath As String = IO.Path.GetDirectoryName(strPathSelect) & "\Text01.txt"
        Dim strResults As String

        'While that Continue Bit is True Continue looping 

        Do While blnContinue

            'Initial Creation of entites

            strResults = InputBox("Enter the Directory in which to create your text file", "Add Text File", DefaultPath)
            ' InputBox also returns an empty string when the user presses Cancel, so Cancel lands
            ' here as an invalid entry. Yes loops back to the prompt, and No leaves with nothing
            ' created.
            If strResults = String.Empty Then
                Dim strmsg1 As String = "The directory you selected was invalid do you wish to continue?"
                Select Case MessageBox.Show(strmsg1, "Error!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        'do nuthing
                    Case DialogResult.No
                        blnContinue = False
                        blnExit = True
                End Select
            Else
ParseResults:
                ' Example: "C:\docs\notes" splits into the directory "C:\docs" and the file
                ' "notes", which becomes "notes.txt" below. A bare "notes" has no directory part,
                ' so MyDirectory under the current working directory is used.
                strFileName = IO.Path.GetFileName(strResults)
                strDirectory = IO.Path.GetDirectoryName(strResults)


                If strDirectory = String.Empty Then
                    strDirectory = System.IO.Directory.GetCurrentDirectory & "\" & "MyDirectory\"
                End If

                If strFileName = String.Empty Then
                    strFileName = "Text01.txt"
                Else
                    If System.IO.Path.GetExtension(strFileName) = ".txt" Then
                        'That file is allowed, do nothing.
                    Else
                        ' The comparison is case-sensitive and the old extension is kept, so
                        ' "a.doc" becomes "a.doc.txt" and "A.TXT" becomes "A.TXT.txt".
                        strFileName = strFileName & ".txt"
                    End If
                End If

                'Check if the file exists in Directory Path, If so warn user.
                If FolderExists(strDirectory) Then
                    If FileExists(strDirectory & "\" & strFileName) Then
                        Dim strmsg1s As String = "The File name exists under the selected directory, do you wish to continue?"
                        Select Case MessageBox.Show(strmsg1s, "Error!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            Case DialogResult.Yes
                                'Redisplay a new input box to get a different name
                                'or Directory result string
                                strResults = InputBox("Enter the Directory in which to create your text file", "Add Text File", DefaultPath)
                                If strResults = String.Empty Then
                                    Dim strmsg2s As String = "The directory you selected was invalid do you wish to continue?"
                                    Select Case MessageBox.Show(strmsg2s, "Error!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                        Case DialogResult.Yes
                                            'do nuthing
                                        Case DialogResult.No
                                            blnContinue = False
                                            blnExit = True
                                    End Select
                                Else
                                    ' A new entry is read and checked as the first one was.
                                    GoTo ParseResults
                                End If
                                'End of new info Input ************
                            Case DialogResult.No
                                blnContinue = False
                                blnExit = True
                                Exit Do
                        End Select
                    End If
                End If

                Dim strmsgVerify As String = "Your text file '" & strFileName & "' is to be saved in the directory '" & strDirectory & "' is that correct?"
                ' Yes ends the loop and leads to creation. No returns to the first prompt. Cancel
                ' leaves without creating anything.
                Select Case MessageBox.Show(strmsgVerify, "Verify Path", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        'continue with program
                        blnContinue = False
                    Case DialogResult.No
                    Case DialogResult.Cancel
                        blnExit = True
                        Exit Do
                End Select
            End If
        Loop

        ' Notepad is started only when the loop ended through the verify prompt's Yes, which is
        ' the one path that sets blnContinue to False without setting blnExit.
        If Not (blnExit = True Or blnContinue = True) Then
            If FolderExists(strDirectory) Then
                'Check if file exists in Directory
                If Not FileExists(strResults) Then
                    ' Notepad is given a path that may not exist yet. Notepad then offers to
                    ' create the file, so this code never writes the file itself.
                    Shell("notepad " & strDirectory & "\" & strFileName, AppWinStyle.NormalFocus)
                End If
            Else
                Try
                    ' The missing folder is created before Notepad starts. Any failure is shown in
                    ' a message box, and Notepad is not started.
                    System.IO.Directory.CreateDirectory(strDirectory)
                    Shell("notepad " & strDirectory & "\" & strFileName, AppWinStyle.NormalFocus)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub


    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, mnuFile_Open.Click

        ' Opens only files whose extension is exactly ".txt". Selecting a directory leaves a path
        ' with no .txt extension, so nothing happens.
        If System.IO.Path.GetExtension(strPathSelect) = ".txt" Then
            Shell("notepad " & strPathSelect, AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click, mnuFile_Refresh.Click
        ' In VB, Nothing compares equal to String.Empty, so this also covers the time before any
        ' file or folder has been selected.
        If strPathSelect = String.Empty Then Exit Sub

        ' Reads the same details as AfterSelect, so edits saved from Notepad show up without
        ' selecting the node again.
        Dim fi As New System.IO.FileInfo(strPathSelect)
        With Me.objTreeView
            Dim ext As String
            ext = System.IO.Path.GetExtension(strPathSelect)
            Call Display_Common_Properties(fi)
            If ext = ".txt" Then
                txtData.Text = GetData(fi)
            Else
                txtData.Text = vbCrLf & vbCrLf & vbTab & "This object browser will only function with Text Files with the '.txt' extension."
            End If

        End With
    End Sub

    ''' <summary>
    ''' File.Exists returns False, rather than throwing, for paths that are missing, cannot be read
    ''' or are badly formed.
    ''' </summary>
    Private Function FileExists(ByVal FileFullPath As String) As Boolean
        ' Determine if the file exists.
        If System.IO.File.Exists(FileFullPath) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' DirectoryInfo.Exists is True only for an existing directory. A path that points to a file
    ''' gives False.
    ''' </summary>
    Private Function FolderExists(ByVal FolderPath As String) As Boolean
        'Determine if the specified path exists.
        Dim dirInfo As New System.IO.DirectoryInfo(FolderPath)
        If dirInfo.Exists Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
