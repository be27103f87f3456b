' Stand-in for System.Management's ManagementObject (WMI), written for this program, which asks it only
' for a disk's "VolumeSerialNumber". There is no WMI here, so the serial is read from this machine instead:
' the first 8 hex digits of its machine id (or, without one, a hash of its host name), in upper case like
' the serial Windows gives. It stays the same from run to run on one machine.
Namespace System.Management

    Public Class ManagementObject
        Private serial As String

        ' The path names the disk; this machine has one serial for all of them.
        Public Sub New(ByVal path As String)
        End Sub

        Public Sub [Get]()
            serial = MachineSerial()
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If serial Is Nothing Then [Get]()
                If String.Equals(propertyName, "VolumeSerialNumber", StringComparison.OrdinalIgnoreCase) Then Return serial
                Return Nothing
            End Get
        End Property

        Private Shared Function MachineSerial() As String
            For Each idFile As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                If IO.File.Exists(idFile) Then
                    Dim id As String = IO.File.ReadAllText(idFile).Trim()
                    If id.Length >= 8 AndAlso Text.RegularExpressions.Regex.IsMatch(id, "^[0-9a-fA-F]{8}") Then
                        Return id.Substring(0, 8).ToUpperInvariant()
                    End If
                End If
            Next
            Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
                Dim hash As Byte() = md5.ComputeHash(Text.Encoding.UTF8.GetBytes(Environment.MachineName))
                Return BitConverter.ToString(hash, 0, 4).Replace("-", "")
            End Using
        End Function
    End Class

End Namespace
