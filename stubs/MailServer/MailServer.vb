' Stand-in for the mail provider's server that email_send reaches (smtp.<sender's domain>.com, port 587,
' STARTTLS, then a login): a small SMTP receiver for the test run. It takes any login (there is no
' mailbox to check it against) and stores each message it receives as <time>.eml in the given folder.
' Usage: mono MailServer.exe <address> <port> <folder> <certificate.pfx>
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

Module MailServer
    Private certificate As X509Certificate2
    Private folder As String

    Sub Main(ByVal args() As String)
        folder = args(2)
        Directory.CreateDirectory(folder)
        certificate = New X509Certificate2(args(3), "")
        Dim listener As New TcpListener(IPAddress.Parse(args(0)), CInt(args(1)))
        listener.Start()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream As Stream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim secure As Boolean = False
                Say(stream, "220 " & Dns.GetHostName() & " ESMTP ready")
                Do
                    Dim line As String = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim verb As String = line.Split(" "c)(0).ToUpperInvariant()
                    Select Case verb
                        Case "EHLO", "HELO"
                            Say(stream, "250-" & Dns.GetHostName() & vbCrLf & If(secure, "250-AUTH LOGIN PLAIN", "250-STARTTLS") & vbCrLf & "250 8BITMIME")
                        Case "STARTTLS"
                            Say(stream, "220 Ready to start TLS")
                            Dim tls As New SslStream(stream)
                            tls.AuthenticateAsServer(certificate)
                            stream = tls
                            reader = New StreamReader(stream, Encoding.ASCII)
                            secure = True
                        Case "AUTH"
                            If line.ToUpperInvariant().StartsWith("AUTH LOGIN") Then
                                Say(stream, "334 VXNlcm5hbWU6")
                                reader.ReadLine()
                                Say(stream, "334 UGFzc3dvcmQ6")
                                reader.ReadLine()
                            ElseIf line.Split(" "c).Length < 3 Then
                                Say(stream, "334 ")
                                reader.ReadLine()
                            End If
                            Say(stream, "235 Authentication successful")
                        Case "DATA"
                            Say(stream, "354 End data with <CR><LF>.<CR><LF>")
                            Dim message As New StringBuilder
                            Do
                                Dim body As String = reader.ReadLine()
                                If body Is Nothing OrElse body = "." Then Exit Do
                                message.Append(If(body.StartsWith(".."), body.Substring(1), body)).Append(vbCrLf)
                            Loop
                            File.WriteAllText(Path.Combine(folder, Format(Now, "yyyyMMdd-HHmmss-fffffff") & ".eml"), message.ToString())
                            Say(stream, "250 OK: message stored")
                        Case "QUIT"
                            Say(stream, "221 Bye")
                            Exit Do
                        ' The addresses given with MAIL and RCPT are not read, so every sender and
                        ' recipient is accepted, and DATA is taken even with no MAIL before it; a
                        ' real SMTP server checks these and may refuse them.
                        Case "MAIL", "RCPT", "RSET", "NOOP"
                            Say(stream, "250 OK")
                        Case Else
                            Say(stream, "502 Command not implemented")
                    End Select
                Loop
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    Private Sub Say(ByVal stream As Stream, ByVal text As String)
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(text & vbCrLf)
        stream.Write(bytes, 0, bytes.Length)
        stream.Flush()
    End Sub
End Module
