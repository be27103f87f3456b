''' <summary>
''' Drives EPF's employer and employee screens in-process through the shared Forms instances,
''' clicking buttons and labels and then checking form text, Module1's globals and rows on the local
''' server. Each test begins with EpfApp.Main or EpfApp.NewCompany, so it rests on the started main
''' window and on an employer database for the year made through Employer Detail. Pickers shown
''' without a dialog are read from Forms after Pump. Forms shown modally are reached by WhenModal,
''' whose timer must be started before the click that opens them. Most tests close the forms they
''' opened before returning.
''' </summary>
Public Class CompanyTests

    <Fact>
    Public Sub NewEmployer_CreatesItsDatabaseAndPickingItSetsTheCompany()
        Dim db = EpfApp.NewCompany("Alpha Traders")
        ' NewCompany defaults to the year 2024-2025, which the database name carries as 2024_2025,
        ' between payroll plus three characters and a three-digit number.
        Assert.Matches("^payroll.{3}_2024_2025_\d{3}$", db)
        Assert.Equal("Alpha Traders", Scalar("select c_name from firm_detail"))
        Assert.Equal("Alpha Traders", Forms.MDIParent1.txt_employer.Text)
        ' SYS_TO_DATE is the end of the span NewCompany typed into Employer Detail: for 2024-2025
        ' it wrote 31/03/2025.
        Assert.Equal("31/03/2025", Global.EPF.Module1.SYS_TO_DATE)
    End Sub

    <Fact>
    Public Sub StatusStrip_SwitchesBetweenTwoEmployersOfTheYearAndPicksAnEmployee()
        ' The time tag, down to milliseconds, keeps these employer names apart from any left on
        ' the server by earlier runs, since rows are matched by name or database.
        Dim tag As String = Format(Now, "HHmmssfff")
        Dim one = EpfApp.NewCompany("Switch One " & tag)
        ' Only the first employer gets a city and address. The later check that CMP_CITY is empty
        ' for the second shows the globals are reloaded on each pick, not carried over.
        Scalar("update firm_detail set city='Pune', address='1 MG Road'")
        Dim two = EpfApp.NewCompany("Switch Two " & tag)
        ' NewCompany leaves the second employer current, so Scalar puts this employee in its
        ' database, where it is the only row the employee picker will show.
        Scalar("insert into employee_detail(emp_id, emp_code, emp_name) values('1', 'E1', 'Ravi Kumar')")
        Dim main = Forms.MDIParent1

        ' Clicking the employer label opens select_employer; PickEmployer then double-clicks the
        ' row whose database column matches.
        main.txt_employer.PerformClick()
        PickEmployer(one)
        Assert.Equal(one, Global.EPF.Module1.CURRENT_DATABASE)
        Assert.Equal("Switch One " & tag, main.txt_employer.Text)
        Assert.Equal("Pune", Global.EPF.Module1.CMP_CITY)
        Assert.Equal("1 MG Road", Global.EPF.Module1.CMP_ADDRESS)
        ' Picked from the status strip, the employer picker goes on to the employee picker.
        Assert.True(Forms.select_employee.Visible)

        ' The status strip label is a second way into the same employer picker.
        main.ToolStripStatusLabel1.PerformClick()
        PickEmployer(two)
        Assert.Equal(two, Global.EPF.Module1.CURRENT_DATABASE)
        Assert.Equal("Switch Two " & tag, main.txt_employer.Text)
        Assert.Equal("", Global.EPF.Module1.CMP_CITY)
        Dim emp = Forms.select_employee
        ' Column 4 holds the employee name in this grid, as the other tests read it. Row 0 is made
        ' current because the double-click is raised on the grid as a whole, not on a cell.
        emp.dtg_emp.CurrentCell = emp.dtg_emp.Rows(0).Cells(4)
        Raise(emp.dtg_emp, "OnDoubleClick", EventArgs.Empty)
        Pump()
        Assert.Equal("Ravi Kumar", main.txt_employee.Text)
        ' Picking the employee also leaves the employer picker closed.
        Assert.False(Forms.select_employer.Visible)

        ' With an employer chosen, both employee labels open the employee picker.
        main.Employee.PerformClick()
        Assert.True(Forms.select_employee.Visible)
        Forms.select_employee.Close()
        main.txt_employee.PerformClick()
        Assert.True(Forms.select_employee.Visible)
        Forms.select_employee.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub EmployeePicker_SearchesByNameAndPfNoAndFillsItsGridAgain()
        EpfApp.NewCompany("Search Co " & Format(Now, "HHmmssfff"))
        Scalar("insert into employee_detail(emp_id, emp_code, emp_name) values('101', 'E1', 'Ravi Kumar'), ('102', 'E2', 'Asha Rani')")
        Forms.MDIParent1.txt_employee.PerformClick()
        Dim emp = Forms.select_employee
        ' Asha Rani has a capital R but no lowercase r, so this pins that the name search keeps
        ' Ravi Kumar and leaves her out for "r".
        emp.txt_name.Text = "r"
        emp.dtg_emp.Refresh()
        Assert.Equal({"Ravi Kumar"}, emp.dtg_emp.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(4).Value)).ToArray())
        emp.txt_name.Text = ""
        emp.dtg_emp.Refresh()
        Assert.Equal(2, emp.dtg_emp.Rows.Count)
        ' Clicking a row first turns Edit Employee on, so the check below shows that emptying the
        ' grid turns it off.
        ClickCell(emp.dtg_emp, 0)
        ' No employee has PF number 999, so the grid ends with no rows.
        emp.txt_pfno.Text = "999"
        emp.dtg_emp.Refresh()
        Assert.Equal(0, emp.dtg_emp.Rows.Count)
        ' With no row left, Edit Employee is off again.
        Assert.False(emp.Button1.Enabled)
        emp.Close()
        Pump()
    End Sub

    ' Edit Employee opens Employee Detail on the clicked row, not on the employee picked before.
    <Fact>
    Public Sub EmployeePicker_EditEmployeeOpensTheClickedRow()
        EpfApp.NewCompany("Pick Co " & Format(Now, "HHmmssfff"))
        ' Explicit ids let E_ID below name Asha Rani (id 2) as the employee picked earlier, while
        ' the click goes to Ravi Kumar (id 1).
        Scalar("insert into employee_detail(id, emp_id, emp_code, emp_name) values(1, '201', 'E1', 'Ravi Kumar'), (2, '202', 'E2', 'Asha Rani')")
        Global.EPF.Module1.E_ID = "2"
        Forms.MDIParent1.txt_employee.PerformClick()
        Dim emp = Forms.select_employee
        ' The row is found by name rather than by position, as the test does not fix the grid's
        ' order.
        ClickCell(emp.dtg_emp, emp.dtg_emp.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(4).Value) = "Ravi Kumar").Index)
        emp.Button1.PerformClick()
        Pump()
        Assert.Equal("Ravi Kumar", Forms.employee_detail.txt_emp_name.Text)
        Assert.Equal("Ravi Kumar", Forms.MDIParent1.txt_employee.Text)
        Forms.employee_detail.Close()
        emp.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub EmployerDetail_WithAnEmptyName_GivesTheFormsMessageAndMakesNoDatabase()
        Dim main = EpfApp.Main()
        Messages.Clear()
        ' The count of payroll databases before and after shows that the refused save created
        ' none.
        Dim before = PayrollDatabases().Count
        main.m1.PerformClick()
        Dim f = Forms.firm_detail
        f.btn_add.PerformClick()
        ' The name is emptied after Add, whatever Add left in the box.
        f.txt_c_name.Text = ""
        f.btn_save.PerformClick()
        Pump()
        Assert.Equal("Please Enter Company Name", LastMessage())
        Assert.Equal(before, PayrollDatabases().Count)
        f.Close()
        Forms.select_employer.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub EmployerDetail_EditsAnEmployerRightAfterAddingIt()
        Dim main = EpfApp.Main()
        main.txt_year.Text = "2024-2025"
        Dim name As String = "Edit Co " & Format(Now, "HHmmssfff")
        Messages.Clear()
        main.m1.PerformClick()
        Dim f = Forms.firm_detail
        f.btn_add.PerformClick()
        f.txt_c_name.Text = name
        f.txt_from.Text = "01/04/2024"
        f.txt_to.Text = "31/03/2025"
        ' FIRM is chosen by its text, and the check below expects it stored as status 3 after the
        ' edit.
        f.cmb_status.SelectedIndex = f.cmb_status.FindStringExact("FIRM")
        f.btn_save.PerformClick()
        ' Edit straight after Save works on the record just added, with no pick in between.
        f.btn_edit.PerformClick()
        f.txt_c_name.Text = name & " Ltd"
        f.btn_save.PerformClick()
        Pump()
        ' Messages was cleared before the form opened, so it holds exactly the two save messages,
        ' in order.
        Assert.Equal({"Record Added", "Record has been Updated"}, Messages.ToArray())
        f.Close()
        Pump()
        ' Column 1 holds the employer name and column 0 its database. Single fails if the edited
        ' name is missing or appears twice, which the time tag guards against.
        Dim db = Forms.select_employer.dtg_emp.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells(1).Value) = name & " Ltd").Select(Function(r) CStr(r.Cells(0).Value)).Single()
        ' The edit keeps the status (3, FIRM) it was added with.
        Using c As New MySqlConnection(ConnString & "database=" & db)
            c.Open()
            Assert.Equal(3, CInt(New MySqlCommand("select status from firm_detail", c).ExecuteScalar()))
        End Using
        Forms.select_employer.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub ImportPreviousCompany_CarriesTheEmployerAndItsMastersIntoTheNextYear()
        Dim name As String = "Copy Co " & Format(Now, "HHmmssfff")
        ' The employer is made in 2023-2024 so the import can carry it into 2024-2025.
        Dim old = EpfApp.NewCompany(name, "2023-2024")
        Scalar("insert into department_master(department) values('Accounts')")
        Scalar("insert into employee_detail(emp_id, emp_code, emp_name) values('1', 'E1', 'Asha Rao')")
        Dim main = Forms.MDIParent1
        ' The year list the start opened is closed first, as a user does after choosing a year there.
        Forms.select_year.Close()
        ' Choosing the last row of the year list is what moves the program to 2024-2025, as
        ' checked below.
        WhenModal(Of Global.EPF.select_year)(Sub(y)
                                                  y.dtg_emp.CurrentCell = y.dtg_emp.Rows.Cast(Of DataGridViewRow).Last().Cells(0)
                                                  y.cell_click()
                                              End Sub)
        ' The grid is ticked once its Load (which asks first) has listed the previous year's companies.
        WhenModal(Of Global.EPF.select_year_grid)(Sub(g)
                                                       For Each r As DataGridViewRow In g.dtg_cash.Rows
                                                           ' Column 1 is the tick box and column 2 the company
                                                           ' name; -1 is the integer value of True in VB.
                                                           If r.Cells(2).Value = name Then r.Cells(1).Value = -1
                                                       Next
                                                       g.Button1.PerformClick()
                                                   End Sub, Function(g) g.dtg_cash.Rows.Count > 0)
        Messages.Clear()
        ' Both timers run before this click, because the forms open modally inside it and the
        ' click returns only after they close.
        main.ImportPreviousCompanyToolStripMenuItem.PerformClick()
        Pump()
        Assert.Equal("Do You Want To Import Previous Session Data", LastMessage())
        Assert.Equal("2024-2025", main.txt_year.Text)
        Dim pick = Forms.select_employer
        ' The copy is found by name in the picker and has its own 2024-2025 database, apart from
        ' the old year's.
        Dim copied = pick.dtg_emp.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(1).Value = name).Select(Function(r) CStr(r.Cells(0).Value)).Single()
        Assert.Matches("^payroll.{3}_2024_2025_\d{3}$", copied)
        Using c As New MySqlConnection(ConnString & "database=" & copied)
            c.Open()
            Assert.Equal("Accounts", New MySqlCommand("select department from department_master", c).ExecuteScalar())
            Assert.Equal("Asha Rao", New MySqlCommand("select emp_name from employee_detail", c).ExecuteScalar())
            Assert.Equal("2024-2025", New MySqlCommand("select session from firm_detail", c).ExecuteScalar())
            ' from1 is the new year's first day, 1 April 2024, not the old year's.
            Assert.Equal(New Date(2024, 4, 1), New MySqlCommand("select from1 from firm_detail", c).ExecuteScalar())
        End Using
        pick.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub Unlock_RefusesAWrongKeyAndRecordsNoLicence()
        Dim main = EpfApp.Main()
        ' main is shared by every test, so the licence date is put back in Finally even when an
        ' assertion fails.
        Dim licence = main.d2.Value
        ' The year list asks for the unlock key when the licence date falls in the chosen year.
        main.d2.Value = New Date(2024, 12, 31)
        Try
            Global.EPF.Module1.REPORTVAR = ""
            Dim y = Forms.select_year
            y.MdiParent = main
            y.Show()
            ' The last row is 2024-2025, the year Unlock is expected to show.
            y.dtg_emp.CurrentCell = y.dtg_emp.Rows.Cast(Of DataGridViewRow).Last().Cells(0)
            y.cell_click()
            Pump()
            Dim u = Forms.Unlock
            Assert.True(u.Visible)
            Assert.Equal("2024-2025", u.txt_year.Text)
            Messages.Clear()
            u.txt_unlock_code.Text = "WRONGKEY"
            u.btn_unlock.PerformClick()
            Pump()
            Assert.Equal("Invalid Unlock Key", LastMessage())
            Using c As New MySqlConnection(ConnString & "database=paylog")
                c.Open()
                ' A refused key must leave no unlock_soft row for this machine's drive serial, as
                ' HD_Serial holds it.
                Dim cmd As New MySqlCommand("select count(*) from unlock_soft where drive_serial=@s", c)
                cmd.Parameters.AddWithValue("@s", Global.EPF.Module1.HD_Serial)
                ' count(*) comes back from MySql.Data as a Long, so 0L is needed for the Object
                ' comparison to match.
                Assert.Equal(0L, cmd.ExecuteScalar())
            End Using
            u.Close()
            Forms.select_employer.Close()
        Finally
            main.d2.Value = licence
        End Try
        Pump()
    End Sub

    <Fact>
    Public Sub YearLabel_OpensTheYearListWhileTheStartsListIsOpen()
        Dim main = EpfApp.Main()
        ' select_year is first shown as an MDI child, not modally. WhenModal acts only on a modal
        ' instance, so shown becomes True only if the label opens the list as a dialog.
        Forms.select_year.MdiParent = main
        Forms.select_year.Show()
        Dim shown As Boolean = False
        WhenModal(Of Global.EPF.select_year)(Sub(y)
                                                  shown = True
                                                  y.Close()
                                              End Sub)
        main.txt_year.PerformClick()
        Pump()
        Assert.True(shown)
    End Sub

    ''' <summary>
    ''' Lists the server's databases whose names start with payroll, on a connection with no
    ''' database chosen.
    ''' </summary>
    Private Shared Function PayrollDatabases() As List(Of String)
        Dim list As New List(Of String)
        Using c As New MySqlConnection(ConnString)
            c.Open()
            Dim r = New MySqlCommand("show databases like 'payroll%'", c).ExecuteReader()
            While r.Read()
                list.Add(r.GetString(0))
            End While
        End Using
        Return list
    End Function

    ' Double-clicks the employer's row in the open select_employer.
    Private Shared Sub PickEmployer(ByVal db As String)
        ' Pump first lets the picker that the preceding click opened finish loading its rows.
        Pump()
        Dim pick = Forms.select_employer
        For Each r As DataGridViewRow In pick.dtg_emp.Rows
            ' Column 0 is the database name. If several rows matched, the last would be current;
            ' if none did, the current cell is left as it was.
            If r.Cells(0).Value = db Then pick.dtg_emp.CurrentCell = r.Cells(1)
        Next
        ' A double-click, as Mono raises it from the mouse (the picker closes itself inside it).
        Raise(pick.dtg_emp, "OnDoubleClick", EventArgs.Empty)
        Pump()
    End Sub

    ' Runs action once on the first form of type T shown modally (its instance is made by the program),
    ' once ready holds for it.
    Private Shared Sub WhenModal(Of T As Form)(ByVal action As Action(Of T), Optional ByVal ready As Func(Of T, Boolean) = Nothing)
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing while a modal form runs
        ' its own message loop.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                ' OpenForms is copied before the loop. A form that is hidden, not
                                ' modal or not yet ready is skipped until a later tick.
                                For Each f In Application.OpenForms.OfType(Of T)().ToArray()
                                    If f.Visible AndAlso f.Modal AndAlso (ready Is Nothing OrElse ready(f)) Then
                                        ' The timer is stopped and disposed before acting, so the
                                        ' action runs once even if the form stays open across
                                        ' ticks.
                                        tm.Stop()
                                        tm.Dispose()
                                        ' BeginInvoke queues the action on the form's thread, so
                                        ' it runs after this Tick handler returns, inside the
                                        ' modal loop.
                                        f.BeginInvoke(action, f)
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

End Class
