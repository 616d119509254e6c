Imports System.IO
Imports System.Linq
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts signed out, with empty saved settings in a home and working folder of the tests' own.
Public MustInherit Class FormsTest
    Implements IDisposable

    Shared Sub New()
        Dim home = Path.Combine(Path.GetTempPath(), "ObraVel.Tests." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(home)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", home)
        Environment.CurrentDirectory = home
    End Sub

    Protected Sub New()
        For Each name In {"Username", "Password", "CurrentVersionInstalled", "ProxyAddress", "ProxyPort"}
            MySettings.Default(name) = ""
        Next
        MySettings.Default.Save()
        ObraVel.ControlPanel.LoggedInToMELMERIO = False
        ObraVel.ControlPanel.AvailableVersion = ""
    End Sub

    Friend ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Protected Shared Function IsOpen(Of T As Form)() As Boolean
        Return Application.OpenForms.OfType(Of T)().Any()
    End Function

    ' Opens Admin the way the program does: tray menu Options..., then the admin password.
    Protected Sub OpenAdmin()
        Forms.ControlPanel.AdminToolStripMenuItem.PerformClick()
        Forms.Password.txtPassword.Text = MySettings.Default.AdminPassword
        Forms.Password.btnOK.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
    End Sub
End Class

' Answers the message boxes shown while it lives (under Mono a message box is a form in
' Application.OpenForms) and keeps their texts.
Friend Class MsgBoxAnswers
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Answer As DialogResult
    Private WithEvents Poll As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(Optional answer As DialogResult = DialogResult.OK)
        Me.Answer = answer
    End Sub

    Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        For Each box In Application.OpenForms.Cast(Of Form)().ToList()
            If box.GetType().Name = "MessageBoxForm" AndAlso box.DialogResult = DialogResult.None Then
                Texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Poll.Dispose()
    End Sub
End Class
