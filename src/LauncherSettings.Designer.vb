<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class LauncherSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LauncherSettings))
        Me.LogInThemeContainer1 = New Apocalypse_Revived_Launcher.LogInThemeContainer()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ForgotPass = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInButton7 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.GameFolderLocation = New Apocalypse_Revived_Launcher.LogInUserTextBox()
        Me.LocateGameFolderButton = New Apocalypse_Revived_Launcher.LogInButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LocateGameFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserButton = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AreYouSurePrompt = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.LogInButton5 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInButton4 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LogInLabel3 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInButton3 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInButton2 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInButton1 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.ValidationText = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInLabel2 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.VersionText = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInLabel1 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LogInThemeContainer1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.FolderBrowserButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AreYouSurePrompt.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LogInThemeContainer1
        '
        Me.LogInThemeContainer1.AllowClose = False
        Me.LogInThemeContainer1.AllowMaximize = False
        Me.LogInThemeContainer1.AllowMinimize = False
        Me.LogInThemeContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LogInThemeContainer1.ContainerColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInThemeContainer1.Controls.Add(Me.CheckBox1)
        Me.LogInThemeContainer1.Controls.Add(Me.ForgotPass)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInButton7)
        Me.LogInThemeContainer1.Controls.Add(Me.GameFolderLocation)
        Me.LogInThemeContainer1.Controls.Add(Me.LocateGameFolderButton)
        Me.LogInThemeContainer1.Controls.Add(Me.FolderBrowserButton)
        Me.LogInThemeContainer1.Controls.Add(Me.Panel1)
        Me.LogInThemeContainer1.Controls.Add(Me.AreYouSurePrompt)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInButton3)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInButton2)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInButton1)
        Me.LogInThemeContainer1.Controls.Add(Me.ValidationText)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInLabel2)
        Me.LogInThemeContainer1.Controls.Add(Me.VersionText)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInLabel1)
        Me.LogInThemeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogInThemeContainer1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInThemeContainer1.FontSize = 12
        Me.LogInThemeContainer1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInThemeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.LogInThemeContainer1.Name = "LogInThemeContainer1"
        Me.LogInThemeContainer1.ShowIcon = True
        Me.LogInThemeContainer1.Size = New System.Drawing.Size(481, 242)
        Me.LogInThemeContainer1.TabIndex = 0
        Me.LogInThemeContainer1.Text = "Settings"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(61, 142)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(156, 20)
        Me.CheckBox1.TabIndex = 19
        Me.CheckBox1.Text = "Hide stats on Launcher"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'ForgotPass
        '
        Me.ForgotPass.BackColor = System.Drawing.Color.Transparent
        Me.ForgotPass.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.ForgotPass.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ForgotPass.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ForgotPass.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.ForgotPass.Location = New System.Drawing.Point(61, 100)
        Me.ForgotPass.Name = "ForgotPass"
        Me.ForgotPass.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.ForgotPass.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ForgotPass.Size = New System.Drawing.Size(25, 30)
        Me.ForgotPass.TabIndex = 18
        Me.ForgotPass.Text = "?"
        '
        'LogInButton7
        '
        Me.LogInButton7.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton7.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton7.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton7.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton7.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton7.Location = New System.Drawing.Point(221, 136)
        Me.LogInButton7.Name = "LogInButton7"
        Me.LogInButton7.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton7.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton7.Size = New System.Drawing.Size(225, 30)
        Me.LogInButton7.TabIndex = 17
        Me.LogInButton7.Text = "Reset Character Profile"
        '
        'GameFolderLocation
        '
        Me.GameFolderLocation.BackColor = System.Drawing.Color.Transparent
        Me.GameFolderLocation.BackgroundColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.GameFolderLocation.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.GameFolderLocation.Location = New System.Drawing.Point(61, 173)
        Me.GameFolderLocation.MaxLength = 32767
        Me.GameFolderLocation.Multiline = False
        Me.GameFolderLocation.Name = "GameFolderLocation"
        Me.GameFolderLocation.ReadOnly = False
        Me.GameFolderLocation.Size = New System.Drawing.Size(292, 29)
        Me.GameFolderLocation.TabIndex = 13
        Me.GameFolderLocation.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.GameFolderLocation.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GameFolderLocation.UseSystemPasswordChar = False
        '
        'LocateGameFolderButton
        '
        Me.LocateGameFolderButton.BackColor = System.Drawing.Color.Transparent
        Me.LocateGameFolderButton.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LocateGameFolderButton.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LocateGameFolderButton.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LocateGameFolderButton.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LocateGameFolderButton.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LocateGameFolderButton.Location = New System.Drawing.Point(359, 173)
        Me.LocateGameFolderButton.Name = "LocateGameFolderButton"
        Me.LocateGameFolderButton.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LocateGameFolderButton.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LocateGameFolderButton.Size = New System.Drawing.Size(87, 30)
        Me.LocateGameFolderButton.TabIndex = 14
        Me.LocateGameFolderButton.Text = "Move Files..."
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
        'FolderBrowserButton
        '
        Me.FolderBrowserButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.FolderBrowserButton.BackgroundImage = Global.Apocalypse_Revived_Launcher.My.Resources.Resources.folder_1
        Me.FolderBrowserButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FolderBrowserButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FolderBrowserButton.Location = New System.Drawing.Point(31, 173)
        Me.FolderBrowserButton.Name = "FolderBrowserButton"
        Me.FolderBrowserButton.Size = New System.Drawing.Size(24, 27)
        Me.FolderBrowserButton.TabIndex = 15
        Me.FolderBrowserButton.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(329, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(152, 33)
        Me.Panel1.TabIndex = 8
        '
        'AreYouSurePrompt
        '
        Me.AreYouSurePrompt.BorderColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.AreYouSurePrompt.Controls.Add(Me.LogInButton5)
        Me.AreYouSurePrompt.Controls.Add(Me.LogInButton4)
        Me.AreYouSurePrompt.Controls.Add(Me.PictureBox1)
        Me.AreYouSurePrompt.Controls.Add(Me.LogInLabel3)
        Me.AreYouSurePrompt.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.AreYouSurePrompt.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.AreYouSurePrompt.Location = New System.Drawing.Point(427, 408)
        Me.AreYouSurePrompt.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.AreYouSurePrompt.Name = "AreYouSurePrompt"
        Me.AreYouSurePrompt.Size = New System.Drawing.Size(457, 154)
        Me.AreYouSurePrompt.TabIndex = 7
        Me.AreYouSurePrompt.Text = "Verify Game Files?"
        Me.AreYouSurePrompt.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AreYouSurePrompt.Visible = False
        '
        'LogInButton5
        '
        Me.LogInButton5.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton5.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton5.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton5.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton5.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton5.Location = New System.Drawing.Point(371, 112)
        Me.LogInButton5.Name = "LogInButton5"
        Me.LogInButton5.PressedColour = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LogInButton5.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton5.Size = New System.Drawing.Size(83, 39)
        Me.LogInButton5.TabIndex = 3
        Me.LogInButton5.Text = "Cancel"
        '
        'LogInButton4
        '
        Me.LogInButton4.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton4.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton4.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton4.HoverColour = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.LogInButton4.Location = New System.Drawing.Point(5, 112)
        Me.LogInButton4.Name = "LogInButton4"
        Me.LogInButton4.PressedColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton4.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton4.Size = New System.Drawing.Size(83, 39)
        Me.LogInButton4.TabIndex = 2
        Me.LogInButton4.Text = "Yes, Continue"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PictureBox1.BackgroundImage = Global.Apocalypse_Revived_Launcher.My.Resources.Resources.warning
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(5, 34)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 33)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'LogInLabel3
        '
        Me.LogInLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel3.Location = New System.Drawing.Point(49, 52)
        Me.LogInLabel3.Name = "LogInLabel3"
        Me.LogInLabel3.Size = New System.Drawing.Size(383, 47)
        Me.LogInLabel3.TabIndex = 0
        Me.LogInLabel3.Text = "This will scan and re-download any missing or modified game files. Your saved sett" &
    "ings will not be affected."
        '
        'LogInButton3
        '
        Me.LogInButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInButton3.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton3.Location = New System.Drawing.Point(355, 209)
        Me.LogInButton3.Name = "LogInButton3"
        Me.LogInButton3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.Size = New System.Drawing.Size(123, 30)
        Me.LogInButton3.TabIndex = 6
        Me.LogInButton3.Text = "Verify Game Files"
        '
        'LogInButton2
        '
        Me.LogInButton2.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton2.Location = New System.Drawing.Point(61, 100)
        Me.LogInButton2.Name = "LogInButton2"
        Me.LogInButton2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.Size = New System.Drawing.Size(385, 30)
        Me.LogInButton2.TabIndex = 5
        Me.LogInButton2.Text = "Get my Account Key"
        '
        'LogInButton1
        '
        Me.LogInButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LogInButton1.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.Location = New System.Drawing.Point(3, 209)
        Me.LogInButton1.Name = "LogInButton1"
        Me.LogInButton1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.Size = New System.Drawing.Size(75, 30)
        Me.LogInButton1.TabIndex = 4
        Me.LogInButton1.Text = "Close"
        '
        'ValidationText
        '
        Me.ValidationText.AutoSize = True
        Me.ValidationText.BackColor = System.Drawing.Color.Transparent
        Me.ValidationText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValidationText.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ValidationText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ValidationText.Location = New System.Drawing.Point(274, 74)
        Me.ValidationText.Name = "ValidationText"
        Me.ValidationText.Size = New System.Drawing.Size(129, 14)
        Me.ValidationText.TabIndex = 3
        Me.ValidationText.Text = "%validationState%"
        '
        'LogInLabel2
        '
        Me.LogInLabel2.AutoSize = True
        Me.LogInLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel2.Location = New System.Drawing.Point(112, 74)
        Me.LogInLabel2.Name = "LogInLabel2"
        Me.LogInLabel2.Size = New System.Drawing.Size(156, 15)
        Me.LogInLabel2.TabIndex = 2
        Me.LogInLabel2.Text = "Game Ownership Validation:"
        '
        'VersionText
        '
        Me.VersionText.AutoSize = True
        Me.VersionText.BackColor = System.Drawing.Color.Transparent
        Me.VersionText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.VersionText.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.VersionText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.VersionText.Location = New System.Drawing.Point(274, 49)
        Me.VersionText.Name = "VersionText"
        Me.VersionText.Size = New System.Drawing.Size(79, 14)
        Me.VersionText.TabIndex = 1
        Me.VersionText.Text = "%version%"
        '
        'LogInLabel1
        '
        Me.LogInLabel1.AutoSize = True
        Me.LogInLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.Location = New System.Drawing.Point(153, 48)
        Me.LogInLabel1.Name = "LogInLabel1"
        Me.LogInLabel1.Size = New System.Drawing.Size(112, 15)
        Me.LogInLabel1.TabIndex = 0
        Me.LogInLabel1.Text = "Application Version:"
        '
        'LauncherSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 242)
        Me.ControlBox = False
        Me.Controls.Add(Me.LogInThemeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(481, 242)
        Me.Name = "LauncherSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.LogInThemeContainer1.ResumeLayout(False)
        Me.LogInThemeContainer1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.FolderBrowserButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AreYouSurePrompt.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogInThemeContainer1 As Apocalypse_Revived_Launcher.LogInThemeContainer
    Friend WithEvents VersionText As Apocalypse_Revived_Launcher.LogInLabel
    Friend WithEvents LogInLabel1 As Apocalypse_Revived_Launcher.LogInLabel
    Friend WithEvents ValidationText As Apocalypse_Revived_Launcher.LogInLabel
    Friend WithEvents LogInLabel2 As Apocalypse_Revived_Launcher.LogInLabel
    Friend WithEvents LogInButton1 As Apocalypse_Revived_Launcher.LogInButton
    Friend WithEvents LogInButton2 As Apocalypse_Revived_Launcher.LogInButton
    Friend WithEvents AreYouSurePrompt As Apocalypse_Revived_Launcher.LogInGroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LogInLabel3 As Apocalypse_Revived_Launcher.LogInLabel
    Friend WithEvents LogInButton3 As Apocalypse_Revived_Launcher.LogInButton
    Friend WithEvents LogInButton5 As Apocalypse_Revived_Launcher.LogInButton
    Friend WithEvents LogInButton4 As Apocalypse_Revived_Launcher.LogInButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GameFolderLocation As Apocalypse_Revived_Launcher.LogInUserTextBox
    Friend WithEvents LocateGameFolderButton As Apocalypse_Revived_Launcher.LogInButton
    Friend WithEvents FolderBrowserButton As System.Windows.Forms.PictureBox
    Friend WithEvents LogInButton7 As Apocalypse_Revived_Launcher.LogInButton
    Friend WithEvents ForgotPass As LogInButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents LocateGameFilesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip2 As ToolTip
End Class
