Public NotInheritable Class OptionsForm

    ''' <summary>
    ''' This is a parameterless delegate with no return value, so any Sub without arguments matches
    ''' it.
    ''' </summary>
    Delegate Sub ApplyHandler()

#Region "Variables"
    ''' <summary>
    ''' Instance initializers run in declaration order before the constructor body. These settings
    ''' are therefore read once per form, before InitializeComponent creates any control.
    ''' </summary>
    Public ReadOnly ConfigPath As String = u.amr(StringTable.eg(1203), StringTable.eg(20477), StringTable.eg(3801))
    ''' <summary>
    ''' Being Shared, this is computed once for the whole application on first use of the class.
    ''' String.Concat puts no separator between the startup path and the table entry.
    ''' </summary>
    Public Shared ReadOnly StartupFolder As String = String.Concat(Application.StartupPath, StringTable.eg(23154))
    ''' <summary>
    ''' CInt throws InvalidCastException when the stored text is not a number, which aborts creating
    ''' the form. Fractional text is rounded to even, so 2.5 becomes 2.
    ''' </summary>
    Public ReadOnly ConfigVersion As Integer = CInt(u.amr(StringTable.eg(1203), StringTable.eg(20486), StringTable.eg(12800)))
    Private storedValue As String = u.amr(settingsFile, StringTable.eg(20527), StringTable.eg(510))
    Private installedFonts As Drawing.Text.InstalledFontCollection
    Private firstIndex As Integer = 0
    Private secondIndex As Integer = 0
    Private flagSet As Boolean = False
    Private ReadOnly settingsFile As String = StringTable.eg(1203)
    ''' <summary>
    ''' This is read once when the form is created. Later changes to the defaults are not seen by
    ''' this instance.
    ''' </summary>
    Private ReadOnly dialogColours As String = hostBrowser.cDialogDefaults.dColours()
    Private stepValue As Integer = 1
    Private stateSet As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent has to run first, because until then the control fields are Nothing and
    ''' AddHandler on them throws NullReferenceException. AddHandler does not check for duplicates,
    ''' so each extra AddHandler of the same event and method makes that method run once more per
    ''' event.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Load and FormClosing are attached before the form is shown, so Load's handler is in
        ' place when Show raises it. Every control handler is also attached in this constructor,
        ' so any Checked, Text or SelectedIndex value that Load assigns raises the matching change
        ' handler.
        AddHandler Me.FormClosing, AddressOf OptionsForm_FormClosing
        AddHandler Me.Load, AddressOf OptionsForm_Load
        AddHandler SelectButton.Click, AddressOf SelectButton_Click
        ' SelectionChangeCommitted is raised only by a user's choice, while SelectedIndexChanged
        ' is also raised when code sets SelectedIndex. A user's choice runs both handlers, but a
        ' change made in code runs only the second.
        AddHandler QccComboBox.SelectionChangeCommitted, AddressOf QccComboBox_SelectionChangeCommitted
        AddHandler QccComboBox.SelectedIndexChanged, AddressOf QccComboBox_SelectedIndexChanged
        ' Most controls pair a MouseHover handler of their own with the shared Control_MouseLeave.
        ' MouseHover fires only after the pointer has rested for the system hover time, not on
        ' entry.
        AddHandler DefaultButton.MouseHover, AddressOf DefaultButton_MouseHover
        AddHandler DefaultButton.Click, AddressOf DefaultButton_Click
        AddHandler DefaultButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler OkButton.Click, AddressOf OkButton_Click
        ' This is raised by every assignment that changes InfoLabel.Text, from any code.
        AddHandler InfoLabel.TextChanged, AddressOf InfoLabel_TextChanged
        AddHandler UpdateMsCheckBox.MouseHover, AddressOf UpdateMsCheckBox_MouseHover
        AddHandler UpdateMsCheckBox.CheckedChanged, AddressOf UpdateMsCheckBox_CheckedChanged
        AddHandler UpdateMsCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler UpdateMsCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler tbUpdateAddy.TextChanged, AddressOf tbUpdateAddy_TextChanged
        AddHandler ReminderCheckBox.MouseHover, AddressOf ReminderCheckBox_MouseHover
        AddHandler ReminderCheckBox.CheckedChanged, AddressOf ReminderCheckBox_CheckedChanged
        AddHandler ReminderCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler BackupStartupCheckBox.MouseHover, AddressOf BackupStartupCheckBox_MouseHover
        AddHandler BackupStartupCheckBox.CheckedChanged, AddressOf BackupStartupCheckBox_CheckedChanged
        AddHandler BackupOnSaveCheckBox.MouseHover, AddressOf BackupOnSaveCheckBox_MouseHover
        AddHandler BackupOnSaveCheckBox.CheckedChanged, AddressOf BackupOnSaveCheckBox_CheckedChanged
        AddHandler BackupOnSaveCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler BackupShowSavedCheckBox.MouseHover, AddressOf BackupShowSavedCheckBox_MouseHover
        AddHandler BackupShowSavedCheckBox.CheckedChanged, AddressOf BackupShowSavedCheckBox_CheckedChanged
        AddHandler BackupShowSavedCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler BackupReplaceCheckBox.MouseHover, AddressOf BackupReplaceCheckBox_MouseHover
        AddHandler BackupReplaceCheckBox.CheckedChanged, AddressOf BackupReplaceCheckBox_CheckedChanged
        AddHandler BackupReplaceCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler CcButton.MouseHover, AddressOf CcButton_MouseHover
        AddHandler CcButton.Click, AddressOf CcButton_Click
        AddHandler CcButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler FcButton.MouseHover, AddressOf FcButton_MouseHover
        AddHandler FcButton.Click, AddressOf FcButton_Click
        AddHandler FcButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler BcButton.MouseHover, AddressOf BcButton_MouseHover
        AddHandler BcButton.Click, AddressOf BcButton_Click
        AddHandler BcButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler ScButton.Click, AddressOf ScButton_Click
        AddHandler ScButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler ScButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler ScButton.MouseHover, AddressOf ScButton_MouseHover
        ' Clicking these labels runs the same handler as the matching button. Those handlers
        ' therefore receive a Label as sender and cannot assume it is a Button.
        AddHandler lblFC.Click, AddressOf FcButton_Click
        AddHandler CcLabel.Click, AddressOf CcButton_Click
        AddHandler BcLabel.Click, AddressOf BcButton_Click
        AddHandler Auto127CheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler Auto127CheckBox.MouseHover, AddressOf Auto127CheckBox_MouseHover
        AddHandler Auto127CheckBox.CheckedChanged, AddressOf Auto127CheckBox_CheckedChanged
        AddHandler cbAuto0.MouseLeave, AddressOf Control_MouseLeave
        AddHandler cbAuto0.MouseHover, AddressOf cbAuto0_MouseHover
        AddHandler cbAuto0.CheckedChanged, AddressOf cbAuto0_CheckedChanged
        AddHandler DnsCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler DnsCheckBox.MouseHover, AddressOf DnsCheckBox_MouseHover
        AddHandler DnsCheckBox.CheckedChanged, AddressOf DnsCheckBox_CheckedChanged
        AddHandler MaxCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler MaxCheckBox.MouseHover, AddressOf MaxCheckBox_MouseHover
        AddHandler MaxCheckBox.CheckedChanged, AddressOf MaxCheckBox_CheckedChanged
        AddHandler ZoomCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler ZoomCheckBox.MouseHover, AddressOf ZoomCheckBox_MouseHover
        AddHandler ZoomCheckBox.CheckedChanged, AddressOf ZoomCheckBox_CheckedChanged
        AddHandler ReadOnlyCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler ReadOnlyCheckBox.MouseHover, AddressOf ReadOnlyCheckBox_MouseHover
        AddHandler ReadOnlyCheckBox.CheckedChanged, AddressOf ReadOnlyCheckBox_CheckedChanged
        AddHandler OptionCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler OptionCheckBox.MouseHover, AddressOf OptionCheckBox_MouseHover
        ' MouseDown is raised before the click toggles Checked, so its handler sees the old state.
        ' CheckedChanged follows once the toggle has happened.
        AddHandler OptionCheckBox.MouseDown, AddressOf OptionCheckBox_MouseDown
        AddHandler OptionCheckBox.CheckedChanged, AddressOf OptionCheckBox_CheckedChanged
        AddHandler FontComboBox.MouseHover, AddressOf FontComboBox_MouseHover
        AddHandler FontComboBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler FontComboBox.SelectedIndexChanged, AddressOf FontComboBox_SelectedIndexChanged
        AddHandler BackupLocationButton.Click, AddressOf BackupLocationButton_Click
        AddHandler UpdateMenuItem.MouseEnter, AddressOf MenuItem_MouseEnter
        AddHandler UpdateMenuItem.Click, AddressOf UpdateMenuItem_Click
        AddHandler BackupSaveMenuItem.MouseEnter, AddressOf MenuItem_MouseEnter
        AddHandler BackupSaveMenuItem.Click, AddressOf BackupSaveMenuItem_Click
        AddHandler mnuDesign.MouseEnter, AddressOf MenuItem_MouseEnter
        AddHandler mnuDesign.Click, AddressOf mnuDesign_Click
        AddHandler InputMenuItem.MouseEnter, AddressOf MenuItem_MouseEnter
        AddHandler InputMenuItem.Click, AddressOf InputMenuItem_Click
        AddHandler MiscMenuItem.MouseEnter, AddressOf MenuItem_MouseEnter
        AddHandler MiscMenuItem.Click, AddressOf MiscMenuItem_Click
        ' One Panel_MouseMove serves every panel and the group box wired here. MouseMove fires
        ' only while the pointer is over the container itself, not while it is over one of its
        ' child controls.
        AddHandler MiscPanel.MouseMove, AddressOf Panel_MouseMove
        AddHandler InputPanel.MouseMove, AddressOf Panel_MouseMove
        AddHandler DesignPanel.MouseMove, AddressOf Panel_MouseMove
        AddHandler UpdatePanel.MouseMove, AddressOf Panel_MouseMove
        AddHandler FontSizeComboBox.SelectedIndexChanged, AddressOf FontSizeComboBox_SelectedIndexChanged
        AddHandler FontSizeComboBox.MouseHover, AddressOf FontSizeComboBox_MouseHover
        AddHandler FontSizeComboBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler SetAddressButton.Click, AddressOf SetAddressButton_Click
        AddHandler JumpToCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler JumpToCheckBox.MouseHover, AddressOf JumpToCheckBox_MouseHover
        AddHandler JumpToCheckBox.CheckedChanged, AddressOf JumpToCheckBox_CheckedChanged
        AddHandler LargeFontCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler LargeFontCheckBox.MouseHover, AddressOf LargeFontCheckBox_MouseHover
        AddHandler LargeFontCheckBox.CheckedChanged, AddressOf LargeFontCheckBox_CheckedChanged
        ' Typing raises TextChanged first and KeyUp after it. Setting Text in code, or pasting
        ' with the mouse, raises only TextChanged.
        AddHandler BackupDaysTextBox.TextChanged, AddressOf BackupDaysTextBox_TextChanged
        AddHandler BackupDaysTextBox.KeyUp, AddressOf BackupDaysTextBox_KeyUp
        AddHandler SortCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler SortCheckBox.MouseHover, AddressOf SortCheckBox_MouseHover
        AddHandler SortCheckBox.CheckedChanged, AddressOf SortCheckBox_CheckedChanged
        AddHandler mnuUserList.Click, AddressOf mnuUserList_Click
        AddHandler UserListsPanel.MouseMove, AddressOf Panel_MouseMove
        AddHandler UserListLocationButton.Click, AddressOf UserListLocationButton_Click
        AddHandler UserListBox.MouseHover, AddressOf UserListBox_MouseHover
        AddHandler UserListBox.MouseLeave, AddressOf Control_MouseLeave
        ' Double-clicking the list runs the Open button's handler, with the ListBox as sender.
        AddHandler UserListBox.DoubleClick, AddressOf OpenButton_Click
        AddHandler DeleteSelectedButton.MouseHover, AddressOf DeleteSelectedButton_MouseHover
        AddHandler DeleteSelectedButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler DeleteSelectedButton.Click, AddressOf DeleteSelectedButton_Click
        AddHandler OpenButton.MouseHover, AddressOf OpenButton_MouseHover
        AddHandler OpenButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler OpenButton.Click, AddressOf OpenButton_Click
        AddHandler DirectoryButton.Click, AddressOf DirectoryButton_Click
        AddHandler ImportButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler ImportButton.Click, AddressOf ImportButton_Click
        AddHandler btnLCK.Click, AddressOf btnLCK_Click
        AddHandler btnLCK.MouseLeave, AddressOf Control_MouseLeave
        AddHandler btnLCK.MouseHover, AddressOf btnLCK_MouseHover
        AddHandler btnKK.Click, AddressOf btnKK_Click
        AddHandler btnKK.MouseLeave, AddressOf Control_MouseLeave
        AddHandler btnKK.MouseHover, AddressOf btnKK_MouseHover
        AddHandler cbOwnBrowser.CheckedChanged, AddressOf cbOwnBrowser_CheckedChanged
        AddHandler cbOwnBrowser.MouseHover, AddressOf cbOwnBrowser_MouseHover
        AddHandler cbOwnBrowser.MouseLeave, AddressOf Control_MouseLeave
        AddHandler EnableDnsCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler EnableDnsCheckBox.CheckedChanged, AddressOf EnableDnsCheckBox_CheckedChanged
        AddHandler EnableDnsCheckBox.MouseHover, AddressOf EnableDnsCheckBox_MouseHover
        AddHandler WhitelistMenuItem.Click, AddressOf WhitelistMenuItem_Click
        AddHandler WhitelistPanel.MouseMove, AddressOf Panel_MouseMove
        AddHandler WhitelistSaveButton.Click, AddressOf WhitelistSaveButton_Click
        ' TextBox_MouseUp serves both this RichTextBox and tbAC, which is a TextBox. The only type
        ' the two senders share is TextBoxBase.
        AddHandler WhitelistRichTextBox.MouseUp, AddressOf TextBox_MouseUp
        AddHandler WhitelistRichTextBox.MouseHover, AddressOf WhitelistRichTextBox_MouseHover
        AddHandler WhitelistRichTextBox.KeyUp, AddressOf WhitelistRichTextBox_KeyUp
        AddHandler WhitelistCopyMenuItem.Click, AddressOf WhitelistCopyMenuItem_Click
        AddHandler wlPaste.Click, AddressOf wlPaste_Click
        AddHandler link.LinkClicked, AddressOf link_LinkClicked
        AddHandler InfoPanelCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler InfoPanelCheckBox.MouseHover, AddressOf InfoPanelCheckBox_MouseHover
        AddHandler InfoPanelCheckBox.CheckedChanged, AddressOf InfoPanelCheckBox_CheckedChanged
        AddHandler UrlCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler UrlCheckBox.MouseHover, AddressOf UrlCheckBox_MouseHover
        AddHandler UrlCheckBox.CheckedChanged, AddressOf UrlCheckBox_CheckedChanged
        AddHandler IconsCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler IconsCheckBox.MouseHover, AddressOf IconsCheckBox_MouseHover
        AddHandler IconsCheckBox.CheckedChanged, AddressOf IconsCheckBox_CheckedChanged
        AddHandler ColorGroupBox.MouseMove, AddressOf Panel_MouseMove
        AddHandler cbCopy.MouseLeave, AddressOf Control_MouseLeave
        AddHandler cbCopy.MouseHover, AddressOf cbCopy_MouseHover
        AddHandler cbCopy.CheckedChanged, AddressOf cbCopy_CheckedChanged
        AddHandler AutoMenuCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler AutoMenuCheckBox.MouseHover, AddressOf AutoMenuCheckBox_MouseHover
        AddHandler AutoMenuCheckBox.CheckedChanged, AddressOf AutoMenuCheckBox_CheckedChanged
        AddHandler SearchMessageCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler SearchMessageCheckBox.MouseHover, AddressOf SearchMessageCheckBox_MouseHover
        AddHandler SearchMessageCheckBox.CheckedChanged, AddressOf SearchMessageCheckBox_CheckedChanged
        AddHandler AutoBlockCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler AutoBlockCheckBox.MouseHover, AddressOf AutoBlockCheckBox_MouseHover
        AddHandler AutoBlockCheckBox.CheckedChanged, AddressOf AutoBlockCheckBox_CheckedChanged
        AddHandler WarnDisabledCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler WarnDisabledCheckBox.MouseHover, AddressOf WarnDisabledCheckBox_MouseHover
        AddHandler WarnDisabledCheckBox.CheckedChanged, AddressOf WarnDisabledCheckBox_CheckedChanged
        AddHandler cbPrompt.MouseLeave, AddressOf Control_MouseLeave
        AddHandler cbPrompt.MouseHover, AddressOf cbPrompt_MouseHover
        AddHandler cbPrompt.CheckedChanged, AddressOf cbPrompt_CheckedChanged
        AddHandler AutoSaveCheckBox.MouseHover, AddressOf AutoSaveCheckBox_MouseHover
        AddHandler AutoSaveCheckBox.CheckedChanged, AddressOf AutoSaveCheckBox_CheckedChanged
        AddHandler AutoSaveCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler DeUpdateCheckBox.MouseHover, AddressOf DeUpdateCheckBox_MouseHover
        AddHandler DeUpdateCheckBox.CheckedChanged, AddressOf DeUpdateCheckBox_CheckedChanged
        AddHandler cbHostsDE.MouseHover, AddressOf cbHostsDE_MouseHover
        AddHandler cbHostsDE.CheckedChanged, AddressOf cbHostsDE_CheckedChanged
        AddHandler cbVPN.MouseLeave, AddressOf Control_MouseLeave
        AddHandler cbVPN.MouseHover, AddressOf cbVPN_MouseHover
        AddHandler cbVPN.CheckedChanged, AddressOf cbVPN_CheckedChanged
        ' The second pair of check boxes reuses the hover handlers of the first pair but keeps
        ' separate CheckedChanged handlers.
        AddHandler DeUpdate2CheckBox.MouseHover, AddressOf DeUpdateCheckBox_MouseHover
        AddHandler DeUpdate2CheckBox.CheckedChanged, AddressOf DeUpdate2CheckBox_CheckedChanged
        AddHandler HostsDe2CheckBox.MouseHover, AddressOf cbHostsDE_MouseHover
        AddHandler HostsDe2CheckBox.CheckedChanged, AddressOf HostsDe2CheckBox_CheckedChanged
        AddHandler CsCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler CsCheckBox.MouseHover, AddressOf CsCheckBox_MouseHover
        AddHandler CsCheckBox.CheckedChanged, AddressOf CsCheckBox_CheckedChanged
        AddHandler XtButton.MouseHover, AddressOf XtButton_MouseHover
        AddHandler XtButton.Click, AddressOf XtButton_Click
        AddHandler XtButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler ExportMenuItem.Click, AddressOf ExportMenuItem_Click
        AddHandler ImportMenu.Click, AddressOf ImportMenu_Click
        ' MouseEnter fires as soon as the pointer enters. The MouseHover used elsewhere waits for
        ' the hover delay.
        AddHandler HelpPictureBox.MouseEnter, AddressOf HelpPictureBox_MouseEnter
        AddHandler HelpPictureBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler HelpPictureBox.Click, AddressOf HelpPictureBox_Click
        AddHandler KeysCheckBox.MouseLeave, AddressOf Control_MouseLeave
        AddHandler KeysCheckBox.MouseHover, AddressOf KeysCheckBox_MouseHover
        AddHandler KeysCheckBox.CheckedChanged, AddressOf KeysCheckBox_CheckedChanged
        ' KeyDown runs before the key's character reaches the text, so its handler can still
        ' suppress the key through e.Handled or e.SuppressKeyPress.
        AddHandler tbAC.KeyDown, AddressOf tbAC_KeyDown
        AddHandler tbAC.MouseUp, AddressOf TextBox_MouseUp
        AddHandler AcButton.Click, AddressOf AcButton_Click
        AddHandler AcButton.MouseHover, AddressOf AcButton_MouseHover
        AddHandler AcButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler BackOkButton.Click, AddressOf BackOkButton_Click
    End Sub

End Class
