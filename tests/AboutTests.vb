''' <summary>
''' Checks the About form that the Help menu opens. Each click opens a separate frmAbout with its
''' captions and icon set and its movie played. Clicking its link label runs IExplore.exe with the
''' link text and turns the link crimson.
''' </summary>
Public Class AboutTests
    <Fact>
    Public Sub AboutOpensAnotherCopyOnEachClickAndPlaysTheMovieItFinds()
        Using d As New Desk
            d.Library.mnuHelp_About.PerformClick()
            d.Library.mnuHelp_About.PerformClick()
            ' Two clicks give two open forms, so the menu creates a new frmAbout each time and
            ' does not reuse one.
            Dim abouts = Application.OpenForms.OfType(Of frmAbout).ToList()
            Assert.Equal(2, abouts.Count)
            Dim about = abouts(0)
            Assert.Equal({"About Text Browser", "Developed By:  Alex Sample", "www.sampledev.example", "Version 1.0"},
                         {about.Text, about.lblAuthor.Text, about.lblWebLink.Text, about.lblVersion.Text})
            Assert.StartsWith("This is a simple Text Browser", about.lblPurpose.Text)
            Assert.NotNull(about.Icon)
            ' After Play the flash control's Text holds the movie's file name, so this shows that
            ' the form found the movie and played it.
            Assert.Equal("ChimpRev01.swf", about.objFlashMonkey.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WebLinkStartsIExploreAndTurnsCrimson()
        Using d As New Desk
            d.Library.mnuHelp_About.PerformClick()
            Dim link = Application.OpenForms.OfType(Of frmAbout).Single().lblWebLink
            ' OnLinkClicked is protected, so reflection raises LinkClicked as a user's click on
            ' the first link would.
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
            ' Started waits for one logged line, which holds the program name followed by its
            ' arguments.
            Assert.Equal({"IExplore.exe www.sampledev.example"}, d.Started(1))
            Assert.Equal(Drawing.Color.Crimson, link.ForeColor)
        End Using
    End Sub
End Class
