' Example: open a session on the local MariaDB through dorvarix and round-trip a string through Encrypt/Decrypt.
' Usage: mono dorvarix.Example.exe [server] [user] [password] [database]
Module Program
    Sub Main(ByVal args() As String)
        dorvarix.Module1.server = If(args.Length > 0, args(0), "127.0.0.1")
        dorvarix.Module1.username = If(args.Length > 1, args(1), "epf")
        dorvarix.Module1.password = If(args.Length > 2, args(2), "epf")
        dorvarix.Module1.db_name = If(args.Length > 3, args(3), "mysql")
        If dorvarix.Module1.connection_for_session() Then
            Console.WriteLine("Session open on " & dorvarix.Module1.conn.Database & " (server " & dorvarix.Module1.conn.ServerVersion & ")")
            dorvarix.Module1.conn.Close()
        End If
        Dim secret As String = dorvarix.Module1.Encrypt("Star EPF Payroll")
        Console.WriteLine("Encrypt: " & secret)
        Console.WriteLine("Decrypt: " & dorvarix.Module1.Decrypt(secret))
    End Sub
End Module
