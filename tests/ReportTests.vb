Imports System.IO

' Reports: the menu item opens its selection form, selection_report.marge_all hands the data to its
' report, shown in show_report or exported to Temp. Salary of April 2024 for two employees is put
' in with SQL as Salary_generation writes it.
Public Class ReportTests
    ''' <summary>
    ''' The company that Company seeded is shared by every test in the class, so the seeding runs
    ''' only once while the application stays on it.
    ''' </summary>
    Private Shared db As String

    Private Shared Sub Company()
        ' Reused only while the application is still on that database; if another test has
        ' switched company, a fresh one is made and seeded.
        If db IsNot Nothing AndAlso Global.EPF.Module1.CURRENT_DATABASE = db Then Return
        Try
            db = EpfApp.NewCompany("Report Works")
        Catch ex As Exception
            ' Wraps the failure together with the messages the application showed, which would
            ' otherwise be lost.
            Throw New Exception(String.Join("|", Messages), ex)
        End Try
        ' Seed data: two employees with April 2024 salaries whose figures agree, 12000 − 1290 =
        ' 10710 and 17000 − 1928 = 15072, with ESI of 90 and 128 that also appear as Canteen
        ' deduction rows, and a 500 instalment on loan 1 for employee 101.
        For Each q In {
            "insert into allowance_master(id, name, type) values (1, 'HRA', 'Allowance'), (2, 'Canteen', 'Deduction')",
            "insert into loan_master(id, name) values (1, 'Advance')",
            "insert into loan_assign(lid, emp_id, amt, ins, bal, mon, amt_st) values (1, '101', 5000, 500, 4500, 4, 5000)",
            "insert into sal_gen_loan(emp_id, mon, lid, ins, loan_add, year1) values ('101', 4, 1, 500, 0, 2024)",
            "insert into employee_detail(emp_id, emp_code, emp_name, f_name, epf, esi, uan, email, doj) values " &
            "('101', '1', 'Asha Rao', 'Ravi Rao', 'PF101', 'ESI101', '100000000001', 'asha@epflocal.com', '2020-06-01'), " &
            "('102', '2', 'Binu Das', 'Hari Das', 'PF102', 'ESI102', '100000000002', 'binu@epflocal.com', '2021-07-01')",
            "insert into sal_gen(emp_id, mon, year1, date1, mon_days, basic, w_days, p_days, cal_basic, gross_sal, tot_ded, net_pay, epf_sal, esi_sal, esi) values " &
            "('101', 4, 2024, '2024-04-30', 30, 10000, 30, 30, 10000, 12000, 1290, 10710, 10000, 12000, 90), " &
            "('102', 4, 2024, '2024-04-30', 30, 15000, 30, 30, 15000, 17000, 1928, 15072, 15000, 17000, 128)",
            "insert into sal_gen_dtg(emp_id, mon, a_id, amt, status, year1) values " &
            "('101', 4, 1, 2000, 'Allowance', 2024), ('101', 4, 2, 90, 'Deduction', 2024), ('102', 4, 1, 2000, 'Allowance', 2024), ('102', 4, 2, 128, 'Deduction', 2024)"}
            ' Each statement goes through its own connection to the seeded database, named
            ' directly, independent of the application's connection.
            Using c As New MySqlConnection(ConnString & "database=" & db)
                c.Open()
                Call New MySqlCommand(q, c).ExecuteNonQuery()
            End Using
        Next
    End Sub

    ' Ticks both employees in an all_employee-style picker and presses OK.
    Private Shared Sub PickBoth(ByVal f As Form)
        ' Column 1 of the picker grid is the tick box; every row is ticked before Button1
        ' confirms.
        Dim grid = CType(f.Controls.Find("dtg_cash", True)(0), DataGridView)
        For Each r As DataGridViewRow In grid.Rows
            r.Cells(1).Value = 1
        Next
        CType(f.Controls.Find("Button1", True)(0), Button).PerformClick()
    End Sub

    ' What the viewer showed, once selection_report has been through PreviewAndExport.
    Private Shared shown As String

    ' When selection_report shows: presses Preview, reads the viewer, then exports to PDF and XLS and closes.
    Private Shared Sub PreviewAndExport(ByVal exported As List(Of String))
        ' Reset so that text left by an earlier test cannot satisfy this test's assertions.
        shown = ""
        ' Closing is registered inside WhenShown, so the preview and exports run while the
        ' selection form is on screen, before it closes.
        WhenShown(Forms.selection_report, Sub() Closing(Forms.selection_report, Sub()
                                              Dim sr = Forms.selection_report
                                              sr.btn_preview.PerformClick()
                                              ' The newest show_report is the one Preview just
                                              ' opened; the assertions read the text of the
                                              ' viewer's first child.
                                              Dim view As Form = Application.OpenForms.OfType(Of Global.EPF.show_report)().Last()
                                              shown = view.Controls.Find("CrystalReportViewer1", True)(0).Controls(0).Text
                                              view.Close()
                                              If exported IsNot Nothing Then
                                                  For Each b In {sr.btn_pdf, sr.btn_excel}
                                                      ' New files are found by comparing /tmp before and
                                                      ' after each click; PDF goes first, which is the
                                                      ' order the pay slip test expects.
                                                      Dim before = Directory.GetFiles("/tmp")
                                                      b.PerformClick()
                                                      exported.AddRange(Directory.GetFiles("/tmp").Except(before))
                                                  Next
                                              End If
                                          End Sub))
    End Sub

    ' Presses Show on the report's form (f): both employees are picked, the report is previewed
    ' (and exported when exported is given), then the form closes.
    Private Shared Sub ShowBoth(ByVal f As Form, Optional ByVal exported As List(Of String) = Nothing)
        ' The handlers are set up before Button3 because the picker and the selection form appear
        ' during that click.
        WhenOpen("all_employee", AddressOf PickBoth)
        PreviewAndExport(exported)
        CType(f.Controls.Find("Button3", True)(0), Button).PerformClick()
        Pump()
        f.Close()
    End Sub

    <Fact>
    Public Sub PaySlip_ShowsBothEmployeesAndExportsPdfAndXls()
        Company()
        Messages.Clear()
        Dim files As New List(Of String)
        Dim main = EpfApp.Main()
        main.r2.PerformClick()
        Forms.Employee_Report.cmb_month.SelectedIndex = 4
        ' The pay slip grid comes between the picker and the selection form; its Button3 moves on
        ' to the report.
        WhenOpen("grid_pay_slip_comb", Sub(f) CType(f, Global.EPF.grid_pay_slip_comb).Button3.PerformClick())
        ShowBoth(Forms.Employee_Report, files)
        ' Each export is then opened with the system's viewer, which Mono here refuses.
        Assert.Equal("Access denied|Access denied", String.Join("|", Messages))
        Assert.Contains("rpt_pay_slip_dynamic_new", shown)
        Assert.Contains("Asha Rao", shown)
        Assert.Contains("Binu Das", shown)
        Assert.Contains("April-2024", shown)
        ' One PDF and one XLS, and each must hold both names.
        Assert.Equal({".pdf", ".xls"}, files.Select(Function(p) Path.GetExtension(p)).ToArray())
        For Each p In files
            Dim text = File.ReadAllText(p)
            Assert.Contains("Asha Rao", text)
            Assert.Contains("Binu Das", text)
        Next
    End Sub

    <Fact>
    Public Sub PaySlipMail_ReachesTheMailServerWithEachEmployeesPaySlip()
        ' The edit does nothing, so both rows are sent as seeded.
        Dim mails = MailPaySlips("payroll@example.com", Sub(r) Return)
        Assert.Equal("", String.Join("|", Messages))
        Assert.Equal(2, mails.Count)
        Dim asha = mails.Single(Function(m) m.Contains("To: asha@epflocal.com"))
        Assert.Contains("Reply-To: payroll@example.com", asha)
        ' The slip is the base64 body that follows the PDF attachment header, up to the next blank
        ' line.
        Dim slip = Text.RegularExpressions.Regex.Match(asha, "attachment; filename=\S+\.pdf\r\n\r\n([\s\S]+?)\r\n\r\n").Groups(1).Value
        Dim pdf = Text.Encoding.UTF8.GetString(Convert.FromBase64String(slip))
        Assert.Contains("Asha Rao", pdf)
        ' Each mail carries only its own employee's slip.
        Assert.DoesNotContain("Binu Das", pdf)
        ' One log row for each mail sent from this address.
        Assert.Equal(2L, Scalar("select count(*) from email_log where from1 = 'payroll@example.com'"))
    End Sub

    <Fact>
    Public Sub PaySlipMail_ToAMalformedAddress_IsNotLoggedAsSent()
        Try
            ' Binu's address in the grid loses its @, so only Asha's mail goes out, one message is
            ' shown, and the log lists only 101.
            Dim mails = MailPaySlips("slips@example.com", Sub(r) If CStr(r.Cells(4).Value) = "binu@epflocal.com" Then r.Cells(4).Value = "binu.epflocal.com")
            Assert.Single(mails)
            Assert.Single(Messages)
            Assert.Equal("101", Scalar("select group_concat(emp_id) from email_log where from1 = 'slips@example.com'"))
        Finally
            ' Puts the stored address back in the shared company whether or not the assertions
            ' passed.
            Scalar("update employee_detail set email = 'binu@epflocal.com' where emp_id = '102'")
        End Try
    End Sub

    ' Mails both employees' April pay slips from the given address, after edit has seen each row of the mail grid.
    Private Function MailPaySlips(ByVal from As String, ByVal edit As Action(Of DataGridViewRow)) As List(Of String)
        Company()
        Messages.Clear()
        Dim before = Directory.GetFiles(MailFolder)
        EpfApp.Main().r2.PerformClick()
        Forms.Employee_Report.cmb_month.SelectedIndex = 4
        WhenOpen("all_employee", AddressOf PickBoth)
        ' Button2 on the pay slip grid leads to email_send instead of the report.
        WhenOpen("grid_pay_slip_comb", Sub(f) CType(f, Global.EPF.grid_pay_slip_comb).Button2.PerformClick())
        WhenOpen("email_send", Sub(f)
                                   Dim m = CType(f, Global.EPF.email_send)
                                   m.txt_from.Text = from
                                   m.txt_pass.Text = "secret"
                                   ' Every row is ticked before edit sees it, so edit can only
                                   ' change what is sent.
                                   For Each r As DataGridViewRow In m.dtg_cash.Rows
                                       r.Cells(1).Value = 1
                                       edit(r)
                                   Next
                                   CType(m.Controls.Find("btn_send", True)(0), Button).PerformClick()
                               End Sub)
        ' All handlers are registered before this click, since the forms open during it.
        Forms.Employee_Report.Button3.PerformClick()
        Pump()
        Forms.Employee_Report.Close()
        ' Returns the text of each file that appeared in the mail folder during this call, one
        ' file per mail received.
        Return Directory.GetFiles(MailFolder).Except(before).Select(Function(p) File.ReadAllText(p)).ToList()
    End Function

    ' Where the run's mail server (stubs/MailServer, started by tests/run.sh) keeps what it receives.
    Private Const MailFolder As String = "/tmp/epf-mail"

    <Fact>
    Public Sub Bonus_HandsTheRowsOfThePickedEmployeesAndItsRateToTheReport()
        Company()
        Messages.Clear()
        Dim main = EpfApp.Main()
        main.r3.PerformClick()
        Dim f = Forms.Employee_Report_bonus
        f.cmb_month_from.SelectedIndex = 4
        f.cmb_mon_to.SelectedIndex = 4
        ' The rate typed here is what the report shows as price.
        f.TextBox1.Text = "8.33"
        ShowBoth(f)
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_bonus", shown)
        Assert.Contains("price = 8.33", shown)
        Assert.Contains("h = Bonus Report As On From 01/04/2024 To 30/04/2024", shown)
        ' Both picked employees reach the report's table.
        Assert.Contains("challanECR: 2 row(s)", shown)
        Assert.Matches("102 +2 +Binu Das .* 15000", shown)
    End Sub

    <Fact>
    Public Sub EmployeeList_ListsAllEmployeesInTheLandscapeLayout()
        Company()
        Messages.Clear()
        Dim main = EpfApp.Main()
        main.rj1.PerformClick()
        PreviewAndExport(Nothing)
        Forms.Employee_Report_left_join.Button3.PerformClick()
        Pump()
        Forms.Employee_Report_left_join.Close()
        ' The only message expected is the question about landscape printing.
        Assert.Equal("Do You Want to Print Landscape", String.Join("|", Messages))
        Assert.Contains("rpt_emp_list_land", shown)
        Assert.Contains("Asha Rao", shown)
        Assert.Contains("Binu Das", shown)
    End Sub

    <Fact>
    Public Sub EsiSummary_SumsTheMonthOfBothEmployees()
        Company()
        Messages.Clear()
        Dim main = EpfApp.Main()
        main.ESISummaryReportToolStripMenuItem1.PerformClick()
        Forms.Employer_Report.cmb_month.SelectedIndex = 4
        PreviewAndExport(Nothing)
        Forms.Employer_Report.Button3.PerformClick()
        Pump()
        Forms.Employer_Report.Close()
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_challan_esi", shown)
        Assert.Contains("challanECR: 1 row(s)", shown)
        ' The sums of both employees: ESI 90 + 128 = 218 and gross 12000 + 17000 = 29000.
        Assert.Matches(" 218(\.00)? .* 29000(\.00)? ", shown)
        Assert.Contains("April", shown)
    End Sub

    <Fact>
    Public Sub Form2A_ShowsThePickedEmployee()
        Company()
        Messages.Clear()
        Dim main = EpfApp.Main()
        ' Set up before the menu click, because selectemployee and then the selection form appear
        ' during that click.
        PreviewAndExport(Nothing)
        WhenShown(Forms.selectemployee, Sub() Closing(Forms.selectemployee, Sub()
                                            Dim f = Forms.selectemployee
                                            ' Picking employee 102 alone means one row, Binu Das,
                                            ' reaches the report.
                                            f.ComboBox1.SelectedValue = "102"
                                            f.txt_empcode.Text = "2"
                                            f.txt_epfno.Text = "PF102"
                                            f.btn_next.PerformClick()
                                        End Sub))
        main.ToolStripMenuItem1.PerformClick()
        Pump()
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_2A", shown)
        Assert.Contains("std: 1 row(s)", shown)
        Assert.Contains("Binu Das", shown)
    End Sub

    <Fact>
    Public Sub DeductionReport_GoesThroughItsGridWithTheDeductionsOfBothEmployees()
        Company()
        Messages.Clear()
        EpfApp.Main().r6.PerformClick()
        Forms.Employee_Report.cmb_month.SelectedIndex = 4
        WhenOpen("grid_deduction", Sub(f) CType(f, Global.EPF.grid_deduction).Button3.PerformClick())
        ShowBoth(Forms.Employee_Report)
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_deduction_mac", shown)
        Assert.Contains("type = epf", shown)
        Assert.Matches("Asha Rao .*\b90(\.00)?\b", shown)
        Assert.Matches("Binu Das .*\b128(\.00)?\b", shown)
    End Sub

    <Fact>
    Public Sub Computation_ShowsTheReportOfAnEmployerWithoutALogo()
        Company()
        Messages.Clear()
        ' An employer saved without a logo (firm_detail.logo is NULL).
        Scalar("update firm_detail set logo = null")
        WhenOpen("all_employee", AddressOf PickBoth)
        WhenOpen("grid_computation", Sub(f) CType(f, Global.EPF.grid_computation).Button3.PerformClick())
        PreviewAndExport(Nothing)
        EpfApp.Main().ComputationReportToolStripMenuItem.PerformClick()
        Pump()
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_compu_new", shown)
        Assert.Contains("Binu Das", shown)
    End Sub

    <Fact>
    Public Sub GratuityReport_OpensOverAnEmployeeListAndAReportChoiceLeftOpen()
        Company()
        Messages.Clear()
        Dim main = EpfApp.Main()
        ' The list of employees without PAN stays open as a child, the ESI inspection choice on its own.
        main.WITHOUTPANToolStripMenuItem.PerformClick()
        main.ESIInspectionReportToolStripMenuItem.PerformClick()
        Dim modal = False
        WhenOpen("all_employee", Sub(f)
                                     ' Registered inside the picker handler, so only the selection
                                     ' form opened after the pick is checked for being modal.
                                     WhenOpen("selection_report", Sub(sr) modal = sr.Modal)
                                     PickBoth(f)
                                 End Sub)
        main.r4.PerformClick()
        Pump()
        Assert.Equal("", String.Join("|", Messages))
        Assert.True(modal)
    End Sub

    <Fact>
    Public Sub EstimatedComputation_ProjectsEachEmployeeOverHisOwnSalaryMonths()
        Company()
        Messages.Clear()
        ' Asha Rao has April and May, Binu Das April only.
        Scalar("insert into sal_gen(emp_id, mon, year1, gross_sal) values ('101', 5, 2024, 12000)")
        WhenOpen("all_employee", AddressOf PickBoth)
        ' The annual grid is named grid_computation as well.
        WhenOpen("grid_computation", Sub(f) CType(f, Global.EPF.grid_computation_annual).Button3.PerformClick())
        PreviewAndExport(Nothing)
        EpfApp.Main().EstimatedComputationReportToolStripMenuItem1.PerformClick()
        Pump()
        ' Removed before the assertions, so the shared company is back to April only even if they
        ' fail.
        Scalar("delete from sal_gen where mon = 5")
        Assert.Equal("", String.Join("|", Messages))
        ' The expected figures are twelve times each April gross: 12 × 12000 = 144000 and 12 ×
        ' 17000 = 204000.
        Assert.Matches("Income From Salary as per Form 16 +144000 +101 ", shown)
        Assert.Matches("Income From Salary as per Form 16 +204000 +102 ", shown)
    End Sub

    <Fact>
    Public Sub SalaryRegisterSingleSheet_ListsTheMonthWithAllowancesDeductionsAndATotalRow()
        Company()
        Messages.Clear()
        EpfApp.Main().SalaryRegisterSingleSheetToolStripMenuItem.PerformClick()
        Forms.Employee_Report.cmb_month.SelectedIndex = 4
        ShowBoth(Forms.Employee_Report)
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_salary_register_lanteria", shown)
        ' Two employees plus the total row.
        Assert.Contains("3 row(s)", shown)
        Assert.Matches("Asha Rao,Ravi Rao.* HRA .* Canteen ", shown)
        ' The total gross is 12000 + 17000 = 29000.
        Assert.Matches("Total .* 29000(\.00)? ", shown)
    End Sub

    <Fact>
    Public Sub LoanSummary_ShowsTheInstalmentsOfTheChosenLoan()
        Company()
        Messages.Clear()
        EpfApp.Main().r8.PerformClick()
        Dim f = Forms.Employee_Report_loan
        ' Loan 1 is the seeded Advance, on which Asha pays a 500 instalment in April.
        f.cmb_loan.SelectedValue = 1UI
        ShowBoth(f)
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_loan" & vbCrLf, shown)
        Assert.Contains("challanECR: 1 row(s)", shown)
        Assert.Matches("Advance +April +500(\.00)? .*Asha Rao", shown)
    End Sub

    <Fact>
    Public Sub Form5_ListsTheEmployeesWhoJoinedInTheDatesAndRefusesABadDate()
        Company()
        Messages.Clear()
        EpfApp.Main().ep3.PerformClick()
        Dim f = Forms.Employee_Report_from
        ' A date written in words must be refused with the From-date message before anything else
        ' opens.
        f.txt_from.Text = "1st July"
        f.txt_to.Text = "31/12/2021"
        f.Button3.PerformClick()
        Assert.Equal("Invalid From Date", LastMessage())
        Messages.Clear()
        f.txt_from.Text = "01/01/2021"
        ' The range 01/01/2021 to 31/12/2021 takes in Binu, who joined on 2021-07-01, and leaves
        ' out Asha, who joined on 2020-06-01.
        ShowBoth(f)
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_form5_new", shown)
        Assert.Contains("fm = From 5", shown)
        Assert.Contains("Binu Das", shown)
        Assert.DoesNotContain("Asha Rao", shown)
    End Sub

    <Fact>
    Public Sub UanDocumentDetail_ListsEachEmployeesUan()
        Company()
        Messages.Clear()
        ' Set up before the menu click, which brings up the selection form on its own.
        PreviewAndExport(Nothing)
        EpfApp.Main().UANDocumentDetailToolStripMenuItem.PerformClick()
        Pump()
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_uan_doc_detail", shown)
        ' Each line holds the code, name, father's name and UAN as seeded.
        Assert.Matches("1 +Asha Rao +Ravi Rao +100000000001", shown)
        Assert.Matches("2 +Binu Das +Hari Das +100000000002", shown)
    End Sub

End Class
