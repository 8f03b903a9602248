''' <summary>
''' Reads and writes the plain text settings files: one key=value pair a line.
''' </summary>
Public Module KeyValueFile

    ''' <summary>The value stored for key in file, else def (also when file is missing or Nothing).</summary>
    Public Function Read(ByVal file As String, ByVal key As String, ByVal def As String) As String
        If file Is Nothing OrElse Not IO.File.Exists(file) Then Return def
        For Each line As String In IO.File.ReadAllLines(file)
            If line.StartsWith(key & "=") Then Return line.Substring(key.Length + 1)
        Next
        Return def
    End Function

    ''' <summary>Stores value under key in file; Nothing removes the key.</summary>
    Public Sub Write(ByVal file As String, ByVal key As String, ByVal value As String)
        Dim lines As New List(Of String)
        If IO.File.Exists(file) Then lines.AddRange(IO.File.ReadAllLines(file))
        lines.RemoveAll(Function(line) line.StartsWith(key & "="))
        If value IsNot Nothing Then lines.Add(key & "=" & value)
        IO.File.WriteAllLines(file, lines)
    End Sub

End Module
