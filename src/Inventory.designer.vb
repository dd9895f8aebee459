<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Inventory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Inventory))
        Me.LogInThemeContainer1 = New Apocalypse_Revived_Launcher.LogInThemeContainer()
        Me.ErrorHandlerPanel = New System.Windows.Forms.Panel()
        Me.ErrorPrompt = New Apocalypse_Revived_Launcher.LogInRichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LogInButton1 = New Apocalypse_Revived_Launcher.LogInButton()
        Me.lstInventory = New System.Windows.Forms.ListBox()
        Me.LogInThemeContainer1.SuspendLayout()
        Me.ErrorHandlerPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LogInThemeContainer1
        '
        Me.LogInThemeContainer1.AllowClose = True
        Me.LogInThemeContainer1.AllowMaximize = True
        Me.LogInThemeContainer1.AllowMinimize = True
        Me.LogInThemeContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LogInThemeContainer1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LogInThemeContainer1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LogInThemeContainer1.ContainerColour = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.LogInThemeContainer1.Controls.Add(Me.ErrorHandlerPanel)
        Me.LogInThemeContainer1.Controls.Add(Me.Panel1)
        Me.LogInThemeContainer1.Controls.Add(Me.lstInventory)
        Me.LogInThemeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogInThemeContainer1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInThemeContainer1.FontSize = 12
        Me.LogInThemeContainer1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LogInThemeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.LogInThemeContainer1.Name = "LogInThemeContainer1"
        Me.LogInThemeContainer1.ShowIcon = True
        Me.LogInThemeContainer1.Size = New System.Drawing.Size(367, 397)
        Me.LogInThemeContainer1.TabIndex = 0
        Me.LogInThemeContainer1.Text = "Character Inventory"
        '
        'ErrorHandlerPanel
        '
        Me.ErrorHandlerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorHandlerPanel.Controls.Add(Me.ErrorPrompt)
        Me.ErrorHandlerPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ErrorHandlerPanel.Location = New System.Drawing.Point(0, 274)
        Me.ErrorHandlerPanel.Name = "ErrorHandlerPanel"
        Me.ErrorHandlerPanel.Size = New System.Drawing.Size(367, 123)
        Me.ErrorHandlerPanel.TabIndex = 2
        Me.ErrorHandlerPanel.Visible = False
        '
        'ErrorPrompt
        '
        Me.ErrorPrompt.BaseColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ErrorPrompt.BorderColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.ErrorPrompt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ErrorPrompt.Location = New System.Drawing.Point(0, 0)
        Me.ErrorPrompt.Name = "ErrorPrompt"
        Me.ErrorPrompt.Size = New System.Drawing.Size(365, 121)
        Me.ErrorPrompt.TabIndex = 0
        Me.ErrorPrompt.TextColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LogInButton1)
        Me.Panel1.Location = New System.Drawing.Point(277, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(89, 36)
        Me.Panel1.TabIndex = 1
        '
        'LogInButton1
        '
        Me.LogInButton1.BackColor = System.Drawing.Color.Transparent
        Me.LogInButton1.BaseColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(6, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LogInButton1.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.HoverColour = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(6, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.Location = New System.Drawing.Point(11, 3)
        Me.LogInButton1.Name = "LogInButton1"
        Me.LogInButton1.PressedColour = System.Drawing.Color.FromArgb(CType(CType(112, Byte), Integer), CType(CType(6, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.LogInButton1.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LogInButton1.Size = New System.Drawing.Size(75, 30)
        Me.LogInButton1.TabIndex = 0
        Me.LogInButton1.Text = "Close"
        '
        'lstInventory
        '
        Me.lstInventory.FormattingEnabled = True
        Me.lstInventory.Location = New System.Drawing.Point(3, 36)
        Me.lstInventory.Name = "lstInventory"
        Me.lstInventory.Size = New System.Drawing.Size(361, 355)
        Me.lstInventory.TabIndex = 3
        '
        'Inventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 397)
        Me.Controls.Add(Me.LogInThemeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Inventory"
        Me.Text = "Inventory"
        Me.LogInThemeContainer1.ResumeLayout(False)
        Me.ErrorHandlerPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LogInThemeContainer1 As LogInThemeContainer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LogInButton1 As LogInButton
    Friend WithEvents ErrorHandlerPanel As Panel
    Friend WithEvents ErrorPrompt As LogInRichTextBox
    Friend WithEvents lstInventory As ListBox
End Class
