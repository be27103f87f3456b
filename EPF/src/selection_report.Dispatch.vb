' Picks a report builder from the string in REPORTVAR and hands it the report viewer passed in as
' cr. The two ESI builders shown here fill the class-level ds through the shared adp, cmd and
' conn, using a MySQL query over sal_gen. The query is parameterised from the month and gender
' combo boxes on Employer_Report. The result is bound to a new report object in rpt, and the
' viewer is then refreshed. REPORTVAR and the Employer_Report selections must be set before
' marge_all is called.
Imports MySql.Data.MySqlClient
Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters are untyped, so cr is late-bound and each builder sets ReportSource on it
    ''' without a compile-time check. The flag is reset first and set to True only after the Select
    ''' finishes, so a builder that throws leaves it False.
    ''' </summary>
    Private Function marge_all(ByVal cr, ByVal status, ByVal op) As Boolean
        flag = False
        ' An unmatched REPORTVAR falls through without running anything, yet the function still
        ' returns True. Several keys share a builder: both "Compu" and "Compu_annu" run Compu.
        Select Case REPORTVAR

            Case "Challan_ECR"
                Challan_ECR(cr)
            Case "Salary_Register"
                ' This case exports the salary grid to Excel instead of filling cr.
                grid_salary_register.Report_IN_EXCEL()
            Case "Deduc_Report"
                Deduc_Report(cr)
            Case "ESI_Form_7"
                ESI_Form_7(cr)
            Case "ESI_Summary"
                ESI_Summary(cr)
            Case "ESI_Challan"
                ESI_Challan(cr)

            Case "Pay_Slip"
                Pay_Slip_RPT(cr)
            Case "Bonus_Report_RPT"
                Bonus_Report_RPT(cr)
            Case "Gratuity_Report"
                gratuity_report1(cr)
            Case "TDS_Summ"
                TDS_Summ(cr)
            Case "Loan_Report"

                loan_report(cr)
            Case "Emp_List"
                Emp_List(cr)
            Case "Senior_City"
                Senior_City(cr)
            Case "EMP_No_PF"
                EMP_No_PF(cr)
            Case "Overtime_Report"
                Overtime_Report(cr)
            Case "Leave_Wage"
                Leave_Wage(cr)
            Case "Due_Incre"
                Due_Incre(cr)
            Case "Form_20"
                Form_20(cr)
            Case "Exp_Register"
                Exp_Register(cr)
            Case "Inc_Report"
                Inc_Report(cr)
            Case "Form_3A"
                form_3a(cr)
            Case "Form_2A"
                Form_2A(cr)
            Case "Form_5"
                Form_5(cr)
            Case "form_13"
                form_13(cr)
            Case "Form_6A"
                Form_6A(cr)
            Case "form_19"
                form_19(cr)
            Case "Form_10"
                Form_10(cr)
            Case "Form10C"
                Form10C(cr)
            Case "Form13R"
                Form13R(cr)
            Case "Coverage"
                Coverage(cr)
            Case "Compu"
                Compu(cr)
            Case "Form_10C_rev"
                Form_10C_rev(cr)
            Case "Form_10D"
                Form_10D(cr)
            Case "Compu_annu"
                Compu(cr)
            Case "Compu_annu_new"
                Compu_new(cr)
            Case "Without_pan"
                Without_pan(cr)
            Case "Salary_Accounts"
                Salary_Accounts(cr)
            Case "Salary_Accounts_New"
                Salary_Accounts_new(cr)
            Case "ID_CARD"
                ID_CARD(cr)
            Case "Salar_Report"
                Salary_register(cr)
            Case "uan_detail"
                uan_detail(cr)
            Case "leave_register"
                leave_register(cr)
            Case "inspection_report"
                inspection_report(cr)
            Case "Salary_Report_all_wise"
                Salary_Report_all_wise(cr)
            Case "Salary_Report_all_wise2"
                Salary_Report_all_wise2(cr)
            Case "Leave_Wage_monthly"
                Leave_Wage_monthly(cr)
            Case "rpt_10c_uan"
                rpt_10c_uan(cr)
            Case "rpt_19_uan"
                rpt_19_uan(cr)
            Case "ESI_Inspection"
                ESI_Inspection(cr)
            Case "rpt_31_uan"
                rpt_31_uan(cr)
            Case "rpt_uan_declare"
                rpt_uan_declare(cr)
            Case "CompositeForm"
                CompositeForm(cr)
            Case "Salar_Report_Mansa"
                Salar_Report_Lanteria(cr)
            Case "ESI_Detail"
                ESI_Detail(cr)
            Case "ESI_Detail_Inspection"
                ESI_Detail_Inspection(cr)
        End Select
        ' The return value only shows that dispatch finished, not that any report was produced.
        flag = True
        Return flag
    End Function

    Sub ESI_Detail(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_esi_detail
        ' The cross join repeats each salary row once per firm_detail row, so one firm row gives
        ' one line per employee. With a left join, salary rows with no matching employee still
        ' appear with empty employee fields. Only rows with a positive ESI deduction are listed.
        cmd = New MySqlCommand("SELECT @month_name as month,e.emp_code,e.emp_name,e.f_name,e.esi,s.Esi_sal as esi_sal,s.esi as amount,f.c_name as firm_name,s.p_days as DataColumn1 FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id cross join firm_detail f where s.mon=@mon and s.esi>0", conn)
        cmd.Parameters.AddWithValue("month_name", Employer_Report.cmb_month.Text)
        ' The combo's zero-based SelectedIndex is matched against s.mon, so the first listed month
        ' matches mon = 0.
        cmd.Parameters.AddWithValue("mon", Employer_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        ' The table name challanECR is the one the report is bound to in the next line, so the two
        ' must match.
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

    Sub ESI_Detail_Inspection(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_esi_detail_inspection
        ' Index 0 of the gender combo means no gender filter. Unlike ESI_Detail, no esi>0
        ' condition is applied, so employees without an ESI deduction are listed too.
        If Employer_Report.cmb_gender.SelectedIndex = 0 Then
            ' When Esi_sal is zero or less, gross pay is shown instead; for example, Esi_sal 0
            ' with gross_sal 15000 reports 15000.
            cmd = New MySqlCommand("SELECT @month_name as month,e.emp_code,e.emp_name,e.f_name,e.esi,if(s.Esi_sal>0,Esi_sal,gross_sal) as esi_sal,s.esi as amount,f.c_name as firm_name,s.p_days as DataColumn4 FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id cross join firm_detail f where s.mon=@mon", conn)
        Else
            ' Comparing e.sex in the WHERE clause drops salary rows that have no employee match,
            ' because their e.sex is null.
            cmd = New MySqlCommand("SELECT @month_name as month,e.emp_code,e.emp_name,e.f_name,e.esi,if(s.Esi_sal>0,Esi_sal,gross_sal) as esi_sal,s.esi as amount,f.c_name as firm_name,s.p_days as DataColumn4 FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id cross join firm_detail f where s.mon=@mon and e.sex=@sex", conn)
        End If
        cmd.Parameters.AddWithValue("month_name", Employer_Report.cmb_month.Text)
        cmd.Parameters.AddWithValue("mon", Employer_Report.cmb_month.SelectedIndex)
        ' The sex parameter is added in both branches; only the filtered query refers to it.
        cmd.Parameters.AddWithValue("sex", Employer_Report.cmb_gender.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

End Class
