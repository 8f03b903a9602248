Namespace HostsCK
''' <summary>
''' The texts in the language chosen in the Language dialog, else getip's own English ones.
''' </summary>
Public Class en

    Public Shared Function read(ByVal key As String) As String
        Dim language As String = KeyValueFile.Read(StringTable.eg(1203), StringTable.eg(1504), Nothing)
        Return KeyValueFile.Read(language, key, My.Resources.ResourceManager.GetString(key, My.Resources.Culture))
    End Function

End Class
End Namespace
