Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Management
''' <summary>
''' Holds the program-wide state and helpers that every form shares: the single database connection,
''' licence and setup flags, month and day arithmetic, contribution figures, text encryption and
''' Excel exports.
''' </summary>
Module Module1
''' <summary>
''' Each connection_* function assigns a new object to conn without closing the previous one. A
''' command built before the switch keeps pointing at the old connection.
''' </summary>
Public conn As New MySqlConnection
Public conn1 As New MySqlConnection
Public Mail_email = "payroll.mailer@mail.example"
Public Mail_pass = "YOUR_MAIL_PASSWORD"
''' <summary>
''' cmd, ds and adp are shared by every routine in this module. Each export replaces ds with a new
''' DataSet, so one routine's results do not survive the next export.
''' </summary>
Dim cmd As New MySqlCommand
Dim ds As New DataSet
Dim adp As New MySqlDataAdapter
''' <summary>
''' Module-wide state written by one form and read by others. Values stay until overwritten and are
''' not reset between companies or years.
''' </summary>
Public tb_for_report As New DataTable
Public REPORTVAR As String
Public E_ID As String
Public REPORTVAR_SUB As String
Public BAKVAR As String
Public FORMVAR As String
''' <summary>
''' Set by ShowDriveInfo from the volume serial of a drive. The Load handler uses it as the key for
''' the licence row.
''' </summary>
Public HD_Serial As String
''' <summary>
''' Both start as "DEMO" and take the licensed name when a licence row is found.
''' version_detail_disable_menu compares Licensed_To with "DEMO".
''' </summary>
Public DEMO_Name As String
Public Licensed_To As String
Public COMP_N As String
Public STATUSVAR As String
Public BAKCONNSTRING As String
Public Employee_Id_Report_newm As String
Public SYS_START_PATH As String
Public Department_Id_Report_new As String
Public Employee_Id_Report_new As String
Public Desi_Id_Report_new As String
Public Branch_Id_Report_new As String
''' <summary>
''' Parsed with Convert.ToDateTime by get_year_using_month, so it must hold a date the current
''' culture can read.
''' </summary>
Public SYS_FROM_DATE As String
Public SYS_TO_DATE As String
''' <summary>
''' Each holds colour text in the form "r,g,b", for example "240,240,240", which set_theme_in_forms
''' splits on commas.
''' </summary>
Public SYS_clr1 As String
Public SYS_clr2 As String
Public NOTI_SHOW As String
Public NOTI_DATE As String
''' <summary>
''' system_set fills the SYS_* flags from the first row of system_setup. Most hold "Yes" or other
''' text, and code compares them with "Yes" exactly.
''' </summary>
Public SYS_TSS_BAL As String
Public SYS_CTC As String
Public SYS_PAY_SLIP As String
Public SYS_HRA As String
Public SYS_BASIC_DAYS As String
Public SYS_ESI_ON_BASIC As String
Public SYS_SGRD As String
Public SYS_ESI_3000 As String
Public SYS_biometric As String
Public SYS_bouns As String
Public SYS_lic As String
Public SYS_basic_pay_excel As String
Public SYS_epf_10_per As String
Public SYS_esi_ot As String
Public SYS_DAY_WISE_OPTION As String
Public FINDVAR As String
Public sys_r31 As String
''' <summary>
''' When set to "Brick", get_367 uses the 10 and 1.67 percentages instead of 12 and 3.67.
''' </summary>
Public SYS_FIRM_TYPE As String
Public ALL_REPORT As String
Public REPORT_HEAD As String
Public FFVAR As String
''' <summary>
''' An empty value makes connection() return False without opening anything or showing a message.
''' </summary>
Public CURRENT_DATABASE As String
Public SYS_TEXT_FILE_PATH As String
''' <summary>
''' Picks the branch of version_detail_disable_menu that decides which menu items stay enabled.
''' </summary>
Public SYS_VerDet As String
Public SYS_TDS As String
Public SYS_LWI_RATE As String
Public SYS_Allow As String
Public CMP_ADDRESS As String
Public CMP_CITY As String
Public SYS_Tss As String
Public CMP_State As String
Public CMP_Phone As String
Public CMP_Email As String
Public CMP_Website As String
Public SYS_CL As String
Public SYS_SL As String
Public SYS_FL As String
Public SYS_ARREAR As String
Public SYS_DA_CAL As String
Public SYS_OVT_DIFF As String
Public SYS_EXP_ENTRY As String
Private reader As MySqlDataReader
Public USER_TYPE As String
Public RESTOREVAR As String
''' <summary>
''' system_set sets the notice colour to yellow and the delay to 2000 each time it runs.
''' </summary>
Public SYS_NOTI_CLR As Color
Public SYS_NOTI_DELAY As Integer
''' <summary>
''' Read from the appSettings section of the application config file and placed as the port in every
''' connection string built here.
''' </summary>
Public MyPort = System.Configuration.ConfigurationSettings.AppSettings("MyPort")
Public FIRM_EPF As String
''' <summary>
''' DES works with an 8-byte key and an 8-byte IV. Encrypt and Decrypt rebuild key from the first
''' eight characters of EncryptionKey on each call and use the same IV, so text from Encrypt can be
''' read back by Decrypt.
''' </summary>
Private key() As Byte = {}
Private IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
Private Const EncryptionKey As String = "abcdefgh"



''' <summary>
''' Moves focus only for a bare Down or Up key; any modifier held changes KeyData and nothing
''' happens. e.Handled is not set, so the key still reaches the text box.
''' </summary>
Public Sub arrow_key(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal down As TextBox, ByVal up As TextBox)
        Select Case e.KeyData
            Case Keys.Down
                down.Focus()


            Case Keys.Up
                up.Focus()


        End Select
    End Sub
Public Sub maxi(ByVal a As Form)
        a.WindowState = FormWindowState.Maximized
End Sub
''' <summary>
''' The parameter is untyped and late-bound, so any grid-like object with a Columns collection
''' works. Setting NotSortable stops a header click from re-sorting the rows.
''' </summary>
Public Sub dis_header(ByVal dtg)
        For Each r As DataGridViewColumn In dtg.Columns
            r.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
End Sub
''' <summary>
''' Maps 1 to "January" through 12 to "December"; any other value gives "". The parameter is
''' untyped, so the text "7" (as esi_ca_summary passes it) is compared numerically and gives "July".
''' </summary>
Public Function get_mon_name(ByVal mon_idx)
        Dim month As String = ""
        Select Case mon_idx
            Case 1
                month = "January"
            Case 2
                month = "February"
            Case 3
                month = "March"
            Case 4
                month = "April"
            Case 5
                month = "May"
            Case 6
                month = "June"
            Case 7
                month = "July"
            Case 8
                month = "August"
            Case 9
                month = "September"
            Case 10
                month = "October"
            Case 11
                month = "November"
            Case 12
                month = "December"
        End Select
        Return month
