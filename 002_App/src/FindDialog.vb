Imports System.Windows.Forms

Public NotInheritable Class FindDialog

    '###############################################################################################################################################
#Region " Singleton " '########################################################################################################################

    ''' <summary>
    ''' Private, so only code inside this class can create the dialog; callers share the one kept
    ''' instance.
    ''' </summary>
    Private Sub New()
        MyBase.New()

        InitializeComponent()

        AddHandler Me.FormClosing, AddressOf FindDialog_FormClosing
        AddHandler Me.Load, AddressOf FindDialog_Load
        AddHandler Me.Activated, AddressOf FindDialog_Activated
        ' Handlers are attached only after InitializeComponent, because the controls do not exist
        ' before it runs and hooking their events earlier would throw.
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

    ''' <summary>
    ''' Starts empty rather than Nothing, so it can be compared or measured before the first search.
    ''' </summary>
    Private lastSearchText As String = String.Empty

End Class
