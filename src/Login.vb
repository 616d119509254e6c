''' <summary>
''' Sign-in window that hands the typed credentials to ControlPanel for checking and keeps them for
''' later starts only when the sign-in succeeds.
''' </summary>
Public Class Login
    Private Sub btnSignIn_Click(sender As Object, e As EventArgs) Handles btnSignIn.Click
        ' The credentials are set in memory before the ControlPanel calls; a failed attempt leaves
        ' them unsaved.
        My.Settings.Username = txtUsername.Text
        My.Settings.Password = txtPassword.Text
        ControlPanel.TryLoginAtStartup()
        ControlPanel.CheckLogin()
        If ControlPanel.LoggedInToMELMERIO = True Then
            'Keeps the sign-in for the next start
            My.Settings.Save()
            Me.Close()
        Else
            MsgBox("Sign in failed. Please check your username and password.")
        End If
    End Sub

    Private Sub btnX_Click(sender As Object, e As EventArgs) Handles btnX.Click
        Me.Close()
    End Sub
End Class
