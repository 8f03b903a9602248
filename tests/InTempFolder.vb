<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test works in a new empty folder of its own, where the settings file lands; it is removed after the test.
''' </summary>
Public MustInherit Class InTempFolder
    Implements IDisposable

    Protected ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Protected Sub New()
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>The main window on a hosts file holding text.</summary>
    Protected Function OpenBrowser(ByVal text As String) As hostBrowser
        File.WriteAllText("hosts", text)
        Dim browser As New hostBrowser(Path.Combine(Folder, "hosts"))
        browser.Show()
        Return browser
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
            form.Dispose()
        Next
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Folder, True)
    End Sub

End Class
