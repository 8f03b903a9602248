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

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        InfoToolTip = New ToolTip(components)
        LocationLabel = New Label With {.Text = "Location:", .Location = New Point(8, 10), .AutoSize = True}
        SizeLabel = New Label With {.Text = "Size:", .Location = New Point(8, 32), .AutoSize = True}
        TotalLinesLabel = New Label With {.Text = "Total lines:", .Location = New Point(8, 54), .AutoSize = True}
        AllAddyLabel = New Label With {.Text = "All entries:", .Location = New Point(8, 76), .AutoSize = True}
        BlockedLabel = New Label With {.Text = "Blocked:", .Location = New Point(8, 98), .AutoSize = True}
        CommLabel = New Label With {.Text = "Comments:", .Location = New Point(8, 120), .AutoSize = True}
        UpdateLabel = New Label With {.Text = "Last update:", .Location = New Point(8, 142), .AutoSize = True}
        ModifiedLabel = New Label With {.Text = "Last modified:", .Location = New Point(8, 164), .AutoSize = True}
        ReadOnlyLabel = New Label With {.Text = "Read-only:", .Location = New Point(8, 186), .AutoSize = True}
        CharLabel = New Label With {.Text = "Characters:", .Location = New Point(8, 208), .AutoSize = True}
        ValueLabel1 = New Label With {.Location = New Point(110, 10), .Size = New Size(262, 15), .AutoEllipsis = True}
        ValueLabel2 = New Label With {.Location = New Point(110, 32), .AutoSize = True}
        ValueLabel3 = New Label With {.Location = New Point(110, 54), .AutoSize = True}
        ValueLabel4 = New Label With {.Location = New Point(110, 76), .AutoSize = True}
        ValueLabel5 = New Label With {.Location = New Point(110, 98), .AutoSize = True}
        ValueLabel6 = New Label With {.Location = New Point(110, 120), .AutoSize = True}
        ValueLabel7 = New Label With {.Location = New Point(110, 142), .AutoSize = True}
        ValueLabel8 = New Label With {.Location = New Point(110, 164), .AutoSize = True}
        ValueLabel9 = New Label With {.Location = New Point(110, 186), .AutoSize = True}
        ValueLabel10 = New Label With {.Location = New Point(110, 208), .AutoSize = True}
        AllowedLabel = New Label With {.Location = New Point(200, 98), .AutoSize = True}
        TimeLabel = New Label With {.Location = New Point(8, 236), .AutoSize = True}
        QaLowLabel = New Label With {.Text = "This file blocks no host.", .Location = New Point(8, 258), .AutoSize = True}
        OkButton = New Button With {.Text = "OK", .Location = New Point(297, 252)}

        Controls.AddRange({LocationLabel, SizeLabel, TotalLinesLabel, AllAddyLabel, BlockedLabel, CommLabel, UpdateLabel, ModifiedLabel, ReadOnlyLabel, CharLabel,
            ValueLabel1, ValueLabel2, ValueLabel3, ValueLabel4, ValueLabel5, ValueLabel6, ValueLabel7, ValueLabel8, ValueLabel9, ValueLabel10,
            AllowedLabel, TimeLabel, QaLowLabel, OkButton})
        AcceptButton = OkButton
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(380, 285)
        Text = "Info"
    End Sub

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
