<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Help))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblManagerVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRemoteSupport = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnX = New System.Windows.Forms.Button()
        Me.btnContactUs = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 23)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Help and Support"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(13, 169)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(132, 15)
        Me.lblVersion.TabIndex = 9
        Me.lblVersion.Text = "MELMERIO Tools Version 1.0"
        '
        'lblManagerVersion
        '
        Me.lblManagerVersion.AutoSize = True
        Me.lblManagerVersion.ForeColor = System.Drawing.Color.White
        Me.lblManagerVersion.Location = New System.Drawing.Point(13, 154)
        Me.lblManagerVersion.Name = "lblManagerVersion"
        Me.lblManagerVersion.Size = New System.Drawing.Size(152, 15)
        Me.lblManagerVersion.TabIndex = 11
        Me.lblManagerVersion.Text = "MELMERIO Manager Version 1.0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(9, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 42)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "@"
        '
        'btnRemoteSupport
        '
        Me.btnRemoteSupport.BackColor = System.Drawing.Color.White
        Me.btnRemoteSupport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRemoteSupport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoteSupport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoteSupport.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoteSupport.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnRemoteSupport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoteSupport.Location = New System.Drawing.Point(18, 115)
        Me.btnRemoteSupport.Name = "btnRemoteSupport"
        Me.btnRemoteSupport.Size = New System.Drawing.Size(173, 30)
        Me.btnRemoteSupport.TabIndex = 14
        Me.btnRemoteSupport.Text = "Remote Support"
        Me.btnRemoteSupport.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.White
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(49, 44)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(117, 19)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "support@company.example"
        '
        'btnX
        '
        Me.btnX.BackColor = System.Drawing.Color.White
        Me.btnX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnX.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnX.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnX.Location = New System.Drawing.Point(181, -1)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(29, 33)
        Me.btnX.TabIndex = 16
        Me.btnX.Text = "X"
        Me.btnX.UseVisualStyleBackColor = False
        '
        'btnContactUs
        '
        Me.btnContactUs.BackColor = System.Drawing.Color.White
        Me.btnContactUs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnContactUs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContactUs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContactUs.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContactUs.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnContactUs.Location = New System.Drawing.Point(18, 79)
        Me.btnContactUs.Name = "btnContactUs"
        Me.btnContactUs.Size = New System.Drawing.Size(173, 30)
        Me.btnContactUs.TabIndex = 17
        Me.btnContactUs.Text = "Contact Us"
        Me.btnContactUs.UseVisualStyleBackColor = False
        '
        'Help
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(209, 197)
        Me.Controls.Add(Me.btnContactUs)
        Me.Controls.Add(Me.btnX)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnRemoteSupport)
        Me.Controls.Add(Me.lblManagerVersion)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Help"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblManagerVersion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRemoteSupport As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnX As System.Windows.Forms.Button
    Friend WithEvents btnContactUs As System.Windows.Forms.Button
End Class
