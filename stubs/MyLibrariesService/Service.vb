''' <summary>
''' Stand-in for the MyLibraries sign-in web service, which cannot be reached from here. It listens
''' on this machine, accepts the one user name and password given on its command line, answers a
''' good login with a short text built from what was posted and anything else with 401.
''' Usage: MyLibrariesService.exe USERNAME PASSWORD [PORT]   (PORT defaults to 8080)
''' The program reaches it through http_proxy=http://127.0.0.1:PORT.
''' </summary>
Public Module Service

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 2, CInt(args(2)), 8080)
        Start(port, args(0), args(1))
        Console.WriteLine("MyLibraries stand-in listening on port " & port)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Starts answering requests on a background thread; Stop the listener to end it.
    ''' </summary>
    Public Function Start(ByVal port As Integer, ByVal user As String, ByVal password As String) As System.Net.HttpListener
        Dim listener As New System.Net.HttpListener()
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Dim worker As New System.Threading.Thread(Sub() Serve(listener, user, password))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As System.Net.HttpListener, ByVal user As String, ByVal password As String)
        While listener.IsListening
            Dim context As System.Net.HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Dim body As String
            Using reader As New System.IO.StreamReader(context.Request.InputStream)
                body = reader.ReadToEnd()
            End Using
            Dim status As Integer = 401
            Dim text As String = "Login refused."
            Dim fields As New Dictionary(Of String, String)
            For Each pair As String In body.Split("&"c)
                Dim parts As String() = pair.Split(New Char() {"="c}, 2)
                fields(parts(0)) = If(parts.Length > 1, Uri.UnescapeDataString(parts(1)), "")
            Next
            If fields.ContainsKey("username") AndAlso fields("username") = user AndAlso fields.ContainsKey("password") AndAlso fields("password") = password Then
                Dim libraries As String = If(fields.ContainsKey("libraries"), fields("libraries"), "")
                Dim count As Integer = libraries.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).Length
                status = 200
                text = "Welcome " & user & ".<p>" & count & " libraries received.<br>Your MyLibraries list is up to date."
            End If
            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
            context.Response.StatusCode = status
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        End While
    End Sub

End Module
