<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanguageDialog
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
        LanguageTabs = New TabControl With {.Location = New Point(8, 8), .Size = New Size(384, 220)}
        InstalledTab = New TabPage("Installed")
        LanguageList = New LanguageListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False}
        LanguageColumn = New ColumnHeader With {.Text = "Language", .Width = 130}
        CodeColumn = New ColumnHeader With {.Text = "Code"}
        AuthorColumn = New ColumnHeader With {.Text = "Author", .Width = 110}
        VersionColumn = New ColumnHeader With {.Text = "Version"}
        LanguageContextMenu = New ContextMenuStrip(components)
        DefaultMenuItem = New ToolStripMenuItem("Default (English)")
        InfoLabel = New Label With {.Location = New Point(8, 234), .Size = New Size(384, 20), .AutoEllipsis = True}
        OkButton = New Button With {.Text = "OK", .Location = New Point(236, 262)}
        CancelDialogButton = New Button With {.Text = "Cancel", .Location = New Point(317, 262)}

        LanguageList.Columns.AddRange({LanguageColumn, CodeColumn, AuthorColumn, VersionColumn})
        LanguageContextMenu.Items.Add(DefaultMenuItem)
        LanguageList.ContextMenuStrip = LanguageContextMenu
        InstalledTab.Controls.Add(LanguageList)
        LanguageTabs.TabPages.Add(InstalledTab)
        Controls.AddRange({LanguageTabs, InfoLabel, OkButton, CancelDialogButton})
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(400, 295)
        Text = "Language"
    End Sub

    Friend WithEvents LanguageTabs As System.Windows.Forms.TabControl
    Friend WithEvents InstalledTab As System.Windows.Forms.TabPage
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelDialogButton As System.Windows.Forms.Button
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DefaultMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageList As App.LanguageListView
    Friend WithEvents LanguageColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CodeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AuthorColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents VersionColumn As System.Windows.Forms.ColumnHeader

End Class
