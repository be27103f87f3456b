''' <summary>
''' Drives the program's salary screens the way a user would, by clicking menu items and buttons on
''' its real forms, and then reads the stored figures back from the company database with Scalar.
''' NewStaff builds a new company with three employees, an HRA head and a 5000 loan. OpenSalary
''' opens Salary Generation on month 5. Pick, Generate, Sal and Dtg find an employee, save the
''' month, and read sal_gen and sal_gen_dtg. The system_setup switches are only turned on inside
''' WithSwitchOn or a Try whose Finally sets them back, because the tests share the program's
''' default forms and its loaded settings.
''' </summary>
Public Class SalaryTests

    ' A company with three employees for May 2024 (31 days, 4 Sundays): A above the ESI limit with a
    ' fixed HRA and a loan, B under ESI, C with neither PF nor ESI.
    Private Function NewStaff(ByVal name As String) As Global.EPF.MDIParent1
        ' Each test gets its own company from NewCompany, and every insert and query below runs
        ' against it.
        EpfApp.NewCompany(name)
        ' HRA is head 30: it is flagged into ESI but not into EPF. allowance_fix below refers to
        ' it by that id.
        Scalar("insert into allowance_master (id, name, type, cal, status, esi, epf, cal_type) values (30, 'HRA', 'Allowance', 'Monthly', 'User', 'Yes', 'No', 'Additon/Subtraction')")
        ' A's 20000 basic plus 3000 HRA makes 23000, which is over the 21000 ESI limit. B's 12000
        ' stays under it. C's 'No' statuses switch off both PF and ESI.
        Scalar("insert into employee_detail (emp_id, emp_code, emp_name, basic_pay, esi_status, epf_status, dob) values " &
               "('1', 'A1', 'Asha', 20000, 'Yes', 'Yes', '1990-01-01'), ('2', 'B2', 'Bala', 12000, 'Yes', 'Yes', '1990-01-01'), ('3', 'C3', 'Chitra', 15000, 'No', 'No', '1990-01-01')")
        ' Only employee 1 gets a fixed HRA, so B and C are paid their basic alone.
        Scalar("insert into allowance_fix (emp_id, a_id, amt) values ('1', 30, 3000)")
        Scalar("insert into loan_master (id, name) values (1, 'Advance')")
        ' The loan is assigned through Assign Loan as a user does (leaving the amount fills the balance).
        Dim main = EpfApp.Main()
        ' The loan is entered through the Assign Loan form's own buttons, so the form's checks run
        ' and it writes loan_assign just as a user's entry would.
        main.AssignLoanToolStripMenuItem.PerformClick()
        Pump()
        Dim la = Forms.loan_assign
        la.btn_add.PerformClick()
        la.cmb_emp.SelectedIndex = la.cmb_emp.FindStringExact("A1-Asha")
        la.cmb_loan.SelectedIndex = la.cmb_loan.FindStringExact("Advance")
        la.txt_amt.Text = "5000"
        ' The balance is typed equal to the amount, so nothing has been repaid yet. The 1000
        ' instalment is what a generated month deducts: 5000 becomes 4000 after May.
        la.txt_bal.Text = "5000"
        la.txt_ins.Text = "1000"
        la.btn_save.PerformClick()
        la.Close()
        Pump()
        ' The save's confirmation is cleared here, so tests that expect an empty Messages list see
        ' only what their own steps raise.
        Messages.Clear()
        ' Checks the fixture before any salary is generated, so that the later checks for 4000
        ' measure exactly one instalment.
        Assert.Equal(5000, CInt(Scalar("select bal from loan_assign where emp_id='1' and lid=1")))
        Return main
    End Function

    Private Function OpenSalary(ByVal main As Global.EPF.MDIParent1) As Global.EPF.Salary_generation
        ' e1 opens Salary Generation, and the form is then used through its default instance,
        ' Forms.Salary_generation.
        main.e1.PerformClick()
        Pump()
        Dim f = Forms.Salary_generation
        ' Index 5 selects the month that the helpers read back as mon=5. Pump lets the form handle
        ' that selection before the caller uses it.
        f.cmb_month.SelectedIndex = 5
        Pump()
        Return f
    End Function

    Private Sub Pick(ByVal f As Global.EPF.Salary_generation, ByVal name As String)
        ' Rewinds to the first record only when the form is not already there, so the scan below
        ' always starts from the top.
        If f.bMgr.Position > 0 Then f.btn_first.PerformClick()
        ' The loop takes at most Count steps with Next, so a name that is never shown ends the
        ' loop and fails the assertion instead of looping forever.
        For i As Integer = 1 To f.bMgr.Count
            If f.txt_name.Text = name Then Exit For
            f.btn_next.PerformClick()
        Next
        Assert.Equal(name, f.txt_name.Text)
        ' Pumping here lets the events raised by the navigation be handled before the caller
        ' presses the next button.
        Pump(2)
    End Sub

    ' Add, type the worked days (the weekly offs come from the month's Sundays), Save.
    Private Sub Generate(ByVal f As Global.EPF.Salary_generation, ByVal name As String, ByVal workedDays As Integer)
        Pick(f, name)
        f.btn_add.PerformClick()
        ' Only the worked days are typed. For May 2024 the four Sundays are added on, so 27
        ' becomes 31 paid days and 19 becomes 23.
        f.txt_w_days.Text = workedDays.ToString()
        f.btn_save.PerformClick()
        Pump(2)
    End Sub

    Private Function Sal(ByVal emp As String, ByVal col As String) As Integer
        ' col is pasted into the SQL, so it must be a real sal_gen column. CInt rounds the stored
        ' amount to a whole number, with halves going to the even number.
        Return CInt(Scalar("select " & col & " from sal_gen where mon=5 and emp_id='" & emp & "'"))
    End Function

    Private Function Dtg(ByVal emp As String, ByVal head As String) As Integer
        ' The head is matched by its allowance_master name (Basic, HRA, PF, ESI, HRA Exempt), so a
        ' head is found only under that exact name.
        Return CInt(Scalar("select d.amt from sal_gen_dtg d join allowance_master m on m.id=d.a_id where d.mon=5 and d.emp_id='" & emp & "' and m.name='" & head & "'"))
    End Function

    ' Works the salary screen with one system_setup switch set to Yes, and sets it back to No after.
    Private Sub WithSwitchOn(ByVal main As Global.EPF.MDIParent1, ByVal switch As String, ByVal work As Action(Of Global.EPF.Salary_generation))
        ' switch is pasted in as a column name of system_setup, and the update sets it on every
        ' row of that table.
        Scalar("update system_setup set " & switch & "='Yes'")
        ' system_set reloads the switches into the program. Without it, the opened form would
        ' still see the old value.
        Global.EPF.Module1.system_set()
        Dim f = OpenSalary(main)
        Try
            work(f)
        Finally
            f.Close()
            ' This runs in Finally, so the switch goes back to No even when an assertion inside
            ' work fails, and later tests start with it off.
            Scalar("update system_setup set " & switch & "='No'")
            Global.EPF.Module1.system_set()
            Pump()
        End Try
    End Sub

    <Fact>
    Public Sub SalaryGeneration_ForAMonth_StoresTheFiguresOfTheRules()
        ' Messages is cleared first, so the empty-join check below covers only this test's three
        ' saves.
        Messages.Clear()
        Dim f = OpenSalary(NewStaff("Salary Works"))
        Try
            Generate(f, "Asha", 27)
            Generate(f, "Bala", 19)
            Generate(f, "Chitra", 27)
            Assert.Equal("", String.Join("|", Messages))
            ' A: 20000 + HRA 3000; PF 12% of the 15000 ceiling; gross over 21000, so no ESI; loan 1000.
            Assert.Equal({31, 23000, 1800, 0, 2800, 20200}, {Sal("1", "p_days"), Sal("1", "gross_sal"), Sal("1", "ot"), Sal("1", "esi"), Sal("1", "tot_ded"), Sal("1", "net_pay")})
            ' Together with the row above: 27 + 4 Sundays = 31 paid days, so Basic is the full
            ' 20000. Deductions are PF 1800 + instalment 1000 = 2800, so net is 23000 − 2800 =
            ' 20200. sal_gen's ot column holds the same 1800 as the PF head.
            Assert.Equal({20000, 3000, 1800, 0}, {Dtg("1", "Basic"), Dtg("1", "HRA"), Dtg("1", "PF"), Dtg("1", "ESI")})
            Assert.Equal(1000, CDbl(Scalar("select ins from sal_gen_loan where mon=5 and emp_id='1'")))
            ' The loan checks are for A only. B has no loan, so B's 1135 of deductions are PF 1068
            ' + ESI 67, and B's net is 8903 − 1135 = 7768.
            Assert.Equal(4000, CDbl(Scalar("select bal from loan_assign where emp_id='1'")))
            ' B: 12000 / 31 * 23 = 8903; PF 1068.36 -> 1068; ESI 0.75% = 66.77 up to 67.
            Assert.Equal({23, 8903, 1068, 67, 1135, 7768}, {Sal("2", "p_days"), Sal("2", "gross_sal"), Sal("2", "ot"), Sal("2", "esi"), Sal("2", "tot_ded"), Sal("2", "net_pay")})
            ' C: no PF, no ESI.
            Assert.Equal({15000, 0, 0, 15000}, {Sal("3", "gross_sal"), Sal("3", "ot"), Sal("3", "esi"), Sal("3", "net_pay")})
        Finally
            f.Close()
            Pump()
        End Try
    End Sub

    <Fact>
    Public Sub Regenerating_AfterEditingTheDays_ReplacesTheMonthAndKeepsTheLoanBalance()
        Messages.Clear()
        Dim f = OpenSalary(NewStaff("Salary Edits"))
        Try
            ' A is generated once here, and the edit below must overwrite that month rather than
            ' add a second one.
            Generate(f, "Asha", 27)
            ' Stepping to Bala and back to Asha returns to A's saved record before Edit is
            ' pressed.
            Pick(f, "Bala")
            Pick(f, "Asha")
            f.btn_edit.PerformClick()
            ' 25 worked days + 4 Sundays = 29 paid days.
            f.txt_w_days.Text = "25"
            f.btn_save.PerformClick()
            Pump(2)
            Assert.Equal("", String.Join("|", Messages))
            ' 20000 / 31 * 29 = 18710 (+ HRA 3000 = 21710, still over the ESI limit).
            Assert.Equal({29, 21710, 1800, 0, 2800, 18910}, {Sal("1", "p_days"), Sal("1", "gross_sal"), Sal("1", "ot"), Sal("1", "esi"), Sal("1", "tot_ded"), Sal("1", "net_pay")})
            ' Basic is prorated the same way as gross, while HRA stays at the fixed 3000.
            ' Deductions stay at PF 1800 + loan 1000 = 2800, so net is 21710 − 2800 = 18910.
            Assert.Equal(18710, Dtg("1", "Basic"))
            ' There is still one sal_gen row and one loan row for May, so the save replaced the
            ' month.
            Assert.Equal(1, CInt(Scalar("select count(*) from sal_gen where mon=5")))
            Assert.Equal(1, CInt(Scalar("select count(*) from sal_gen_loan where mon=5")))
            ' The instalment is not taken a second time: the balance is 4000, not 3000.
            Assert.Equal(4000, CInt(Scalar("select bal from loan_assign where emp_id='1'")))
        Finally
            f.Close()
            Pump()
        End Try
    End Sub

    ' With auto HRA, the deduction linked to HRA holds the exemption worked out from the rent, its fixed amount.
    <Fact>
    Public Sub HraExemption_StaysTheSameEachTimeTheMonthIsWorkedOut()
        Dim main = EpfApp.Main()
        EpfApp.NewCompany("Hra Works")
        ' Both heads carry the link 'HRA': head 30 is the allowance and head 31 is the deduction
        ' that holds the exemption. Neither head feeds ESI or EPF.
        Scalar("insert into allowance_master (id, name, type, cal, status, esi, epf, link, cal_type) values " &
               "(30, 'HRA', 'Allowance', 'Monthly', 'User', 'No', 'No', 'HRA', 'Additon/Subtraction'), (31, 'HRA Exempt', 'Deduction', 'Monthly', 'User', 'No', 'No', 'HRA', 'Additon/Subtraction')")
        ' ESI and EPF are off, so the only figures in play are the basic and the two HRA heads.
        Scalar("insert into employee_detail (emp_id, emp_code, emp_name, basic_pay, esi_status, epf_status, dob) values ('1', 'H1', 'Hema', 20000, 'No', 'No', '1990-01-01')")
        ' The 10000 fixed on HRA Exempt is the rent that the exemption is worked from, not the
        ' amount deducted.
        Scalar("insert into allowance_fix (emp_id, a_id, amt) values ('1', 30, 9000), ('1', 31, 10000)")
        WithSwitchOn(main, "auto_hra", Sub(f)
                                           Generate(f, "Hema", 27)
                                           ' The least of HRA 9000, 40% of basic 8000, and rent 10000 less 10% of basic 8000.
                                           Assert.Equal(8000, Dtg("1", "HRA Exempt"))
                                           ' Overtime hours work the month out again without reloading the fixed amounts.
                                           f.btn_edit.PerformClick()
                                           ' Typing an hour and then clearing it makes the form
                                           ' work the month out again while leaving overtime at
                                           ' zero.
                                           f.txt_ot_hour.Text = "1"
                                           f.txt_ot_hour.Text = "0"
                                           f.btn_save.PerformClick()
                                           Pump(2)
                                           ' If the stored 8000 were taken as the rent, the third
                                           ' figure would be 8000 − 2000 = 6000. Getting 8000
                                           ' again shows the second pass works from the 10000
                                           ' rent.
                                           Assert.Equal(8000, Dtg("1", "HRA Exempt"))
                                       End Sub)
    End Sub

    ' Without a PAN, a yearly income over 10 lakh is taxed at 30% of the whole.
    <Fact>
    Public Sub Tds_WithoutPanAboveTenLakh_DeductsThirtyPercent()
        Dim main = EpfApp.Main()
        EpfApp.NewCompany("Tds Works")
        ' No PAN is set on the row, and ESI and EPF are off, so the yearly figure comes from the
        ' basic alone: 100000 × 12.
        Scalar("insert into employee_detail (emp_id, emp_code, emp_name, basic_pay, esi_status, epf_status, dob) values ('1', 'T1', 'Tara', 100000, 'No', 'No', '1990-01-01')")
        WithSwitchOn(main, "tds", Sub(f)
                                      ' Saving the month with the tds switch on writes a tds_cal
                                      ' row for May.
                                      Generate(f, "Tara", 27)
                                      ' 100000 a month is 1200000 a year: 30% is 360000, 30000 a month.
                                      Assert.Equal(30000, CInt(Scalar("select tax from tds_cal where mon=5 and emp_id='1'")))
                                  End Sub)
    End Sub

    <Fact>
    Public Sub DaAndOvertime_FromTheirMenus_StoreTheAmounts()
        Messages.Clear()
        Dim main = EpfApp.Main()
        EpfApp.NewCompany("Overtime Works")
        ' da_status is the only status set on this employee.
        Scalar("insert into employee_detail (emp_id, emp_code, emp_name, basic_pay, da_status) values ('1', 'D1', 'Dev', 15000, 'Yes')")
        ' Both switches are set and reloaded so that menu items e4 (DA) and e5 (overtime) become
        ' available.
        Scalar("update system_setup set da='Yes', ovt='Yes'")
        Global.EPF.Module1.system_set()
        Try
            Assert.True(main.e4.Available AndAlso main.e5.Available)
            main.e4.PerformClick()
            Pump()
            Dim da = Forms.da_calculation
            ' DA is entered at index 4 of this screen's month list. The overtime screen at index 5
            ' then shows the 500, so the two lists reach the same month.
            da.cmb_month.SelectedIndex = 4
            da.txt_amt.Text = "500"
            ' Button1 adds the DA, and the total box then shows 500 as the only DA for that month.
            da.Button1.PerformClick()
            Assert.Equal("DA Added Successfully", LastMessage())
            Assert.Equal("500", da.txt_tot_da.Text)
            da.Close()

            main.e5.PerformClick()
            Pump()
            Dim ot = Forms.overtime
            ot.cmb_month.SelectedIndex = 5
            ' The overtime screen picks up the DA, which goes into the day rate used below.
            Assert.Equal("500", ot.txt_da.Text)
            ot.btn_add.PerformClick()
            ot.txt_ot_days.Text = "2"
            ot.txt_ot_hour.Text = "4"
            ' 2 overtime days and 4 hours at rate 2.
            ot.txt_ot_rate.Text = "2"
            ot.btn_save.PerformClick()
            ot.Close()
            Pump()
            ' (15000 + 500) / 31 = 500 a day: 2 days 1000 + 4 hours 250, twice = 2500; ESI 1.75% = 43.75 up to 44.
            Assert.Equal({2500, 44, 2456}, {CInt(Scalar("select ot_amt from overtime where mon=5")), CInt(Scalar("select esi from overtime where mon=5")), CInt(Scalar("select net_amt from overtime where mon=5"))})
        Finally
            ' The switches are turned off in Finally so that a failed assertion leaves no extra
            ' menus on for the next test.
            Scalar("update system_setup set da='No', ovt='No'")
            Global.EPF.Module1.system_set()
        End Try
    End Sub

    <Fact>
    Public Sub ExpenseRegister_ForAMonthsSalary_StoresThePassedAmount()
        Messages.Clear()
        Dim main = NewStaff("Expense Works")
        Dim f = OpenSalary(main)
        ' Only Chitra's May salary is generated, so the expense register lists a single row.
        Generate(f, "Chitra", 27)
        f.Close()
        ' exp is switched on after the salary is generated, and e3 is checked only after
        ' system_set has reloaded it.
        Scalar("update system_setup set exp='Yes'")
        Global.EPF.Module1.system_set()
        Try
            Assert.True(main.e3.Available)
            main.e3.PerformClick()
            Pump()
            Dim x = Forms.expense_register_new
            x.cmb_month.SelectedIndex = 5
            Assert.Equal(1, x.dtg_cash.Rows.Count)
            ' Column 2 holds the employee's name.
            Assert.Equal("Chitra", CStr(x.dtg_cash.Rows(0).Cells(2).Value))
            ' Claimed 1200, deducted 200: passed 1000, which also goes to the month's salary row.
            x.dtg_cash.Rows(0).Cells(4).Value = 1200
            ' Column 4 is the amount claimed and column 7 is the amount deducted.
            x.dtg_cash.Rows(0).Cells(7).Value = 200
            ' Making column 7 the current cell and then ending an edit there runs the grid's
            ' end-of-edit handling, which works out the passed amount and stores it.
            x.dtg_cash.CurrentCell = x.dtg_cash.Rows(0).Cells(7)
            x.dtg_cash.BeginEdit(False)
            x.dtg_cash.EndEdit()
            Pump(2)
            x.Close()
            Assert.Equal(1000, CInt(Scalar("select amt_pass from expense_master where mon=5 and emp_id='3'")))
            ' The same 1000 lands in sal_gen's exp column for employee 3.
            Assert.Equal(1000, Sal("3", "exp"))
        Finally
            Scalar("update system_setup set exp='No'")
            Global.EPF.Module1.system_set()
        End Try
    End Sub

    <Fact>
    Public Sub DayWise_NamesEachDayOfTheMonthByItsWeekday()
        Dim f = OpenSalary(NewStaff("Day Works"))
        Try
            Pick(f, "Asha")
            Dim firstDay As String = ""
            ' This is registered before the link is raised. The callback copies the weekday cell
            ' of row 0 in dtg_day into firstDay.
            WhenOpen("student_atten", Sub(d) firstDay = CStr(CType(d.Controls.Find("dtg_day", True)(0), DataGridView).Rows(0).Cells(1).Value))
            ' The protected OnLinkClicked is raised with the label's first link, just as a click
            ' on it would.
            Raise(f.lnk1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.lnk1.Links(0)))
            ' 1 May 2024 was a Wednesday.
            Assert.Equal("Wednesday", firstDay)
        Finally
            f.Close()
            Pump()
        End Try
    End Sub

    <Fact>
    Public Sub LoanDetail_ShowsTheBalanceLeftAfterTheInstalments()
        Dim f = OpenSalary(NewStaff("Loan Works"))
        Try
            Generate(f, "Asha", 27)
            Dim balance As String = ""
            ' Single requires exactly one row labelled "Balance" in dtg_loan, and its second cell
            ' is the amount shown.
            WhenOpen("advance", Sub(d) balance = CStr(CType(d.Controls.Find("dtg_loan", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "Balance").Cells(1).Value))
            ' Clicking row 0 of the salary form's loan grid opens the advance form.
            ClickCell(f.dtg_loan, 0)
            ' 5000 lent, May's instalment of 1000 paid.
            Assert.Equal("4000", balance)
        Finally
            f.Close()
            Pump()
        End Try
    End Sub

    ' Assign Loan's Save with the employee left on " --Select Any-- " stores no loan.
    <Fact>
    Public Sub AssignLoan_WithNoEmployeeChosen_SavesNoLoan()
        Messages.Clear()
        Dim main = EpfApp.Main()
        EpfApp.NewCompany("Loan Checks")
        Scalar("insert into loan_master (id, name) values (1, 'Advance')")
        main.AssignLoanToolStripMenuItem.PerformClick()
        Pump()
        Dim la = Forms.loan_assign
        la.btn_add.PerformClick()
        ' The loan and the amount are filled in, but cmb_emp is left as Add set it.
        la.cmb_loan.SelectedIndex = la.cmb_loan.FindStringExact("Advance")
        la.txt_amt.Text = "5000"
        la.btn_save.PerformClick()
        la.Close()
        Pump()
        Assert.Equal("Please Select Employee", LastMessage())
        ' count(*) comes back as a Long, hence 0L.
        Assert.Equal(0L, Scalar("select count(*) from loan_assign"))
    End Sub

    ' Find with the code of an employee who has left says so and stays on the shown employee.
    <Fact>
    Public Sub Find_TheCodeOfAnEmployeeWhoHasLeft_IsRefused()
        Dim main = NewStaff("Find Works")
        ' Lata's leave_date falls before May, so by the salary month she has left.
        Scalar("insert into employee_detail (emp_id, emp_code, emp_name, leave_date) values ('4', 'L4', 'Lata', '2024-04-30')")
        Dim f = OpenSalary(main)
        Try
            Pick(f, "Bala")
            ' The callback fills in the find form's code and presses Show once the form opens from
            ' btn_find.
            WhenOpen("find_record", Sub(d)
                                        Forms.find_record.txt_code.Text = "L4"
                                        Forms.find_record.btn_show.PerformClick()
                                    End Sub)
            f.btn_find.PerformClick()
            Pump()
            Assert.Equal("Incorrect Employee Code", LastMessage())
            ' The record shown is still Bala's.
            Assert.Equal("Bala", f.txt_name.Text)
        Finally
            f.Close()
            Pump()
        End Try
    End Sub

    <Fact>
    Public Sub SalaryGeneration_WithNoEmployees_RefusesToAdd()
        Messages.Clear()
        Dim main = EpfApp.Main()
        EpfApp.NewCompany("Empty Works")
        Dim f = OpenSalary(main)
        Try
            ' With no employees, the navigator reads "0 of 0" and Next is off.
            Assert.Equal("0 of 0", f.lbl_p_no.Text)
            Assert.False(f.btn_next.Enabled)
            f.btn_add.PerformClick()
            Pump(2)
            ' With no record shown, Add gives the left-employee message and Save stays disabled.
            Assert.Equal("You Cannot Enter Record For Leaved Employee", LastMessage())
            Assert.False(f.btn_save.Enabled)
        Finally
            f.Close()
            Pump()
        End Try
    End Sub

End Class
