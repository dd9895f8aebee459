<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Achievement_Tracker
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Achievement_Tracker))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LogInThemeContainer1 = New Apocalypse_Revived_Launcher.LogInThemeContainer()
        Me.LogInLabel1 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInGroupBox9 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.LogInButton1 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInGroupBox11 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.lblWildlifeKilled = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInGroupBox8 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.Hydration = New Apocalypse_Revived_Launcher.LogInProgressBar()
        Me.LogInGroupBox10 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.lblZombiesKilled = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SkinStoreBtn = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInGroupBox7 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.Hunger = New Apocalypse_Revived_Launcher.LogInProgressBar()
        Me.LogInGroupBox6 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.Health = New Apocalypse_Revived_Launcher.LogInProgressBar()
        Me.LogInGroupBox5 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.LogInButton2 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.lblCharName = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInGroupBox1 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.LogInGroupBox4 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.lblPosZ = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInGroupBox3 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.lblPosY = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInGroupBox2 = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.lblPosX = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInThemeContainer1.SuspendLayout()
        Me.LogInGroupBox9.SuspendLayout()
        Me.LogInGroupBox11.SuspendLayout()
        Me.LogInGroupBox8.SuspendLayout()
        Me.LogInGroupBox10.SuspendLayout()
        Me.LogInGroupBox7.SuspendLayout()
        Me.LogInGroupBox6.SuspendLayout()
        Me.LogInGroupBox5.SuspendLayout()
        Me.LogInGroupBox1.SuspendLayout()
        Me.LogInGroupBox4.SuspendLayout()
        Me.LogInGroupBox3.SuspendLayout()
        Me.LogInGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 5500
        '
        'LogInThemeContainer1
        '
        Me.LogInThemeContainer1.AllowClose = False
        Me.LogInThemeContainer1.AllowMaximize = False
        Me.LogInThemeContainer1.AllowMinimize = False
        Me.LogInThemeContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LogInThemeContainer1.ContainerColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LogInThemeContainer1.Controls.Add(Me.SkinStoreBtn)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInLabel1)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInGroupBox9)
        Me.LogInThemeContainer1.Controls.Add(Me.Panel1)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInGroupBox7)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInGroupBox6)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInGroupBox5)
        Me.LogInThemeContainer1.Controls.Add(Me.LogInGroupBox1)
        Me.LogInThemeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogInThemeContainer1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInThemeContainer1.FontSize = 12
        Me.LogInThemeContainer1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInThemeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.LogInThemeContainer1.Name = "LogInThemeContainer1"
        Me.LogInThemeContainer1.ShowIcon = True
        Me.LogInThemeContainer1.Size = New System.Drawing.Size(294, 262)
        Me.LogInThemeContainer1.TabIndex = 0
        Me.LogInThemeContainer1.Text = "Character Profile"
        '
        'LogInLabel1
        '
        Me.LogInLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LogInLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInLabel1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.LogInLabel1.Location = New System.Drawing.Point(0, 243)
        Me.LogInLabel1.Name = "LogInLabel1"
        Me.LogInLabel1.Size = New System.Drawing.Size(294, 19)
        Me.LogInLabel1.TabIndex = 7
        Me.LogInLabel1.Text = "*Data can take upto 12 minutes to update."
        Me.LogInLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LogInGroupBox9
        '
        Me.LogInGroupBox9.BorderColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInGroupBox9.Controls.Add(Me.LogInButton1)
        Me.LogInGroupBox9.Controls.Add(Me.LogInGroupBox11)
        Me.LogInGroupBox9.Controls.Add(Me.LogInGroupBox10)
        Me.LogInGroupBox9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox9.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox9.Location = New System.Drawing.Point(5, 98)
        Me.LogInGroupBox9.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox9.Name = "LogInGroupBox9"
        Me.LogInGroupBox9.Size = New System.Drawing.Size(284, 113)
        Me.LogInGroupBox9.TabIndex = 5
        Me.LogInGroupBox9.Text = "Metrics"
        Me.LogInGroupBox9.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'LogInButton1
        '
        Me.LogInButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInButton1.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(6, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(6, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.Location = New System.Drawing.Point(195, 2)
        Me.LogInButton1.Name = "LogInButton1"
        Me.LogInButton1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(6, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.Size = New System.Drawing.Size(89, 23)
        Me.LogInButton1.TabIndex = 2
        Me.LogInButton1.Text = "Report a Bug"
        '
        'LogInGroupBox11
        '
        Me.LogInGroupBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInGroupBox11.BorderColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInGroupBox11.Controls.Add(Me.lblWildlifeKilled)
        Me.LogInGroupBox11.Controls.Add(Me.LogInGroupBox8)
        Me.LogInGroupBox11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInGroupBox11.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox11.Location = New System.Drawing.Point(143, 43)
        Me.LogInGroupBox11.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox11.Name = "LogInGroupBox11"
        Me.LogInGroupBox11.Size = New System.Drawing.Size(135, 64)
        Me.LogInGroupBox11.TabIndex = 1
        Me.LogInGroupBox11.Text = "Wildlife Killed"
        Me.LogInGroupBox11.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'lblWildlifeKilled
        '
        Me.lblWildlifeKilled.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWildlifeKilled.BackColor = System.Drawing.Color.Transparent
        Me.lblWildlifeKilled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWildlifeKilled.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblWildlifeKilled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblWildlifeKilled.Location = New System.Drawing.Point(3, 31)
        Me.lblWildlifeKilled.Name = "lblWildlifeKilled"
        Me.lblWildlifeKilled.Size = New System.Drawing.Size(129, 29)
        Me.lblWildlifeKilled.TabIndex = 2
        Me.lblWildlifeKilled.Text = "No Data"
        Me.lblWildlifeKilled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LogInGroupBox8
        '
        Me.LogInGroupBox8.BorderColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInGroupBox8.Controls.Add(Me.Hydration)
        Me.LogInGroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInGroupBox8.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox8.Location = New System.Drawing.Point(117, 119)
        Me.LogInGroupBox8.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox8.Name = "LogInGroupBox8"
        Me.LogInGroupBox8.Size = New System.Drawing.Size(125, 59)
        Me.LogInGroupBox8.TabIndex = 4
        Me.LogInGroupBox8.Text = "Hydration"
        Me.LogInGroupBox8.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Hydration
        '
        Me.Hydration.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Hydration.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Hydration.FontColour = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Hydration.Location = New System.Drawing.Point(2, 30)
        Me.Hydration.Maximum = 100
        Me.Hydration.Name = "Hydration"
        Me.Hydration.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.Hydration.SecondColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Hydration.Size = New System.Drawing.Size(120, 25)
        Me.Hydration.TabIndex = 3
        Me.Hydration.TwoColour = False
        Me.Hydration.Value = 100
        '
        'LogInGroupBox10
        '
        Me.LogInGroupBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInGroupBox10.BorderColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInGroupBox10.Controls.Add(Me.lblZombiesKilled)
        Me.LogInGroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInGroupBox10.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox10.Location = New System.Drawing.Point(6, 43)
        Me.LogInGroupBox10.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox10.Name = "LogInGroupBox10"
        Me.LogInGroupBox10.Size = New System.Drawing.Size(135, 64)
        Me.LogInGroupBox10.TabIndex = 0
        Me.LogInGroupBox10.Text = "Zombies Killed"
        Me.LogInGroupBox10.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'lblZombiesKilled
        '
        Me.lblZombiesKilled.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZombiesKilled.BackColor = System.Drawing.Color.Transparent
        Me.lblZombiesKilled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZombiesKilled.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblZombiesKilled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblZombiesKilled.Location = New System.Drawing.Point(3, 32)
        Me.lblZombiesKilled.Name = "lblZombiesKilled"
        Me.lblZombiesKilled.Size = New System.Drawing.Size(129, 29)
        Me.lblZombiesKilled.TabIndex = 1
        Me.lblZombiesKilled.Text = "No Data"
        Me.lblZombiesKilled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(201, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(93, 32)
        Me.Panel1.TabIndex = 6
        '
        'SkinStoreBtn
        '
        Me.SkinStoreBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SkinStoreBtn.BackColor = System.Drawing.Color.Transparent
        Me.SkinStoreBtn.BaseColour = System.Drawing.Color.Green
        Me.SkinStoreBtn.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.SkinStoreBtn.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SkinStoreBtn.HoverColour = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.SkinStoreBtn.Location = New System.Drawing.Point(5, 212)
        Me.SkinStoreBtn.Name = "SkinStoreBtn"
        Me.SkinStoreBtn.PressedColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.SkinStoreBtn.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SkinStoreBtn.Size = New System.Drawing.Size(284, 28)
        Me.SkinStoreBtn.TabIndex = 31
        Me.SkinStoreBtn.Text = "Skin Store"
        '
        'LogInGroupBox7
        '
        Me.LogInGroupBox7.BorderColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInGroupBox7.Controls.Add(Me.Hunger)
        Me.LogInGroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInGroupBox7.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox7.Location = New System.Drawing.Point(130, 101)
        Me.LogInGroupBox7.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox7.Name = "LogInGroupBox7"
        Me.LogInGroupBox7.Size = New System.Drawing.Size(125, 59)
        Me.LogInGroupBox7.TabIndex = 3
        Me.LogInGroupBox7.Text = "Hunger"
        Me.LogInGroupBox7.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Hunger
        '
        Me.Hunger.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Hunger.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Hunger.FontColour = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Hunger.Location = New System.Drawing.Point(2, 30)
        Me.Hunger.Maximum = 100
        Me.Hunger.Name = "Hunger"
        Me.Hunger.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.Hunger.SecondColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Hunger.Size = New System.Drawing.Size(120, 25)
        Me.Hunger.TabIndex = 3
        Me.Hunger.TwoColour = False
        Me.Hunger.Value = 100
        '
        'LogInGroupBox6
        '
        Me.LogInGroupBox6.BorderColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInGroupBox6.Controls.Add(Me.Health)
        Me.LogInGroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInGroupBox6.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox6.Location = New System.Drawing.Point(3, 101)
        Me.LogInGroupBox6.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox6.Name = "LogInGroupBox6"
        Me.LogInGroupBox6.Size = New System.Drawing.Size(125, 59)
        Me.LogInGroupBox6.TabIndex = 2
        Me.LogInGroupBox6.Text = "Health"
        Me.LogInGroupBox6.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Health
        '
        Me.Health.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Health.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Health.FontColour = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Health.Location = New System.Drawing.Point(2, 30)
        Me.Health.Maximum = 100
        Me.Health.Name = "Health"
        Me.Health.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.Health.SecondColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Health.Size = New System.Drawing.Size(120, 25)
        Me.Health.TabIndex = 3
        Me.Health.TwoColour = False
        Me.Health.Value = 100
        '
        'LogInGroupBox5
        '
        Me.LogInGroupBox5.BorderColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInGroupBox5.Controls.Add(Me.LogInButton2)
        Me.LogInGroupBox5.Controls.Add(Me.lblCharName)
        Me.LogInGroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInGroupBox5.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox5.Location = New System.Drawing.Point(3, 37)
        Me.LogInGroupBox5.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox5.Name = "LogInGroupBox5"
        Me.LogInGroupBox5.Size = New System.Drawing.Size(287, 59)
        Me.LogInGroupBox5.TabIndex = 1
        Me.LogInGroupBox5.Text = "Character Name"
        Me.LogInGroupBox5.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'LogInButton2
        '
        Me.LogInButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogInButton2.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.LogInButton2.Location = New System.Drawing.Point(176, 2)
        Me.LogInButton2.Name = "LogInButton2"
        Me.LogInButton2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(6, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.Size = New System.Drawing.Size(110, 23)
        Me.LogInButton2.TabIndex = 3
        Me.LogInButton2.Text = "Achievement Book"
        '
        'lblCharName
        '
        Me.lblCharName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCharName.BackColor = System.Drawing.Color.Transparent
        Me.lblCharName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharName.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCharName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCharName.Location = New System.Drawing.Point(0, 30)
        Me.lblCharName.Name = "lblCharName"
        Me.lblCharName.Size = New System.Drawing.Size(287, 29)
        Me.lblCharName.TabIndex = 1
        Me.lblCharName.Text = "No Data"
        Me.lblCharName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LogInGroupBox1
        '
        Me.LogInGroupBox1.BorderColour = System.Drawing.Color.White
        Me.LogInGroupBox1.Controls.Add(Me.LogInGroupBox4)
        Me.LogInGroupBox1.Controls.Add(Me.LogInGroupBox3)
        Me.LogInGroupBox1.Controls.Add(Me.LogInGroupBox2)
        Me.LogInGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox1.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox1.Location = New System.Drawing.Point(681, 679)
        Me.LogInGroupBox1.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox1.Name = "LogInGroupBox1"
        Me.LogInGroupBox1.Size = New System.Drawing.Size(375, 90)
        Me.LogInGroupBox1.TabIndex = 0
        Me.LogInGroupBox1.Text = "Character Position"
        Me.LogInGroupBox1.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInGroupBox1.Visible = False
        '
        'LogInGroupBox4
        '
        Me.LogInGroupBox4.BorderColour = System.Drawing.Color.White
        Me.LogInGroupBox4.Controls.Add(Me.lblPosZ)
        Me.LogInGroupBox4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox4.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox4.Location = New System.Drawing.Point(251, 32)
        Me.LogInGroupBox4.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox4.Name = "LogInGroupBox4"
        Me.LogInGroupBox4.Size = New System.Drawing.Size(111, 58)
        Me.LogInGroupBox4.TabIndex = 1
        Me.LogInGroupBox4.Text = "Z"
        Me.LogInGroupBox4.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'lblPosZ
        '
        Me.lblPosZ.BackColor = System.Drawing.Color.Transparent
        Me.lblPosZ.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPosZ.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPosZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPosZ.Location = New System.Drawing.Point(3, 29)
        Me.lblPosZ.Name = "lblPosZ"
        Me.lblPosZ.Size = New System.Drawing.Size(108, 29)
        Me.lblPosZ.TabIndex = 2
        Me.lblPosZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LogInGroupBox3
        '
        Me.LogInGroupBox3.BorderColour = System.Drawing.Color.White
        Me.LogInGroupBox3.Controls.Add(Me.lblPosY)
        Me.LogInGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox3.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox3.Location = New System.Drawing.Point(134, 32)
        Me.LogInGroupBox3.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox3.Name = "LogInGroupBox3"
        Me.LogInGroupBox3.Size = New System.Drawing.Size(111, 58)
        Me.LogInGroupBox3.TabIndex = 1
        Me.LogInGroupBox3.Text = "Y"
        Me.LogInGroupBox3.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'lblPosY
        '
        Me.lblPosY.BackColor = System.Drawing.Color.Transparent
        Me.lblPosY.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPosY.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPosY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPosY.Location = New System.Drawing.Point(3, 29)
        Me.lblPosY.Name = "lblPosY"
        Me.lblPosY.Size = New System.Drawing.Size(108, 29)
        Me.lblPosY.TabIndex = 1
        Me.lblPosY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LogInGroupBox2
        '
        Me.LogInGroupBox2.BorderColour = System.Drawing.Color.White
        Me.LogInGroupBox2.Controls.Add(Me.lblPosX)
        Me.LogInGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LogInGroupBox2.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox2.Location = New System.Drawing.Point(17, 32)
        Me.LogInGroupBox2.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInGroupBox2.Name = "LogInGroupBox2"
        Me.LogInGroupBox2.Size = New System.Drawing.Size(111, 58)
        Me.LogInGroupBox2.TabIndex = 0
        Me.LogInGroupBox2.Text = "X"
        Me.LogInGroupBox2.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'lblPosX
        '
        Me.lblPosX.BackColor = System.Drawing.Color.Transparent
        Me.lblPosX.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblPosX.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPosX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPosX.Location = New System.Drawing.Point(3, 29)
        Me.lblPosX.Name = "lblPosX"
        Me.lblPosX.Size = New System.Drawing.Size(108, 29)
        Me.lblPosX.TabIndex = 0
        Me.lblPosX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Achievement_Tracker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 262)
        Me.Controls.Add(Me.LogInThemeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Achievement_Tracker"
        Me.Opacity = 0.85R
        Me.Text = "Character Profile"
        Me.TopMost = True
        Me.LogInThemeContainer1.ResumeLayout(False)
        Me.LogInGroupBox9.ResumeLayout(False)
        Me.LogInGroupBox11.ResumeLayout(False)
        Me.LogInGroupBox8.ResumeLayout(False)
        Me.LogInGroupBox10.ResumeLayout(False)
        Me.LogInGroupBox7.ResumeLayout(False)
        Me.LogInGroupBox6.ResumeLayout(False)
        Me.LogInGroupBox5.ResumeLayout(False)
        Me.LogInGroupBox1.ResumeLayout(False)
        Me.LogInGroupBox4.ResumeLayout(False)
        Me.LogInGroupBox3.ResumeLayout(False)
        Me.LogInGroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LogInThemeContainer1 As LogInThemeContainer
    Friend WithEvents lblPosX As LogInLabel
    Friend WithEvents LogInGroupBox1 As LogInGroupBox
    Friend WithEvents LogInGroupBox2 As LogInGroupBox
    Friend WithEvents LogInGroupBox4 As LogInGroupBox
    Friend WithEvents lblPosZ As LogInLabel
    Friend WithEvents LogInGroupBox3 As LogInGroupBox
    Friend WithEvents lblPosY As LogInLabel
    Friend WithEvents LogInGroupBox5 As LogInGroupBox
    Friend WithEvents lblCharName As LogInLabel
    Friend WithEvents LogInGroupBox8 As LogInGroupBox
    Friend WithEvents Hydration As LogInProgressBar
    Friend WithEvents LogInGroupBox7 As LogInGroupBox
    Friend WithEvents Hunger As LogInProgressBar
    Friend WithEvents LogInGroupBox6 As LogInGroupBox
    Friend WithEvents Health As LogInProgressBar
    Friend WithEvents LogInGroupBox9 As LogInGroupBox
    Friend WithEvents LogInGroupBox11 As LogInGroupBox
    Friend WithEvents LogInGroupBox10 As LogInGroupBox
    Friend WithEvents lblWildlifeKilled As LogInLabel
    Friend WithEvents lblZombiesKilled As LogInLabel
    Friend WithEvents LogInButton1 As LogInButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LogInButton2 As LogInButton
    Friend WithEvents LogInLabel1 As LogInLabel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents SkinStoreBtn As LogInButton
End Class
