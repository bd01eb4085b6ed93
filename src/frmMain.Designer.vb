<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tilr200MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlcMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitializationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerificationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadOnlyVerificationMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TagReadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogViewerMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ProfilesToolButton = New System.Windows.Forms.ToolStripButton()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.InitializationToolButton = New System.Windows.Forms.ToolStripButton()
        Me.VerificationToolButton = New System.Windows.Forms.ToolStripButton()
        Me.RoVerificationToolButton = New System.Windows.Forms.ToolStripButton()
        Me.TagReadToolButton = New System.Windows.Forms.ToolStripButton()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.LogViewerToolButton = New System.Windows.Forms.ToolStripButton()
        Me.ReportsToolButton = New System.Windows.Forms.ToolStripButton()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.SecondPictureBox = New System.Windows.Forms.PictureBox()
        Me.FirstPictureBox = New System.Windows.Forms.PictureBox()
        Me.UhfReaderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuStrip.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.SecondPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ActionMenuItem, Me.ViewMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MainMenuStrip.Name = "MenuStrip"
        Me.MainMenuStrip.Size = New System.Drawing.Size(864, 24)
        Me.MainMenuStrip.TabIndex = 2
        Me.MainMenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilesMenuItem, Me.SetupMenuItem, Me.Separator5, Me.ExitMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'ProfilesMenuItem
        '
        Me.ProfilesMenuItem.Name = "ProfilesToolStripMenuItem"
        Me.ProfilesMenuItem.ShortcutKeyDisplayString = ""
        Me.ProfilesMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control + System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ProfilesMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ProfilesMenuItem.Text = "Profiles"
        '
        'SetupMenuItem
        '
        Me.SetupMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tilr200MenuItem, Me.UhfReaderMenuItem, Me.PlcMenuItem})
        Me.SetupMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.SetupMenuItem.Text = "S&etup"
        '
        'Tilr200MenuItem
        '
        Me.Tilr200MenuItem.Name = "TILR200ReaderToolStripMenuItem"
        Me.Tilr200MenuItem.Size = New System.Drawing.Size(109, 22)
        Me.Tilr200MenuItem.Text = "&LR2000"
        '
        'PlcMenuItem
        '
        Me.PlcMenuItem.Name = "PLCToolStripMenuItem"
        Me.PlcMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.PlcMenuItem.Text = "&PLC"
        '
        'Separator5
        '
        Me.Separator5.Name = "ToolStripSeparator5"
        Me.Separator5.Size = New System.Drawing.Size(162, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ExitMenuItem.Text = "E&xit"
        '
        'ActionMenuItem
        '
        Me.ActionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InitializationMenuItem, Me.VerificationMenuItem, Me.ReadOnlyVerificationMenuItem, Me.TagReadMenuItem})
        Me.ActionMenuItem.Name = "ActionToolStripMenuItem"
        Me.ActionMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.ActionMenuItem.Text = "Actio&n"
        '
        'InitializationMenuItem
        '
        Me.InitializationMenuItem.Name = "InitializationToolStripMenuItem"
        Me.InitializationMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control + System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.InitializationMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.InitializationMenuItem.Text = "Initialization"
        '
        'VerificationMenuItem
        '
        Me.VerificationMenuItem.Name = "VerificationToolStripMenuItem"
        Me.VerificationMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control + System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.VerificationMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.VerificationMenuItem.Text = "R/W Verification"
        '
        'ReadOnlyVerificationMenuItem
        '
        Me.ReadOnlyVerificationMenuItem.Name = "ReadOnlyVerificationToolStripMenuItem"
        Me.ReadOnlyVerificationMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control + System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ReadOnlyVerificationMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ReadOnlyVerificationMenuItem.Text = "&Read-Only"
        '
        'TagReadMenuItem
        '
        Me.TagReadMenuItem.Name = "TagReadToolStripMenuItem"
        Me.TagReadMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control + System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TagReadMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.TagReadMenuItem.Text = "Tag Read"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "&View"
        '
        'ToolBarMenuItem
        '
        Me.ToolBarMenuItem.Checked = True
        Me.ToolBarMenuItem.CheckOnClick = True
        Me.ToolBarMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.ToolBarMenuItem.Text = "&Toolbar"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogViewerMenuItem, Me.ReportsMenuItem, Me.Separator3, Me.OptionsMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(46, 20)
        Me.ToolsMenu.Text = "&Tools"
        '
        'LogViewerMenuItem
        '
        Me.LogViewerMenuItem.Name = "LogViewerToolStripMenuItem"
        Me.LogViewerMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogViewerMenuItem.Text = "Log Viewer"
        '
        'ReportsMenuItem
        '
        Me.ReportsMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ReportsMenuItem.Text = "&Reports"
        '
        'Separator3
        '
        Me.Separator3.Name = "ToolStripMenuItem1"
        Me.Separator3.Size = New System.Drawing.Size(130, 6)
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.Enabled = False
        Me.OptionsMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.OptionsMenuItem.Text = "Options"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseAllMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'CloseAllMenuItem
        '
        Me.CloseAllMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.CloseAllMenuItem.Text = "C&lose All"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutMenuItem.Text = "&About"
        '
        'MainToolStrip
        '
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilesToolButton, Me.Separator1, Me.InitializationToolButton, Me.VerificationToolButton, Me.RoVerificationToolButton, Me.TagReadToolButton, Me.Separator2, Me.LogViewerToolButton, Me.ReportsToolButton})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.MainToolStrip.Name = "ToolStrip"
        Me.MainToolStrip.Size = New System.Drawing.Size(864, 47)
        Me.MainToolStrip.TabIndex = 3
        Me.MainToolStrip.Text = "ToolStrip"
        '
        'ProfilesToolButton
        '
        Me.ProfilesToolButton.Image = CType(resources.GetObject("ProfilesToolStripButton.Image"), System.Drawing.Image)
        Me.ProfilesToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ProfilesToolButton.Name = "ProfilesToolStripButton"
        Me.ProfilesToolButton.Size = New System.Drawing.Size(36, 44)
        Me.ProfilesToolButton.Text = "Profiles"
        '
        'Separator1
        '
        Me.Separator1.Name = "ToolStripSeparator1"
        Me.Separator1.Size = New System.Drawing.Size(6, 47)
        '
        'InitializationToolButton
        '
        Me.InitializationToolButton.Image = CType(resources.GetObject("InitializationToolStripButton.Image"), System.Drawing.Image)
        Me.InitializationToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InitializationToolButton.Name = "InitializationToolStripButton"
        Me.InitializationToolButton.Size = New System.Drawing.Size(36, 44)
        Me.InitializationToolButton.Text = "Initialization"
        '
        'VerificationToolButton
        '
        Me.VerificationToolButton.Image = CType(resources.GetObject("VerificationToolStripButton.Image"), System.Drawing.Image)
        Me.VerificationToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VerificationToolButton.Name = "VerificationToolStripButton"
        Me.VerificationToolButton.Size = New System.Drawing.Size(36, 44)
        Me.VerificationToolButton.Text = "R/W Verification"
        '
        'RoVerificationToolButton
        '
        Me.RoVerificationToolButton.Image = CType(resources.GetObject("ROVerificationToolStripButton.Image"), System.Drawing.Image)
        Me.RoVerificationToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RoVerificationToolButton.Name = "ROVerificationToolStripButton"
        Me.RoVerificationToolButton.Size = New System.Drawing.Size(36, 44)
        Me.RoVerificationToolButton.Text = "ReadOnly Verification"
        '
        'TagReadToolButton
        '
        Me.TagReadToolButton.Image = CType(resources.GetObject("TagReadToolStripButton.Image"), System.Drawing.Image)
        Me.TagReadToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TagReadToolButton.Name = "TagReadToolStripButton"
        Me.TagReadToolButton.Size = New System.Drawing.Size(36, 44)
        Me.TagReadToolButton.Text = "Tag Read"
        '
        'Separator2
        '
        Me.Separator2.Name = "ToolStripSeparator2"
        Me.Separator2.Size = New System.Drawing.Size(6, 47)
        '
        'LogViewerToolButton
        '
        Me.LogViewerToolButton.Image = CType(resources.GetObject("LogViewerToolStripButton.Image"), System.Drawing.Image)
        Me.LogViewerToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LogViewerToolButton.Name = "LogViewerToolStripButton"
        Me.LogViewerToolButton.Size = New System.Drawing.Size(36, 44)
        Me.LogViewerToolButton.Text = "Log Viewer"
        '
        'ReportsToolButton
        '
        Me.ReportsToolButton.Image = CType(resources.GetObject("ReportsToolStripButton.Image"), System.Drawing.Image)
        Me.ReportsToolButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReportsToolButton.Name = "ReportsToolStripButton"
        Me.ReportsToolButton.Size = New System.Drawing.Size(36, 44)
        Me.ReportsToolButton.Text = "View Reports"
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.MainPanel.Controls.Add(Me.SecondPictureBox)
        Me.MainPanel.Controls.Add(Me.FirstPictureBox)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 71)
        Me.MainPanel.Name = "Panel1"
        Me.MainPanel.Size = New System.Drawing.Size(864, 514)
        Me.MainPanel.TabIndex = 5
        '
        'SecondPictureBox
        '
        Me.SecondPictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondPictureBox.Image = Global.LabelInitializer.My.Resources.Resources.Logo
        Me.SecondPictureBox.Location = New System.Drawing.Point(0, -89)
        Me.SecondPictureBox.Name = "PictureBox2"
        Me.SecondPictureBox.Size = New System.Drawing.Size(864, 514)
        Me.SecondPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SecondPictureBox.TabIndex = 3
        Me.SecondPictureBox.TabStop = False
        '
        'FirstPictureBox
        '
        Me.FirstPictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstPictureBox.Image = Global.LabelInitializer.My.Resources.Resources.Logo
        Me.FirstPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.FirstPictureBox.Name = "PictureBox1"
        Me.FirstPictureBox.Size = New System.Drawing.Size(864, 514)
        Me.FirstPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.FirstPictureBox.TabIndex = 4
        Me.FirstPictureBox.TabStop = False
        '
        'UhfReaderMenuItem
        '
        Me.UhfReaderMenuItem.Name = "UHFReaderToolStripMenuItem"
        Me.UhfReaderMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.UhfReaderMenuItem.Text = "&6C/G"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(864, 585)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        MyBase.MainMenuStrip = Me.MainMenuStrip
        Me.MinimumSize = New System.Drawing.Size(880, 624)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Label Initializer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.SecondPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerificationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InitializationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfilesToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents VerificationToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InitializationToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RoVerificationToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TagReadToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReportsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FirstPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SecondPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents LogViewerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadOnlyVerificationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents TagReadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogViewerToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReportsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tilr200MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UhfReaderMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
