''' <summary>
''' Help dialog that, on load, shows the installed tools version from user settings and the manager
''' version read from ControlPanel, and whose buttons and link pass web or mail addresses to the
''' shell or close the form.
''' </summary>
Public Class Help
    Private Sub Help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblVersion.Text = "MELMERIO Tools Version " & My.Settings.CurrentVersionInstalled
        lblManagerVersion.Text = "MELMERIO Manager Version " & ControlPanel.MELMERIOManagerVersion
    End Sub

    Private Sub btnRemoteSupport_Click(sender As Object, e As EventArgs) Handles btnRemoteSupport.Click
        ' The address is handed to the shell, so whichever default handler it associates with that
        ' scheme opens it.
        Process.Start("https://remote.company.example/")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("mailto:support@company.example")
    End Sub

    Private Sub btnX_Click(sender As Object, e As EventArgs) Handles btnX.Click
        Me.Close()
    End Sub

    Private Sub btnContactUs_Click(sender As Object, e As EventArgs) Handles btnContactUs.Click
        Process.Start("http://www.company.example/services/contact-us/")
    End Sub
End Class
