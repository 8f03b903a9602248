Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO

Public NotInheritable Class LanguageDialog
    ''' <summary>
    ''' This is the key under which the settings file StringTable.eg(1203) stores the chosen
    ''' language file's path; HostsCK.en.read looks up the same key to find its texts.
    ''' </summary>
    Dim sLang As String = StringTable.eg(1504)

    ''' <summary>
    ''' Both paths use plain concatenation, which adds no separator, so each table entry must start
    ''' with one.
    ''' </summary>
    Private ReadOnly dirCC As New IO.DirectoryInfo(Application.StartupPath & StringTable.eg(9983))
    Private ReadOnly sUserDatDir As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & StringTable.eg(9994)

    ''' <summary>
    ''' It holds the paths of the listed files, added in step with the list rows, so a row's index
    ''' is also its file's index here.
    ''' </summary>
    Private ReadOnly arrSource As ArrayList = New ArrayList()

    Sub New()
        InitializeComponent()

        ' One routine serves closing, loading, menu opening and list clicks, so it must accept
        ' each event's arguments.
        AddHandler Me.FormClosing, AddressOf UpdateDialogState
        AddHandler Me.Load, AddressOf UpdateDialogState
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler CancelDialogButton.Click, AddressOf CloseDialog
        AddHandler LanguageContextMenu.Opening, AddressOf UpdateDialogState
        AddHandler DefaultMenuItem.Click, AddressOf DefaultMenuItem_Click
        AddHandler LanguageList.SelectedIndexChanged, AddressOf LanguageList_SelectedIndexChanged
        AddHandler LanguageList.MouseClick, AddressOf UpdateDialogState
        AddHandler LanguageList.DoubleClick, AddressOf LanguageList_DoubleClick
    End Sub

    ''' <summary>Fills the list when it is empty, then enables OK for a selected language and Default for a chosen one.</summary>
    Private Sub UpdateDialogState(ByVal sender As Object, ByVal e As EventArgs)
        ' The list is filled only once, because this routine also runs on closing, menu opening
        ' and clicks, and refilling would duplicate rows and paths.
        If LanguageList.Items.Count = 0 Then
            For Each folder As String In {dirCC.FullName, sUserDatDir}
                If Not Directory.Exists(folder) Then Continue For
                For Each file As String In Directory.GetFiles(folder)
                    ' Every file in the folder becomes a row, and a key the file lacks leaves its
                    ' cell empty.
                    LanguageList.Items.Add(New ListViewItem({KeyValueFile.Read(file, "Language", ""), KeyValueFile.Read(file, "Code", ""), KeyValueFile.Read(file, "Author", ""), KeyValueFile.Read(file, "Version", "")}))
                    arrSource.Add(file)
                Next
            Next
        End If
        OkButton.Enabled = LanguageList.SelectedIndices.Count > 0
        ' Default is enabled only while a language is stored, since Read gives Nothing for a
        ' missing file or key.
        DefaultMenuItem.Enabled = KeyValueFile.Read(StringTable.eg(1203), sLang, Nothing) IsNot Nothing
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' This relies on OK being enabled only with a selection; the stored full path is the file
        ' HostsCK.en.read then reads its texts from.
        KeyValueFile.Write(StringTable.eg(1203), sLang, arrSource(LanguageList.SelectedIndices(0)))
        Close()
    End Sub

    Private Sub CloseDialog(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

    Private Sub DefaultMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Writing Nothing removes the key, so the texts fall back to the built-in English
        ' resources.
        KeyValueFile.Write(StringTable.eg(1203), sLang, Nothing)
    End Sub

    Private Sub LanguageList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = If(LanguageList.SelectedIndices.Count > 0, arrSource(LanguageList.SelectedIndices(0)), "")
        UpdateDialogState(sender, e)
    End Sub

    Private Sub LanguageList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        OkButton.PerformClick()
    End Sub
End Class
