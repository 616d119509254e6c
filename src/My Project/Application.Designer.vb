Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ObraVel.ControlPanel
        End Sub
    End Class
End Namespace
