' The local MariaDB the README's test command starts (user epf, password epf).
Module TestDb
    Public Const ConnString As String = "server=127.0.0.1;port=3306;user id=epf;password=epf;pooling=false;"

    Public Sub Exec(ByVal sql As String)
        Using c As New MySqlConnection(ConnString)
            c.Open()
            Call New MySqlScript(c, sql).Execute()
        End Using
    End Sub
End Module
