Public Class Admin
    Public Sub DisableAllButtons()
        'Cycles each COntrol within the for and disables the button
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = False
            End If
        Next
    End Sub
    Public Sub EnableAllButtons()
        'Cycles each COntrol within the for and enables the button
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = True
            End If
        Next
    End Sub

    Private Sub btnRestoreSettings_Click(sender As Object, e As EventArgs) Handles btnRestoreSettings.Click
        'Disables all buttons within the form
        Call DisableAllButtons()

        'Reloads the application settings
        My.Settings.Reload()

        'Resets application settings back to default values
        My.Settings.Username = ""
        My.Settings.Password = ""
        My.Settings.CurrentVersionInstalled = ""
        My.Settings.ProxyAddress = ""
        My.Settings.ProxyPort = ""
        ControlPanel.ProxyFullAddress = ""

        'Saves the application settings
        My.Settings.Save()

        'Logs user out of MELMERIO
        ControlPanel.LoggedInToMELMERIO = False

        MsgBox("Settings Restored")

        'Enables all buttons within the form
        Call EnableAllButtons()
    End Sub

    ''' <summary>
    ''' btnX is the CancelButton, so Esc also runs this check before closing.
    ''' </summary>
    Private Sub btnX_Click(sender As Object, e As EventArgs) Handles btnX.Click
        'Runs the login checker
        ControlPanel.CheckLogin()

        'Closes the form
        Me.Close()
    End Sub

    Private Sub BtnSetProxy_Click(sender As Object, e As EventArgs) Handles BtnSetProxy.Click
        ' InStr returns the dot's position, or 0 if there is none, and a nonzero value counts as
        ' True. The address must hold a dot and, with the port, make a valid proxy address.
        If InStr(txtIPAddress.Text, ".") AndAlso Uri.TryCreate("http://" & txtIPAddress.Text & ":" & txtProxyPort.Text, UriKind.Absolute, Nothing) Then
            'Saves proxy settings
            My.Settings.ProxyAddress = txtIPAddress.Text
            My.Settings.ProxyPort = txtProxyPort.Text

            'Locks down text boxes
            txtIPAddress.Enabled = False
            txtProxyPort.Enabled = False

            'Configures ProxyFullAddress in ControlPanel
            ControlPanel.ProxyFullAddress = My.Settings.ProxyAddress & ":" & My.Settings.ProxyPort

            'Saves proxy settings using application settings
            My.Settings.Save()
            MsgBox("Proxy Settings Saved.")
        Else
            MsgBox("Invalid IP Address or Port.")
        End If

    End Sub

    Private Sub txtProxyPort_TextChanged(sender As Object, e As EventArgs) Handles txtProxyPort.TextChanged
        'Unlocks the save buttons when the length of the IP network address is longer than 4 and the proxy port has more than zero characters
        If txtIPAddress.TextLength > 4 And txtProxyPort.TextLength > 0 Then
            BtnSetProxy.Enabled = True
        Else : BtnSetProxy.Enabled = False
            'Locks the save buttons when a valid IP address is not submitted
        End If
    End Sub

    Private Sub txtIPAddress_TextChanged(sender As Object, e As EventArgs) Handles txtIPAddress.TextChanged

        'Unlocks the save buttons when the length of the IP network address is longer than 4 and the proxy port has more than zero characters
        If txtIPAddress.TextLength > 4 And txtProxyPort.TextLength > 0 Then
            BtnSetProxy.Enabled = True
        Else : BtnSetProxy.Enabled = False
            'Locks the save buttons when a valid IP address is not submitted
        End If
    End Sub

    Private Sub Admin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both saved values must be longer than one character to be shown, so a one-digit port is
        ' not reloaded. Otherwise the boxes stay disabled from the designer, and Clear is the only
        ' way to enable them.
        If My.Settings.ProxyAddress.Length > 1 And My.Settings.ProxyPort.Length > 1 Then

            'Add proxy information to the text boxes
            txtIPAddress.Text = My.Settings.ProxyAddress
            txtProxyPort.Text = My.Settings.ProxyPort

            'Disable the text boxes
            txtIPAddress.Enabled = False
            txtProxyPort.Enabled = False

            'Disable save button
            BtnSetProxy.Enabled = False

            'Enable clear button
            btnClearProxy.Enabled = True
        End If
    End Sub

    Private Sub btnClearProxy_Click(sender As Object, e As EventArgs) Handles btnClearProxy.Click
        'Clears proxy configuration
        txtIPAddress.Text = ""
        txtProxyPort.Text = ""
        txtIPAddress.Enabled = True
        txtProxyPort.Enabled = True
        ' No Save here, so these blanks stay in memory until a later Save.
        My.Settings.ProxyAddress = ""
        My.Settings.ProxyPort = ""
        ControlPanel.ProxyFullAddress = ""
        BtnSetProxy.Enabled = False

        MsgBox("Proxy settings cleared.")

    End Sub
End Class
