<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GamePathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeutschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowTransparencyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowPatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowFilesystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowReadmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.ButtonQuit = New System.Windows.Forms.Button
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ButtonGame = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.ButtonDown = New System.Windows.Forms.Button
        Me.ButtonUp = New System.Windows.Forms.Button
        Me.ButtonSelect = New System.Windows.Forms.Button
        Me.ButtonDeselect = New System.Windows.Forms.Button
        Me.ButtonRefresh = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.LabelGamePathData = New System.Windows.Forms.Label
        Me.LabelGameVersion = New System.Windows.Forms.Label
        Me.LabelLastChangedData = New System.Windows.Forms.Label
        Me.LabelGameVersionData = New System.Windows.Forms.Label
        Me.LabelLastChanged = New System.Windows.Forms.Label
        Me.LabelGamePath = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.LabelCountTotalBfsFilesData = New System.Windows.Forms.Label
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.LabelCountTotalBfsFiles = New System.Windows.Forms.Label
        Me.LabelCountSelectedBfsFiles = New System.Windows.Forms.Label
        Me.LabelCountSelectedBfsFilesData = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.ShowFilesToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(392, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GamePathToolStripMenuItem, Me.LanguageToolStripMenuItem, Me.WindowTransparencyToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Image = My.Resources.Resources.wrench
        Me.SettingsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'GamePathToolStripMenuItem
        '
        Me.GamePathToolStripMenuItem.Image = My.Resources.Resources.folder_explore
        Me.GamePathToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GamePathToolStripMenuItem.Name = "GamePathToolStripMenuItem"
        Me.GamePathToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.GamePathToolStripMenuItem.Text = "FlatOut Directory"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.DeutschToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.LanguageToolStripMenuItem.Text = "Language"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Image = My.Resources.Resources.us
        Me.EnglishToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'DeutschToolStripMenuItem
        '
        Me.DeutschToolStripMenuItem.Enabled = False
        Me.DeutschToolStripMenuItem.Image = My.Resources.Resources.de
        Me.DeutschToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DeutschToolStripMenuItem.Name = "DeutschToolStripMenuItem"
        Me.DeutschToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.DeutschToolStripMenuItem.Text = "Deutsch"
        '
        'WindowTransparencyToolStripMenuItem
        '
        Me.WindowTransparencyToolStripMenuItem.Enabled = False
        Me.WindowTransparencyToolStripMenuItem.Name = "WindowTransparencyToolStripMenuItem"
        Me.WindowTransparencyToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.WindowTransparencyToolStripMenuItem.Text = "Window transparency"
        '
        'ShowFilesToolStripMenuItem
        '
        Me.ShowFilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowPatchToolStripMenuItem, Me.ShowFilesystemToolStripMenuItem, Me.ShowReadmeToolStripMenuItem})
        Me.ShowFilesToolStripMenuItem.Image = My.Resources.Resources.folder
        Me.ShowFilesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShowFilesToolStripMenuItem.Name = "ShowFilesToolStripMenuItem"
        Me.ShowFilesToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.ShowFilesToolStripMenuItem.Text = "Show Files"
        '
        'ShowPatchToolStripMenuItem
        '
        Me.ShowPatchToolStripMenuItem.Enabled = False
        Me.ShowPatchToolStripMenuItem.Image = My.Resources.Resources.application_edit
        Me.ShowPatchToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShowPatchToolStripMenuItem.Name = "ShowPatchToolStripMenuItem"
        Me.ShowPatchToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ShowPatchToolStripMenuItem.Text = "patch"
        '
        'ShowFilesystemToolStripMenuItem
        '
        Me.ShowFilesystemToolStripMenuItem.Enabled = False
        Me.ShowFilesystemToolStripMenuItem.Image = My.Resources.Resources.application_edit
        Me.ShowFilesystemToolStripMenuItem.Name = "ShowFilesystemToolStripMenuItem"
        Me.ShowFilesystemToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ShowFilesystemToolStripMenuItem.Text = "filesystem"
        '
        'ShowReadmeToolStripMenuItem
        '
        Me.ShowReadmeToolStripMenuItem.Image = My.Resources.Resources.help
        Me.ShowReadmeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShowReadmeToolStripMenuItem.Name = "ShowReadmeToolStripMenuItem"
        Me.ShowReadmeToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ShowReadmeToolStripMenuItem.Text = "ReadMe.txt"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Image = My.Resources.Resources.world_link
        Me.CheckForUpdateToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(119, 20)
        Me.CheckForUpdateToolStripMenuItem.Text = "&Check for Update"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.help
        Me.AboutToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.AboutToolStripMenuItem.Text = "A&bout"
        '
        'ButtonOk
        '
        Me.ButtonOk.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOk.AutoSize = True
        Me.ButtonOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonOk.Enabled = False
        Me.ButtonOk.Image = My.Resources.Resources.cog
        Me.ButtonOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonOk.Location = New System.Drawing.Point(3, 3)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(124, 26)
        Me.ButtonOk.TabIndex = 4
        Me.ButtonOk.Text = "&Apply"
        Me.ButtonOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ButtonQuit
        '
        Me.ButtonQuit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonQuit.AutoSize = True
        Me.ButtonQuit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonQuit.Image = My.Resources.Resources.cross
        Me.ButtonQuit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonQuit.Location = New System.Drawing.Point(263, 3)
        Me.ButtonQuit.Name = "ButtonQuit"
        Me.ButtonQuit.Size = New System.Drawing.Size(126, 26)
        Me.ButtonQuit.TabIndex = 6
        Me.ButtonQuit.Text = "&Quit"
        Me.ButtonQuit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonQuit.UseVisualStyleBackColor = True
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 496)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(392, 22)
        Me.StatusStrip.TabIndex = 0
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ButtonGame
        '
        Me.ButtonGame.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonGame.AutoSize = True
        Me.ButtonGame.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonGame.Enabled = False
        Me.ButtonGame.Image = My.Resources.Resources.controller
        Me.ButtonGame.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonGame.Location = New System.Drawing.Point(133, 3)
        Me.ButtonGame.Name = "ButtonGame"
        Me.ButtonGame.Size = New System.Drawing.Size(124, 26)
        Me.ButtonGame.TabIndex = 5
        Me.ButtonGame.Text = "&Start Game"
        Me.ButtonGame.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonGame.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(392, 472)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33332!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonOk, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonGame, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonQuit, 2, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 440)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(392, 32)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 362)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mod Files"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.CheckedListBox1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(380, 343)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(3, 3)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(267, 334)
        Me.CheckedListBox1.TabIndex = 2
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.ButtonDown, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.ButtonUp, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.ButtonSelect, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.ButtonDeselect, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.ButtonRefresh, 0, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanel6, 0, 8)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(273, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 9
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(107, 337)
        Me.TableLayoutPanel5.TabIndex = 3
        '
        'ButtonDown
        '
        Me.ButtonDown.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonDown.Enabled = False
        Me.ButtonDown.Image = My.Resources.Resources.arrow_down
        Me.ButtonDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDown.Location = New System.Drawing.Point(3, 49)
        Me.ButtonDown.Name = "ButtonDown"
        Me.ButtonDown.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonDown.Size = New System.Drawing.Size(101, 40)
        Me.ButtonDown.TabIndex = 3
        Me.ButtonDown.Text = "Move &down"
        Me.ButtonDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonDown.UseVisualStyleBackColor = True
        '
        'ButtonUp
        '
        Me.ButtonUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonUp.Enabled = False
        Me.ButtonUp.Image = My.Resources.Resources.arrow_up
        Me.ButtonUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUp.Location = New System.Drawing.Point(3, 3)
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonUp.Size = New System.Drawing.Size(101, 40)
        Me.ButtonUp.TabIndex = 2
        Me.ButtonUp.Text = "Move &up"
        Me.ButtonUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'ButtonSelect
        '
        Me.ButtonSelect.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonSelect.Enabled = False
        Me.ButtonSelect.Image = My.Resources.Resources.cog_add
        Me.ButtonSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSelect.Location = New System.Drawing.Point(3, 115)
        Me.ButtonSelect.Name = "ButtonSelect"
        Me.ButtonSelect.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonSelect.Size = New System.Drawing.Size(101, 40)
        Me.ButtonSelect.TabIndex = 4
        Me.ButtonSelect.Text = "Select all"
        Me.ButtonSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonSelect.UseVisualStyleBackColor = True
        '
        'ButtonDeselect
        '
        Me.ButtonDeselect.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonDeselect.Enabled = False
        Me.ButtonDeselect.Image = My.Resources.Resources.cog_delete
        Me.ButtonDeselect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDeselect.Location = New System.Drawing.Point(3, 161)
        Me.ButtonDeselect.Name = "ButtonDeselect"
        Me.ButtonDeselect.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonDeselect.Size = New System.Drawing.Size(101, 40)
        Me.ButtonDeselect.TabIndex = 5
        Me.ButtonDeselect.Text = "Deselect all"
        Me.ButtonDeselect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDeselect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonDeselect.UseVisualStyleBackColor = True
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonRefresh.Enabled = False
        Me.ButtonRefresh.Image = My.Resources.Resources.arrow_refresh
        Me.ButtonRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonRefresh.Location = New System.Drawing.Point(3, 227)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ButtonRefresh.Size = New System.Drawing.Size(101, 40)
        Me.ButtonRefresh.TabIndex = 6
        Me.ButtonRefresh.Text = "Refresh"
        Me.ButtonRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonRefresh.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(386, 66)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Game Info's"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.24207!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 71.75793!))
        Me.TableLayoutPanel2.Controls.Add(Me.LabelGamePathData, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelGameVersion, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelLastChangedData, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelGameVersionData, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelLastChanged, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelGamePath, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(380, 47)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'LabelGamePathData
        '
        Me.LabelGamePathData.AutoSize = True
        Me.LabelGamePathData.Location = New System.Drawing.Point(107, 0)
        Me.LabelGamePathData.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelGamePathData.Name = "LabelGamePathData"
        Me.LabelGamePathData.Size = New System.Drawing.Size(10, 13)
        Me.LabelGamePathData.TabIndex = 0
        Me.LabelGamePathData.Text = "-"
        '
        'LabelGameVersion
        '
        Me.LabelGameVersion.AutoSize = True
        Me.LabelGameVersion.Location = New System.Drawing.Point(0, 13)
        Me.LabelGameVersion.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelGameVersion.Name = "LabelGameVersion"
        Me.LabelGameVersion.Size = New System.Drawing.Size(82, 13)
        Me.LabelGameVersion.TabIndex = 0
        Me.LabelGameVersion.Text = "FlatOut Version:"
        '
        'LabelLastChangedData
        '
        Me.LabelLastChangedData.AutoSize = True
        Me.LabelLastChangedData.Location = New System.Drawing.Point(107, 26)
        Me.LabelLastChangedData.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelLastChangedData.Name = "LabelLastChangedData"
        Me.LabelLastChangedData.Size = New System.Drawing.Size(10, 13)
        Me.LabelLastChangedData.TabIndex = 0
        Me.LabelLastChangedData.Text = "-"
        '
        'LabelGameVersionData
        '
        Me.LabelGameVersionData.AutoSize = True
        Me.LabelGameVersionData.Location = New System.Drawing.Point(107, 13)
        Me.LabelGameVersionData.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelGameVersionData.Name = "LabelGameVersionData"
        Me.LabelGameVersionData.Size = New System.Drawing.Size(10, 13)
        Me.LabelGameVersionData.TabIndex = 0
        Me.LabelGameVersionData.Text = "-"
        '
        'LabelLastChanged
        '
        Me.LabelLastChanged.AutoSize = True
        Me.LabelLastChanged.Location = New System.Drawing.Point(0, 26)
        Me.LabelLastChanged.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelLastChanged.Name = "LabelLastChanged"
        Me.LabelLastChanged.Size = New System.Drawing.Size(76, 13)
        Me.LabelLastChanged.TabIndex = 0
        Me.LabelLastChanged.Text = "Last Changed:"
        '
        'LabelGamePath
        '
        Me.LabelGamePath.AutoSize = True
        Me.LabelGamePath.Location = New System.Drawing.Point(0, 0)
        Me.LabelGamePath.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelGamePath.Name = "LabelGamePath"
        Me.LabelGamePath.Size = New System.Drawing.Size(89, 13)
        Me.LabelGamePath.TabIndex = 0
        Me.LabelGamePath.Text = "FlatOut Directory:"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select your FlatOut 2 Directory"
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'LabelCountTotalBfsFilesData
        '
        Me.LabelCountTotalBfsFilesData.AutoSize = True
        Me.LabelCountTotalBfsFilesData.Location = New System.Drawing.Point(72, 0)
        Me.LabelCountTotalBfsFilesData.Name = "LabelCountTotalBfsFilesData"
        Me.LabelCountTotalBfsFilesData.Size = New System.Drawing.Size(10, 13)
        Me.LabelCountTotalBfsFilesData.TabIndex = 7
        Me.LabelCountTotalBfsFilesData.Text = "-"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 69.30693!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.69307!))
        Me.TableLayoutPanel6.Controls.Add(Me.LabelCountSelectedBfsFiles, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelCountSelectedBfsFilesData, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelCountTotalBfsFiles, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelCountTotalBfsFilesData, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 293)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(101, 41)
        Me.TableLayoutPanel6.TabIndex = 8
        '
        'LabelCountTotalBfsFiles
        '
        Me.LabelCountTotalBfsFiles.AutoSize = True
        Me.LabelCountTotalBfsFiles.Location = New System.Drawing.Point(3, 0)
        Me.LabelCountTotalBfsFiles.Name = "LabelCountTotalBfsFiles"
        Me.LabelCountTotalBfsFiles.Size = New System.Drawing.Size(34, 13)
        Me.LabelCountTotalBfsFiles.TabIndex = 8
        Me.LabelCountTotalBfsFiles.Text = "Total:"
        '
        'LabelCountSelectedBfsFiles
        '
        Me.LabelCountSelectedBfsFiles.AutoSize = True
        Me.LabelCountSelectedBfsFiles.Location = New System.Drawing.Point(3, 21)
        Me.LabelCountSelectedBfsFiles.Name = "LabelCountSelectedBfsFiles"
        Me.LabelCountSelectedBfsFiles.Size = New System.Drawing.Size(52, 13)
        Me.LabelCountSelectedBfsFiles.TabIndex = 9
        Me.LabelCountSelectedBfsFiles.Text = "Selected:"
        Me.LabelCountSelectedBfsFiles.Visible = False
        '
        'LabelCountSelectedBfsFilesData
        '
        Me.LabelCountSelectedBfsFilesData.AutoSize = True
        Me.LabelCountSelectedBfsFilesData.Location = New System.Drawing.Point(72, 21)
        Me.LabelCountSelectedBfsFilesData.Name = "LabelCountSelectedBfsFilesData"
        Me.LabelCountSelectedBfsFilesData.Size = New System.Drawing.Size(10, 13)
        Me.LabelCountSelectedBfsFilesData.TabIndex = 10
        Me.LabelCountSelectedBfsFilesData.Text = "-"
        Me.LabelCountSelectedBfsFilesData.Visible = False
        '
        'Form1
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.ButtonQuit
        Me.ClientSize = New System.Drawing.Size(392, 518)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(400, 2000)
        Me.MinimumSize = New System.Drawing.Size(400, 552)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonQuit As System.Windows.Forms.Button
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonGame As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonUp As System.Windows.Forms.Button
    Friend WithEvents ButtonDown As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GamePathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeutschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ButtonSelect As System.Windows.Forms.Button
    Friend WithEvents ButtonDeselect As System.Windows.Forms.Button
    Friend WithEvents ButtonRefresh As System.Windows.Forms.Button
    Friend WithEvents ShowFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowPatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowFilesystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowReadmeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelGamePathData As System.Windows.Forms.Label
    Friend WithEvents LabelGameVersion As System.Windows.Forms.Label
    Friend WithEvents LabelLastChangedData As System.Windows.Forms.Label
    Friend WithEvents LabelGameVersionData As System.Windows.Forms.Label
    Friend WithEvents LabelLastChanged As System.Windows.Forms.Label
    Friend WithEvents LabelGamePath As System.Windows.Forms.Label
    Friend WithEvents WindowTransparencyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelCountTotalBfsFilesData As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelCountTotalBfsFiles As System.Windows.Forms.Label
    Friend WithEvents LabelCountSelectedBfsFiles As System.Windows.Forms.Label
    Friend WithEvents LabelCountSelectedBfsFilesData As System.Windows.Forms.Label

End Class
