<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmdOptions = New System.Windows.Forms.Button
        Me.cmdTuning = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lstFavorites = New System.Windows.Forms.ListBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdNoBar = New System.Windows.Forms.Button
        Me.SStrip = New System.Windows.Forms.StatusStrip
        Me.tlChord = New System.Windows.Forms.ToolStripStatusLabel
        Me.tlNotes = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToCurrentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyImageToCliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.CopyCurrentToFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopySelectedToCurrentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.TuningPreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChordDefinitionEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsingIxneNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblCurrentTuning = New System.Windows.Forms.Label
        Me.picMuteX = New System.Windows.Forms.PictureBox
        Me.picFreeText = New System.Windows.Forms.PictureBox
        Me.picStS3 = New System.Windows.Forms.PictureBox
        Me.picStS2 = New System.Windows.Forms.PictureBox
        Me.picStS1 = New System.Windows.Forms.PictureBox
        Me.picStL3 = New System.Windows.Forms.PictureBox
        Me.picStL2 = New System.Windows.Forms.PictureBox
        Me.picStL1 = New System.Windows.Forms.PictureBox
        Me.picDS3 = New System.Windows.Forms.PictureBox
        Me.picDS2 = New System.Windows.Forms.PictureBox
        Me.picDS1 = New System.Windows.Forms.PictureBox
        Me.picDL3 = New System.Windows.Forms.PictureBox
        Me.picDL2 = New System.Windows.Forms.PictureBox
        Me.picDL1 = New System.Windows.Forms.PictureBox
        Me.picSS3 = New System.Windows.Forms.PictureBox
        Me.picSS2 = New System.Windows.Forms.PictureBox
        Me.picSS1 = New System.Windows.Forms.PictureBox
        Me.picSL3 = New System.Windows.Forms.PictureBox
        Me.picSL2 = New System.Windows.Forms.PictureBox
        Me.picSL1 = New System.Windows.Forms.PictureBox
        Me.picCS3 = New System.Windows.Forms.PictureBox
        Me.picCS2 = New System.Windows.Forms.PictureBox
        Me.picCS1 = New System.Windows.Forms.PictureBox
        Me.picCL3 = New System.Windows.Forms.PictureBox
        Me.picCL2 = New System.Windows.Forms.PictureBox
        Me.picCL1 = New System.Windows.Forms.PictureBox
        Me.cmdDecorate = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.cmdUp = New System.Windows.Forms.Button
        Me.picDelete = New System.Windows.Forms.PictureBox
        Me.picChart = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdColor = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.lblRootNote = New System.Windows.Forms.Label
        Me.cmdDrag = New System.Windows.Forms.Button
        Me.SStrip.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.picMuteX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFreeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOptions
        '
        Me.cmdOptions.Location = New System.Drawing.Point(10, 27)
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.Size = New System.Drawing.Size(61, 30)
        Me.cmdOptions.TabIndex = 8
        Me.cmdOptions.Text = "Options"
        Me.cmdOptions.UseVisualStyleBackColor = True
        '
        'cmdTuning
        '
        Me.cmdTuning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTuning.Location = New System.Drawing.Point(78, 27)
        Me.cmdTuning.Name = "cmdTuning"
        Me.cmdTuning.Size = New System.Drawing.Size(264, 30)
        Me.cmdTuning.TabIndex = 9
        Me.cmdTuning.Text = "Default Tuning: E A D G B E"
        Me.cmdTuning.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(10, 441)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(63, 38)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "Save..."
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'lstFavorites
        '
        Me.lstFavorites.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstFavorites.FormattingEnabled = True
        Me.lstFavorites.Location = New System.Drawing.Point(143, 386)
        Me.lstFavorites.Name = "lstFavorites"
        Me.lstFavorites.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFavorites.Size = New System.Drawing.Size(201, 95)
        Me.lstFavorites.TabIndex = 12
        '
        'cmdClear
        '
        Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClear.Location = New System.Drawing.Point(10, 343)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(63, 38)
        Me.cmdClear.TabIndex = 15
        Me.cmdClear.Text = "Clear ->"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdNoBar
        '
        Me.cmdNoBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNoBar.Location = New System.Drawing.Point(10, 299)
        Me.cmdNoBar.Name = "cmdNoBar"
        Me.cmdNoBar.Size = New System.Drawing.Size(63, 38)
        Me.cmdNoBar.TabIndex = 18
        Me.cmdNoBar.Text = "No Barre"
        Me.cmdNoBar.UseVisualStyleBackColor = True
        '
        'SStrip
        '
        Me.SStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlChord, Me.tlNotes})
        Me.SStrip.Location = New System.Drawing.Point(0, 484)
        Me.SStrip.Name = "SStrip"
        Me.SStrip.Size = New System.Drawing.Size(460, 22)
        Me.SStrip.TabIndex = 21
        Me.SStrip.Text = "StatusStrip1"
        '
        'tlChord
        '
        Me.tlChord.Name = "tlChord"
        Me.tlChord.Size = New System.Drawing.Size(222, 17)
        Me.tlChord.Spring = True
        Me.tlChord.Text = "ToolStripStatusLabel1"
        Me.tlChord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlNotes
        '
        Me.tlNotes.Name = "tlNotes"
        Me.tlNotes.Size = New System.Drawing.Size(222, 17)
        Me.tlNotes.Spring = True
        Me.tlNotes.Text = "ToolStripStatusLabel2"
        Me.tlNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(460, 24)
        Me.MenuStrip1.TabIndex = 22
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToCurrentToolStripMenuItem, Me.OpenToFavoritesToolStripMenuItem, Me.ToolStripMenuItem1, Me.SaveFavoritesToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToCurrentToolStripMenuItem
        '
        Me.OpenToCurrentToolStripMenuItem.Name = "OpenToCurrentToolStripMenuItem"
        Me.OpenToCurrentToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.OpenToCurrentToolStripMenuItem.Text = "Open to Current..."
        '
        'OpenToFavoritesToolStripMenuItem
        '
        Me.OpenToFavoritesToolStripMenuItem.Name = "OpenToFavoritesToolStripMenuItem"
        Me.OpenToFavoritesToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.OpenToFavoritesToolStripMenuItem.Text = "Open to Favorites..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(173, 6)
        '
        'SaveFavoritesToolStripMenuItem
        '
        Me.SaveFavoritesToolStripMenuItem.Enabled = False
        Me.SaveFavoritesToolStripMenuItem.Name = "SaveFavoritesToolStripMenuItem"
        Me.SaveFavoritesToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SaveFavoritesToolStripMenuItem.Text = "Save Favorites..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyImageToCliToolStripMenuItem, Me.ToolStripMenuItem4, Me.CopyCurrentToFavoritesToolStripMenuItem, Me.CopySelectedToCurrentToolStripMenuItem, Me.ToolStripMenuItem3, Me.TuningPreferencesToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.ChordDefinitionEditorToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'CopyImageToCliToolStripMenuItem
        '
        Me.CopyImageToCliToolStripMenuItem.Name = "CopyImageToCliToolStripMenuItem"
        Me.CopyImageToCliToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyImageToCliToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.CopyImageToCliToolStripMenuItem.Text = "Copy Image to Clipboard"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(246, 6)
        '
        'CopyCurrentToFavoritesToolStripMenuItem
        '
        Me.CopyCurrentToFavoritesToolStripMenuItem.Enabled = False
        Me.CopyCurrentToFavoritesToolStripMenuItem.Name = "CopyCurrentToFavoritesToolStripMenuItem"
        Me.CopyCurrentToFavoritesToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.CopyCurrentToFavoritesToolStripMenuItem.Text = "Save Current To Favorites"
        '
        'CopySelectedToCurrentToolStripMenuItem
        '
        Me.CopySelectedToCurrentToolStripMenuItem.Enabled = False
        Me.CopySelectedToCurrentToolStripMenuItem.Name = "CopySelectedToCurrentToolStripMenuItem"
        Me.CopySelectedToCurrentToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.CopySelectedToCurrentToolStripMenuItem.Text = "Restore Favorite to Current"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(246, 6)
        '
        'TuningPreferencesToolStripMenuItem
        '
        Me.TuningPreferencesToolStripMenuItem.Name = "TuningPreferencesToolStripMenuItem"
        Me.TuningPreferencesToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.TuningPreferencesToolStripMenuItem.Text = "Tuning Preferences..."
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.OptionsToolStripMenuItem.Text = "Options..."
        '
        'ChordDefinitionEditorToolStripMenuItem
        '
        Me.ChordDefinitionEditorToolStripMenuItem.Name = "ChordDefinitionEditorToolStripMenuItem"
        Me.ChordDefinitionEditorToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ChordDefinitionEditorToolStripMenuItem.Text = "Chord Definition Editor..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsingIxneNoToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'UsingIxneNoToolStripMenuItem
        '
        Me.UsingIxneNoToolStripMenuItem.Name = "UsingIxneNoToolStripMenuItem"
        Me.UsingIxneNoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.UsingIxneNoToolStripMenuItem.Text = "Using IxneNo"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.AboutToolStripMenuItem.Text = "Upgrade Me!"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblCurrentTuning
        '
        Me.lblCurrentTuning.AutoSize = True
        Me.lblCurrentTuning.ForeColor = System.Drawing.Color.Navy
        Me.lblCurrentTuning.Location = New System.Drawing.Point(75, 60)
        Me.lblCurrentTuning.MaximumSize = New System.Drawing.Size(264, 13)
        Me.lblCurrentTuning.MinimumSize = New System.Drawing.Size(264, 13)
        Me.lblCurrentTuning.Name = "lblCurrentTuning"
        Me.lblCurrentTuning.Size = New System.Drawing.Size(264, 13)
        Me.lblCurrentTuning.TabIndex = 23
        Me.lblCurrentTuning.Text = "Chord Tuning in use: E A D G B E"
        Me.lblCurrentTuning.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'picMuteX
        '
        Me.picMuteX.Image = My.Resources.Resources.MuteX
        Me.picMuteX.Location = New System.Drawing.Point(392, 349)
        Me.picMuteX.Name = "picMuteX"
        Me.picMuteX.Size = New System.Drawing.Size(34, 34)
        Me.picMuteX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMuteX.TabIndex = 50
        Me.picMuteX.TabStop = False
        '
        'picFreeText
        '
        Me.picFreeText.Image = My.Resources.Resources.FreeText
        Me.picFreeText.Location = New System.Drawing.Point(358, 349)
        Me.picFreeText.Name = "picFreeText"
        Me.picFreeText.Size = New System.Drawing.Size(34, 34)
        Me.picFreeText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFreeText.TabIndex = 49
        Me.picFreeText.TabStop = False
        '
        'picStS3
        '
        Me.picStS3.Image = My.Resources.Resources.StS3
        Me.picStS3.Location = New System.Drawing.Point(426, 315)
        Me.picStS3.Name = "picStS3"
        Me.picStS3.Size = New System.Drawing.Size(34, 34)
        Me.picStS3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStS3.TabIndex = 48
        Me.picStS3.TabStop = False
        '
        'picStS2
        '
        Me.picStS2.Image = My.Resources.Resources.StS2
        Me.picStS2.Location = New System.Drawing.Point(392, 315)
        Me.picStS2.Name = "picStS2"
        Me.picStS2.Size = New System.Drawing.Size(34, 34)
        Me.picStS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStS2.TabIndex = 47
        Me.picStS2.TabStop = False
        '
        'picStS1
        '
        Me.picStS1.Image = My.Resources.Resources.StS1
        Me.picStS1.Location = New System.Drawing.Point(358, 315)
        Me.picStS1.Name = "picStS1"
        Me.picStS1.Size = New System.Drawing.Size(34, 34)
        Me.picStS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStS1.TabIndex = 46
        Me.picStS1.TabStop = False
        '
        'picStL3
        '
        Me.picStL3.Image = My.Resources.Resources.StL3
        Me.picStL3.Location = New System.Drawing.Point(426, 281)
        Me.picStL3.Name = "picStL3"
        Me.picStL3.Size = New System.Drawing.Size(34, 34)
        Me.picStL3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStL3.TabIndex = 45
        Me.picStL3.TabStop = False
        '
        'picStL2
        '
        Me.picStL2.Image = My.Resources.Resources.StL2
        Me.picStL2.Location = New System.Drawing.Point(392, 281)
        Me.picStL2.Name = "picStL2"
        Me.picStL2.Size = New System.Drawing.Size(34, 34)
        Me.picStL2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStL2.TabIndex = 44
        Me.picStL2.TabStop = False
        '
        'picStL1
        '
        Me.picStL1.Image = My.Resources.Resources.StL1
        Me.picStL1.Location = New System.Drawing.Point(358, 281)
        Me.picStL1.Name = "picStL1"
        Me.picStL1.Size = New System.Drawing.Size(34, 34)
        Me.picStL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStL1.TabIndex = 43
        Me.picStL1.TabStop = False
        '
        'picDS3
        '
        Me.picDS3.Image = My.Resources.Resources.DS3
        Me.picDS3.Location = New System.Drawing.Point(426, 247)
        Me.picDS3.Name = "picDS3"
        Me.picDS3.Size = New System.Drawing.Size(34, 34)
        Me.picDS3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDS3.TabIndex = 42
        Me.picDS3.TabStop = False
        '
        'picDS2
        '
        Me.picDS2.Image = My.Resources.Resources.DS2
        Me.picDS2.Location = New System.Drawing.Point(392, 247)
        Me.picDS2.Name = "picDS2"
        Me.picDS2.Size = New System.Drawing.Size(34, 34)
        Me.picDS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDS2.TabIndex = 41
        Me.picDS2.TabStop = False
        '
        'picDS1
        '
        Me.picDS1.Image = My.Resources.Resources.DS1
        Me.picDS1.Location = New System.Drawing.Point(358, 247)
        Me.picDS1.Name = "picDS1"
        Me.picDS1.Size = New System.Drawing.Size(34, 34)
        Me.picDS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDS1.TabIndex = 40
        Me.picDS1.TabStop = False
        '
        'picDL3
        '
        Me.picDL3.Image = My.Resources.Resources.DL3
        Me.picDL3.Location = New System.Drawing.Point(426, 213)
        Me.picDL3.Name = "picDL3"
        Me.picDL3.Size = New System.Drawing.Size(34, 34)
        Me.picDL3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDL3.TabIndex = 39
        Me.picDL3.TabStop = False
        '
        'picDL2
        '
        Me.picDL2.Image = My.Resources.Resources.DL2
        Me.picDL2.Location = New System.Drawing.Point(392, 213)
        Me.picDL2.Name = "picDL2"
        Me.picDL2.Size = New System.Drawing.Size(34, 34)
        Me.picDL2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDL2.TabIndex = 38
        Me.picDL2.TabStop = False
        '
        'picDL1
        '
        Me.picDL1.Image = My.Resources.Resources.DL1
        Me.picDL1.Location = New System.Drawing.Point(358, 213)
        Me.picDL1.Name = "picDL1"
        Me.picDL1.Size = New System.Drawing.Size(34, 34)
        Me.picDL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDL1.TabIndex = 37
        Me.picDL1.TabStop = False
        '
        'picSS3
        '
        Me.picSS3.Image = My.Resources.Resources.SS3
        Me.picSS3.Location = New System.Drawing.Point(426, 179)
        Me.picSS3.Name = "picSS3"
        Me.picSS3.Size = New System.Drawing.Size(34, 34)
        Me.picSS3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSS3.TabIndex = 36
        Me.picSS3.TabStop = False
        '
        'picSS2
        '
        Me.picSS2.Image = My.Resources.Resources.SS2
        Me.picSS2.Location = New System.Drawing.Point(392, 179)
        Me.picSS2.Name = "picSS2"
        Me.picSS2.Size = New System.Drawing.Size(34, 34)
        Me.picSS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSS2.TabIndex = 35
        Me.picSS2.TabStop = False
        '
        'picSS1
        '
        Me.picSS1.Image = My.Resources.Resources.SS1
        Me.picSS1.Location = New System.Drawing.Point(358, 179)
        Me.picSS1.Name = "picSS1"
        Me.picSS1.Size = New System.Drawing.Size(34, 34)
        Me.picSS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSS1.TabIndex = 34
        Me.picSS1.TabStop = False
        '
        'picSL3
        '
        Me.picSL3.Image = My.Resources.Resources.SL3
        Me.picSL3.Location = New System.Drawing.Point(426, 145)
        Me.picSL3.Name = "picSL3"
        Me.picSL3.Size = New System.Drawing.Size(34, 34)
        Me.picSL3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSL3.TabIndex = 33
        Me.picSL3.TabStop = False
        '
        'picSL2
        '
        Me.picSL2.Image = My.Resources.Resources.SL2
        Me.picSL2.Location = New System.Drawing.Point(392, 145)
        Me.picSL2.Name = "picSL2"
        Me.picSL2.Size = New System.Drawing.Size(34, 34)
        Me.picSL2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSL2.TabIndex = 32
        Me.picSL2.TabStop = False
        '
        'picSL1
        '
        Me.picSL1.Image = My.Resources.Resources.SL1
        Me.picSL1.Location = New System.Drawing.Point(358, 145)
        Me.picSL1.Name = "picSL1"
        Me.picSL1.Size = New System.Drawing.Size(34, 34)
        Me.picSL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSL1.TabIndex = 31
        Me.picSL1.TabStop = False
        '
        'picCS3
        '
        Me.picCS3.Image = My.Resources.Resources.CS3
        Me.picCS3.Location = New System.Drawing.Point(426, 111)
        Me.picCS3.Name = "picCS3"
        Me.picCS3.Size = New System.Drawing.Size(34, 34)
        Me.picCS3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCS3.TabIndex = 30
        Me.picCS3.TabStop = False
        '
        'picCS2
        '
        Me.picCS2.Image = My.Resources.Resources.CS2
        Me.picCS2.Location = New System.Drawing.Point(392, 111)
        Me.picCS2.Name = "picCS2"
        Me.picCS2.Size = New System.Drawing.Size(34, 34)
        Me.picCS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCS2.TabIndex = 29
        Me.picCS2.TabStop = False
        '
        'picCS1
        '
        Me.picCS1.Image = My.Resources.Resources.CS1
        Me.picCS1.Location = New System.Drawing.Point(358, 111)
        Me.picCS1.Name = "picCS1"
        Me.picCS1.Size = New System.Drawing.Size(34, 34)
        Me.picCS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCS1.TabIndex = 28
        Me.picCS1.TabStop = False
        '
        'picCL3
        '
        Me.picCL3.Image = My.Resources.Resources.CL3
        Me.picCL3.Location = New System.Drawing.Point(426, 77)
        Me.picCL3.Name = "picCL3"
        Me.picCL3.Size = New System.Drawing.Size(34, 34)
        Me.picCL3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCL3.TabIndex = 27
        Me.picCL3.TabStop = False
        '
        'picCL2
        '
        Me.picCL2.Image = My.Resources.Resources.CL2
        Me.picCL2.Location = New System.Drawing.Point(392, 77)
        Me.picCL2.Name = "picCL2"
        Me.picCL2.Size = New System.Drawing.Size(34, 34)
        Me.picCL2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCL2.TabIndex = 26
        Me.picCL2.TabStop = False
        '
        'picCL1
        '
        Me.picCL1.Image = My.Resources.Resources.CL1
        Me.picCL1.Location = New System.Drawing.Point(358, 77)
        Me.picCL1.Name = "picCL1"
        Me.picCL1.Size = New System.Drawing.Size(34, 34)
        Me.picCL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCL1.TabIndex = 25
        Me.picCL1.TabStop = False
        '
        'cmdDecorate
        '
        Me.cmdDecorate.AccessibleDescription = ""
        Me.cmdDecorate.Image = My.Resources.Resources.PENCIL01
        Me.cmdDecorate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDecorate.Location = New System.Drawing.Point(10, 236)
        Me.cmdDecorate.Name = "cmdDecorate"
        Me.cmdDecorate.Size = New System.Drawing.Size(63, 38)
        Me.cmdDecorate.TabIndex = 24
        Me.cmdDecorate.Text = "Show Toolbox"
        Me.cmdDecorate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDecorate.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Image = My.Resources.Resources.DownButton
        Me.cmdDown.Location = New System.Drawing.Point(10, 156)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(63, 42)
        Me.cmdDown.TabIndex = 17
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'cmdUp
        '
        Me.cmdUp.Image = My.Resources.Resources.UpButton
        Me.cmdUp.Location = New System.Drawing.Point(9, 113)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(63, 42)
        Me.cmdUp.TabIndex = 16
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'picDelete
        '
        Me.picDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picDelete.Image = My.Resources.Resources.trashcan1
        Me.picDelete.Location = New System.Drawing.Point(106, 435)
        Me.picDelete.Name = "picDelete"
        Me.picDelete.Size = New System.Drawing.Size(35, 47)
        Me.picDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDelete.TabIndex = 14
        Me.picDelete.TabStop = False
        Me.picDelete.Visible = False
        '
        'picChart
        '
        Me.picChart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picChart.BackColor = System.Drawing.Color.White
        Me.picChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picChart.Location = New System.Drawing.Point(78, 77)
        Me.picChart.Name = "picChart"
        Me.picChart.Size = New System.Drawing.Size(264, 304)
        Me.picChart.TabIndex = 7
        Me.picChart.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(375, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Decorations"
        '
        'cmdColor
        '
        Me.cmdColor.BackColor = System.Drawing.Color.Black
        Me.cmdColor.Location = New System.Drawing.Point(358, 402)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.Size = New System.Drawing.Size(102, 23)
        Me.cmdColor.TabIndex = 53
        Me.cmdColor.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(355, 390)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Decoration Color:"
        '
        'lblRootNote
        '
        Me.lblRootNote.ForeColor = System.Drawing.Color.Red
        Me.lblRootNote.Location = New System.Drawing.Point(355, 432)
        Me.lblRootNote.Name = "lblRootNote"
        Me.lblRootNote.Size = New System.Drawing.Size(105, 50)
        Me.lblRootNote.TabIndex = 54
        Me.lblRootNote.Text = "NOTE: Root Note color will override decoration color!"
        Me.lblRootNote.Visible = False
        '
        'cmdDrag
        '
        Me.cmdDrag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDrag.Image = My.Resources.Resources.Arrow
        Me.cmdDrag.Location = New System.Drawing.Point(78, 386)
        Me.cmdDrag.Name = "cmdDrag"
        Me.cmdDrag.Size = New System.Drawing.Size(63, 48)
        Me.cmdDrag.TabIndex = 55
        Me.cmdDrag.Text = "Move"
        Me.cmdDrag.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdDrag.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(460, 506)
        Me.Controls.Add(Me.cmdDrag)
        Me.Controls.Add(Me.lblRootNote)
        Me.Controls.Add(Me.cmdColor)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picMuteX)
        Me.Controls.Add(Me.picFreeText)
        Me.Controls.Add(Me.picStS3)
        Me.Controls.Add(Me.picStS2)
        Me.Controls.Add(Me.picStS1)
        Me.Controls.Add(Me.picStL3)
        Me.Controls.Add(Me.picStL2)
        Me.Controls.Add(Me.picStL1)
        Me.Controls.Add(Me.picDS3)
        Me.Controls.Add(Me.picDS2)
        Me.Controls.Add(Me.picDS1)
        Me.Controls.Add(Me.picDL3)
        Me.Controls.Add(Me.picDL2)
        Me.Controls.Add(Me.picDL1)
        Me.Controls.Add(Me.picSS3)
        Me.Controls.Add(Me.picSS2)
        Me.Controls.Add(Me.picSS1)
        Me.Controls.Add(Me.picSL3)
        Me.Controls.Add(Me.picSL2)
        Me.Controls.Add(Me.picSL1)
        Me.Controls.Add(Me.picCS3)
        Me.Controls.Add(Me.picCS2)
        Me.Controls.Add(Me.picCS1)
        Me.Controls.Add(Me.picCL3)
        Me.Controls.Add(Me.picCL2)
        Me.Controls.Add(Me.picCL1)
        Me.Controls.Add(Me.cmdDecorate)
        Me.Controls.Add(Me.lblCurrentTuning)
        Me.Controls.Add(Me.SStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmdNoBar)
        Me.Controls.Add(Me.cmdDown)
        Me.Controls.Add(Me.cmdUp)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.picDelete)
        Me.Controls.Add(Me.lstFavorites)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdTuning)
        Me.Controls.Add(Me.cmdOptions)
        Me.Controls.Add(Me.picChart)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MainFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.MainFormLocation
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(476, 800)
        Me.MinimumSize = New System.Drawing.Size(366, 540)
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "PririTro"
        Me.SStrip.ResumeLayout(False)
        Me.SStrip.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.picMuteX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFreeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picChart As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOptions As System.Windows.Forms.Button
    Friend WithEvents cmdTuning As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lstFavorites As System.Windows.Forms.ListBox
    Friend WithEvents picDelete As System.Windows.Forms.PictureBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents cmdNoBar As System.Windows.Forms.Button
    Friend WithEvents SStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tlChord As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tlNotes As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToCurrentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenToFavoritesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents SaveFavoritesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyCurrentToFavoritesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopySelectedToCurrentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents TuningPreferencesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsingIxneNoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents CopyImageToCliToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents lblCurrentTuning As Label
    Friend WithEvents ChordDefinitionEditorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmdDecorate As Button
    Friend WithEvents picCL3 As PictureBox
    Friend WithEvents picCL2 As PictureBox
    Friend WithEvents picCL1 As PictureBox
    Friend WithEvents picCS3 As PictureBox
    Friend WithEvents picCS2 As PictureBox
    Friend WithEvents picCS1 As PictureBox
    Friend WithEvents picSL3 As PictureBox
    Friend WithEvents picSL2 As PictureBox
    Friend WithEvents picSL1 As PictureBox
    Friend WithEvents picSS3 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cmdDrag As Button
    Friend WithEvents picSS2 As PictureBox
    Friend WithEvents picSS1 As PictureBox
    Friend WithEvents picDL3 As PictureBox
    Friend WithEvents picDL2 As PictureBox
    Friend WithEvents picDL1 As PictureBox
    Friend WithEvents picDS3 As PictureBox
    Friend WithEvents picDS2 As PictureBox
    Friend WithEvents picDS1 As PictureBox
    Friend WithEvents picStL3 As PictureBox
    Friend WithEvents picStL2 As PictureBox
    Friend WithEvents picStL1 As PictureBox
    Friend WithEvents picStS3 As PictureBox
    Friend WithEvents picStS2 As PictureBox
    Friend WithEvents picStS1 As PictureBox
    Friend WithEvents picFreeText As PictureBox
    Friend WithEvents picMuteX As PictureBox
End Class
