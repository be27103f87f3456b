' Main MDI window logic that routes menu and status-bar clicks to child forms and uploads a
' database backup to an FTP server. Most handlers set a shared mode variable such as REPORTVAR,
' STATUSVAR, BAKVAR, RESTOREVAR or FORMVAR before showing a form, so the form reads that value to
' decide what to do. Report handlers first call close_from so that a shared report form is rebuilt
' before its caption and controls are set again. Backup_On_Server checks the key and the
' connection, then runs backup_All, create_zip, upload_data and bak_in_db in that order. These
' steps pass their results through the shared File, fol and BAKCONNSTRING values and the
' last_upload_ok flag.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Management
Imports System.Net
Imports Ionic.Zip
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private Sub RestoreToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s5.Click
        ' The restore form reads RESTOREVAR to decide its source, so the value must be set before
        ' Show.
        RESTOREVAR = "File"
        restore.MdiParent = Me
        restore.Show()
    End Sub

    Private Sub BackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s4.Click
        ' BAKVAR is set before the backup form opens, so the form starts in company mode.
        BAKVAR = "Company"
        backup.MdiParent = Me
        backup.Show()
    End Sub

    Private Sub UnlockApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s6.Click
        Unlock.MdiParent = Me
        Unlock.Show()
    End Sub

    Private Sub ChallanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r1.Click
        ' Closing the shared report forms first means the default Employer_Report instance is
        ' created again, so settings left by another report do not carry over.
        close_from()
        REPORTVAR = "Challan_ECR"
        Employer_Report.MdiParent = Me
        Employer_Report.Text = "Challan Report"
        Employer_Report.lbl_head.Text = "Challan Report"
        Employer_Report.Show()
    End Sub

    Private Sub EmployerDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m1.Click
        firm_detail.MdiParent = Me
        firm_detail.Show()
    End Sub

    Private Sub EmployeeDetailToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m2.Click
        ' The value is cleared because the status-bar handlers set STATUSVAR to "Employer" or
        ' "Employee", and the detail form must not see a stale value.
        STATUSVAR = ""
        employee_detail.MdiParent = Me
        employee_detail.Show()
    End Sub

    Private Sub GenTextReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f1.Click
        ' Demo builds are stopped here, before the text-file form is created.
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
        Else
            text_file.MdiParent = Me
            text_file.Show()

        End If
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s7.Click
        If check_internet_connection() = False Then
            MsgBox("Please Connect To Internet First", MsgBoxStyle.Critical)
        Else
            ' Starts the updater from the application folder with one comma-separated argument:
            ' the last update date from txt_update_date, the product name, and "Yes".
            System.Diagnostics.Process.Start(Path.Combine(Application.StartupPath, "StarUpdater.exe"), txt_update_date.Text + ",Star EPF Payroll,Yes")
        End If


    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ESIFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EPFFORMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Uses the same pattern as the other Employee_Report handlers: close, set REPORTVAR, then set
    ''' the caption and heading before showing the form.
    ''' </summary>
    Private Sub Form7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Form7ToolStripMenuItem.Click
        close_from()
        REPORTVAR = "ESI_Form_7"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "ESI Form-7 Report"
        Employee_Report.lbl_head.Text = "ESI Form-7 Report"
        Employee_Report.Show()
    End Sub

    Private Sub EPFRegistorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ep1.Click
        close_from()
        REPORTVAR = "EPF_Register"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "EPF Register"
        Employee_Report.lbl_head.Text = "EPF Register"
        ' The register shows the type selector and hides the month selector; close_from has just
        ' reset any earlier visibility changes.
        Employee_Report.cmb_type.Visible = True
        Employee_Report.lbl_type.Visible = True
        Employee_Report.cmb_month.Visible = False
        Employee_Report.lbl_mon.Visible = False
        Employee_Report.Show()
    End Sub

    Private Sub ToolStripStatusLabel1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        ' The status-bar label and the employer text box both open the employer picker in
        ' "Employer" mode.
        STATUSVAR = "Employer"
        select_employer.MdiParent = Me
        select_employer.Show()
    End Sub

    Private Sub txt_employer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_employer.Click
        STATUSVAR = "Employer"
        select_employer.MdiParent = Me
        select_employer.Show()
    End Sub

    ''' <summary>
    ''' An employee can be picked only after an employer: when txt_employer is blank, the click
    ''' opens the employer picker instead.
    ''' </summary>
    Private Sub Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Employee.Click
        If Trim(txt_employer.Text) = "" Then
            STATUSVAR = "Employer"
            select_employer.MdiParent = Me
            select_employer.Show()
        Else
            STATUSVAR = "Employee"
            select_employee.MdiParent = Me
            select_employee.Show()
        End If

    End Sub

    Private Sub txt_employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_employee.Click
        ' Same rule as Employee_Click: a blank employer field sends the user to the employer
        ' picker first.
        If Trim(txt_employer.Text) = "" Then
            STATUSVAR = "Employer"
            select_employer.MdiParent = Me
            select_employer.Show()
        Else
            STATUSVAR = "Employee"
            select_employee.MdiParent = Me
            select_employee.Show()
        End If
    End Sub

    Private Sub ESILoginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub StatusMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m3.Click
        status_master.MdiParent = Me
        status_master.Show()
    End Sub

    Private Sub DesignationMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m5.Click
        designation_master.MdiParent = Me
        designation_master.Show()
    End Sub

    Private Sub DepartmentMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m6.Click
        Department_master.MdiParent = Me
        Department_master.Show()
    End Sub

    Private Sub ImportFromExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BonusReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r3.Click
        close_from()
        REPORTVAR = "Bonus_Report_RPT"
        Employee_Report_bonus.MdiParent = Me
        Employee_Report_bonus.Text = "Bonus Report"
        Employee_Report_bonus.lbl_head.Text = "Bonus Report"
        Employee_Report_bonus.Show()
    End Sub

    Private Sub GratuityReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r4.Click
        ' close_from is not called here; all_employee is a modal dialog, not one of the report
        ' forms that close_from closes.
        REPORTVAR = "Gratuity_Report"
        ' ShowDialog throws if the form is already visible, so an open copy is closed before the
        ' modal one is shown.
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub GenMCTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s8.Click
        AboutBox1.MdiParent = Me
        AboutBox1.Show()
    End Sub

    Private Sub DeductionReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r6.Click
        close_from()
        REPORTVAR = "Deduc_Report"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Deduction Report"
        Employee_Report.lbl_head.Text = "Deduction Report"
        Employee_Report.Show()
    End Sub

    Private Sub UploadECRFileToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f2.Click
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
        Else
            FORMVAR = ""
            Upload_ecr.MdiParent = Me
            Upload_ecr.Show()

        End If
    End Sub

    Private Sub TDSReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r7.Click
        close_from()
        REPORTVAR = "TDS_Summ"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "TDS Summary Report"
        Employee_Report.lbl_head.Text = "TDS Summary Report"
        Employee_Report.lbl_type.Visible = True
        Employee_Report.cmb_type.Visible = True
        ' The list is cleared and then filled with the TDS grouping choices; "Month Wise" is
        ' selected by default.
        Employee_Report.cmb_type.Items.Clear()
        Employee_Report.cmb_type.Items.Add("Month Wise")
        Employee_Report.cmb_type.Items.Add("Employee Wise")
        Employee_Report.cmb_type.SelectedIndex = 0
        Employee_Report.cmb_month.Visible = False
        Employee_Report.lbl_mon.Visible = False
        Employee_Report.Show()
    End Sub

    Private Sub Form6AToolStripMenuItem_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ep4.Click
        close_from()
        REPORTVAR = "Form_6A"
        ' Same modal pattern as the gratuity report, but REPORTVAR is set to "Form_6A" so the
        ' dialog produces Form 6A.
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub

    Private Sub LoanSummaryReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r8.Click
        close_from()
        REPORTVAR = "Loan_Report"
        Employee_Report_loan.MdiParent = Me
        Employee_Report_loan.Text = "Loan Report"
        Employee_Report_loan.lbl_head.Text = "Loan Report"
        Employee_Report_loan.Show()
    End Sub

    Private Sub Form3AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ep2.Click
        close_from()
        REPORTVAR = "Form_3A"
        If all_employee.Visible Then all_employee.Close()
        all_employee.ShowDialog()
    End Sub
    Private Sub txt_year_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_year.Click

        ' REPORTVAR is set before the dialog opens, so the year picker can tell it was opened to
        ' change the year, not for a report.
        REPORTVAR = "Select_year"
        ' The start's year list may still be open as an MDI child: a fresh one is shown modally.
        select_year.Close()
        select_year.ShowDialog()


    End Sub
    Private Sub SystemSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s3.Click
        system_setup.MdiParent = Me
        system_setup.Show()
    End Sub

    Private Sub Form10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ep5.Click
        close_from()
        REPORTVAR = "Form_10"
        Employee_Report_from.MdiParent = Me
        Employee_Report_from.Text = "Form - 10 Report"
        Employee_Report_from.lbl_head.Text = "Form - 10 Report"
        ' Form 10 and Form 5 share one date-range form; only the labels change, here to
        ' date-of-leaving bounds.
        Employee_Report_from.lbl_from.Text = "From DOL"
        Employee_Report_from.lbl_to.Text = "To DOL"
        Employee_Report_from.Show()
    End Sub

    Private Sub Form5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ep3.Click

        close_from()
        REPORTVAR = "Form_5"
        Employee_Report_from.MdiParent = Me
        Employee_Report_from.Text = "Form - 5 Report"
        Employee_Report_from.lbl_head.Text = "Form - 5 Report"
        ' For Form 5 the same range form is relabelled with date-of-joining bounds.
        Employee_Report_from.lbl_from.Text = "From DOJ"
        Employee_Report_from.lbl_to.Text = "To DOJ"
        Employee_Report_from.Show()
    End Sub

    Private Sub ExpenseRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles e3.Click

        expense_register_new.MdiParent = Me
        expense_register_new.Show()

    End Sub

    Private Sub SalaryGenerationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles e1.Click
        Salary_generation.MdiParent = Me
        Salary_generation.Show()
    End Sub
    ''' <summary>
    ''' Closes every shared report form that the report handlers reconfigure, so the next access
    ''' builds a new default instance with designer defaults. A handler that adds a new shared
    ''' report form must also add it here, or its control changes will persist.
    ''' </summary>
    Public Sub close_from()
        Employee_Report.Close()
        Employer_Report.Close()
        Employee_Report_bonus.Close()
        Employee_Report_loan.Close()
        Employee_Report_left_join.Close()
        Employee_Report_from.Close()

    End Sub

    Private Sub PAYSLIPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r2.Click
        close_from()
        REPORTVAR = "Pay_Slip"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Pay Slip"
        Employee_Report.lbl_head.Text = "Pay Slip"
        ' The pay slip turns on extra controls (gross checkbox, additional line, without-detail
        ' option) that other reports leave hidden.
        Employee_Report.CheckBox1.Visible = True
        Employee_Report.CheckBox1.Text = "Show Gross"
        Employee_Report.lbl_add_line.Visible = True
        Employee_Report.txt_add_line.Visible = True
        Employee_Report.chk_without_detail.Visible = True
        Employee_Report.Show()
    End Sub

    Private Sub EmployeeListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rj1.Click
        close_from()
        REPORTVAR = "Emp_List"
        Employee_Report_left_join.MdiParent = Me
        Employee_Report_left_join.Text = "Employee List"
        Employee_Report_left_join.lbl_head.Text = "Employee List"
        Employee_Report_left_join.Show()
    End Sub

    Private Sub SeniorCitizenReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r10.Click
        close_from()
        REPORTVAR = "Senior_City"
        Employer_Report.MdiParent = Me
        Employer_Report.Text = "Senior Cityzen Report"
        Employer_Report.lbl_head.Text = "Senior Cityzen Report"
        Employer_Report.Show()
    End Sub

    Private Sub TotalSummaryReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r11.Click
        close_from()
        REPORTVAR = "Total_Summ"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Total Summary Report"
        Employee_Report.lbl_head.Text = "Total Summary Report"
        Employee_Report.cmb_type.Visible = True
        Employee_Report.lbl_type.Visible = True
        Employee_Report.cmb_status.Visible = True
        Employee_Report.lbl_status.Visible = True
        ' The type list is cleared before its two entries are added, so repeated clicks do not add
        ' duplicates. SelectedIndex 0 makes "Category Wise" the default.
        Employee_Report.cmb_type.Items.Clear()
        Employee_Report.cmb_type.Items.Add("Category Wise")
        Employee_Report.cmb_type.Items.Add("Department Wise")
        Employee_Report.cmb_type.SelectedIndex = 0
        Employee_Report.Show()
    End Sub

    Private Sub LeaveWithWagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r12.Click
    End Sub
    Private Sub ESISummaryReportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESISummaryReportToolStripMenuItem1.Click
        close_from()
        REPORTVAR = "ESI_Summary"
        Employer_Report.MdiParent = Me
        Employer_Report.Text = "ESI Summary Report"
        Employer_Report.lbl_head.Text = "ESI Summary Report"
        Employer_Report.Show()

    End Sub
    Private Sub ResetPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        admin_master.MdiParent = Me
        admin_master.Show()
    End Sub

    Private Sub NewWageSlipToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r5.Click

    End Sub


    Private Sub AtteToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r14.Click

    End Sub


    Private Sub CreateUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m8.Click

        create_user.MdiParent = Me
        create_user.Show()


    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub EmployeeWithNoPFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r17.Click

    End Sub

    Private Sub ESIChallanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESIChallanToolStripMenuItem1.Click
        close_from()
        REPORTVAR = "ESI_Challan"
        Employer_Report.MdiParent = Me
        Employer_Report.Text = "ESI Challan"
        Employer_Report.lbl_head.Text = "ESI Challan"
        Employer_Report.Show()
    End Sub

    Private Sub OvertimeReportyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r33.Click
        close_from()
        REPORTVAR = "Overtime_Report"
        Employee_Report.MdiParent = Me
        Employee_Report.Text = "Overtime Report"
        Employee_Report.lbl_head.Text = "Overtime Report"

        Employee_Report.Show()
    End Sub


    Private Sub DACalculationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles e4.Click

        da_calculation.MdiParent = Me
        da_calculation.Show()

    End Sub

    Private Sub OvertimeCalculationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles e5.Click

        overtime.MdiParent = Me
        overtime.Show()

    End Sub

    Private Sub OnlineTransferClaimToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f4.Click
        ' Unlike the other handlers, this one creates a new instance on each click, so several
        ' transfer windows can be open at once.
        Dim obj_upload_fund_transfer As New upload_fund_transfer
        obj_upload_fund_transfer.MdiParent = Me
        obj_upload_fund_transfer.Show()
    End Sub

    Private Sub RegisterDigitalSignatureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f5.Click
        Upload_digital_sign.MdiParent = Me
        Upload_digital_sign.Show()
    End Sub

    Private Sub UploadDataToServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s9.Click
        ' Runs the whole backup-and-upload sequence on the UI thread; the menu click returns only
        ' when it ends.
        Backup_On_Server()
    End Sub

    Private Sub ReceiveDataFromServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s10.Click
        ' The True argument is passed straight to Restore_From_Server.
        Restore_From_Server(True)
    End Sub
    ''' <summary>
    ''' Uploads a zipped dump of the current database to the FTP folder named by the online key,
    ''' under a subfolder for the selected year. Each early exit shows a message and stops before
    ''' any file is written.
    ''' </summary>
    Public Sub Backup_On_Server()

        ' An empty online key is rejected before any network call.
        If connect_database.txt_online_id.Text = "" Then
            MsgBox("Invalid Key", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If check_internet_connection() = False Then
            MsgBox("Connect To Internet First", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' dir_exist returns False both for a missing key folder and for other FTP errors, so both
        ' cases are reported as an invalid key.
        If dir_exist(ftp_path & "/" & connect_database.txt_online_id.Text & "/") = False Then
            MsgBox("Invalid Key", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The percentages are fixed milestones (25, 50, 75, 100) set between steps; they do not
        ' measure real progress.
        Dim obj_progress As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        obj_progress.UpdateProgress(Math.Round(25), "Uploading Data is " & Math.Round(25) & "% complete...")


        ' The dump connects with the server, user and password from connect_database, the shared
        ' MyPort and CURRENT_DATABASE. backup_All reads this value, so it must be set first.
        BAKCONNSTRING = "server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";database=" & CURRENT_DATABASE

        ' Sets the shared fol and File values that create_zip and the upload below depend on.
        backup_All(txt_employer.Text, txt_year.Text)

        obj_progress.UpdateProgress(Math.Round(50), "Uploading Data is " & Math.Round(50) & "% complete...")

        ' create_zip strips the extension from File, so from here on File & ".zip" names the
        ' archive.
        create_zip()

        obj_progress.UpdateProgress(Math.Round(75), "Uploading Data is " & Math.Round(75) & "% complete...")

        ' The remote path is ftp_path/key/year/; upload_data adds the local file name to it.
        upload_data(File & ".zip", ftp_path & "/" & connect_database.txt_online_id.Text & "/" & txt_year.Text & "/")
        ' A failed upload has already shown its error; the progress form is closed and bak_in_db
        ' is skipped, so no record is made.
        If Not last_upload_ok Then
            obj_progress.Close()
            Exit Sub
        End If


        obj_progress.UpdateProgress(Math.Round(100), "Uploading Data is " & Math.Round(100) & "% complete...")

        Dim x As Integer
        Dim t As String
        ' Gets the bare file name. Example: File "C:\T\a\b" has its last backslash at index 6; Mid
        ' is 1-based, so Mid(File, 8) returns "b".
        x = File.LastIndexOf("\")

        t = Mid(File, x + 2)

        ' Records the uploaded archive's file name, without folders, after the upload has
        ' succeeded.
        bak_in_db(t & ".zip")

        obj_progress.Close()

        MsgBox("Data Uploaded Successfully", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Tests whether an FTP directory exists by requesting a listing with the shared FTP
    ''' credentials. Any response means it exists; a 550 reply means it does not.
    ''' </summary>
    Public Function dir_exist(ByVal path_dir) As Boolean

        Dim request As System.Net.FtpWebRequest = System.Net.WebRequest.Create(path_dir)
        request.Credentials = New System.Net.NetworkCredential(ftp_username, ftp_password)

        request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory       ' PUT's THE FTP COMMAND "NLST" WHICH PUTS BACK A 550 IF NON EXISTANT
        Try
            Using resp As System.Net.FtpWebResponse = request.GetResponse()  ' TEST THE CONNECTION WAIT OR FALL TO "WebException"
                Return True
            End Using
        Catch ex As System.Net.WebException
            ' Other WebExceptions, or ones with no response, leave the Try without a Return, so
            ' the function ends with its default value, False. Exceptions that are not
            ' WebExceptions are not caught here.
            Dim response As System.Net.FtpWebResponse = ex.Response
            If response IsNot Nothing AndAlso response.StatusCode = System.Net.FtpStatusCode.ActionNotTakenFileUnavailable Then
                Return False
            End If
        End Try
    End Function
    ''' <summary>
    ''' Must run after backup_All, because it reads File and fol as backup_All left them.
    ''' </summary>
    Public Sub create_zip()

        ' Removes the text after the last dot. Example: "x\y.sql" has its last dot at index 3, and
        ' Mid(File, 1, 3) gives "x\y". File keeps this extensionless value for the caller.
        Dim startIndex As Integer = File.LastIndexOf(".")
        File = Mid(File, 1, startIndex)
        Using zip As ZipFile = New ZipFile()
            ' Adds the whole timestamped folder, which holds the .sql dump; the archive is written
            ' into that same folder.
            zip.AddDirectory(fol)
            zip.Save(File & ".zip")
        End Using

    End Sub
    ''' <summary>
    ''' Dumps the database named in BAKCONNSTRING to a .sql file in a new folder under
    ''' %Temp%\&lt;session&gt;\&lt;timestamp&gt;. It leaves the folder in fol and the full file path
    ''' in File.
    ''' </summary>
    Public Sub backup_All(ByVal cmp As String, ByVal sess As String)

        fol = Environment.GetEnvironmentVariable("Temp") & "\" & sess     'change this to where you want the file located.


        If Not System.IO.Directory.Exists(fol) Then
            System.IO.Directory.CreateDirectory(fol)
        End If

        ' The 12-hour time with an AM/PM marker makes the folder and file names unique per second,
        ' so separate backups do not overwrite each other.
        Dim filet As String = Format(Now, "_dd-MM-yyyy_hh-mm-ss tt")

        fol = fol & "\" & filet

        If Not System.IO.Directory.Exists(fol) Then
            System.IO.Directory.CreateDirectory(fol)
        End If



        ' The file name joins the company, Licensed_To and the timestamp with "~" as a separator,
        ' inside the timestamped folder.
        File = fol & "\" & cmp & "~" & Licensed_To & "~" & filet & ".sql"

        ' MySqlBackup writes the export straight to ExportInfo.FileName. Any export error is not
        ' caught here and reaches Backup_On_Server.
        Dim myBak As New MySqlBackup(BAKCONNSTRING)

        myBak.ExportInfo.FileName = File


        myBak.Export()

    End Sub
    ''' <summary>
    ''' Set by upload_data and read by Backup_On_Server right after each call; it is only valid
    ''' straight after an upload.
    ''' </summary>
    Private last_upload_ok As Boolean
    ''' <summary>
    ''' Uploads one local file over FTP to to_path plus the local file's own name, using the shared
    ''' FTP credentials.
    ''' </summary>
    Public Sub upload_data(ByVal from_path As String, ByVal to_path As String)
        Dim client As WebClient = New WebClient()

        Dim x As Integer = from_path.LastIndexOf("\")
        Dim t As String = Mid(from_path, x + 2)

        ' This local ftp_path hides the shared one of the same name, which holds only the server
        ' root.
        Dim ftp_path As String = to_path & t

        client.Credentials = New System.Net.NetworkCredential(ftp_username, ftp_password)
        ' Setting Proxy to Nothing sends the request directly, bypassing any system proxy.
        client.Proxy = Nothing
        ' A failure is only shown in a message box and not rethrown; the caller learns of it
        ' through last_upload_ok.
        last_upload_ok = False
        Try
            client.UploadFile(New Uri(ftp_path), from_path)
            last_upload_ok = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        ' The client is disposed whether or not the upload succeeded, because the Catch does not
        ' rethrow.
        client.Dispose()


    End Sub


End Class
