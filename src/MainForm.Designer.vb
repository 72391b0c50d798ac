Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Button1 As System.Windows.Forms.Button
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGames = New System.Windows.Forms.TabPage()
        Me.ButtonGamesOpenFolder = New System.Windows.Forms.Button()
        Me.LabelListCountGames = New System.Windows.Forms.Label()
        Me.ButtonLocalRemove = New System.Windows.Forms.Button()
        Me.ButtonIgnore = New System.Windows.Forms.Button()
        Me.ButtonRemove = New System.Windows.Forms.Button()
        Me.ButtonGetList = New System.Windows.Forms.Button()
        Me.ListBoxGames = New System.Windows.Forms.ListBox()
        Me.TabPageStorage = New System.Windows.Forms.TabPage()
        Me.ButtonStorageOpenFolder = New System.Windows.Forms.Button()
        Me.LabelListCountStorage = New System.Windows.Forms.Label()
        Me.LabelStorageMode = New System.Windows.Forms.Label()
        Me.ButtonStorageSwitch = New System.Windows.Forms.Button()
        Me.ButtonStorageIgnore = New System.Windows.Forms.Button()
        Me.ButtonStorageRemove = New System.Windows.Forms.Button()
        Me.ButtonStorageGetList = New System.Windows.Forms.Button()
        Me.ListBoxStorage = New System.Windows.Forms.ListBox()
        Me.TabPageSteamCloud = New System.Windows.Forms.TabPage()
        Me.LabelListCountSteamCloud = New System.Windows.Forms.Label()
        Me.ButtonSteamOpenFolder = New System.Windows.Forms.Button()
        Me.ButtonSteamSaveRestore = New System.Windows.Forms.Button()
        Me.LabelSteamID = New System.Windows.Forms.Label()
        Me.ComboBoxSteamID = New System.Windows.Forms.ComboBox()
        Me.ComboBoxSteamFromList = New System.Windows.Forms.ComboBox()
        Me.LabelSteamCloudFrom = New System.Windows.Forms.Label()
        Me.ListBoxSteamCloud = New System.Windows.Forms.ListBox()
        Me.TabPageCustompaths = New System.Windows.Forms.TabPage()
        Me.LabelListCountCustomPaths = New System.Windows.Forms.Label()
        Me.ButtonCustomRequest = New System.Windows.Forms.Button()
        Me.ButtonCustomDisable = New System.Windows.Forms.Button()
        Me.ButtonCustomEnable = New System.Windows.Forms.Button()
        Me.ButtonCustomDelete = New System.Windows.Forms.Button()
        Me.ButtonCustomAdd = New System.Windows.Forms.Button()
        Me.LabelGameName = New System.Windows.Forms.Label()
        Me.TextBoxCustomPath = New System.Windows.Forms.TextBox()
        Me.ListBoxCustomPaths = New System.Windows.Forms.ListBox()
        Me.TabPageIgnoredgames = New System.Windows.Forms.TabPage()
        Me.LabelListCountIgnored = New System.Windows.Forms.Label()
        Me.ButtonIgnoredRemove = New System.Windows.Forms.Button()
        Me.ListBoxIgnore = New System.Windows.Forms.ListBox()
        Me.LabelSteamPath = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FTPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaySafeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DropboxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkyDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportedGamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerOpenMenu = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCloseMenu = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxUpdater = New System.Windows.Forms.GroupBox()
        Me.ButtonDownloadUpdate = New System.Windows.Forms.Button()
        Me.ProgressBarDownload = New System.Windows.Forms.ProgressBar()
        Me.TimerCloseUpdater = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBoxMenu = New System.Windows.Forms.PictureBox()
        Me.ButtonRestore = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.LabelOnlineInfo = New System.Windows.Forms.Label()
        Me.TimerOpenForm = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCloseForm = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxConfigure = New System.Windows.Forms.GroupBox()
        Me.ComboBoxDatabaseSelection = New System.Windows.Forms.ComboBox()
        Me.LabelDatabaseSelection = New System.Windows.Forms.Label()
        Me.PictureBoxCheckbox7 = New System.Windows.Forms.PictureBox()
        Me.LabelOpenMenuOnStart = New System.Windows.Forms.Label()
        Me.PictureBoxCheckbox6 = New System.Windows.Forms.PictureBox()
        Me.LabelStartWithWindows = New System.Windows.Forms.Label()
        Me.LabelFullPlaySafeSupport = New System.Windows.Forms.Label()
        Me.LabelHideSteamGames = New System.Windows.Forms.Label()
        Me.LabelEnableWarnings = New System.Windows.Forms.Label()
        Me.LabelAutoGetList = New System.Windows.Forms.Label()
        Me.PictureBoxCheckbox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxCheckbox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxCheckbox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxCheckbox1 = New System.Windows.Forms.PictureBox()
        Me.License = New System.Windows.Forms.PictureBox()
        Me.ComboBoxSelectionMode = New System.Windows.Forms.ComboBox()
        Me.LabelSelectionMode = New System.Windows.Forms.Label()
        Me.LabelManagerOptions = New System.Windows.Forms.Label()
        Me.RadioButtonSkinWinter = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSkinAutumn = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSkinSummer = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSkinSpring = New System.Windows.Forms.RadioButton()
        Me.LabelSkin = New System.Windows.Forms.Label()
        Me.LabelStorageLocation = New System.Windows.Forms.Label()
        Me.TextBoxStorageLocation = New System.Windows.Forms.TextBox()
        Me.ButtonCloseConfig = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBoxOther = New System.Windows.Forms.GroupBox()
        Me.LabelMailSubject = New System.Windows.Forms.Label()
        Me.RichTextboxContact = New System.Windows.Forms.RichTextBox()
        Me.ComboBoxContact = New System.Windows.Forms.ComboBox()
        Me.ButtonSendMail = New System.Windows.Forms.Button()
        Me.RichTextBoxOther = New System.Windows.Forms.RichTextBox()
        Me.ButtonCloseOther = New System.Windows.Forms.Button()
        Me.RichTextBoxAbout = New System.Windows.Forms.RichTextBox()
        Me.RichTextBoxHelp = New System.Windows.Forms.RichTextBox()
        Me.RichTextBoxSupportedGames = New System.Windows.Forms.RichTextBox()
        Me.TimerPlaySafe = New System.Windows.Forms.Timer(Me.components)
        Me.TrackBarProgress = New System.Windows.Forms.TrackBar()
        Me.PictureBoxProgressbarBack = New System.Windows.Forms.PictureBox()
        Me.PictureBoxProgressUpper = New System.Windows.Forms.PictureBox()
        Me.TimerDropbox = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSkyDrive = New System.Windows.Forms.Timer(Me.components)
        Button1 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPageGames.SuspendLayout()
        Me.TabPageStorage.SuspendLayout()
        Me.TabPageSteamCloud.SuspendLayout()
        Me.TabPageCustompaths.SuspendLayout()
        Me.TabPageIgnoredgames.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBoxUpdater.SuspendLayout()
        CType(Me.PictureBoxMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConfigure.SuspendLayout()
        CType(Me.PictureBoxCheckbox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCheckbox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCheckbox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCheckbox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCheckbox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCheckbox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.License, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxOther.SuspendLayout()
        CType(Me.TrackBarProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxProgressbarBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxProgressUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Button1.Enabled = False
        Button1.FlatAppearance.BorderSize = 0
        Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button1.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button1.ForeColor = System.Drawing.Color.LimeGreen
        Button1.Location = New System.Drawing.Point(8, 3)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(163, 44)
        Button1.TabIndex = 12
        Button1.TabStop = False
        Button1.Text = "Add"
        Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageGames)
        Me.TabControl1.Controls.Add(Me.TabPageStorage)
        Me.TabControl1.Controls.Add(Me.TabPageSteamCloud)
        Me.TabControl1.Controls.Add(Me.TabPageCustompaths)
        Me.TabControl1.Controls.Add(Me.TabPageIgnoredgames)
        Me.TabControl1.Location = New System.Drawing.Point(0, 106)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(635, 338)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'TabPageGames
        '
        Me.TabPageGames.Controls.Add(Me.ButtonGamesOpenFolder)
        Me.TabPageGames.Controls.Add(Me.LabelListCountGames)
        Me.TabPageGames.Controls.Add(Me.ButtonLocalRemove)
        Me.TabPageGames.Controls.Add(Me.ButtonIgnore)
        Me.TabPageGames.Controls.Add(Me.ButtonRemove)
        Me.TabPageGames.Controls.Add(Me.ButtonGetList)
        Me.TabPageGames.Controls.Add(Me.ListBoxGames)
        Me.TabPageGames.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGames.Name = "TabPageGames"
        Me.TabPageGames.Size = New System.Drawing.Size(627, 312)
        Me.TabPageGames.TabIndex = 0
        Me.TabPageGames.Text = "Games"
        Me.TabPageGames.UseVisualStyleBackColor = True
        '
        'ButtonGamesOpenFolder
        '
        Me.ButtonGamesOpenFolder.FlatAppearance.BorderSize = 0
        Me.ButtonGamesOpenFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGamesOpenFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGamesOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGamesOpenFolder.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGamesOpenFolder.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonGamesOpenFolder.Image = CType(resources.GetObject("ButtonGamesOpenFolder.Image"), System.Drawing.Image)
        Me.ButtonGamesOpenFolder.Location = New System.Drawing.Point(8, 153)
        Me.ButtonGamesOpenFolder.Name = "ButtonGamesOpenFolder"
        Me.ButtonGamesOpenFolder.Size = New System.Drawing.Size(163, 44)
        Me.ButtonGamesOpenFolder.TabIndex = 21
        Me.ButtonGamesOpenFolder.TabStop = False
        Me.ButtonGamesOpenFolder.Text = "Open folder"
        Me.ButtonGamesOpenFolder.UseVisualStyleBackColor = True
        '
        'LabelListCountGames
        '
        Me.LabelListCountGames.AutoSize = True
        Me.LabelListCountGames.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListCountGames.Location = New System.Drawing.Point(585, 292)
        Me.LabelListCountGames.Name = "LabelListCountGames"
        Me.LabelListCountGames.Size = New System.Drawing.Size(14, 13)
        Me.LabelListCountGames.TabIndex = 20
        Me.LabelListCountGames.Text = "0"
        '
        'ButtonLocalRemove
        '
        Me.ButtonLocalRemove.FlatAppearance.BorderSize = 0
        Me.ButtonLocalRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonLocalRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonLocalRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLocalRemove.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLocalRemove.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonLocalRemove.Image = CType(resources.GetObject("ButtonLocalRemove.Image"), System.Drawing.Image)
        Me.ButtonLocalRemove.Location = New System.Drawing.Point(8, 265)
        Me.ButtonLocalRemove.Name = "ButtonLocalRemove"
        Me.ButtonLocalRemove.Size = New System.Drawing.Size(163, 44)
        Me.ButtonLocalRemove.TabIndex = 6
        Me.ButtonLocalRemove.TabStop = False
        Me.ButtonLocalRemove.Text = "Local remove"
        Me.ButtonLocalRemove.UseVisualStyleBackColor = True
        '
        'ButtonIgnore
        '
        Me.ButtonIgnore.FlatAppearance.BorderSize = 0
        Me.ButtonIgnore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonIgnore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonIgnore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonIgnore.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonIgnore.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonIgnore.Image = CType(resources.GetObject("ButtonIgnore.Image"), System.Drawing.Image)
        Me.ButtonIgnore.Location = New System.Drawing.Point(8, 103)
        Me.ButtonIgnore.Name = "ButtonIgnore"
        Me.ButtonIgnore.Size = New System.Drawing.Size(163, 44)
        Me.ButtonIgnore.TabIndex = 5
        Me.ButtonIgnore.TabStop = False
        Me.ButtonIgnore.Text = "Ignore"
        Me.ButtonIgnore.UseVisualStyleBackColor = True
        '
        'ButtonRemove
        '
        Me.ButtonRemove.FlatAppearance.BorderSize = 0
        Me.ButtonRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRemove.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRemove.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonRemove.Image = CType(resources.GetObject("ButtonRemove.Image"), System.Drawing.Image)
        Me.ButtonRemove.Location = New System.Drawing.Point(8, 53)
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ButtonRemove.Size = New System.Drawing.Size(163, 44)
        Me.ButtonRemove.TabIndex = 4
        Me.ButtonRemove.TabStop = False
        Me.ButtonRemove.Text = "Remove"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'ButtonGetList
        '
        Me.ButtonGetList.FlatAppearance.BorderSize = 0
        Me.ButtonGetList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonGetList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonGetList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGetList.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGetList.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonGetList.Image = CType(resources.GetObject("ButtonGetList.Image"), System.Drawing.Image)
        Me.ButtonGetList.Location = New System.Drawing.Point(8, 3)
        Me.ButtonGetList.Name = "ButtonGetList"
        Me.ButtonGetList.Size = New System.Drawing.Size(163, 44)
        Me.ButtonGetList.TabIndex = 3
        Me.ButtonGetList.TabStop = False
        Me.ButtonGetList.Text = "Get list"
        Me.ButtonGetList.UseVisualStyleBackColor = True
        '
        'ListBoxGames
        '
        Me.ListBoxGames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxGames.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListBoxGames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxGames.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.ListBoxGames.FormattingEnabled = True
        Me.ListBoxGames.ItemHeight = 16
        Me.ListBoxGames.Location = New System.Drawing.Point(177, 0)
        Me.ListBoxGames.Name = "ListBoxGames"
        Me.ListBoxGames.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxGames.Size = New System.Drawing.Size(450, 312)
        Me.ListBoxGames.Sorted = True
        Me.ListBoxGames.TabIndex = 0
        Me.ListBoxGames.TabStop = False
        '
        'TabPageStorage
        '
        Me.TabPageStorage.Controls.Add(Me.ButtonStorageOpenFolder)
        Me.TabPageStorage.Controls.Add(Me.LabelListCountStorage)
        Me.TabPageStorage.Controls.Add(Me.LabelStorageMode)
        Me.TabPageStorage.Controls.Add(Me.ButtonStorageSwitch)
        Me.TabPageStorage.Controls.Add(Me.ButtonStorageIgnore)
        Me.TabPageStorage.Controls.Add(Me.ButtonStorageRemove)
        Me.TabPageStorage.Controls.Add(Me.ButtonStorageGetList)
        Me.TabPageStorage.Controls.Add(Me.ListBoxStorage)
        Me.TabPageStorage.Location = New System.Drawing.Point(4, 22)
        Me.TabPageStorage.Name = "TabPageStorage"
        Me.TabPageStorage.Size = New System.Drawing.Size(627, 312)
        Me.TabPageStorage.TabIndex = 1
        Me.TabPageStorage.Text = "Storage"
        Me.TabPageStorage.UseVisualStyleBackColor = True
        '
        'ButtonStorageOpenFolder
        '
        Me.ButtonStorageOpenFolder.FlatAppearance.BorderSize = 0
        Me.ButtonStorageOpenFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageOpenFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStorageOpenFolder.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStorageOpenFolder.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonStorageOpenFolder.Image = CType(resources.GetObject("ButtonStorageOpenFolder.Image"), System.Drawing.Image)
        Me.ButtonStorageOpenFolder.Location = New System.Drawing.Point(8, 153)
        Me.ButtonStorageOpenFolder.Name = "ButtonStorageOpenFolder"
        Me.ButtonStorageOpenFolder.Size = New System.Drawing.Size(163, 44)
        Me.ButtonStorageOpenFolder.TabIndex = 22
        Me.ButtonStorageOpenFolder.TabStop = False
        Me.ButtonStorageOpenFolder.Text = "Open folder"
        Me.ButtonStorageOpenFolder.UseVisualStyleBackColor = True
        '
        'LabelListCountStorage
        '
        Me.LabelListCountStorage.AutoSize = True
        Me.LabelListCountStorage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListCountStorage.Location = New System.Drawing.Point(585, 292)
        Me.LabelListCountStorage.Name = "LabelListCountStorage"
        Me.LabelListCountStorage.Size = New System.Drawing.Size(14, 13)
        Me.LabelListCountStorage.TabIndex = 21
        Me.LabelListCountStorage.Text = "0"
        '
        'LabelStorageMode
        '
        Me.LabelStorageMode.AutoSize = True
        Me.LabelStorageMode.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStorageMode.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelStorageMode.Location = New System.Drawing.Point(8, 247)
        Me.LabelStorageMode.Name = "LabelStorageMode"
        Me.LabelStorageMode.Size = New System.Drawing.Size(139, 15)
        Me.LabelStorageMode.TabIndex = 12
        Me.LabelStorageMode.Text = "You are currently using :"
        '
        'ButtonStorageSwitch
        '
        Me.ButtonStorageSwitch.FlatAppearance.BorderSize = 0
        Me.ButtonStorageSwitch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageSwitch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageSwitch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStorageSwitch.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStorageSwitch.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonStorageSwitch.Image = CType(resources.GetObject("ButtonStorageSwitch.Image"), System.Drawing.Image)
        Me.ButtonStorageSwitch.Location = New System.Drawing.Point(8, 265)
        Me.ButtonStorageSwitch.Name = "ButtonStorageSwitch"
        Me.ButtonStorageSwitch.Size = New System.Drawing.Size(163, 44)
        Me.ButtonStorageSwitch.TabIndex = 11
        Me.ButtonStorageSwitch.TabStop = False
        Me.ButtonStorageSwitch.Text = "Local storage"
        Me.ButtonStorageSwitch.UseVisualStyleBackColor = True
        '
        'ButtonStorageIgnore
        '
        Me.ButtonStorageIgnore.FlatAppearance.BorderSize = 0
        Me.ButtonStorageIgnore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageIgnore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageIgnore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStorageIgnore.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStorageIgnore.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonStorageIgnore.Image = CType(resources.GetObject("ButtonStorageIgnore.Image"), System.Drawing.Image)
        Me.ButtonStorageIgnore.Location = New System.Drawing.Point(8, 103)
        Me.ButtonStorageIgnore.Name = "ButtonStorageIgnore"
        Me.ButtonStorageIgnore.Size = New System.Drawing.Size(163, 44)
        Me.ButtonStorageIgnore.TabIndex = 10
        Me.ButtonStorageIgnore.TabStop = False
        Me.ButtonStorageIgnore.Text = "Ignore"
        Me.ButtonStorageIgnore.UseVisualStyleBackColor = True
        '
        'ButtonStorageRemove
        '
        Me.ButtonStorageRemove.FlatAppearance.BorderSize = 0
        Me.ButtonStorageRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStorageRemove.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStorageRemove.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonStorageRemove.Image = CType(resources.GetObject("ButtonStorageRemove.Image"), System.Drawing.Image)
        Me.ButtonStorageRemove.Location = New System.Drawing.Point(8, 53)
        Me.ButtonStorageRemove.Name = "ButtonStorageRemove"
        Me.ButtonStorageRemove.Size = New System.Drawing.Size(163, 44)
        Me.ButtonStorageRemove.TabIndex = 9
        Me.ButtonStorageRemove.TabStop = False
        Me.ButtonStorageRemove.Text = "Remove"
        Me.ButtonStorageRemove.UseVisualStyleBackColor = True
        '
        'ButtonStorageGetList
        '
        Me.ButtonStorageGetList.FlatAppearance.BorderSize = 0
        Me.ButtonStorageGetList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageGetList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonStorageGetList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStorageGetList.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStorageGetList.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonStorageGetList.Image = CType(resources.GetObject("ButtonStorageGetList.Image"), System.Drawing.Image)
        Me.ButtonStorageGetList.Location = New System.Drawing.Point(8, 3)
        Me.ButtonStorageGetList.Name = "ButtonStorageGetList"
        Me.ButtonStorageGetList.Size = New System.Drawing.Size(163, 44)
        Me.ButtonStorageGetList.TabIndex = 8
        Me.ButtonStorageGetList.TabStop = False
        Me.ButtonStorageGetList.Text = "Get list"
        Me.ButtonStorageGetList.UseVisualStyleBackColor = True
        '
        'ListBoxStorage
        '
        Me.ListBoxStorage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxStorage.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListBoxStorage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxStorage.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.ListBoxStorage.FormattingEnabled = True
        Me.ListBoxStorage.ItemHeight = 16
        Me.ListBoxStorage.Location = New System.Drawing.Point(177, 0)
        Me.ListBoxStorage.Name = "ListBoxStorage"
        Me.ListBoxStorage.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxStorage.Size = New System.Drawing.Size(450, 312)
        Me.ListBoxStorage.Sorted = True
        Me.ListBoxStorage.TabIndex = 7
        Me.ListBoxStorage.TabStop = False
        '
        'TabPageSteamCloud
        '
        Me.TabPageSteamCloud.Controls.Add(Me.LabelListCountSteamCloud)
        Me.TabPageSteamCloud.Controls.Add(Me.ButtonSteamOpenFolder)
        Me.TabPageSteamCloud.Controls.Add(Me.ButtonSteamSaveRestore)
        Me.TabPageSteamCloud.Controls.Add(Me.LabelSteamID)
        Me.TabPageSteamCloud.Controls.Add(Me.ComboBoxSteamID)
        Me.TabPageSteamCloud.Controls.Add(Me.ComboBoxSteamFromList)
        Me.TabPageSteamCloud.Controls.Add(Me.LabelSteamCloudFrom)
        Me.TabPageSteamCloud.Controls.Add(Me.ListBoxSteamCloud)
        Me.TabPageSteamCloud.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSteamCloud.Name = "TabPageSteamCloud"
        Me.TabPageSteamCloud.Size = New System.Drawing.Size(627, 312)
        Me.TabPageSteamCloud.TabIndex = 2
        Me.TabPageSteamCloud.Text = "Steam Cloud"
        Me.TabPageSteamCloud.UseVisualStyleBackColor = True
        '
        'LabelListCountSteamCloud
        '
        Me.LabelListCountSteamCloud.AutoSize = True
        Me.LabelListCountSteamCloud.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListCountSteamCloud.Location = New System.Drawing.Point(585, 292)
        Me.LabelListCountSteamCloud.Name = "LabelListCountSteamCloud"
        Me.LabelListCountSteamCloud.Size = New System.Drawing.Size(14, 13)
        Me.LabelListCountSteamCloud.TabIndex = 21
        Me.LabelListCountSteamCloud.Text = "0"
        '
        'ButtonSteamOpenFolder
        '
        Me.ButtonSteamOpenFolder.FlatAppearance.BorderSize = 0
        Me.ButtonSteamOpenFolder.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSteamOpenFolder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonSteamOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSteamOpenFolder.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSteamOpenFolder.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonSteamOpenFolder.Image = CType(resources.GetObject("ButtonSteamOpenFolder.Image"), System.Drawing.Image)
        Me.ButtonSteamOpenFolder.Location = New System.Drawing.Point(8, 215)
        Me.ButtonSteamOpenFolder.Name = "ButtonSteamOpenFolder"
        Me.ButtonSteamOpenFolder.Size = New System.Drawing.Size(163, 44)
        Me.ButtonSteamOpenFolder.TabIndex = 14
        Me.ButtonSteamOpenFolder.TabStop = False
        Me.ButtonSteamOpenFolder.Text = "Open folder"
        Me.ButtonSteamOpenFolder.UseVisualStyleBackColor = True
        Me.ButtonSteamOpenFolder.Visible = False
        '
        'ButtonSteamSaveRestore
        '
        Me.ButtonSteamSaveRestore.FlatAppearance.BorderSize = 0
        Me.ButtonSteamSaveRestore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSteamSaveRestore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonSteamSaveRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSteamSaveRestore.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSteamSaveRestore.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonSteamSaveRestore.Image = CType(resources.GetObject("ButtonSteamSaveRestore.Image"), System.Drawing.Image)
        Me.ButtonSteamSaveRestore.Location = New System.Drawing.Point(8, 265)
        Me.ButtonSteamSaveRestore.Name = "ButtonSteamSaveRestore"
        Me.ButtonSteamSaveRestore.Size = New System.Drawing.Size(163, 44)
        Me.ButtonSteamSaveRestore.TabIndex = 13
        Me.ButtonSteamSaveRestore.TabStop = False
        Me.ButtonSteamSaveRestore.Text = "Save/Restore"
        Me.ButtonSteamSaveRestore.UseVisualStyleBackColor = True
        Me.ButtonSteamSaveRestore.Visible = False
        '
        'LabelSteamID
        '
        Me.LabelSteamID.AutoSize = True
        Me.LabelSteamID.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSteamID.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelSteamID.Location = New System.Drawing.Point(8, 39)
        Me.LabelSteamID.Name = "LabelSteamID"
        Me.LabelSteamID.Size = New System.Drawing.Size(60, 15)
        Me.LabelSteamID.TabIndex = 12
        Me.LabelSteamID.Text = "Steam ID :"
        '
        'ComboBoxSteamID
        '
        Me.ComboBoxSteamID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSteamID.FormattingEnabled = True
        Me.ComboBoxSteamID.Location = New System.Drawing.Point(68, 36)
        Me.ComboBoxSteamID.Name = "ComboBoxSteamID"
        Me.ComboBoxSteamID.Size = New System.Drawing.Size(103, 21)
        Me.ComboBoxSteamID.TabIndex = 11
        Me.ComboBoxSteamID.TabStop = False
        '
        'ComboBoxSteamFromList
        '
        Me.ComboBoxSteamFromList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSteamFromList.FormattingEnabled = True
        Me.ComboBoxSteamFromList.Items.AddRange(New Object() {"Steam Cloud", "SGM Storage"})
        Me.ComboBoxSteamFromList.Location = New System.Drawing.Point(68, 9)
        Me.ComboBoxSteamFromList.Name = "ComboBoxSteamFromList"
        Me.ComboBoxSteamFromList.Size = New System.Drawing.Size(103, 21)
        Me.ComboBoxSteamFromList.TabIndex = 10
        Me.ComboBoxSteamFromList.TabStop = False
        '
        'LabelSteamCloudFrom
        '
        Me.LabelSteamCloudFrom.AutoSize = True
        Me.LabelSteamCloudFrom.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSteamCloudFrom.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelSteamCloudFrom.Location = New System.Drawing.Point(8, 12)
        Me.LabelSteamCloudFrom.Name = "LabelSteamCloudFrom"
        Me.LabelSteamCloudFrom.Size = New System.Drawing.Size(42, 15)
        Me.LabelSteamCloudFrom.TabIndex = 9
        Me.LabelSteamCloudFrom.Text = "From :"
        '
        'ListBoxSteamCloud
        '
        Me.ListBoxSteamCloud.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxSteamCloud.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListBoxSteamCloud.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxSteamCloud.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.ListBoxSteamCloud.FormattingEnabled = True
        Me.ListBoxSteamCloud.ItemHeight = 16
        Me.ListBoxSteamCloud.Location = New System.Drawing.Point(177, 0)
        Me.ListBoxSteamCloud.Name = "ListBoxSteamCloud"
        Me.ListBoxSteamCloud.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ListBoxSteamCloud.Size = New System.Drawing.Size(450, 312)
        Me.ListBoxSteamCloud.Sorted = True
        Me.ListBoxSteamCloud.TabIndex = 8
        Me.ListBoxSteamCloud.TabStop = False
        '
        'TabPageCustompaths
        '
        Me.TabPageCustompaths.Controls.Add(Me.LabelListCountCustomPaths)
        Me.TabPageCustompaths.Controls.Add(Me.ButtonCustomRequest)
        Me.TabPageCustompaths.Controls.Add(Me.ButtonCustomDisable)
        Me.TabPageCustompaths.Controls.Add(Me.ButtonCustomEnable)
        Me.TabPageCustompaths.Controls.Add(Me.ButtonCustomDelete)
        Me.TabPageCustompaths.Controls.Add(Me.ButtonCustomAdd)
        Me.TabPageCustompaths.Controls.Add(Me.LabelGameName)
        Me.TabPageCustompaths.Controls.Add(Me.TextBoxCustomPath)
        Me.TabPageCustompaths.Controls.Add(Me.ListBoxCustomPaths)
        Me.TabPageCustompaths.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCustompaths.Name = "TabPageCustompaths"
        Me.TabPageCustompaths.Size = New System.Drawing.Size(627, 312)
        Me.TabPageCustompaths.TabIndex = 3
        Me.TabPageCustompaths.Text = "Custom paths"
        Me.TabPageCustompaths.UseVisualStyleBackColor = True
        '
        'LabelListCountCustomPaths
        '
        Me.LabelListCountCustomPaths.AutoSize = True
        Me.LabelListCountCustomPaths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListCountCustomPaths.Location = New System.Drawing.Point(585, 292)
        Me.LabelListCountCustomPaths.Name = "LabelListCountCustomPaths"
        Me.LabelListCountCustomPaths.Size = New System.Drawing.Size(14, 13)
        Me.LabelListCountCustomPaths.TabIndex = 22
        Me.LabelListCountCustomPaths.Text = "0"
        '
        'ButtonCustomRequest
        '
        Me.ButtonCustomRequest.Enabled = False
        Me.ButtonCustomRequest.FlatAppearance.BorderSize = 0
        Me.ButtonCustomRequest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomRequest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomRequest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCustomRequest.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCustomRequest.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonCustomRequest.Image = CType(resources.GetObject("ButtonCustomRequest.Image"), System.Drawing.Image)
        Me.ButtonCustomRequest.Location = New System.Drawing.Point(8, 203)
        Me.ButtonCustomRequest.Name = "ButtonCustomRequest"
        Me.ButtonCustomRequest.Size = New System.Drawing.Size(163, 44)
        Me.ButtonCustomRequest.TabIndex = 16
        Me.ButtonCustomRequest.TabStop = False
        Me.ButtonCustomRequest.Text = "Request"
        Me.ButtonCustomRequest.UseVisualStyleBackColor = True
        '
        'ButtonCustomDisable
        '
        Me.ButtonCustomDisable.Enabled = False
        Me.ButtonCustomDisable.FlatAppearance.BorderSize = 0
        Me.ButtonCustomDisable.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomDisable.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomDisable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCustomDisable.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCustomDisable.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonCustomDisable.Image = CType(resources.GetObject("ButtonCustomDisable.Image"), System.Drawing.Image)
        Me.ButtonCustomDisable.Location = New System.Drawing.Point(8, 153)
        Me.ButtonCustomDisable.Name = "ButtonCustomDisable"
        Me.ButtonCustomDisable.Size = New System.Drawing.Size(163, 44)
        Me.ButtonCustomDisable.TabIndex = 15
        Me.ButtonCustomDisable.TabStop = False
        Me.ButtonCustomDisable.Text = "Disable"
        Me.ButtonCustomDisable.UseVisualStyleBackColor = True
        '
        'ButtonCustomEnable
        '
        Me.ButtonCustomEnable.Enabled = False
        Me.ButtonCustomEnable.FlatAppearance.BorderSize = 0
        Me.ButtonCustomEnable.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomEnable.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomEnable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCustomEnable.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCustomEnable.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonCustomEnable.Image = CType(resources.GetObject("ButtonCustomEnable.Image"), System.Drawing.Image)
        Me.ButtonCustomEnable.Location = New System.Drawing.Point(8, 103)
        Me.ButtonCustomEnable.Name = "ButtonCustomEnable"
        Me.ButtonCustomEnable.Size = New System.Drawing.Size(163, 44)
        Me.ButtonCustomEnable.TabIndex = 14
        Me.ButtonCustomEnable.TabStop = False
        Me.ButtonCustomEnable.Text = "Enable"
        Me.ButtonCustomEnable.UseVisualStyleBackColor = True
        '
        'ButtonCustomDelete
        '
        Me.ButtonCustomDelete.Enabled = False
        Me.ButtonCustomDelete.FlatAppearance.BorderSize = 0
        Me.ButtonCustomDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCustomDelete.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCustomDelete.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonCustomDelete.Image = CType(resources.GetObject("ButtonCustomDelete.Image"), System.Drawing.Image)
        Me.ButtonCustomDelete.Location = New System.Drawing.Point(8, 53)
        Me.ButtonCustomDelete.Name = "ButtonCustomDelete"
        Me.ButtonCustomDelete.Size = New System.Drawing.Size(163, 44)
        Me.ButtonCustomDelete.TabIndex = 13
        Me.ButtonCustomDelete.TabStop = False
        Me.ButtonCustomDelete.Text = "Delete"
        Me.ButtonCustomDelete.UseVisualStyleBackColor = True
        '
        'ButtonCustomAdd
        '
        Me.ButtonCustomAdd.Enabled = False
        Me.ButtonCustomAdd.FlatAppearance.BorderSize = 0
        Me.ButtonCustomAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCustomAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCustomAdd.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCustomAdd.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonCustomAdd.Image = CType(resources.GetObject("ButtonCustomAdd.Image"), System.Drawing.Image)
        Me.ButtonCustomAdd.Location = New System.Drawing.Point(8, 3)
        Me.ButtonCustomAdd.Name = "ButtonCustomAdd"
        Me.ButtonCustomAdd.Size = New System.Drawing.Size(163, 44)
        Me.ButtonCustomAdd.TabIndex = 12
        Me.ButtonCustomAdd.TabStop = False
        Me.ButtonCustomAdd.Text = "Add"
        Me.ButtonCustomAdd.UseVisualStyleBackColor = True
        '
        'LabelGameName
        '
        Me.LabelGameName.AutoSize = True
        Me.LabelGameName.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGameName.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelGameName.Location = New System.Drawing.Point(5, 270)
        Me.LabelGameName.Name = "LabelGameName"
        Me.LabelGameName.Size = New System.Drawing.Size(89, 16)
        Me.LabelGameName.TabIndex = 11
        Me.LabelGameName.Text = "Game name :"
        '
        'TextBoxCustomPath
        '
        Me.TextBoxCustomPath.Location = New System.Drawing.Point(8, 289)
        Me.TextBoxCustomPath.MaxLength = 20
        Me.TextBoxCustomPath.Name = "TextBoxCustomPath"
        Me.TextBoxCustomPath.Size = New System.Drawing.Size(163, 20)
        Me.TextBoxCustomPath.TabIndex = 10
        Me.TextBoxCustomPath.TabStop = False
        '
        'ListBoxCustomPaths
        '
        Me.ListBoxCustomPaths.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxCustomPaths.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListBoxCustomPaths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxCustomPaths.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.ListBoxCustomPaths.FormattingEnabled = True
        Me.ListBoxCustomPaths.Location = New System.Drawing.Point(177, 0)
        Me.ListBoxCustomPaths.Name = "ListBoxCustomPaths"
        Me.ListBoxCustomPaths.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxCustomPaths.Size = New System.Drawing.Size(450, 312)
        Me.ListBoxCustomPaths.Sorted = True
        Me.ListBoxCustomPaths.TabIndex = 9
        Me.ListBoxCustomPaths.TabStop = False
        '
        'TabPageIgnoredgames
        '
        Me.TabPageIgnoredgames.Controls.Add(Me.LabelListCountIgnored)
        Me.TabPageIgnoredgames.Controls.Add(Me.ButtonIgnoredRemove)
        Me.TabPageIgnoredgames.Controls.Add(Me.ListBoxIgnore)
        Me.TabPageIgnoredgames.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIgnoredgames.Name = "TabPageIgnoredgames"
        Me.TabPageIgnoredgames.Size = New System.Drawing.Size(627, 312)
        Me.TabPageIgnoredgames.TabIndex = 4
        Me.TabPageIgnoredgames.Text = "Ignored games"
        Me.TabPageIgnoredgames.UseVisualStyleBackColor = True
        '
        'LabelListCountIgnored
        '
        Me.LabelListCountIgnored.AutoSize = True
        Me.LabelListCountIgnored.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListCountIgnored.Location = New System.Drawing.Point(585, 292)
        Me.LabelListCountIgnored.Name = "LabelListCountIgnored"
        Me.LabelListCountIgnored.Size = New System.Drawing.Size(14, 13)
        Me.LabelListCountIgnored.TabIndex = 23
        Me.LabelListCountIgnored.Text = "0"
        '
        'ButtonIgnoredRemove
        '
        Me.ButtonIgnoredRemove.FlatAppearance.BorderSize = 0
        Me.ButtonIgnoredRemove.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonIgnoredRemove.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonIgnoredRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonIgnoredRemove.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonIgnoredRemove.ForeColor = System.Drawing.Color.LimeGreen
        Me.ButtonIgnoredRemove.Image = CType(resources.GetObject("ButtonIgnoredRemove.Image"), System.Drawing.Image)
        Me.ButtonIgnoredRemove.Location = New System.Drawing.Point(8, 3)
        Me.ButtonIgnoredRemove.Name = "ButtonIgnoredRemove"
        Me.ButtonIgnoredRemove.Size = New System.Drawing.Size(163, 44)
        Me.ButtonIgnoredRemove.TabIndex = 5
        Me.ButtonIgnoredRemove.TabStop = False
        Me.ButtonIgnoredRemove.Text = "Remove"
        Me.ButtonIgnoredRemove.UseVisualStyleBackColor = True
        '
        'ListBoxIgnore
        '
        Me.ListBoxIgnore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxIgnore.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListBoxIgnore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxIgnore.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.ListBoxIgnore.FormattingEnabled = True
        Me.ListBoxIgnore.ItemHeight = 16
        Me.ListBoxIgnore.Location = New System.Drawing.Point(177, 0)
        Me.ListBoxIgnore.Name = "ListBoxIgnore"
        Me.ListBoxIgnore.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxIgnore.Size = New System.Drawing.Size(450, 312)
        Me.ListBoxIgnore.TabIndex = 4
        Me.ListBoxIgnore.TabStop = False
        '
        'LabelSteamPath
        '
        Me.LabelSteamPath.AutoSize = True
        Me.LabelSteamPath.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSteamPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelSteamPath.Location = New System.Drawing.Point(6, 439)
        Me.LabelSteamPath.Name = "LabelSteamPath"
        Me.LabelSteamPath.Size = New System.Drawing.Size(132, 14)
        Me.LabelSteamPath.TabIndex = 64
        Me.LabelSteamPath.Text = "STEAM IS NOT DETECTED"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FTPToolStripMenuItem, Me.PlaySafeToolStripMenuItem, Me.DropboxToolStripMenuItem, Me.SkyDriveToolStripMenuItem, Me.ConfigureToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 573)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(228, 40)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FTPToolStripMenuItem
        '
        Me.FTPToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FTPToolStripMenuItem.Image = CType(resources.GetObject("FTPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FTPToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FTPToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.FTPToolStripMenuItem.Name = "FTPToolStripMenuItem"
        Me.FTPToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'PlaySafeToolStripMenuItem
        '
        Me.PlaySafeToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PlaySafeToolStripMenuItem.Image = My.Resources.Resources.Icon_PlaySafe_0
        Me.PlaySafeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PlaySafeToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.PlaySafeToolStripMenuItem.Name = "PlaySafeToolStripMenuItem"
        Me.PlaySafeToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'DropboxToolStripMenuItem
        '
        Me.DropboxToolStripMenuItem.Image = My.Resources.Resources.Icon_Dropbox_0
        Me.DropboxToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DropboxToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.DropboxToolStripMenuItem.Name = "DropboxToolStripMenuItem"
        Me.DropboxToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'SkyDriveToolStripMenuItem
        '
        Me.SkyDriveToolStripMenuItem.Image = My.Resources.Resources.Icon_SkyDrive_0
        Me.SkyDriveToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SkyDriveToolStripMenuItem.Name = "SkyDriveToolStripMenuItem"
        Me.SkyDriveToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'ConfigureToolStripMenuItem
        '
        Me.ConfigureToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConfigureToolStripMenuItem.Image = CType(resources.GetObject("ConfigureToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConfigureToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ConfigureToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.ConfigureToolStripMenuItem.Name = "ConfigureToolStripMenuItem"
        Me.ConfigureToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'MenuStrip2
        '
        Me.MenuStrip2.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ContactToolStripMenuItem, Me.SupportedGamesToolStripMenuItem, Me.DonateToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 613)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(228, 40)
        Me.MenuStrip2.TabIndex = 7
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject("HelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'ContactToolStripMenuItem
        '
        Me.ContactToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ContactToolStripMenuItem.Image = CType(resources.GetObject("ContactToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContactToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ContactToolStripMenuItem.Name = "ContactToolStripMenuItem"
        Me.ContactToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'SupportedGamesToolStripMenuItem
        '
        Me.SupportedGamesToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SupportedGamesToolStripMenuItem.Image = CType(resources.GetObject("SupportedGamesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupportedGamesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SupportedGamesToolStripMenuItem.Name = "SupportedGamesToolStripMenuItem"
        Me.SupportedGamesToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DonateToolStripMenuItem.Image = CType(resources.GetObject("DonateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DonateToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(44, 36)
        '
        'TimerOpenMenu
        '
        Me.TimerOpenMenu.Interval = 1
        '
        'TimerCloseMenu
        '
        Me.TimerCloseMenu.Interval = 1
        '
        'GroupBoxUpdater
        '
        Me.GroupBoxUpdater.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxUpdater.Controls.Add(Me.ButtonDownloadUpdate)
        Me.GroupBoxUpdater.Controls.Add(Me.ProgressBarDownload)
        Me.GroupBoxUpdater.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxUpdater.Location = New System.Drawing.Point(220, 498)
        Me.GroupBoxUpdater.Name = "GroupBoxUpdater"
        Me.GroupBoxUpdater.Size = New System.Drawing.Size(182, 72)
        Me.GroupBoxUpdater.TabIndex = 9
        Me.GroupBoxUpdater.TabStop = False
        Me.GroupBoxUpdater.Text = "Update"
        '
        'ButtonDownloadUpdate
        '
        Me.ButtonDownloadUpdate.FlatAppearance.BorderSize = 0
        Me.ButtonDownloadUpdate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonDownloadUpdate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonDownloadUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDownloadUpdate.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDownloadUpdate.ForeColor = System.Drawing.Color.Olive
        Me.ButtonDownloadUpdate.Image = My.Resources.Resources.DownloadButton
        Me.ButtonDownloadUpdate.Location = New System.Drawing.Point(6, 19)
        Me.ButtonDownloadUpdate.Name = "ButtonDownloadUpdate"
        Me.ButtonDownloadUpdate.Size = New System.Drawing.Size(170, 42)
        Me.ButtonDownloadUpdate.TabIndex = 9
        Me.ButtonDownloadUpdate.TabStop = False
        Me.ButtonDownloadUpdate.Text = "Download"
        Me.ButtonDownloadUpdate.UseVisualStyleBackColor = True
        '
        'ProgressBarDownload
        '
        Me.ProgressBarDownload.Location = New System.Drawing.Point(6, 19)
        Me.ProgressBarDownload.Name = "ProgressBarDownload"
        Me.ProgressBarDownload.Size = New System.Drawing.Size(170, 47)
        Me.ProgressBarDownload.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBarDownload.TabIndex = 1
        Me.ProgressBarDownload.Visible = False
        '
        'TimerCloseUpdater
        '
        Me.TimerCloseUpdater.Interval = 1
        '
        'PictureBoxMenu
        '
        Me.PictureBoxMenu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxMenu.Image = My.Resources.Resources.MainPicture_1
        Me.PictureBoxMenu.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxMenu.Name = "PictureBoxMenu"
        Me.PictureBoxMenu.Size = New System.Drawing.Size(300, 100)
        Me.PictureBoxMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMenu.TabIndex = 5
        Me.PictureBoxMenu.TabStop = False
        '
        'ButtonRestore
        '
        Me.ButtonRestore.FlatAppearance.BorderSize = 0
        Me.ButtonRestore.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonRestore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRestore.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRestore.ForeColor = System.Drawing.Color.LawnGreen
        Me.ButtonRestore.Image = My.Resources.Resources.ButtonRestore_0
        Me.ButtonRestore.Location = New System.Drawing.Point(503, 450)
        Me.ButtonRestore.Name = "ButtonRestore"
        Me.ButtonRestore.Size = New System.Drawing.Size(130, 42)
        Me.ButtonRestore.TabIndex = 3
        Me.ButtonRestore.TabStop = False
        Me.ButtonRestore.Text = "Restore"
        Me.ButtonRestore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRestore.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.FlatAppearance.BorderSize = 0
        Me.ButtonSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSave.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.ForeColor = System.Drawing.Color.LawnGreen
        Me.ButtonSave.Image = My.Resources.Resources.ButtonSave_0
        Me.ButtonSave.Location = New System.Drawing.Point(0, 450)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(130, 42)
        Me.ButtonSave.TabIndex = 2
        Me.ButtonSave.TabStop = False
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'LabelOnlineInfo
        '
        Me.LabelOnlineInfo.AutoSize = True
        Me.LabelOnlineInfo.BackColor = System.Drawing.Color.Transparent
        Me.LabelOnlineInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOnlineInfo.ForeColor = System.Drawing.Color.Silver
        Me.LabelOnlineInfo.Location = New System.Drawing.Point(335, 110)
        Me.LabelOnlineInfo.Name = "LabelOnlineInfo"
        Me.LabelOnlineInfo.Size = New System.Drawing.Size(221, 13)
        Me.LabelOnlineInfo.TabIndex = 10
        Me.LabelOnlineInfo.Text = "Info : Savegame Manager - Welcome Home !"
        '
        'TimerOpenForm
        '
        Me.TimerOpenForm.Interval = 1
        '
        'TimerCloseForm
        '
        Me.TimerCloseForm.Interval = 1
        '
        'GroupBoxConfigure
        '
        Me.GroupBoxConfigure.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxConfigure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBoxConfigure.Controls.Add(Me.ComboBoxDatabaseSelection)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelDatabaseSelection)
        Me.GroupBoxConfigure.Controls.Add(Me.PictureBoxCheckbox7)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelOpenMenuOnStart)
        Me.GroupBoxConfigure.Controls.Add(Me.PictureBoxCheckbox6)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelStartWithWindows)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelFullPlaySafeSupport)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelHideSteamGames)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelEnableWarnings)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelAutoGetList)
        Me.GroupBoxConfigure.Controls.Add(Me.PictureBoxCheckbox4)
        Me.GroupBoxConfigure.Controls.Add(Me.PictureBoxCheckbox3)
        Me.GroupBoxConfigure.Controls.Add(Me.PictureBoxCheckbox2)
        Me.GroupBoxConfigure.Controls.Add(Me.PictureBoxCheckbox1)
        Me.GroupBoxConfigure.Controls.Add(Me.License)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelSteamPath)
        Me.GroupBoxConfigure.Controls.Add(Me.ComboBoxSelectionMode)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelSelectionMode)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelManagerOptions)
        Me.GroupBoxConfigure.Controls.Add(Me.RadioButtonSkinWinter)
        Me.GroupBoxConfigure.Controls.Add(Me.RadioButtonSkinAutumn)
        Me.GroupBoxConfigure.Controls.Add(Me.RadioButtonSkinSummer)
        Me.GroupBoxConfigure.Controls.Add(Me.RadioButtonSkinSpring)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelSkin)
        Me.GroupBoxConfigure.Controls.Add(Me.LabelStorageLocation)
        Me.GroupBoxConfigure.Controls.Add(Me.TextBoxStorageLocation)
        Me.GroupBoxConfigure.Controls.Add(Me.ButtonCloseConfig)
        Me.GroupBoxConfigure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxConfigure.Location = New System.Drawing.Point(641, 0)
        Me.GroupBoxConfigure.Name = "GroupBoxConfigure"
        Me.GroupBoxConfigure.Size = New System.Drawing.Size(368, 492)
        Me.GroupBoxConfigure.TabIndex = 12
        Me.GroupBoxConfigure.TabStop = False
        Me.GroupBoxConfigure.Visible = False
        '
        'ComboBoxDatabaseSelection
        '
        Me.ComboBoxDatabaseSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDatabaseSelection.FormattingEnabled = True
        Me.ComboBoxDatabaseSelection.Items.AddRange(New Object() {"Local", "Internet (SGM)", "Internet (database.example/list)"})
        Me.ComboBoxDatabaseSelection.Location = New System.Drawing.Point(211, 178)
        Me.ComboBoxDatabaseSelection.Name = "ComboBoxDatabaseSelection"
        Me.ComboBoxDatabaseSelection.Size = New System.Drawing.Size(151, 24)
        Me.ComboBoxDatabaseSelection.TabIndex = 82
        Me.ComboBoxDatabaseSelection.TabStop = False
        '
        'LabelDatabaseSelection
        '
        Me.LabelDatabaseSelection.AutoSize = True
        Me.LabelDatabaseSelection.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelDatabaseSelection.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelDatabaseSelection.Location = New System.Drawing.Point(6, 181)
        Me.LabelDatabaseSelection.Name = "LabelDatabaseSelection"
        Me.LabelDatabaseSelection.Size = New System.Drawing.Size(127, 16)
        Me.LabelDatabaseSelection.TabIndex = 81
        Me.LabelDatabaseSelection.Text = "Database selection :"
        '
        'PictureBoxCheckbox7
        '
        Me.PictureBoxCheckbox7.Image = My.Resources.Resources.checkbox_0
        Me.PictureBoxCheckbox7.Location = New System.Drawing.Point(6, 380)
        Me.PictureBoxCheckbox7.Name = "PictureBoxCheckbox7"
        Me.PictureBoxCheckbox7.Size = New System.Drawing.Size(22, 20)
        Me.PictureBoxCheckbox7.TabIndex = 80
        Me.PictureBoxCheckbox7.TabStop = False
        '
        'LabelOpenMenuOnStart
        '
        Me.LabelOpenMenuOnStart.AutoSize = True
        Me.LabelOpenMenuOnStart.Location = New System.Drawing.Point(34, 384)
        Me.LabelOpenMenuOnStart.Name = "LabelOpenMenuOnStart"
        Me.LabelOpenMenuOnStart.Size = New System.Drawing.Size(123, 16)
        Me.LabelOpenMenuOnStart.TabIndex = 79
        Me.LabelOpenMenuOnStart.Text = "Open menu on start"
        '
        'PictureBoxCheckbox6
        '
        Me.PictureBoxCheckbox6.Image = My.Resources.Resources.checkbox_0
        Me.PictureBoxCheckbox6.Location = New System.Drawing.Point(6, 354)
        Me.PictureBoxCheckbox6.Name = "PictureBoxCheckbox6"
        Me.PictureBoxCheckbox6.Size = New System.Drawing.Size(22, 20)
        Me.PictureBoxCheckbox6.TabIndex = 78
        Me.PictureBoxCheckbox6.TabStop = False
        '
        'LabelStartWithWindows
        '
        Me.LabelStartWithWindows.AutoSize = True
        Me.LabelStartWithWindows.Location = New System.Drawing.Point(34, 358)
        Me.LabelStartWithWindows.Name = "LabelStartWithWindows"
        Me.LabelStartWithWindows.Size = New System.Drawing.Size(120, 16)
        Me.LabelStartWithWindows.TabIndex = 77
        Me.LabelStartWithWindows.Text = "Start with Windows"
        '
        'LabelFullPlaySafeSupport
        '
        Me.LabelFullPlaySafeSupport.AutoSize = True
        Me.LabelFullPlaySafeSupport.Location = New System.Drawing.Point(34, 332)
        Me.LabelFullPlaySafeSupport.Name = "LabelFullPlaySafeSupport"
        Me.LabelFullPlaySafeSupport.Size = New System.Drawing.Size(135, 16)
        Me.LabelFullPlaySafeSupport.TabIndex = 74
        Me.LabelFullPlaySafeSupport.Text = "Full PlaySafe! support"
        '
        'LabelHideSteamGames
        '
        Me.LabelHideSteamGames.AutoSize = True
        Me.LabelHideSteamGames.Location = New System.Drawing.Point(34, 306)
        Me.LabelHideSteamGames.Name = "LabelHideSteamGames"
        Me.LabelHideSteamGames.Size = New System.Drawing.Size(173, 16)
        Me.LabelHideSteamGames.TabIndex = 73
        Me.LabelHideSteamGames.Text = "Hide Steam common games"
        '
        'LabelEnableWarnings
        '
        Me.LabelEnableWarnings.AutoSize = True
        Me.LabelEnableWarnings.Location = New System.Drawing.Point(34, 280)
        Me.LabelEnableWarnings.Name = "LabelEnableWarnings"
        Me.LabelEnableWarnings.Size = New System.Drawing.Size(103, 16)
        Me.LabelEnableWarnings.TabIndex = 72
        Me.LabelEnableWarnings.Text = "Enable warnings"
        '
        'LabelAutoGetList
        '
        Me.LabelAutoGetList.AutoSize = True
        Me.LabelAutoGetList.Location = New System.Drawing.Point(34, 254)
        Me.LabelAutoGetList.Name = "LabelAutoGetList"
        Me.LabelAutoGetList.Size = New System.Drawing.Size(119, 16)
        Me.LabelAutoGetList.TabIndex = 71
        Me.LabelAutoGetList.Text = "Get lists on startup"
        '
        'PictureBoxCheckbox4
        '
        Me.PictureBoxCheckbox4.Image = My.Resources.Resources.checkbox_0
        Me.PictureBoxCheckbox4.Location = New System.Drawing.Point(6, 328)
        Me.PictureBoxCheckbox4.Name = "PictureBoxCheckbox4"
        Me.PictureBoxCheckbox4.Size = New System.Drawing.Size(22, 20)
        Me.PictureBoxCheckbox4.TabIndex = 70
        Me.PictureBoxCheckbox4.TabStop = False
        '
        'PictureBoxCheckbox3
        '
        Me.PictureBoxCheckbox3.Image = My.Resources.Resources.checkbox_0
        Me.PictureBoxCheckbox3.Location = New System.Drawing.Point(6, 302)
        Me.PictureBoxCheckbox3.Name = "PictureBoxCheckbox3"
        Me.PictureBoxCheckbox3.Size = New System.Drawing.Size(22, 20)
        Me.PictureBoxCheckbox3.TabIndex = 69
        Me.PictureBoxCheckbox3.TabStop = False
        '
        'PictureBoxCheckbox2
        '
        Me.PictureBoxCheckbox2.Image = My.Resources.Resources.checkbox_0
        Me.PictureBoxCheckbox2.Location = New System.Drawing.Point(6, 276)
        Me.PictureBoxCheckbox2.Name = "PictureBoxCheckbox2"
        Me.PictureBoxCheckbox2.Size = New System.Drawing.Size(22, 20)
        Me.PictureBoxCheckbox2.TabIndex = 68
        Me.PictureBoxCheckbox2.TabStop = False
        '
        'PictureBoxCheckbox1
        '
        Me.PictureBoxCheckbox1.Image = My.Resources.Resources.checkbox_0
        Me.PictureBoxCheckbox1.Location = New System.Drawing.Point(6, 250)
        Me.PictureBoxCheckbox1.Name = "PictureBoxCheckbox1"
        Me.PictureBoxCheckbox1.Size = New System.Drawing.Size(22, 20)
        Me.PictureBoxCheckbox1.TabIndex = 67
        Me.PictureBoxCheckbox1.TabStop = False
        '
        'License
        '
        Me.License.Cursor = System.Windows.Forms.Cursors.Hand
        Me.License.Image = CType(resources.GetObject("License.Image"), System.Drawing.Image)
        Me.License.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.License.Location = New System.Drawing.Point(280, 455)
        Me.License.Name = "License"
        Me.License.Size = New System.Drawing.Size(88, 31)
        Me.License.TabIndex = 66
        Me.License.TabStop = False
        '
        'ComboBoxSelectionMode
        '
        Me.ComboBoxSelectionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSelectionMode.FormattingEnabled = True
        Me.ComboBoxSelectionMode.Items.AddRange(New Object() {"Multi Extended", "Multi Simple", "One"})
        Me.ComboBoxSelectionMode.Location = New System.Drawing.Point(211, 142)
        Me.ComboBoxSelectionMode.Name = "ComboBoxSelectionMode"
        Me.ComboBoxSelectionMode.Size = New System.Drawing.Size(151, 24)
        Me.ComboBoxSelectionMode.TabIndex = 63
        Me.ComboBoxSelectionMode.TabStop = False
        '
        'LabelSelectionMode
        '
        Me.LabelSelectionMode.AutoSize = True
        Me.LabelSelectionMode.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelSelectionMode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelSelectionMode.Location = New System.Drawing.Point(6, 145)
        Me.LabelSelectionMode.Name = "LabelSelectionMode"
        Me.LabelSelectionMode.Size = New System.Drawing.Size(106, 16)
        Me.LabelSelectionMode.TabIndex = 62
        Me.LabelSelectionMode.Text = "Selection mode :"
        '
        'LabelManagerOptions
        '
        Me.LabelManagerOptions.AutoSize = True
        Me.LabelManagerOptions.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelManagerOptions.Location = New System.Drawing.Point(6, 231)
        Me.LabelManagerOptions.Name = "LabelManagerOptions"
        Me.LabelManagerOptions.Size = New System.Drawing.Size(112, 16)
        Me.LabelManagerOptions.TabIndex = 9
        Me.LabelManagerOptions.Text = "Manager options :"
        '
        'RadioButtonSkinWinter
        '
        Me.RadioButtonSkinWinter.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonSkinWinter.Location = New System.Drawing.Point(225, 97)
        Me.RadioButtonSkinWinter.Name = "RadioButtonSkinWinter"
        Me.RadioButtonSkinWinter.Size = New System.Drawing.Size(67, 26)
        Me.RadioButtonSkinWinter.TabIndex = 8
        Me.RadioButtonSkinWinter.Text = "Winter"
        Me.RadioButtonSkinWinter.UseVisualStyleBackColor = True
        '
        'RadioButtonSkinAutumn
        '
        Me.RadioButtonSkinAutumn.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonSkinAutumn.Location = New System.Drawing.Point(152, 97)
        Me.RadioButtonSkinAutumn.Name = "RadioButtonSkinAutumn"
        Me.RadioButtonSkinAutumn.Size = New System.Drawing.Size(67, 26)
        Me.RadioButtonSkinAutumn.TabIndex = 7
        Me.RadioButtonSkinAutumn.Text = "Autumn"
        Me.RadioButtonSkinAutumn.UseVisualStyleBackColor = True
        '
        'RadioButtonSkinSummer
        '
        Me.RadioButtonSkinSummer.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonSkinSummer.Location = New System.Drawing.Point(79, 97)
        Me.RadioButtonSkinSummer.Name = "RadioButtonSkinSummer"
        Me.RadioButtonSkinSummer.Size = New System.Drawing.Size(67, 26)
        Me.RadioButtonSkinSummer.TabIndex = 6
        Me.RadioButtonSkinSummer.Text = "Summer"
        Me.RadioButtonSkinSummer.UseVisualStyleBackColor = True
        '
        'RadioButtonSkinSpring
        '
        Me.RadioButtonSkinSpring.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonSkinSpring.Checked = True
        Me.RadioButtonSkinSpring.Location = New System.Drawing.Point(6, 97)
        Me.RadioButtonSkinSpring.Name = "RadioButtonSkinSpring"
        Me.RadioButtonSkinSpring.Size = New System.Drawing.Size(67, 26)
        Me.RadioButtonSkinSpring.TabIndex = 5
        Me.RadioButtonSkinSpring.TabStop = True
        Me.RadioButtonSkinSpring.Text = "Spring"
        Me.RadioButtonSkinSpring.UseVisualStyleBackColor = True
        '
        'LabelSkin
        '
        Me.LabelSkin.AutoSize = True
        Me.LabelSkin.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelSkin.Location = New System.Drawing.Point(6, 78)
        Me.LabelSkin.Name = "LabelSkin"
        Me.LabelSkin.Size = New System.Drawing.Size(42, 16)
        Me.LabelSkin.TabIndex = 4
        Me.LabelSkin.Text = "Skin :"
        '
        'LabelStorageLocation
        '
        Me.LabelStorageLocation.AutoSize = True
        Me.LabelStorageLocation.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelStorageLocation.Location = New System.Drawing.Point(6, 18)
        Me.LabelStorageLocation.Name = "LabelStorageLocation"
        Me.LabelStorageLocation.Size = New System.Drawing.Size(110, 16)
        Me.LabelStorageLocation.TabIndex = 3
        Me.LabelStorageLocation.Text = "Storage location :"
        '
        'TextBoxStorageLocation
        '
        Me.TextBoxStorageLocation.BackColor = System.Drawing.Color.DimGray
        Me.TextBoxStorageLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxStorageLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxStorageLocation.ForeColor = System.Drawing.Color.LawnGreen
        Me.TextBoxStorageLocation.Location = New System.Drawing.Point(6, 37)
        Me.TextBoxStorageLocation.Name = "TextBoxStorageLocation"
        Me.TextBoxStorageLocation.ReadOnly = True
        Me.TextBoxStorageLocation.Size = New System.Drawing.Size(356, 22)
        Me.TextBoxStorageLocation.TabIndex = 1
        Me.TextBoxStorageLocation.TabStop = False
        '
        'ButtonCloseConfig
        '
        Me.ButtonCloseConfig.FlatAppearance.BorderSize = 0
        Me.ButtonCloseConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCloseConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCloseConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCloseConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCloseConfig.Image = My.Resources.Resources.GreenButton
        Me.ButtonCloseConfig.Location = New System.Drawing.Point(6, 456)
        Me.ButtonCloseConfig.Name = "ButtonCloseConfig"
        Me.ButtonCloseConfig.Size = New System.Drawing.Size(119, 30)
        Me.ButtonCloseConfig.TabIndex = 0
        Me.ButtonCloseConfig.TabStop = False
        Me.ButtonCloseConfig.Text = "Close"
        Me.ButtonCloseConfig.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.Personal
        '
        'GroupBoxOther
        '
        Me.GroupBoxOther.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxOther.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBoxOther.Controls.Add(Me.LabelMailSubject)
        Me.GroupBoxOther.Controls.Add(Me.RichTextboxContact)
        Me.GroupBoxOther.Controls.Add(Me.ComboBoxContact)
        Me.GroupBoxOther.Controls.Add(Me.ButtonSendMail)
        Me.GroupBoxOther.Controls.Add(Me.RichTextBoxOther)
        Me.GroupBoxOther.Controls.Add(Me.ButtonCloseOther)
        Me.GroupBoxOther.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxOther.Location = New System.Drawing.Point(641, 498)
        Me.GroupBoxOther.Name = "GroupBoxOther"
        Me.GroupBoxOther.Size = New System.Drawing.Size(368, 492)
        Me.GroupBoxOther.TabIndex = 13
        Me.GroupBoxOther.TabStop = False
        Me.GroupBoxOther.Visible = False
        '
        'LabelMailSubject
        '
        Me.LabelMailSubject.AutoSize = True
        Me.LabelMailSubject.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelMailSubject.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelMailSubject.Location = New System.Drawing.Point(6, 156)
        Me.LabelMailSubject.Name = "LabelMailSubject"
        Me.LabelMailSubject.Size = New System.Drawing.Size(60, 16)
        Me.LabelMailSubject.TabIndex = 54
        Me.LabelMailSubject.Text = "Subject :"
        Me.LabelMailSubject.Visible = False
        '
        'RichTextboxContact
        '
        Me.RichTextboxContact.BackColor = System.Drawing.Color.DimGray
        Me.RichTextboxContact.ForeColor = System.Drawing.Color.SpringGreen
        Me.RichTextboxContact.Location = New System.Drawing.Point(6, 205)
        Me.RichTextboxContact.Name = "RichTextboxContact"
        Me.RichTextboxContact.Size = New System.Drawing.Size(356, 234)
        Me.RichTextboxContact.TabIndex = 54
        Me.RichTextboxContact.TabStop = False
        Me.RichTextboxContact.Text = "Your Email (in order to answer you) : " & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "Your Message : "
        Me.RichTextboxContact.Visible = False
        '
        'ComboBoxContact
        '
        Me.ComboBoxContact.Items.AddRange(New Object() {"Apply to join team", "Contact", "Report a bug", "Request a feature", "Request a game"})
        Me.ComboBoxContact.Location = New System.Drawing.Point(6, 175)
        Me.ComboBoxContact.Name = "ComboBoxContact"
        Me.ComboBoxContact.Size = New System.Drawing.Size(147, 24)
        Me.ComboBoxContact.TabIndex = 53
        Me.ComboBoxContact.TabStop = False
        Me.ComboBoxContact.Text = "Contact"
        Me.ComboBoxContact.Visible = False
        '
        'ButtonSendMail
        '
        Me.ButtonSendMail.FlatAppearance.BorderSize = 0
        Me.ButtonSendMail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonSendMail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonSendMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSendMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSendMail.Image = My.Resources.Resources.GreenButton
        Me.ButtonSendMail.Location = New System.Drawing.Point(243, 456)
        Me.ButtonSendMail.Name = "ButtonSendMail"
        Me.ButtonSendMail.Size = New System.Drawing.Size(119, 30)
        Me.ButtonSendMail.TabIndex = 3
        Me.ButtonSendMail.TabStop = False
        Me.ButtonSendMail.Text = "Send"
        Me.ButtonSendMail.UseVisualStyleBackColor = True
        Me.ButtonSendMail.Visible = False
        '
        'RichTextBoxOther
        '
        Me.RichTextBoxOther.BackColor = System.Drawing.Color.DimGray
        Me.RichTextBoxOther.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxOther.Cursor = System.Windows.Forms.Cursors.Default
        Me.RichTextBoxOther.DetectUrls = False
        Me.RichTextBoxOther.ForeColor = System.Drawing.Color.SpringGreen
        Me.RichTextBoxOther.Location = New System.Drawing.Point(6, 21)
        Me.RichTextBoxOther.Name = "RichTextBoxOther"
        Me.RichTextBoxOther.ReadOnly = True
        Me.RichTextBoxOther.Size = New System.Drawing.Size(356, 429)
        Me.RichTextBoxOther.TabIndex = 1
        Me.RichTextBoxOther.TabStop = False
        Me.RichTextBoxOther.Text = ""
        Me.RichTextBoxOther.Visible = False
        '
        'ButtonCloseOther
        '
        Me.ButtonCloseOther.FlatAppearance.BorderSize = 0
        Me.ButtonCloseOther.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButtonCloseOther.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButtonCloseOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCloseOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCloseOther.Image = My.Resources.Resources.GreenButton
        Me.ButtonCloseOther.Location = New System.Drawing.Point(6, 456)
        Me.ButtonCloseOther.Name = "ButtonCloseOther"
        Me.ButtonCloseOther.Size = New System.Drawing.Size(119, 30)
        Me.ButtonCloseOther.TabIndex = 0
        Me.ButtonCloseOther.TabStop = False
        Me.ButtonCloseOther.Text = "Close"
        Me.ButtonCloseOther.UseVisualStyleBackColor = True
        '
        'RichTextBoxAbout
        '
        Me.RichTextBoxAbout.Location = New System.Drawing.Point(4, 498)
        Me.RichTextBoxAbout.Name = "RichTextBoxAbout"
        Me.RichTextBoxAbout.Size = New System.Drawing.Size(16, 16)
        Me.RichTextBoxAbout.TabIndex = 14
        Me.RichTextBoxAbout.TabStop = False
        Me.RichTextBoxAbout.Text = resources.GetString("RichTextBoxAbout.Text")
        '
        'RichTextBoxHelp
        '
        Me.RichTextBoxHelp.Location = New System.Drawing.Point(26, 498)
        Me.RichTextBoxHelp.Name = "RichTextBoxHelp"
        Me.RichTextBoxHelp.Size = New System.Drawing.Size(16, 16)
        Me.RichTextBoxHelp.TabIndex = 15
        Me.RichTextBoxHelp.TabStop = False
        Me.RichTextBoxHelp.Text = resources.GetString("RichTextBoxHelp.Text")
        '
        'RichTextBoxSupportedGames
        '
        Me.RichTextBoxSupportedGames.Location = New System.Drawing.Point(48, 498)
        Me.RichTextBoxSupportedGames.Name = "RichTextBoxSupportedGames"
        Me.RichTextBoxSupportedGames.Size = New System.Drawing.Size(16, 16)
        Me.RichTextBoxSupportedGames.TabIndex = 16
        Me.RichTextBoxSupportedGames.TabStop = False
        Me.RichTextBoxSupportedGames.Text = resources.GetString("RichTextBoxSupportedGames.Text")
        '
        'TimerPlaySafe
        '
        Me.TimerPlaySafe.Interval = 30000
        '
        'TrackBarProgress
        '
        Me.TrackBarProgress.Location = New System.Drawing.Point(0, 520)
        Me.TrackBarProgress.Maximum = 100
        Me.TrackBarProgress.Name = "TrackBarProgress"
        Me.TrackBarProgress.Size = New System.Drawing.Size(64, 45)
        Me.TrackBarProgress.TabIndex = 0
        Me.TrackBarProgress.TabStop = False
        Me.TrackBarProgress.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'PictureBoxProgressbarBack
        '
        Me.PictureBoxProgressbarBack.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxProgressbarBack.Image = CType(resources.GetObject("PictureBoxProgressbarBack.Image"), System.Drawing.Image)
        Me.PictureBoxProgressbarBack.Location = New System.Drawing.Point(136, 450)
        Me.PictureBoxProgressbarBack.Name = "PictureBoxProgressbarBack"
        Me.PictureBoxProgressbarBack.Size = New System.Drawing.Size(361, 42)
        Me.PictureBoxProgressbarBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxProgressbarBack.TabIndex = 17
        Me.PictureBoxProgressbarBack.TabStop = False
        Me.PictureBoxProgressbarBack.Visible = False
        '
        'PictureBoxProgressUpper
        '
        Me.PictureBoxProgressUpper.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxProgressUpper.Image = My.Resources.Resources.ProgressBar_Up
        Me.PictureBoxProgressUpper.Location = New System.Drawing.Point(139, 455)
        Me.PictureBoxProgressUpper.Name = "PictureBoxProgressUpper"
        Me.PictureBoxProgressUpper.Size = New System.Drawing.Size(5, 32)
        Me.PictureBoxProgressUpper.TabIndex = 18
        Me.PictureBoxProgressUpper.TabStop = False
        Me.PictureBoxProgressUpper.Visible = False
        '
        'TimerDropbox
        '
        Me.TimerDropbox.Interval = 30000
        '
        'TimerSkyDrive
        '
        Me.TimerSkyDrive.Interval = 30000
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(634, 492)
        Me.Controls.Add(Me.PictureBoxProgressUpper)
        Me.Controls.Add(Me.PictureBoxProgressbarBack)
        Me.Controls.Add(Me.TrackBarProgress)
        Me.Controls.Add(Me.RichTextBoxSupportedGames)
        Me.Controls.Add(Me.RichTextBoxHelp)
        Me.Controls.Add(Me.RichTextBoxAbout)
        Me.Controls.Add(Me.GroupBoxOther)
        Me.Controls.Add(Me.GroupBoxConfigure)
        Me.Controls.Add(Me.LabelOnlineInfo)
        Me.Controls.Add(Me.GroupBoxUpdater)
        Me.Controls.Add(Me.PictureBoxMenu)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonRestore)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 1040)
        Me.MinimumSize = New System.Drawing.Size(640, 520)
        Me.Name = "MainForm"
        Me.Opacity = 0.98R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Savegame Manager 2.4"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGames.ResumeLayout(False)
        Me.TabPageGames.PerformLayout()
        Me.TabPageStorage.ResumeLayout(False)
        Me.TabPageStorage.PerformLayout()
        Me.TabPageSteamCloud.ResumeLayout(False)
        Me.TabPageSteamCloud.PerformLayout()
        Me.TabPageCustompaths.ResumeLayout(False)
        Me.TabPageCustompaths.PerformLayout()
        Me.TabPageIgnoredgames.ResumeLayout(False)
        Me.TabPageIgnoredgames.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBoxUpdater.ResumeLayout(False)
        CType(Me.PictureBoxMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConfigure.ResumeLayout(False)
        Me.GroupBoxConfigure.PerformLayout()
        CType(Me.PictureBoxCheckbox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCheckbox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCheckbox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCheckbox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCheckbox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCheckbox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.License, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOther.ResumeLayout(False)
        Me.GroupBoxOther.PerformLayout()
        CType(Me.TrackBarProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxProgressbarBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxProgressUpper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
