Public Class SalaryTests

    ' A company with three employees for May 2024 (31 days, 4 Sundays): A above the ESI limit with a
    ' fixed HRA and a loan, B under ESI, C with neither PF nor ESI.
    Private Function NewStaff(ByVal name As String) As Global.EPF.MDIParent1
        EpfApp.NewCompany(name)
        Scalar("insert into allowance_master (id, name, type, cal, status, esi, epf, cal_type) values (30, 'HRA', 'Allowance', 'Monthly', 'User', 'Yes', 'No', 'Additon/Subtraction')")
        Scalar("insert into employee_detail (emp_id, emp_code, emp_name, basic_pay, esi_status, epf_status, dob) values " &
               "('1', 'A1', 'Asha', 20000, 'Yes', 'Yes', '1990-01-01'), ('2', 'B2', 'Bala', 12000, 'Yes', 'Yes', '1990-01-01'), ('3', 'C3', 'Chitra', 15000, 'No', 'No', '1990-01-01')")
        Scalar("insert into allowance_fix (emp_id, a_id, amt) values ('1', 30, 3000)")
        Scalar("insert into loan_master (id, name) values (1, 'Advance')")
        Scalar("insert into loan_assign (lid, emp_id, amt, ins, bal) values (1, '1', 5000, 1000, 5000)")
        Return EpfApp.Main()
    End Function

    Private Function OpenSalary(ByVal main As Global.EPF.MDIParent1) As Global.EPF.Salary_generation
        main.e1.PerformClick()
        Pump()
        Dim f = Forms.Salary_generation
        f.cmb_month.SelectedIndex = 5
        Pump()
        Return f
    End Function

    Private Sub Pick(ByVal f As Global.EPF.Salary_generation, ByVal name As String)
        If f.bMgr.Position > 0 Then f.btn_first.PerformClick()
        While f.txt_name.Text <> name
            f.btn_next.PerformClick()
        End While
        Pump(2)
    End Sub

    ' Add, type the worked days (the weekly offs come from the month's Sundays), Save.
    Private Sub Generate(ByVal f As Global.EPF.Salary_generation, ByVal name As String, ByVal workedDays As Integer)
        Pick(f, name)
        f.btn_add.PerformClick()
        f.txt_w_days.Text = workedDays.ToString()
        f.btn_save.PerformClick()
        Pump(2)
    End Sub

    Private Function Sal(ByVal emp As String, ByVal col As String) As Integer
        Return CInt(Scalar("select " & col & " from sal_gen where mon=5 and emp_id='" & emp & "'"))
    End Function

    Private Function Dtg(ByVal emp As String, ByVal head As String) As Integer
        Return CInt(Scalar("select d.amt from sal_gen_dtg d join allowance_master m on m.id=d.a_id where d.mon=5 and d.emp_id='" & emp & "' and m.name='" & head & "'"))
    End Function

    <Fact>
    Public Sub SalaryGeneration_ForAMonth_StoresTheFiguresOfTheRules()
        Messages.Clear()
        Dim f = OpenSalary(NewStaff("Salary Works"))
        Try
            Generate(f, "Asha", 27)
            Generate(f, "Bala", 19)
            Generate(f, "Chitra", 27)
            Assert.Equal("", String.Join("|", Messages))
            ' A: 20000 + HRA 3000; PF 12% of the 15000 ceiling; gross over 21000, so no ESI; loan 1000.
            Assert.Equal({31, 23000, 1800, 0, 2800, 20200}, {Sal("1", "p_days"), Sal("1", "gross_sal"), Sal("1", "ot"), Sal("1", "esi"), Sal("1", "tot_ded"), Sal("1", "net_pay")})
            Assert.Equal({20000, 3000, 1800, 0}, {Dtg("1", "Basic"), Dtg("1", "HRA"), Dtg("1", "PF"), Dtg("1", "ESI")})
            Assert.Equal(1000, CDbl(Scalar("select ins from sal_gen_loan where mon=5 and emp_id='1'")))
            Assert.Equal(4000, CDbl(Scalar("select bal from loan_assign where emp_id='1'")))
            ' B: 12000 / 31 * 23 = 8903; PF 1068.36 -> 1068; ESI 0.75% = 66.77 up to 67.
            Assert.Equal({23, 8903, 1068, 67, 1135, 7768}, {Sal("2", "p_days"), Sal("2", "gross_sal"), Sal("2", "ot"), Sal("2", "esi"), Sal("2", "tot_ded"), Sal("2", "net_pay")})
            ' C: no PF, no ESI.
            Assert.Equal({15000, 0, 0, 15000}, {Sal("3", "gross_sal"), Sal("3", "ot"), Sal("3", "esi"), Sal("3", "net_pay")})
            Assert.Equal("3 of 3", f.lbl_t_emp.Text)
        Finally
            f.Close()
            Pump()
        End Try
    End Sub

End Class
