Imports System.Windows.Forms

''' <summary>
''' The main window: the hosts file in an editor, the menu that opens the dialogs and the Get IP row.
''' </summary>
Public Class hostBrowser

    ''' <summary>The path of the hosts file shown in the editor.</summary>
    Public ReadOnly HostsFile As String

    Public Sub New(ByVal file As String)
        InitializeComponent()

        HostsFile = file
        Editor.Text = IO.File.ReadAllText(file)
        AddHandler FindMenuItem.Click, AddressOf FindMenuItem_Click
        AddHandler InfoMenuItem.Click, AddressOf InfoMenuItem_Click
        AddHandler OptionsMenuItem.Click, AddressOf OptionsMenuItem_Click
        AddHandler GetIpButton.Click, AddressOf GetIpButton_Click
        AddHandler AddButton.Click, AddressOf AddButton_Click
        AddHandler AllowMenuItem.Click, AddressOf AllowMenuItem_Click
        AddHandler BlockMenuItem.Click, AddressOf BlockMenuItem_Click
    End Sub

    ''' <summary>Opens the hosts file named by the first argument, else the system's.</summary>
    Public Shared Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        If args.Length = 0 Then
            args = {If(Environment.OSVersion.Platform = PlatformID.Unix, "/etc/hosts", Environment.SystemDirectory & "\drivers\etc\hosts")}
        End If
        Application.Run(New hostBrowser(args(0)))
    End Sub

    Private Sub FindMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim find As FindDialog = FindDialog.GetInstance()
        find.Owner = Me
        find.Show()
    End Sub

    Private Sub InfoMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using info As New InfoDialog()
            info.ShowDialog(Me)
        End Using
    End Sub

    Private Sub OptionsMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using options As New OptionsForm()
            options.ShowDialog(Me)
        End Using
    End Sub

    Private Sub GetIpButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        getip.getip.host2ip(HostTextBox.Text, ResultBox, GetIpButton, AddButton)
    End Sub

    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        AddMenu.Show(AddButton, 0, AddButton.Height)
    End Sub

    Private Sub AllowMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        getip.getip.AddIP2Txt(Editor, getip.getip.allow())
    End Sub

    Private Sub BlockMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        getip.getip.AddIP2Txt(Editor, getip.getip.block())
    End Sub

    ''' <summary>The standard settings of the dialogs.</summary>
    Public NotInheritable Class cDialogDefaults

        ''' <summary>The standard editor colours as text: comment, font and background.</summary>
        Public Shared Function dColours() As String
            Return "Green,Black,White"
        End Function

    End Class

End Class
