' Runs a single find window over the text of its owner's editor and reuses one form across
' openings. GetInstance creates the form under a lock, and a user close only hides it, so the
' search text and position carry over to the next use. Next and Prev both call Search, which
' stores the last match position in searchIndex for the following call.
Imports System.Windows.Forms

Public NotInheritable Class FindDialog

    '###############################################################################################################################################
#Region " Singleton " '########################################################################################################################

    Private Sub New()
        MyBase.New()

        InitializeComponent()

        AddHandler Me.FormClosing, AddressOf FindDialog_FormClosing
        AddHandler Me.Load, AddressOf FindDialog_Load
        AddHandler Me.Activated, AddressOf FindDialog_Activated
        AddHandler CloseButton.Click, AddressOf CloseButton_Click
        AddHandler NextButton.Click, AddressOf NextButton_Click
        AddHandler FindTextBox.TextChanged, AddressOf FindTextBox_TextChanged
        AddHandler FindTextBox.MouseDown, AddressOf FindTextBox_MouseDown
        AddHandler PrevButton.Click, AddressOf PrevButton_Click
    End Sub

    Private Shared instance As FindDialog = Resources.amg
    Private Shared ReadOnly syncRoot As New Object()

#End Region 'Singleton '#######################################################################################################################
    '###############################################################################################################################################

    Private searchIndex As Integer

    Private lastSearchText As String = String.Empty

    ''' <summary>The one dialog, created on first use.</summary>
    Public Shared Function GetInstance() As FindDialog
        SyncLock syncRoot
            ' A disposed instance, such as one closed for a reason other than the user, is
            ' replaced with a new form.
            If instance Is Nothing OrElse instance.IsDisposed Then instance = New FindDialog()
            Return instance
        End SyncLock
    End Function

    ''' <summary>The user's close hides the dialog, so the same instance comes back.</summary>
    Private Sub FindDialog_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        ' Only user closes are cancelled, so other close reasons let the form close normally.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

    Private Sub FindDialog_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' Load reuses the Activated logic, so the text box has focus and its text is selected when
        ' the form first shows.
        FindDialog_Activated(sender, e)
    End Sub

    Private Sub FindDialog_Activated(ByVal sender As Object, ByVal e As EventArgs)
        ActiveControl = FindTextBox
        FindTextBox.SelectAll()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub

    Private Sub NextButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Search(DownRadio.Checked)
    End Sub

    Private Sub PrevButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Prev inverts the radio choice, so with Up selected it searches down.
        Search(Not DownRadio.Checked)
    End Sub

    Private Sub FindTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        NextButton.Enabled = FindTextBox.TextLength > 0
        PrevButton.Enabled = NextButton.Enabled
        ' Editing the text clears an earlier "Not found." message.
        FindLabel.Text = "Find what:"
    End Sub

    Private Sub FindTextBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        FindTextBox.SelectAll()
    End Sub

    ''' <summary>
    ''' Selects the next match in the owner's editor, down or up from the last one; a changed text
    ''' starts over from the top, or from the end when searching up.
    ''' </summary>
    Private Sub Search(ByVal down As Boolean)
        Dim editor As RichTextBox = DirectCast(Owner, hostBrowser).Editor
        Dim text As String = editor.Text
        If FindTextBox.Text <> lastSearchText Then
            lastSearchText = FindTextBox.Text
            ' Going down, -1 makes the first search start at index 0. Going up, the text length
            ' makes it start from the last character.
            searchIndex = If(down, -1, text.Length)
        End If
        Dim found As Integer = -1
        If down Then
            found = text.IndexOf(lastSearchText, Math.Min(searchIndex + 1, text.Length), StringComparison.OrdinalIgnoreCase)
        ElseIf searchIndex > 0 Then
            ' The whole match must end at or before the start index, so searchIndex + length - 2
            ' excludes the current match. In "abcabc" with a match at 3, the start is 4, so the
            ' match at 0 comes next. A searchIndex of 0 reports not found without searching.
            found = text.LastIndexOf(lastSearchText, Math.Min(searchIndex + lastSearchText.Length - 2, text.Length - 1), StringComparison.OrdinalIgnoreCase)
        End If
        If found < 0 Then
            ' searchIndex stays unchanged, so pressing again repeats the same failed search.
            FindLabel.Text = "Not found."
        Else
            searchIndex = found
            editor.Select(found, lastSearchText.Length)
            editor.ScrollToCaret()
        End If
    End Sub

End Class
