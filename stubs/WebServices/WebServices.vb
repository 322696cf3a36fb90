' Stand-in for the two web services that the program asks and that cannot be reached here: the
' domain-check service (checkdomain.pl) and the email-validation SOAP service (ValidateEmail.asmx).
' It listens on 127.0.0.1 at the port given on its command line and answers as an HTTP proxy, so the
' program keeps its own URLs and reaches it through http_proxy. Every answer is worked out from the
' request; any other host or path gets 502 at once. Usage: mono WebServices.exe PORT
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Xml

Module WebServices

    Private ReadOnly KnownEndings() As String = {"com", "net", "org", "info", "biz", "us", "uk", "ca", "de", "eu"}
    Private Const SoapNamespace As String = "http://www.webserviceX.NET"

    Sub Main(ByVal args() As String)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("Web services stand-in on 127.0.0.1:" & args(0))
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(AddressOf Serve, client)
        Loop
    End Sub

    ''' <summary>
    ''' Reads one request (request line, headers, body of Content-Length bytes) and writes one
    ''' answer, then closes the connection.
    ''' </summary>
    Private Sub Serve(ByVal state As Object)
        Using client As TcpClient = CType(state, TcpClient)
            Try
                Dim stream As NetworkStream = client.GetStream()
                Dim requestLine() As String = ReadLine(stream).Split(" "c)
                Dim length As Integer = 0
                Dim header As String = ReadLine(stream)
                While header <> ""
                    If header.ToLowerInvariant().StartsWith("content-length:") Then
                        length = Integer.Parse(header.Substring(15).Trim())
                    End If
                    header = ReadLine(stream)
                End While
                Dim body(length - 1) As Byte
                Dim read As Integer = 0
                While read < length
                    read += stream.Read(body, read, length - read)
                End While
                Dim status As String = "200 OK"
                Dim contentType As String = "text/html"
                Dim answer As String = Respond(New Uri(requestLine(1)), Encoding.UTF8.GetString(body), status, contentType)
                Dim bytes() As Byte = Encoding.UTF8.GetBytes(answer)
                Dim head As String = "HTTP/1.1 " & status & vbCrLf & "Content-Type: " & contentType & "; charset=utf-8" & vbCrLf & _
                    "Content-Length: " & bytes.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
                stream.Write(Encoding.ASCII.GetBytes(head), 0, head.Length)
                stream.Write(bytes, 0, bytes.Length)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        End Using
    End Sub

    Private Function ReadLine(ByVal stream As NetworkStream) As String
        Dim line As New StringBuilder
        Dim b As Integer = stream.ReadByte()
        While b >= 0 And b <> 10
            If b <> 13 Then line.Append(ChrW(b))
            b = stream.ReadByte()
        End While
        Return line.ToString()
    End Function

    Private Function Respond(ByVal url As Uri, ByVal body As String, ByRef status As String, ByRef contentType As String) As String
        If url.Host = "www.checkdomain.com" And url.AbsolutePath = "/cgi-bin/checkdomain.pl" Then
            Return CheckDomain(Uri.UnescapeDataString(url.Query.Replace("?domain=", "")))
        End If
        If url.Host = "www.webservicex.net" And url.AbsolutePath = "/ValidateEmail.asmx" Then
            contentType = "text/xml"
            Return ValidateEmail(body)
        End If
        status = "502 Bad Gateway"
        contentType = "text/plain"
        Return "The web services stand-in serves only the domain check and the email validation."
    End Function

    ''' <summary>
    ''' ERROR for a character other than a letter, digit, hyphen or dot, DOES NOT EXIST for an
    ''' unknown ending, REGISTERED for a name in registered.txt, else AVAILABLE.
    ''' </summary>
    Private Function CheckDomain(ByVal name As String) As String
        Dim verdict As String
        Dim registered() As String = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registered.txt"))
        If name = "" Or Not Text.RegularExpressions.Regex.IsMatch(name, "^[A-Za-z0-9.-]+$") Then
            verdict = "ERROR: the name holds an unacceptable character"
        ElseIf Array.IndexOf(KnownEndings, name.Substring(name.LastIndexOf("."c) + 1).ToLowerInvariant()) < 0 Then
            verdict = "the name DOES NOT EXIST: its ending is unknown"
        ElseIf Array.IndexOf(registered, name.ToLowerInvariant()) >= 0 Then
            verdict = "the name is REGISTERED"
        Else
            verdict = "the name is AVAILABLE"
        End If
        Return "<HTML><HEAD><TITLE>Domain check</TITLE></HEAD>" & vbLf & "<BODY>" & vbLf & _
            "<P>" & verdict & "</P>" & vbLf & "</BODY>" & vbLf & "</HTML>" & vbLf
    End Function

    Private Function IsValidAddress(ByVal address As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch(address, "^[A-Za-z0-9._%+-]+@[A-Za-z0-9-]+(\.[A-Za-z0-9-]+)+$")
    End Function

    ''' <summary>
    ''' Answers IsValidEmail and VaidateEmailAccount by the address's form alone; the mail server
    ''' itself is not asked.
    ''' </summary>
    Private Function ValidateEmail(ByVal body As String) As String
        Dim request As New XmlDocument
        request.LoadXml(body)
        Dim names As New XmlNamespaceManager(request.NameTable)
        names.AddNamespace("x", SoapNamespace)
        Dim operation As XmlNode = request.SelectSingleNode("//x:IsValidEmail | //x:VaidateEmailAccount", names)
        Dim address As String = operation.SelectSingleNode("x:Email", names).InnerText
        Dim valid As Boolean = IsValidAddress(address)
        Dim result As String
        If operation.LocalName = "IsValidEmail" Then
            result = "<IsValidEmailResult>" & valid.ToString().ToLowerInvariant() & "</IsValidEmailResult>"
        Else
            Dim verdict As String = If(valid, "Valid", "Invalid")
            result = "<VaidateEmailAccountResult><Email>" & System.Security.SecurityElement.Escape(address) & "</Email><Status>" & verdict & _
                "</Status><MailServer>" & System.Security.SecurityElement.Escape(address.Substring(address.IndexOf("@"c) + 1)) & _
                "</MailServer><Result>" & verdict & "</Result><ServerResponse></ServerResponse></VaidateEmailAccountResult>"
        End If
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & _
            "<" & operation.LocalName & "Response xmlns=""" & SoapNamespace & """>" & result & "</" & operation.LocalName & "Response></soap:Body></soap:Envelope>"
    End Function
End Module
