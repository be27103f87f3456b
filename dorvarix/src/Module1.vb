Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.IO
Imports System.Management

''' <summary>
''' Holds the shared MySQL connection and its settings, plus a DES round-trip for strings. server,
''' username, password and db_name must be set before connection_for_session is called.
''' </summary>
Module Module1

    Public server As String
    Public username As String
    Public password As String
    Public db_name As String
    Public HD_Serial As String
    Public Soft_Name As String
    ''' <summary>
    ''' Each connection function replaces conn with a new object. If Open fails, conn is left as
    ''' that new, unopened connection.
    ''' </summary>
    Public conn As New MySqlConnection

    ''' <summary>
    ''' Filled from EncryptionKey on every Encrypt and Decrypt call. Both use this key and IV, so
    ''' Decrypt reverses Encrypt.
    ''' </summary>
    Private key() As Byte = {}
    Private IV() As Byte = {18, 52, 86, 120, 144, 171, 205, 239}
    Private Const EncryptionKey As String = "abcdefgh"

    Private Declare Function InternetGetConnectedState Lib "wininet" (ByRef conn As Integer, ByVal val As Integer) As Boolean

    Public Function check_internet_connection() As Boolean
        Dim connState As Integer
        Dim RetVal As Boolean

        ' The flags written to connState are ignored; only the returned Boolean decides the
        ' result.
        RetVal = InternetGetConnectedState(connState, 0&)

        If RetVal = True Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function connection_online() As Boolean
        Try
            conn = New MySqlConnection("server=" & My.Settings.OnlineServer & ";user id=appdata;" & _
            "password=YOUR_PASSWORD;database=appdata;pooling=false;")
            ' conn was just created, so it is always Closed here and Open always runs.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Return False
        End Try
        Return True
    End Function

    Public Function connection_for_session() As Boolean
        Try
            ' pooling=false means each Open makes a new physical connection instead of reusing a
            ' pooled one.
            conn = New MySqlConnection("server=" & server & ";user id=" & username & ";" & _
            "password=" & password & ";database=" & db_name & ";pooling=false;")
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Return False
        End Try
        Return True
    End Function

    Public Sub ShowDriveInfo(Optional ByVal strDriveLetter As String = "C")
        ' Builds the WMI path with the letter plus a colon, so "C" selects DeviceID "C:". The
        ' serial is stored in HD_Serial, not returned.
        Dim objLogicalDisk As New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))

        objLogicalDisk.Get()
        HD_Serial = objLogicalDisk("VolumeSerialNumber").ToString()

    End Sub

    Public Function Decrypt(ByVal stringToDecrypt As String) As String

        Try
            Dim inputByteArray(stringToDecrypt.Length) As Byte
            ' Left takes 8 characters, giving the 8-byte key that DES requires.
            key = System.Text.Encoding.UTF8.GetBytes(Left(EncryptionKey, 8))
            Dim des As New DESCryptoServiceProvider
            ' Text that is not valid Base64 throws here and ends in the "cannotencript" result.
            inputByteArray = Convert.FromBase64String(stringToDecrypt)
            Dim ms As New MemoryStream
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(key, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            ' Strips the padding that Encrypt added. Ciphertext that does not decrypt to valid
            ' padding throws.
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Return encoding.GetString(ms.ToArray)
        Catch ex As Exception
            Return "cannotencript"
        End Try

    End Function

    Public Function Encrypt(ByVal stringToEncrypt As String) As String
        Try
            key = System.Text.Encoding.UTF8.GetBytes(Left(EncryptionKey, 8))
            Dim des As New DESCryptoServiceProvider
            Dim inputByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(stringToEncrypt)
            Dim ms As New MemoryStream
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(key, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            ' Padding rounds the output up to the next multiple of 8 bytes. A 16-byte input gives
            ' 24 bytes, which is 32 Base64 characters.
            Return Convert.ToBase64String(ms.ToArray)
        Catch ex As Exception
            ' On failure, the fixed text "cannotencript" is returned instead of an exception.
            Return "cannotencript"
        End Try

    End Function

End Module
