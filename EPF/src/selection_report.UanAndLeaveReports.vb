' Builds Crystal Reports for payroll, UAN/PF forms, ESI inspection, leave and ID cards. Each
' method loads MySQL rows into a report object and shows it in the viewer passed as cr. Every
' method replaces the shared ds, rpt and cmd objects and reuses adp and conn, so only the last
' report built stays bound. The order inside each method matters: fill the DataSet, bind it with
' SetDataSource, set any report parameters, then assign ReportSource and call Refresh. Several
' queries splice Module1.Employee_Id_Report_new into an IN list, so it must hold a comma-separated
' list of at least one id.
Imports MySql.Data.MySqlClient
Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the monthly salary register from a UNION ALL. The first branch gives one row per
    ''' employee with c14 = 0. The second gives one total row with c14 = 1. Ordering by c14 and then
    ''' c13 (basic) descending lists employees from highest basic down, with the total row last.
    ''' </summary>
    Sub Salar_Report_Lanteria(ByVal cr As Object)
        ' Sets ds to a new DataSet so rows from an earlier report are not carried into this one.
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_salary_register_lanteria

        ' c1 and c2 pack employee details into comma lists for the report to split. Dates stored
        ' as 01/01/1900 print as blank. When SYS_DAY_WISE_OPTION is "Yes", c3 takes one_day_sal
        ' instead of cal_basic. c5 is "w_days,w_off,leaves,lwi" with leaves = el+cl+sl+fl; for
        ' example, 26, 4, el 1, cl 1, sl 0, fl 0 and lwi 0 give "26,4,2,0". Allowance and
        ' deduction names and amounts are group_concat-ed in a_id order, so the nth name lines up
        ' with the nth amount. Deductions named PF are left out. In the total branch, each
        ' allowance or deduction is summed across the selected employees before it is
        ' concatenated.
        cmd = New MySqlCommand("select logo as logo1,f.c_name,f.address as c_address,concat(e.emp_name,',',e.f_name,',',ifnull(d.designation,''),',',e.epf,'  ',e.esi,',',e.contact) as c1, concat(ifnull(m.department,''),',',if(date_format(doj,'%d/%m/%Y')='01/01/1900','', date_format(doj,'%d/%m/%Y')),',', if(date_format(dob,'%d/%m/%Y')='01/01/1900','', date_format(dob,'%d/%m/%Y')),',',documentnumber,',',uan) as c2, " & _
                               IIf(SYS_DAY_WISE_OPTION = "Yes", "s.one_day_sal", "cal_basic") & _
                               " as c3,s.basic as c13, " & _
                               "all_amount as c4,all_name as c4_name,convert(concat(w_days,',',w_off,',',el+cl+sl+fl,',',lwi),char) as c5,p_days as c5_1,ett_sal as c6, " & _
                               "convert(concat(ot_hour,',',ot_days,',',ot_rate,',',ot_amt),char) as c7,gross_sal as c8,convert(concat(ot,',',ett,',',tss),char)  as c9,ded_amount as c10,ded_name as c10_name, " & _
                               "tot_ded as c11,net_pay as c12 ,0 as c14 " & _
                               "FROM  sal_gen s " & _
                               "left join employee_detail e on e.emp_id=s.emp_id " & _
                               "left join designation_master d on d.id=e.designation " & _
                               "left join department_master m on m.id=e.department " & _
                               "cross join firm_detail f " & _
                               " Left Join " & _
                               "(SELECT s.emp_id,convert(group_concat(s.amt ORDER BY a_id),char) as all_amount,convert(group_concat(a.name ORDER BY a_id),char) as all_name " & _
                               "FROM sal_gen_dtg s " & _
                               "left join allowance_master a on a.id=s.a_id " & _
                               "where s.mon=@mon and s.status='Allowance' " & _
                               "group by emp_id) sall on sall.emp_id=s.emp_id " & _
                               "Left Join " & _
                               "(SELECT s.emp_id,convert(group_concat(s.amt ORDER BY a_id),char) as ded_amount,convert(group_concat(a.name ORDER BY a_id),char) as ded_name " & _
                               "FROM sal_gen_dtg s " & _
                               "left join allowance_master a on a.id=s.a_id " & _
                               "where s.mon=@mon and s.status='deduction' and a.name<>'PF' " & _
                               "group by emp_id) sded on sded.emp_id=s.emp_id " & _
                               "where s.mon = @mon and s.emp_id in (" & _
                               Module1.Employee_Id_Report_new & _
                               ")  " & _
                               "group by s.mon,s.emp_id " & _
                               "       union all " & _
                               "select logo as logo1,f.c_name,f.address as c_address,'Total' as c1, " & _
                               "           'Total' as c2," & _
                               IIf(SYS_DAY_WISE_OPTION = "Yes", "s.one_day_sal", "sum(cal_basic)") & _
                               "  as c3,sum(s.basic) as c13, " & _
                               "all_amount as c4,all_name as c4_name,convert(concat(sum(w_days),',',sum(w_off),',',sum(el)+sum(cl)+sum(sl)+sum(fl),',',sum(lwi)),char) as c5,sum(p_days) as c5_1,sum(ett_sal) as c6, " & _
                               "convert(concat(sum(ot_hour),',',sum(ot_days),',',sum(ot_rate),',',sum(ot_amt)),char) as c7,sum(gross_sal) as c8,convert(concat(sum(ot),',',sum(ett),',',sum(tss)),char)  as c9, " & _
                               "ded_amount as c10,ded_name as c10_name, " & _
                               "sum(tot_ded) as c11,sum(net_pay) as c12,1 as c14 " & _
                               "FROM  sal_gen s " & _
                               "left join employee_detail e on e.emp_id=s.emp_id " & _
                               "left join designation_master d on d.id=e.designation " & _
                               "left join department_master m on m.id=e.department " & _
                               "cross join firm_detail f " & _
                               "cross Join " & _
                               "(SELECT convert(group_concat(amt ORDER BY a_id),char) as all_amount,convert(group_concat(name ORDER BY a_id),char) as all_name from( " & _
                               "SELECT sum(s.amt) as amt,a.name,s.a_id " & _
                               "FROM sal_gen_dtg s " & _
                               "left join allowance_master a on a.id=s.a_id " & _
                               "where s.mon=@mon  and s.emp_id in (" & _
                               Module1.Employee_Id_Report_new & _
                               ")  and s.status='Allowance' " & _
                               "group by s.a_id) aa) sall " & _
                               "cross Join " & _
                               "(SELECT convert(group_concat(amt ORDER BY a_id),char) as ded_amount,convert(group_concat(name ORDER BY a_id),char) as ded_name from( " & _
                               "SELECT sum(s.amt) as amt,a.name,s.a_id " & _
                               "FROM sal_gen_dtg s " & _
                               "left join allowance_master a on a.id=s.a_id " & _
                               "where s.mon=@mon and s.emp_id in (" & _
                               Module1.Employee_Id_Report_new & _
                               ") and s.status='deduction' and a.name<>'PF' " & _
                               "group by s.a_id) aa) sded " & _
                               "where s.mon = @mon  and s.emp_id in (" & _
                               Module1.Employee_Id_Report_new & _
                               ")  order by c14,c13 desc ", conn)
        ' The month combo's SelectedIndex is bound as @mon, so an item's list position must equal
        ' the month number stored in sal_gen.mon.
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        Dim cv As New CrystalDecisions.Shared.ParameterValues
        Dim dv As New CrystalDecisions.Shared.ParameterDiscreteValue

        ' Report parameter "h" is the heading text, built from the month shown in the combo.
        dv.Value = "Salary Register of Month " & Employee_Report.cmb_month.Text
        With rpt.DataDefinition.ParameterFields.Item("h")
            cv = .CurrentValues
            cv.Clear()
            cv.Add(dv)
            .ApplyCurrentValues(cv)
        End With
        Dim cv1 As New CrystalDecisions.Shared.ParameterValues
        Dim dv1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Report parameter "d" passes "Y" or "N" so the layout matches the c3 column chosen in the
        ' query.
        dv1.Value = IIf(SYS_DAY_WISE_OPTION = "Yes", "Y", "N")
        With rpt.DataDefinition.ParameterFields.Item("d")
            cv1 = .CurrentValues
            cv1.Clear()
            cv1.Add(dv1)
            .ApplyCurrentValues(cv1)
        End With
        cr.ReportSource = rpt
        cr.Refresh()

    End Sub
    ''' <summary>
    ''' Fills the composite Form 19/10C/31 report for the employee picked in selectemployee_uan. The
    ''' old PF number is built only when the UAN is blank: 'PN/', then 7 characters of the firm EPF
    ''' code starting at position 6, then the employee EPF. For example, firm 'AAAAA1111111' and
    ''' employee '42' give 'PN/1111111/42'. s_name takes f_name when rel1 is 'F' or 'S' and is blank
    ''' otherwise. Dates of 01/01/1900 print as blank.
    ''' </summary>
    Sub CompositeForm(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_form19_10c_31

        cmd = New MySqlCommand("SELECT e.contact,e.uan,ucase(e.emp_name) as emp_name,e.address as emp_address,e.pincode,f.address ,f.pin_code as c_pin,if(e.uan='',concat('PN/',substring(f.epf,6,7),'/',e.epf),'') as epf_no,if(date_format(dob,'%d/%m/%Y')='01/01/1900','',date_format(dob,'%d/%m/%Y')) as dob,if(date_format(doj,'%d/%m/%Y')='01/01/1900','',date_format(doj,'%d/%m/%Y')) as doj," & _
                               "    if(date_format(leave_date,'%d/%m/%Y')='01/01/1900','',date_format(leave_date,'%d/%m/%Y'))  as leave_date," & _
                               "ucase(e.pan) as pan,concat(bank,',',branch) as bank,acc_no,ucase(bank_ifs_code) as bank_ifsc_code,if(rel1='F',f_name,if(rel1='S',f_name,'')) as s_name,f_name, m_name FROM employee_detail e left join firm_detail f on f.id where emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("emp_id", selectemployee_uan.emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

    ''' <summary>
    ''' UAN declaration report for one employee. Unlike CompositeForm, it builds epf_no from the
    ''' firm and employee EPF codes whether or not a UAN is present.
    ''' </summary>
    Sub rpt_uan_declare(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_uan_declare
        'rept for uan
        cmd = New MySqlCommand("SELECT e.contact,e.uan,e.emp_name,e.address as emp_address,e.pincode,f.address ,f.pin_code as c_pin,concat('PN/',substring(f.epf,6,7),'/',e.epf)  as epf_no FROM employee_detail e  left join firm_detail f on f.id   where emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("emp_id", selectemployee_uan.emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Form 31 UAN report for one employee, with contact, address and firm pin only and no PF
    ''' number.
    ''' </summary>
    Sub rpt_31_uan(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_from31_uan
        'rept for uan
        cmd = New MySqlCommand("SELECT e.contact,e.uan,e.emp_name,e.address as emp_address,e.pincode,f.address ,f.pin_code as c_pin FROM employee_detail e  left join firm_detail f on f.id   where emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("emp_id", selectemployee_uan.emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' ESI inspection summary with one row per value of sal_gen.mon across all salary rows, ordered
    ''' by year1 and mon. Employees with a non-empty ESI number count as ex_count. Blank or NULL
    ''' ones count as un_ex_count, and gross salary is split the same way. esi_paid is 4.75% of the
    ''' ESI wage plus the employee contribution, rounded up. For example, an ESI wage of 100000 and
    ''' a contribution of 1750 give 4750 + 1750 = 6500.
    ''' </summary>
    Sub ESI_Inspection(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_esi_inspection_report
        cmd = New MySqlCommand("select c.c_name as comp_name,c.address as comp_add,MONTHNAME(STR_TO_DATE(mon, '%m'))as month,sum(if ((e.esi<>''),1,0)) as ex_count, sum(if ((e.esi=''  or e.esi is null),1,0)) as un_ex_count,sum(1) as tot_emp, " & _
                               "sum(if ((e.esi<>'' ),gross_sal,0)) as ex_sal, sum(if ((e.esi=''  or e.esi is null),gross_sal,0)) as un_ex_sal, sum(gross_sal) as tot_sal,sum(s.esi) as esi_contrib,ceil((sum(esi_sal)*4.75)/100+sum(s.esi)) as esi_paid, " & _
                               "sum(esi_sal) as esi_wage from sal_gen s " & _
                               "left join employee_detail e on e.emp_id=s.emp_id  " & _
                               "left join firm_detail c on c.id " & _
                               "group by mon " & _
                               "order by year1,mon ", conn)
        cmd.Parameters.AddWithValue("emp_id", selectemployee_uan.emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Form 19 UAN report for one employee. s1 is the first 5 characters of the firm EPF code, a
    ''' slash, the next 7, a slash and the employee EPF. A leave date of 01/01/1900 prints as blank,
    ''' but doj is printed as stored.
    ''' </summary>
    Sub rpt_19_uan(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_uan_19
        'rept for uan
        cmd = New MySqlCommand("SELECT  concat(substring(f.epf,1,5),'/',substring(f.epf,6,7),'/',e.epf ) as s1,e.contact,e.uan,ucase(e.emp_name) as emp_name, date_format(e.doj,'%d/%m/%Y') as doj, " & _
                               " if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y'))  as leave_date, " & _
                               " e.address,e.pincode,e.pan FROM employee_detail e LEFT JOIN firm_detail f on f.id  where emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("emp_id", selectemployee_uan.emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

    ''' <summary>
    ''' Form 10C UAN report. It uses the same s1 and date rules as rpt_19_uan but does not include
    ''' PAN.
    ''' </summary>
    Sub rpt_10c_uan(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_uan_10c
        'rept for uan
        cmd = New MySqlCommand("SELECT  concat(substring(f.epf,1,5),'/',substring(f.epf,6,7),'/',e.epf ) as s1,e.contact,e.uan,ucase(e.emp_name) as emp_name, date_format(e.doj,'%d/%m/%Y') as doj,  if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y'))  as leave_date, " & _
                               " e.address,e.pincode FROM employee_detail e LEFT JOIN firm_detail f on f.id  where emp_id=@emp_id", conn)

        cmd.Parameters.AddWithValue("emp_id", selectemployee_uan.emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Leave-with-wages report covering every salary month of the selected employees, grouped per
    ''' employee and month and ordered by sal_gen id. No month filter is applied. CL counts only in
    ''' months with at least 15 working days; for example, w_days 12 with cl 1 adds 0. EL is summed
    ''' without a condition. cal_basic is the employee master basic, while basic_pay is the basic
    ''' stored on the salary row.
    ''' </summary>
    Sub Leave_Wage_monthly(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_leave_with_wage_new
        cmd = New MySqlCommand("SELECT e.basic_pay as cal_basic, e.emp_id, e.emp_code, e.emp_name, e.f_name, s.w_days , sum(s.el) as el, sum(if(s.w_days<15,0,s.cl)) as cl, s.gross_sal, s.basic as basic_pay, e.leave_date, doj, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.c_name as comp_name, f.phone as comp_phone, f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation  left join firm_detail f on f.id=f.id where s.emp_id in (" & Module1.Employee_Id_Report_new & ") " & _
                             " group by s.emp_id,s.mon order by s.id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        Dim cv As New CrystalDecisions.Shared.ParameterValues
        Dim dv As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Report parameter "h" receives the year typed on the main MDI form.
        dv.Value = MDIParent1.txt_year.Text
        With rpt.DataDefinition.ParameterFields.Item("h")
            cv = .CurrentValues
            cv.Clear()
            cv.Add(dv)
            .ApplyCurrentValues(cv)
        End With
        cr.ReportSource = rpt
        cr.Refresh()

    End Sub
    ''' <summary>
    ''' Leave register listing EL, CL and SL taken per employee per month. The month number is
    ''' turned into its English name by the CASE expression. The allowed totals tot_cl, tot_el and
    ''' tot_sl come from system_setup, which is attached to every row because its join condition
    ''' compares ss.id with itself.
    ''' </summary>
    Sub leave_register(ByVal cr As Object)
        rpt = New rpt_leave_register
        ds = New DataSet
        ds.Clear()
        Dim mon As String = Employee_Report.cmb_month.SelectedIndex

        cmd = New MySqlCommand("select  case s.mon when 1 then 'January' when 2 then 'February' when 3 then 'March' when 4 then 'April' when 5 then 'May' when 6 then 'June' when 7 then 'July' when 8 then 'August' when 9 then 'September' when 10 then 'October' " & _
                               " when 11 then 'November' when 12 then 'December' end as mon_idx,f.c_name,f.address,ss.cl as tot_cl,ss.el as tot_el,ss.sl as tot_sl,e.doj,e.emp_name,s.mon,e.emp_code,s.emp_id,s.el,s.cl,s.sl from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join system_setup ss on ss.id=ss.id left join firm_detail f on f.id=f.id where e.emp_id in (" & Module1.Employee_Id_Report_new & ")   group by s.emp_id, s.mon", conn)

        adp.SelectCommand = cmd
        adp.Fill(ds, "report_wage_register")
        rpt.SetDataSource(ds.Tables("report_wage_register"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Prints ID cards for the selected employees in name order. Employee fields are renamed to the
    ''' card's field names: emp_code as adm_no, designation as course, department as course_dur,
    ''' branch as batch, and picture as s_img. The firm name and logo are attached to every row.
    ''' </summary>
    Sub ID_CARD(ByVal cr As Object)
        rpt = New rpt_student_id_Card
        ds = New DataSet
        ds.Clear()
        Dim mon As String = Employee_Report.cmb_month.SelectedIndex
        cmd = New MySqlCommand("select f.c_name as cmp_name,e.emp_code as adm_no,d.designation as course,b.name as batch,dep.department as course_dur,e.dob,e.doj as reg_date,upper(e.emp_name) as name,f.logo,e.picture as s_img from employee_detail e left join designation_master d on d.id=e.designation left join department_master dep on dep.id=e.department left join branch_master b on b.id=e.branch1 left join firm_detail f on f.id=f.id where e.emp_id in (" & Module1.Employee_Id_Report_new & ")  order by e.emp_name", conn)

        adp.SelectCommand = cmd
        adp.Fill(ds, "report_wage_register")
        rpt.SetDataSource(ds.Tables("report_wage_register"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
End Class
