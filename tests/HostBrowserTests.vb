Public Class HostBrowserTests
    Inherits InTempFolder

    <Fact>
    Public Sub LookedUpAddressIsAddedAsAllowOrBlockEntry()
        Dim browser As hostBrowser = OpenBrowser("127.0.0.1 localhost")
        Assert.Equal("127.0.0.1 localhost", browser.Editor.Text)
        browser.HostTextBox.Text = "127.0.0.2"
        browser.GetIpButton.PerformClick()
        Assert.True(browser.AddButton.Visible)
        Assert.Contains("127.0.0.2 127.0.0.2", browser.ResultBox.Text)
        Assert.Contains("0.0.0.0 127.0.0.2", browser.ResultBox.Text)
        browser.AllowMenuItem.PerformClick()
        browser.BlockMenuItem.PerformClick()
        Assert.Equal({"127.0.0.1 localhost", "127.0.0.2 127.0.0.2", "0.0.0.0 127.0.0.2"}, browser.Editor.Lines)
    End Sub

    <Fact>
    Public Sub LoopbackAnswerSaysBlockedAndOffersNoEntry()
        Dim browser As hostBrowser = OpenBrowser("")
        browser.HostTextBox.Text = "127.0.0.2"
        browser.GetIpButton.PerformClick()
        ' The lookup before it leaves an offer pending, and the empty allow() below shows that the
        ' loopback answer cleared it.
        browser.HostTextBox.Text = "localhost"
        browser.GetIpButton.PerformClick()
        Assert.StartsWith("""localhost"" " & HostsCK.en.read("gipIsBlocked"), browser.ResultBox.Text)
        Assert.False(browser.AddButton.Visible)
        Assert.Equal("", getip.getip.allow())
    End Sub

    <Fact>
    Public Sub FailedLookupShowsTheErrorWithTheHintOnlyWhenItHoldsTheValidText()
        Dim browser As hostBrowser = OpenBrowser("")
        browser.HostTextBox.Text = "no.such.host.invalid"
        browser.GetIpButton.PerformClick()
        Dim message As String = browser.ResultBox.Text
        Assert.Contains("no.such.host.invalid", message)
        Assert.DoesNotContain(HostsCK.en.read("gipAddyBlocked"), message)
        ' The language file's gipValid becomes the first 8 characters of the error, so the second
        ' lookup's error holds the valid text and gets the gipAddyBlocked hint at its end.
        File.WriteAllText("lang", "gipValid=" & message.Substring(0, 8))
        KeyValueFile.Write(StringTable.eg(1203), StringTable.eg(1504), Path.GetFullPath("lang"))
        browser.GetIpButton.PerformClick()
        Assert.StartsWith(message, browser.ResultBox.Text)
        Assert.EndsWith(HostsCK.en.read("gipAddyBlocked"), browser.ResultBox.Text)
        Assert.False(browser.AddButton.Visible)
    End Sub

    <Fact>
    Public Sub TextsComeFromTheChosenLanguageElseEnglish()
        Assert.Equal("The backup could not be created." & vbCrLf & vbCrLf & "Reason:", getip.getip.ckText(1))
        ' Index 9 has no text.
        Assert.Null(getip.getip.ckText(9))
        Dim english As String = getip.getip.ckText(6)
        File.WriteAllText("lang", "gipSuccess=Gespeichert")
        KeyValueFile.Write(StringTable.eg(1203), StringTable.eg(1504), Path.GetFullPath("lang"))
        Assert.Equal("Gespeichert", getip.getip.ckText(2))
        ' The language file holds only gipSuccess, so index 6 keeps its English text.
        Assert.Equal(english, getip.getip.ckText(6))
    End Sub

End Class
