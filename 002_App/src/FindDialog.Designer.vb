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

    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents DirectionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DownRadio As System.Windows.Forms.RadioButton
    Friend WithEvents UpRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FindLabel As System.Windows.Forms.Label
    Friend WithEvents PrevButton As System.Windows.Forms.Button
End Class
