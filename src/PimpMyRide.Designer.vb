<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PimpMyRide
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PimpMyRide))
        Me.LogInThemeContainer1 = New Apocalypse_Revived_Launcher.LogInThemeContainer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LogInButton18 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.LogInLabel24 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CloseBtn = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Color16 = New System.Windows.Forms.Panel()
        Me.LogInButton16 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel16 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel63 = New System.Windows.Forms.Panel()
        Me.Color15 = New System.Windows.Forms.Panel()
        Me.LogInButton11 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel11 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.Panel65 = New System.Windows.Forms.Panel()
        Me.LogInButton17 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel17 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel67 = New System.Windows.Forms.Panel()
        Me.Color10 = New System.Windows.Forms.Panel()
        Me.LogInButton12 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel12 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel47 = New System.Windows.Forms.Panel()
        Me.Color13 = New System.Windows.Forms.Panel()
        Me.LogInButton13 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel6 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel51 = New System.Windows.Forms.Panel()
        Me.Color12 = New System.Windows.Forms.Panel()
        Me.LogInButton14 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel14 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel55 = New System.Windows.Forms.Panel()
        Me.Color11 = New System.Windows.Forms.Panel()
        Me.LogInButton15 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel15 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel59 = New System.Windows.Forms.Panel()
        Me.Color14 = New System.Windows.Forms.Panel()
        Me.LogInLabel13 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.LogInButton6 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Color5 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.LogInButton5 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel5 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Color9 = New System.Windows.Forms.Panel()
        Me.LogInLabel7 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.LogInButton7 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Color4 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.LogInButton4 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel4 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Color8 = New System.Windows.Forms.Panel()
        Me.LogInButton8 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel8 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Color3 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.LogInButton3 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel3 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Color7 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.LogInButton9 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel9 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Color2 = New System.Windows.Forms.Panel()
        Me.LogInButton2 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel2 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Color6 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.LogInButton10 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel10 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Color1 = New System.Windows.Forms.Panel()
        Me.LogInButton1 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.LogInLabel1 = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.InfoPane = New Apocalypse_Revived_Launcher.LogInGroupBox()
        Me.DismissBtn = New Apocalypse_Revived_Launcher.LogInButtonWithProgress()
        Me.InformationLabel = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LogInThemeContainer1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Color16.SuspendLayout()
        Me.Color15.SuspendLayout()
        Me.Panel65.SuspendLayout()
        Me.Color10.SuspendLayout()
        Me.Color13.SuspendLayout()
        Me.Color12.SuspendLayout()
        Me.Color11.SuspendLayout()
        Me.Color14.SuspendLayout()
        Me.Color5.SuspendLayout()
        Me.Color9.SuspendLayout()
        Me.Color4.SuspendLayout()
        Me.Color8.SuspendLayout()
        Me.Color3.SuspendLayout()
        Me.Color7.SuspendLayout()
        Me.Color2.SuspendLayout()
        Me.Color6.SuspendLayout()
        Me.Color1.SuspendLayout()
        Me.InfoPane.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogInThemeContainer1
        '
        Me.LogInThemeContainer1.AllowClose = False
        Me.LogInThemeContainer1.AllowMaximize = False
        Me.LogInThemeContainer1.AllowMinimize = False
        Me.LogInThemeContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInThemeContainer1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LogInThemeContainer1.ContainerColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInThemeContainer1.Controls.Add(Me.Panel5)
        Me.LogInThemeContainer1.Controls.Add(Me.Panel1)
        Me.LogInThemeContainer1.Controls.Add(Me.CloseBtn)
        Me.LogInThemeContainer1.Controls.Add(Me.Color16)
        Me.LogInThemeContainer1.Controls.Add(Me.Color15)
        Me.LogInThemeContainer1.Controls.Add(Me.Panel65)
        Me.LogInThemeContainer1.Controls.Add(Me.Color10)
        Me.LogInThemeContainer1.Controls.Add(Me.Color13)
        Me.LogInThemeContainer1.Controls.Add(Me.Color12)
        Me.LogInThemeContainer1.Controls.Add(Me.Color11)
        Me.LogInThemeContainer1.Controls.Add(Me.Color14)
        Me.LogInThemeContainer1.Controls.Add(Me.Color5)
        Me.LogInThemeContainer1.Controls.Add(Me.Color9)
        Me.LogInThemeContainer1.Controls.Add(Me.Color4)
        Me.LogInThemeContainer1.Controls.Add(Me.Color8)
        Me.LogInThemeContainer1.Controls.Add(Me.Color3)
        Me.LogInThemeContainer1.Controls.Add(Me.Color7)
        Me.LogInThemeContainer1.Controls.Add(Me.Color2)
        Me.LogInThemeContainer1.Controls.Add(Me.Color6)
        Me.LogInThemeContainer1.Controls.Add(Me.Color1)
        Me.LogInThemeContainer1.Controls.Add(Me.InfoPane)
        Me.LogInThemeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogInThemeContainer1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInThemeContainer1.FontSize = 12
        Me.LogInThemeContainer1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInThemeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.LogInThemeContainer1.Name = "LogInThemeContainer1"
        Me.LogInThemeContainer1.ShowIcon = True
        Me.LogInThemeContainer1.Size = New System.Drawing.Size(835, 659)
        Me.LogInThemeContainer1.TabIndex = 0
        Me.LogInThemeContainer1.Text = "Pimp My Ride"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.LogInButton18)
        Me.Panel5.Controls.Add(Me.Panel9)
        Me.Panel5.Controls.Add(Me.LogInLabel24)
        Me.Panel5.Controls.Add(Me.Panel10)
        Me.Panel5.Enabled = False
        Me.Panel5.Location = New System.Drawing.Point(1156, 153)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(159, 148)
        Me.Panel5.TabIndex = 13
        Me.Panel5.Visible = False
        '
        'LogInButton18
        '
        Me.LogInButton18.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton18.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton18.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton18.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton18.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton18.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton18.Name = "LogInButton18"
        Me.LogInButton18.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton18.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton18.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton18.TabIndex = 2
        Me.LogInButton18.Text = "Pimp Ride"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.Panel9.Location = New System.Drawing.Point(79, 15)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(40, 67)
        Me.Panel9.TabIndex = 0
        '
        'LogInLabel24
        '
        Me.LogInLabel24.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel24.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel24.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel24.Location = New System.Drawing.Point(3, 85)
        Me.LogInLabel24.Name = "LogInLabel24"
        Me.LogInLabel24.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel24.TabIndex = 1
        Me.LogInLabel24.Text = "TEMPLATE"
        Me.LogInLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel12)
        Me.Panel10.Location = New System.Drawing.Point(39, 15)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(80, 67)
        Me.Panel10.TabIndex = 1
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(40, 67)
        Me.Panel12.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(733, -3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(102, 37)
        Me.Panel1.TabIndex = 16
        '
        'CloseBtn
        '
        Me.CloseBtn.BackColor = System.Drawing.Color.Transparent
        Me.CloseBtn.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.CloseBtn.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.CloseBtn.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CloseBtn.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.CloseBtn.Location = New System.Drawing.Point(153, 3)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.PressedColour = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.CloseBtn.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CloseBtn.Size = New System.Drawing.Size(75, 30)
        Me.CloseBtn.TabIndex = 15
        Me.CloseBtn.Text = "Close"
        '
        'Color16
        '
        Me.Color16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color16.Controls.Add(Me.LogInButton16)
        Me.Color16.Controls.Add(Me.LogInLabel16)
        Me.Color16.Controls.Add(Me.Panel63)
        Me.Color16.Location = New System.Drawing.Point(429, 502)
        Me.Color16.Name = "Color16"
        Me.Color16.Size = New System.Drawing.Size(159, 148)
        Me.Color16.TabIndex = 13
        '
        'LogInButton16
        '
        Me.LogInButton16.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton16.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton16.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton16.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton16.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton16.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton16.Name = "LogInButton16"
        Me.LogInButton16.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton16.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton16.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton16.TabIndex = 2
        Me.LogInButton16.Text = "Apply Skin"
        '
        'LogInLabel16
        '
        Me.LogInLabel16.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogInLabel16.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel16.ForeColor = System.Drawing.Color.Red
        Me.LogInLabel16.Location = New System.Drawing.Point(3, 88)
        Me.LogInLabel16.Name = "LogInLabel16"
        Me.LogInLabel16.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel16.TabIndex = 1
        Me.LogInLabel16.Text = "STAFF SKIN"
        Me.LogInLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel63
        '
        Me.Panel63.BackgroundImage = My.Resources.Resources.C16
        Me.Panel63.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel63.Location = New System.Drawing.Point(34, 6)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(95, 79)
        Me.Panel63.TabIndex = 1
        '
        'Color15
        '
        Me.Color15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color15.Controls.Add(Me.LogInButton11)
        Me.Color15.Controls.Add(Me.LogInLabel11)
        Me.Color15.Controls.Add(Me.Panel43)
        Me.Color15.Location = New System.Drawing.Point(667, 348)
        Me.Color15.Name = "Color15"
        Me.Color15.Size = New System.Drawing.Size(159, 148)
        Me.Color15.TabIndex = 14
        '
        'LogInButton11
        '
        Me.LogInButton11.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton11.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton11.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton11.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton11.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton11.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton11.Name = "LogInButton11"
        Me.LogInButton11.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton11.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton11.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton11.TabIndex = 2
        Me.LogInButton11.Text = "Apply Skin"
        '
        'LogInLabel11
        '
        Me.LogInLabel11.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel11.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel11.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel11.Name = "LogInLabel11"
        Me.LogInLabel11.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel11.TabIndex = 1
        Me.LogInLabel11.Text = "Flowers"
        Me.LogInLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel43
        '
        Me.Panel43.BackgroundImage = My.Resources.Resources.C13
        Me.Panel43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel43.Location = New System.Drawing.Point(32, 8)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(95, 79)
        Me.Panel43.TabIndex = 1
        '
        'Panel65
        '
        Me.Panel65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel65.Controls.Add(Me.LogInButton17)
        Me.Panel65.Controls.Add(Me.LogInLabel17)
        Me.Panel65.Controls.Add(Me.Panel67)
        Me.Panel65.Location = New System.Drawing.Point(264, 502)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(159, 148)
        Me.Panel65.TabIndex = 12
        '
        'LogInButton17
        '
        Me.LogInButton17.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton17.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton17.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton17.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton17.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton17.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton17.Name = "LogInButton17"
        Me.LogInButton17.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton17.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton17.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton17.TabIndex = 2
        Me.LogInButton17.Text = "Apply Skin"
        '
        'LogInLabel17
        '
        Me.LogInLabel17.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel17.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel17.Location = New System.Drawing.Point(3, 88)
        Me.LogInLabel17.Name = "LogInLabel17"
        Me.LogInLabel17.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel17.TabIndex = 1
        Me.LogInLabel17.Text = "Green Skulls"
        Me.LogInLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel67
        '
        Me.Panel67.BackgroundImage = My.Resources.Resources.C15
        Me.Panel67.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel67.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel67.Location = New System.Drawing.Point(34, 6)
        Me.Panel67.Name = "Panel67"
        Me.Panel67.Size = New System.Drawing.Size(95, 79)
        Me.Panel67.TabIndex = 1
        '
        'Color10
        '
        Me.Color10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color10.Controls.Add(Me.LogInButton12)
        Me.Color10.Controls.Add(Me.LogInLabel12)
        Me.Color10.Controls.Add(Me.Panel47)
        Me.Color10.Location = New System.Drawing.Point(667, 194)
        Me.Color10.Name = "Color10"
        Me.Color10.Size = New System.Drawing.Size(159, 148)
        Me.Color10.TabIndex = 12
        '
        'LogInButton12
        '
        Me.LogInButton12.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton12.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton12.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton12.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton12.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton12.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton12.Name = "LogInButton12"
        Me.LogInButton12.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton12.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton12.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton12.TabIndex = 2
        Me.LogInButton12.Text = "Apply Skin"
        '
        'LogInLabel12
        '
        Me.LogInLabel12.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel12.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel12.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel12.Name = "LogInLabel12"
        Me.LogInLabel12.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel12.TabIndex = 1
        Me.LogInLabel12.Text = "Purple Black"
        Me.LogInLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel47
        '
        Me.Panel47.BackgroundImage = My.Resources.Resources.C8
        Me.Panel47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel47.Location = New System.Drawing.Point(32, 8)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(95, 79)
        Me.Panel47.TabIndex = 1
        '
        'Color13
        '
        Me.Color13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color13.Controls.Add(Me.LogInButton13)
        Me.Color13.Controls.Add(Me.LogInLabel6)
        Me.Color13.Controls.Add(Me.Panel51)
        Me.Color13.Location = New System.Drawing.Point(337, 348)
        Me.Color13.Name = "Color13"
        Me.Color13.Size = New System.Drawing.Size(159, 148)
        Me.Color13.TabIndex = 13
        '
        'LogInButton13
        '
        Me.LogInButton13.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton13.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton13.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton13.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton13.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton13.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton13.Name = "LogInButton13"
        Me.LogInButton13.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton13.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton13.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton13.TabIndex = 2
        Me.LogInButton13.Text = "Apply Skin"
        '
        'LogInLabel6
        '
        Me.LogInLabel6.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel6.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel6.Location = New System.Drawing.Point(-1, 90)
        Me.LogInLabel6.Name = "LogInLabel6"
        Me.LogInLabel6.Size = New System.Drawing.Size(159, 23)
        Me.LogInLabel6.TabIndex = 1
        Me.LogInLabel6.Text = "Zebra"
        Me.LogInLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel51
        '
        Me.Panel51.BackgroundImage = My.Resources.Resources.C11
        Me.Panel51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel51.Location = New System.Drawing.Point(32, 8)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(95, 79)
        Me.Panel51.TabIndex = 1
        '
        'Color12
        '
        Me.Color12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color12.Controls.Add(Me.LogInButton14)
        Me.Color12.Controls.Add(Me.LogInLabel14)
        Me.Color12.Controls.Add(Me.Panel55)
        Me.Color12.Location = New System.Drawing.Point(172, 348)
        Me.Color12.Name = "Color12"
        Me.Color12.Size = New System.Drawing.Size(159, 148)
        Me.Color12.TabIndex = 11
        '
        'LogInButton14
        '
        Me.LogInButton14.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton14.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton14.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton14.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton14.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton14.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton14.Name = "LogInButton14"
        Me.LogInButton14.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton14.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton14.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton14.TabIndex = 2
        Me.LogInButton14.Text = "Apply Skin"
        '
        'LogInLabel14
        '
        Me.LogInLabel14.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel14.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel14.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel14.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel14.Name = "LogInLabel14"
        Me.LogInLabel14.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel14.TabIndex = 1
        Me.LogInLabel14.Text = "Purple Skulls"
        Me.LogInLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel55
        '
        Me.Panel55.BackgroundImage = My.Resources.Resources.C10
        Me.Panel55.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel55.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel55.Location = New System.Drawing.Point(32, 8)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(95, 79)
        Me.Panel55.TabIndex = 1
        '
        'Color11
        '
        Me.Color11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color11.Controls.Add(Me.LogInButton15)
        Me.Color11.Controls.Add(Me.LogInLabel15)
        Me.Color11.Controls.Add(Me.Panel59)
        Me.Color11.Location = New System.Drawing.Point(7, 348)
        Me.Color11.Name = "Color11"
        Me.Color11.Size = New System.Drawing.Size(159, 148)
        Me.Color11.TabIndex = 10
        '
        'LogInButton15
        '
        Me.LogInButton15.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton15.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton15.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton15.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton15.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton15.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton15.Name = "LogInButton15"
        Me.LogInButton15.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton15.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton15.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton15.TabIndex = 2
        Me.LogInButton15.Text = "Apply Skin"
        '
        'LogInLabel15
        '
        Me.LogInLabel15.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel15.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel15.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel15.Name = "LogInLabel15"
        Me.LogInLabel15.Size = New System.Drawing.Size(155, 23)
        Me.LogInLabel15.TabIndex = 1
        Me.LogInLabel15.Text = "Military Camo"
        Me.LogInLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel59
        '
        Me.Panel59.BackgroundImage = My.Resources.Resources.C9
        Me.Panel59.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel59.Location = New System.Drawing.Point(32, 8)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(95, 79)
        Me.Panel59.TabIndex = 1
        '
        'Color14
        '
        Me.Color14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color14.Controls.Add(Me.LogInLabel13)
        Me.Color14.Controls.Add(Me.Panel28)
        Me.Color14.Controls.Add(Me.LogInButton6)
        Me.Color14.Controls.Add(Me.Panel23)
        Me.Color14.Location = New System.Drawing.Point(502, 348)
        Me.Color14.Name = "Color14"
        Me.Color14.Size = New System.Drawing.Size(159, 148)
        Me.Color14.TabIndex = 9
        '
        'LogInLabel13
        '
        Me.LogInLabel13.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel13.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel13.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel13.Location = New System.Drawing.Point(4, 90)
        Me.LogInLabel13.Name = "LogInLabel13"
        Me.LogInLabel13.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel13.TabIndex = 3
        Me.LogInLabel13.Text = "Purple Grey"
        Me.LogInLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel28
        '
        Me.Panel28.BackgroundImage = My.Resources.Resources.C8
        Me.Panel28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel28.Location = New System.Drawing.Point(32, 8)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(95, 79)
        Me.Panel28.TabIndex = 3
        '
        'LogInButton6
        '
        Me.LogInButton6.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton6.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton6.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton6.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton6.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton6.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton6.Name = "LogInButton6"
        Me.LogInButton6.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton6.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton6.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton6.TabIndex = 2
        Me.LogInButton6.Text = "Apply Skin"
        '
        'Panel23
        '
        Me.Panel23.Location = New System.Drawing.Point(39, 15)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(80, 67)
        Me.Panel23.TabIndex = 1
        '
        'Color5
        '
        Me.Color5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color5.Controls.Add(Me.Panel17)
        Me.Color5.Controls.Add(Me.LogInButton5)
        Me.Color5.Controls.Add(Me.LogInLabel5)
        Me.Color5.Location = New System.Drawing.Point(667, 40)
        Me.Color5.Name = "Color5"
        Me.Color5.Size = New System.Drawing.Size(159, 148)
        Me.Color5.TabIndex = 4
        '
        'Panel17
        '
        Me.Panel17.BackgroundImage = My.Resources.Resources.C3
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Location = New System.Drawing.Point(32, 8)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(95, 79)
        Me.Panel17.TabIndex = 3
        '
        'LogInButton5
        '
        Me.LogInButton5.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton5.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton5.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton5.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton5.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton5.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton5.Name = "LogInButton5"
        Me.LogInButton5.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton5.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton5.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton5.TabIndex = 2
        Me.LogInButton5.Text = "Apply Skin"
        '
        'LogInLabel5
        '
        Me.LogInLabel5.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel5.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel5.Location = New System.Drawing.Point(3, 88)
        Me.LogInLabel5.Name = "LogInLabel5"
        Me.LogInLabel5.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel5.TabIndex = 1
        Me.LogInLabel5.Text = "Dark Grey"
        Me.LogInLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Color9
        '
        Me.Color9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color9.Controls.Add(Me.LogInLabel7)
        Me.Color9.Controls.Add(Me.Panel26)
        Me.Color9.Controls.Add(Me.LogInButton7)
        Me.Color9.Location = New System.Drawing.Point(502, 194)
        Me.Color9.Name = "Color9"
        Me.Color9.Size = New System.Drawing.Size(159, 148)
        Me.Color9.TabIndex = 7
        '
        'LogInLabel7
        '
        Me.LogInLabel7.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel7.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel7.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel7.Name = "LogInLabel7"
        Me.LogInLabel7.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel7.TabIndex = 3
        Me.LogInLabel7.Text = "Lightning Grey"
        Me.LogInLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel26
        '
        Me.Panel26.BackgroundImage = My.Resources.Resources.C7
        Me.Panel26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel26.Location = New System.Drawing.Point(32, 8)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(95, 79)
        Me.Panel26.TabIndex = 4
        '
        'LogInButton7
        '
        Me.LogInButton7.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton7.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton7.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton7.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton7.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton7.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton7.Name = "LogInButton7"
        Me.LogInButton7.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton7.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton7.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton7.TabIndex = 2
        Me.LogInButton7.Text = "Apply Skin"
        '
        'Color4
        '
        Me.Color4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color4.Controls.Add(Me.Panel15)
        Me.Color4.Controls.Add(Me.LogInButton4)
        Me.Color4.Controls.Add(Me.LogInLabel4)
        Me.Color4.Location = New System.Drawing.Point(502, 40)
        Me.Color4.Name = "Color4"
        Me.Color4.Size = New System.Drawing.Size(159, 148)
        Me.Color4.TabIndex = 3
        '
        'Panel15
        '
        Me.Panel15.BackgroundImage = My.Resources.Resources.C14
        Me.Panel15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Location = New System.Drawing.Point(32, 8)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(95, 79)
        Me.Panel15.TabIndex = 4
        '
        'LogInButton4
        '
        Me.LogInButton4.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton4.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton4.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton4.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton4.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton4.Name = "LogInButton4"
        Me.LogInButton4.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton4.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton4.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton4.TabIndex = 2
        Me.LogInButton4.Text = "Apply Skin"
        '
        'LogInLabel4
        '
        Me.LogInLabel4.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel4.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel4.Location = New System.Drawing.Point(3, 88)
        Me.LogInLabel4.Name = "LogInLabel4"
        Me.LogInLabel4.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel4.TabIndex = 1
        Me.LogInLabel4.Text = "Purple/Pink"
        Me.LogInLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Color8
        '
        Me.Color8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color8.Controls.Add(Me.LogInButton8)
        Me.Color8.Controls.Add(Me.LogInLabel8)
        Me.Color8.Controls.Add(Me.Panel31)
        Me.Color8.Location = New System.Drawing.Point(337, 194)
        Me.Color8.Name = "Color8"
        Me.Color8.Size = New System.Drawing.Size(159, 148)
        Me.Color8.TabIndex = 8
        '
        'LogInButton8
        '
        Me.LogInButton8.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton8.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton8.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton8.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton8.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton8.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton8.Name = "LogInButton8"
        Me.LogInButton8.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton8.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton8.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton8.TabIndex = 2
        Me.LogInButton8.Text = "Apply Skin"
        '
        'LogInLabel8
        '
        Me.LogInLabel8.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel8.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel8.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel8.Name = "LogInLabel8"
        Me.LogInLabel8.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel8.TabIndex = 1
        Me.LogInLabel8.Text = "Gold/Yellow"
        Me.LogInLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel31
        '
        Me.Panel31.BackgroundImage = My.Resources.Resources.C6
        Me.Panel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel31.Location = New System.Drawing.Point(32, 8)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(95, 79)
        Me.Panel31.TabIndex = 1
        '
        'Color3
        '
        Me.Color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color3.Controls.Add(Me.Panel11)
        Me.Color3.Controls.Add(Me.LogInButton3)
        Me.Color3.Controls.Add(Me.LogInLabel3)
        Me.Color3.Location = New System.Drawing.Point(337, 40)
        Me.Color3.Name = "Color3"
        Me.Color3.Size = New System.Drawing.Size(159, 148)
        Me.Color3.TabIndex = 3
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = My.Resources.Resources.C2
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(32, 8)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(95, 79)
        Me.Panel11.TabIndex = 3
        '
        'LogInButton3
        '
        Me.LogInButton3.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton3.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton3.Name = "LogInButton3"
        Me.LogInButton3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton3.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton3.TabIndex = 2
        Me.LogInButton3.Text = "Apply Skin"
        '
        'LogInLabel3
        '
        Me.LogInLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel3.Location = New System.Drawing.Point(3, 88)
        Me.LogInLabel3.Name = "LogInLabel3"
        Me.LogInLabel3.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel3.TabIndex = 1
        Me.LogInLabel3.Text = "Digital Camo"
        Me.LogInLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Color7
        '
        Me.Color7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color7.Controls.Add(Me.Panel22)
        Me.Color7.Controls.Add(Me.LogInButton9)
        Me.Color7.Controls.Add(Me.LogInLabel9)
        Me.Color7.Location = New System.Drawing.Point(172, 194)
        Me.Color7.Name = "Color7"
        Me.Color7.Size = New System.Drawing.Size(159, 148)
        Me.Color7.TabIndex = 6
        '
        'Panel22
        '
        Me.Panel22.BackgroundImage = My.Resources.Resources.C5
        Me.Panel22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel22.Location = New System.Drawing.Point(32, 8)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(95, 79)
        Me.Panel22.TabIndex = 3
        '
        'LogInButton9
        '
        Me.LogInButton9.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton9.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton9.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton9.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton9.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton9.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton9.Name = "LogInButton9"
        Me.LogInButton9.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton9.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton9.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton9.TabIndex = 2
        Me.LogInButton9.Text = "Apply Skin"
        '
        'LogInLabel9
        '
        Me.LogInLabel9.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel9.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel9.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel9.Name = "LogInLabel9"
        Me.LogInLabel9.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel9.TabIndex = 1
        Me.LogInLabel9.Text = "Red"
        Me.LogInLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Color2
        '
        Me.Color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color2.Controls.Add(Me.LogInButton2)
        Me.Color2.Controls.Add(Me.LogInLabel2)
        Me.Color2.Controls.Add(Me.Panel7)
        Me.Color2.Location = New System.Drawing.Point(172, 40)
        Me.Color2.Name = "Color2"
        Me.Color2.Size = New System.Drawing.Size(159, 148)
        Me.Color2.TabIndex = 1
        '
        'LogInButton2
        '
        Me.LogInButton2.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton2.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton2.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton2.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton2.Name = "LogInButton2"
        Me.LogInButton2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton2.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton2.TabIndex = 2
        Me.LogInButton2.Text = "Apply Skin"
        '
        'LogInLabel2
        '
        Me.LogInLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel2.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel2.Location = New System.Drawing.Point(3, 88)
        Me.LogInLabel2.Name = "LogInLabel2"
        Me.LogInLabel2.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel2.TabIndex = 1
        Me.LogInLabel2.Text = "Dark Grey/ Pale Grey"
        Me.LogInLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = My.Resources.Resources.C2_NEW
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Location = New System.Drawing.Point(32, 8)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(95, 79)
        Me.Panel7.TabIndex = 1
        '
        'Color6
        '
        Me.Color6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color6.Controls.Add(Me.Panel20)
        Me.Color6.Controls.Add(Me.LogInButton10)
        Me.Color6.Controls.Add(Me.LogInLabel10)
        Me.Color6.Location = New System.Drawing.Point(7, 194)
        Me.Color6.Name = "Color6"
        Me.Color6.Size = New System.Drawing.Size(159, 148)
        Me.Color6.TabIndex = 5
        '
        'Panel20
        '
        Me.Panel20.BackgroundImage = My.Resources.Resources.C4
        Me.Panel20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel20.Location = New System.Drawing.Point(32, 8)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(95, 79)
        Me.Panel20.TabIndex = 4
        '
        'LogInButton10
        '
        Me.LogInButton10.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton10.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton10.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton10.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton10.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton10.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton10.Name = "LogInButton10"
        Me.LogInButton10.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton10.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton10.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton10.TabIndex = 2
        Me.LogInButton10.Text = "Apply Skin"
        '
        'LogInLabel10
        '
        Me.LogInLabel10.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel10.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel10.Location = New System.Drawing.Point(3, 90)
        Me.LogInLabel10.Name = "LogInLabel10"
        Me.LogInLabel10.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel10.TabIndex = 1
        Me.LogInLabel10.Text = "Dark Grey/Light Grey"
        Me.LogInLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Color1
        '
        Me.Color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Color1.Controls.Add(Me.LogInButton1)
        Me.Color1.Controls.Add(Me.LogInLabel1)
        Me.Color1.Controls.Add(Me.Panel2)
        Me.Color1.Location = New System.Drawing.Point(7, 40)
        Me.Color1.Name = "Color1"
        Me.Color1.Size = New System.Drawing.Size(159, 148)
        Me.Color1.TabIndex = 0
        '
        'LogInButton1
        '
        Me.LogInButton1.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInButton1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LogInButton1.Location = New System.Drawing.Point(24, 112)
        Me.LogInButton1.Name = "LogInButton1"
        Me.LogInButton1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.LogInButton1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.Size = New System.Drawing.Size(115, 30)
        Me.LogInButton1.TabIndex = 2
        Me.LogInButton1.Text = "Apply Skin"
        '
        'LogInLabel1
        '
        Me.LogInLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LogInLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LogInLabel1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInLabel1.Location = New System.Drawing.Point(3, 88)
        Me.LogInLabel1.Name = "LogInLabel1"
        Me.LogInLabel1.Size = New System.Drawing.Size(151, 23)
        Me.LogInLabel1.TabIndex = 1
        Me.LogInLabel1.Text = "Grey/Blue"
        Me.LogInLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.C1
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(33, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(95, 79)
        Me.Panel2.TabIndex = 1
        '
        'InfoPane
        '
        Me.InfoPane.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.InfoPane.Controls.Add(Me.DismissBtn)
        Me.InfoPane.Controls.Add(Me.InformationLabel)
        Me.InfoPane.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.InfoPane.HeaderColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.InfoPane.Location = New System.Drawing.Point(130, 225)
        Me.InfoPane.MainColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.InfoPane.Name = "InfoPane"
        Me.InfoPane.Size = New System.Drawing.Size(603, 201)
        Me.InfoPane.TabIndex = 18
        Me.InfoPane.Text = "Information"
        Me.InfoPane.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.InfoPane.Visible = False
        '
        'DismissBtn
        '
        Me.DismissBtn.BackColor = System.Drawing.Color.Transparent
        Me.DismissBtn.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.DismissBtn.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.DismissBtn.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DismissBtn.HoverColour = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.DismissBtn.Location = New System.Drawing.Point(207, 164)
        Me.DismissBtn.Maximum = 3
        Me.DismissBtn.Name = "DismissBtn"
        Me.DismissBtn.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.DismissBtn.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DismissBtn.Size = New System.Drawing.Size(196, 30)
        Me.DismissBtn.TabIndex = 18
        Me.DismissBtn.Text = "Close"
        Me.DismissBtn.Value = 3
        '
        'InformationLabel
        '
        Me.InformationLabel.BackColor = System.Drawing.Color.Transparent
        Me.InformationLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InformationLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.InformationLabel.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.InformationLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.InformationLabel.Location = New System.Drawing.Point(34, 41)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(544, 116)
        Me.InformationLabel.TabIndex = 17
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'PimpMyRide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(835, 659)
        Me.Controls.Add(Me.LogInThemeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(835, 659)
        Me.Name = "PimpMyRide"
        Me.Opacity = 0.85R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pimp My Ride"
        Me.TopMost = True
        Me.LogInThemeContainer1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Color16.ResumeLayout(False)
        Me.Color15.ResumeLayout(False)
        Me.Panel65.ResumeLayout(False)
        Me.Color10.ResumeLayout(False)
        Me.Color13.ResumeLayout(False)
        Me.Color12.ResumeLayout(False)
        Me.Color11.ResumeLayout(False)
        Me.Color14.ResumeLayout(False)
        Me.Color5.ResumeLayout(False)
        Me.Color9.ResumeLayout(False)
        Me.Color4.ResumeLayout(False)
        Me.Color8.ResumeLayout(False)
        Me.Color3.ResumeLayout(False)
        Me.Color7.ResumeLayout(False)
        Me.Color2.ResumeLayout(False)
        Me.Color6.ResumeLayout(False)
        Me.Color1.ResumeLayout(False)
        Me.InfoPane.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LogInThemeContainer1 As LogInThemeContainer
    Friend WithEvents Color1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LogInLabel1 As LogInLabel
    Friend WithEvents Color16 As Panel
    Friend WithEvents LogInButton16 As LogInButton
    Friend WithEvents LogInLabel16 As LogInLabel
    Friend WithEvents Panel63 As Panel
    Friend WithEvents Color15 As Panel
    Friend WithEvents LogInButton11 As LogInButton
    Friend WithEvents LogInLabel11 As LogInLabel
    Friend WithEvents Panel43 As Panel
    Friend WithEvents Panel65 As Panel
    Friend WithEvents LogInButton17 As LogInButton
    Friend WithEvents LogInLabel17 As LogInLabel
    Friend WithEvents Panel67 As Panel
    Friend WithEvents Color10 As Panel
    Friend WithEvents LogInButton12 As LogInButton
    Friend WithEvents LogInLabel12 As LogInLabel
    Friend WithEvents Panel47 As Panel
    Friend WithEvents Color13 As Panel
    Friend WithEvents LogInButton13 As LogInButton
    Friend WithEvents Panel51 As Panel
    Friend WithEvents Color12 As Panel
    Friend WithEvents LogInButton14 As LogInButton
    Friend WithEvents LogInLabel14 As LogInLabel
    Friend WithEvents Panel55 As Panel
    Friend WithEvents Color11 As Panel
    Friend WithEvents LogInButton15 As LogInButton
    Friend WithEvents LogInLabel15 As LogInLabel
    Friend WithEvents Panel59 As Panel
    Friend WithEvents Color14 As Panel
    Friend WithEvents LogInButton6 As LogInButton
    Friend WithEvents LogInLabel6 As LogInLabel
    Friend WithEvents Panel23 As Panel
    Friend WithEvents Color5 As Panel
    Friend WithEvents LogInButton5 As LogInButton
    Friend WithEvents LogInLabel5 As LogInLabel
    Friend WithEvents Color9 As Panel
    Friend WithEvents LogInButton7 As LogInButton
    Friend WithEvents Color4 As Panel
    Friend WithEvents LogInButton4 As LogInButton
    Friend WithEvents LogInLabel4 As LogInLabel
    Friend WithEvents Color8 As Panel
    Friend WithEvents LogInButton8 As LogInButton
    Friend WithEvents LogInLabel8 As LogInLabel
    Friend WithEvents Panel31 As Panel
    Friend WithEvents Color3 As Panel
    Friend WithEvents LogInButton3 As LogInButton
    Friend WithEvents LogInLabel3 As LogInLabel
    Friend WithEvents Color7 As Panel
    Friend WithEvents LogInButton9 As LogInButton
    Friend WithEvents LogInLabel9 As LogInLabel
    Friend WithEvents Color2 As Panel
    Friend WithEvents LogInButton2 As LogInButton
    Friend WithEvents LogInLabel2 As LogInLabel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Color6 As Panel
    Friend WithEvents LogInButton10 As LogInButton
    Friend WithEvents LogInLabel10 As LogInLabel
    Friend WithEvents LogInButton1 As LogInButton
    Friend WithEvents LogInLabel13 As LogInLabel
    Friend WithEvents CloseBtn As LogInButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents LogInButton18 As LogInButton
    Friend WithEvents Panel9 As Panel
    Friend WithEvents LogInLabel24 As LogInLabel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Panel17 As Panel
    Friend WithEvents Panel15 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Panel20 As Panel
    Friend WithEvents Panel28 As Panel
    Friend WithEvents LogInLabel7 As LogInLabel
    Friend WithEvents Panel26 As Panel
    Friend WithEvents Panel22 As Panel
    Friend WithEvents InfoPane As LogInGroupBox
    Friend WithEvents InformationLabel As LogInLabel
    Friend WithEvents DismissBtn As LogInButtonWithProgress
    Friend WithEvents Timer1 As Timer
End Class
