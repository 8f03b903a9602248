Imports System.ComponentModel
Imports System.Windows.Forms

Public NotInheritable Class InfoDialog

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Me.Load, AddressOf InfoDialog_Load
        ' Wired after InitializeComponent, since OkButton is Nothing before it runs.
        AddHandler OkButton.Click, AddressOf OkButton_Click
    End Sub

    Dim sCon As String
    Dim sName As String
    Dim sDir As String
    Dim sSubs As String
End Class
