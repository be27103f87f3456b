' Stand-in for the MySqlBackup library (the older API: New MySqlBackup(connectionString), ExportInfo.FileName
' with Export(), ImportInfo.FileName with Import()), written for this program on MySql.Data.
' Export writes every table of the connection's database to a .sql file: DROP TABLE IF EXISTS, the table's
' own CREATE TABLE, then one INSERT per row. Import runs such a file's statements against the database.
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace MySql.Data.MySqlClient

    Public Class MySqlBackupFile
        Public Property FileName As String
    End Class

    Public Class MySqlBackup
        Private ReadOnly connectionString As String

        ''' <summary>
        ''' Each of these holds only a file name, unlike the library, whose ExportInfo and
        ''' ImportInfo also carry settings that change what is dumped and how.
        ''' </summary>
        Public ReadOnly Property ExportInfo As New MySqlBackupFile
        Public ReadOnly Property ImportInfo As New MySqlBackupFile

        Public Sub New(ByVal connectionString As String)
            Me.connectionString = connectionString
        End Sub

        Public Sub Export()
            ' Zero dates ("0000-00-00") come back as MySqlDateTime instead of failing the read.
            Dim csb As New MySqlConnectionStringBuilder(connectionString) With {.AllowZeroDateTime = True, .Pooling = False}
            Using conn As New MySqlConnection(csb.ConnectionString)
                conn.Open()
                Dim tables As New List(Of String)
                ' Only base tables are dumped, so views, stored routines, triggers and events
                ' never reach the file, unlike the library, which writes views and routines too by
                ' default.
                Using cmd As New MySqlCommand("SHOW FULL TABLES WHERE Table_type = 'BASE TABLE'", conn)
                    Using r As MySqlDataReader = cmd.ExecuteReader()
                        While r.Read()
                            tables.Add(r.GetString(0))
                        End While
                    End Using
                End Using
                Using w As New StreamWriter(ExportInfo.FileName, False, New UTF8Encoding(False))
                    w.WriteLine("-- Dump of database " & conn.Database & ", " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
                    w.WriteLine("SET NAMES utf8mb4;")
                    w.WriteLine("SET FOREIGN_KEY_CHECKS=0;")
                    w.WriteLine("SET SQL_MODE='NO_AUTO_VALUE_ON_ZERO';")
                    For Each table As String In tables
                        Dim name As String = "`" & table.Replace("`", "``") & "`"
                        w.WriteLine()
                        w.WriteLine("DROP TABLE IF EXISTS " & name & ";")
                        Using cmd As New MySqlCommand("SHOW CREATE TABLE " & name, conn)
                            Using r As MySqlDataReader = cmd.ExecuteReader()
                                r.Read()
                                w.WriteLine(r.GetString(1) & ";")
                            End Using
                        End Using
                        Using cmd As New MySqlCommand("SELECT * FROM " & name, conn)
                            Using r As MySqlDataReader = cmd.ExecuteReader()
                                While r.Read()
                                    Dim values(r.FieldCount - 1) As String
                                    For i As Integer = 0 To r.FieldCount - 1
                                        values(i) = SqlValue(r.GetValue(i))
                                    Next
                                    w.WriteLine("INSERT INTO " & name & " VALUES (" & String.Join(",", values) & ");")
                                End While
                            End Using
                        End Using
                    Next
                    w.WriteLine()
                    w.WriteLine("SET FOREIGN_KEY_CHECKS=1;")
                End Using
            End Using
        End Sub

        Public Sub Import()
            ' Files written by other dump tools may set @variables, which MySql.Data would take for parameters.
            Dim csb As New MySqlConnectionStringBuilder(connectionString) With {.AllowUserVariables = True, .Pooling = False}
            Using conn As New MySqlConnection(csb.ConnectionString)
                conn.Open()
                Dim script As New MySqlScript(conn, File.ReadAllText(ImportInfo.FileName))
                script.Execute()
            End Using
        End Sub

        Private Shared Function SqlValue(ByVal value As Object) As String
            Select Case True
                Case value Is Nothing OrElse TypeOf value Is DBNull
                    Return "NULL"
                Case TypeOf value Is Boolean
                    Return If(CBool(value), "1", "0")
                Case TypeOf value Is Byte()
                    Dim bytes As Byte() = CType(value, Byte())
                    If bytes.Length = 0 Then Return "''"
                    Return "0x" & BitConverter.ToString(bytes).Replace("-", "")
                Case TypeOf value Is Double
                    Return CDbl(value).ToString("R", CultureInfo.InvariantCulture)
                Case TypeOf value Is Single
                    Return CSng(value).ToString("R", CultureInfo.InvariantCulture)
                Case TypeOf value Is Decimal, TypeOf value Is Byte, TypeOf value Is SByte, TypeOf value Is Short,
                     TypeOf value Is UShort, TypeOf value Is Integer, TypeOf value Is UInteger,
                     TypeOf value Is Long, TypeOf value Is ULong
                    Return CType(value, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
                Case TypeOf value Is Types.MySqlDateTime
                    Dim d As Types.MySqlDateTime = CType(value, Types.MySqlDateTime)
                    Dim s As String = String.Format(CultureInfo.InvariantCulture, "{0:0000}-{1:00}-{2:00}", d.Year, d.Month, d.Day)
                    If d.Hour <> 0 OrElse d.Minute <> 0 OrElse d.Second <> 0 OrElse d.Microsecond <> 0 Then
                        s &= String.Format(CultureInfo.InvariantCulture, " {0:00}:{1:00}:{2:00}", d.Hour, d.Minute, d.Second)
                        If d.Microsecond <> 0 Then s &= "." & d.Microsecond.ToString("000000", CultureInfo.InvariantCulture)
                    End If
                    Return "'" & s & "'"
                Case TypeOf value Is TimeSpan
                    Dim t As TimeSpan = CType(value, TimeSpan)
                    Dim a As TimeSpan = t.Duration()
                    Dim s As String = String.Format(CultureInfo.InvariantCulture, "{0}{1}:{2:00}:{3:00}",
                                                    If(t < TimeSpan.Zero, "-", ""), CLng(Math.Floor(a.TotalHours)), a.Minutes, a.Seconds)
                    Dim micro As Long = (a.Ticks Mod TimeSpan.TicksPerSecond) \ 10
                    If micro <> 0 Then s &= "." & micro.ToString("000000", CultureInfo.InvariantCulture)
                    Return "'" & s & "'"
                Case Else
                    Dim s As String = Convert.ToString(value, CultureInfo.InvariantCulture)
                    Return "'" & s.Replace("\", "\\").Replace("'", "\'").Replace(ChrW(0), "\0").Replace(vbLf, "\n").Replace(vbCr, "\r").Replace(ChrW(26), "\Z") & "'"
            End Select
        End Function
    End Class

End Namespace