End Function
''' <summary>
''' Builds the connection from the server, user and password typed into connect_database, with the
''' database given by the caller. It returns False on any error without showing a message.
''' pooling=false makes each Close release the server connection.
''' </summary>
Public Function connection_for_session(ByVal p_db_name As String) As Boolean
        Try
            conn = New MySqlConnection("server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=" & p_db_name & ";pooling=false;")
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
End Function
''' <summary>
''' Needs conn open on a company database that has a system_setup table. Only its first row is read;
''' with no row, every SYS_* flag keeps its previous value.
''' </summary>
Public Sub system_set()
        SYS_START_PATH = Application.StartupPath
        SYS_NOTI_CLR = Color.Yellow
        SYS_NOTI_DELAY = 2000
        cmd = New MySqlCommand("select * from system_setup", conn)
        reader = cmd.ExecuteReader
        If reader.Read = True Then
            SYS_TDS = reader("tds").ToString
            ' Val keeps only the leading number of the text, and the result is stored back as
            ' text, so "12.5%" becomes "12.5".
            SYS_LWI_RATE = Val(reader("lwi").ToString)
            SYS_Allow = reader("allow").ToString
            SYS_Tss = reader("tss").ToString
            SYS_CL = reader("cl").ToString
            SYS_SL = reader("sl").ToString
            SYS_FL = reader("fl").ToString
            SYS_ARREAR = reader("arrear").ToString
            SYS_DA_CAL = reader("da").ToString
            SYS_OVT_DIFF = reader("ovt").ToString
            SYS_EXP_ENTRY = reader("exp").ToString
            SYS_clr1 = reader("clr1").ToString
            SYS_clr2 = reader("clr2").ToString
            SYS_TSS_BAL = reader("tss_bal").ToString
            SYS_CTC = reader("ctc").ToString
            SYS_PAY_SLIP = reader("pay_slip").ToString
            SYS_HRA = reader("auto_hra").ToString
            SYS_BASIC_DAYS = reader("basic").ToString
            SYS_ESI_ON_BASIC = reader("esi_on_basic").ToString
            SYS_SGRD = reader("sgrd").ToString
            SYS_ESI_3000 = reader("esi_cut").ToString
            SYS_biometric = reader("biometric").ToString
            SYS_bouns = reader("bouns").ToString
            SYS_lic = reader("lic").ToString
            SYS_basic_pay_excel = reader("basic_excel").ToString
            SYS_epf_10_per = reader("epf_10_per").ToString
            SYS_esi_ot = reader("ot_esi").ToString
            SYS_DAY_WISE_OPTION = reader("day_wise_option").ToString
        End If
        ' The reader must be closed before conn runs another command, including any that
        ' version_detail_disable_menu may cause.
        reader.Close()
        ' Re-applies the licence-based enabling after a database change. The lines below then set
        ' visibility, which is separate from Enabled.
        version_detail_disable_menu()
        ' Each flag equal to "Yes" shows its menu item, and any other value, including empty,
        ' hides it.
        If SYS_OVT_DIFF = "Yes" Then
            MDIParent1.e5.Visible = True
        Else
            MDIParent1.e5.Visible = False
        End If
        If SYS_EXP_ENTRY = "Yes" Then
            MDIParent1.e3.Visible = True
        Else
            MDIParent1.e3.Visible = False
        End If
        If SYS_DA_CAL = "Yes" Then
            MDIParent1.e4.Visible = True
        Else
            MDIParent1.e4.Visible = False
        End If
        If SYS_SGRD = "Yes" Then
            MDIParent1.ImportSalaryFromExcelSGRDToolStripMenuItem.Visible = True
        Else : MDIParent1.ImportSalaryFromExcelSGRDToolStripMenuItem.Visible = False
        End If
        If SYS_biometric = "Yes" Then
            MDIParent1.ImportFromBioMatrixToolStripMenuItem.Visible = True
        Else : MDIParent1.ImportFromBioMatrixToolStripMenuItem.Visible = False
        End If

End Sub
''' <summary>
''' Walks only the dropdown items of each top-level menu. Top-level items and deeper submenus keep
''' their state. The loop variable is typed ToolStripMenuItem, so a top-level item of any other type
''' makes the loop throw.
''' </summary>
Public Sub disable_menu(ByVal p As Boolean)
        For Each s As ToolStripMenuItem In MDIParent1.MenuStrip1.Items
            For i As Integer = 0 To s.DropDownItems.Count - 1
                s.DropDownItems(i).Enabled = p
            Next
        Next
