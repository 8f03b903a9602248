''' <summary>
''' Checks the figures InfoDialog shows for its owner window's hosts file. The first case is a
''' seven-line file with two comments, one indented, plus a blank line and a tab-separated entry.
''' The second is a read-only file with no blocking entry, where the read-only figure reads Yes and
''' the low-blocking label shows.
''' </summary>
Public Class InfoDialogTests : Inherits InTempFolder

    <Fact>
    Public Sub ShowsTheFiguresOfTheOpenFile()
        Dim text As String = String.Join(vbLf, {"# hosts", "127.0.0.1 localhost", "0.0.0.0 ads.example", "  # old", "10.0.0.5 nas", "", "0.0.0.0" & vbTab & "t.example"})
        Dim browser As hostBrowser = OpenBrowser(text)
        Dim info As New InfoDialog()
        info.Show(browser)
        Assert.Equal(Folder, info.ValueLabel1.Text)
        Assert.Equal(Path.Combine(Folder, "hosts"), info.InfoToolTip.GetToolTip(info.ValueLabel1))
        ' The text is ASCII, so its length is both the byte count here and the character count in
        ' ValueLabel10.
        Assert.Equal(text.Length & " bytes", info.ValueLabel2.Text)
        Assert.Equal("7", info.ValueLabel3.Text)
        Assert.Equal("4", info.ValueLabel4.Text)
        Assert.Equal("3", info.ValueLabel5.Text)
        Assert.Equal("Allowed: 1", info.AllowedLabel.Text)
        Assert.Equal("2", info.ValueLabel6.Text)
        Assert.Equal(File.GetLastWriteTime("hosts").ToString(), info.ValueLabel8.Text)
        Assert.Equal("No", info.ValueLabel9.Text)
        Assert.Equal(text.Length.ToString(), info.ValueLabel10.Text)
        Assert.False(info.QaLowLabel.Visible)
        info.OkButton.PerformClick()
        Assert.True(info.IsDisposed)
    End Sub

    <Fact>
    Public Sub ReadOnlyFileThatBlocksNothing()
        Dim browser As hostBrowser = OpenBrowser("10.0.0.5 nas")
        File.SetAttributes("hosts", FileAttributes.ReadOnly)
        Dim info As New InfoDialog()
        info.Show(browser)
        ' The file is made writable again before the assertions, so the folder can still be
        ' deleted if one of them fails.
        File.SetAttributes("hosts", FileAttributes.Normal)
        Assert.Equal("Yes", info.ValueLabel9.Text)
        Assert.True(info.QaLowLabel.Visible)
    End Sub

End Class
