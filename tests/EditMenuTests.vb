''' <summary>
''' Checks the Edit menu against the focused control. On a text box, Copy, Cut, Paste and Undo go
''' through the clipboard and switch Paste and Undo on and off. On the tree view a clipboard action
''' shows a Clipboard Error message. Select All covers all of a long text.
''' </summary>
Public Class EditMenuTests
    <Fact>
    Public Sub CutCopyPasteAndUndoActOnTheFocusedTextBox()
        Using d As New Desk
            Dim f = d.Library, txt = d.Library.txtData
            d.Pick("a.txt")
            f.ActiveControl = txt
            txt.Select(0, 2)
            f.mnuEdit_Copy.PerformClick()
            Assert.Equal("al", Clipboard.GetText())
            ' After Copy, both Paste and Undo are enabled.
            Assert.True(f.mnuEdit_Paste.Enabled AndAlso f.mnuEdit_Undo.Enabled)
            txt.Select(2, 3)
            f.mnuEdit_Cut.PerformClick()
            ' Cutting 3 characters from position 2 of alpha leaves al and puts pha on the
            ' clipboard.
            Assert.Equal(("pha", "al"), (Clipboard.GetText(), txt.Text))
            f.mnuEdit_Undo.PerformClick()
            Assert.Equal("alpha", txt.Text)
            ' Undo restores alpha and then disables itself, so only one step is kept.
            Assert.False(f.mnuEdit_Undo.Enabled)
            txt.Select(5, 0)
            f.mnuEdit_Paste.PerformClick()
            ' Pasting pha at position 5, the end, gives alphapha.
            Assert.Equal("alphapha", txt.Text)
            Assert.True(f.mnuEdit_Undo.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ClipboardActionsOnAControlThatIsNoTextBoxShowAnError()
        Using d As New Desk
            d.Library.ActiveControl = d.Library.objTreeView
            d.Answer("OK")
            d.Library.mnuEdit_Cut.PerformClick()
            Assert.Equal({"Clipboard Error: An error has occured and the clipboard action failed"}, d.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllSelectsTheWholeTextOfTheFocusedTextBox()
        Using d As New Desk
            ' 12000 characters are written so that Select All is checked on a long text.
            IO.File.WriteAllText(IO.Path.Combine(d.Folder, "a.txt"), New String("x"c, 12000))
            d.Pick("a.txt")
            d.Library.ActiveControl = d.Library.txtData
            d.Library.mnuEdit_SelectAll.PerformClick()
            Assert.Equal(New String("x"c, 12000), d.Library.txtData.SelectedText)
        End Using
    End Sub
End Class
