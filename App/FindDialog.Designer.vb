<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Аргумент components требуется для конструктора Windows Forms.
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        FindLabel = New Label With {.Text = "Find what:", .Location = New Point(8, 12), .AutoSize = True}
        FindTextBox = New TextBox With {.Location = New Point(80, 9), .Width = 200}
        DirectionGroup = New GroupBox With {.Text = "Direction", .Location = New Point(8, 38), .Size = New Size(272, 45)}
        UpRadio = New RadioButton With {.Text = "Up", .Location = New Point(10, 17), .Width = 70}
        DownRadio = New RadioButton With {.Text = "Down", .Location = New Point(90, 17), .AutoSize = True, .Checked = True}
        NextButton = New Button With {.Text = "Next", .Location = New Point(290, 8), .Enabled = False}
        PrevButton = New Button With {.Text = "Previous", .Location = New Point(290, 36), .Enabled = False}
        CloseButton = New Button With {.Text = "Close", .Location = New Point(290, 64)}

        DirectionGroup.Controls.AddRange({UpRadio, DownRadio})
        Controls.AddRange({FindLabel, FindTextBox, DirectionGroup, NextButton, PrevButton, CloseButton})
        AcceptButton = NextButton
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ClientSize = New Size(375, 95)
        Text = "Find"
    End Sub

    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents DirectionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DownRadio As System.Windows.Forms.RadioButton
    Friend WithEvents UpRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FindLabel As System.Windows.Forms.Label
    Friend WithEvents PrevButton As System.Windows.Forms.Button
End Class
