' A stand-in for the mail server that email_send reaches (SmtpClient, port 587, STARTTLS), written
' for this program's runs and tests: it speaks enough SMTP for one client at a time per connection,
' offers STARTTLS with the given certificate, takes any AUTH LOGIN/PLAIN, and stores each message it
' receives, as sent, in <folder>/<time>.eml. It relays nothing.
' Usage: mono SmtpReceiver.exe <port> <folder> <certificate.pfx>
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates

Module Receiver
    Private folder As String
    Private certificate As X509Certificate2

    Sub Main(ByVal args() As String)
        folder = args(1)
        Directory.CreateDirectory(folder)
        certificate = New X509Certificate2(args(2), "")
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("SMTP receiver on port " & args(0) & ", storing in " & folder)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Threading.Thread(Sub() Serve(client))
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As Stream = client.GetStream()
            Dim reader As New StreamReader(stream)
            Dim writer As New StreamWriter(stream) With {.NewLine = vbCrLf, .AutoFlush = True}
            Dim secure As Boolean = False
            writer.WriteLine("220 smtp ready")
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Return
                Dim verb As String = line.Split(" "c)(0).ToUpperInvariant()
                Select Case verb
                    Case "EHLO", "HELO"
                        writer.WriteLine("250-smtp")
                        writer.WriteLine(If(secure, "250 AUTH LOGIN PLAIN", "250 STARTTLS"))
                    Case "STARTTLS"
                        writer.WriteLine("220 go ahead")
                        Dim tls As New SslStream(stream)
                        tls.AuthenticateAsServer(certificate)
                        stream = tls
                        reader = New StreamReader(stream)
                        writer = New StreamWriter(stream) With {.NewLine = vbCrLf, .AutoFlush = True}
                        secure = True
                    Case "AUTH"
                        If line.ToUpperInvariant().StartsWith("AUTH LOGIN") Then
                            writer.WriteLine("334 VXNlcm5hbWU6")
                            reader.ReadLine()
                            writer.WriteLine("334 UGFzc3dvcmQ6")
                            reader.ReadLine()
                        End If
                        writer.WriteLine("235 accepted")
                    Case "DATA"
                        writer.WriteLine("354 end with <CRLF>.<CRLF>")
                        Dim message As New Text.StringBuilder
                        Do
                            Dim data As String = reader.ReadLine()
                            If data Is Nothing OrElse data = "." Then Exit Do
                            message.Append(If(data.StartsWith(".."), data.Substring(1), data)).Append(vbCrLf)
                        Loop
                        File.WriteAllText(Path.Combine(folder, Date.Now.ToString("yyyyMMdd-HHmmss-fffffff") & ".eml"), message.ToString())
                        writer.WriteLine("250 stored")
                    Case "QUIT"
                        writer.WriteLine("221 bye")
                        Return
                    Case Else
                        writer.WriteLine("250 ok")
                End Select
            Loop
        End Using
    End Sub
End Module
