''' <summary>
''' Exercises LanguageDialog end to end against the two folders it scans, writing a language file
''' into each. Three dialogs run in turn, and after each one ckText(2) shows which language file the
''' saved choice now points to. Only what the test created is removed afterwards.
''' </summary>
Public Class LanguageDialogTests
    Inherits InTempFolder

    ''' <summary>One language file in each folder; Cancel keeps English, OK keeps the choice, Default restores English.</summary>
    <Fact>
    Public Sub ChosenLanguageIsKeptUntilDefault()
        Dim english As String = getip.getip.ckText(2)
        Dim folders() As String = {Application.StartupPath & StringTable.eg(9983), Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & StringTable.eg(9994)}
        ' This records which folders did not exist yet, so cleanup deletes those whole and
        ' otherwise removes only the test file.
        Dim made() As Boolean = folders.Select(Function(f) Not Directory.Exists(f)).ToArray()
        Dim files() As String = folders.Select(Function(f) Path.Combine(f, "test-language")).ToArray()
        Try
            For i = 0 To 1
                Directory.CreateDirectory(folders(i))
                ' Each file carries the dialog's four columns and a gipSuccess text that shows
                ' which file ckText(2) reads from.
                File.WriteAllLines(files(i), {"Language=Lang" & i, "Code=c" & i, "Author=a" & i, "Version=" & i, "gipSuccess=Done " & i})
            Next
            Dim dialog As New LanguageDialog()
            dialog.Show()
            Dim rows = dialog.LanguageList.Items.Cast(Of ListViewItem).Select(Function(it) String.Join(",", it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToList()
            Assert.Contains("Lang0,c0,a0,0", rows)
            ' Rows are found by their text, since files from both folders, and any already
            ' present, share one list.
            Dim second As Integer = rows.IndexOf("Lang1,c1,a1,1")
            dialog.LanguageList.Items(second).Selected = True
            dialog.CancelDialogButton.PerformClick()
            Assert.Equal(english, getip.getip.ckText(2))

            dialog = New LanguageDialog()
            dialog.Show()
            ' The new dialog scans the same folders, so the row index found before still applies.
            dialog.LanguageList.Items(second).Selected = True
            ' A click on the list chooses, it does not close.
            GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dialog.LanguageList, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Assert.False(dialog.IsDisposed)
            Assert.Equal(files(1), dialog.InfoLabel.Text)
            dialog.OkButton.PerformClick()
            Assert.True(dialog.IsDisposed)
            Assert.Equal("Done 1", getip.getip.ckText(2))

            dialog = New LanguageDialog()
            dialog.Show()
            ' Default is enabled because the OK before stored a language.
            Assert.True(dialog.DefaultMenuItem.Enabled)
            dialog.DefaultMenuItem.PerformClick()
            Assert.Equal(english, getip.getip.ckText(2))
        Finally
            For i = 0 To 1
                If made(i) Then Directory.Delete(folders(i), True) Else File.Delete(files(i))
            Next
        End Try
    End Sub

End Class
