<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Achievement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Achievement))
        Me.Finish = New System.Windows.Forms.Timer(Me.components)
        Me.AchievementTitle = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.AchievementDesc = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.SuspendLayout()
        '
        'Finish
        '
        Me.Finish.Interval = 10000
        '
        'AchievementTitle
        '
        Me.AchievementTitle.BackColor = System.Drawing.Color.Transparent
        Me.AchievementTitle.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.AchievementTitle.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AchievementTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.AchievementTitle.Location = New System.Drawing.Point(39, 64)
        Me.AchievementTitle.Name = "AchievementTitle"
        Me.AchievementTitle.Size = New System.Drawing.Size(431, 23)
        Me.AchievementTitle.TabIndex = 0
        Me.AchievementTitle.Text = "NO! Too much, fuckin' too much for one day. Surely! - 150 Zombies slain"
        Me.AchievementTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AchievementDesc
        '
        Me.AchievementDesc.BackColor = System.Drawing.Color.Transparent
        Me.AchievementDesc.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.AchievementDesc.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AchievementDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AchievementDesc.Location = New System.Drawing.Point(64, 21)
        Me.AchievementDesc.Name = "AchievementDesc"
        Me.AchievementDesc.Size = New System.Drawing.Size(384, 35)
        Me.AchievementDesc.TabIndex = 1
        Me.AchievementDesc.Text = "NO! Too much, fuckin' too much for one day. Surely! - 150 Zombies slain"
        Me.AchievementDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Achievement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.AchievementBanner
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(514, 106)
        Me.Controls.Add(Me.AchievementDesc)
        Me.Controls.Add(Me.AchievementTitle)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Achievement"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Achievement"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Finish As System.Windows.Forms.Timer
    Friend WithEvents AchievementTitle As Apocalypse_Revived_Launcher.LogInLabel
    Friend WithEvents AchievementDesc As Apocalypse_Revived_Launcher.LogInLabel
End Class
