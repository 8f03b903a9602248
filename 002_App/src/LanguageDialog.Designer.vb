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

    Friend WithEvents LanguageTabs As System.Windows.Forms.TabControl
    Friend WithEvents InstalledTab As System.Windows.Forms.TabPage
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DefaultMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageList As App.LanguageListView
    Friend WithEvents LanguageColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CodeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AuthorColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents VersionColumn As System.Windows.Forms.ColumnHeader

End Class
