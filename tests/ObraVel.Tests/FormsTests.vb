''' <summary>
''' UI tests that drive the default form instances through button and menu clicks, then check
''' labels, enabled states, open forms and saved settings. Each test inherits FormsTest, so it
''' starts signed out with empty settings. Message boxes are answered by MsgBoxAnswers, which also
''' records their texts for the assertions. None of these tests reach the site. They cover the
''' signed-out start, the admin password gate, proxy entry in Admin, restoring settings, the Help
''' versions and minimising.
''' </summary>
Public Class FormsTests
    Inherits FormsTest

    <Fact>
    Public Sub StartWithoutSavedSignInShowsSignIn()
        Forms.ControlPanel.Show()
        Assert.Equal("Sign in", Forms.ControlPanel.btnLogin.Text)
        ' Without a saved sign-in, the install and update-check buttons stay disabled.
        Assert.False(Forms.ControlPanel.btnInstall.Enabled)
        Assert.False(Forms.ControlPanel.btnCheckForUpdate.Enabled)
        Forms.ControlPanel.btnLogin.PerformClick()
        Assert.True(IsOpen(Of ObraVel.Login)())
    End Sub

    <Fact>
    Public Sub OptionsOpensAdminOnlyWithTheAdminPassword()
        Forms.ControlPanel.AdminToolStripMenuItem.PerformClick()
        ' The answerer is created after the menu click, so it counts only the boxes from the two
        ' rejected passwords. An empty password is rejected just like a wrong one.
        Using answers As New MsgBoxAnswers
            Forms.Password.txtPassword.Text = ""
            Forms.Password.btnOK.PerformClick()
            Forms.Password.txtPassword.Text = "wrong"
            Forms.Password.btnOK.PerformClick()
            Assert.Equal({"Incorrect password.", "Incorrect password."}, answers.Texts)
        End Using
        Assert.False(IsOpen(Of ObraVel.Admin)())
        Forms.Password.txtPassword.Text = MySettings.Default.AdminPassword
        Forms.Password.btnOK.PerformClick()
        Assert.True(IsOpen(Of ObraVel.Admin)())
        Assert.False(IsOpen(Of ObraVel.Password)())
    End Sub

    <Fact>
    Public Sub AdminSetsShowsLockedAndClearsTheProxy()
        OpenAdmin()
        Dim admin = Forms.Admin
        Using answers As New MsgBoxAnswers
            admin.btnClearProxy.PerformClick()
            ' The address 1.2 leaves Set Proxy disabled. Localhost enables it but is rejected on
            ' click, so ProxyAddress stays empty. The box texts therefore arrive in click order:
            ' cleared, invalid, saved.
            admin.txtIPAddress.Text = "1.2"
            admin.txtProxyPort.Text = "8080"
            Assert.False(admin.BtnSetProxy.Enabled)
            admin.txtIPAddress.Text = "localhost"
            admin.BtnSetProxy.PerformClick()
            Assert.Equal("", MySettings.Default.ProxyAddress)
            admin.txtIPAddress.Text = "127.0.0.1"
            admin.BtnSetProxy.PerformClick()
            Assert.Equal({"Proxy settings cleared.", "Invalid IP Address or Port.", "Proxy Settings Saved."}, answers.Texts)
        End Using
        Assert.Equal("127.0.0.1:8080", Forms.ControlPanel.ProxyFullAddress)
        Assert.False(admin.txtIPAddress.Enabled)
        admin.btnX.PerformClick()

        ' Reopening Admin shows the saved values with the fields still locked; clearing them
        ' empties both the setting and ControlPanel's joined address.
        OpenAdmin()
        Assert.Equal("127.0.0.1", Forms.Admin.txtIPAddress.Text)
        Assert.Equal("8080", Forms.Admin.txtProxyPort.Text)
        Assert.False(Forms.Admin.txtProxyPort.Enabled)
        Using New MsgBoxAnswers
            Forms.Admin.btnClearProxy.PerformClick()
        End Using
        Assert.Equal("", MySettings.Default.ProxyAddress)
        Assert.Equal("", Forms.ControlPanel.ProxyFullAddress)
    End Sub

    <Fact>
    Public Sub RestoreDefaultSettingsEmptiesThemAndSignsOut()
        MySettings.Default.Username = "clinic01"
        MySettings.Default.CurrentVersionInstalled = "2.1"
        MySettings.Default.Save()
        ObraVel.ControlPanel.LoggedInToMELMERIO = True
        OpenAdmin()
        Using answers As New MsgBoxAnswers
            Forms.Admin.btnRestoreSettings.PerformClick()
            Assert.Equal({"Settings Restored"}, answers.Texts)
        End Using
        ' Reload reads the stored settings, which shows that the restore was saved and not only
        ' changed in memory.
        MySettings.Default.Reload()
        Assert.Equal("", MySettings.Default.Username)
        Assert.Equal("", MySettings.Default.CurrentVersionInstalled)
        Assert.False(ObraVel.ControlPanel.LoggedInToMELMERIO)
    End Sub

    <Fact>
    Public Sub HelpShowsTheVersions()
        ' This value is set in memory without Save, and Help shows it. The manager version is
        ' expected as 1.3 whatever the settings hold.
        MySettings.Default.CurrentVersionInstalled = "2.1"
        Forms.ControlPanel.Show()
        Forms.ControlPanel.btnHelp.PerformClick()
        Assert.Equal("MELMERIO Tools Version 2.1", Forms.Help.lblVersion.Text)
        Assert.Equal("MELMERIO Manager Version 1.3", Forms.Help.lblManagerVersion.Text)
    End Sub

    <Fact>
    Public Sub MinimiseHidesTheWindow()
        Forms.ControlPanel.Show()
        Forms.ControlPanel.btnMinimise.PerformClick()
        Assert.False(Forms.ControlPanel.Visible)
    End Sub
End Class
