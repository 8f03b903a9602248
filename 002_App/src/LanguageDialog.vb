Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO

Public NotInheritable Class LanguageDialog
    Dim sLang As String = StringTable.eg(1504)

    ''' <summary>
    ''' Both paths use plain concatenation, which adds no separator, so each table entry must start
    ''' with one.
    ''' </summary>
    Private ReadOnly dirCC As New IO.DirectoryInfo(Application.StartupPath & StringTable.eg(9983))
    Private ReadOnly sUserDatDir As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & StringTable.eg(9994)

    Private ReadOnly arrSource As ArrayList = New ArrayList()

    Sub New()
        InitializeComponent()

        ' One routine serves closing, loading, menu opening and list clicks, so it must accept
        ' each event's arguments.
        AddHandler Me.FormClosing, AddressOf UpdateDialogState
        AddHandler Me.Load, AddressOf UpdateDialogState
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler CancelButton.Click, AddressOf CloseDialog
        AddHandler ContextMenu.Opening, AddressOf UpdateDialogState
        AddHandler DefaultMenuItem.Click, AddressOf DefaultMenuItem_Click
        AddHandler LanguageList.SelectedIndexChanged, AddressOf LanguageList_SelectedIndexChanged
        AddHandler LanguageList.MouseUp, AddressOf CloseDialog
        AddHandler LanguageList.MouseClick, AddressOf UpdateDialogState
        AddHandler LanguageList.DoubleClick, AddressOf LanguageList_DoubleClick
    End Sub
End Class
