Imports Excel = Microsoft.Office.Interop.Excel

' The jobs that fill a workbook template through Excel (here its stand-in): each reads the written
' workbook back. April 2024 has salary for three employees, May none.
Public Class WorkbookTests
    ''' <summary>
    ''' Shared, so the seeded company carries over from one test instance to the next. The
    ''' constructor seeds only when the open database is not this one.
    ''' </summary>
    Private Shared db As String = ""
    ''' <summary>
    ''' Taken one second before the test starts, so a workbook written in the same second still
    ''' passes Written's time filter if its timestamp is rounded down.
    ''' </summary>
    Private ReadOnly started As DateTime = DateTime.Now.AddSeconds(-1)

    Public Sub New()
        EpfApp.Main()
        Messages.Clear()
        ' The empty-string check stops the first test from taking an empty current database as
        ' already seeded.
        If Global.EPF.Module1.CURRENT_DATABASE = db AndAlso db <> "" Then Return
        db = EpfApp.NewCompany("Workbook Traders")
        ' The designation, department and branch columns are all 1, the id of the single row
        ' inserted into each master just before.
        Dim emp As String = "insert into employee_detail (emp_id,emp_code,emp_name,f_name,sex,address,city,contact,email,dob,doj,designation,department,branch1,esi,epf,uan,pan,acc_no,bank,bank_ifs_code,documenttype,documentnumber,esi_status,professional_tax,epf_status) values "
        ' April's figures, traced for Asha: deductions 1800 + 113 + 200 = 2113 and net 15000 −
        ' 2113 = 12887. Gross totals 36000, ESI totals 271 and net totals 30809, the numbers the
        ' summaries below expect.
        Dim sal As String = "insert into sal_gen (emp_id,department,mon,year1,date1,mon_days,basic,p_days,gross_sal,esi_sal,esi,epf_sal,cal_basic,ot,ett,tss,tot_ded,net_pay) values "
        TestDb.Exec("use `" & db & "`;" &
            "update firm_detail set address='1 Mill Road',sign_name='R Shah',sign_mob='9800000000';" &
            "insert into designation_master (designation) values ('Helper');" &
            "insert into department_master (department) values ('Works');" &
            "insert into branch_master (name) values ('Main');" &
            "insert into allowance_master (name,type,link) values ('Professional Tax','Deduction','Professional Tax'),('LWF','Deduction','LWF');" &
            emp & "('1','101','Asha Rao','Mohan Rao','Female','2 Hill St','Pune','9000000001','asha@x.in','1990-05-01','2020-01-15',1,1,1,'1100000001','PF/1','100000000001','ABCDE1234A','501','State Bank','SBIN0000001','A','123412341231','Yes','Yes','Yes')," &
            "('2','102','Bala Das','Hari Das','Male','3 Hill St','Pune','9000000002','bala@x.in','1988-02-10','2021-06-01',1,1,1,'1100000002','PF/2','100000000002','ABCDE1234B','502','State Bank','SBIN0000001','A','123412341232','Yes','Yes','Yes')," &
            "('3','103','Chandra Pal','Ravi Pal','Male','4 Hill St','Pune','9000000003','cp@x.in','1995-09-20','2022-03-01',1,1,1,'1100000003','PF/3','100000000003','ABCDE1234C','503','State Bank','SBIN0000001','A','123412341233','Yes','Yes','Yes');" &
            sal & "('1',1,4,2024,'2024-04-30',30,15000,26,15000,15000,113,15000,15000,1800,1250,550,2113,12887)," &
            "('2',1,4,2024,'2024-04-30',30,12000,24,12000,12000,90,12000,12000,1440,1000,440,1730,10270)," &
            "('3',1,4,2024,'2024-04-30',30,9000,20,9000,9000,68,9000,9000,1080,750,330,1348,7652);" &
            "insert into sal_gen_dtg (emp_id,mon,a_id,amt,status,year1) select x.e,4,a.id,x.amt,'Deduction',2024 from (select '1' e,200 amt,'Professional Tax' l union all select '2',200,'Professional Tax' union all select '3',150,'Professional Tax' union all select '1',10,'LWF' union all select '2',10,'LWF' union all select '3',10,'LWF') x join allowance_master a on a.link=x.l;" &
            "insert into day_wise (emp_id,month,d1,d2,tot_t) values ('1',4,'P','P',26),('2',4,'P','A',24),('3',4,'A','P',20);")
    End Sub

    ' The newest workbook written into dir since the test began whose name starts with prefix.
    Private Function Written(ByVal dir As String, ByVal prefix As String) As String
        ' Only files written since the test began are kept, ordered oldest to newest, so the last
        ' is the newest and a workbook left by an earlier test is never read.
        Dim files = IO.Directory.GetFiles(dir, prefix & "*.xls").Where(Function(f) IO.File.GetLastWriteTime(f) >= started).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).ToArray()
        ' A failure also prints everything the program said, since a blocked or failed export
        ' usually shows up as a message box.
        Assert.True(files.Length > 0, "no workbook " & prefix & "* in " & dir & " " & String.Join("|", Messages))
        Return files.Last()
    End Function

    ' Opens the workbook again through the Excel stand-in; returns its first sheet's cells as text, row by row.
    Private Function Sheet(ByVal path As String, ByVal rows As Integer, ByVal cols As Integer) As String()()
        Dim app As New Excel.Application
        app.Workbooks.Open(path)
        ' Sheet cells are 1-based but the arrays are 0-based, so s(1) is the sheet's second row.
        ' Empty cells come back as "".
        Return Enumerable.Range(1, rows).Select(Function(r) Enumerable.Range(1, cols).Select(Function(c) CStr(If(app.Cells(r, c).Value, ""))).ToArray()).ToArray()
    End Function

    ' Ticks every employee of a picker, as its Select All link does.
    Private Sub TickAll(ByVal grid As DataGridView)
        For Each r As DataGridViewRow In grid.Rows
            ' -1 is the integer value of True, the value the picker's tick column holds when
            ' ticked.
            r.Cells(1).Value = -1
        Next
    End Sub

    Private Function Month(ByVal combo As ComboBox, ByVal index As Integer) As ComboBox
        ' Index 0 is the "--Select Any--" placeholder, so 4 picks April and 5 picks May, as the
        ' folder names asserted below show.
        combo.SelectedIndex = index
        Return combo
    End Function

    <Fact>
    Public Sub McTemplate_WritesTheMonthsEsiMembersUnderEesi_AndIsBlockedInDemo()
        Dim main = Forms.MDIParent1
        main.ToolStripMenuItem10.PerformClick()
        Assert.Equal("Please Purchase Full Version to Access This Feature", LastMessage())
        ' The form itself, as the menu opens it for a licensed user.
        Global.EPF.Module1.REPORTVAR = "Mc_Templates"
        Dim f = Forms.Employer_Report
        f.MdiParent = main
        f.Show()
        Month(f.cmb_month, 4)
        ' Chandra Pal leaves in June: April has no leave reason or date for him.
        Scalar("update employee_detail set leave_date = '2024-06-15', reason = 1 where emp_id = '3'")
        f.Button3.PerformClick()
        Scalar("update employee_detail set leave_date = '1900-01-01', reason = 0 where emp_id = '3'")
        ' The folder is named by financial year and then by month, so April 2024 falls under
        ' 2024-2025.
        Dim s = Sheet(Written(IO.Path.Combine(Application.StartupPath, "eESI-2024-2025", "April-2024"), "Workbook Traders_"), 5, 6)
        f.Close()
        Assert.Equal({"IP Number", "IP Name"}, s(0).Take(2))
        Assert.Equal({"1100000001", "Asha Rao", "26", "15000", "", ""}, s(1))
        Assert.Equal({"1100000003", "Chandra Pal", "20", "9000", "", ""}, s(3))
        ' The fifth row is empty, so exactly the three April members were written.
        Assert.Equal("", s(4)(0))
    End Sub

    <Fact>
    Public Sub EsiSummaryForAudit_WritesOneRowAMonthOnTheDesktop()
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        IO.Directory.CreateDirectory(desktop)
        ' This menu writes the workbook straight away, without a month choice or a dialog.
        Forms.MDIParent1.EsiSummaryForAuditToolStripMenuItem.PerformClick()
        Dim s = Sheet(Written(desktop, "Workbook Traders_Esi_ca_summary_"), 6, 6)
        Assert.Equal("Workbook Traders", s(0)(0))
        ' 36000 gross in April, three members, 271 employee's share, 3.25% employer's share 1170.
        Assert.Equal({"April-2024", "36000.00", "3", "271.00", "1170", "1441"}, s(4))
        ' The row after April is empty: May, with no salary, adds no row.
        Assert.Equal("", s(5)(0))
    End Sub

    <Fact>
    Public Sub ProfessionalTax_WritesEachTaxedEmployeeUnderPTax_AndAMonthWithoutSalaryLeavesTheHeadings()
        Dim main = Forms.MDIParent1
        main.EmployeeDetailReportToolStripMenuItem.PerformClick()
        Dim f = Forms.Employer_Report
        Month(f.cmb_month, 4)
        f.Button3.PerformClick()
        Dim s = Sheet(Written(IO.Path.Combine(Application.StartupPath, "PTax-2024-2025", "April-2024"), "Workbook Traders_"), 10, 15)
        Assert.Equal("Professional Tax Report of April-2024", s(3)(0))
        ' Rows seven to nine are sorted by employee code before comparing, so the test does not
        ' depend on the order the rows were written in.
        Dim rows = s.Skip(6).Take(3).OrderBy(Function(r) r(0)).ToArray()
        ' Dates are written day first, followed by days present (26), gross (15000) and the 200
        ' professional tax.
        Assert.Equal({"101", "Asha Rao", "Mohan Rao", "01/05/1990", "15/01/2020", "Helper", "Works", "ABCDE1234A", "123412341231", "9000000001", "asha@x.in", "2 Hill St", "26", "15000", "200"}, rows(0))
        Assert.Equal({"103", "Chandra Pal"}, rows(2).Take(2))
        Assert.Equal("150", rows(2)(14))
        Assert.Equal("", s(9)(0))
        Month(f.cmb_month, 0)
        f.Button3.PerformClick()
        Assert.Equal("Please select a month.", LastMessage())
        ' The placeholder month is refused before any folder is created for it.
        Assert.False(IO.Directory.Exists(IO.Path.Combine(Application.StartupPath, "PTax-2024-2025", "--Select Any--")))
        Month(f.cmb_month, 5)
        f.Button3.PerformClick()
        ' May has no salary, so only the headings are written and the title carries no month.
        s = Sheet(Written(IO.Path.Combine(Application.StartupPath, "PTax-2024-2025", "May-2024"), "Workbook Traders_"), 7, 2)
        f.Close()
        Assert.Equal("Professional Tax Report", s(3)(0))
        Assert.Equal("", s(6)(0))
    End Sub

    <Fact>
    Public Sub LabourWelfareFund_EachFormatListsTheEmployeesWithAnLwfDeduction()
        Dim main = Forms.MDIParent1
        Dim temp = Environment.GetEnvironmentVariable("Temp")
        ' Each format opens the report window as a modal dialog, so the month choice is queued
        ' with WhenOpen before the click. The file is deleted after reading, so a format that
        ' writes nothing fails instead of reading the previous format's workbook.
        Dim run = Function(item As ToolStripMenuItem) As String()()
                      Dim since = DateTime.Now
                      ' Found by name: an open report window is closed and a new one is the dialog.
                      WhenOpen("Employee_Report", Sub(r)
                                                      Month(CType(r, Global.EPF.Employee_Report).cmb_month, 4)
                                                      CType(r, Global.EPF.Employee_Report).Button3.PerformClick()
                                                  End Sub)
                      item.PerformClick()
                      Pump()
                      Dim file = Written(temp, "LABOUR_WELFARE_FUND _")
                      Dim cells = Sheet(file, 12, 16)
                      IO.File.Delete(file)
                      Return cells
                  End Function
        ' A report window open as a child (Salary Register) gives way to the dialog.
        main.SalaryRegistrerToolStripMenuItem.PerformClick()
        Dim s = run(main.LabourToolStripMenuItem)
        Assert.Equal({"Asha Rao", "123412341231", "Female"}, s(1).Take(3))
        Assert.Equal({"Helper", "9000000001", "1100000001", "PF/1", "501", "State Bank", "SBIN0000001"}, s(1).Skip(4).Take(7))
        Assert.Equal("Chandra Pal", s(3)(0))
        s = run(main.LabourWelfareFundNewToolStripMenuItem)
        ' The third row is Bala Das, with each column as this format writes it.
        Assert.Equal({"102", "Bala Das", "Hari Das", "Male", "A123412341232", "9000000002", "A502", "State Bank", "SBIN0000001", "1100000002", "100000000002", "10/02/1988", "01/06/2021", "", "Pune", "1"}, s(2))
        s = run(main.LWFWithCompanyDetailToolStripMenuItem)
        Assert.Equal({"Workbook Traders", "1 Mill Road", "R Shah"}, {s(0)(2), s(1)(2), s(2)(2)})
        ' Row seven holds the first employee; gross is written with two decimals.
        Assert.Equal({"1", "Asha Rao", "01/05/1990", "15/01/2020", "2 Hill St", "Mohan Rao", "9000000001", "Helper", "15000.00"}, s(6).Take(9))
        ' The third employee's serial number shows the list stops at the three employees with an
        ' LWF deduction.
        Assert.Equal("3", s(8)(0))
        ' The employee detail format opens as a window of its own, with the month picked there.
        main.LabourWelfareFundEmplyeeDetailToolStripMenuItem.PerformClick()
        Dim f = Forms.Employee_Report
        Month(f.cmb_month, 4)
        f.Button3.PerformClick()
        s = Sheet(Written(temp, "LABOUR_WELFARE_FUND _"), 12, 5)
        f.Close()
        Assert.Equal("Labour Welfare Fund Employee Detail of the month of April-2024", s(1)(0))
        Assert.Equal({"1", "101", "Asha Rao", "Mohan Rao", "10.00"}, s(4))
        Assert.Equal({"", "Total", "", "", "30"}, s(7))
        ' The employees' share, the employer's 20 a worker, and their sum.
        Assert.Equal({"30", "60", "90"}, {s(9)(4), s(10)(4), s(11)(4)})
    End Sub

    <Fact>
    Public Sub AttendanceRegisterWithoutWOff_WritesEachPickedEmployeesDays()
        Dim main = Forms.MDIParent1
        main.AttandanceRegisterWithoutWOffToolStripMenuItem.PerformClick()
        Dim f = Forms.Employee_Report
        Month(f.cmb_month, 4)
        Dim picker As Global.EPF.all_employee = Nothing
        ' Button3 opens a new employee picker: tick all and go on.
        Dim watch As New Timer With {.Interval = 50}
        AddHandler watch.Tick, Sub()
                                   picker = Application.OpenForms.OfType(Of Global.EPF.all_employee)().FirstOrDefault(Function(x) x.Visible)
                                   If picker Is Nothing Then Return
                                   watch.Stop()
                                   TickAll(picker.dtg_cash)
                                   picker.Button1.PerformClick()
                                   picker.Close()
                               End Sub
        watch.Start()
        f.Button3.PerformClick()
        ' Disposed once the click returns, so the timer cannot act on a later picker.
        watch.Dispose()
        Dim s = Sheet(Written(Environment.GetEnvironmentVariable("Temp"), "Attendance_Register_"), 10, 36)
        f.Close()
        Assert.Equal({"Workbook Traders", "Attendance Register Day or Night For The Month April-2024"}, {s(0)(0), s(4)(0)})
        Assert.Equal({"1", "Asha Rao", "Mohan Rao", "Helper", "P", "P"}, s(6).Take(6))
        Assert.Equal({"2", "Bala Das", "Hari Das", "Helper", "P", "A"}, s(7).Take(6))
        ' The last read column, index 35, holds each employee's day total.
        Assert.Equal({"26", "24", "20"}, {s(6)(35), s(7)(35), s(8)(35)})
        Assert.Equal("", s(9)(0))
    End Sub

    <Fact>
    Public Sub BulkAdharUpload_WritesThePickedEmployeesEsiAndAadhaarOnTheDesktop()
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        IO.Directory.CreateDirectory(desktop)
        ' The picker here is the default instance, so WhenShown can be given the form itself
        ' before the menu shows it.
        WhenShown(Forms.all_employee, Sub()
                                          TickAll(Forms.all_employee.dtg_cash)
                                          Forms.all_employee.Button1.PerformClick()
                                          Forms.all_employee.Close()
                                      End Sub)
        Forms.MDIParent1.BulkAdharUploadToolStripMenuItem.PerformClick()
        Dim s = Sheet(Written(desktop, "Employee_List_ "), 5, 2)
        Assert.Equal({"Workbook Traders", "Aadhaar Number"}, s(0))
        ' Each row pairs the ESI number with the Aadhaar number taken from the document number.
        Assert.Equal({"1100000001", "123412341231"}, s(1))
        Assert.Equal({"1100000003", "123412341233"}, s(3))
        Assert.Equal("", s(4)(0))
    End Sub

    <Fact>
    Public Sub GridExports_PasteEachGridIntoACopyOfClipBoardXls()
        ' The computation grids' Report_IN_EXCEL is called from nowhere (their Button3 shows the report):
        ' only the joined exports are run.
        Global.EPF.Module1.Employee_Id_Report_new = "1,2,3"
        Global.EPF.Module1.Department_Id_Report_new = "1"
        Dim temp = Environment.GetEnvironmentVariable("Temp")
        ' Each grid reads the month and type from the report window the menu opened, then exports
        ' through its Excel button (Button3).
        Dim export = Function(report As String, grid As Form) As String()
                         Global.EPF.Module1.REPORTVAR = report
                         ' REPORTVAR is set first, so this report window opens in the mode the
                         ' grid expects.
                         Dim f = Forms.Employee_Report
                         f.Show()
                         Month(f.cmb_month, 4)
                         grid.Show()
                         ' Pumped so the grid finishes loading its rows before Button3 exports
                         ' them.
                         Pump()
                         ' The Excel button is found by name anywhere in the grid's controls, so
                         ' one lambda serves all three grid types.
                         DirectCast(grid.Controls.Find("Button3", True)(0), Button).PerformClick()
                         grid.Close()
                         f.Close()
                         Dim file = Written(temp, "Salary_Register_")
                         Dim cells = Sheet(file, 60, 60)
                         IO.File.Delete(file)
                         ' The first cell holds a title of several lines; only its first line, the
                         ' company name, is checked.
                         Assert.Equal("Workbook Traders", cells(0)(0).Split(ChrW(10))(0).Trim())
                         ' Each row is joined with "|", so the Like patterns below can match
                         ' neighbouring cells in order.
                         Return cells.Select(Function(r) String.Join("|", r)).ToArray()
                     End Function
        ' September, the last month of the half year the register shows by default, counts too.
        Scalar("insert into sal_gen (emp_id,mon,year1,epf_sal,ot,ett,tss) values ('1',9,2024,15000,1800,1250,550)")
        Dim s = export("EPF_Register", New Global.EPF.grid_epf_register)
        Scalar("delete from sal_gen where mon = 9")
        Assert.Contains(s, Function(r) r Like "*Asha Rao|PF/1|*15000|1800|1250|550|30000|3600|*")
        Assert.Contains(s, Function(r) r Like "*Chandra Pal|PF/3|*9000|1080|750|330*")
        s = export("Salary_Register", New Global.EPF.grid_salary_register)
        Assert.Contains(s, Function(r) r Like "*Bala Das*12000*10270*")
        s = export("Total_Summ", New Global.EPF.grid_total_summ)
        ' The summary row shows 3 employees, 36000 gross and 30809 net, the totals of April's
        ' salaries.
        Assert.Contains(s, Function(r) r Like "*3*36000*30809*")
    End Sub
End Class
