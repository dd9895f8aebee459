<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PinEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PinEntry))
        Me.LogInThemeContainer1 = New Apocalypse_Revived_Launcher.LogInThemeContainer()
        Me.requestedAction = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.Btn7 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn3 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn2 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn1 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn6 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn5 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn4 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn9 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn8 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.Btn0 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.MySecurePin = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.PinEntryLabel = New Apocalypse_Revived_Launcher.LogInLabel()
        Me.LogInThemeContainer1.SuspendLayout()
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
        Me.LogInThemeContainer1.Controls.Add(Me.requestedAction)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn7)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn3)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn2)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn1)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn6)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn5)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn4)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn9)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn8)
        Me.LogInThemeContainer1.Controls.Add(Me.Btn0)
        Me.LogInThemeContainer1.Controls.Add(Me.MySecurePin)
        Me.LogInThemeContainer1.Controls.Add(Me.PinEntryLabel)
        Me.LogInThemeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogInThemeContainer1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInThemeContainer1.FontSize = 12
        Me.LogInThemeContainer1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInThemeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.LogInThemeContainer1.Name = "LogInThemeContainer1"
        Me.LogInThemeContainer1.ShowIcon = True
        Me.LogInThemeContainer1.Size = New System.Drawing.Size(294, 307)
        Me.LogInThemeContainer1.TabIndex = 0
        Me.LogInThemeContainer1.Text = "Pin Entry"
        '
        'requestedAction
        '
        Me.requestedAction.AutoSize = True
        Me.requestedAction.BackColor = System.Drawing.Color.Transparent
        Me.requestedAction.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.requestedAction.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.requestedAction.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.requestedAction.Location = New System.Drawing.Point(220, 333)
        Me.requestedAction.Name = "requestedAction"
        Me.requestedAction.Size = New System.Drawing.Size(0, 15)
        Me.requestedAction.TabIndex = 27
        Me.requestedAction.Visible = False
        '
        'Btn7
        '
        Me.Btn7.BackColor = System.Drawing.Color.Transparent
        Me.Btn7.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn7.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn7.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn7.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn7.Location = New System.Drawing.Point(76, 120)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn7.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn7.Size = New System.Drawing.Size(43, 40)
        Me.Btn7.TabIndex = 26
        Me.Btn7.Tag = "7"
        Me.Btn7.Text = "7"
        '
        'Btn3
        '
        Me.Btn3.BackColor = System.Drawing.Color.Transparent
        Me.Btn3.BaseColour = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn3.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.Btn3.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn3.HoverColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(3, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.Btn3.Location = New System.Drawing.Point(174, 212)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn3.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn3.Size = New System.Drawing.Size(43, 40)
        Me.Btn3.TabIndex = 25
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
        Me.Btn2.Location = New System.Drawing.Point(125, 212)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn2.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn2.Size = New System.Drawing.Size(43, 40)
        Me.Btn2.TabIndex = 24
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
        Me.Btn1.Location = New System.Drawing.Point(76, 212)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn1.Size = New System.Drawing.Size(43, 40)
        Me.Btn1.TabIndex = 23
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
        Me.Btn6.Location = New System.Drawing.Point(174, 166)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn6.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn6.Size = New System.Drawing.Size(43, 40)
        Me.Btn6.TabIndex = 22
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
        Me.Btn5.Location = New System.Drawing.Point(125, 166)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn5.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn5.Size = New System.Drawing.Size(43, 40)
        Me.Btn5.TabIndex = 21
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
        Me.Btn4.Location = New System.Drawing.Point(76, 166)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn4.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn4.Size = New System.Drawing.Size(43, 40)
        Me.Btn4.TabIndex = 20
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
        Me.Btn9.Location = New System.Drawing.Point(174, 120)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn9.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn9.Size = New System.Drawing.Size(43, 40)
        Me.Btn9.TabIndex = 19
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
        Me.Btn8.Location = New System.Drawing.Point(125, 120)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn8.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn8.Size = New System.Drawing.Size(43, 40)
        Me.Btn8.TabIndex = 18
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
        Me.Btn0.Location = New System.Drawing.Point(125, 256)
        Me.Btn0.Name = "Btn0"
        Me.Btn0.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Btn0.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btn0.Size = New System.Drawing.Size(43, 40)
        Me.Btn0.TabIndex = 17
        Me.Btn0.Tag = "0"
        Me.Btn0.Text = "0"
        '
        'MySecurePin
        '
        Me.MySecurePin.BackColor = System.Drawing.Color.Transparent
        Me.MySecurePin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MySecurePin.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MySecurePin.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MySecurePin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MySecurePin.Location = New System.Drawing.Point(84, 80)
        Me.MySecurePin.Name = "MySecurePin"
        Me.MySecurePin.Size = New System.Drawing.Size(121, 34)
        Me.MySecurePin.TabIndex = 16
        Me.MySecurePin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PinEntryLabel
        '
        Me.PinEntryLabel.BackColor = System.Drawing.Color.Transparent
        Me.PinEntryLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PinEntryLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PinEntryLabel.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PinEntryLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PinEntryLabel.Location = New System.Drawing.Point(12, 39)
        Me.PinEntryLabel.Name = "PinEntryLabel"
        Me.PinEntryLabel.Size = New System.Drawing.Size(270, 34)
        Me.PinEntryLabel.TabIndex = 15
        Me.PinEntryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PinEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 307)
        Me.Controls.Add(Me.LogInThemeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PinEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pin Entry"
        Me.TopMost = True
        Me.LogInThemeContainer1.ResumeLayout(False)
        Me.LogInThemeContainer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LogInThemeContainer1 As LogInThemeContainer
    Friend WithEvents MySecurePin As LogInLabel
    Friend WithEvents PinEntryLabel As LogInLabel
    Friend WithEvents requestedAction As LogInLabel
    Friend WithEvents Btn7 As LogInButton
    Friend WithEvents Btn3 As LogInButton
    Friend WithEvents Btn2 As LogInButton
    Friend WithEvents Btn1 As LogInButton
    Friend WithEvents Btn6 As LogInButton
    Friend WithEvents Btn5 As LogInButton
    Friend WithEvents Btn4 As LogInButton
    Friend WithEvents Btn9 As LogInButton
    Friend WithEvents Btn8 As LogInButton
    Friend WithEvents Btn0 As LogInButton
End Class
