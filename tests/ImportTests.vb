Imports System.Reflection

''' <summary>
''' Drives EPF's import screens end to end on a fresh employer made by Company, which also clears
''' Messages, so LastMessage and Messages hold only what the import showed. Most tests add the three
''' employees from Employees, build an input file, point the form's private OpenFileDialog field at
''' it with Choose and click its import button. Excel inputs come from Sheet, which fills a copy of
''' a program template through Excel automation, so those tests need an Excel.Application COM
''' server. Results are read back with Scalar on the current employer, and month 4's salary rows
''' through Pay.
''' </summary>
Public Class ImportTests

    <Fact>
    Public Sub ImportEmployeeMaster_WritesEmployeesAndTheirAllowances()
        Dim main = Company()
        ' One Allowance with status User is added; the sheet's last column is taken as its amount,
        ' which allowance_fix is checked against below.
        Scalar("insert into allowance_master (name, type, cal, status, esi, epf) values ('HRA', 'Allowance', 'Monthly', 'User', 'Yes', 'Yes')")
        ' Row 4 has a birth date that is no date: the import keeps the row and stores 1900-01-01.
        Dim book = Sheet("emp_master.xls", 2,
            {"101", "Asha Rao", "Ravi", "", "", "", "Pune", "", "Female", "12/05/1990", "01/04/2024", "", "1001", "", "", "Clerk", "Accounts", "15000", "", "", "", "", "", "asha@example.com", "9800000001", "2500"},
            {"102", "Bala Das", "Hari", "", "", "", "Pune", "", "Male", "03/11/1985", "01/04/2024", "", "1002", "", "", "Clerk", "Accounts", "18000", "", "", "", "", "", "", "", "3000"},
            {"103", "Chitra", "Mohan", "", "", "", "Pune", "", "Female", "31/02/1990", "01/04/2024", "", "", "", "", "", "", "9000"})
        main.ImportEmployeeMasterToolStripMenuItem1.PerformClick()
        Dim f = Forms.import_employee_master1
        Choose(f, "opd1", book)
        f.Button2.PerformClick()
        f.Close()
        Assert.Equal("Employee Records Imported Successfully", LastMessage())
        Assert.Equal(3L, Scalar("select count(*) from employee_detail"))
        ' Code 101's sheet columns give PF 1001, basic 15000 and designation Clerk, which is
        ' stored upper case in designation_master and reached by a join.
        Assert.Equal("Asha Rao|1001|Yes|15000.00|CLERK", Scalar("select concat_ws('|', emp_name, epf, epf_status, basic_pay, d.designation) from employee_detail e join designation_master d on d.id = e.designation where emp_code = '101'"))
        ' Chitra's row has no PF number, so her EPF status is No.
        Assert.Equal("1900-01-01|No", Scalar("select concat_ws('|', dob, epf_status) from employee_detail where emp_code = '103'"))
        Assert.Equal("asha@example.com|9800000001", Scalar("select concat_ws('|', email, contact) from employee_detail where emp_code = '101'"))
        ' Chitra's row ends before the amount column, so her allowance is written as 0.00; amounts
        ' are listed in employee code order.
        Assert.Equal("2500.00,3000.00,0.00", Scalar("select group_concat(f.amt order by e.emp_code) from allowance_fix f join employee_detail e on e.emp_id = f.emp_id"))
    End Sub

    <Fact>
    Public Sub ImportSalaryFromExcel_WritesTheMonthsSalary()
        Dim main = Company()
        Employees()
        ' Row 5 repeats code 101: the import asks, and a Yes goes on.
        Dim book = Sheet("entry.xls", 3, {"101", "Asha", "", "15000", "30"}, {"102", "Bala", "", "18000", "26"}, {"101", "Asha", "", "15000", "30"})
        main.ImportSalaryFromExcelToolStripMenuItem.PerformClick()
        Dim f = Forms.Import_From_Excel
        ' Pay reads month 4, the month chosen here by index 4.
        f.cmb_month.SelectedIndex = 4
        Choose(f, "opd", book)
        f.Button2.PerformClick()
        f.Close()
        Assert.Contains("Duplicate PF No. 101" & vbNewLine & "Do You Want To Continue", Messages)
        ' Days are applied to the sheet's basic over 30: Bala gets 18000 × 26 / 30 = 15600, and
        ' the repeated row for 101 is written a second time.
        Assert.Equal("1:30.00:15000.00,2:26.00:15600.00,1:30.00:15000.00", Pay())
    End Sub

    <Fact>
    Public Sub ImportSalaryFromExcel_CountsAnArrearInTheWagesOnceForPf()
        Dim main = Company()
        Employees()
        Scalar("update system_setup set arrear = 'Yes'")
        Global.EPF.Module1.system_set()
        ' Columns 12 and 13: an arrear of 1000 with arrear status Yes, so it is part of the wages.
        Dim book = Sheet("entry.xls", 3, {"103", "Chitra", "", "9000", "30", "", "", "", "", "", "", "1000", "Yes"})
        main.ImportSalaryFromExcelToolStripMenuItem.PerformClick()
        Dim f = Forms.Import_From_Excel
        f.cmb_month.SelectedIndex = 4
        Choose(f, "opd", book)
        f.Button2.PerformClick()
        f.Close()
        ' A basic of 9000 for 30 days plus the 1000 arrear gives 10000; counting the arrear twice
        ' would give 11000.
        Assert.Equal("10000.00", Scalar("select epf_sal from sal_gen where emp_id = '3' and mon = 4"))
    End Sub

    <Fact>
    Public Sub ImportSalaryFromExcel_StopsAtAnEmployeeWhoHasLeftAndKeepsTheMonth()
        Dim main = Company()
        Employees()
        ' Chitra left before the month, and month 4 already has a row for emp_id 1.
        Scalar("update employee_detail set leave_date = '2024-03-15' where emp_code = '103'")
        Scalar("insert into sal_gen (emp_id, mon) values ('1', 4)")
        Dim book = Sheet("entry.xls", 3, {"101", "Asha", "", "15000", "30"}, {"103", "Chitra", "", "9000", "30"})
        main.ImportSalaryFromExcelToolStripMenuItem.PerformClick()
        Dim f = Forms.Import_From_Excel
        f.cmb_month.SelectedIndex = 4
        Choose(f, "opd", book)
        f.Button2.PerformClick()
        f.Close()
        Assert.Equal("Employee Code: 103 is Already Leave", LastMessage())
        ' The month still holds a single row once the import stops at Chitra.
        Assert.Equal(1L, Scalar("select count(*) from sal_gen where mon = 4"))
    End Sub

    <Fact>
    Public Sub ImportSalaryDayWise_WritesTheMonthsSalaryByPfNumber()
        Dim main = Company()
        Employees()
        ' Columns are name, amount, PF number and days. Rows are matched by PF number, so the
        ' third row, named Chitra but with PF 1001, lands on emp_id 1.
        Dim book = Sheet("Employee_Master_Format.xls", 2, {"Asha", "500", "1001", "30"}, {"Bala", "600", "1002", "26"}, {"Chitra", "400", "1001", "20"}, {"Chitra", "400", "1003", "0"})
        main.ImportForExcelToolStripMenuItem.PerformClick()
        Dim f = Forms.Import_From_Excel_daywise
        f.cmb_month.SelectedIndex = 4
        Choose(f, "opd", book)
        f.Button2.PerformClick()
        f.Close()
        Assert.Contains("Duplicate PF No. 1001" & vbNewLine & "Do You Want To Continue", Messages)
        ' The gross is the sheet's amount as it stands, not scaled by days, and the row with 0
        ' days gets 0.00.
        Assert.Equal("1:30.00:500.00,2:26.00:600.00,1:20.00:400.00,3:0.00:0.00", Pay())
        ' No paid days give no month basic: the master keeps its own.
        Assert.Equal("9000.00", Scalar("select basic_pay from employee_detail where epf = '1003'"))
    End Sub

    <Fact>
    Public Sub ImportSalarySgrd_ANoToARepeatedPfNumberKeepsTheMonth()
        Dim main = Company()
        Employees()
        ' A row for emp_id 9 already stands in month 4; a No must leave it untouched.
        Scalar("insert into sal_gen (emp_id, mon) values ('9', 4)")
        ' Chitra's row carries Bala's PF number 1002, which raises the question, yet it is still
        ' written for Chitra (emp_id 3) below.
        Dim rows = {New Object() {"1", "X", "101", "Asha", "15000", "1001"}, New Object() {"1", "X", "102", "Bala", "18000", "1002"}, New Object() {"1", "X", "103", "Chitra", "9000", "1002"}}
        ' The item shows once the SGRD option of the system setup is on.
        Scalar("update system_setup set sgrd = 'Yes'")
        Global.EPF.Module1.system_set()
        Assert.True(main.ImportSalaryFromExcelSGRDToolStripMenuItem.Available)
        main.ImportSalaryFromExcelSGRDToolStripMenuItem.PerformClick()
        Dim f = Forms.Import_From_Excel_sgrd
        f.cmb_month.SelectedIndex = 4
        Choose(f, "opd", Sheet("entry - Copy.xls", 2, rows))
        ' No answers the duplicate question. Finally puts back Yes, which the other imports here
        ' rely on to go on past their duplicates.
        UI.Answer = DialogResult.No
        Try
            f.Button2.PerformClick()
        Finally
            UI.Answer = DialogResult.Yes
        End Try
        Assert.Equal("Duplicate PF No. 1002" & vbNewLine & "Do You Want To Continue", LastMessage())
        Assert.Equal("9", Scalar("select group_concat(emp_id) from sal_gen where mon = 4"))
        ' Run again with Yes, the import replaces the month: the emp_id 9 row is gone and each
        ' sheet row gets 30 days at its own amount.
        f.Button2.PerformClick()
        f.Close()
        Assert.Equal("1:30.00:15000.00,2:30.00:18000.00,3:30.00:9000.00", Pay())
    End Sub

    <Fact>
    Public Sub ImportAttendanceWiseSalary_CountsTheDaysOfTheSheet()
        Dim main = Company()
        Employees()
        Dim rows As New List(Of Object())
        ' Each row marks days 1 to 20 P and days 21 to 30 A, so 20 days count. Code 999 matches no
        ' employee and writes nothing.
        For Each e In {New Object() {"101", "Asha", "15000"}, New Object() {"102", "Bala", "18000"}, New Object() {"101", "Asha", "15000"}, New Object() {"999", "Nobody", "1000"}}
            Dim r As New List(Of Object)(e)
            For d = 1 To 30
                r.Add(If(d <= 20, "P", "A"))
            Next
            rows.Add(r.ToArray())
        Next
        main.ImportAttendanceToolStripMenuItem.PerformClick()
        Dim f = Forms.Import_From_Excel_attendence
        f.cmb_month.SelectedIndex = 4
        Choose(f, "opd", Sheet("entry_attendance.xls", 2, rows.ToArray()))
        f.Button2.PerformClick()
        f.Close()
        Assert.Contains("Duplicate PF No. 101" & vbNewLine & "Do You Want To Continue", Messages)
        ' 20 of 30 days gives 15000 × 20 / 30 = 10000 and 18000 × 20 / 30 = 12000.
        Assert.Equal("1:20.00:10000.00,2:20.00:12000.00,1:20.00:10000.00", Pay())
    End Sub

    <Fact>
    Public Sub ImportFromBioMatrix_WritesTheMonthsSalary()
        Dim main = Company()
        Employees()
        ' Column 3 is the day count: 25 days of 15000 over 30 give 12500, and 26 days of 18000
        ' give 15600.
        Dim book = Sheet("entry_biomatrix.xls", 2, {"101", "Asha", "25"}, {"102", "Bala", "26"}, {"101", "Asha", "25"})
        Scalar("update system_setup set biometric = 'Yes'")
        Global.EPF.Module1.system_set()
        ' The biometric option is saved and reloaded by system_set before the item is checked as
        ' available.
        Assert.True(main.ImportFromBioMatrixToolStripMenuItem.Available)
        main.ImportFromBioMatrixToolStripMenuItem.PerformClick()
        Dim f = Forms.Import_From_Excel_biomatrix
        f.cmb_month.SelectedIndex = 4
        Choose(f, "opd", book)
        f.Button2.PerformClick()
        ' Importing the month again with no department chosen replaces it.
        f.Button2.PerformClick()
        f.Close()
        Assert.Contains("Duplicate PF No. 101" & vbCrLf & "Do You Want To Continue", Messages)
        Assert.Equal("1:25.00:12500.00,2:26.00:15600.00,1:25.00:12500.00", Pay())
    End Sub

    <Fact>
    Public Sub ImportActiveMembers_SetsUanOfEmployeesFoundByNameAndBirthDate()
        Dim main = Company()
        Employees()
        ' The .csv the dialog offers, with quoted fields; Chitra's birth date is not a date: her row is passed over.
        Dim book = IO.Path.Combine(IO.Path.GetTempPath(), "members.csv")
        ' Asha's father field holds a comma inside quotes and Bala's holds doubled quotes, so the
        ' expected values show the CSV quoting undone.
        IO.File.WriteAllText(book, "UAN,Member ID,Name,Gender,DOB,DOJ,Father,Relation" & vbCrLf &
                                   "100000000001,,""Asha"",FEMALE,12/05/1990,01/04/2024,""Rao, Ravi"",FATHER" & vbCrLf &
                                   "100000000002,,Bala,MALE,03/11/1985,01/04/2024,""Hari """"Das"""""",FATHER" & vbCrLf &
                                   "100000000003,,Chitra,FEMALE,not known,01/04/2024,Mohan,FATHER" & vbCrLf)
        ' The form is worked from inside the menu click below, so its handling is registered
        ' first.
        WhenShown(Forms.import_Active_Member, Sub() Closing(Forms.import_Active_Member, Sub()
                                                                                            Choose(Forms.import_Active_Member, "opd1", book)
                                                                                            Forms.import_Active_Member.Button2.PerformClick()
                                                                                        End Sub))
        main.ImportActiveMemberDetailsToolStripMenuItem.PerformClick()
        Assert.Equal("Employee Records Imported Successfully", LastMessage())
        ' The trailing comma is Chitra's value: GROUP_CONCAT skips NULLs, so her uan and f_name
        ' are still empty strings, not NULL.
        Assert.Equal("100000000001,100000000002,", Scalar("select group_concat(uan order by emp_code) from employee_detail"))
        Assert.Equal("Rao, Ravi|Hari ""Das""|", Scalar("select group_concat(f_name order by emp_code separator '|') from employee_detail"))
    End Sub

    <Fact>
    Public Sub ImportMasterFromTextFile_AddsTheEmployeesOfTheFile()
        Dim main = Company()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "members.txt")
        ' Two lines, each of 49 '#'-separated fields, with PF, name, basic and kind set.
        IO.File.WriteAllText(file, TextLine("2001", "Asha", "15000", "C") & TextLine("2002", "Bala", "18000", "C"))
        main.ImportFromTextFileToolStripMenuItem.PerformClick()
        Dim f = Forms.import_employee_master_text
        Choose(f, "opd1", file)
        f.Button2.PerformClick()
        f.Close()
        Assert.Equal("Employee Records Imported Successfully", LastMessage())
        ' Field 48, the kind C, is kept in leave_reason.
        Assert.Equal("Asha|2001|15000.00|C|Yes", Scalar("select concat_ws('|', emp_name, epf, basic_pay, leave_reason, epf_status) from employee_detail where epf = '2001'"))
        Assert.Equal("2001,2002", Scalar("select group_concat(epf order by emp_code) from employee_detail"))
    End Sub

    <Fact>
    Public Sub ImportUanNo_IsRefusedInTheDemo()
        Dim main = Company()
        Employees()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "uan.txt")
        IO.File.WriteAllText(file, "100000000009,MHBAN00123450000001001,Asha,Ravi" & vbCrLf)
        ' The dialog is answered ahead of the click; the demo refusal must still leave uan
        ' untouched.
        AnswerFileDialog(file)
        main.ImportUANNoToolStripMenuItem.PerformClick()
        Assert.Equal("Please Purchase Full Version to Access This Feature", LastMessage())
        Assert.Equal("", Scalar("select uan from employee_detail where epf = '1001'"))
    End Sub

    ' The month's salary rows as emp_id:present days:gross, in the order written.
    Private Function Pay() As String
        ' group_concat ordered by id lists the rows in the order they were inserted, so a repeated
        ' sheet row shows as a repeated entry.
        Return CStr(Scalar("select group_concat(concat(emp_id, ':', p_days, ':', gross_sal) order by id) from sal_gen where mon = 4"))
    End Function

    ' A new company with the main window, messages cleared.
    Private Function Company() As Global.EPF.MDIParent1
        ' Every test reuses this name, and NewCompany picks the last row bearing it in
        ' select_employer.
        EpfApp.NewCompany("Import Co")
        Messages.Clear()
        Return Forms.MDIParent1
    End Function

    Private Sub Employees()
        ' Three employees: emp_ids 1 to 3, codes 101 to 103, PF numbers 1001 to 1003, and basics
        ' 15000, 18000 and 9000, all with EPF status Yes.
        Scalar("insert into employee_detail (emp_id, emp_code, emp_name, epf, basic_pay, epf_status, dob, doj) values " &
               "('1', '101', 'Asha', '1001', 15000, 'Yes', '1990-05-12', '2024-04-01'), ('2', '102', 'Bala', '1002', 18000, 'Yes', '1985-11-03', '2024-04-01'), " &
               "('3', '103', 'Chitra', '1003', 9000, 'Yes', '1992-01-01', '2024-04-01')")
    End Sub

    ' What the form's Browse button leaves in its dialog: the file the user picked.
    Private Sub Choose(ByVal form As Form, ByVal dialog As String, ByVal file As String)
        ' The dialog is the form's private field named by dialog, such as opd or opd1; a wrong
        ' name gives no field and fails here.
        Dim d = CType(form.GetType().GetField(dialog, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), OpenFileDialog)
        d.FileName = file
    End Sub

    ' Fills a copy of the program's template from firstRow on, through Excel, and saves it in Temp.
    Private Function Sheet(ByVal template As String, ByVal firstRow As Integer, ByVal ParamArray rows As Object()()) As String
        Dim xl As Object = CreateObject("Excel.Application")
        xl.Workbooks.Open(IO.Path.Combine(Application.StartupPath, template))
        For r = 0 To rows.Length - 1
            For c = 0 To rows(r).Length - 1
                ' Empty values are skipped, so the template's cells stay as they were. Sheet cells
                ' are 1-based, and rows start at firstRow.
                If CStr(rows(r)(c)) <> "" Then xl.Cells(firstRow + r, c + 1).Value = rows(r)(c)
            Next
        Next
        ' A fresh name for each sheet keeps one test from reusing another's file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "import_" & Guid.NewGuid().ToString("N") & ".xls")
        ' The sheet Excel opens on is filled and saved under the new name, leaving the template
        ' file as it was.
        xl.ActiveCell.Worksheet.SaveAs(file)
        Return file
    End Function

    ' One line of the EPFO member text file as import_data_from_txt reads it: fields split at '#'.
    Private Function TextLine(ByVal epf As String, ByVal name As String, ByVal basic As String, ByVal kind As String) As String
        ' f(48) makes 49 fields joined by 48 '#' signs. Fields 10 and 16 are fixed to Ravi and F
        ' on every line.
        Dim f(48) As String
        For i = 0 To 48
            f(i) = ""
        Next
        f(0) = epf : f(1) = name : f(4) = basic : f(10) = "Ravi" : f(16) = "F" : f(48) = kind
        Return String.Join("#", f) & vbCrLf
    End Function

    ' Answers the next file dialog with file, as a user typing its name and pressing Open.
    Private Sub AnswerFileDialog(ByVal file As String)
        ' Polls every 50 ms on the UI thread until a dialog form is showing, then stops.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The dialog is recognised by its form's type name DialogForm. Its
                               ' owner field leads to the FileDialog whose private fileNames is
                               ' set.
                               For Each d As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If d.Visible AndAlso d.GetType().Name = "DialogForm" Then
                                       t.Stop()
                                       Dim owner = d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       Dim dialog = If(owner Is Nothing, Nothing, owner.GetValue(d))
                                       Dim names = GetType(FileDialog).GetField("fileNames", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       ' If either private field is missing, the dialog still
                                       ' closes with OK but with no file set.
                                       If dialog IsNot Nothing AndAlso names IsNot Nothing Then names.SetValue(dialog, New String() {file})
                                       d.DialogResult = DialogResult.OK
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

End Class
