''' <summary>
''' Checks the find dialog against the main window's editor, driving it only through its buttons.
''' Next walks forward and Prev back, case is ignored, the Up option turns Next backwards, an absent
''' text reports "Not found.", and an empty box disables both buttons. Closing only hides the
''' dialog, and the Find menu shows that same single instance again.
''' </summary>
Public Class FindDialogTests
    Inherits InTempFolder

    <Fact>
    Public Sub NextPrevAndUpWalkTheMatchesAndTheDialogComesBack()
        Dim browser As hostBrowser = OpenBrowser("0.0.0.0 ad.one" & vbLf & "# ad" & vbLf & "0.0.0.0 AD.two")
        browser.FindMenuItem.PerformClick()
        Dim find As FindDialog = FindDialog.GetInstance()
        Assert.False(find.NextButton.Enabled OrElse find.PrevButton.Enabled)
        find.FindTextBox.Text = "ad"
        Dim starts As New List(Of Integer)
        For Each button As Button In {find.NextButton, find.NextButton, find.NextButton, find.PrevButton}
            button.PerformClick()
            starts.Add(browser.Editor.SelectionStart)
        Next
        Assert.Equal({8, 17, 28, 17}, starts)
        Assert.Equal(2, browser.Editor.SelectionLength)
        find.UpRadio.Checked = True
        find.NextButton.PerformClick()
        Assert.Equal(8, browser.Editor.SelectionStart)
        find.FindTextBox.Text = "absent"
        find.NextButton.PerformClick()
        Assert.Equal("Not found.", find.FindLabel.Text)
        find.FindTextBox.Text = ""
        Assert.False(find.NextButton.Enabled OrElse find.PrevButton.Enabled)
        find.CloseButton.PerformClick()
        Assert.False(find.Visible)
        browser.FindMenuItem.PerformClick()
        Assert.Same(find, FindDialog.GetInstance())
        Assert.True(find.Visible)
    End Sub

End Class
