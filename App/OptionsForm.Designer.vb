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

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim T = DockStyle.Top
        cdBck = New ColorDialog()
        fbd1 = New FolderBrowserDialog()
        UserListsOpenDialog = New OpenFileDialog()
        WhitelistContextMenu = New ContextMenuStrip(components)
        WhitelistCopyMenuItem = New ToolStripMenuItem("Copy")
        wlPaste = New ToolStripMenuItem("Paste")
        LayoutPanel = New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4}
        OptionsMenuStrip = New MenuStrip()
        UpdateMenuItem = New ToolStripMenuItem("Update")
        BackupSaveMenuItem = New ToolStripMenuItem("Backup")
        mnuDesign = New ToolStripMenuItem("Design")
        InputMenuItem = New ToolStripMenuItem("Input")
        MiscMenuItem = New ToolStripMenuItem("Misc")
        mnuUserList = New ToolStripMenuItem("User lists")
        WhitelistMenuItem = New ToolStripMenuItem("Whitelist")
        MainToolStrip = New ToolStrip()
        SplitButton = New ToolStripSplitButton("Settings file")
        ExportMenuItem = New ToolStripMenuItem("Export")
        ImportMenu = New ToolStripMenuItem("Import")
        CaptionLabel = New Label With {.AutoSize = True, .Font = New Font(Font, FontStyle.Bold)}
        MainPanel = New Panel With {.Dock = DockStyle.Fill}
        InfoLabel = New Label With {.Dock = DockStyle.Fill}
        TipLabel = New Label With {.Text = "Rest the pointer on an option to see its help.", .Dock = DockStyle.Fill}
        HelpPictureBox = New PictureBox With {.Image = SystemIcons.Question.ToBitmap(), .SizeMode = PictureBoxSizeMode.Zoom, .Size = New Size(20, 20)}
        link = New LinkLabel With {.Text = "Update address", .AutoSize = True, .Anchor = AnchorStyles.Left}
        LanguageLabel = New Label With {.AutoSize = True, .Anchor = AnchorStyles.Left}
        SelectButton = New Button With {.Text = "Select..."}
        DefaultButton = New Button With {.Text = "Default"}
        OkButton = New Button With {.Text = "OK"}

        UpdatePanel = New Panel()
        Group1Box = New GroupBox With {.Text = "Updates", .Dock = T, .Height = 120}
        UpdateMsCheckBox = New CheckBox With {.Text = "Check for updates at start", .Dock = T}
        ReminderCheckBox = New CheckBox With {.Text = "Remind me to check for updates", .Dock = T}
        DeUpdateCheckBox = New CheckBox With {.Text = "Check for updates of the DE list", .Dock = T}
        cbHostsDE = New CheckBox With {.Text = "Use the DE hosts list", .Dock = T}
        Group2Box = New GroupBox With {.Text = "DE list", .Dock = T, .Height = 72}
        DeUpdate2CheckBox = New CheckBox With {.Text = "Check for updates of the DE list", .Dock = T}
        HostsDe2CheckBox = New CheckBox With {.Text = "Use the DE hosts list", .Dock = T}
        Group3Box = New GroupBox With {.Text = "Network", .Dock = T, .Height = 48}
        cbVPN = New CheckBox With {.Text = "I connect through a VPN", .Dock = T}
        ServerLabel = New Label With {.Text = "Update address:", .Dock = T}
        tbUpdateAddy = New TextBox With {.Dock = T}
        SetAddressButton = New Button With {.Text = "Set", .Dock = T, .Enabled = False}
        SavedAddressButton = New Button With {.Text = "Saved address", .Dock = T}

        BackupPanel = New Panel()
        BackupStartupCheckBox = New CheckBox With {.Text = "Back up the hosts file at start", .Dock = T}
        BackupOnSaveCheckBox = New CheckBox With {.Text = "Back up the hosts file on saving", .Dock = T}
        BackupShowSavedCheckBox = New CheckBox With {.Text = "Tell me when a backup is saved", .Dock = T}
        BackupReplaceCheckBox = New CheckBox With {.Text = "Replace older backups", .Dock = T}
        Label1 = New Label With {.Text = "Backup folder:", .Dock = T}
        BackupLocationTextBox = New TextBox With {.Dock = T}
        BackupLocationButton = New Button With {.Text = "...", .Dock = T}
        KeepLabel = New Label With {.Text = "Keep backups for", .Dock = T}
        BackupDaysTextBox = New TextBox With {.Dock = T}
        DaysLabel = New Label With {.Text = "days", .Dock = T}
        BackOkButton = New Button With {.Text = "OK", .Dock = T, .Enabled = False}

        DesignPanel = New Panel()
        ColorGroupBox = New GroupBox With {.Text = "Colours", .Dock = T, .Height = 136}
        CcButton = New Button With {.Text = "Comment colour", .Bounds = New Rectangle(8, 20, 140, 23)}
        CcLabel = New Label With {.BorderStyle = BorderStyle.FixedSingle, .Bounds = New Rectangle(156, 24, 40, 16)}
        FcButton = New Button With {.Text = "Font colour", .Bounds = New Rectangle(8, 48, 140, 23)}
        lblFC = New Label With {.BorderStyle = BorderStyle.FixedSingle, .Bounds = New Rectangle(156, 52, 40, 16)}
        BcButton = New Button With {.Text = "Background colour", .Bounds = New Rectangle(8, 76, 140, 23)}
        BcLabel = New Label With {.BorderStyle = BorderStyle.FixedSingle, .Bounds = New Rectangle(156, 80, 40, 16)}
        ScButton = New Button With {.Text = "Standard colours", .Bounds = New Rectangle(8, 104, 140, 23)}
        CommentColorComboBox = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(156, 105)}
        CommentColorComboBox.Items.AddRange({"Green", "Blue", "Red", "Gray", "Purple", "Orange"})
        Label3 = New Label With {.Text = "Preview:", .Dock = T}
        PreviewRichTextBox = New RichTextBox With {.Dock = T, .Height = 60}
        Label4 = New Label With {.Text = "Font:", .Dock = T}
        FontComboBox = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = T}
        FontSizeComboBox = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = T}
        FontSizeComboBox.Items.AddRange({"8", "9", "10", "11", "12", "14", "16"})
        LargeFontCheckBox = New CheckBox With {.Text = "Use a large font", .Dock = T}
        IconsCheckBox = New CheckBox With {.Text = "Show icons", .Dock = T}
        InfoPanelCheckBox = New CheckBox With {.Text = "Show the info panel", .Dock = T}
        UrlCheckBox = New CheckBox With {.Text = "Highlight web addresses", .Dock = T}

        InputPanel = New Panel()
        Auto127CheckBox = New CheckBox With {.Text = "New entries use 127.0.0.1", .Dock = T}
        cbAuto0 = New CheckBox With {.Text = "New entries use 0.0.0.0", .Dock = T}
        DnsCheckBox = New CheckBox With {.Text = "Look up the address of new entries", .Dock = T}
        JumpToCheckBox = New CheckBox With {.Text = "Jump to a new entry", .Dock = T}
        SortCheckBox = New CheckBox With {.Text = "Keep the entries sorted", .Dock = T}
        cbCopy = New CheckBox With {.Text = "Copy new entries to the clipboard", .Dock = T}
        AutoMenuCheckBox = New CheckBox With {.Text = "Open the menu automatically", .Dock = T}
        SearchMessageCheckBox = New CheckBox With {.Text = "Tell me when a search finds nothing", .Dock = T}
        AutoBlockCheckBox = New CheckBox With {.Text = "Block new entries automatically", .Dock = T}
        KeysCheckBox = New CheckBox With {.Text = "Use shortcut keys", .Dock = T}
        CsCheckBox = New CheckBox With {.Text = "Match case when searching", .Dock = T}
        WarnDisabledCheckBox = New CheckBox With {.Text = "Warn about disabled entries", .Dock = T}
        cbPrompt = New CheckBox With {.Text = "Ask before changing entries", .Dock = T}
        AutoSaveCheckBox = New CheckBox With {.Text = "Save changes automatically", .Dock = T}

        MiscPanel = New Panel()
        MaxCheckBox = New CheckBox With {.Text = "Start maximized", .Dock = T}
        ZoomCheckBox = New CheckBox With {.Text = "Allow zooming the editor", .Dock = T}
        ReadOnlyCheckBox = New CheckBox With {.Text = "Open the hosts file read-only", .Dock = T}
        EnableDnsCheckBox = New CheckBox With {.Text = "Enable address look-ups", .Dock = T}
        cbOwnBrowser = New CheckBox With {.Text = "Open links in the program's own browser", .Dock = T}
        OptionCheckBox = New CheckBox With {.Text = "Extra option", .Dock = T}
        btnLCK = New Button With {.Text = "Lock file", .Dock = T}
        btnKK = New Button With {.Text = "Copy keys", .Dock = T}

        UserListsPanel = New Panel()
        Caption1Label = New Label With {.Text = "Folder of your host lists:", .Dock = T}
        UserListLocationTextBox = New TextBox With {.Dock = T}
        UserListLocationButton = New Button With {.Text = "...", .Dock = T}
        ListsLabel = New Label With {.Text = "Lists:", .Dock = T}
        UserListBox = New ListBox With {.Dock = DockStyle.Fill}
        OpenButton = New Button With {.Text = "Open", .Dock = DockStyle.Bottom}
        DeleteSelectedButton = New Button With {.Text = "Delete", .Dock = DockStyle.Bottom}
        DirectoryButton = New Button With {.Text = "Open folder", .Dock = DockStyle.Bottom}
        ImportButton = New Button With {.Text = "Import...", .Dock = DockStyle.Bottom}

        WhitelistPanel = New Panel()
        WhitelistRichTextBox = New RichTextBox With {.Dock = DockStyle.Fill}
        WhitelistHostTextBox = New TextBox With {.Dock = DockStyle.Bottom}
        WhitelistAddButton = New Button With {.Text = "Add", .Dock = DockStyle.Bottom}
        WhitelistSaveButton = New Button With {.Text = "Save", .Dock = DockStyle.Bottom, .Enabled = False}

        WhitelistContextMenu.Items.AddRange({WhitelistCopyMenuItem, wlPaste})
        OptionsMenuStrip.Items.AddRange({UpdateMenuItem, BackupSaveMenuItem, mnuDesign, InputMenuItem, MiscMenuItem, mnuUserList, WhitelistMenuItem})
        SplitButton.DropDownItems.AddRange({ExportMenuItem, ImportMenu})
        MainToolStrip.Items.Add(SplitButton)
        Group1Box.Controls.AddRange({cbHostsDE, DeUpdateCheckBox, ReminderCheckBox, UpdateMsCheckBox})
        Group2Box.Controls.AddRange({HostsDe2CheckBox, DeUpdate2CheckBox})
        Group3Box.Controls.Add(cbVPN)
        UpdatePanel.Controls.AddRange({SavedAddressButton, SetAddressButton, tbUpdateAddy, ServerLabel, Group3Box, Group2Box, Group1Box})
        BackupPanel.Controls.AddRange({BackOkButton, DaysLabel, BackupDaysTextBox, KeepLabel, BackupLocationButton, BackupLocationTextBox, Label1,
            BackupReplaceCheckBox, BackupShowSavedCheckBox, BackupOnSaveCheckBox, BackupStartupCheckBox})
        ColorGroupBox.Controls.AddRange({CcButton, CcLabel, FcButton, lblFC, BcButton, BcLabel, ScButton, CommentColorComboBox})
        DesignPanel.Controls.AddRange({UrlCheckBox, InfoPanelCheckBox, IconsCheckBox, LargeFontCheckBox, FontSizeComboBox, FontComboBox, Label4,
            PreviewRichTextBox, Label3, ColorGroupBox})
        InputPanel.Controls.AddRange({AutoSaveCheckBox, cbPrompt, WarnDisabledCheckBox, CsCheckBox, KeysCheckBox, AutoBlockCheckBox,
            SearchMessageCheckBox, AutoMenuCheckBox, cbCopy, SortCheckBox, JumpToCheckBox, DnsCheckBox, cbAuto0, Auto127CheckBox})
        MiscPanel.Controls.AddRange({btnKK, btnLCK, OptionCheckBox, cbOwnBrowser, EnableDnsCheckBox, ReadOnlyCheckBox, ZoomCheckBox, MaxCheckBox})
        UserListsPanel.Controls.AddRange({UserListBox, OpenButton, DeleteSelectedButton, DirectoryButton, ImportButton,
            ListsLabel, UserListLocationButton, UserListLocationTextBox, Caption1Label})
        WhitelistPanel.Controls.AddRange({WhitelistRichTextBox, WhitelistHostTextBox, WhitelistAddButton, WhitelistSaveButton})
        MainPanel.Controls.AddRange({UpdatePanel, BackupPanel, DesignPanel, InputPanel, MiscPanel, UserListsPanel, WhitelistPanel})
        For Each p As Control In MainPanel.Controls
            p.Dock = DockStyle.Fill
            p.Visible = False
        Next
        InfoLabel.Controls.Add(TipLabel)
        LayoutPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        LayoutPanel.RowStyles.Add(New RowStyle())
        LayoutPanel.RowStyles.Add(New RowStyle())
        LayoutPanel.RowStyles.Add(New RowStyle())
        LayoutPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        LayoutPanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 36))
        LayoutPanel.Controls.AddRange({OptionsMenuStrip, MainToolStrip, CaptionLabel, MainPanel, InfoLabel, HelpPictureBox, link,
            LanguageLabel, SelectButton, DefaultButton, OkButton})
        For Each c As Control In {OptionsMenuStrip, MainToolStrip, CaptionLabel, MainPanel}
            LayoutPanel.SetColumnSpan(c, 4)
        Next
        LayoutPanel.SetColumnSpan(InfoLabel, 2)
        Controls.Add(LayoutPanel)
        MainMenuStrip = OptionsMenuStrip
        ClientSize = New Size(620, 540)
        Text = "Options"
    End Sub

    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents SelectButton As System.Windows.Forms.Button
    Friend WithEvents CommentColorComboBox As System.Windows.Forms.ComboBox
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
    Friend WithEvents OptionsMenuStrip As System.Windows.Forms.MenuStrip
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
    Friend WithEvents KeepLabel As System.Windows.Forms.Label
    Friend WithEvents DaysLabel As System.Windows.Forms.Label
    Friend WithEvents BackupDaysTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SortCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents mnuUserList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserListsPanel As System.Windows.Forms.Panel
    Friend WithEvents UserListLocationButton As System.Windows.Forms.Button
    Friend WithEvents Caption1Label As System.Windows.Forms.Label
    Friend WithEvents UserListLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListsLabel As System.Windows.Forms.Label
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
    Friend WithEvents Group3Box As System.Windows.Forms.GroupBox
    Friend WithEvents DeUpdate2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HostsDe2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SavedAddressButton As System.Windows.Forms.Button
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents HelpPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents KeysCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents WhitelistHostTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WhitelistAddButton As System.Windows.Forms.Button
    Friend WithEvents BackOkButton As System.Windows.Forms.Button
End Class
