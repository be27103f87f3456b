Imports MySql.Data.MySqlClient
''' <summary>
''' Form1 does its work entirely in Load: it reads the command line, checks connectivity, and asks
''' MySQL whether a row exists for the given software and date. It then offers the mapped download
''' page or installer, and ends the process on every path, including on any exception.
''' </summary>
Public Class Form1
    Private d As String
    Private cmd As New MySqlCommand
    Private ds As New DataSet
    Private ds_1 As New DataSet
    Private adp As New MySqlDataAdapter
    Private reader As MySqlDataReader
    Public conn As New MySqlConnection
    Private date1 As String
    Private soft As String
    Private lnk As String
    Private status As String
    ''' <summary>
    ''' The WinAPI call returns True when Windows reports an internet connection; the first argument
    ''' receives connection flags, and 0 is passed as the reserved second argument.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet" (ByRef conn As Integer, ByVal val As Integer) As Boolean

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim str As String = Microsoft.VisualBasic.Command()

            ' The command line is expected as "date,software,status"; with fewer than three
            ' comma-separated parts, words(2) throws and the Catch ends the program with no
            ' message.
            Dim arg As String = Trim(str)
            Dim words() As String = arg.Split(",")

            date1 = words(0)
            soft = words(1)
            status = words(2)
            If (check_internet_connection() = False) Then
                ' Only a status of exactly "Yes" shows messages, so any other value makes the
                ' offline and up-to-date outcomes silent.
                If (status = "Yes") Then
                    MsgBox("Please Connect To Internet First", MsgBoxStyle.Critical)
                End If


                Exit Sub
            End If
            ' Soft is trimmed for this match but is passed to check_for_updates as split; a name
            ' not listed leaves lnk empty.
            Select Case Trim(soft)
                Case "Star Sheller"
                    lnk = "http://www.updates.example/sheller_updates.aspx"
                Case "Star EPF Payroll"
                    lnk = "http://www.updates.example/epf_updates.aspx"
                Case "Star Accounts"
                    lnk = "http://www.updates.example/accounts_updates.aspx"
                Case "Star Inventory Management"
                    lnk = "http://www.updates.example/inventory_updates.aspx"

                Case "Star Broker"
                    lnk = "http://www.updates.example/broker_updates.aspx"
                Case "Balance Sheet (Hospital)"
                    lnk = "http://www.updates.example/Updates/Star%20Accounts%20(Hospital).exe"
                Case "Balance Sheet (College)"
                    lnk = "http://www.updates.example/Updates/Star%20Accounts%20(College).exe"
                Case Else
                    lnk = ""
            End Select
            ' check_for_updates returns True for "up to date" (a matching row exists, or the
            ' machine is offline), so False here means an update is offered.
            If Not check_for_updates(date1, soft) Then
                If MsgBox("New Updates Is Available" & vbCrLf & "Do You Want To Download It", vbYesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                    Process.Start(lnk)

                End If

            Else


                If (status = "Yes") Then
                    MsgBox("Software is Upto Date", MsgBoxStyle.Information)
                End If

            End If
            End
        Catch ex As Exception
            End

        End Try
    End Sub


    ''' <summary>
    ''' Each call replaces the conn field with a fresh unpooled connection built from My.Settings;
    ''' any failure returns False instead of throwing.
    ''' </summary>
    Public Function connection_online() As Boolean
        Try
            conn = New MySqlConnection("server=" & My.Settings.Server & ";user id=" & My.Settings.UserId & ";password=" & My.Settings.Password & ";database=" & My.Settings.Database & ";pooling=false;")

            If conn.State = ConnectionState.Closed Then
                conn.Open()

            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' The result of connection_online is not checked, so a failed connection shows up as an
    ''' exception from ExecuteReader, which closes resources and rethrows to Form1_Load.
    ''' </summary>
    Function check_for_updates(ByVal date1 As String, ByVal software As String) As Boolean
        Try
            If Not check_internet_connection() Then
                Return True
            End If
            Dim a As Boolean = False
            connection_online()
            cmd = New MySqlCommand("select * from star_updater where software=@software and date1=@date1", conn)
            cmd.Parameters.AddWithValue("software", software)
            ' Convert.ToDateTime parses using the current culture, and an unparseable date string
            ' throws into the Catch below.
            cmd.Parameters.AddWithValue("date1", Convert.ToDateTime(date1))
            reader = cmd.ExecuteReader()
            If reader.Read() = False Then
                a = False
            Else
                a = True
            End If
            reader.Close()
            Return a
        Catch ex As Exception
            ' The reader is Nothing if the failure happened before ExecuteReader ran.
            If reader IsNot Nothing Then reader.Close()
            conn.Close()
            Throw

        End Try
    End Function
    Function check_internet_connection() As Boolean
        ' This local conn hides the connection field and only receives the flags output.
        Dim conn As Integer
        If InternetGetConnectedState(conn, 0) Then

            Return True

        Else

            Return False

        End If

    End Function
End Class
