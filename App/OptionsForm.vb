''' <summary>
''' Presents the program's options as seven pages, each a Panel picked from a matching menu item,
''' and writes check boxes, colours and fonts straight to one key-value settings file as they
''' change. The constructor wires each control. Load fills the font list and reads the whitelist,
''' then LoadOptions pushes stored values into the controls, whose change handlers write them back
''' through Save. Menus(), Panels() and panelHelp line up by index, so ShowPanel, the menu hover
''' text and the help box each find their entry by position. Hovering a control puts a hint in
''' InfoLabel, and leaving it clears the hint so that TipLabel reappears. User host lists, the
''' whitelist and the hosts-file lock work on files and on the owning hostBrowser form.
''' </summary>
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
    Public ReadOnly ConfigPath As String = KeyValueFile.Read(settingsFile, StringTable.eg(20477), StringTable.eg(3801))
    ''' <summary>
    ''' Being Shared, this is computed once for the whole application on first use of the class.
    ''' String.Concat puts no separator between the startup path and the table entry.
    ''' </summary>
    Public Shared ReadOnly StartupFolder As String = String.Concat(Application.StartupPath, StringTable.eg(23154))
    ''' <summary>
    ''' CInt throws InvalidCastException when the stored text is not a number, which aborts creating
    ''' the form. Fractional text is rounded to even, so 2.5 becomes 2.
    ''' </summary>
    Public ReadOnly ConfigVersion As Integer = CInt(KeyValueFile.Read(settingsFile, StringTable.eg(20486), StringTable.eg(12800)))
    Private storedValue As String = KeyValueFile.Read(settingsFile, StringTable.eg(20527), StringTable.eg(510))
    ''' <summary>
    ''' Filled in Load; its Families supply the names in FontComboBox, so it must exist before
    ''' LoadOptions selects a stored font.
    ''' </summary>
    Private installedFonts As Drawing.Text.InstalledFontCollection
    Private firstIndex As Integer = 0
    Private secondIndex As Integer = 0
    Private flagSet As Boolean = False
    ''' <summary>
    ''' The instance initializers above read this Shared field even though it is declared below
    ''' them. That works because all Shared initializers finish before the first instance is built.
    ''' Setting, Save, export, import, reset and the clipboard copy all use this one file.
    ''' </summary>
    Private Shared ReadOnly settingsFile As String = StringTable.eg(1203)
    ''' <summary>
    ''' This is read once when the form is created. Later changes to the defaults are not seen by
    ''' this instance.
    ''' </summary>
    Private ReadOnly dialogColours As String = hostBrowser.cDialogDefaults.dColours()
    Private stepValue As Integer = 1
    ''' <summary>
    ''' Set by OptionCheckBox_MouseDown to the Checked value from before the click toggles it.
    ''' </summary>
    Private stateSet As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent has to run first, because until then the control fields are Nothing and
    ''' AddHandler on them throws NullReferenceException.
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
        AddHandler CommentColorComboBox.SelectionChangeCommitted, AddressOf CommentColorComboBox_SelectionChangeCommitted
        AddHandler CommentColorComboBox.SelectedIndexChanged, AddressOf CommentColorComboBox_SelectedIndexChanged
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
        ' Load's assignment to tbUpdateAddy.Text runs this handler too, so SetAddressButton starts
        ' out reflecting whether the box differs from the stored address.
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
        ' Only the first five menu items get a MouseEnter hint. mnuUserList and WhitelistMenuItem
        ' further down are wired for Click alone.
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
        ' TextBox_MouseUp serves both this RichTextBox and WhitelistHostTextBox, which is a TextBox.
        ' The only type the two senders share is TextBoxBase.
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
        AddHandler SavedAddressButton.MouseHover, AddressOf SavedAddressButton_MouseHover
        AddHandler SavedAddressButton.Click, AddressOf SavedAddressButton_Click
        AddHandler SavedAddressButton.MouseLeave, AddressOf Control_MouseLeave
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
        AddHandler WhitelistHostTextBox.KeyDown, AddressOf WhitelistHostTextBox_KeyDown
        AddHandler WhitelistHostTextBox.MouseUp, AddressOf TextBox_MouseUp
        AddHandler WhitelistAddButton.Click, AddressOf WhitelistAddButton_Click
        AddHandler WhitelistAddButton.MouseHover, AddressOf WhitelistAddButton_MouseHover
        AddHandler WhitelistAddButton.MouseLeave, AddressOf Control_MouseLeave
        AddHandler BackOkButton.Click, AddressOf BackOkButton_Click
    End Sub

    ''' <summary>
    ''' Lines up by index with Menus() and Panels(), so entry n describes menu item n and panel n.
    ''' All three hold seven items in the same order, and adding or moving a page means changing all
    ''' three together.
    ''' </summary>
    Private ReadOnly panelHelp As String() = {
        "Update: update checks and the update address.",
        "Backup: when, where and how long backups are kept.",
        "Design: colours, font and what is shown.",
        "Input: how new entries are added.",
        "Misc: window, DNS and browser; lock the hosts file.",
        "User lists: your own host lists for the editor.",
        "Whitelist: hosts never blocked, one a line."}

    ''' <summary>
    ''' Reads key from settingsFile and passes def to KeyValueFile.Read as its fallback argument.
    ''' </summary>
    Private Function Setting(ByVal key As String, ByVal def As String) As String
        Return KeyValueFile.Read(settingsFile, key, def)
    End Function

    ''' <summary>
    ''' Each write goes to the file at once. This form buffers no change, so only the whitelist has
    ''' anything pending at close.
    ''' </summary>
    Private Sub Save(ByVal key As String, ByVal value As String)
        KeyValueFile.Write(settingsFile, key, value)
    End Sub

    ''' <summary>
    ''' box is late-bound, so any object with Name and Checked works. The key is the control's Name,
    ''' which LoadOptions has set to the property name it reads under. The Boolean becomes the text
    ''' True or False, which CBool in LoadOptions reads back.
    ''' </summary>
    Private Sub SaveCheck(ByVal box As Object)
        Save(box.Name, box.Checked)
    End Sub

    ''' <summary>
    ''' Builds a new array on each call. Its order must match Panels() and panelHelp.
    ''' </summary>
    Private Function Menus() As ToolStripMenuItem()
        Return {UpdateMenuItem, BackupSaveMenuItem, mnuDesign, InputMenuItem, MiscMenuItem, mnuUserList, WhitelistMenuItem}
    End Function

    ''' <summary>
    ''' Same order as Menus(): index n here is the page for menu item n.
    ''' </summary>
    Private Function Panels() As Panel()
        Return {UpdatePanel, BackupPanel, DesignPanel, InputPanel, MiscPanel, UserListsPanel, WhitelistPanel}
    End Function

    ''' <summary>
    ''' Finds item's position in Menus() and shows the panel at that position. Example:
    ''' BackupSaveMenuItem is at index 1, so BackupPanel is shown. An item that is not in Menus()
    ''' makes IndexOf return -1, and the indexing then throws, so only the seven page items may be
    ''' passed.
    ''' </summary>
    Private Sub ShowPanel(ByVal item As ToolStripMenuItem)
        Dim shown As Panel = Panels()(Array.IndexOf(Menus(), item))
        For Each panel As Panel In Panels()
            ' All seven panels are set on each call, so exactly one stays visible.
            ' HelpPictureBox_Click depends on that to find the current page.
            panel.Visible = panel Is shown
        Next
        ' The caption also becomes the title of the help message box.
        CaptionLabel.Text = item.Text
    End Sub

    ''' <summary>
    ''' Font names are loaded before LoadOptions so that selecting the stored font name can match an
    ''' item. The Update page is shown last, once all values are in place.
    ''' </summary>
    Private Sub OptionsForm_Load(ByVal sender As Object, ByVal e As EventArgs)
        installedFonts = New Drawing.Text.InstalledFontCollection()
        FontComboBox.Items.AddRange(installedFonts.Families.Select(Function(family) family.Name).ToArray())
        ' The file named whitelist is looked up in the current working directory, not in
        ' StartupFolder. Setting Text in code raises no KeyUp, so this load does not enable
        ' WhitelistSaveButton.
        If File.Exists("whitelist") Then WhitelistRichTextBox.Text = File.ReadAllText("whitelist")
        LoadOptions()
        ShowPanel(UpdateMenuItem)
    End Sub

    Private Sub LoadOptions()
        ' Visits each non-public instance property of type CheckBox. A check box reachable only
        ' through a plain field is skipped. This loop ties each box to its settings key, so no
        ' per-box loading code is needed.
        For Each field As Reflection.PropertyInfo In GetType(OptionsForm).GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If field.PropertyType Is GetType(CheckBox) Then
                Dim box As CheckBox = field.GetValue(Me)
                ' Renaming the control to its property name makes SaveCheck's key equal the key
                ' read on the next line.
                box.Name = field.Name
                ' CBool accepts True or False in any letter case, and numeric text where nonzero
                ' means True; other text throws InvalidCastException. When the value changes,
                ' CheckedChanged fires and SaveCheck writes it straight back, so a box that was
                ' checked before a reset writes False.
                box.Checked = CBool(Setting(field.Name, "False"))
            End If
        Next
        ' These Text assignments raise TextChanged, which re-evaluates SetAddressButton and
        ' BackOkButton. Nothing is saved by them.
        tbUpdateAddy.Text = Setting("Address", "")
        BackupLocationTextBox.Text = Setting("Backups", "")
        BackupDaysTextBox.Text = Setting("Days", "7")
        ' When the selection changes, these two assignments run the size and font change handlers,
        ' which save the value again and refresh the preview. The size is set before the colours
        ' because SetColour also calls ShowPreview, which reads it.
        FontSizeComboBox.SelectedItem = Setting("Size", "10")
        ' The form's own font name is the fallback when no font is stored.
        FontComboBox.SelectedItem = Setting("Font", Font.Name)
        ' dialogColours must split into at least three comma-separated parts: part 0 is the
        ' comment colour, 1 the text colour and 2 the background. With fewer parts the indexing
        ' below throws IndexOutOfRangeException.
        Dim standard As String() = dialogColours.Split(","c)
        ' A stored colour wins over the standard one. SetColour also saves the value, so after
        ' these three calls each colour key is present in the file.
        SetColour(CcLabel, "Comment", Setting("Comment", standard(0)))
        SetColour(lblFC, "Fore", Setting("Fore", standard(1)))
        SetColour(BcLabel, "Back", Setting("Back", standard(2)))
        FillUserList()
        ' The language name is not kept in settingsFile. The setting read here names another
        ' key-value file, and Language is read from that one, with English as the fallback.
        LanguageLabel.Text = KeyValueFile.Read(Setting(StringTable.eg(1504), Nothing), "Language", "English")
    End Sub

    Private Sub OptionsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        ' The Save button's Enabled state serves as the unsaved-changes flag for the whitelist, so
        ' closing by any route writes pending edits first.
        If WhitelistSaveButton.Enabled Then WhitelistSaveButton_Click(sender, e)
    End Sub

    Private Sub SelectButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Using disposes the dialog after ShowDialog returns. The dialog's result is not examined,
        ' so the label is refreshed whether or not anything changed.
        Using dialog As New LanguageDialog()
            dialog.ShowDialog(Me)
        End Using
        LanguageLabel.Text = KeyValueFile.Read(Setting(StringTable.eg(1504), Nothing), "Language", "English")
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Close raises FormClosing, so leaving through this button still writes an unsaved
        ' whitelist.
        Close()
    End Sub

    Private Sub DefaultButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' File.Delete does not throw when the file is already missing. LoadOptions then reloads
        ' the controls, and its change handlers and SetColour write values into a new settings
        ' file.
        File.Delete(settingsFile)
        LoadOptions()
    End Sub

    Private Sub ExportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The copy keeps the settings file's name inside the chosen folder and overwrites a file
        ' of that name there.
        If fbd1.ShowDialog(Me) = DialogResult.OK Then File.Copy(settingsFile, Path.Combine(fbd1.SelectedPath, settingsFile), True)
    End Sub

    Private Sub ImportMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The chosen file replaces the settings file wholesale. LoadOptions also runs after
        ' Cancel, and in that case it simply reapplies the current values.
        If UserListsOpenDialog.ShowDialog(Me) = DialogResult.OK Then File.Copy(UserListsOpenDialog.FileName, settingsFile, True)
        LoadOptions()
    End Sub

    Private Sub UpdateMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Each page menu item calls ShowPanel(sender), so sender must be the clicked
        ' ToolStripMenuItem.
        ShowPanel(sender)
    End Sub

    Private Sub BackupSaveMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel(sender)
    End Sub

    Private Sub mnuDesign_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel(sender)
        ' Opening the Design page also redraws the preview, so it reflects the current font and
        ' colours.
        ShowPreview()
    End Sub

    Private Sub InputMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel(sender)
    End Sub

    Private Sub MiscMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel(sender)
    End Sub

    Private Sub mnuUserList_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel(sender)
    End Sub

    Private Sub WhitelistMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel(sender)
    End Sub

    Private Sub MenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' Uses the same index rule as ShowPanel: the hovered item's position in Menus() picks its
        ' panelHelp line.
        InfoLabel.Text = panelHelp(Array.IndexOf(Menus(), sender))
    End Sub

    Private Sub HelpPictureBox_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Shows the panelHelp line at the index of the first visible panel, which after ShowPanel
        ' is the only one. The caption set by ShowPanel becomes the box title.
        MessageBox.Show(Me, panelHelp(Array.FindIndex(Panels(), Function(panel) panel.Visible)), CaptionLabel.Text)
    End Sub

    Private Sub Control_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' Shared by most controls. Clearing InfoLabel makes InfoLabel_TextChanged show TipLabel
        ' again.
        InfoLabel.Text = ""
    End Sub

    Private Sub Panel_MouseMove(ByVal sender As Object, ByVal e As EventArgs)
        ' Moving over bare panel space clears any hint, since the pointer is no longer on a hinted
        ' control.
        InfoLabel.Text = ""
    End Sub

    Private Sub InfoLabel_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Only one of hint and tip is shown at a time: TipLabel is visible only while InfoLabel is
        ' empty.
        TipLabel.Visible = InfoLabel.Text = ""
    End Sub

    Private Sub link_LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Opens the stored address, not the text box content, so an unsaved edit in tbUpdateAddy
        ' has no effect here. Process.Start hands the text to the shell.
        Process.Start(Setting("Address", ""))
    End Sub

    Private Sub tbUpdateAddy_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Enabled only when the box holds something new. Example: with x stored, typing y enables
        ' the button, while typing x again or clearing the box disables it.
        SetAddressButton.Enabled = tbUpdateAddy.Text <> "" AndAlso tbUpdateAddy.Text <> Setting("Address", "")
    End Sub

    Private Sub SetAddressButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Disabling right after saving matches what tbUpdateAddy_TextChanged would now compute,
        ' since the box equals the stored value.
        Save("Address", tbUpdateAddy.Text)
        SetAddressButton.Enabled = False
    End Sub

    Private Sub SavedAddressButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Assigning Text raises tbUpdateAddy_TextChanged, which disables SetAddressButton because
        ' the box now equals the stored value.
        tbUpdateAddy.Text = Setting("Address", "")
    End Sub

    Private Sub BackupLocationButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only fills the text box. The location is saved together with the day count by
        ' BackOkButton_Click.
        If fbd1.ShowDialog(Me) = DialogResult.OK Then BackupLocationTextBox.Text = fbd1.SelectedPath
    End Sub

    Private Sub BackupDaysTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' A day count must be non-empty and made only of digits. Example: 14 enables BackOkButton,
        ' while 1a or an empty box disables it. Char.IsDigit also accepts non-ASCII decimal
        ' digits.
        BackOkButton.Enabled = BackupDaysTextBox.Text <> "" AndAlso BackupDaysTextBox.Text.All(Function(c) Char.IsDigit(c))
    End Sub

    Private Sub BackupDaysTextBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' PerformClick does nothing while BackOkButton is disabled, so Enter saves only a valid
        ' day count.
        If e.KeyCode = Keys.Enter Then BackOkButton.PerformClick()
    End Sub

    Private Sub BackOkButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Location and day count are always saved together, even when only one of them changed.
        Save("Backups", BackupLocationTextBox.Text)
        Save("Days", BackupDaysTextBox.Text)
    End Sub

    Private Sub SetColour(ByVal swatch As Label, ByVal key As String, ByVal colour As String)
        ' colour is HTML-style text. FromHtml reads both #RRGGBB values and colour names, so it
        ' can load what PickColour stores as well as a name saved from CommentColorComboBox.
        swatch.BackColor = ColorTranslator.FromHtml(colour)
        ' Saving here means each caller stores the colour, including LoadOptions and
        ' ScButton_Click.
        Save(key, colour)
        ShowPreview()
    End Sub

    Private Sub PickColour(ByVal swatch As Label, ByVal key As String)
        ' The dialog opens on the swatch's current colour. Cancel leaves both the swatch and the
        ' file untouched.
        cdBck.Color = swatch.BackColor
        ' ToHtml turns the picked colour into text that FromHtml in SetColour and LoadOptions can
        ' read back.
        If cdBck.ShowDialog(Me) = DialogResult.OK Then SetColour(swatch, key, ColorTranslator.ToHtml(cdBck.Color))
    End Sub

    Private Sub ShowPreview()
        With PreviewRichTextBox
            ' The font name comes from FontComboBox's text and the size from FontSizeComboBox's
            ' selected item, converted with CSng. A size must be selected, because no selection
            ' converts to 0 and New Font rejects a size of 0.
            .Font = New Font(FontComboBox.Text, CSng(FontSizeComboBox.SelectedItem))
            ' The swatch labels' BackColor values are the only source for the preview colours.
            .ForeColor = lblFC.BackColor
            .BackColor = BcLabel.BackColor
            .Text = "# Comment" & vbLf & "127.0.0.1 localhost"
            ' "# Comment" is nine characters, so Select(0, 9) covers exactly the first line,
            ' without its line feed, and only that part takes the comment colour.
            .Select(0, 9)
            .SelectionColor = CcLabel.BackColor
        End With
    End Sub

    Private Sub CcButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The Comment key here is the same key that LoadOptions, ScButton_Click and
        ' CommentColorComboBox use.
        PickColour(CcLabel, "Comment")
    End Sub

    Private Sub FcButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        PickColour(lblFC, "Fore")
    End Sub

    Private Sub BcButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        PickColour(BcLabel, "Back")
    End Sub

    Private Sub ScButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Restores the three parts of dialogColours in the same order as LoadOptions. Each
        ' SetColour call saves and redraws the preview, so this runs three times.
        Dim standard As String() = dialogColours.Split(","c)
        SetColour(CcLabel, "Comment", standard(0))
        SetColour(lblFC, "Fore", standard(1))
        SetColour(BcLabel, "Back", standard(2))
    End Sub

    Private Sub CommentColorComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs only for a user's choice. It stores the colour name under the same key that
        ' SetColour fills with HTML text.
        Save("Comment", CommentColorComboBox.SelectedItem)
    End Sub

    Private Sub CommentColorComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs for code and user changes alike. It repaints the swatch and preview from the item's
        ' colour name but saves nothing.
        CcLabel.BackColor = Color.FromName(CommentColorComboBox.SelectedItem)
        ShowPreview()
    End Sub

    Private Sub FontComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Also fires when LoadOptions selects the stored font, which saves the same value again.
        Save("Font", FontComboBox.SelectedItem)
        ShowPreview()
    End Sub

    Private Sub FontSizeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Save("Size", FontSizeComboBox.SelectedItem)
        ShowPreview()
    End Sub

    Private Sub Auto127CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Checking one of Auto127CheckBox and cbAuto0 unchecks the other, and both may be
        ' unchecked. Trace: with cbAuto0 checked, checking Auto127CheckBox saves True, then sets
        ' cbAuto0 to False. cbAuto0's handler then saves False and stops, because its own box is
        ' now unchecked.
        SaveCheck(sender)
        If Auto127CheckBox.Checked Then cbAuto0.Checked = False
    End Sub

    Private Sub cbAuto0_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
        ' Mirror of Auto127CheckBox_CheckedChanged, with the roles of the two boxes swapped.
        If cbAuto0.Checked Then Auto127CheckBox.Checked = False
    End Sub

    Private Sub OptionCheckBox_MouseDown(ByVal sender As Object, ByVal e As EventArgs)
        ' MouseDown comes before the toggle, so this captures the Checked state as it was before
        ' the click.
        stateSet = OptionCheckBox.Checked
    End Sub

    Private Sub btnLCK_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Owner must be the hostBrowser form; DirectCast throws InvalidCastException for any other
        ' owner type.
        Dim hosts As String = DirectCast(Owner, hostBrowser).HostsFile
        ' Or adds ReadOnly while keeping all the other attributes the file already has.
        File.SetAttributes(hosts, File.GetAttributes(hosts) Or FileAttributes.ReadOnly)
    End Sub

    Private Sub btnKK_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Copies the raw text of the settings file, and does nothing if the file does not exist.
        If File.Exists(settingsFile) Then Clipboard.SetText(File.ReadAllText(settingsFile))
    End Sub

    Private Sub FillUserList()
        ' The folder is saved under Lists. When no value is saved, StartupFolder is the fallback.
        UserListLocationTextBox.Text = Setting("Lists", StartupFolder)
        UserListBox.Items.Clear()
        ' Lists only file names, not subfolders; SelectedList rebuilds the full path by joining a
        ' name with the folder text. A missing folder leaves the list empty.
        If Directory.Exists(UserListLocationTextBox.Text) Then UserListBox.Items.AddRange(Directory.GetFiles(UserListLocationTextBox.Text).Select(Function(file) Path.GetFileName(file)).ToArray())
    End Sub

    Private Function SelectedList() As String
        ' Callers check SelectedIndex first, since SelectedItem is Nothing when nothing is
        ' selected.
        Return Path.Combine(UserListLocationTextBox.Text, UserListBox.SelectedItem)
    End Function

    Private Sub AddLines(ByVal box As TextBoxBase, ByVal lines As String)
        ' Inserts a line feed only when the box has text that does not already end with one.
        ' Example: box a plus lines b and a line feed gives a, line feed, b, line feed; a second
        ' add then needs no separator.
        If box.TextLength > 0 AndAlso Not box.Text.EndsWith(vbLf) Then box.AppendText(vbLf)
        box.AppendText(lines)
    End Sub

    Private Sub UserListLocationButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only a confirmed folder is saved, but the list is refreshed either way.
        If fbd1.ShowDialog(Me) = DialogResult.OK Then Save("Lists", fbd1.SelectedPath)
        FillUserList()
    End Sub

    Private Sub OpenButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Also reached by double-clicking UserListBox. Appends the file's text to the owner's
        ' Editor, which must be usable as the TextBoxBase that AddLines takes.
        If UserListBox.SelectedIndex >= 0 Then AddLines(DirectCast(Owner, hostBrowser).Editor, File.ReadAllText(SelectedList()))
    End Sub

    Private Sub DeleteSelectedButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Removes the file from disk without asking. The refresh then drops it from the list.
        If UserListBox.SelectedIndex >= 0 Then File.Delete(SelectedList())
        FillUserList()
    End Sub

    Private Sub DirectoryButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Process.Start hands the folder path to the shell.
        Process.Start(UserListLocationTextBox.Text)
    End Sub

    Private Sub ImportButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The file keeps its name inside the lists folder, overwriting any list of that name.
        If UserListsOpenDialog.ShowDialog(Me) = DialogResult.OK Then File.Copy(UserListsOpenDialog.FileName, Path.Combine(UserListLocationTextBox.Text, Path.GetFileName(UserListsOpenDialog.FileName)), True)
        FillUserList()
    End Sub

    Private Sub WhitelistRichTextBox_KeyUp(ByVal sender As Object, ByVal e As EventArgs)
        ' Any key release, even an arrow key, marks the whitelist as changed.
        WhitelistSaveButton.Enabled = True
    End Sub

    Private Sub WhitelistSaveButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Writes to the relative path whitelist, the same one Load reads, so both depend on the
        ' current working directory.
        File.WriteAllText("whitelist", WhitelistRichTextBox.Text)
        WhitelistSaveButton.Enabled = False
    End Sub

    Private Sub TextBox_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Only a right-button release opens the menu.
        If e.Button <> MouseButtons.Right Then Return
        ' Tag remembers which box was clicked, so the Copy and Paste items act on that box.
        WhitelistContextMenu.Tag = sender
        WhitelistContextMenu.Show(sender, e.Location)
    End Sub

    Private Sub WhitelistCopyMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Late-bound call on the box stored in Tag. Both senders of TextBox_MouseUp get Copy and
        ' Paste from TextBoxBase.
        WhitelistContextMenu.Tag.Copy()
    End Sub

    Private Sub wlPaste_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A paste made through this menu raises no KeyUp, so by itself it does not enable
        ' WhitelistSaveButton.
        WhitelistContextMenu.Tag.Paste()
    End Sub

    Private Sub WhitelistAddButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' An empty host box adds nothing.
        If WhitelistHostTextBox.Text = "" Then Return
        ' The trailing line feed leaves the whitelist ending on a new line. The host box is not
        ' cleared afterwards.
        AddLines(WhitelistRichTextBox, WhitelistHostTextBox.Text & vbLf)
        ' Adding counts as an unsaved change, which FormClosing will write if it is not saved
        ' earlier.
        WhitelistSaveButton.Enabled = True
    End Sub

    Private Sub WhitelistHostTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' SuppressKeyPress also sets Handled, so the Enter key never reaches the text box. Other
        ' keys pass through unchanged.
        e.SuppressKeyPress = e.KeyCode = Keys.Enter
        ' Runs the add with the KeyEventArgs passed on as plain EventArgs.
        If e.SuppressKeyPress Then WhitelistAddButton_Click(sender, e)
    End Sub

    Private Sub UpdateMsCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' These CheckedChanged handlers only save their own box. The key comes from the Name that
        ' LoadOptions set.
        SaveCheck(sender)
    End Sub

    Private Sub ReminderCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub BackupStartupCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub BackupOnSaveCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub BackupShowSavedCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub BackupReplaceCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub DnsCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub MaxCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub ZoomCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub ReadOnlyCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub OptionCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub JumpToCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub LargeFontCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub SortCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub cbOwnBrowser_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub EnableDnsCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub InfoPanelCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub UrlCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub IconsCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub cbCopy_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub AutoMenuCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub SearchMessageCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub AutoBlockCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub WarnDisabledCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub cbPrompt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub AutoSaveCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub DeUpdateCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub cbHostsDE_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub cbVPN_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub DeUpdate2CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub HostsDe2CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub CsCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub KeysCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        SaveCheck(sender)
    End Sub

    Private Sub UpdateMsCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        ' Hover hints go to InfoLabel, and the shared MouseLeave handler clears them.
        InfoLabel.Text = "Look for updates at every start."
    End Sub

    Private Sub ReminderCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Remind me to update the hosts list."
    End Sub

    Private Sub DeUpdateCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        ' Also wired to DeUpdate2CheckBox, so both boxes show this hint.
        InfoLabel.Text = "Also update the DE list."
    End Sub

    Private Sub cbHostsDE_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        ' Also wired to HostsDe2CheckBox, so both boxes show this hint.
        InfoLabel.Text = "Use the DE hosts list."
    End Sub

    Private Sub cbVPN_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Tell the program you use a VPN."
    End Sub

    Private Sub SavedAddressButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Put the saved address back."
    End Sub

    Private Sub BackupStartupCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Back up the hosts file at start."
    End Sub

    Private Sub BackupOnSaveCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Back up the hosts file on each save."
    End Sub

    Private Sub BackupShowSavedCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Say when a backup was made."
    End Sub

    Private Sub BackupReplaceCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Replace the last backup."
    End Sub

    Private Sub CcButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Pick the comment colour."
    End Sub

    Private Sub FcButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Pick the text colour."
    End Sub

    Private Sub BcButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Pick the background colour."
    End Sub

    Private Sub ScButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Restore the standard colours."
    End Sub

    Private Sub FontComboBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "The editor's font."
    End Sub

    Private Sub FontSizeComboBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "The editor's font size."
    End Sub

    Private Sub LargeFontCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Use a large font."
    End Sub

    Private Sub IconsCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Show icons in menus."
    End Sub

    Private Sub InfoPanelCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Show the info panel."
    End Sub

    Private Sub UrlCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Show web addresses as links."
    End Sub

    Private Sub Auto127CheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "New entries get 127.0.0.1."
    End Sub

    Private Sub cbAuto0_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "New entries get 0.0.0.0."
    End Sub

    Private Sub DnsCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Look up a host when adding it."
    End Sub

    Private Sub JumpToCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Jump to a new entry."
    End Sub

    Private Sub SortCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Keep the entries sorted."
    End Sub

    Private Sub cbCopy_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Copy new entries to the clipboard."
    End Sub

    Private Sub AutoMenuCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Open the add menu by itself."
    End Sub

    Private Sub SearchMessageCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Say when a search finds nothing."
    End Sub

    Private Sub AutoBlockCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Block new entries at once."
    End Sub

    Private Sub KeysCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Use keyboard shortcuts."
    End Sub

    Private Sub CsCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Match case when searching."
    End Sub

    Private Sub WarnDisabledCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Warn about disabled entries."
    End Sub

    Private Sub cbPrompt_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Ask before entries are changed."
    End Sub

    Private Sub AutoSaveCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Save the hosts file by itself."
    End Sub

    Private Sub MaxCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Start maximized."
    End Sub

    Private Sub ZoomCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Allow zooming the editor."
    End Sub

    Private Sub ReadOnlyCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Open the hosts file read-only."
    End Sub

    Private Sub EnableDnsCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Allow DNS look-ups."
    End Sub

    Private Sub cbOwnBrowser_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Open links in the own browser."
    End Sub

    Private Sub OptionCheckBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Switch this option on or off."
    End Sub

    Private Sub btnLCK_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Make the hosts file read-only."
    End Sub

    Private Sub btnKK_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Copy all stored options."
    End Sub

    Private Sub UserListBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Double-click a list to add it."
    End Sub

    Private Sub OpenButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Add the list to the editor."
    End Sub

    Private Sub DeleteSelectedButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Delete the selected list."
    End Sub

    Private Sub WhitelistRichTextBox_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Hosts never blocked, one a line."
    End Sub

    Private Sub WhitelistAddButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Add the host to the whitelist."
    End Sub

    Private Sub DefaultButton_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
        InfoLabel.Text = "Set all options to their defaults."
    End Sub

    Private Sub HelpPictureBox_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs on MouseEnter, so the hint appears at once without waiting for the hover delay.
        InfoLabel.Text = "Click for help on this page."
    End Sub

End Class
