''' <summary>
''' Checks OptionsForm through its controls, with most tests closing and reopening the form to see
''' what it kept. Open makes the main window on its first call only, so all forms in a test share
''' that window. Reopen closes a form before making the next one, so a value must outlast that
''' closing to be read back. Choose raises the commit event that a user's pick raises but setting
''' SelectedItem in code does not.
''' </summary>
Public Class OptionsFormTests
    Inherits InTempFolder

    ''' <summary>
    ''' The window is shared by the Open calls of one test, so only the first call's hosts text is
    ''' used.
    ''' </summary>
    Private browser As hostBrowser

    Private Function Open(Optional ByVal hosts As String = "") As OptionsForm
        If browser Is Nothing Then browser = OpenBrowser(hosts)
        Dim options As New OptionsForm()
        options.Show(browser)
        Return options
    End Function

    Private Function Reopen(ByVal options As OptionsForm) As OptionsForm
        options.Close()
        Return Open()
    End Function

    Private Shared Sub Choose(ByVal box As ComboBox, ByVal item As String)
        box.SelectedItem = item
        ' OnSelectionChangeCommitted is protected, so it is invoked through reflection.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub OptionsAreKeptAfterReopening()
        Dim options As OptionsForm = Open()
        options.SortCheckBox.Checked = True
        options.tbUpdateAddy.Text = "http://a.example"
        options.SetAddressButton.PerformClick()
        options.BackupSaveMenuItem.PerformClick()
        options.BackupLocationTextBox.Text = Folder
        options.BackupDaysTextBox.Text = "30"
        options.BackOkButton.PerformClick()
        options.mnuDesign.PerformClick()
        options.FontSizeComboBox.SelectedItem = "14"
        Choose(options.CommentColorComboBox, "Blue")
        options = Reopen(options)
        Assert.True(options.SortCheckBox.Checked)
        Assert.Equal("http://a.example", options.tbUpdateAddy.Text)
        Assert.Equal({Folder, "30", "14"}, {options.BackupLocationTextBox.Text, options.BackupDaysTextBox.Text, options.FontSizeComboBox.SelectedItem})
        ' The comment colour shows as the label's background.
        Assert.Equal(Drawing.Color.Blue, options.CcLabel.BackColor)
    End Sub

    <Fact>
    Public Sub AutoAddressesExcludeEachOther()
        Dim options As OptionsForm = Open()
        options.cbAuto0.Checked = True
        options.Auto127CheckBox.Checked = True
        ' Checking 127 clears 0, so at most one automatic address is on.
        Assert.False(options.cbAuto0.Checked)
        options = Reopen(options)
        Assert.True(options.Auto127CheckBox.Checked)
        Assert.False(options.cbAuto0.Checked)
    End Sub

    <Fact>
    Public Sub BackupDaysMustBeANumber()
        Dim options As OptionsForm = Open()
        options.BackupSaveMenuItem.PerformClick()
        options.BackupDaysTextBox.Text = "3x"
        Assert.False(options.BackOkButton.Enabled)
        ' A disabled button ignores PerformClick, so nothing is stored and the days read back as
        ' 7, the value in the fresh folder.
        options.BackOkButton.PerformClick()
        Assert.Equal("7", Reopen(options).BackupDaysTextBox.Text)
    End Sub

    <Fact>
    Public Sub StandardColoursComeBack()
        Dim options As OptionsForm = Open()
        options.mnuDesign.PerformClick()
        Choose(options.CommentColorComboBox, "Red")
        options.ScButton.PerformClick()
        options = Reopen(options)
        ' These match the text hostBrowser.cDialogDefaults.dColours gives: Green comment, Black
        ' font and White background.
        Assert.Equal({Drawing.Color.Green, Drawing.Color.Black, Drawing.Color.White}, {options.CcLabel.BackColor, options.lblFC.BackColor, options.BcLabel.BackColor})
    End Sub

    <Fact>
    Public Sub MenuItemShowsItsPanel()
        Dim options As OptionsForm = Open()
        ' The update panel is the one shown on opening; choosing a menu item swaps panels and sets
        ' the caption to that item's text.
        Assert.True(options.UpdatePanel.Visible)
        options.WhitelistMenuItem.PerformClick()
        Assert.True(options.WhitelistPanel.Visible)
        Assert.False(options.UpdatePanel.Visible)
        Assert.Equal(options.WhitelistMenuItem.Text, options.CaptionLabel.Text)
    End Sub

    <Fact>
    Public Sub UserListGoesToEditorAndIsDeleted()
        ' The hosts text has no final line break, yet the expected editor text has exactly one
        ' between it and the list, so an opened list starts on a new line.
        File.WriteAllText("mine.txt", "0.0.0.0 ads.example" & vbLf)
        ' As the folder picker saves it.
        KeyValueFile.Write(StringTable.eg(1203), "Lists", Folder)
        Dim options As OptionsForm = Open("127.0.0.1 localhost")
        options.mnuUserList.PerformClick()
        options.UserListBox.SelectedItem = "mine.txt"
        options.OpenButton.PerformClick()
        Assert.Equal("127.0.0.1 localhost" & vbLf & "0.0.0.0 ads.example" & vbLf, browser.Editor.Text)
        options.DeleteSelectedButton.PerformClick()
        Assert.False(File.Exists("mine.txt"))
        Assert.DoesNotContain("mine.txt", options.UserListBox.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub WhitelistGetsHostsAndIsSaved()
        Dim options As OptionsForm = Open()
        options.WhitelistMenuItem.PerformClick()
        options.WhitelistAddButton.PerformClick()
        ' An Add with an empty host box leaves nothing to save.
        Assert.False(options.WhitelistSaveButton.Enabled)
        options.WhitelistHostTextBox.Text = "good.example"
        options.WhitelistAddButton.PerformClick()
        options.WhitelistSaveButton.PerformClick()
        ' Saving disables Save until the next change.
        Assert.False(options.WhitelistSaveButton.Enabled)
        options.WhitelistHostTextBox.Text = "also.example"
        options.WhitelistAddButton.PerformClick()
        ' also.example is added after the save, yet it is expected back after reopening along with
        ' good.example.
        Assert.Equal("good.example" & vbLf & "also.example" & vbLf, Reopen(options).WhitelistRichTextBox.Text)
    End Sub

    <Fact>
    Public Sub DefaultResetsOptions()
        Dim options As OptionsForm = Open()
        options.SortCheckBox.Checked = True
        options.DefaultButton.PerformClick()
        ' Default takes effect at once, and the reset value is what a reopened form shows.
        Assert.False(options.SortCheckBox.Checked)
        Assert.False(Reopen(options).SortCheckBox.Checked)
    End Sub

End Class
