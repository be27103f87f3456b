''' <summary>
''' Calls dorvarix.Module1 directly: Encrypt must change the text and Decrypt restore it, with
''' "cannotencript" returned for "not base64!". connection_for_session must open the database named
''' in db_name, using the server, username and password fields set just before.
''' </summary>
Public Class DorvarixTests

    <Fact>
    Public Sub EncryptThenDecrypt_GivesTheTextBack()
        Dim secret As String = dorvarix.Module1.Encrypt("2025-03-31")
        Assert.NotEqual("2025-03-31", secret)
        Assert.Equal("2025-03-31", dorvarix.Module1.Decrypt(secret))
        Assert.Equal("cannotencript", dorvarix.Module1.Decrypt("not base64!"))
    End Sub

    <Fact>
    Public Sub ConnectionForSession_OpensTheNamedDatabase()
        Exec("create database if not exists dorvarix_test")
        dorvarix.Module1.server = "127.0.0.1"
        dorvarix.Module1.username = "epf"
        dorvarix.Module1.password = "epf"
        dorvarix.Module1.db_name = "dorvarix_test"
        Assert.True(dorvarix.Module1.connection_for_session())
        Assert.Equal("dorvarix_test", dorvarix.Module1.conn.Database)
        dorvarix.Module1.conn.Close()
    End Sub

End Class
