''' <summary>
''' Stand-in for the program's hidden string table: it returns the index as text and nothing else.
''' </summary>
Public Class StringTable

    Public Shared Function eg(ByVal n As Integer) As String
        Return n.ToString()
    End Function

End Class
