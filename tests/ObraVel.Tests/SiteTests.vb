Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' The jobs that reach the MELMERIO site, against its stand-in in stubs/ through the Custom Proxy.
Public Class SiteTests
    Inherits FormsTest

    ''' <summary>
    ''' Initialized once for the class: the site module starts on a free port and keeps serving on a
    ''' background thread for the rest of the run.
    ''' </summary>
    Private Shared ReadOnly Port As Integer = StartSite()
    Private Shared ReadOnly InstallFolder As String = "C:\MELMERIO Tools"
    ''' <summary>
    ''' These are the paths the tests expect the tools and the Excel ribbon file to use; the second
    ''' one is built from the current user name.
    ''' </summary>
    Private Shared ReadOnly ExcelUI As String = "C:\Users\" & Environment.UserName & "\AppData\Local\Microsoft\Office\Excel.officeUI"

    Private Shared Function FreePort() As Integer
        ' Binding to port 0 lets the OS pick an unused loopback port. The listener is stopped
        ' before returning, so the caller can bind that number.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim number = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Return number
    End Function

    Private Shared Function StartSite() As Integer
        Dim number = FreePort()
        MelmerioSite.Site.Start(number)
        Return number
    End Function

    ' A site that accepts the sign-in, then answers the next request with a server error.
    Private Shared Function FailAfterSignIn() As Integer
        Dim number = FreePort()
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & number & "/")
        listener.Start()
        ' A background thread, so the test run can end while GetContext is still waiting.
        Dim serving As New Threading.Thread(
            Sub()
                ' Statuses are answered in this order, whatever the path or method. After the
                ' second response the listener stops, so a third request finds no server.
                For Each status In {302, 500}
                    Dim context = listener.GetContext()
                    context.Response.StatusCode = status
                    context.Response.Close()
                Next
                listener.Stop()
            End Sub) With {.IsBackground = True}
        serving.Start()
        Return number
    End Function

    ' Sets the proxy in Options as a user does, then signs in with the Login form.
    Private Function SignIn(username As String, password As String) As MsgBoxAnswers
        ' The proxy is cleared first so the address and port fields can be edited, then set to the
        ' site's port. The boxes from these steps go to a throwaway answerer.
        OpenAdmin()
        Using New MsgBoxAnswers
            Forms.Admin.btnClearProxy.PerformClick()
            Forms.Admin.txtIPAddress.Text = "127.0.0.1"
            Forms.Admin.txtProxyPort.Text = CStr(Port)
            Forms.Admin.BtnSetProxy.PerformClick()
        End Using
        Forms.Admin.btnX.PerformClick()
        Forms.ControlPanel.Show()
        Forms.ControlPanel.btnLogin.PerformClick()
        Forms.Login.txtUsername.Text = username
        Forms.Login.txtPassword.Text = password
        ' Created before the click so it catches the sign-in's boxes. The caller owns it and must
        ' dispose it, which stops its polling timer.
        Dim answers As New MsgBoxAnswers
        Forms.Login.btnSignIn.PerformClick()
        Return answers
    End Function

    ''' <summary>
    ''' Writes a signed-in state directly, with the proxy pointing at the site, so the next
    ''' ControlPanel.Show signs in at startup.
    ''' </summary>
    Private Sub SaveSignIn(username As String, password As String, installed As String)
        MySettings.Default.Username = username
        MySettings.Default.Password = password
        MySettings.Default.CurrentVersionInstalled = installed
        MySettings.Default.ProxyAddress = "127.0.0.1"
        MySettings.Default.ProxyPort = CStr(Port)
        MySettings.Default.Save()
    End Sub

    <Fact>
    Public Sub SignInWithTheRightPasswordOnly()
        ' A wrong password gets only the sign-in failure box. An unreachable proxy on port 1 adds
        ' the connection error box before it, in that order.
        Using answers = SignIn("clinic01", "wrong")
            Assert.Equal({"Sign in failed. Please check your username and password."}, answers.Texts)
            answers.Texts.Clear()
            Forms.ControlPanel.ProxyFullAddress = "127.0.0.1:1"
            Forms.Login.btnSignIn.PerformClick()
            Assert.Equal({"Login Failed. Reason: Connection or Proxy Error", "Sign in failed. Please check your username and password."}, answers.Texts)
        End Using
        ' Failed attempts leave the panel signed out and Login open.
        Assert.Equal("Sign in", Forms.ControlPanel.btnLogin.Text)
        Assert.True(IsOpen(Of ObraVel.Login)())
        Forms.ControlPanel.ProxyFullAddress = "127.0.0.1:" & Port
        ' Restoring the working proxy and typing the right password signs in, enables Install and
        ' closes Login.
        Forms.Login.txtPassword.Text = "melmerio01"
        Forms.Login.btnSignIn.PerformClick()
        Assert.Equal("Signed in as clinic01", Forms.ControlPanel.btnLogin.Text)
        Assert.True(Forms.ControlPanel.btnInstall.Enabled)
        Assert.False(IsOpen(Of ObraVel.Login)())
        ' The username survives Reload, so the successful sign-in was saved.
        MySettings.Default.Reload()
        Assert.Equal("clinic01", MySettings.Default.Username)
    End Sub

    <Fact>
    Public Sub StartWithSavedSignInSignsInAndChecksForUpdates()
        SaveSignIn("clinic01", "melmerio01", "2.0")
        ' The port of the two-response server replaces the saved one in memory only. Show then
        ' tries the saved sign-in and gets the connection error box.
        MySettings.Default.ProxyPort = CStr(FailAfterSignIn())
        Using answers As New MsgBoxAnswers
            Forms.ControlPanel.Show()
            Assert.Equal({"Login Failed. Reason: Connection or Proxy Error"}, answers.Texts)
        End Using
        Assert.Equal("Sign in", Forms.ControlPanel.btnLogin.Text)
        Forms.ControlPanel.Dispose()

        ' SaveSignIn restores the site's port. With version 2.0 installed, the startup check then
        ' offers Install Updates.
        SaveSignIn("clinic01", "melmerio01", "2.0")
        Forms.ControlPanel.Show()
        Assert.Equal("Signed in as clinic01", Forms.ControlPanel.btnLogin.Text)
        Assert.Equal("Install Updates", Forms.ControlPanel.btnInstall.Text)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesReadsTheGroupsVersion()
        ' With 2.0 installed, account clinic gets No Updates and clinic01 gets Install Updates.
        ' Only the username differs, and it is changed in memory without signing in again.
        SaveSignIn("clinic", "melmerio", "2.0")
        Forms.ControlPanel.Show()
        Forms.ControlPanel.btnCheckForUpdate.PerformClick()
        Assert.Equal("No Updates available", Forms.ControlPanel.btnInstall.Text)
        MySettings.Default.Username = "clinic01"
        Forms.ControlPanel.btnCheckForUpdate.PerformClick()
        Assert.Equal("Install Updates", Forms.ControlPanel.btnInstall.Text)
        Assert.StartsWith("Last checked ", Forms.ControlPanel.lblLastChecked.Text)
        ' An unreachable proxy makes the check show UPDATE CHECK ERROR in place of the
        ' last-checked time.
        Forms.ControlPanel.ProxyFullAddress = "127.0.0.1:1"
        Forms.ControlPanel.btnCheckForUpdate.PerformClick()
        Assert.Equal("UPDATE CHECK ERROR", Forms.ControlPanel.lblLastChecked.Text)
    End Sub

    <Fact>
    Public Sub InstallDownloadsTheGroupsToolsUnlessExcelRuns()
        Using SignIn("clinic01", "melmerio01")
        End Using
        ' Copying /bin/sleep as EXCEL gives a process of that name running for 30 seconds, so
        ' install must refuse. The process is killed before the assertions.
        Dim excel = Path.Combine(Path.GetTempPath(), "EXCEL")
        File.Copy("/bin/sleep", excel, True)
        Using running = Process.Start(excel, "30"), answers As New MsgBoxAnswers
            Forms.ControlPanel.btnInstall.PerformClick()
            running.Kill()
            running.WaitForExit()
            Assert.Equal({"Please close Microsoft Excel before installing MELMERIO Tools"}, answers.Texts)
        End Using
        ' The refusal creates no install folder.
        Assert.False(Directory.Exists(InstallFolder))

        ' With Excel gone, install unpacks the tools, writes an Excel UI file that mentions group
        ' 01, and records version 2.1.
        Forms.ControlPanel.btnInstall.PerformClick()
        Assert.Equal("Installed", Forms.ControlPanel.btnInstall.Text)
        Assert.True(File.Exists(Path.Combine(InstallFolder, "ReadMe.txt")))
        Assert.Contains("group 01", File.ReadAllText(ExcelUI))
        Assert.Equal("2.1", MySettings.Default.CurrentVersionInstalled)
    End Sub

    <Fact>
    Public Sub UninstallRemovesTheToolsWhenConfirmed()
        Using SignIn("clinic01", "melmerio01")
        End Using
        Forms.ControlPanel.btnInstall.PerformClick()
        ' Answering Cancel to the confirmation keeps the folder. Answering OK then removes the
        ' folder and the Excel UI file and clears the installed version.
        Using New MsgBoxAnswers(DialogResult.Cancel)
            Forms.ControlPanel.UninstallToolStripMenuItem.PerformClick()
        End Using
        Assert.True(Directory.Exists(InstallFolder))
        Using answers As New MsgBoxAnswers
            Forms.ControlPanel.UninstallToolStripMenuItem.PerformClick()
            Assert.Equal({"Are you sure you want to uninstall?", "Uninstall complete"}, answers.Texts)
        End Using
        Assert.False(Directory.Exists(InstallFolder))
        Assert.False(File.Exists(ExcelUI))
        Assert.Equal("", MySettings.Default.CurrentVersionInstalled)
    End Sub

    <Fact>
    Public Sub LogOutClearsTheSavedSignIn()
        Using SignIn("clinic01", "melmerio01")
        End Using
        Using answers As New MsgBoxAnswers
            ' The second click finds no sign-in, so it shows a different text. Logging out also
            ' empties the saved username and proxy address.
            Forms.ControlPanel.LogOutToolStripMenuItem.PerformClick()
            Forms.ControlPanel.LogOutToolStripMenuItem.PerformClick()
            Assert.Equal({"Successfully logged out", "You are not currently logged in"}, answers.Texts)
        End Using
        Assert.Equal("Sign in", Forms.ControlPanel.btnLogin.Text)
        MySettings.Default.Reload()
        Assert.Equal("", MySettings.Default.Username)
        Assert.Equal("", MySettings.Default.ProxyAddress)
    End Sub
End Class
