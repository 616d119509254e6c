<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Admin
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
        Me.btnRestoreSettings = New System.Windows.Forms.Button()
        Me.btnX = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSetProxy = New System.Windows.Forms.Button()
        Me.txtProxyPort = New System.Windows.Forms.TextBox()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnClearProxy = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnRestoreSettings
        '
        Me.btnRestoreSettings.BackColor = System.Drawing.Color.White
        Me.btnRestoreSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRestoreSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestoreSettings.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestoreSettings.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnRestoreSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestoreSettings.Location = New System.Drawing.Point(12, 36)
        Me.btnRestoreSettings.Name = "btnRestoreSettings"
        Me.btnRestoreSettings.Size = New System.Drawing.Size(199, 31)
        Me.btnRestoreSettings.TabIndex = 5
        Me.btnRestoreSettings.Text = "Restore Default Settings"
        Me.btnRestoreSettings.UseVisualStyleBackColor = False
        '
        'btnX
        '
        Me.btnX.BackColor = System.Drawing.Color.White
        Me.btnX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnX.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnX.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnX.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnX.Location = New System.Drawing.Point(197, 0)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(28, 28)
        Me.btnX.TabIndex = 18
        Me.btnX.Text = "X"
        Me.btnX.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 23)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Admin"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 23)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Custom Proxy"
        '
        'BtnSetProxy
        '
        Me.BtnSetProxy.BackColor = System.Drawing.Color.White
        Me.BtnSetProxy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSetProxy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSetProxy.Enabled = False
        Me.BtnSetProxy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSetProxy.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSetProxy.ForeColor = System.Drawing.Color.SteelBlue
        Me.BtnSetProxy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSetProxy.Location = New System.Drawing.Point(116, 273)
        Me.BtnSetProxy.Name = "BtnSetProxy"
        Me.BtnSetProxy.Size = New System.Drawing.Size(95, 31)
        Me.BtnSetProxy.TabIndex = 27
        Me.BtnSetProxy.Text = "Set Proxy"
        Me.BtnSetProxy.UseVisualStyleBackColor = False
        '
        'txtProxyPort
        '
        Me.txtProxyPort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProxyPort.Enabled = False
        Me.txtProxyPort.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProxyPort.Location = New System.Drawing.Point(12, 244)
        Me.txtProxyPort.MaxLength = 5
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(199, 20)
        Me.txtProxyPort.TabIndex = 26
        Me.txtProxyPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPAddress
        '
        Me.txtIPAddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPAddress.Enabled = False
        Me.txtIPAddress.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPAddress.Location = New System.Drawing.Point(12, 202)
        Me.txtIPAddress.MaxLength = 15
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(199, 20)
        Me.txtIPAddress.TabIndex = 25
        Me.txtIPAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(13, 182)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 18)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(14, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 18)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Port"
        '
        'btnClearProxy
        '
        Me.btnClearProxy.BackColor = System.Drawing.Color.White
        Me.btnClearProxy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClearProxy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClearProxy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearProxy.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearProxy.ForeColor = System.Drawing.Color.SteelBlue
        Me.btnClearProxy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearProxy.Location = New System.Drawing.Point(12, 273)
        Me.btnClearProxy.Name = "btnClearProxy"
        Me.btnClearProxy.Size = New System.Drawing.Size(95, 31)
        Me.btnClearProxy.TabIndex = 28
        Me.btnClearProxy.Text = "Clear"
        Me.btnClearProxy.UseVisualStyleBackColor = False
        '
        'Admin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.CancelButton = Me.btnX
        Me.ClientSize = New System.Drawing.Size(225, 314)
        Me.Controls.Add(Me.btnClearProxy)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtIPAddress)
        Me.Controls.Add(Me.txtProxyPort)
        Me.Controls.Add(Me.BtnSetProxy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnX)
        Me.Controls.Add(Me.btnRestoreSettings)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Admin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Admin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRestoreSettings As System.Windows.Forms.Button
    Friend WithEvents btnX As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSetProxy As System.Windows.Forms.Button
    Friend WithEvents txtProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents txtIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClearProxy As System.Windows.Forms.Button
End Class
