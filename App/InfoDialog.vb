Imports System.ComponentModel
Imports System.Windows.Forms

Public NotInheritable Class InfoDialog

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Me.Load, AddressOf InfoDialog_Load
        ' Wired after InitializeComponent, since OkButton is Nothing before it runs.
        AddHandler OkButton.Click, AddressOf OkButton_Click
    End Sub

    Dim sCon As String
    Dim sName As String
    Dim sDir As String
    Dim sSubs As String

    ''' <summary>Reads the owner's hosts file and shows its figures.</summary>
    Private Sub InfoDialog_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' The owner must be a hostBrowser, whose HostsFile names the file, so any other owner
        ' makes the load fail here before a label is set.
        Dim hosts As New FileInfo(DirectCast(Owner, hostBrowser).HostsFile)
        sCon = File.ReadAllText(hosts.FullName)
        sName = hosts.Name
        sDir = hosts.DirectoryName
        Dim lines As String() = File.ReadAllLines(hosts.FullName)
        ' Entries are trimmed lines that are neither blank nor start with #, so seven lines
        ' holding two comments and one blank leave 4.
        Dim entries As String() = lines.Select(Function(l) l.Trim()).Where(Function(l) l <> "" AndAlso Not l.StartsWith("#")).ToArray()
        sSubs = String.Join(vbCrLf, entries)
        Dim blocked As Integer = entries.Count(Function(l) {"0.0.0.0", "127.0.0.1"}.Contains(l.Split()(0)))
        ValueLabel1.Text = sDir
        InfoToolTip.SetToolTip(ValueLabel1, Path.Combine(sDir, sName))
        ValueLabel2.Text = hosts.Length & " bytes"
        ValueLabel3.Text = lines.Length
        ValueLabel4.Text = entries.Length
        ValueLabel5.Text = blocked
        ' Lines are trimmed first, so indented comments count too.
        ValueLabel6.Text = lines.Count(Function(l) l.Trim().StartsWith("#"))
        ValueLabel7.Text = hosts.CreationTime
        ValueLabel8.Text = hosts.LastWriteTime
        ValueLabel9.Text = If(hosts.IsReadOnly, "Yes", "No")
        ' This counts characters, not bytes, so it differs from ValueLabel2 when the file holds
        ' multibyte text.
        ValueLabel10.Text = sCon.Length
        AllowedLabel.Text = "Allowed: " & (entries.Length - blocked)
        TimeLabel.Text = "Figures as of " & DateTime.Now
        QaLowLabel.Visible = blocked = 0
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Close disposes a dialog opened with Show; after ShowDialog it only hides it, so the
        ' caller disposes it.
        Close()
    End Sub
End Class
