Imports System.IO
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports Microsoft.Office.Interop
Imports System.Net

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit below returns silently unless show_msg is True. Only the
    ''' restore-confirmation prompt inside check_in_db appears regardless of show_msg.
    ''' </summary>
    Public Sub Restore_From_Server(ByVal show_msg As Boolean)
        If connect_database.txt_online_id.Text = "" Then
            If show_msg = True Then
                MsgBox("Invalid Key", MsgBoxStyle.Critical)
            End If
            Exit Sub
        End If
        If check_internet_connection() = False Then
            If show_msg = True Then
                MsgBox("Connect To Internet First", MsgBoxStyle.Critical)
            End If
            Exit Sub
        End If

        ' The account folder on the FTP server is named after the key entered on connect_database.
        ' If that folder is missing, the key is treated as invalid before any file listing is
        ' attempted.
        If dir_exist(ftp_path & "/" & connect_database.txt_online_id.Text & "/") = False Then
            If show_msg = True Then
                MsgBox("Invalid Key", MsgBoxStyle.Critical)
            End If
            Exit Sub
        End If

        ' get_ftp_file returns an empty string both when nothing matches and when listing or
        ' parsing fails. Either way the restore stops here without a message.
        Dim ftp_file As String = get_ftp_file(ftp_path & "/" & connect_database.txt_online_id.Text & "/" & txt_year.Text & "/")
        If ftp_file = "" Then
            Exit Sub
        End If
        ' The label shown to the user starts at the first "~". For "EMP~Firm_12-05-2023_10-30-15
        ' AM.zip", x is 3, Mid from position 4 gives "~Firm_12-05-2023_10-30-15 AM.zip". The
        ' replacements then produce " Firm 12-05-2023 10-30-15 AM".
        Dim x As Integer = ftp_file.IndexOf("~")
        Dim l_name As String = Mid(ftp_file, x + 1).Replace("~", " ").Replace("_", " ").Replace("  ", " At ").Replace(".zip", "")

        ' Nothing is downloaded unless check_in_db finds a file name different from the one
        ' recorded and the user answers Yes.
        If Not check_in_db(l_name, ftp_file, show_msg) Then
            Exit Sub
        End If
        Dim pb31 As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        pb31.UpdateProgress(Math.Round(CType(25, Decimal)), "Receiving Data is " & CStr(Math.Round(CType(25, Decimal))) & "% complete...")
        ' The zip gets a timestamped name in the user's Temp folder, so earlier downloads are not
        ' overwritten.
        Dim zip_file As String = Environment.GetEnvironmentVariable("Temp") & "\" & Format(Now(), "dd-MM-yyyy_hh-mm-ss tt") & ".zip"
        ' The download uses ftp_path_main as its base, while the folder check and the listing
        ' above use ftp_path.
        download_data(ftp_path_main & "/" & connect_database.txt_online_id.Text & "/" & txt_year.Text & "/" & ftp_file, zip_file)


        pb31.UpdateProgress(Math.Round(CType(50, Decimal)), "Receiving Data is " & CStr(Math.Round(CType(50, Decimal))) & "% complete...")


        Dim fname As String = Environment.GetEnvironmentVariable("Temp")
        ' The extraction folder uses the same timestamp without AM/PM. It is expected to hold only
        ' this archive's contents, because get_file_name takes whatever file it finds there.
        fname = fname & "\" & Format(Now(), "dd-MM-yyyy_hh-mm-ss")
        extract_zip(zip_file, fname)

        pb31.UpdateProgress(Math.Round(CType(75, Decimal)), "Receiving Data is " & CStr(Math.Round(CType(75, Decimal))) & "% complete...")

        ' The dump to import is taken as the extracted folder's top-level file; files in
        ' subfolders are not considered.
        Dim bak_file_name As String = get_file_name(fname)

        ' BAKCONNSTRING is rebuilt from the connection form's current values so that the import
        ' lands in CURRENT_DATABASE on that server.
        BAKCONNSTRING = "server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=" & CURRENT_DATABASE

        Dim constring As String = BAKCONNSTRING
        Dim bak_file As String = bak_file_name
        Dim mb As New MySqlBackup(constring)
        mb.ImportInfo.FileName = bak_file
        ' MySqlBackup replays the SQL script from the extracted file against the database in
        ' constring.
        mb.Import()

        pb31.UpdateProgress(Math.Round(CType(100, Decimal)), "Receiving Data is " & CStr(Math.Round(CType(100, Decimal))) & "% complete...")

        ' The file name is recorded only after the import returns. If the import throws, the next
        ' check still sees this backup as new.
        bak_in_db(ftp_file)

        pb31.Close()
        MsgBox("Data Received Successfully", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Returns True only when the newest server file differs from the name stored in backup_info
    ''' and the user agrees. lic is used only as text in the prompt.
    ''' </summary>
    Function check_in_db(ByVal lic As String, ByVal new_bak As String, ByVal show_msg As Boolean) As Boolean
        connection()
        Dim localcmd As New MySqlCommand
        Try
            ' This query is a probe: any failure is read as "backup_info does not exist" and the
            ' table is created in the catch.
            localcmd = New MySqlCommand("select * from backup_info", conn)
            localcmd.ExecuteNonQuery()
        Catch ex As Exception
            localcmd = New MySqlCommand("create table backup_info (file_name varchar(300))", conn)
            localcmd.ExecuteNonQuery()
        End Try
        Dim bak_file As String = ""
        localcmd = New MySqlCommand("Select * from backup_info", conn)
        Dim read As MySqlDataReader = localcmd.ExecuteReader
        ' Only the first row is read. bak_in_db keeps the table at a single row, so that row is
        ' the last restored file. With an empty table, bak_file stays "" and any server file
        ' counts as new.
        If read.Read Then
            bak_file = read(0).ToString
        End If
        read.Close()
        If bak_file <> new_bak Then
            Dim result As MsgBoxResult = MsgBox("New Backup File Available From " & lic & vbNewLine & " Do You Want To Restore It", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
            If result = MsgBoxResult.No Then
                Return False
            Else
                Return True
            End If
        Else
            If show_msg = True Then
                MsgBox("Database Upto Date", MsgBoxStyle.Information)
            End If

            ' An unchanged file name returns False, so the caller skips the download entirely.
            Return False
        End If

    End Function
    ''' <summary>
    ''' Persists the restored file name for check_in_db. It also stamps firm_detail.sc_name with
    ''' CURRENT_DATABASE for every firm_detail row, since the update has no WHERE clause.
    ''' </summary>
    Sub bak_in_db(ByVal file_name As String)
        connection()
        Dim localcmd As New MySqlCommand
        Try
            ' Same existence probe as in check_in_db, so this works even if the table was never
            ' created.
            localcmd = New MySqlCommand("select * from backup_info", conn)
            localcmd.ExecuteNonQuery()
        Catch ex As Exception
            localcmd = New MySqlCommand("create table backup_info (file_name varchar(300))", conn)
            localcmd.ExecuteNonQuery()
        End Try
        ' Clearing before the insert keeps backup_info at exactly one row, which check_in_db
        ' relies on when it reads only the first row.
        localcmd = New MySqlCommand("delete from backup_info", conn)
        localcmd.ExecuteNonQuery()
        localcmd = New MySqlCommand("insert into backup_info(file_name) values(@file_name)", conn)
        localcmd.Parameters.AddWithValue("@file_name", file_name)
        localcmd.ExecuteNonQuery()
        localcmd = New MySqlCommand("update firm_detail set sc_name=@sc_name", conn)
        localcmd.Parameters.AddWithValue("@sc_name", CURRENT_DATABASE)
        localcmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Each top-level file overwrites found_file, so the result is the last file GetFiles
    ''' enumerates. An empty folder yields "". A missing folder makes DirectoryInfo.GetFiles throw.
    ''' </summary>
    Function get_file_name(ByVal path As String) As String
        Dim di As New IO.DirectoryInfo(path)
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        Dim found_file As String = ""
        For Each fi In aryFi
            found_file = fi.FullName
        Next
        Return found_file
    End Function
    Sub extract_zip(ByVal zip_file_name As String, ByVal path As String)
        ' Resolving to a full path and forcing a trailing separator makes the prefix test exact.
        ' Without the separator, a target in a sibling folder such as "C:\Temp\x2" would pass a
        ' check against "C:\Temp\x".
        Dim base_path As String = IO.Path.GetFullPath(path)
        If Not base_path.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
            base_path &= IO.Path.DirectorySeparatorChar
        End If
        Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(zip_file_name)
            ' Every entry is validated before anything is written, so one entry resolving outside
            ' the folder (for example through "..\") aborts the whole extraction with nothing
            ' extracted.
            For Each entry As Ionic.Zip.ZipEntry In zip
                Dim target As String = IO.Path.GetFullPath(IO.Path.Combine(base_path, entry.FileName))
                ' The comparison ignores case, since Windows paths differing only in case refer to
                ' the same location.
                If Not target.StartsWith(base_path, StringComparison.OrdinalIgnoreCase) Then
                    Throw New IO.IOException("Zip entry lies outside the extraction folder: " & entry.FileName)
                End If
            Next
            zip.ExtractAll(path)
        End Using
    End Sub
    Sub download_data(ByVal from_ftp_path As String, ByVal to_loc_path As String)
        Dim url As String = from_ftp_path
        Dim pass As String = Application.StartupPath
        ' The Visual Basic network helper performs the transfer with the shared FTP credentials
        ' and writes the whole file to to_loc_path.
        My.Computer.Network.DownloadFile(url, to_loc_path, ftp_username, ftp_password)
    End Sub
    ''' <summary>
    ''' Lists the names in the year folder, keeps those containing the employer text, and returns
    ''' the name with the latest date and time parsed from it. On any exception it returns "".
    ''' </summary>
    Function get_ftp_file(ByVal path As String) As String
        Try
            Dim request As FtpWebRequest = FtpWebRequest.Create(path)
            ' ListDirectory returns bare names one per line, which is what the positional parsing
            ' below expects.
            request.Method = WebRequestMethods.Ftp.ListDirectory
            request.Credentials = New NetworkCredential(ftp_username, ftp_password)
            request.Method = WebRequestMethods.Ftp.ListDirectory ' Command to list the file

            Using response As FtpWebResponse = DirectCast(request.GetResponse, FtpWebResponse)
            Using reader As New StreamReader(response.GetResponseStream)

            Dim strLine As String = reader.ReadLine

            Dim dt_file As New DataTable
            dt_file.Columns.Add("full_name", Type.GetType("System.String"))
            dt_file.Columns.Add("comp", Type.GetType("System.String"))
            dt_file.Columns.Add("date_time", Type.GetType("System.DateTime"))
            dt_file.Columns.Add("date", Type.GetType("System.String"))
            dt_file.Columns.Add("time", Type.GetType("System.String"))

            ' Reading stops at the end of the listing or at the first empty line, whichever comes
            ' first.
            Do Until String.IsNullOrEmpty(strLine)

                Dim str1 As String = strLine
                If str1 = "" Then

                    Exit Do
                End If

                Dim X As String = str1
                ' Only names containing txt_employer.Text are considered. With an empty employer
                ' text, every name matches.
                If X.IndexOf(txt_employer.Text) <> -1 Then
                    Dim x1 As Integer = str1.IndexOf("_")
                    Dim x2 As Integer = str1.LastIndexOf("_")
                    Dim comp As String
                    Dim _date As String
                    Dim _time As String
                    comp = Mid(str1, 1, x1)
                    ' Mid is 1-based, so x1 + 2 is the character after the first "_". For
                    ' "EMP~Firm_12-05-2023_10-30-15 AM.zip", x1 is 8, giving "12-05-2023", and x2
                    ' is 19, giving "10-30-15 AM". comp becomes "EMP~Firm".
                    _date = Mid(str1, x1 + 2, 10)
                    _time = Mid(str1, x2 + 2, 11)
                    _date = _date.Replace("-", "/")
                    _time = _time.Replace("-", ":")
                    ' The date_time column is typed DateTime, so "12/05/2023 10:30:15 AM" is
                    ' converted when the row is added. Text that cannot be converted throws, and
                    ' the catch returns "".
                    dt_file.Rows.Add(X, comp, _date & " " & _time, _date, _time)
                End If
                strLine = reader.ReadLine()
            Loop

            reader.Close()
            response.Close()

            ' With no matching rows, Compute yields DBNull and the conversion to Date throws,
            ' which also ends in the catch returning "".
            Dim max_date_time As Date = dt_file.Compute("max(date_time)", "")
            Dim r_files() As DataRow = dt_file.Select("date_time = '" & max_date_time & "'")

            If r_files.Count > 0 Then
                ' If several names share the maximum timestamp, the first row added wins.
                Return r_files(0)("full_name")
            Else
                Return ""
            End If
            End Using
            End Using

        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' The MDI menu handlers below open shared default form instances as children of this window.
    ''' </summary>
    Private Sub AllowanceDeductionMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AllowanceDeductionMasterToolStripMenuItem.Click
        allowance_master.MdiParent = Me
        allowance_master.Show()
    End Sub

    Private Sub LoanMasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoanMasterToolStripMenuItem.Click
        loan_master.MdiParent = Me
        loan_master.Show()
    End Sub

    Private Sub AssignLoanToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AssignLoanToolStripMenuItem.Click
        loan_assign.MdiParent = Me
        loan_assign.Show()
    End Sub
    Private Sub ImportEmployeeMasterToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ImportSalaryFromExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportSalaryFromExcelToolStripMenuItem.Click
        Import_From_Excel.MdiParent = Me
        Import_From_Excel.Show()
    End Sub

    Private Sub DueIncrementReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DueIncrementReportToolStripMenuItem.Click
        ' close_from runs before REPORTVAR is set and the shared Employee_Report form is reopened.
        ' The report form reads REPORTVAR to decide which report it builds.
        close_from()
        REPORTVAR = "Due_Incre"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Due Increment Report"
        Employee_Report.lbl_head.Text = "Due Increment Report"
        Employee_Report.Show()
    End Sub

    Private Sub IncentiveReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IncentiveReportToolStripMenuItem.Click
        close_from()
        REPORTVAR = "Inc_Report"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Incentive Report"
        Employee_Report.lbl_head.Text = "Incentive Report"
        Employee_Report.Show()
    End Sub


    Private Sub Form10CToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Form10CToolStripMenuItem.Click
        REPORTVAR = "Form10C"
        ' ShowDialog throws on a form that is already visible, so an open all_employee is closed
        ' before being shown modally.
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub Form13RevisedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Form13RevisedToolStripMenuItem.Click
        REPORTVAR = "Form13R"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub PerformaOfCoverageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PerformaOfCoverageToolStripMenuItem.Click
        close_from()
        REPORTVAR = "Coverage"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Coverage"
        Employee_Report.lbl_head.Text = "Coverage"
        Employee_Report.Show()
    End Sub

    Private Sub ComputationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ComputationToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        close_from()
        ' selectemployee is shown modally, so REPORTVAR stays "Form_2A" until the dialog closes.
        REPORTVAR = "Form_2A"
        selectemployee.Text = "Form_2A"
        selectemployee.ShowDialog()
    End Sub

    Private Sub Form13ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Form13ToolStripMenuItem.Click
        ' Unlike ToolStripMenuItem1_Click, these form handlers do not call close_from or set the
        ' dialog's title. They only pick the report key.
        REPORTVAR = "form_13"
        selectemployee.ShowDialog()
    End Sub

    Private Sub Form19ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Form19ToolStripMenuItem.Click
        REPORTVAR = "form_19"
        selectemployee.ShowDialog()
    End Sub

    Private Sub Form20ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Form20ToolStripMenuItem1.Click
        REPORTVAR = "Form_20"
        selectemployee.ShowDialog()

    End Sub

    Private Sub Form10CRevisedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Form10CRevisedToolStripMenuItem.Click
        REPORTVAR = "Form_10C_rev"
        selectemployee.ShowDialog()

    End Sub

    Private Sub Form10DToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Form10DToolStripMenuItem.Click
        REPORTVAR = "Form_10D"
        selectemployee.ShowDialog()
    End Sub

    Private Sub Form20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The demo build blocks KYC generation here; uan_kyc_text repeats the same check itself.
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
        Else
            Call uan_kyc_text()
        End If
    End Sub
    ''' <summary>
    ''' Writes one KYC line per active EPF member into FILE_NAME. It then copies ESI.txt from the
    ''' startup folder to a timestamped file under the year's KYC folder and records that path.
    ''' </summary>
    Public Sub uan_kyc_text()

        ' A failed database connection closes this parent form rather than just abandoning the
        ' export.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        system_set()

        ds = New DataSet
        ds.Clear()
        Dim CMDTEXT As String
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)

        Else

            ' FILE_NAME must already exist. The StreamWriter then replaces its contents instead of
            ' appending.
            If (System.IO.File.Exists(FILE_NAME)) Then
            Else
                MsgBox("File Does Not Exist")
                Exit Sub
            End If
            Using SW As New IO.StreamWriter(FILE_NAME)
            ' The query blanks 'SA' values and the 01/01/1900 expiry date, and maps the handicap
            ' and international flags to Y/N, with anything other than "No"/"no" becoming "Y". It
            ' keeps only EPF members whose leave_date is still the 1900-01-01 value.
            cmd = New MySqlCommand("SELECT  e.acc_no,e.uan,if((e.phy_handicap_status='No'or e.phy_handicap_status='no'),'N','Y')as phy_handicap_status, if((e.documenttype='SA'),'',e.documenttype)as documenttype,e.documentnumber,e.bank_ifs_code,e.name, if(date_format(e.expirydate,'%d/%m/%Y')='01/01/1900','', date_format(e.expirydate,'%d/%m/%Y'))as expirydate,if((e.Edu_qual='SA'),'', e.Edu_qual)as Edu_qual,if((e.physicallyhandicap='SA'),'', e.physicallyhandicap)as physicallyhandicap,if((e.internationalworker='No'or e.internationalworker='no'),'N','Y')as internationalworker,e.sex,e.status, e.epf,e.epf_status,e.leave_date,f.epf as employerepf FROM employee_detail e left join firm_detail f on f.c_id=f.c_id where e.epf_status='Yes' and e.leave_date='1900-01-01 00:00:00' order by e.emp_id", conn)
            adp.SelectCommand = cmd
            adp.Fill(ds, "epf")

            Dim ua, e, f, i, o, p, s, v, h, g, test, r1, y, u, n, emp_epf As String

            For a = 0 To ds.Tables("epf").Rows.Count - 1
                test = ds.Tables("epf").Rows(a)("uan").ToString
                o = ds.Tables("epf").Rows(a)("documenttype").ToString
                i = ds.Tables("epf").Rows(a)("documentnumber").ToString
                e = ds.Tables("epf").Rows(a)("acc_no").ToString
                f = ds.Tables("epf").Rows(a)("bank_ifs_code").ToString
                g = ds.Tables("epf").Rows(a)("name").ToString
                v = Trim(ds.Tables("epf").Rows(a)("expirydate").ToString)
                p = ds.Tables("epf").Rows(a)("Edu_qual").ToString
                r1 = ds.Tables("epf").Rows(a)("physicallyhandicap").ToString
                y = ds.Tables("epf").Rows(a)("internationalworker").ToString

                s = ds.Tables("epf").Rows(a)("sex").ToString
                u = ds.Tables("epf").Rows(a)("status").ToString
                ' Only the exact values "Male" and "Female" map to M and F; any other value leaves
                ' the field empty.
                If s = "Male" Then
                    h = "M"
                ElseIf s = "Female" Then
                    h = "F"
                Else
                    h = ""
                End If

                ' Both "Widowers" and "Widow" map to W. The comparison is exact, so the spelling
                ' "Remaried" must match the stored value for R to be written.
                If u = "Widowers" Then
                    ua = "W"
                ElseIf u = "Married" Then
                    ua = "M"
                ElseIf u = "Remaried" Then
                    ua = "R"
                ElseIf u = "Unmarried" Then
                    ua = "U"
                ElseIf u = "Widow" Then
                    ua = "W"
                ElseIf u = "Divorcee" Then
                    ua = "D"
                Else
                    ua = ""
                End If



                emp_epf = ds.Tables("epf").Rows(a)("employerepf").ToString

                n = ds.Tables("epf").Rows(a)("phy_handicap_status").ToString

                ' A document record is written only when both type and number are present. Its
                ' fourth field is left empty, producing "#~##~#" between the number and the name.
                If o <> "" And i <> "" Then
                    SW.Write(test & "#~#" & o & "#~#" & i & "#~##~#" & g & "#~#" & v & "#~#" & p & "#~#" & n & "#~#" & r1 & "#~#" & h & "#~#" & y & "#~#" & ua & "#~#" & emp_epf & r)
                End If

                ' A bank record uses the fixed type "B" with account number and IFSC. An employee
                ' with both documents and bank details gets two records before the line break.
                If e <> "" And f <> "" Then
                    SW.Write(test & "#~#B#~#" & e & "#~#" & f & "#~#" & g & "#~#" & v & "#~#" & p & "#~#" & n & "#~#" & r1 & "#~#" & h & "#~#" & y & "#~#" & ua & "#~#" & emp_epf & r)
                End If
                ' A line break is written after every employee except the last, so the file does
                ' not end with an empty line.
                If a <= ds.Tables("epf").Rows.Count - 2 Then
                    SW.WriteLine("")
                End If
            Next
            SW.Dispose()
            End Using
            ' The year folder and its "kyc" subfolder are created on demand. CreateDirectory on
            ' the deeper path alone would also create the parent.
            If Not System.IO.Directory.Exists(Application.StartupPath & " \ KYC-" & Trim(txt_year.Text)) Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & " \ KYC-" & Trim(txt_year.Text))
            End If
            If Not System.IO.Directory.Exists(Application.StartupPath & " \ KYC-" & Trim(txt_year.Text) & "\kyc") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & " \ KYC-" & Trim(txt_year.Text) & "\kyc")
            End If
            Dim oldLoc As String = Application.StartupPath & "\ESI.txt"
            ' "/" in the employer text is replaced with "_", because "/" cannot appear in a
            ' Windows file name. The timestamp uses 24-hour time, for example
            ' "…_12-05-2023_14-30-15.txt".
            Dim newLoc As String = Application.StartupPath & " \ KYC-" & Trim(txt_year.Text) & "\kyc\" & txt_employer.Text.Replace("/", "_") & "_" & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".txt"
            ' The source of the copy is ESI.txt in the startup folder. File.Copy throws if a file
            ' with the new name already exists.
            IO.File.Copy(oldLoc, newLoc)
            ' SYS_TEXT_FILE_PATH keeps the copy's location for use elsewhere in the program.
            SYS_TEXT_FILE_PATH = newLoc
            MsgBox("File has been Saved in " & newLoc, MsgBoxStyle.Information)

        End If
    End Sub
    Private Sub GenKYCTextFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GenKYCTextFileToolStripMenuItem.Click
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
        Else
            ' "Upload_kyc" tells the shared all_employee form which action to run.
            REPORTVAR = "Upload_kyc"
            all_employee.MdiParent = Me
            all_employee.Show()
        End If
    End Sub
    Private Sub ImportUANNoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportUANNoToolStripMenuItem.Click
        Call import_uanno()
    End Sub
    ''' <summary>
    ''' Reads a comma-separated text file and, for each usable line, updates the employee whose epf
    ''' matches with the UAN and name from that line.
    ''' </summary>
    Public Sub import_uanno()
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        ds = New DataSet
        ds.Clear()
        Dim txt_file_name As String = ""
        Dim open As New OpenFileDialog
        open.Title = "Open Database Backup"
        open.Filter = "Text File| *.txt"
        open.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ' Cancelling the dialog leaves FileName empty, which fails the File.Exists check below.
        open.ShowDialog()
        txt_file_name = open.FileName
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
        Else


            If (System.IO.File.Exists(txt_file_name)) Then
            Else
                MsgBox("File Does Not Exist")
                Exit Sub
            End If
            Dim s As String = ""
            If System.IO.File.Exists(txt_file_name) = True Then
                Using objReader As New System.IO.StreamReader(txt_file_name)
                Dim sLine As String = ""
                Dim delim As String = ","
                Do While objReader.Peek() <> -1
                    ' sLine is reset after every processed or skipped line, so it always holds
                    ' just the current line plus the appended CRLF. A line's last field therefore
                    ' ends with CRLF.
                    sLine += objReader.ReadLine() & vbCrLf

                    ' split sline
                    Dim spl() As String = sLine.Split(delim)
                    ' Lines with fewer than four fields, or with a second field shorter than 15
                    ' characters, are skipped. The length check also keeps Substring(15) below in
                    ' range.
                    If spl.Length < 4 OrElse spl(1).Length < 15 Then
                        sLine = ""
                        Continue Do
                    End If
                    Dim uan As String = spl(0)
                    Dim name As String = spl(2)
                    Dim f_name As String = spl(3)
                    Dim epf_no As String = spl(1)
                    ' Characters from index 15 onward are read with Val, which drops leading zeros
                    ' and stops at the first non-numeric character. For "ABCDE1234567000042",
                    ' Substring(15) is "042" and new_epf becomes "42"; with no leading digits the
                    ' result is "0".
                    Dim new_epf As String = Val(epf_no.Substring(15))

                    ' Rows whose epf does not equal new_epf are untouched, and a line matching no
                    ' employee changes nothing without any warning.
                    cmd = New MySqlCommand("update employee_detail set uan=@uan,name=@name where epf=@epf", conn)
                    cmd.Parameters.AddWithValue("epf", new_epf)
                    cmd.Parameters.AddWithValue("f_name", f_name)
                    cmd.Parameters.AddWithValue("name", name)
                    cmd.Parameters.AddWithValue("uan", uan)
                    cmd.ExecuteNonQuery()

                    sLine = ""
                    cmd = New MySqlCommand("select uan from employee_detail  where epf=@epf", conn)
                    cmd.Parameters.AddWithValue("epf", new_epf)
                    ds = New DataSet
                    ds.Clear()
                    adp.SelectCommand = cmd
                    adp.Fill(ds)
                Loop
                End Using
                MsgBox("Upload Sucessfully", MsgBoxStyle.Information)
            Else
                MsgBox("File Does Not Exist")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens uanno_login as an MDI child of this window.
    ''' </summary>
    Private Sub EmplyeeLoginToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EmplyeeLoginToolStripMenuItem.Click
        uanno_login.MdiParent = Me
        uanno_login.Show()
    End Sub
End Class
