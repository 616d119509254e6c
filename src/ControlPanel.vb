Imports System.IO
Imports System.Net
Imports System.IO.Compression
Imports System.Text

Public Class ControlPanel
    Dim LK As New LicKey
    ''' <summary>
    ''' Holds the raw text of the last successfully downloaded version page. It stays empty until
    ''' the first check succeeds, and a failed check leaves the previous value in place.
    ''' </summary>
    Public Shared AvailableVersion As String = ""
    ''' <summary>
    ''' Set only by IsThereAnUpdate and read by btnCheckForUpdate_Click to decide whether the
    ''' Install button stays enabled after the buttons are re-enabled.
    ''' </summary>
    Public Shared UpdateIsAvailable As Boolean = False
    ''' <summary>
    ''' Shared sign-in flag. TryLoginAtStartup sets it from the server's answer, logout clears it,
    ''' and CheckLogin turns it into button states.
    ''' </summary>
    Public Shared LoggedInToMELMERIO As Boolean
    Public Shared MELMERIOManagerVersion = "1.3"

    Dim lastname As String
    Dim firstname As String

    Dim PatientExcelFound As Boolean

    ''' <summary>
    ''' Startup order matters here. The form is placed above the taskbar and sized first. Then a
    ''' silent sign-in is tried with saved credentials, and only after that does CheckLogin set the
    ''' buttons from the result. An update check runs only when some version is already recorded as
    ''' installed. The timer starts last, so its periodic checks begin only after this first pass.
    ''' </summary>
    Private Sub ControlPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StartFormAboveTaskbar()
        Me.Size = New Size(223, 266)
        ' Count on a String counts its characters, so an empty saved username or password skips
        ' the automatic sign-in entirely.
        If My.Settings.Username.Count > 0 And My.Settings.Password.Count > 0 Then
            TryLoginAtStartup()
        End If
        CheckLogin()
        If My.Settings.CurrentVersionInstalled.Count > 0 Then
            IsThereAnUpdate()
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns the shared sign-in flag into button states: Install and Check for Update are usable
    ''' only while signed in. Callers run it again after EnableAllButtons, because that routine
    ''' turns every button back on.
    ''' </summary>
    Public Sub CheckLogin()
        If LoggedInToMELMERIO = True Then
            btnLogin.Text = "Signed in as " & My.Settings.Username
            btnLogin.Enabled = False
            btnInstall.Enabled = True
            btnCheckForUpdate.Enabled = True
        Else
            btnLogin.Text = "Sign in"
            btnLogin.Enabled = True
            btnInstall.Enabled = False
            btnCheckForUpdate.Enabled = False
        End If
    End Sub

    Dim LastCheckedForUpdate As String
    Dim logincookie As CookieContainer
    Dim ExcelIsOpen As Boolean
    ''' <summary>
    ''' These proxy fields are read from settings once, when the form is created. Later settings
    ''' changes reach InstallTools only because it rebuilds ProxyFullAddress itself.
    ''' </summary>
    Public ProxyAddress As String = My.Settings.ProxyAddress
    Public ProxyPort As String = My.Settings.ProxyPort
    Public ProxyFullAddress As String = My.Settings.ProxyAddress & ":" & My.Settings.ProxyPort
    Public ProxyUsername As String = My.Settings.ProxyUsername
    Public ProxyPassword As String = My.Settings.ProxyPassword

    ''' <summary>
    ''' Signs in with two requests. A form POST sends the saved credentials, and a GET then carries
    ''' the returned cookies. On a connection or HTTP error it shows a message and leaves the flag
    ''' false. Otherwise the flag is set from the redirect status and the page text.
    ''' </summary>
    Public Sub TryLoginAtStartup()
        ' Here we define the server and initialize the cookie container.
        Dim domain As String = "http://www.melmerio.example"
        logincookie = New CookieContainer()

        ' The first request is there to get the initial test cookie and token.
        Dim url As String = domain + "/wp-login.php"
        ' The proxy address is set only when ProxyFullAddress is longer than one character.
        ' Otherwise the WebProxy has no address.
        Dim request As HttpWebRequest = WebRequest.Create(url)
        Dim httpCookies As CookieContainer = New CookieContainer
        Dim myProxy As New WebProxy
        If ProxyFullAddress.Length > 1 Then myProxy.Address = New Uri("http://" & ProxyFullAddress)
        With myProxy
            .UseDefaultCredentials = True
        End With
        request.Proxy = myProxy
        request.UseDefaultCredentials = True
        request.CookieContainer = httpCookies
        request.UserAgent = "Mozilla/5.0 (Windows NT 6.1; WOW64; rv:2.0b6pre) Gecko/20100903 Firefox/4.0b6pre"
        request.KeepAlive = True
        request.Timeout = 120000
        request.Method = "POST"
        request.Referer = url
        ' Redirects must not be followed here. The 302 status of this POST response is what
        ' signInAccepted tests later, and an automatic redirect would hide it.
        request.AllowAutoRedirect = False
        request.ContentType = "application/x-www-form-urlencoded"

        ' Here we create the final login request to be sent.
        ' We suply the credentials manually here and send them to the server.
        Dim loginRequest As String = "log=" + WebUtility.UrlEncode(My.Settings.Username) + "&" + _
                                     "pwd=" + WebUtility.UrlEncode(My.Settings.Password) + "&" + _
                                     "wp-submit=Log+In&" + _
                                     "redirect_to=" + domain + "/wp-admin&" + _
                                     "testcookie=1"

        Dim requestBytes As Byte() = New UTF8Encoding().GetBytes(loginRequest)
        ' ContentLength has to be set before the request stream is opened and written. It equals
        ' the UTF-8 byte count, not the character count, so encoded non-ASCII credentials are
        ' measured correctly.
        request.ContentLength = requestBytes.Length

        ' The response is where the magic is. Here we receive the response and fill the cookie jar with the cookies from the response. We also make some copies of the response for later reference.
        Dim startCookiesResponse As HttpWebResponse
        Dim httpCookiesResponse As HttpWebResponse

        Try
            ' We simply send the request to the server encoded in UTF-8 (standard encoding)
            Dim requestStream As Stream = request.GetRequestStream()
            requestStream.Write(requestBytes, 0, requestBytes.Length)
            requestStream.Close()

            ' GetResponse throws for error status codes as well as for network failures, so both
            ' end up in the Catch below with the same message.
            startCookiesResponse = request.GetResponse()
        Catch ex As Exception
            LoggedInToMELMERIO = False
            MsgBox("Login Failed. Reason: Connection or Proxy Error")
            Exit Sub
        End Try

        ' Now we proceed to make the final request. Here we have an already authenticated session with WordPress. No more credentials are required.
        ' This request is essentially supplying the cookies sent by the server earlier in order to fake an authentication session from the script.
        Dim httpRequest As HttpWebRequest = WebRequest.Create(domain)
        Dim myProxy1 As New WebProxy
        If ProxyFullAddress.Length > 1 Then myProxy1.Address = New Uri("http://" & ProxyFullAddress)
        httpRequest.Proxy = myProxy1
        httpRequest.UseDefaultCredentials = True

        httpRequest.ContentType = "application/x-www-form-urlencoded"
        httpRequest.Method = "GET"

        httpRequest.CookieContainer = New CookieContainer()
        ' Cookies that the POST response gathered are copied into a new container for the GET, so
        ' the second request goes out with the session the sign-in created.
        httpRequest.CookieContainer.Add(startCookiesResponse.Cookies)
        ' WordPress redirects a sign-in that it accepts, and shows a refused one its sign-in page again.
        Dim signInAccepted As Boolean = startCookiesResponse.StatusCode = HttpStatusCode.Found
        ' The status is read before Close, and the first response has to be released before the
        ' next request is sent.
        startCookiesResponse.Close()
        httpRequest.UserAgent = "Mozilla/5.0 (Windows NT 6.1; WOW64; rv:2.0b6pre) Gecko/20100903 Firefox/4.0b6pre"
        httpRequest.KeepAlive = True
        ' The final response is where it all ends.

        Try
            httpCookiesResponse = httpRequest.GetResponse()
        Catch ex As Exception
            LoggedInToMELMERIO = False
            MsgBox("Login Failed. Reason: Connection or Proxy Error")
            Exit Sub
        End Try

        ' In the final response, the authenticated cookies are then added to the original cookie jar.
        logincookie = httpRequest.CookieContainer
        logincookie.Add(httpCookiesResponse.Cookies)

        ' We now read the final response from the server and store the response in a string
        Dim reader As StreamReader = New StreamReader(httpCookiesResponse.GetResponseStream)
        Dim responseText As String = reader.ReadToEnd()
        httpCookiesResponse.Close()

        Me.Refresh()

        'If login fails, the sign-in is not redirected, or this message is returned within the webpage
        If Not signInAccepted Or responseText.Contains("ERROR") Then
            LoggedInToMELMERIO = False
        Else
            ' This is where further actions/functions can be called based on whether you have successfully logged in.
            ' You must use httpRequest.CookieContainer (which contains our WordPress session cookies) for any further requests.
            LoggedInToMELMERIO = True
        End If
    End Sub

    ''' <summary>
    ''' The working area leaves out the taskbar. Subtracting the form's current width and height
    ''' puts its bottom-right corner at the bottom-right of the primary screen's usable area.
    ''' </summary>
    Public Sub StartFormAboveTaskbar()
        ' Move the form to the bottom-right hand corner
        Dim xCoord As Integer = Screen.PrimaryScreen.WorkingArea.Width - Width
        Dim yCoord As Integer = Screen.PrimaryScreen.WorkingArea.Height - Height
        Me.Location = New Point(xCoord, yCoord)
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Login.Show()
    End Sub

    Private Sub btnMinimise_Click(sender As Object, e As EventArgs) Handles btnMinimise.Click
        ' Hiding keeps the process and the tray icon alive. A double-click on the tray icon shows
        ' the form again.
        Me.Hide()
    End Sub

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles TrayIcon.MouseDoubleClick
        Me.Show()
    End Sub

    Private Sub btnForums_Click(sender As Object, e As EventArgs) Handles btnForums.Click
        Process.Start("http://www.melmerio.example/community/")
    End Sub

    Private Sub btnInstall_Click(sender As Object, e As EventArgs) Handles btnInstall.Click

        Dim proName As String = "EXCEL"
        ' Every running process is scanned. Any process whose name contains the uppercase text
        ' EXCEL blocks the install.
        Dim lst() As Process = Process.GetProcesses

        For Each proc As Process In lst
            If proc.ProcessName.Contains(proName) Then
                MsgBox("Please close Microsoft Excel before installing MELMERIO Tools")
                Exit Sub
            End If
        Next

        ' Fetching the version first refreshes AvailableVersion and UpdateCheckFailed before they
        ' are compared. If the check fails, a signed-in user still goes on to install.
        CheckLatestAvailableVersion()
        CheckLogin()
        If My.Settings.CurrentVersionInstalled = AvailableVersion And UpdateCheckFailed = False Then
            MsgBox("You have the latest version installed.")
        ElseIf LoggedInToMELMERIO = True Then
            InstallTools()
        Else
            MsgBox("You must sign in before installing MELMERIO Tools")
            Login.Show()
        End If
    End Sub

    ''' <summary>
    ''' Shared result of the last version fetch. CheckLatestAvailableVersion writes it, and both the
    ''' install click and IsThereAnUpdate read it before trusting AvailableVersion.
    ''' </summary>
    Public Shared UpdateCheckFailed As Boolean = False

    ''' <summary>
    ''' Reinstalls from scratch. The buttons are disabled, the old folder is wiped and recreated,
    ''' the Excel UI file matching the username's group is downloaded, and the zip is downloaded and
    ''' extracted. Any download or extract failure re-enables the buttons and stops. Only after a
    ''' full success is the freshly fetched version saved as installed.
    ''' </summary>
    Public Sub InstallTools()
        DisableAllButtons()
        ' Rebuilt from settings here, because the field was captured when the form was created and
        ' the proxy settings may have changed since.
        ProxyFullAddress = My.Settings.ProxyAddress & ":" & My.Settings.ProxyPort

        ' Set url for download
        Dim currentUser As String = Environment.UserName

        Dim webClient2 As New WebClient()

        Dim myProxy As New WebProxy
        If ProxyFullAddress.Length > 1 Then myProxy.Address = New Uri("http://" & ProxyFullAddress)
        webClient2.Proxy = myProxy
        webClient2.UseDefaultCredentials = True

        Dim startPath = Path.GetDirectoryName(Application.ExecutablePath)
        Dim installFolder As String = "C:\MELMERIO Tools"
        Dim username As String

        'Delete previous installation
        Try
            ' Errors are swallowed, so a missing folder on a first install does not stop the
            ' process.
            Directory.Delete(installFolder, True)
        Catch ex As Exception
        End Try

        'Create new installation directory
        Try
            Directory.CreateDirectory("C:\MELMERIO Tools")
        Catch ex As Exception
        End Try

        username = My.Settings.Username
        ' The first matching digit pair picks the file variant. For example, "user0102" contains
        ' "01" and gets the 01 file, even though it also contains "02".
        If username.Contains("01") Then
            'Download excel ui file
            Try
                ' DownloadFile overwrites any Excel.officeUI already present in the current user's
                ' local Office folder.
                webClient2.DownloadFile("http://www.melmerio.example/Excel01.officeUI", "C:\Users\" & currentUser & "\AppData\Local\Microsoft\Office\Excel.officeUI")
            Catch ex As Exception
                MsgBox("Failed to download the excel ui file")
                EnableAllButtons()
                Exit Sub
            End Try
        ElseIf username.Contains("02") Then
            'Download excel ui file
            Try
                webClient2.DownloadFile("http://www.melmerio.example/Excel02.officeUI", "C:\Users\" & currentUser & "\AppData\Local\Microsoft\Office\Excel.officeUI")
            Catch ex As Exception
                MsgBox("Failed to download the excel ui file")
                EnableAllButtons()
                Exit Sub
            End Try
        ElseIf username.Contains("03") Then
            'Download excel ui file
            Try
                webClient2.DownloadFile("http://www.melmerio.example/Excel03.officeUI", "C:\Users\" & currentUser & "\AppData\Local\Microsoft\Office\Excel.officeUI")
            Catch ex As Exception
                MsgBox("Failed to download the excel ui file")
                EnableAllButtons()
                Exit Sub
            End Try
        ElseIf username.Contains("04") Then
            'Download excel ui file
            Try
                webClient2.DownloadFile("http://www.melmerio.example/Excel04.officeUI", "C:\Users\" & currentUser & "\AppData\Local\Microsoft\Office\Excel.officeUI")
            Catch ex As Exception
                MsgBox("Failed to download the excel ui file")
                EnableAllButtons()
                Exit Sub
            End Try
        ElseIf username.Contains("05") Then
            'Download excel ui file
            Try
                webClient2.DownloadFile("http://www.melmerio.example/Excel05.officeUI", "C:\Users\" & currentUser & "\AppData\Local\Microsoft\Office\Excel.officeUI")
            Catch ex As Exception
                MsgBox("Failed to download the excel ui file")
                EnableAllButtons()
                Exit Sub
            End Try
        Else
            'Download excel ui file
            Try
                webClient2.DownloadFile("http://www.melmerio.example/Excel.officeUI", "C:\Users\" & currentUser & "\AppData\Local\Microsoft\Office\Excel.officeUI")
            Catch ex As Exception
                MsgBox("Failed to download the excel ui file")
                EnableAllButtons()
                Exit Sub
            End Try
        End If

        Try
            'Download MELMERIO Tools Files
            webClient2.DownloadFile("http://www.melmerio.example/ObraVel.zip", "C:\MELMERIO Tools\ObraVel.zip")

            'Extract Files
            ZipFile.ExtractToDirectory("C:\MELMERIO Tools\ObraVel.zip", "C:\MELMERIO Tools")
        Catch ex As Exception
            MsgBox("Failed to download or extract zip file")
            EnableAllButtons()
            Exit Sub
        End Try

        btnInstall.Enabled = False
        ' The version is fetched again so that the saved value matches what the server reports
        ' now. If this fetch fails, AvailableVersion keeps its earlier value and that value is
        ' saved.
        CheckLatestAvailableVersion()
        My.Settings.CurrentVersionInstalled = AvailableVersion
        My.Settings.Save()
        EnableAllButtons()

        ' These states are set after EnableAllButtons so they are not undone by it.
        btnInstall.Enabled = False
        btnLogin.Enabled = False
        btnInstall.Text = "Installed"
    End Sub

    ''' <summary>
    ''' The username's digit pair picks a version page, in the same order as InstallTools. The whole
    ''' response body is stored as-is, so later comparisons are exact string matches, and any
    ''' difference, even whitespace, counts as a new version. Any exception sets UpdateCheckFailed
    ''' and leaves AvailableVersion unchanged.
    ''' </summary>
    Public Sub CheckLatestAvailableVersion()
        CheckLogin()

        Try
            Dim url As String
            If My.Settings.Username.Contains("01") Then
                url = "http://www.melmerio.example/version01.html"
            ElseIf My.Settings.Username.Contains("02") Then
                url = "http://www.melmerio.example/version02.html"
            ElseIf My.Settings.Username.Contains("03") Then
                url = "http://www.melmerio.example/version03.html"
            ElseIf My.Settings.Username.Contains("04") Then
                url = "http://www.melmerio.example/version04.html"
            ElseIf My.Settings.Username.Contains("05") Then
                url = "http://www.melmerio.example/version05.html"
            Else
                url = "http://www.melmerio.example/version.html"
            End If

            Dim webClient2 As New WebClient()

            Dim myProxy As New WebProxy
            If ProxyFullAddress.Length > 1 Then myProxy.Address = New Uri("http://" & ProxyFullAddress)
            webClient2.Proxy = myProxy
            webClient2.UseDefaultCredentials = True

            AvailableVersion = webClient2.DownloadString(url)
            UpdateCheckFailed = False
        Catch ex As Exception
            UpdateCheckFailed = True
        End Try
    End Sub

    Public Sub DisableAllButtons()
        ' Only the form's own top-level controls are visited, so buttons inside containers keep
        ' their state.
        For Each ctrl As Control In Controls
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = False
            End If
        Next
    End Sub

    Public Sub EnableAllButtons()
        For Each ctrl As Control In Controls
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Periodic checks run only while signed in. When signed out, the timer ticks but does nothing.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If LoggedInToMELMERIO = True Then
            IsThereAnUpdate()
        End If
    End Sub

    ''' <summary>
    ''' There are three outcomes. If the versions match, Install is disabled. If the check failed,
    ''' only the label changes and Install and UpdateIsAvailable are left as they were. Any other
    ''' difference, including an empty saved version, counts as an available update.
    ''' </summary>
    Public Sub IsThereAnUpdate()
        CheckLatestAvailableVersion()

        If AvailableVersion = My.Settings.CurrentVersionInstalled And UpdateCheckFailed = False Then
            btnInstall.Enabled = False
            btnInstall.Text = "No Updates available"
            UpdateIsAvailable = False
            lblLastChecked.Visible = True
            lblLastChecked.Text = "Last checked " & DateTime.Now().ToString("dd/MM/yyyy HH:mm:ss")
        ElseIf UpdateCheckFailed = True Then
            lblLastChecked.Visible = True
            lblLastChecked.Text = "UPDATE CHECK ERROR"
        Else
            TrayIcon.BalloonTipTitle = "Update Available"
            TrayIcon.BalloonTipIcon = ToolTipIcon.Info
            TrayIcon.BalloonTipText = "There is an update available, please click the Install button to get the latest versions"
            ' The argument is the balloon's display time in milliseconds.
            TrayIcon.ShowBalloonTip(5000)
            btnInstall.Text = "Install Updates"
            btnInstall.Enabled = True
            UpdateIsAvailable = True
            lblLastChecked.Visible = True
            lblLastChecked.Text = "Last checked " & DateTime.Now().ToString("dd/MM/yyyy HH:mm:ss")
        End If
    End Sub

    Private Sub btnCheckForUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckForUpdate.Click
        ' The buttons are disabled during the network call and then re-enabled. CheckLogin then
        ' restores the sign-in-dependent states, and finally the Install button is set from
        ' UpdateIsAvailable.
        DisableAllButtons()
        IsThereAnUpdate()
        EnableAllButtons()
        CheckLogin()
        If UpdateIsAvailable = True Then
            btnInstall.Enabled = True
        Else
            btnInstall.Enabled = False
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Help.Show()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        End
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        Help.Show()
    End Sub

    Private Sub btnAdmin_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub IconMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles IconMenu.Opening

    End Sub

    Private Sub AdminToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdminToolStripMenuItem.Click
        Password.Show()
    End Sub

    Private Sub lblLastChecked_Click(sender As Object, e As EventArgs) Handles lblLastChecked.Click

    End Sub

    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click

    End Sub

    Private Sub LogOutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogOutToolStripMenuItem.Click
        ' CheckLogin runs first so the buttons match the flag before it is tested. The flag alone
        ' decides which branch runs.
        CheckLogin()
        If LoggedInToMELMERIO = True Then
            ' Logging out clears the saved credentials, the installed version and the saved proxy
            ' settings. The next start then skips the automatic sign-in and the version check.
            My.Settings.Username = ""
            My.Settings.Password = ""
            My.Settings.CurrentVersionInstalled = ""
            My.Settings.ProxyAddress = ""
            My.Settings.ProxyPort = ""
            My.Settings.Save()
            LoggedInToMELMERIO = False
            CheckLogin()
            MsgBox("Successfully logged out")
        Else
            MsgBox("You are not currently logged in")
        End If
    End Sub

    Private Sub UninstallToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UninstallToolStripMenuItem.Click
        Dim ButtonPressed As MsgBoxResult
        ButtonPressed = MsgBox("Are you sure you want to uninstall?", MsgBoxStyle.OKCancel, "Uninstall MELMERIO Tools")
        If ButtonPressed = vbOK Then
            DisableAllButtons()
            Dim UninstallFailed As Boolean = False

            'Delete Directory
            Try
                ' The saved version is cleared only when the folder is actually deleted. A missing
                ' folder counts as nothing to remove and is not a failure.
                Directory.Delete("C:\MELMERIO Tools", True)
                My.Settings.CurrentVersionInstalled = ""
                My.Settings.Save()
            Catch ex As DirectoryNotFoundException
            Catch ex As Exception
                UninstallFailed = True
            End Try

            'Delete file and finish installation
            Try
                ' A missing file is likewise treated as already removed. Any other error marks the
                ' uninstall as failed, but the remaining steps still run.
                My.Computer.FileSystem.DeleteFile("C:\Users\" + Environment.UserName + "\AppData\Local\Microsoft\Office\Excel.officeUI")
            Catch ex As FileNotFoundException
            Catch ex As Exception
                UninstallFailed = True
            End Try

            EnableAllButtons()
            ' After a successful removal the saved version is empty. A version check that succeeds
            ' then differs from it, so the form reports an update and Install is enabled again.
            IsThereAnUpdate()
            CheckLogin()
            If UninstallFailed Then
                MsgBox("Uninstall failed: some MELMERIO Tools files could not be removed")
            Else
                MsgBox("Uninstall complete")
            End If
        End If
    End Sub
End Class
