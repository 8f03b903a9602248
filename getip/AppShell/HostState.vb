' Shared hosts-file lines from the last lookup, read by getip's accessors.
Namespace AppShell
Friend Module HostState

    Public LastEntry As String = Nothing
    Public AllowEntry As String = Nothing
    Public BlockEntry As String = Nothing

End Module
End Namespace
