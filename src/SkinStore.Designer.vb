<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SkinStore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SkinStore))
        Me.StoreContainer = New Apocalypse_Revived_Launcher.LogInThemeContainer()
        Me.Store = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CloseBtn = New Apocalypse_Revived_Launcher.LogInButton()
        Me.StoreContainer.SuspendLayout()
        CType(Me.Store, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StoreContainer
        '
        Me.StoreContainer.AllowClose = False
        Me.StoreContainer.AllowMaximize = False
        Me.StoreContainer.AllowMinimize = False
        Me.StoreContainer.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.StoreContainer.BaseColour = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.StoreContainer.BorderColour = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.StoreContainer.ContainerColour = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.StoreContainer.Controls.Add(Me.Store)
        Me.StoreContainer.Controls.Add(Me.Panel1)
        Me.StoreContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StoreContainer.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StoreContainer.FontSize = 12
        Me.StoreContainer.HoverColour = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.StoreContainer.Location = New System.Drawing.Point(0, 0)
        Me.StoreContainer.Name = "StoreContainer"
        Me.StoreContainer.ShowIcon = True
        Me.StoreContainer.Size = New System.Drawing.Size(557, 581)
        Me.StoreContainer.TabIndex = 0
        Me.StoreContainer.Text = "Skin Store"
        '
        'Store
        '
        Me.Store.AllowExternalDrop = True
        Me.Store.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Store.CreationProperties = Nothing
        Me.Store.DefaultBackgroundColor = System.Drawing.Color.White
        Me.Store.Location = New System.Drawing.Point(3, 36)
        Me.Store.Name = "Store"
        Me.Store.Size = New System.Drawing.Size(552, 542)
        Me.Store.TabIndex = 3
        Me.Store.ZoomFactor = 1.0R
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.CloseBtn)
        Me.Panel1.Location = New System.Drawing.Point(451, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(105, 34)
        Me.Panel1.TabIndex = 2
        '
        'CloseBtn
        '
        Me.CloseBtn.BackColor = System.Drawing.Color.Transparent
        Me.CloseBtn.BaseColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.CloseBtn.BorderColour = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.CloseBtn.FontColour = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CloseBtn.HoverColour = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.CloseBtn.Location = New System.Drawing.Point(69, 1)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.PressedColour = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.CloseBtn.ProgressColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CloseBtn.Size = New System.Drawing.Size(35, 26)
        Me.CloseBtn.TabIndex = 2
        Me.CloseBtn.Text = "×"
        '
        'SkinStore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 581)
        Me.Controls.Add(Me.StoreContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SkinStore"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Skin Store"
        Me.StoreContainer.ResumeLayout(False)
        CType(Me.Store, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents StoreContainer As LogInThemeContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CloseBtn As LogInButton
    Friend WithEvents Store As Microsoft.Web.WebView2.WinForms.WebView2
End Class
