<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hostBrowser
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        MainMenu = New MenuStrip()
        FindMenuItem = New ToolStripMenuItem("Find")
        InfoMenuItem = New ToolStripMenuItem("Info")
        OptionsMenuItem = New ToolStripMenuItem("Options")
        Editor = New RichTextBox With {.Dock = DockStyle.Fill, .HideSelection = False}
        IpPanel = New Panel With {.Dock = DockStyle.Bottom, .Height = 130}
        IpRow = New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        HostTextBox = New TextBox With {.Width = 250}
        GetIpButton = New Button With {.Text = "Get IP"}
        AddButton = New Button With {.Text = "Add", .Visible = False}
        ResultBox = New RichTextBox With {.Dock = DockStyle.Fill, .ReadOnly = True}
        AddMenu = New ContextMenuStrip(components)
        AllowMenuItem = New ToolStripMenuItem("Allow")
        BlockMenuItem = New ToolStripMenuItem("Block")

        MainMenu.Items.AddRange({FindMenuItem, InfoMenuItem, OptionsMenuItem})
        AddMenu.Items.AddRange({AllowMenuItem, BlockMenuItem})
        IpRow.Controls.AddRange({HostTextBox, GetIpButton, AddButton})
        IpPanel.Controls.AddRange({ResultBox, IpRow})
        Controls.AddRange({Editor, IpPanel, MainMenu})
        MainMenuStrip = MainMenu
        ClientSize = New Size(700, 500)
        Text = "Hosts"
    End Sub

    Friend WithEvents MainMenu As MenuStrip
    Friend WithEvents FindMenuItem As ToolStripMenuItem
    Friend WithEvents InfoMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As ToolStripMenuItem
    Friend WithEvents Editor As RichTextBox
    Friend WithEvents IpPanel As Panel
    Friend WithEvents IpRow As FlowLayoutPanel
    Friend WithEvents HostTextBox As TextBox
    Friend WithEvents GetIpButton As Button
    Friend WithEvents AddButton As Button
    Friend WithEvents ResultBox As RichTextBox
    Friend WithEvents AddMenu As ContextMenuStrip
    Friend WithEvents AllowMenuItem As ToolStripMenuItem
    Friend WithEvents BlockMenuItem As ToolStripMenuItem
End Class
