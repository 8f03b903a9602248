Imports System.Net
Imports System.Windows.Forms
Imports AppShell

Namespace getip
Public Class getip

    ''' <summary>getip function</summary>
    ''' <returns>translated text</returns>
    Public Shared Function ckText(ByVal i As Integer) As String

        ' Only 1 to 8 map to text; any other number returns Nothing. Some fragments end in a colon
        ' or a space, so callers append a value after them.
        Select Case i

            Case 1
                Return HostsCK.en.read("gipBackupError") & "." & ControlChars.CrLf & ControlChars.CrLf & HostsCK.en.read("gipReason") & ":"
            Case 2
                Return HostsCK.en.read("gipSuccess")
            Case 3
                Return " " & HostsCK.en.read("gipUDRemind")
            Case 4
                Return HostsCK.en.read("InfoBackupExists1") & "." & ControlChars.CrLf & ControlChars.CrLf & HostsCK.en.read("InfoBackupExists2") & ": "
            Case 5
                Return ControlChars.CrLf & ControlChars.CrLf & HostsCK.en.read("InfoBackupExists3") & "?"
            Case 6
                Return HostsCK.en.read("gipSave")
            Case 7
                Return HostsCK.en.read("gipFontInfo")
            Case 8
                Return HostsCK.en.read("gipCookieInfo")
            Case Else
                Return Nothing
        End Select

    End Function

    '''<summary>getIP (host to IP) function</summary> 
    Public Shared Sub host2ip(ByVal host As String, ByVal result As RichTextBox, ByRef btn As Button, _
                             ByRef btnAdd As Button)

        ' The entries are reset before the Try, so a failed lookup leaves allow and block
        ' returning empty strings rather than an earlier host's lines.
        result.Clear()
        HostState.AllowEntry = String.Empty
        HostState.BlockEntry = String.Empty
        Try
            HostState.LastEntry = Nothing
            btnAdd.Visible = False
            btn.Enabled = False
            Dim addy As IPAddress() = Dns.GetHostAddresses(host)
            Dim i As Integer

            ' Each address overwrites result.Text and the entries, so the last address returned
            ' decides what is displayed.
            For i = 0 To addy.Length() - 1

                ' A loopback or all-zero address is reported as already blocked and clears
                ' LastEntry, so no allow line is built from it.
                If addy(i).ToString() = "127.0.0.1" Or addy(i).ToString() = "0.0.0.0" Then
                    result.Text = """" & host & """ " & (HostsCK.en.read("gipIsBlocked") & ControlChars.CrLf & ControlChars.CrLf & _
                                HostsCK.en.read("gipIPError"))
                    btn.Enabled = True
                    HostState.LastEntry = Nothing
                Else
                    result.Text = HostsCK.en.read("PingIP") & " " & host & ": " & addy(i).ToString() & _
                                  ControlChars.CrLf & ControlChars.CrLf & HostsCK.en.read("gipEntryWB") & _
                                  ":" & ControlChars.CrLf & ControlChars.CrLf & HostsCK.en.read("ToAllow") & _
                                  ":" & ControlChars.CrLf & addy(i).ToString() & " " & host _
                                  & ControlChars.CrLf & ControlChars.CrLf & HostsCK.en.read("ToBlock") & _
                                  ":" & ControlChars.CrLf & "0.0.0.0" & " " & host

                    HostState.LastEntry = addy(i).ToString() & " " & host
                    HostState.AllowEntry = addy(i).ToString() & " " & host
                    HostState.BlockEntry = "0.0.0.0" & " " & host
                    btn.Enabled = True
                    btnAdd.Visible = True
                End If
            Next i

        Catch ex As Exception

            ' On any failure, the lookup button is usable again and the add button stays hidden,
            ' because no entry was built.
            btn.Enabled = True
            btnAdd.Visible = False
            ' Only when the message contains the gipValid text is the gipAddyBlocked hint added
            ' below it.
            If ex.Message.Contains(HostsCK.en.read("gipValid")) Then
                result.Text = ex.Message & ControlChars.CrLf & ControlChars.CrLf & _
                    HostsCK.en.read("gipAddyBlocked")
            Else
                result.Text = ex.Message
            End If
            Exit Sub
        End Try

    End Sub

    ''' <summary>AddIP2Txt function</summary> 
    Public Shared Sub AddIP2Txt(ByRef rtbEX As RichTextBox, ByVal txt As String)
        ' The leading CrLf starts the text on a new line, which leaves a blank first line when the
        ' box is empty.
        rtbEX.AppendText(ControlChars.CrLf & txt)
    End Sub


    ''' <summary>allow function</summary> 
    Public Shared Function allow() As String
        ' This returns Nothing before any host2ip call, and String.Empty after a lookup that
        ' failed or found only blocked addresses.
        Return HostState.AllowEntry
    End Function

    ''' <summary>block function</summary>
    Public Shared Function block() As String
        ' This follows the same rules as allow, returning Nothing before any lookup and
        ' String.Empty after one that failed.
        Return HostState.BlockEntry
    End Function


End Class
End Namespace
