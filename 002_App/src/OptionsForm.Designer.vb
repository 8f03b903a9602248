<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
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

    Friend WithEvents LpcLabel As System.Windows.Forms.Label
    Friend WithEvents SelectButton As System.Windows.Forms.Button
    Friend WithEvents QccComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DefaultButton As System.Windows.Forms.Button
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents UpdateMsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ServerLabel As System.Windows.Forms.Label
    Friend WithEvents tbUpdateAddy As System.Windows.Forms.TextBox
    Friend WithEvents ReminderCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BackupStartupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BackupLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BackupOnSaveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BackupShowSavedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BackupReplaceCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PreviewRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents CcButton As System.Windows.Forms.Button
    Friend WithEvents FcButton As System.Windows.Forms.Button
    Friend WithEvents BcButton As System.Windows.Forms.Button
    Friend WithEvents cdBck As System.Windows.Forms.ColorDialog
    Friend WithEvents ScButton As System.Windows.Forms.Button
    Friend WithEvents lblFC As System.Windows.Forms.Label
    Friend WithEvents CcLabel As System.Windows.Forms.Label
    Friend WithEvents BcLabel As System.Windows.Forms.Label
    Friend WithEvents Auto127CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cbAuto0 As System.Windows.Forms.CheckBox
    Friend WithEvents DnsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MaxCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ZoomCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ReadOnlyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FontComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BackupLocationButton As System.Windows.Forms.Button
    Friend WithEvents fbd1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TipLabel As System.Windows.Forms.Label
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents UpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDesign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiscMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiscPanel As System.Windows.Forms.Panel
    Friend WithEvents InputPanel As System.Windows.Forms.Panel
    Friend WithEvents BackupPanel As System.Windows.Forms.Panel
    Friend WithEvents DesignPanel As System.Windows.Forms.Panel
    Friend WithEvents UpdatePanel As System.Windows.Forms.Panel
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents FontSizeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SetAddressButton As System.Windows.Forms.Button
    Friend WithEvents JumpToCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LargeFontCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents lbld As System.Windows.Forms.Label
    Friend WithEvents lble As System.Windows.Forms.Label
    Friend WithEvents BackupDaysTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SortCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents mnuUserList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserListsPanel As System.Windows.Forms.Panel
    Friend WithEvents UserListLocationButton As System.Windows.Forms.Button
    Friend WithEvents Caption1Label As System.Windows.Forms.Label
    Friend WithEvents UserListLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents vf As System.Windows.Forms.Label
    Friend WithEvents UserListsOpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents UserListBox As System.Windows.Forms.ListBox
    Friend WithEvents DeleteSelectedButton As System.Windows.Forms.Button
    Friend WithEvents OpenButton As System.Windows.Forms.Button
    Friend WithEvents DirectoryButton As System.Windows.Forms.Button
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents btnLCK As System.Windows.Forms.Button
    Friend WithEvents btnKK As System.Windows.Forms.Button
    Friend WithEvents cbOwnBrowser As System.Windows.Forms.CheckBox
    Friend WithEvents EnableDnsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents WhitelistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhitelistPanel As System.Windows.Forms.Panel
    Friend WithEvents WhitelistSaveButton As System.Windows.Forms.Button
    Friend WithEvents WhitelistRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents WhitelistContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents WhitelistCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents wlPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents link As System.Windows.Forms.LinkLabel
    Friend WithEvents LayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents InfoPanelCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents UrlCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents IconsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ColorGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents cbCopy As System.Windows.Forms.CheckBox
    Friend WithEvents AutoMenuCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SearchMessageCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoBlockCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents WarnDisabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cbPrompt As System.Windows.Forms.CheckBox
    Friend WithEvents AutoSaveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DeUpdateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents cbHostsDE As System.Windows.Forms.CheckBox
    Friend WithEvents cbVPN As System.Windows.Forms.CheckBox
    Friend WithEvents Group2Box As System.Windows.Forms.GroupBox
    Friend WithEvents Group1Box As System.Windows.Forms.GroupBox
    Friend WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents DeUpdate2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HostsDe2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents XtButton As System.Windows.Forms.Button
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents HelpPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents KeysCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents tbAC As System.Windows.Forms.TextBox
    Friend WithEvents AcButton As System.Windows.Forms.Button
    Friend WithEvents BackOkButton As System.Windows.Forms.Button
End Class
