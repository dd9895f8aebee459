Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.LetsPlay = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker6 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker7 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker8 = New System.ComponentModel.BackgroundWorker()
        Me.DownloadGameWorker = New System.ComponentModel.BackgroundWorker()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.LauncherIconContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GameSpyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameSpyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameSpy = New System.Windows.Forms.Timer(Me.components)
        Me.DiscordRPC = New System.Windows.Forms.Timer(Me.components)
        Me.AppOptionsStrip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerGameRestart = New System.Windows.Forms.Timer(Me.components)
        Me.WaitGameVersion = New System.Windows.Forms.Timer(Me.components)
        Me.PasswordSecurityToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderButtonToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PopulationPollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenGameToolBar = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AchievementTimer = New System.Windows.Forms.Timer(Me.components)
        Me.waitforlogin = New System.Windows.Forms.Timer(Me.components)
        Me.RPCv2 = New System.Windows.Forms.Timer(Me.components)
        Me.LogInThemeContainer1 = New Apocalypse_Revived_Launcher.LogInThemeContainer()
        Me.WorldServerErrorHandler = New System.Windows.Forms.Panel()
        Me.LogInButton6 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel3 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PasswordRequirementPanel = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.LogInButton1 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn7 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.MySecurePin = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Btn3 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn2 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn1 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn6 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn5 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn4 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn9 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn8 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn0 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel2 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInButton5 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.SecurePassTextBox = New Apocalypse_Revived_Launcher.LogInPassTextBox()
        Me.LogInLabel5 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.GameToolBar = New System.Windows.Forms.Panel()
        Me.RetryDatabaseButton = New Apocalypse_Revived_Launcher.LogInButton()
        Me.PlayButton = New Apocalypse_Revived_Launcher.LogInPlayButtonWithProgress()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LocateGameFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogInLabel4 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gameversion = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.UpdateCapacity = New System.Windows.Forms.WebBrowser()
        Me.UpdateAvailable = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.DiscordOauth = New System.Windows.Forms.Panel()
        Me.LogInLabel1 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.loginstate = New System.Windows.Forms.WebBrowser()
        Me.BugButton = New System.Windows.Forms.PictureBox()
        Me.SettingsCog = New System.Windows.Forms.PictureBox()
        Me.TermsAndConditionsPanel = New System.Windows.Forms.Panel()
        Me.TermsAndConditionsPopUp = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.ServerOptionsStrip = New System.Windows.Forms.ToolStrip()
        Me.ServerCapacity = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DiscordButton = New System.Windows.Forms.ToolStripButton()
        Me.AppSettings = New System.Windows.Forms.WebBrowser()
        Me.ServerInfoDebug = New System.Windows.Forms.Label()
        Me.ServerErrorPanel = New System.Windows.Forms.Panel()
        Me.RetryDodgeErrors = New Apocalypse_Revived_Launcher.LogInButton()
        Me.AppServerStatusLabel = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.ServerInfo = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.KeyGroupBox = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.EditPassButton = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInButton4 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInButton3 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInButton2 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.UserAccountKey = New Apocalypse_Revived_Launcher.LogInUserTextBox()
        Me.Loader = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.WaitCheckForGame = New System.Windows.Forms.Timer(Me.components)
        Me.LauncherIconContextMenu.SuspendLayout()
        Me.LogInThemeContainer1.SuspendLayout()
        Me.WorldServerErrorHandler.SuspendLayout()
        Me.PasswordRequirementPanel.SuspendLayout()
        Me.GameToolBar.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DiscordOauth.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BugButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsCog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TermsAndConditionsPanel.SuspendLayout()
        Me.ServerOptionsStrip.SuspendLayout()
        Me.ServerErrorPanel.SuspendLayout()
        CType(Me.ServerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KeyGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.ContextMenuStrip = Me.LauncherIconContextMenu
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Apocalypse Revived Launcher"
        Me.NotifyIcon1.Visible = True
        '
        'LauncherIconContextMenu
        '
        Me.LauncherIconContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GameSpyToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem1, Me.ExitApplicationToolStripMenuItem})
        Me.LauncherIconContextMenu.Name = "ContextMenuStrip1"
        Me.LauncherIconContextMenu.Size = New System.Drawing.Size(180, 76)
        '
        'GameSpyToolStripMenuItem
        '
        Me.GameSpyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GameSpyToolStripMenuItem1, Me.DebugToolStripMenuItem})
        Me.GameSpyToolStripMenuItem.Name = "GameSpyToolStripMenuItem"
        Me.GameSpyToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.GameSpyToolStripMenuItem.Text = "Debug"
        Me.GameSpyToolStripMenuItem.Visible = False
        '
        'GameSpyToolStripMenuItem1
        '
        Me.GameSpyToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem1, Me.StopToolStripMenuItem1})
        Me.GameSpyToolStripMenuItem1.Name = "GameSpyToolStripMenuItem1"
        Me.GameSpyToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.GameSpyToolStripMenuItem1.Text = "Game Spy"
        '
        'StartToolStripMenuItem1
        '
        Me.StartToolStripMenuItem1.Name = "StartToolStripMenuItem1"
        Me.StartToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.StartToolStripMenuItem1.Text = "Start"
        '
        'StopToolStripMenuItem1
        '
        Me.StopToolStripMenuItem1.Name = "StopToolStripMenuItem1"
        Me.StopToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.StopToolStripMenuItem1.Text = "Stop"
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnToolStripMenuItem, Me.OffToolStripMenuItem})
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.DebugToolStripMenuItem.Text = "Debug"
        '
        'OnToolStripMenuItem
        '
        Me.OnToolStripMenuItem.Name = "OnToolStripMenuItem"
        Me.OnToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.OnToolStripMenuItem.Text = "On"
        '
        'OffToolStripMenuItem
        '
        Me.OffToolStripMenuItem.Name = "OffToolStripMenuItem"
        Me.OffToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.OffToolStripMenuItem.Text = "Off"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(176, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItem1.Text = "Fix Character Profile"
        '
        'ExitApplicationToolStripMenuItem
        '
        Me.ExitApplicationToolStripMenuItem.Name = "ExitApplicationToolStripMenuItem"
        Me.ExitApplicationToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ExitApplicationToolStripMenuItem.Text = "Exit Application"
        '
        'WaitGameVersion
        '
        Me.WaitGameVersion.Interval = 2500
        '
        'PasswordSecurityToolTip
        '
        Me.PasswordSecurityToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.PasswordSecurityToolTip.ToolTipTitle = "Input Password"
        '
        'PopulationPollTimer
        '
        Me.PopulationPollTimer.Interval = 5000
        '
        'OpenGameToolBar
        '
        Me.OpenGameToolBar.Interval = 1
        '
        'waitforlogin
        '
        Me.waitforlogin.Interval = 5000
        '
        'LogInThemeContainer1
        '
        Me.LogInThemeContainer1.AllowClose = True
        Me.LogInThemeContainer1.AllowMaximize = False
        Me.LogInThemeContainer1.AllowMinimize = True
        Me.LogInThemeContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LogInThemeContainer1.ContainerColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInThemeContainer1.Controls.Add(Me.WorldServerErrorHandler)
        Me.LogInThemeContainer1.Controls.Add(Me.PasswordRequirementPanel)
        Me.LogInThemeContainer1.Controls.Add(Me.GameToolBar)
        Me.LogInThemeContainer1.Controls.Add(Me.DiscordOauth)
        Me.LogInThemeContainer1.Controls.Add(Me.loginstate)
        Me.LogInThemeContainer1.Controls.Add(Me.BugButton)
        Me.LogInThemeContainer1.Controls.Add(Me.SettingsCog)
        Me.LogInThemeContainer1.Controls.Add(Me.TermsAndConditionsPanel)
        Me.LogInThemeContainer1.Controls.Add(Me.ServerOptionsStrip)
        Me.LogInThemeContainer1.Controls.Add(Me.AppSettings)
        Me.LogInThemeContainer1.Controls.Add(Me.ServerInfoDebug)
        Me.LogInThemeContainer1.Controls.Add(Me.ServerErrorPanel)
        Me.LogInThemeContainer1.Controls.Add(Me.ServerInfo)
        Me.LogInThemeContainer1.Controls.Add(Me.KeyGroupBox)
        Me.LogInThemeContainer1.Controls.Add(Me.Loader)
        Me.LogInThemeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogInThemeContainer1.FontColour = System.Drawing.Color.White
        Me.LogInThemeContainer1.FontSize = 12
        Me.LogInThemeContainer1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInThemeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.LogInThemeContainer1.Name = "LogInThemeContainer1"
        Me.LogInThemeContainer1.ShowIcon = True
        Me.LogInThemeContainer1.Size = New System.Drawing.Size(1427, 948)
        Me.LogInThemeContainer1.TabIndex = 4
        Me.LogInThemeContainer1.Text = "Apocalypse Revived"
        '
        'WorldServerErrorHandler
        '
        Me.WorldServerErrorHandler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WorldServerErrorHandler.Controls.Add(Me.LogInButton6)
        Me.WorldServerErrorHandler.Controls.Add(Me.LogInLabel3)
        Me.WorldServerErrorHandler.Controls.Add(Me.Label1)
        Me.WorldServerErrorHandler.Location = New System.Drawing.Point(486, 698)
        Me.WorldServerErrorHandler.Name = "WorldServerErrorHandler"
        Me.WorldServerErrorHandler.Size = New System.Drawing.Size(457, 141)
        Me.WorldServerErrorHandler.TabIndex = 6
        Me.WorldServerErrorHandler.Visible = False
        '
        'LogInButton6
        '
        Me.LogInButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInButton6.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton6.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton6.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton6.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton6.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton6.Location = New System.Drawing.Point(420, -1)
        Me.LogInButton6.Name = "LogInButton6"
        Me.LogInButton6.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton6.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton6.Size = New System.Drawing.Size(35, 30)
        Me.LogInButton6.TabIndex = 3
        Me.LogInButton6.Text = "×"
        '
        'LogInLabel3
        '
        Me.LogInLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogInLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel3.Location = New System.Drawing.Point(40, 44)
        Me.LogInLabel3.Name = "LogInLabel3"
        Me.LogInLabel3.Size = New System.Drawing.Size(373, 79)
        Me.LogInLabel3.TabIndex = 1
        Me.LogInLabel3.Text = "There was a Problem communicating with the World Server." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please Notify Morgan so they can fix t" &
    "he issue!"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(455, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "World Server Offline"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PasswordRequirementPanel
        '
        Me.PasswordRequirementPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PasswordRequirementPanel.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.PasswordRequirementPanel.Controls.Add(Me.LogInButton1)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn7)
        Me.PasswordRequirementPanel.Controls.Add(Me.MySecurePin)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn3)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn2)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn1)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn6)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn5)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn4)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn9)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn8)
        Me.PasswordRequirementPanel.Controls.Add(Me.Btn0)
        Me.PasswordRequirementPanel.Controls.Add(Me.LogInLabel2)
        Me.PasswordRequirementPanel.Controls.Add(Me.LogInButton5)
        Me.PasswordRequirementPanel.Controls.Add(Me.SecurePassTextBox)
        Me.PasswordRequirementPanel.Controls.Add(Me.LogInLabel5)
        Me.PasswordRequirementPanel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.PasswordRequirementPanel.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PasswordRequirementPanel.Location = New System.Drawing.Point(452, 330)
        Me.PasswordRequirementPanel.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PasswordRequirementPanel.MaximumSize = New System.Drawing.Size(613, 258)
        Me.PasswordRequirementPanel.MinimumSize = New System.Drawing.Size(349, 258)
        Me.PasswordRequirementPanel.Name = "PasswordRequirementPanel"
        Me.PasswordRequirementPanel.Size = New System.Drawing.Size(613, 258)
        Me.PasswordRequirementPanel.TabIndex = 25
        Me.PasswordRequirementPanel.Text = "Security Setup"
        Me.PasswordRequirementPanel.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PasswordRequirementPanel.Visible = False
        '
        'LogInButton1
        '
        Me.LogInButton1.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.Location = New System.Drawing.Point(439, 215)
        Me.LogInButton1.Name = "LogInButton1"
        Me.LogInButton1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.Size = New System.Drawing.Size(36, 30)
        Me.LogInButton1.TabIndex = 15
        Me.LogInButton1.Text = "Reset"
        '
        'Btn7
        '
        Me.Btn7.BackColor = System.Drawing.Color.Transparent
        Me.Btn7.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn7.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn7.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn7.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn7.Location = New System.Drawing.Point(365, 123)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn7.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn7.Size = New System.Drawing.Size(36, 30)
        Me.Btn7.TabIndex = 13
        Me.Btn7.Tag = "7"
        Me.Btn7.Text = "7"
        '
        'MySecurePin
        '
        Me.MySecurePin.BackColor = System.Drawing.Color.Transparent
        Me.MySecurePin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MySecurePin.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MySecurePin.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MySecurePin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MySecurePin.Location = New System.Drawing.Point(365, 86)
        Me.MySecurePin.Name = "MySecurePin"
        Me.MySecurePin.Size = New System.Drawing.Size(110, 34)
        Me.MySecurePin.TabIndex = 14
        Me.MySecurePin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn3
        '
        Me.Btn3.BackColor = System.Drawing.Color.Transparent
        Me.Btn3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn3.Location = New System.Drawing.Point(439, 183)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn3.Size = New System.Drawing.Size(36, 30)
        Me.Btn3.TabIndex = 12
        Me.Btn3.Tag = "3"
        Me.Btn3.Text = "3"
        '
        'Btn2
        '
        Me.Btn2.BackColor = System.Drawing.Color.Transparent
        Me.Btn2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn2.Location = New System.Drawing.Point(402, 183)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn2.Size = New System.Drawing.Size(36, 30)
        Me.Btn2.TabIndex = 11
        Me.Btn2.Tag = "2"
        Me.Btn2.Text = "2"
        '
        'Btn1
        '
        Me.Btn1.BackColor = System.Drawing.Color.Transparent
        Me.Btn1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn1.Location = New System.Drawing.Point(365, 183)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn1.Size = New System.Drawing.Size(36, 30)
        Me.Btn1.TabIndex = 10
        Me.Btn1.Tag = "1"
        Me.Btn1.Text = "1"
        '
        'Btn6
        '
        Me.Btn6.BackColor = System.Drawing.Color.Transparent
        Me.Btn6.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn6.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn6.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn6.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn6.Location = New System.Drawing.Point(439, 153)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn6.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn6.Size = New System.Drawing.Size(36, 30)
        Me.Btn6.TabIndex = 9
        Me.Btn6.Tag = "6"
        Me.Btn6.Text = "6"
        '
        'Btn5
        '
        Me.Btn5.BackColor = System.Drawing.Color.Transparent
        Me.Btn5.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn5.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn5.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn5.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn5.Location = New System.Drawing.Point(402, 153)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn5.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn5.Size = New System.Drawing.Size(36, 30)
        Me.Btn5.TabIndex = 8
        Me.Btn5.Tag = "5"
        Me.Btn5.Text = "5"
        '
        'Btn4
        '
        Me.Btn4.BackColor = System.Drawing.Color.Transparent
        Me.Btn4.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn4.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn4.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn4.Location = New System.Drawing.Point(365, 153)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn4.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn4.Size = New System.Drawing.Size(36, 30)
        Me.Btn4.TabIndex = 7
        Me.Btn4.Tag = "4"
        Me.Btn4.Text = "4"
        '
        'Btn9
        '
        Me.Btn9.BackColor = System.Drawing.Color.Transparent
        Me.Btn9.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn9.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn9.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn9.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn9.Location = New System.Drawing.Point(439, 123)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn9.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn9.Size = New System.Drawing.Size(36, 30)
        Me.Btn9.TabIndex = 6
        Me.Btn9.Tag = "9"
        Me.Btn9.Text = "9"
        '
        'Btn8
        '
        Me.Btn8.BackColor = System.Drawing.Color.Transparent
        Me.Btn8.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn8.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn8.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn8.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn8.Location = New System.Drawing.Point(402, 123)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn8.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn8.Size = New System.Drawing.Size(36, 30)
        Me.Btn8.TabIndex = 5
        Me.Btn8.Tag = "8"
        Me.Btn8.Text = "8"
        '
        'Btn0
        '
        Me.Btn0.BackColor = System.Drawing.Color.Transparent
        Me.Btn0.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn0.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn0.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn0.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn0.Location = New System.Drawing.Point(402, 215)
        Me.Btn0.Name = "Btn0"
        Me.Btn0.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn0.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn0.Size = New System.Drawing.Size(36, 30)
        Me.Btn0.TabIndex = 4
        Me.Btn0.Tag = "0"
        Me.Btn0.Text = "0"
        '
        'LogInLabel2
        '
        Me.LogInLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogInLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel2.Location = New System.Drawing.Point(351, 35)
        Me.LogInLabel2.Name = "LogInLabel2"
        Me.LogInLabel2.Size = New System.Drawing.Size(259, 34)
        Me.LogInLabel2.TabIndex = 3
        Me.LogInLabel2.Text = "If you ever forget your Password, create a 4 Digit Pin."
        '
        'LogInButton5
        '
        Me.LogInButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInButton5.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton5.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton5.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton5.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton5.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton5.Location = New System.Drawing.Point(524, 224)
        Me.LogInButton5.Name = "LogInButton5"
        Me.LogInButton5.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton5.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton5.Size = New System.Drawing.Size(86, 30)
        Me.LogInButton5.TabIndex = 2
        Me.LogInButton5.Text = "Save"
        '
        'SecurePassTextBox
        '
        Me.SecurePassTextBox.BackColor = System.Drawing.Color.Transparent
        Me.SecurePassTextBox.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.SecurePassTextBox.BorderColour = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.SecurePassTextBox.Location = New System.Drawing.Point(4, 175)
        Me.SecurePassTextBox.MaxLength = 32767
        Me.SecurePassTextBox.Multiline = False
        Me.SecurePassTextBox.Name = "SecurePassTextBox"
        Me.SecurePassTextBox.ReadOnly = False
        Me.SecurePassTextBox.Size = New System.Drawing.Size(343, 29)
        Me.SecurePassTextBox.TabIndex = 1
        Me.SecurePassTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.SecurePassTextBox.TextColour = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.SecurePassTextBox.UseSystemPasswordChar = True
        '
        'LogInLabel5
        '
        Me.LogInLabel5.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogInLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel5.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel5.Location = New System.Drawing.Point(4, 34)
        Me.LogInLabel5.Name = "LogInLabel5"
        Me.LogInLabel5.Size = New System.Drawing.Size(341, 138)
        Me.LogInLabel5.TabIndex = 0
        Me.LogInLabel5.Text = "To Protect your personal Account Key, please input a secure password below."
        '
        'GameToolBar
        '
        Me.GameToolBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.GameToolBar.Controls.Add(Me.RetryDatabaseButton)
        Me.GameToolBar.Controls.Add(Me.PlayButton)
        Me.GameToolBar.Controls.Add(Me.LogInLabel4)
        Me.GameToolBar.Controls.Add(Me.PictureBox1)
        Me.GameToolBar.Controls.Add(Me.gameversion)
        Me.GameToolBar.Controls.Add(Me.UpdateCapacity)
        Me.GameToolBar.Controls.Add(Me.UpdateAvailable)
        Me.GameToolBar.Controls.Add(Me.ProgressBar1)
        Me.GameToolBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GameToolBar.Location = New System.Drawing.Point(0, 948)
        Me.GameToolBar.MaximumSize = New System.Drawing.Size(1427, 0)
        Me.GameToolBar.Name = "GameToolBar"
        Me.GameToolBar.Size = New System.Drawing.Size(1427, 0)
        Me.GameToolBar.TabIndex = 29
        '
        'RetryDatabaseButton
        '
        Me.RetryDatabaseButton.BackColor = System.Drawing.Color.Transparent
        Me.RetryDatabaseButton.BaseColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.RetryDatabaseButton.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.RetryDatabaseButton.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RetryDatabaseButton.HoverColour = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.RetryDatabaseButton.Location = New System.Drawing.Point(949, 17)
        Me.RetryDatabaseButton.Name = "RetryDatabaseButton"
        Me.RetryDatabaseButton.PressedColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.RetryDatabaseButton.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RetryDatabaseButton.Size = New System.Drawing.Size(97, 81)
        Me.RetryDatabaseButton.TabIndex = 29
        Me.RetryDatabaseButton.Text = "Retry"
        Me.RetryDatabaseButton.Visible = False
        '
        'PlayButton
        '
        Me.PlayButton.BackColor = System.Drawing.Color.Transparent
        Me.PlayButton.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.PlayButton.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.PlayButton.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PlayButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayButton.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.PlayButton.FontColour = System.Drawing.Color.White
        Me.PlayButton.ForeColor = System.Drawing.Color.White
        Me.PlayButton.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.PlayButton.Location = New System.Drawing.Point(486, 17)
        Me.PlayButton.Maximum = 100
        Me.PlayButton.Name = "PlayButton"
        Me.PlayButton.PressedColour = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.PlayButton.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.PlayButton.Size = New System.Drawing.Size(457, 82)
        Me.PlayButton.TabIndex = 28
        Me.PlayButton.Text = "Play"
        Me.PlayButton.Value = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocateGameFilesToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(179, 26)
        '
        'LocateGameFilesToolStripMenuItem
        '
        Me.LocateGameFilesToolStripMenuItem.Name = "LocateGameFilesToolStripMenuItem"
        Me.LocateGameFilesToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.LocateGameFilesToolStripMenuItem.Text = "Locate Game Files..."
        '
        'LogInLabel4
        '
        Me.LogInLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInLabel4.AutoSize = True
        Me.LogInLabel4.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel4.Font = New System.Drawing.Font("A Love of Thunder", 9.85!)
        Me.LogInLabel4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel4.ForeColor = System.Drawing.Color.White
        Me.LogInLabel4.Location = New System.Drawing.Point(1184, 82)
        Me.LogInLabel4.Name = "LogInLabel4"
        Me.LogInLabel4.Size = New System.Drawing.Size(192, 18)
        Me.LogInLabel4.TabIndex = 8
        Me.LogInLabel4.Text = "Survive the Apocalypse!"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1195, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(168, 78)
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'gameversion
        '
        Me.gameversion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gameversion.BackColor = System.Drawing.Color.Transparent
        Me.gameversion.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.gameversion.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gameversion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gameversion.Location = New System.Drawing.Point(4, 0)
        Me.gameversion.Name = "gameversion"
        Me.gameversion.Size = New System.Drawing.Size(72, 22)
        Me.gameversion.TabIndex = 21
        Me.gameversion.Text = "-"
        Me.gameversion.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.gameversion.Visible = False
        '
        'UpdateCapacity
        '
        Me.UpdateCapacity.Location = New System.Drawing.Point(1266, 58)
        Me.UpdateCapacity.MinimumSize = New System.Drawing.Size(20, 20)
        Me.UpdateCapacity.Name = "UpdateCapacity"
        Me.UpdateCapacity.ScriptErrorsSuppressed = True
        Me.UpdateCapacity.Size = New System.Drawing.Size(62, 26)
        Me.UpdateCapacity.TabIndex = 6
        Me.UpdateCapacity.Visible = False
        '
        'UpdateAvailable
        '
        Me.UpdateAvailable.AutoSize = True
        Me.UpdateAvailable.Location = New System.Drawing.Point(1263, 71)
        Me.UpdateAvailable.Name = "UpdateAvailable"
        Me.UpdateAvailable.Size = New System.Drawing.Size(40, 13)
        Me.UpdateAvailable.TabIndex = 6
        Me.UpdateAvailable.Text = "FALSE"
        Me.UpdateAvailable.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(657, 43)
        Me.ProgressBar1.Maximum = 110
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 23)
        Me.ProgressBar1.TabIndex = 27
        Me.ProgressBar1.Visible = False
        '
        'DiscordOauth
        '
        Me.DiscordOauth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DiscordOauth.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.DiscordOauth.Controls.Add(Me.LogInLabel1)
        Me.DiscordOauth.Controls.Add(Me.PictureBox2)
        Me.DiscordOauth.Location = New System.Drawing.Point(7, 852)
        Me.DiscordOauth.Name = "DiscordOauth"
        Me.DiscordOauth.Size = New System.Drawing.Size(1414, 84)
        Me.DiscordOauth.TabIndex = 35
        Me.DiscordOauth.Visible = False
        '
        'LogInLabel1
        '
        Me.LogInLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInLabel1.AutoSize = True
        Me.LogInLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInLabel1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.Location = New System.Drawing.Point(637, 34)
        Me.LogInLabel1.Name = "LogInLabel1"
        Me.LogInLabel1.Size = New System.Drawing.Size(256, 16)
        Me.LogInLabel1.TabIndex = 1
        Me.LogInLabel1.Text = "Click ""Authorize"" in your Discord app..."
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(548, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(78, 71)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'loginstate
        '
        Me.loginstate.Location = New System.Drawing.Point(1456, 55)
        Me.loginstate.MinimumSize = New System.Drawing.Size(20, 20)
        Me.loginstate.Name = "loginstate"
        Me.loginstate.ScriptErrorsSuppressed = True
        Me.loginstate.Size = New System.Drawing.Size(45, 42)
        Me.loginstate.TabIndex = 33
        Me.loginstate.Visible = False
        '
        'BugButton
        '
        Me.BugButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BugButton.BackgroundImage = CType(resources.GetObject("BugButton.BackgroundImage"), System.Drawing.Image)
        Me.BugButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BugButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BugButton.Location = New System.Drawing.Point(74, 52)
        Me.BugButton.Name = "BugButton"
        Me.BugButton.Size = New System.Drawing.Size(44, 40)
        Me.BugButton.TabIndex = 32
        Me.BugButton.TabStop = False
        '
        'SettingsCog
        '
        Me.SettingsCog.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.SettingsCog.BackgroundImage = CType(resources.GetObject("SettingsCog.BackgroundImage"), System.Drawing.Image)
        Me.SettingsCog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SettingsCog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SettingsCog.Location = New System.Drawing.Point(14, 47)
        Me.SettingsCog.Name = "SettingsCog"
        Me.SettingsCog.Size = New System.Drawing.Size(54, 50)
        Me.SettingsCog.TabIndex = 30
        Me.SettingsCog.TabStop = False
        '
        'TermsAndConditionsPanel
        '
        Me.TermsAndConditionsPanel.Controls.Add(Me.TermsAndConditionsPopUp)
        Me.TermsAndConditionsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TermsAndConditionsPanel.Location = New System.Drawing.Point(0, 948)
        Me.TermsAndConditionsPanel.Name = "TermsAndConditionsPanel"
        Me.TermsAndConditionsPanel.Size = New System.Drawing.Size(1427, 0)
        Me.TermsAndConditionsPanel.TabIndex = 20
        '
        'TermsAndConditionsPopUp
        '
        Me.TermsAndConditionsPopUp.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.TermsAndConditionsPopUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TermsAndConditionsPopUp.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TermsAndConditionsPopUp.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TermsAndConditionsPopUp.Location = New System.Drawing.Point(0, 0)
        Me.TermsAndConditionsPopUp.MainColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.TermsAndConditionsPopUp.Name = "TermsAndConditionsPopUp"
        Me.TermsAndConditionsPopUp.Size = New System.Drawing.Size(1427, 0)
        Me.TermsAndConditionsPopUp.TabIndex = 0
        Me.TermsAndConditionsPopUp.Text = "Terms & Conditions"
        Me.TermsAndConditionsPopUp.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'ServerOptionsStrip
        '
        Me.ServerOptionsStrip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ServerOptionsStrip.BackColor = System.Drawing.SystemColors.Control
        Me.ServerOptionsStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ServerOptionsStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ServerOptionsStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ServerOptionsStrip.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ServerOptionsStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ServerCapacity, Me.ToolStripSeparator3, Me.DiscordButton})
        Me.ServerOptionsStrip.Location = New System.Drawing.Point(1001, 42)
        Me.ServerOptionsStrip.Name = "ServerOptionsStrip"
        Me.ServerOptionsStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ServerOptionsStrip.Size = New System.Drawing.Size(172, 55)
        Me.ServerOptionsStrip.TabIndex = 15
        '
        'ServerCapacity
        '
        Me.ServerCapacity.ForeColor = System.Drawing.Color.Lime
        Me.ServerCapacity.Name = "ServerCapacity"
        Me.ServerCapacity.Size = New System.Drawing.Size(111, 52)
        Me.ServerCapacity.Text = "Players Online: 0/20"
        Me.ServerCapacity.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 55)
        '
        'DiscordButton
        '
        Me.DiscordButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DiscordButton.Image = CType(resources.GetObject("DiscordButton.Image"), System.Drawing.Image)
        Me.DiscordButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DiscordButton.Name = "DiscordButton"
        Me.DiscordButton.Size = New System.Drawing.Size(52, 52)
        Me.DiscordButton.Text = "Join Apocalypse Revived Discord!"
        '
        'AppSettings
        '
        Me.AppSettings.Location = New System.Drawing.Point(45, 295)
        Me.AppSettings.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AppSettings.Name = "AppSettings"
        Me.AppSettings.ScriptErrorsSuppressed = True
        Me.AppSettings.Size = New System.Drawing.Size(23, 24)
        Me.AppSettings.TabIndex = 1
        Me.AppSettings.Visible = False
        '
        'ServerInfoDebug
        '
        Me.ServerInfoDebug.AutoSize = True
        Me.ServerInfoDebug.Location = New System.Drawing.Point(851, 347)
        Me.ServerInfoDebug.Name = "ServerInfoDebug"
        Me.ServerInfoDebug.Size = New System.Drawing.Size(0, 13)
        Me.ServerInfoDebug.TabIndex = 22
        Me.ServerInfoDebug.Visible = False
        '
        'ServerErrorPanel
        '
        Me.ServerErrorPanel.Controls.Add(Me.RetryDodgeErrors)
        Me.ServerErrorPanel.Controls.Add(Me.AppServerStatusLabel)
        Me.ServerErrorPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ServerErrorPanel.Location = New System.Drawing.Point(0, 948)
        Me.ServerErrorPanel.MaximumSize = New System.Drawing.Size(1427, 103)
        Me.ServerErrorPanel.Name = "ServerErrorPanel"
        Me.ServerErrorPanel.Size = New System.Drawing.Size(1427, 0)
        Me.ServerErrorPanel.TabIndex = 24
        Me.ServerErrorPanel.Visible = False
        '
        'RetryDodgeErrors
        '
        Me.RetryDodgeErrors.BackColor = System.Drawing.Color.Transparent
        Me.RetryDodgeErrors.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RetryDodgeErrors.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.RetryDodgeErrors.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RetryDodgeErrors.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RetryDodgeErrors.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.RetryDodgeErrors.Location = New System.Drawing.Point(0, -37)
        Me.RetryDodgeErrors.Name = "RetryDodgeErrors"
        Me.RetryDodgeErrors.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.RetryDodgeErrors.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RetryDodgeErrors.Size = New System.Drawing.Size(1427, 37)
        Me.RetryDodgeErrors.TabIndex = 24
        Me.RetryDodgeErrors.Text = "Click here to try again"
        '
        'AppServerStatusLabel
        '
        Me.AppServerStatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.AppServerStatusLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AppServerStatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppServerStatusLabel.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AppServerStatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AppServerStatusLabel.Location = New System.Drawing.Point(0, 0)
        Me.AppServerStatusLabel.Name = "AppServerStatusLabel"
        Me.AppServerStatusLabel.Size = New System.Drawing.Size(1427, 40)
        Me.AppServerStatusLabel.TabIndex = 23
        Me.AppServerStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ServerInfo
        '
        Me.ServerInfo.AllowExternalDrop = True
        Me.ServerInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ServerInfo.CreationProperties = Nothing
        Me.ServerInfo.DefaultBackgroundColor = System.Drawing.Color.White
        Me.ServerInfo.Location = New System.Drawing.Point(7, 111)
        Me.ServerInfo.Name = "ServerInfo"
        Me.ServerInfo.Size = New System.Drawing.Size(1414, 728)
        Me.ServerInfo.TabIndex = 27
        Me.ServerInfo.ZoomFactor = 1.0R
        '
        'KeyGroupBox
        '
        Me.KeyGroupBox.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.KeyGroupBox.Controls.Add(Me.EditPassButton)
        Me.KeyGroupBox.Controls.Add(Me.LogInButton4)
        Me.KeyGroupBox.Controls.Add(Me.LogInButton3)
        Me.KeyGroupBox.Controls.Add(Me.LogInButton2)
        Me.KeyGroupBox.Controls.Add(Me.UserAccountKey)
        Me.KeyGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.KeyGroupBox.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.KeyGroupBox.Location = New System.Drawing.Point(14, 127)
        Me.KeyGroupBox.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.KeyGroupBox.Name = "KeyGroupBox"
        Me.KeyGroupBox.Size = New System.Drawing.Size(351, 140)
        Me.KeyGroupBox.TabIndex = 16
        Me.KeyGroupBox.Text = "Account Key"
        Me.KeyGroupBox.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.KeyGroupBox.Visible = False
        '
        'EditPassButton
        '
        Me.EditPassButton.BackColor = System.Drawing.Color.Transparent
        Me.EditPassButton.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.EditPassButton.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.EditPassButton.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EditPassButton.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.EditPassButton.Location = New System.Drawing.Point(266, 3)
        Me.EditPassButton.Name = "EditPassButton"
        Me.EditPassButton.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.EditPassButton.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.EditPassButton.Size = New System.Drawing.Size(85, 21)
        Me.EditPassButton.TabIndex = 5
        Me.EditPassButton.Text = "Edit Password"
        '
        'LogInButton4
        '
        Me.LogInButton4.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton4.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton4.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton4.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton4.Location = New System.Drawing.Point(51, 100)
        Me.LogInButton4.Name = "LogInButton4"
        Me.LogInButton4.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton4.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton4.Size = New System.Drawing.Size(114, 30)
        Me.LogInButton4.TabIndex = 4
        Me.LogInButton4.Text = "Cancel"
        '
        'LogInButton3
        '
        Me.LogInButton3.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton3.Location = New System.Drawing.Point(171, 101)
        Me.LogInButton3.Name = "LogInButton3"
        Me.LogInButton3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.Size = New System.Drawing.Size(114, 30)
        Me.LogInButton3.TabIndex = 3
        Me.LogInButton3.Text = "Save"
        '
        'LogInButton2
        '
        Me.LogInButton2.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton2.Location = New System.Drawing.Point(273, 65)
        Me.LogInButton2.Name = "LogInButton2"
        Me.LogInButton2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.Size = New System.Drawing.Size(75, 30)
        Me.LogInButton2.TabIndex = 2
        Me.LogInButton2.Text = "Show/Hide"
        '
        'UserAccountKey
        '
        Me.UserAccountKey.BackColor = System.Drawing.Color.Transparent
        Me.UserAccountKey.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.UserAccountKey.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.UserAccountKey.Location = New System.Drawing.Point(6, 65)
        Me.UserAccountKey.MaxLength = 32767
        Me.UserAccountKey.Multiline = False
        Me.UserAccountKey.Name = "UserAccountKey"
        Me.UserAccountKey.ReadOnly = False
        Me.UserAccountKey.Size = New System.Drawing.Size(261, 29)
        Me.UserAccountKey.TabIndex = 1
        Me.UserAccountKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.UserAccountKey.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UserAccountKey.UseSystemPasswordChar = True
        '
        'Loader
        '
        Me.Loader.AutoSize = True
        Me.Loader.BackColor = System.Drawing.Color.Transparent
        Me.Loader.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loader.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Loader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Loader.Location = New System.Drawing.Point(677, 451)
        Me.Loader.Name = "Loader"
        Me.Loader.Size = New System.Drawing.Size(104, 23)
        Me.Loader.TabIndex = 36
        Me.Loader.Text = "Loading..."
        '
        'WaitCheckForGame
        '
        Me.WaitCheckForGame.Interval = 8500
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1427, 948)
        Me.Controls.Add(Me.LogInThemeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Apocalypse Revived - Launcher"
        Me.LauncherIconContextMenu.ResumeLayout(False)
        Me.LogInThemeContainer1.ResumeLayout(False)
        Me.LogInThemeContainer1.PerformLayout()
        Me.WorldServerErrorHandler.ResumeLayout(False)
        Me.PasswordRequirementPanel.ResumeLayout(False)
        Me.GameToolBar.ResumeLayout(False)
        Me.GameToolBar.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DiscordOauth.ResumeLayout(False)
        Me.DiscordOauth.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BugButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsCog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TermsAndConditionsPanel.ResumeLayout(False)
        Me.ServerOptionsStrip.ResumeLayout(False)
        Me.ServerOptionsStrip.PerformLayout()
        Me.ServerErrorPanel.ResumeLayout(False)
        CType(Me.ServerInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KeyGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
