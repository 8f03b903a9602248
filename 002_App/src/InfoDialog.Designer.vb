<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoDialog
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents ReadOnlyLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel9 As System.Windows.Forms.Label
    Friend WithEvents ModifiedLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel8 As System.Windows.Forms.Label
    Friend WithEvents UpdateLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel7 As System.Windows.Forms.Label
    Friend WithEvents CommLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel6 As System.Windows.Forms.Label
    Friend WithEvents TotalLinesLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel3 As System.Windows.Forms.Label
    Friend WithEvents BlockedLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel5 As System.Windows.Forms.Label
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel2 As System.Windows.Forms.Label
    Friend WithEvents LocationLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel1 As System.Windows.Forms.Label
    Friend WithEvents AllAddyLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel4 As System.Windows.Forms.Label
    Friend WithEvents InfoToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents CharLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel10 As System.Windows.Forms.Label
    Friend WithEvents AllowedLabel As Label
    Friend WithEvents QaLowLabel As Label
End Class
