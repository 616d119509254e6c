' Stand-in for the MELMERIO site (http://www.melmerio.example), which cannot be reached here.
' It answers the requests that the program sends to it as a proxy (its Custom Proxy setting):
' sign-in at wp-login.php against site/accounts.txt, the version and Excel.officeUI files of
' site/files, and ObraVel.zip, made from the folder site/tools when asked.
Imports System.IO.Compression

Public Module Site
    Private ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site")

    Sub Main(args As String())
        Start(CInt(args(0)))
        Console.WriteLine("MELMERIO site stand-in: set the program's Custom Proxy to 127.0.0.1 port " & args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ' Serves on the port, on a background thread, until the listener is stopped.
    Public Function Start(port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Dim serving As New Threading.Thread(
            Sub()
                While listener.IsListening
                    Try
                        Answer(listener.GetContext())
                    Catch ex As Exception When Not listener.IsListening
                    End Try
                End While
            End Sub) With {.IsBackground = True}
        serving.Start()
        Return listener
    End Function

    Private Sub Answer(context As HttpListenerContext)
        Dim request = context.Request
        Dim name = request.Url.AbsolutePath.TrimStart("/"c)
        Dim body As Byte() = Nothing
        If request.HttpMethod = "POST" AndAlso name = "wp-login.php" Then
            Dim form = ReadForm(New StreamReader(request.InputStream).ReadToEnd())
            If form.ContainsKey("log") AndAlso form.ContainsKey("pwd") AndAlso
               File.ReadAllLines(Path.Combine(Folder, "accounts.txt")).Contains(form("log") & ":" & form("pwd")) Then
                ' As WordPress does, an accepted sign-in gets a session cookie and a redirect.
                context.Response.SetCookie(New Cookie("wordpress_logged_in", Guid.NewGuid().ToString("N"), "/"))
                context.Response.Redirect("/wp-admin")
                body = {}
            Else
                body = Encoding.UTF8.GetBytes("<html><body><strong>ERROR</strong>: The username or password is incorrect.</body></html>")
            End If
        ElseIf name = "" Then
            body = Encoding.UTF8.GetBytes("<html><body>MELMERIO</body></html>")
        ElseIf name = "ObraVel.zip" Then
            Dim zip = Path.GetTempFileName()
            File.Delete(zip)
            ZipFile.CreateFromDirectory(Path.Combine(Folder, "tools"), zip)
            body = File.ReadAllBytes(zip)
            File.Delete(zip)
        ElseIf Path.GetFileName(name) = name AndAlso File.Exists(Path.Combine(Folder, "files", name)) Then
            body = File.ReadAllBytes(Path.Combine(Folder, "files", name))
        Else
            context.Response.StatusCode = 404
            body = Encoding.UTF8.GetBytes("Not Found")
        End If
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub

    ' The fields of a form post as the program sends it: name=value pairs joined by "&".
    Private Function ReadForm(text As String) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each pair In text.Split("&"c)
            Dim parts = pair.Split({"="c}, 2)
            If parts.Length = 2 Then form(parts(0)) = Uri.UnescapeDataString(parts(1).Replace("+", " "))
        Next
        Return form
    End Function
End Module