End Sub
''' <summary>
''' Dates before the cutover get the older percentage and later dates the newer one. The literal
''' "01/07/2019" is turned into a date under the current culture, so it means 1 July 2019, the same
''' cutover as the '%d/%m/%Y' test in esi_ca_summary, only where the culture reads the day first.
''' For example, 30 June 2019 gives 4.53 and 1 July 2019 gives 3.15.
''' </summary>
Public Function esi_EmployerSharePercent(ByVal date1) As Double

            If Convert.ToDateTime(date1).Date < "01/07/2019" Then
                Return 4.53
            Else
                Return 3.15
            End If

    End Function
    ''' <summary>
    ''' Uses the same cutover and culture rule as esi_EmployerSharePercent. For example, 15 March
    ''' 2019 gives 1.75 and 15 March 2020 gives 0.75.
    ''' </summary>
    Public Function esi_EmployeePercent(ByVal date1) As Double

            If Convert.ToDateTime(date1).Date < "01/07/2019" Then
                Return 1.75
            Else
                Return 0.75
            End If

    End Function
    ''' <summary>
    ''' Uses the same cutover and culture rule as esi_EmployerSharePercent, choosing between 4.75
    ''' and 3.25.
    ''' </summary>
    Public Function esi_EmployerPercent(ByVal date1) As Double

            If Convert.ToDateTime(date1).Date < "01/07/2019" Then
                Return 4.75
            Else
                Return 3.25
            End If

    End Function
    ''' <summary>
    ''' Sets which menu items are enabled from SYS_VerDet. The checks after the Select run on every
    ''' path, so they override what each case did to s6, s9 and s10.
    ''' </summary>
    Public Sub version_detail_disable_menu()
        Select Case SYS_VerDet
            ' Enables every dropdown item through disable_menu.
            Case "Full Version"
                disable_menu(True)

            ' Disables every dropdown item and then enables a fixed list again. An item not named
            ' here stays disabled.
            Case "EPF"
                disable_menu(False)
                MDIParent1.m1.Enabled = True
                MDIParent1.m2.Enabled = True
                MDIParent1.m3.Enabled = True
                MDIParent1.m5.Enabled = True
                MDIParent1.m6.Enabled = True
                MDIParent1.m8.Enabled = True
                MDIParent1.e1.Enabled = True
                MDIParent1.e3.Enabled = True
                MDIParent1.e4.Enabled = True
                MDIParent1.e5.Enabled = True
                MDIParent1.ep1.Enabled = True
                MDIParent1.ep2.Enabled = True
                MDIParent1.ep3.Enabled = True
                MDIParent1.ep4.Enabled = True
                MDIParent1.ep5.Enabled = True
                MDIParent1.f1.Enabled = True
                MDIParent1.f2.Enabled = True
                MDIParent1.r1.Enabled = True
                MDIParent1.r6.Enabled = True
                MDIParent1.r7.Enabled = True
                MDIParent1.r8.Enabled = True
                MDIParent1.rj1.Enabled = True
                MDIParent1.r12.Enabled = True
                MDIParent1.s3.Enabled = True
                MDIParent1.s4.Enabled = True
                MDIParent1.s5.Enabled = True
                MDIParent1.s6.Enabled = True
                MDIParent1.s7.Enabled = True
                MDIParent1.s8.Enabled = True
                MDIParent1.s9.Enabled = True
                MDIParent1.s10.Enabled = True

            ' This branch only disables three items and calls disable_menu in neither direction,
            ' so every other item keeps the state it had before the call.
            Case "EPF/ESI"
                MDIParent1.r2.Enabled = False
                MDIParent1.r5.Enabled = False
                MDIParent1.r33.Enabled = False
            ' Any other value, including "cannotencript" from a failed Decrypt, disables every
            ' dropdown item.
            Case Else
                disable_menu(False)
        End Select
        ' s6 is enabled only while Licensed_To is still "DEMO".
        If Licensed_To <> "DEMO" Then
            MDIParent1.s6.Enabled = False
        Else : MDIParent1.s6.Enabled = True

        End If
        ' A blank online id disables s9 and s10 even after the "EPF" branch enabled them.
        If Trim(connect_database.txt_online_id.Text) = "" Then
            MDIParent1.s9.Enabled = False
            MDIParent1.s10.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Connects to the fixed paydyn database with the credentials from connect_database, and shows
    ''' the network message on failure.
    ''' </summary>
    Public Function connection_cmp() As Boolean
        Try
            conn = New MySqlConnection("server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=paydyn;pooling=false;")
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Return False

        End Try
        Return True
    End Function
    ''' <summary>
    ''' The empty check comes first, so with no database chosen conn is left untouched and no
    ''' message is shown.
    ''' </summary>
    Public Function connection() As Boolean
        Try
            If CURRENT_DATABASE = "" Then
                Return False
            End If

            conn = New MySqlConnection("server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=" & CURRENT_DATABASE & ";pooling=false;")

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Return False

        End Try

        Return True
    End Function
    ''' <summary>
    ''' The connection string starts with the OnlineServer setting and adds fixed account details.
    ''' Failure returns False without any message.
    ''' </summary>
    Public Function connection_online() As Boolean
        Try
            conn = New MySqlConnection(My.Settings.OnlineServer & ";user id=licence_user;password=YOUR_DB_PASSWORD;database=licence_db;pooling=false;")
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Works like connection_for_session but shows the network message on failure.
    ''' </summary>
    Public Function connection_tble(ByVal db As String) As Boolean
        Try
            conn = New MySqlConnection("server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=" & db & ";pooling=false;")
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Connects to the paylog database that holds licence rows. On failure it shows the exception
    ''' text first, then the general network message.
    ''' </summary>
    Public Function connection_unlock() As Boolean
        Try
            conn = New MySqlConnection("server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=paylog;pooling=false;")
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Needs conn open on a server connection. The name is wrapped in backticks with inner
    ''' backticks doubled, so it is always read as one identifier.
    ''' </summary>
    Public Sub create_vat_scema(ByVal db_name As String)
        Dim cmd1 As New MySqlCommand("CREATE SCHEMA IF NOT EXISTS `" & Replace(db_name, "`", "``") & "`", conn)
        Dim a As Integer = cmd1.ExecuteNonQuery

        ' MySQL reports one affected row when CREATE SCHEMA creates the schema and none when it
        ' already exists. The bundled new_epf.sql is therefore imported only into a schema created
        ' just now, never over an existing one.
        If a = 1 Then
            BAKCONNSTRING = "server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=" & db_name
            Dim conStr As String = BAKCONNSTRING
            Dim outStr As String = Application.StartupPath & "\new_epf.sql"
            ' MySqlBackup reads the .sql file from the startup folder and runs it against the new
            ' schema through its own connection string, not conn.
            Dim bkp As New MySqlBackup(conStr)
            bkp.ImportInfo.FileName = outStr
            bkp.Import()
        End If
    End Sub
    ''' <summary>
    ''' Connects to the server's mysql database, which exists on every server, so a connection is
    ''' possible before any company schema is made. It shows the exception text and the network
    ''' message on failure.
    ''' </summary>
    Public Function create_mysql_schema() As Boolean
        Try
            conn = New MySqlConnection("server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=mysql;pooling=false;")
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Expects a KeyPressEventArgs. Backspace passes, and any character outside the digits and '.'
    ''' is swallowed, so "12.5" can be typed and "a" cannot. More than one '.' is not prevented.
    ''' </summary>
    Public Sub num(ByVal e)
        Dim chk As String = ("1234567890.")
        If e.KeyChar = Chr(Keys.Back) Then
        ElseIf chk.IndexOf(LCase(e.KeyChar)) = -1 Then
            e.Handled = True
        End If
    End Sub
    
    ''' <summary>
    ''' Allows the letters a to z in either case (LCase folds the key first), space and backspace.
    ''' Digits and punctuation are swallowed.
    ''' </summary>
    Public Sub alpha(ByVal e)
        Dim chk As String = ("qwertyuioplkjhgf dsazxcvbnm")
        If e.KeyChar = Chr(Keys.Back) Then
        ElseIf chk.IndexOf(LCase(e.KeyChar)) = -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the volume serial of the given drive letter through WMI's Win32_LogicalDisk class. A
    ''' drive that does not exist makes Get throw, and a volume with no serial makes ToString throw.
    ''' </summary>
    Public Sub ShowDriveInfo(Optional ByVal strDriveLetter As String = "C")
        Dim disk As ManagementObject = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))
        disk.Get()
        HD_Serial = disk("VolumeSerialNumber").ToString
       
    End Sub
    ''' <summary>
    ''' Builds one licence key from a serial and a year range. It joins the decimal character codes
    ''' of the serial, for example "AB" gives "6566". It then keeps up to seven digits from the
    ''' second one ("566"), multiplies by the constant for that year and returns up to eight
    ''' characters from the third. For "2019-2020": 566 × 9586 = 5425676, which gives "25676".
    ''' </summary>
    Public Function GenerateKey1(ByVal serial As String, ByVal year As String) As String
        Dim y As String = serial.ToString()
        Dim z As Long
        For i As Integer = 0 To y.Length - 1
            Dim ch As Char = y(i)
            ' The joined digits are converted back to Long on each pass. A serial whose codes join
            ' to more than nineteen digits overflows Long and throws.
            z = z & Asc(ch)
        Next
        z = Mid(z, 2, 7)

        Select Case year
            ' Some year ranges share a multiplier (2003-2004, 2007-2008 and 2012-2013 all use
            ' 2641), so they give the same key for the same serial. Any range not listed falls to
            ' Case Else.
            Case "2000-2001"
                Dim k As Double = z * 2647
                Return Mid(k, 3, 8)
            Case "2001-2002"
                Dim k As Double = z * 2341
                Return Mid(k, 3, 8)
            Case "2002-2003"
                Dim k As Double = z * 5641
                Return Mid(k, 3, 8)
            Case "2003-2004"
                Dim k As Double = z * 2641
                Return Mid(k, 3, 8)
            Case "2004-2005"
                Dim k As Double = z * 2643
                Return Mid(k, 3, 8)
            Case "2005-2006"
                Dim k As Double = z * 3641
                Return Mid(k, 3, 8)
            Case "2006-2007"
                Dim k As Double = z * 2621
                Return Mid(k, 3, 8)
            Case "2007-2008"
                Dim k As Double = z * 2641
                Return Mid(k, 3, 8)
            Case "2008-2009"
                Dim k As Double = z * 2941
                Return Mid(k, 3, 8)
            Case "2009-2010"
                Dim k As Double = z * 9681
                Return Mid(k, 3, 8)
            Case "2010-2011"
                Dim k As Double = z * 9381
                Return Mid(k, 3, 8)
            Case "2011-2012"
                Dim k As Double = z * 6589
                Return Mid(k, 3, 8)
            Case "2012-2013"
                Dim k As Double = z * 2641
                Return Mid(k, 3, 8)
            Case "2013-2014"
                Dim k As Double = z * 9873
                Return Mid(k, 3, 8)
            Case "2014-2015"
                Dim k As Double = z * 1874
                Return Mid(k, 3, 8)
            Case "2015-2016"
                Dim k As Double = z * 3462
                Return Mid(k, 3, 8)
            Case "2016-2017"
                Dim k As Double = z * 4578
                Return Mid(k, 3, 8)
            Case "2017-2018"
                Dim k As Double = z * 6532
                Return Mid(k, 3, 8)
            Case "2018-2019"
                Dim k As Double = z * 3374
                Return Mid(k, 3, 8)
            Case "2019-2020"
                Dim k As Double = z * 9586
                Return Mid(k, 3, 8)
            Case Else
                Dim k As Double = z * 2544
                Return Mid(k, 3, 8)
        End Select
    End Function
    ''' <summary>
    ''' Shares the digit reduction of GenerateKey1 and differs only in the per-year multipliers, so
    ''' the two keys for one serial and year differ. The same "AB" and "2019-2020" give 566 × 7856 =
    ''' 4446496, which gives "46496".
    ''' </summary>
    Public Function GenerateKey2(ByVal serial As String, ByVal year As String) As String
        Dim y As String = serial.ToString()
        Dim z As Long
        For i As Integer = 0 To y.Length - 1
            Dim ch As Char = y(i)
            z = z & Asc(ch)
        Next
        z = Mid(z, 2, 7)

        Select Case year
            Case "2000-2001"
                Dim k As Double = z * 8685
                Return Mid(k, 3, 8)
            Case "2001-2002"
                Dim k As Double = z * 1235
                Return Mid(k, 3, 8)
            Case "2002-2003"
                Dim k As Double = z * 8944
                Return Mid(k, 3, 8)
            Case "2003-2004"
                Dim k As Double = z * 6898
                Return Mid(k, 3, 8)
            Case "2004-2005"
                Dim k As Double = z * 5684
                Return Mid(k, 3, 8)
            Case "2005-2006"
                Dim k As Double = z * 1543
                Return Mid(k, 3, 8)
            Case "2006-2007"
                Dim k As Double = z * 6674
                Return Mid(k, 3, 8)
            Case "2007-2008"
                Dim k As Double = z * 9698
                Return Mid(k, 3, 8)
            Case "2008-2009"
                Dim k As Double = z * 4458
                Return Mid(k, 3, 8)
            Case "2009-2010"
                Dim k As Double = z * 6357
                Return Mid(k, 3, 8)
            Case "2010-2011"
                Dim k As Double = z * 3648
                Return Mid(k, 3, 8)
            Case "2011-2012"
                Dim k As Double = z * 4586
                Return Mid(k, 3, 8)
            Case "2012-2013"
                Dim k As Double = z * 2985
                Return Mid(k, 3, 8)
            Case "2013-2014"
                Dim k As Double = z * 5625
                Return Mid(k, 3, 8)
            Case "2014-2015"
                Dim k As Double = z * 1125
                Return Mid(k, 3, 8)
            Case "2015-2016"
                Dim k As Double = z * 3388
                Return Mid(k, 3, 8)
            Case "2016-2017"
                Dim k As Double = z * 8520
                Return Mid(k, 3, 8)
            Case "2017-2018"
                Dim k As Double = z * 6329
                Return Mid(k, 3, 8)
            Case "2018-2019"
                Dim k As Double = z * 4520
                Return Mid(k, 3, 8)
            Case "2019-2020"
                Dim k As Double = z * 7856
                Return Mid(k, 3, 8)
            Case Else
                Dim k As Double = z * 4425
                Return Mid(k, 3, 8)
        End Select
    End Function
    ''' <summary>
    ''' Writes a whole amount in words with Indian grouping (Thousand, then Lac). Amounts above
    ''' 10,000,000 show a message and give " Only". The amount is stored in a Long, which rounds any
    ''' fraction, so 12.4 is written as Twelve.
    ''' </summary>
    Public Function digit_to_words(ByVal amt As Double) As String
        Dim diviser As Long
        Dim num_idx(100) As String
        Dim divi As Long
        Dim extract As Long
        Dim [rem] As Long
        Dim resString As String = ""
        If Val(amt) > 10000000 Then
            MsgBox("Fill Amount Less Then 10000000", MsgBoxStyle.OkOnly, "Error By System")
        Else
            num_idx(0) = "Zero"
            num_idx(1) = "One"
            num_idx(2) = "Two"
            num_idx(3) = "Three"
            num_idx(4) = "Four"
            num_idx(5) = "Five"
            num_idx(6) = "Six"
            num_idx(7) = "Seven"
            num_idx(8) = "Eight"
            num_idx(9) = "Nine"
            num_idx(10) = "Ten"
            num_idx(11) = "Eleven"
            num_idx(12) = "Twelve"
            num_idx(13) = "Thirteen"
            num_idx(14) = "Fourteen"
            num_idx(15) = "Fifteen"
            num_idx(16) = "Sixteen"
            num_idx(17) = "Seventeen"
            num_idx(18) = "Eighteen"
            num_idx(19) = "Nineteen"
            num_idx(20) = "Twenty"
            num_idx(30) = "Thirty"
            num_idx(40) = "Forty"
            num_idx(50) = "Fifty"
            num_idx(60) = "Sixty"
            num_idx(70) = "Seventy"
            num_idx(80) = "Eighty"
            num_idx(90) = "Ninety"

            extract = Val(amt)
            diviser = 0
            divi = extract
            resString = ""
            ' Counts the digits of the amount. The main loop then runs once per digit, which gives
            ' enough passes to peel off one group each time.
            While divi > 0
                diviser = diviser + 1
                divi = Int(divi / 10)
            End While

            ' Each pass tests the ranges from small to large, so a remainder left by a higher
            ' group is handled on a later pass. For 1234 the passes give "One Thousand", then "Two
            ' Hundred", then "Thirty" (leaving 4), then "Four", for "One Thousand Two Hundred
            ' Thirty Four Only".
            While diviser > 0
                If extract > 0 And extract < 10 Then
                    resString = resString & " " & num_idx(extract)
                    extract = 0
                End If
                If extract >= 10 And extract < 100 Then
                    If extract <= 20 Then
                        resString = resString & " " & num_idx(extract)
                        extract = 0
                    Else
                        ' For 21 to 99 the tens word is added and the units digit is left in
                        ' extract for a later pass. For example, 47 adds "Forty" and leaves 7.
                        [rem] = extract Mod 10
                        If [rem] = 0 Then
                            resString = resString & " " & num_idx(extract - [rem])
                            extract = 0
                        Else
                            resString = resString & " " & num_idx(extract - [rem])
                        End If
                        extract = [rem]
                    End If
                End If
                If extract >= 100 And extract < 1000 Then

                    divi = extract
                    ' Divides down to the leading digit, for example 345 gives 3, so "Three
                    ' Hundred" is added and 45 remains.
                    While divi > 0
                        [rem] = divi Mod 10
                        divi = Int(divi / 10)
                    End While
                    resString = resString & " " & num_idx([rem]) & " Hundred"
                    extract = extract - [rem] * 100
                End If
                If extract >= 1000 And extract < 10000 Then

                    divi = extract
                    While divi > 0
                        [rem] = divi Mod 10
                        divi = Int(divi / 10)
                    End While
                    resString = resString & " " & num_idx([rem]) & " Thousand"
                    extract = extract - [rem] * 1000
                End If
                If extract >= 10000 And extract < 100000 Then

                    If extract = 10000 Then

                        resString = resString & " " & num_idx(10) & " Thousand"
                        extract = 0
                    Else

                        divi = extract
                        ' For 10,000 to 99,999 the two leading digits name the thousands. For
                        ' example, 45,000 becomes 45, giving "Forty Five Thousand" with 0 left.
                        While divi >= 100
                            divi = Int(divi / 10)
                        End While
                        If divi <= 20 Then
                            resString = resString & " " & num_idx(divi) & " Thousand"
                        Else

                            [rem] = divi Mod 10
                            If [rem] = 0 Then
                                resString = resString & " " & num_idx(divi - [rem]) & " Thousand"
                            Else
                                resString = resString & " " & num_idx(divi - [rem]) & " " & num_idx([rem]) & " Thousand"
                            End If
                        End If
                        extract = extract - divi * 1000
                    End If


                End If
                If extract >= 100000 And extract < 1000000 Then

                    divi = extract
                    While divi > 0
                        [rem] = divi Mod 10
                        divi = Int(divi / 10)
                    End While
                    resString = resString & " " & num_idx([rem]) & " Lac"
                    extract = extract - [rem] * 100000
                End If
                If extract >= 1000000 And extract < 10000000 Then

                    If extract = 100000 Then

                        resString = resString & " " & num_idx(10) & " Lac"
                        extract = 0
                    Else
                        divi = extract
                        ' For 1,000,000 to 9,999,999 the two leading digits name the lacs. For
                        ' example, 2,500,000 becomes 25, giving "Twenty Five Lac", and 25 ×
                        ' 100,000 is subtracted.
                        While divi >= 100
                            divi = Int(divi / 10)
                        End While
                        If divi <= 20 Then
                            resString = resString & " " & num_idx(divi) & " Lac"
                        Else

                            [rem] = divi Mod 10
                            If [rem] = 0 Then
                                resString = resString & " " & num_idx(divi - [rem]) & " Lac"
                            Else
                                resString = resString & " " & num_idx(divi - [rem]) & " " & num_idx([rem]) & " Lac"
                            End If
                        End If
                        extract = extract - divi * 100000
                    End If


                End If
                diviser = diviser - 1
            End While
        End If

        Return Trim(resString) & " Only"
    End Function
    ''' <summary>
    ''' Returns the day count for an English month name. February gets 29 when the year divides by
    ''' 4, so ("February", 2024) gives 29. Any other name falls through and returns 0.
    ''' </summary>
    Public Function cal_days_m(ByVal mon As String, ByVal y As Integer) As Integer
        If mon = "January" Or mon = "March" Or mon = "May" Or mon = "July" Or mon = "August" Or mon = "October" Or mon = "December" Then
            Return 31
        ElseIf mon = "April" Or mon = "June" Or mon = "September" Or mon = "November" Then
            Return 30
        ElseIf mon = "February" Then

            If Val(y) Mod 4 = 0 Then
                Return 29
            Else
                Return 28
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Reads Base64 text, decrypts it with DES using the module key and IV, and decodes the bytes
    ''' as UTF-8. Bad Base64, a wrong key or padding, or Nothing all return "cannotencript", and
    ''' saved_pass relies on that marker.
    ''' </summary>
    Public Function Decrypt(ByVal stringToDecrypt As String) As String
        Try
            Dim inputByteArray(stringToDecrypt.Length) As Byte
            key = System.Text.Encoding.UTF8.GetBytes(Left(EncryptionKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
            inputByteArray = Convert.FromBase64String(stringToDecrypt)
            Dim ms As New System.IO.MemoryStream
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(key, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Return encoding.GetString(ms.ToArray)
        Catch e As Exception
            Return "cannotencript"

        End Try
    End Function
    ''' <summary>
    ''' The portal password of a saved login, which is kept encrypted. One saved before that is
    ''' read as it was stored.
    ''' </summary>
    Public Function saved_pass(ByVal pass As String) As String
        ' Text that Decrypt cannot read comes back unchanged, so a password stored in plain form
        ' still works.
        saved_pass = Decrypt(pass)
        If saved_pass = "cannotencript" Then saved_pass = pass
    End Function
    ''' <summary>
    ''' Encrypts the UTF-8 bytes of the text with DES and returns Base64. On any error it returns
    ''' the same "cannotencript" marker that Decrypt uses.
    ''' </summary>
    Public Function Encrypt(ByVal stringToEncrypt As String) As String

        Try
            key = System.Text.Encoding.UTF8.GetBytes(Left(EncryptionKey, 8))
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(stringToEncrypt)
            Dim ms As New System.IO.MemoryStream
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(key, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray)
        Catch e As Exception
            Return "cannotencript"
        End Try
    End Function
    ''' <summary>
    ''' Runs the query text s on conn and writes the result into a copy of master.xls. Row 1 holds
    ''' the employer, row 3 the title and row 4 the bold headers, with data from row 5, one column
    ''' at a time. For example, three columns and ten rows fill A4:C4 and A5:C14.
    ''' </summary>
    Public Sub datagrid_to_excel_mod(ByVal s, ByVal filename)

        Dim ex As Object = create_excel()
        If ex Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Dim obj As Object = ex
        ds = New DataSet()
        ds.Clear()

        Dim xlwb As Microsoft.Office.Interop.Excel.Workbook
        ' The template is opened from the startup folder and later saved under a new name. SaveAs
        ' moves the workbook to that name, so master.xls itself is not overwritten.
        xlwb = ex.Workbooks.Open(Application.StartupPath & "\master.xls")
        xlwb.Activate()
        obj.Worksheets(1).Select()

        cmd = New MySqlCommand(s, conn)
        adp.SelectCommand = cmd

        adp.Fill(ds, "master")

        Dim i, j As Integer
        Dim a As Integer = 1
        ex.cells(1, 1) = MDIParent1.txt_employer.Text
        ex.cells(2, 1) = ""
        ex.cells(3, 1) = filename



        For i = 0 To ds.Tables("master").Columns.Count - 1
            obj.cells(4, a).value = ds.Tables(0).Columns(i).ColumnName
            obj.cells(4, a).EntireRow.Font.Bold = True
            a = a + 1
        Next
        a = 5
        j = 1
        For i = 0 To ds.Tables("master").Columns.Count - 1
            a = 5
            For k = 0 To ds.Tables("master").Rows.Count - 1

                obj.Cells(a, j).Value = ds.Tables("master").Rows(k).ItemArray(i)
                a = a + 1

            Next
            j = j + 1
        Next
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' The title is also used in the file name with a timestamp to the second, so characters a
        ' file name cannot hold make SaveAs throw.
        Dim filepath As String = desktop & "\" & filename & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
        obj.ActiveCell.Worksheet.SaveAs(filepath)
        obj = Nothing
        ' The instance that built the file is quit and released, and the saved file is opened
        ' again in a new visible instance for the user.
        ex.Quit()
        Marshal.ReleaseComObject(ex)
        ex = Nothing
        Dim xlapp As New Microsoft.Office.Interop.Excel.Application
        xlwb = xlapp.Workbooks.Open(filepath)
        xlapp.Visible = True
        xlwb.Activate()

    End Sub
    ''' <summary>
    ''' Creates the schema and imports &lt;file1&gt;.sql from the startup folder only when the
    ''' schema is new, following the same rule as create_vat_scema. A failure on the first attempt
    ''' calls this once more with lnk set to the fixed path. A failure with that lnk shows the
    ''' message, so at most two attempts run.
    ''' </summary>
    Public Sub create_from_scma(ByVal scma As String, ByVal lnk As String, ByVal file1 As String)
        Try

            cmd = New MySqlCommand("CREATE SCHEMA IF NOT EXISTS `" & Replace(scma, "`", "``") & "`", conn)
            Dim a As Integer = cmd.ExecuteNonQuery
            If a = 1 Then
                BAKCONNSTRING = "server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=" & scma
                Dim conStr As String = BAKCONNSTRING
                Dim outStr As String = Application.StartupPath & "\" & file1 & ".sql"
                Dim bkp As New MySqlBackup(conStr)
                bkp.ImportInfo.FileName = outStr
                bkp.Import()
            End If
        Catch ex As Exception
            If lnk <> "C:\Program Files (x86)\MySQL\MySQL Server 5.1\bin\" Then
                create_from_scma(scma, "C:\Program Files (x86)\MySQL\MySQL Server 5.1\bin\", file1)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The table and column names are pasted into the ALTER text, so they must come from the
    ''' program's own code. Every error is ignored, so a table or column that is already gone does
    ''' not stop the caller.
    ''' </summary>
    Public Sub drop_cols_qry(ByVal tb As String, ByVal col As String)

        Try
            If tb = "firm_detail" Or tb = "employee_detail" Then
                cmd = New MySqlCommand("alter table " & tb & " drop session", conn)
                cmd.ExecuteNonQuery()
            End If
            cmd = New MySqlCommand("alter table " & tb & " drop " & col & ", drop session", conn)
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each call is independent because drop_cols_qry ignores errors. toor_master appears twice,
    ''' and the second call simply fails quietly.
    ''' </summary>
    Public Sub drop_cols()
        drop_cols_qry("admin_master", "c_id")
        drop_cols_qry("allow_dept", "c_id")
        drop_cols_qry("app_master", "c_id")
        drop_cols_qry("bank_detail", "c_id")
        drop_cols_qry("create_user", "c_id")
        drop_cols_qry("day_wise", "c_id")
        drop_cols_qry("da_cal", "c_id")
        drop_cols_qry("department_master", "c_id")
        drop_cols_qry("designation_master", "c_id")
        drop_cols_qry("employee_detail", "c_name")
        drop_cols_qry("exp_for_report", "c_id")
        drop_cols_qry("expense_master", "c_id")
        drop_cols_qry("firm_detail", "c_id")
        drop_cols_qry("form3a", "c_id")
        drop_cols_qry("holiday_sal", "c_id")
        drop_cols_qry("loan_table", "c_id")
        drop_cols_qry("overtime", "c_id")
        drop_cols_qry("reason_master", "c_id")
        drop_cols_qry("sal_gen", "c_id")
        drop_cols_qry("sal_gen_pf_report", "c_id")
        drop_cols_qry("sal_gen_toor", "c_id")
        drop_cols_qry("status_master", "c_id")
        drop_cols_qry("toor_master", "c_id")
        drop_cols_qry("toor_master", "c_id")

    End Sub

    'internet connection checking .................................
    Private Declare Function InternetGetConnectedState Lib "wininet" _
   (ByRef conn As Integer, _
   ByVal val As Integer) As Boolean
    ''' <summary>
    ''' Returns what the wininet InternetGetConnectedState call reports. The connection flags it
    ''' writes are discarded.
    ''' </summary>
    Public Function check_internet_connection() As Boolean
        Dim conn As Integer
        Dim ret As Boolean
        ret = InternetGetConnectedState(conn, 0)
        If ret Then
            check_internet_connection = True
        Else
            check_internet_connection = False
        End If
    End Function
    ''' <summary>
    ''' The combo's SelectedIndex must equal the month number (1 for January), since the year comes
    ''' from get_year_using_month. The name is the text before the first "-". For example, index 2
    ''' with year "2023-2024" looks at 2024, which divides by 4, so February gives 29. Any other
    ''' name returns 0.
    ''' </summary>
    Public Function cal_days(ByVal cmb As ComboBox) As Integer
            Dim y As Integer = get_year_using_month(cmb.SelectedIndex)


        Dim cmb_text = cmb.Text
        Dim str() As String = cmb_text.Split("-")

            If str(0) = "January" Or str(0) = "March" Or str(0) = "May" Or str(0) = "July" Or str(0) = "August" Or str(0) = "October" Or str(0) = "December" Then
                Return 31
            ElseIf str(0) = "April" Or str(0) = "June" Or str(0) = "September" Or str(0) = "November" Then
                Return 30
            ElseIf str(0) = "February" Then

                If Val(y) Mod 4 = 0 Then
                    Return 29
                Else
                    Return 28
                End If
            Else

            End If

    End Function
    ''' <summary>
    ''' Works like cal_days but takes a month number, using it for both the name and the year. An
    ''' index outside 1 to 12 gives an empty name and returns 0.
    ''' </summary>
    Public Function call_days_with(ByVal mon_idx)
        Dim y As Integer = get_year_using_month(mon_idx)

        Dim mon As String = get_mon_name(mon_idx)
        If mon = "January" Or mon = "March" Or mon = "May" Or mon = "July" Or mon = "August" Or mon = "October" Or mon = "December" Then
            Return 31
        ElseIf mon = "April" Or mon = "June" Or mon = "September" Or mon = "November" Then
            Return 30
        ElseIf mon = "February" Then

            If Val(y) Mod 4 = 0 Then
                Return 29
            Else
                Return 28
            End If
        Else

        End If
    End Function
    ''' <summary>
    ''' Maps a month number to a calendar year within the financial year shown as "first-second" in
    ''' the status bar, for example "2023-2024". January and February fall in the second year and
    ''' months 4 to 12 in the first. A year text with no "-" makes the January and February cases
    ''' throw.
    ''' </summary>
    Public Function get_year_using_month(ByVal mon_idx As Integer) As Integer
        ''FINANCIAL YEAR//////
        Dim str() As String = MDIParent1.txt_year.Text.Split("-")
        Select Case mon_idx
            Case Is = 1
                Return str(1)
            Case Is = 2
                Return str(1)
            Case Is = 3
                ' March belongs to the first year only when SYS_FROM_DATE itself is in March. With
                ' SYS_FROM_DATE 01/04/2023 and "2023-2024", March gives 2024.
                If Val(Convert.ToDateTime(SYS_FROM_DATE).Date.Month) = 3 Then
                    Return str(0)
                Else
                    Return str(1)
                End If
            Case Is = 4
                Return str(0)
            Case Is = 5
                Return str(0)
            Case Is = 6
                Return str(0)
            Case Is = 7
                Return str(0)
            Case Is = 8
                Return str(0)
            Case Is = 10
                Return str(0)
            Case Is = 11
                Return str(0)
            Case Is = 12
                Return str(0)

            ' Any number without its own case, including 9 and values outside 1 to 12, gives the
            ' first year.
            Case Else
                Return str(0)
        End Select
    End Function
    ''' <summary>
    ''' Steps back one month and wraps 1 to 12. The year is not changed; callers handle that. Values
    ''' outside 1 to 12 come back unchanged, so 0 gives 0.
    ''' </summary>
    Public Function prev_mon_index(ByVal mon_idx As Integer) As Integer

        Select Case mon_idx
            Case Is = 1
                Return 12
            Case Is = 2
                Return 1
            Case Is = 3
                Return 2
            Case Is = 4
                Return 3
            Case Is = 5
                Return 4
            Case Is = 6
                Return 5
            Case Is = 7
                Return 6
            Case Is = 8
                Return 7
            Case Is = 9
                Return 8
            Case Is = 10
                Return 9
            Case Is = 11
                Return 10
            Case Is = 12
                Return 11
            Case Else
                Return mon_idx
        End Select
    End Function
    ''' <summary>
    ''' Matches full English names exactly, including case. Anything else, such as "july" or "Jul",
    ''' returns 0.
    ''' </summary>
    Public Function mon_index(ByVal mon As String) As Integer

        Select Case mon
            Case Is = "January"
                Return 1
            Case Is = "February"
                Return 2
            Case Is = "March"
                Return 3
            Case Is = "April"
                Return 4
            Case Is = "May"
                Return 5
            Case Is = "June"
                Return 6
            Case Is = "July"
                Return 7
            Case Is = "August"
                Return 8
            Case Is = "September"
                Return 9
            Case Is = "October"
                Return 10
            Case Is = "November"
                Return 11
            Case Is = "December"
                Return 12
            Case Else

        End Select
    End Function
    ''' <summary>
    ''' Returns the wage cap used by get_833 and get_367: 6500 for dates before the cutover and
    ''' 15000 after. The literal is read under the current culture, so it means 1 September 2014
    ''' only where the day comes first.
    ''' </summary>
    Public Function epf_rateSep(ByVal date1) As Integer

            If Convert.ToDateTime(date1).Date < "01/09/2014" Then
                Return 6500
            Else
                Return 15000
        End If

        End Function
        ''' <summary>
        ''' Returns 15000 before 1 January 2017 and 21000 from then on. This literal reads the same
        ''' whichever of day or month comes first.
        ''' </summary>
        Public Function ESI_rateOct(ByVal date1) As Integer

            If Convert.ToDateTime(date1).Date < "01/01/2017" Then
                Return 15000
            Else
                Return 21000
        End If

        End Function

        ''' <summary>
        ''' Returns "wages,amount" at 8.33 percent. Basic and arrear are each capped at epf_rateSep,
        ''' and age 58 or more gives "0,0". For example, a 2020 date with basic 20000, arrear 1000
        ''' and age 40 gives wages 15000 + 1000 = 16000 and amount Round(1332.8) = 1333, so
        ''' "16000,1333". Math.Round rounds an exact half to the even number.
        ''' </summary>
        Public Function get_833(ByVal age As Integer, ByVal basic As Integer, ByVal Arrear As Integer, ByVal date1 As String) As String
            Dim a As Integer
            Dim arr1 As Double
            Dim c As Integer
        If Arrear > epf_rateSep(date1) Then

            arr1 = epf_rateSep(date1)

        Else
            arr1 = Val(Arrear)
        End If
        If age >= 58 Then
            c = 0
            a = 0
        Else
            If basic > epf_rateSep(date1) Then
                c = epf_rateSep(date1) + arr1
                a = Math.Round((epf_rateSep(date1) + arr1) * 8.33 / 100)
            Else
                c = Val(basic) + arr1
                a = Math.Round(Val(basic + arr1) * 8.33 / 100)
            End If

        End If

        Return c & "," & a

    End Function
    ''' <summary>
    ''' Returns "wages,amount". The percentage is 10 or 1.67 for Brick firms or when SYS_epf_10_per
    ''' is "Yes", and 12 or 3.67 otherwise; the higher figure applies at age 58 or more.
    ''' </summary>
    Public Function get_367(ByVal age As Integer, ByVal basic As Integer, ByVal Arrear As Integer, ByVal ot As Integer, ByVal ett As Integer, ByVal date1 As String) As String
        Dim per As Double
        Dim arr1 As Double
        Dim at As Integer
        Dim a As Integer
        If SYS_FIRM_TYPE = "Brick" Or SYS_epf_10_per = "Yes" Then
            If age >= 58 Then
                per = 10
            Else
                per = 1.67
            End If

        Else
            If age >= 58 Then
                per = 12
            Else
                per = 3.67
            End If
        End If

        ' With SYS_Tss "Yes" no cap applies and basic plus arrear are used as given. Otherwise the
        ' arrear is capped, and the basic is capped only for ages under 58.
        If SYS_Tss = "Yes" Then
            at = Val(basic) + Arrear
            a = Math.Round(Val(basic + Arrear) * per / 100)
        Else

            If Arrear > epf_rateSep(date1) Then

                arr1 = epf_rateSep(date1)
            Else
                arr1 = Val(Arrear)
            End If

            If basic > epf_rateSep(date1) Then
                If age >= 58 Then
                    at = Val(basic) + arr1
                Else
                    at = epf_rateSep(date1) + arr1
                End If

            Else
                at = Val(basic) + arr1
            End If
            ' For example, with no special flags, age 30, basic 10000, arrear 0 and a 2020 date,
            ' at is 10000 and a is 10000 × 3.67 / 100 = 367, giving "10000,367".
            a = Math.Round(Val(at) * per / 100)

        End If
        ' With SYS_TSS_BAL "Yes" the second figure is ot minus ett, whatever the percentage gave.
        ' IIf still evaluates both arms.
        Return at & "," & IIf(SYS_TSS_BAL = "Yes", ot - ett, a)
    End Function
    ''' <summary>
    ''' Fills a copy of esi_ca_summary.xls with one row per month from sal_gen, starting at row 5.
    ''' The columns are month-year, gross below 21000, the count of rows with esi_status "Yes",
    ''' employee contribution, employer share and their sum.
    ''' </summary>
    Public Sub esi_ca_summary()
        Dim xl As Object = Nothing
        Try
            ' The instance is kept in xl before anything can fail, so the Catch can close it. An
            ' empty result makes Rows(0) throw, which lands in the Catch, quits Excel and shows
            ' the message.
            Dim ex As Object = CreateObject("Excel.Application")
            xl = ex
            If ex Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim obj As Object = ex
            ds = New DataSet()
            ds.Clear()

            Dim xlwb As Microsoft.Office.Interop.Excel.Workbook
            xlwb = ex.Workbooks.Open(Application.StartupPath & "\esi_ca_summary.xls")
            xlwb.Activate()
            obj.Worksheets(1).Select()
            ds = New DataSet()
            ds.Clear()

            ' The employer share uses 3.25 percent for months from 1 July 2019 and 4.75 before.
            ' The nested CASE raises any fraction left after two-place rounding to the next whole
            ' number. For example, a total of 10,010 at 3.25 gives 325.33, so 326, while 10,000
            ' gives exactly 325.
            cmd = New MySqlCommand("SELECT  c.c_name,s.year1,mon,sum(if(s.gross_sal<21000,s.gross_sal,0)) as gross_less,sum(if(esi_status='Yes',1,0)) as salaryless, " & _
                                   "sum(s.esi_sal) as esi_sal,sum(s.esi) as esi, " & _
                                   "CASE " & _
                                   "WHEN STR_TO_DATE(concat('01/',if(LENGTH (s.mon)>1,s.mon ,concat(0,s.mon)),'/',year1), '%d/%m/%Y') >= STR_TO_DATE('01/07/2019', '%d/%m/%Y') THEN  " & _
                                   "CASE    " & _
                                   "WHEN ROUND(ROUND(sum(s.esi_sal) * 3.25, 2) / 100, 2) - ROUND(ROUND(sum(s.esi_sal) * 3.25, 2) / 100, 0) > 0 THEN    " & _
                                   "CASE     " & _
                                   "WHEN ROUND(ROUND(sum(s.esi_sal) * 3.25, 2) / 100, 2) - ROUND(ROUND(sum(s.esi_sal) * 3.25, 2) / 100, 0) > 0.50 THEN        " & _
                                   "ROUND(ROUND(sum(s.esi_sal) * 3.25, 2) / 100, 0)   " & _
                                   "ELSE    " & _
                                   "ROUND(ROUND(sum(s.esi_sal) * 3.25, 2) / 100, 0) + 1     " & _
                                   "End " & _
                                   "ELSE        " & _
                                   "ROUND(ROUND(sum(s.esi_sal) * 3.25, 2) / 100, 0)       " & _
                                   "End " & _
                                   "ELSE   " & _
                                   "CASE    " & _
                                   "WHEN ROUND(ROUND(sum(s.esi_sal) * 4.75, 2) / 100, 2) - ROUND(ROUND(sum(s.esi_sal) * 4.75, 2) / 100, 0) > 0 THEN    " & _
                                   "CASE      " & _
                                   "WHEN ROUND(ROUND(sum(s.esi_sal) * 4.75, 2) / 100, 2) - ROUND(ROUND(sum(s.esi_sal) * 4.75, 2) / 100, 0) > 0.50 THEN        " & _
                                   "ROUND(ROUND(sum(s.esi_sal) * 4.75, 2) / 100, 0)   " & _
                                   "ELSE    " & _
                                   "ROUND(ROUND(sum(s.esi_sal) * 4.75, 2) / 100, 0) + 1     " & _
                                   "End " & _
                                   "ELSE        " & _
                                   "ROUND(ROUND(sum(s.esi_sal) * 4.75, 2) / 100, 0)       " & _
                                   "End " & _
                                   "END AS employer_share " & _
                                   "FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id cross join firm_detail c on c.id group by s.mon order by s.year1,mon ", conn)
            adp.SelectCommand = cmd
            adp.Fill(ds, "emp")

            obj.Cells(1, 1).Value = ds.Tables("emp").Rows(0)("c_name").ToString


            Dim row As Integer = 5
            For i = 0 To ds.Tables("emp").Rows.Count - 1
                obj.Cells(row, 1).Value = get_mon_name(ds.Tables("emp").Rows(i).Item("mon").ToString) & "-" & ds.Tables("emp").Rows(i).Item("year1").ToString
                obj.Cells(row, 2).Value = ds.Tables("emp").Rows(i).Item("gross_less").ToString
                obj.Cells(row, 3).Value = ds.Tables("emp").Rows(i).Item("salaryless").ToString
                obj.Cells(row, 4).Value = ds.Tables("emp").Rows(i).Item("esi").ToString
                obj.Cells(row, 5).Value = ds.Tables("emp").Rows(i).Item("employer_share").ToString
                obj.Cells(row, 6).Value = Val(ds.Tables("emp").Rows(i).Item("esi").ToString) + Val(ds.Tables("emp").Rows(i).Item("employer_share").ToString)


                row = row + 1
            Next

            Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Dim filepath As String = desktop & "\" & MDIParent1.txt_employer.Text & "_Esi_ca_summary_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            obj.ActiveCell.Worksheet.SaveAs(filepath)
            ' Unlike the other exports, this one leaves the building instance open and visible,
            ' with the saved file active.
            ex.Visible = True
            xlwb.Activate()
            obj = Nothing
        Catch ex As Exception
            quit_excel(xl)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Needs a month picked in Employer_Report (index 1 or more) and writes one row per distinct
    ''' ESI number for that month, for employees with esi_status "Yes", into a copy of
    ''' MC_Template.xls. The file is saved under eESI-&lt;year&gt;\&lt;month&gt; in the startup
    ''' folder and reopened for the user.
    ''' </summary>
    Public Sub mc_template_gen()
        If Employer_Report.cmb_month.SelectedIndex < 1 Then
            MsgBox("Please select a month.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        

        Dim s As String = MDIParent1.txt_year.Text
        Dim str() As String = s.Split("-")

        Dim dt As DateTime
        ' Months from 3 up are dated in the first year of txt_year, and January and February in
        ' the second.
        If Employer_Report.cmb_month.SelectedIndex >= 3 Then
            dt = Convert.ToDateTime(("01/" & Format(Employer_Report.cmb_month.SelectedIndex, "00") & "/" & str(0)).ToString())
            Dim d As String = dt.Date

        Else
            dt = Convert.ToDateTime(("01/" & Format(Employer_Report.cmb_month.SelectedIndex, "00") & "/" & str(1)).ToString())
            Dim d As String = dt.Date
        End If

        Dim ex As Object = create_excel()
        If ex Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim obj As Object = ex
        ds = New DataSet()
        ds.Clear()

        Dim xlwb As Microsoft.Office.Interop.Excel.Workbook
        xlwb = ex.Workbooks.Open(Application.StartupPath & "\MC_Template.xls")
        xlwb.Activate()
        obj.Worksheets(1).Select()

        ' The reason and leave date are kept only when the leave month is not after the chosen
        ' month. The 01/01/1900 date is treated as no leave and gives empty text.
        cmd = New MySqlCommand("SELECT  e.esi, e.emp_name, s.p_days, s.Esi_sal as gross_sal, " & _
                                "convert(if (date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',if (date_format(e.leave_date,'%m')<=@mon,e.reason,'')),char) as reason , " & _
                                "if (date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',if (date_format(e.leave_date,'%m')<=@mon,date_format(e.leave_date,'%d/%m/%Y'),'')) as leave_date , " & _
                                "1 as st " & _
                                "FROM            sal_gen AS s LEFT OUTER JOIN  employee_detail AS e ON e.emp_id = s.emp_id " & _
                                " where mon=@mon and e.esi_status='Yes'", conn)
        cmd.Parameters.AddWithValue("@mon", Employer_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "master")
        Dim esi_list As String = ""
        Dim esi_list_new As String = ""
        Dim x As String = "~~~___+++"
        Dim row As Integer = 2

        For i = 0 To ds.Tables("master").Rows.Count - 1

            ' The list and the value are both wrapped in commas, so ESI 10 does not match inside
            ' 101. A repeated ESI number skips the whole later row, for example the third row in
            ' 101, 102, 101.
            Dim j As Integer = ("," & esi_list_new & ",").IndexOf("," & ds.Tables("master").Rows(i).Item("esi") & ",")
            If j <> -1 Then
                Continue For
            Else
                esi_list_new = esi_list_new & "," & ds.Tables("master").Rows(i).Item("esi")
            End If



            obj.Cells(row, 1).Value = ds.Tables("master").Rows(i).Item("esi")
            obj.Cells(row, 2).Value = ds.Tables("master").Rows(i).Item("emp_name")
            obj.Cells(row, 3).Value = ds.Tables("master").Rows(i).Item("p_days")
            obj.Cells(row, 4).Value = ds.Tables("master").Rows(i).Item("gross_sal")

            If Val(ds.Tables("master").Rows(i).Item("st")) = 1 Then
                Try
                    ' An empty leave date cannot be converted and throws, so the Catch clears
                    ' columns 5 and 6 for employees with no leave.
                    dt = Convert.ToDateTime(ds.Tables("master").Rows(i).Item("leave_date"))
                    Dim d As DateTime = dt.Date

                    If ds.Tables("master").Rows(i).Item("leave_date") <> "" Then

                        obj.Cells(row, 5).Value = ds.Tables("master").Rows(i).Item("reason")
                        obj.Cells(row, 6).Value = ds.Tables("master").Rows(i).Item("leave_date")

                    End If

                    ' For a dated leave, column 5 ends as "2" when the salary is zero and "1"
                    ' otherwise, replacing the reason written just above; column 6 keeps the date.
                    If Val(ds.Tables("master").Rows(i).Item("gross_sal")) = 0 And ds.Tables("master").Rows(i).Item("leave_date") <> "" Then

                        obj.Cells(row, 5).Value = "2"

                    Else
                        obj.Cells(row, 5).Value = "1"
                    End If

                Catch ex1 As Exception
                    obj.Cells(row, 5).Value = ""
                    obj.Cells(row, 6).Value = ""

                End Try


            Else

                obj.Cells(row, 5).Value = ds.Tables("master").Rows(i).Item("reason")
                obj.Cells(row, 6).Value = ds.Tables("master").Rows(i).Item("leave_date")

            End If
            row = row + 1
        Next


        Dim temp As String = Environment.GetEnvironmentVariable("Temp")
        Dim file As String = temp & "\" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
        ' Both folder levels are created when missing, so the first export of a year or month does
        ' not fail on a missing path.
        If IO.Directory.Exists(Application.StartupPath & "\eESI-" & Trim(MDIParent1.txt_year.Text)) = False Then
            IO.Directory.CreateDirectory(Application.StartupPath & "\eESI-" & Trim(MDIParent1.txt_year.Text))
        End If
        If IO.Directory.Exists(Application.StartupPath & "\eESI-" & Trim(MDIParent1.txt_year.Text) & "\" & Employer_Report.cmb_month.Text) = False Then
            IO.Directory.CreateDirectory(Application.StartupPath & "\eESI-" & Trim(MDIParent1.txt_year.Text) & "\" & Employer_Report.cmb_month.Text)
        End If

        Dim filepath As String = Application.StartupPath & "\eESI-" & Trim(MDIParent1.txt_year.Text) & "\" & Employer_Report.cmb_month.Text & "\" & MDIParent1.txt_employer.Text & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
        obj.ActiveCell.Worksheet.SaveAs(filepath)

        obj = Nothing
        ex.Quit()
        Dim xlapp As New Microsoft.Office.Interop.Excel.Application
        xlwb = xlapp.Workbooks.Open(filepath)
        xlapp.Visible = True
        xlwb.Activate()

    End Sub
    ''' <summary>
    ''' A read-only box counts as valid without being parsed. An untouched date mask trims to "/  /"
    ''' and is invalid. Anything else must parse as a date under the current culture.
    ''' </summary>
    Public Function get_year_valid(ByVal txt As MaskedTextBox) As Boolean
        Try
            If txt.ReadOnly Then
                Return True
            End If
            If Trim(txt.Text) = "/  /" Then
                Return False
            End If
            Dim dt As DateTime = Convert.ToDateTime(txt.Text)
            Dim d As String = dt.Date

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Paints the form with SYS_clr2 and its panels, group boxes, tree views and grid selections
    ''' with SYS_clr1. Only the form's direct controls are visited, so controls inside a panel keep
    ''' their colours. Any error, such as colour text with fewer than three parts or a value above
    ''' 255, is swallowed, and the colours already set stay.
    ''' </summary>
    Public Sub set_theme_in_forms(ByVal f)
        Try
            Dim k() As String = SYS_clr2.Split(",")

            f.BackColor = Color.FromArgb(Val(k(0)), Val(k(1)), Val(k(2)))
            Dim o() As String = SYS_clr1.Split(",")
            For Each c As Control In f.Controls
                If TypeOf c Is Panel Then
                    Dim b As Panel = CType(c, Panel)
                    b.BackColor = Color.FromArgb(Val(o(0)), Val(o(1)), Val(o(2)))
                ElseIf TypeOf c Is GroupBox Then
                    Dim b As GroupBox = CType(c, GroupBox)
                    b.BackColor = Color.FromArgb(Val(o(0)), Val(o(1)), Val(o(2)))
                ElseIf TypeOf c Is TreeView Then
                    Dim t As TreeView = CType(c, TreeView)
                    t.BackColor = Color.FromArgb(Val(o(0)), Val(o(1)), Val(o(2)))

                ElseIf TypeOf c Is DataGridView Then
                    Dim d As DataGridView = CType(c, DataGridView)

                    ' RowTemplate styles apply to rows the grid creates later; rows already in the
                    ' grid keep their current colours.
                    d.RowTemplate.DefaultCellStyle.SelectionBackColor = Color.FromArgb(Val(o(0)), Val(o(1)), Val(o(2)))
                    d.BackgroundColor = Color.White
                    d.RowTemplate.DefaultCellStyle.SelectionForeColor = Color.Black
                    d.RowTemplate.DefaultCellStyle.BackColor = Color.White
                ElseIf TypeOf c Is ListBox Then
                    Dim d As ListBox = CType(c, ListBox)
                    d.BackColor = Color.White
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Keeps the ids of the ticked rows of a selection grid (id in column 0, tick in column 1) in
    ''' ticked_ids, so a search that refills the grid does not lose them.
    ''' </summary>
    Public Sub save_ticks(ByVal dtg As DataGridView, ByVal ticked_ids As HashSet(Of String))
        For r As Integer = 0 To dtg.Rows.Count - 1
            ' A tick cell holding True compares equal to -1, and a stored 1 matches the other
            ' test, so either counts as ticked. An empty cell counts as unticked and removes the
            ' id. Ids of rows not in the grid stay in the set.
            If dtg.Rows(r).Cells(1).Value = -1 Or dtg.Rows(r).Cells(1).Value = 1 Then
                ticked_ids.Add(CStr(dtg.Rows(r).Cells(0).Value))
            Else
                ticked_ids.Remove(CStr(dtg.Rows(r).Cells(0).Value))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Starts Excel, or gives Nothing where it isn't installed, as CreateObject then throws.
    ''' </summary>
    Public Function create_excel() As Object
        Try
            Return CreateObject("Excel.Application")
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Ends an Excel instance that the program started, without asking to save its workbooks. An
    ''' error in doing so is ignored: callers use it while cleaning up after another error.
    ''' </summary>
    Public Sub quit_excel(ByVal app As Object)
        If app Is Nothing Then Exit Sub
        Try
            app.DisplayAlerts = False
            app.Quit()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Lets the portal page that a browser is loading finish before the caller goes on.
    ''' </summary>
    Public Sub wait_for_browser(ByVal browser As AxSHDocVw.AxWebBrowser)
        ' DoEvents lets the window messages be handled while the page loads, so Busy can turn
        ' False. The form stays responsive during the wait.
        Do While browser.Busy
            Application.DoEvents()
        Loop
    End Sub
End Module
