<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControlPanel))
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.btnCheckForUpdate = New System.Windows.Forms.Button()
        Me.btnInstall = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnMinimise = New System.Windows.Forms.Button()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.IconMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnForums = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLastChecked = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.AdminToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UninstallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IconMenu.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.White
        Me.btnLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogin.Location = New System.Drawing.Point(12, 57)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(199, 31)
        Me.btnLogin.TabIndex = 3
        Me.btnLogin.Text = "Sign in"
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'btnCheckForUpdate
        '
        Me.btnCheckForUpdate.BackColor = System.Drawing.Color.White
        Me.btnCheckForUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheckForUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckForUpdate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckForUpdate.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnCheckForUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheckForUpdate.Location = New System.Drawing.Point(12, 131)
        Me.btnCheckForUpdate.Name = "btnCheckForUpdate"
        Me.btnCheckForUpdate.Size = New System.Drawing.Size(199, 31)
        Me.btnCheckForUpdate.TabIndex = 1
        Me.btnCheckForUpdate.Text = "Check for Updates"
        Me.btnCheckForUpdate.UseVisualStyleBackColor = False
        '
        'btnInstall
        '
        Me.btnInstall.BackColor = System.Drawing.Color.White
        Me.btnInstall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInstall.Enabled = False
        Me.btnInstall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInstall.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInstall.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnInstall.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInstall.Location = New System.Drawing.Point(12, 94)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(199, 31)
        Me.btnInstall.TabIndex = 0
        Me.btnInstall.Text = "Install"
        Me.btnInstall.UseVisualStyleBackColor = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(8, 242)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(163, 14)
        Me.lblTitle.TabIndex = 8
        Me.lblTitle.Text = "Contoso Clinical Software"
        '
        'btnMinimise
        '
        Me.btnMinimise.BackColor = System.Drawing.Color.White
        Me.btnMinimise.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMinimise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimise.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimise.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnMinimise.Location = New System.Drawing.Point(0, 0)
        Me.btnMinimise.Name = "btnMinimise"
        Me.btnMinimise.Size = New System.Drawing.Size(223, 23)
        Me.btnMinimise.TabIndex = 10
        Me.btnMinimise.Text = "▼"
        Me.btnMinimise.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMinimise.UseVisualStyleBackColor = False
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.IconMenu
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "MELMERIO Tools" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TrayIcon.Visible = True
        '
        'IconMenu
        '
        Me.IconMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogOutToolStripMenuItem, Me.AdminToolStripMenuItem, Me.UninstallToolStripMenuItem, Me.HelpToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.IconMenu.Name = "IconMenu"
        Me.IconMenu.Size = New System.Drawing.Size(153, 136)
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.White
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Location = New System.Drawing.Point(11, 194)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(99, 31)
        Me.btnHelp.TabIndex = 11
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnForums
        '
        Me.btnForums.BackColor = System.Drawing.Color.White
        Me.btnForums.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnForums.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnForums.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForums.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForums.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnForums.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnForums.Location = New System.Drawing.Point(115, 194)
        Me.btnForums.Name = "btnForums"
        Me.btnForums.Size = New System.Drawing.Size(95, 31)
        Me.btnForums.TabIndex = 12
        Me.btnForums.Text = "Forums"
        Me.btnForums.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 3600000
        '
        'lblLastChecked
        '
        Me.lblLastChecked.BackColor = System.Drawing.Color.Transparent
        Me.lblLastChecked.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastChecked.ForeColor = System.Drawing.Color.White
        Me.lblLastChecked.Location = New System.Drawing.Point(12, 163)
        Me.lblLastChecked.Name = "lblLastChecked"
        Me.lblLastChecked.Size = New System.Drawing.Size(197, 22)
        Me.lblLastChecked.TabIndex = 13
        Me.lblLastChecked.Text = "Last checked: "
        Me.lblLastChecked.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLastChecked.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 23)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Manage your MELMERIO Tools"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.curvewhite
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(173, 229)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 28)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'AdminToolStripMenuItem
        '
        Me.AdminToolStripMenuItem.Image = My.Resources.Resources.options
        Me.AdminToolStripMenuItem.Name = "AdminToolStripMenuItem"
        Me.AdminToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AdminToolStripMenuItem.Text = "Options..."
        '
        'UninstallToolStripMenuItem
        '
        Me.UninstallToolStripMenuItem.Image = My.Resources.Resources.icons8_uninstall_programs_24
        Me.UninstallToolStripMenuItem.Name = "UninstallToolStripMenuItem"
        Me.UninstallToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.UninstallToolStripMenuItem.Text = "Uninstall..."
        '
        'LogOutToolStripMenuItem
        '
        Me.LogOutToolStripMenuItem.Image = My.Resources.Resources.if_sign_out_298869
        Me.LogOutToolStripMenuItem.Name = "LogOutToolStripMenuItem"
        Me.LogOutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LogOutToolStripMenuItem.Text = "Log out"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = My.Resources.Resources.icons8_help_24
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.HelpToolStripMenuItem.Text = "Help..."
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.icons8_close_window_24
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'ControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(223, 266)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblLastChecked)
        Me.Controls.Add(Me.btnForums)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnMinimise)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.btnCheckForUpdate)
        Me.Controls.Add(Me.btnInstall)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ControlPanel"
        Me.ShowInTaskbar = False
        Me.Text = "Control Panel"
        Me.TopMost = True
        Me.IconMenu.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnInstall As Button
    Friend WithEvents btnCheckForUpdate As Button
    Friend WithEvents btnLogin As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblTitle As Label
    Friend WithEvents btnMinimise As Button
    Friend WithEvents TrayIcon As NotifyIcon
    Friend WithEvents btnHelp As Button
    Friend WithEvents btnForums As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblLastChecked As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents IconMenu As ContextMenuStrip
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdminToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogOutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UninstallToolStripMenuItem As ToolStripMenuItem
End Class
