''' <summary>
''' Compares the typed text with the AdminPassword setting; a match shows Admin and closes this
''' window, and anything else shows a message box.
''' </summary>
Public Class Password
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        'Only the administrator password opens the Admin form
        If txtPassword.Text = My.Settings.AdminPassword Then
            Admin.Show()
            Me.Close()
        Else
            MsgBox("Incorrect password.")
        End If
    End Sub

    Private Sub btnX_Click(sender As Object, e As EventArgs) Handles btnX.Click
        Me.Close()
    End Sub
End Class
