Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Starts the web services stand-in once for the test run, on a free port, and sends the
''' program's web requests to it, as http_proxy does for the program.
''' </summary>
Friend Module StandIn
    Private proxy As WebProxy

    Sub Use()
        If proxy Is Nothing Then
            Dim port As Integer = FreePort()
            Dim stub As String = Path.Combine(Path.GetDirectoryName(GetType(StandIn).Assembly.Location), "WebServices.exe")
            Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & stub & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            server.StandardOutput.ReadLine()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() server.Kill()
            proxy = New WebProxy("http://127.0.0.1:" & port)
        End If
        WebRequest.DefaultWebProxy = proxy
    End Sub

    ''' <summary>
    ''' A port on this machine that nothing listens on.
    ''' </summary>
    Function FreePort() As Integer
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        FreePort = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
    End Function
End Module
