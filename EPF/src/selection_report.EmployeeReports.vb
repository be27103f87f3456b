' Builds Crystal Reports for employee-level payroll reports. Each method queries the MySQL payroll
' tables, fills a DataSet table named "challanECR", binds it to a new report object and shows it
' in the viewer passed in as cr. All methods share the form-level conn, cmd, adp, ds and rpt, so
' each one resets ds and replaces rpt and cmd before use. Most also filter on the comma-separated
' id list in Employee_Id_Report_new. Leave_Wage is the only multi-database path: it builds a temp
' table from April–December of the current session, appends January–March rows from the prior
' session's database for the same employer, then reconnects and aggregates. The other filters come
' from controls on other forms, such as a month index, a report type or a date range.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces the leave-with-wage report. conn must already point at the current session's
    ''' database, because the temp table is created there and tbl1 records that name.
    ''' </summary>
    Sub Leave_Wage(ByVal cr)
        Try
            ' Any earlier copy of the temp table is dropped first so the create below cannot
            ' collide. The empty Catch lets a first run continue when the table does not exist.
            cmd = New MySqlCommand("drop table sal_gen_tmp_leave", conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Each employee gets one row summed over months 4–12. A month's cl counts only when that
        ' month has at least 15 working days. A leave_date stored as 01/01/1900 becomes an empty
        ' string.
        cmd = New MySqlCommand("create table`sal_gen_tmp_leave` as SELECT e.emp_id, e.emp_code, e.emp_name, e.f_name, sum(s.w_days) as w_days, sum(s.el) as el, sum(if(s.w_days<15,0,s.cl)) as cl, e.basic_pay,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as leave_date, doj, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where s.emp_id in (" & Employee_Id_Report_new & ") and s.mon in (4,5,6,7,8,9,10,11,12) group by s.emp_id order by e.emp_name, e.emp_id", conn)

        cmd.ExecuteNonQuery()

        Dim tbl1 As String = ""
        Dim year1 As String = ""
        Dim year_ As String
        ' Keeps the current database name so the later insert can address its temp table by full
        ' name, and so the connection can be switched back at the end.
        tbl1 = CURRENT_DATABASE
        Dim ys = MDIParent1.txt_year.Text
        Dim s1() As String = ys.Split("-")
        ' The previous session label is derived by subtracting 1 from each half, for example
        ' "2023-2024" splits into "2023" and "2024", giving "2022-2023". The text needs a hyphen
        ' with numeric parts on both sides.
        year_ = s1(0) - 1 & "-" & s1(1) - 1
        Dim ds_data As DataSet
        ds_data = New DataSet
        ds_data.Clear()
        ' Every database whose name starts with "payroll" is listed. Each one is a candidate for
        ' the previous session.
        cmd = New MySqlCommand("show databases like 'payroll%'", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_data, "data")
        Dim FLAG As Boolean = False
        For i = 0 To ds_data.Tables("data").Rows.Count - 1
            Dim DB_NAME As String = ds_data.Tables("data").Rows(i).Item(0)
            ' Takes the 9 characters starting at offset 11 of the database name and compares them
            ' with the previous label in underscore form, for example "2022_2023". Substring
            ' throws for any listed name shorter than 20 characters.
            If DB_NAME.Substring(11, 9) = year_.Replace("-", "_") Then
                Dim NAME_ = ""
                ' Switches conn to the candidate database so that database's own firm name can be
                ' read.
                Call connection_for_session(ds_data.Tables("data").Rows(i).Item(0))
                cmd = New MySqlCommand("select c_name as name from firm_detail", conn)
                reader = cmd.ExecuteReader
                ' Only the first firm_detail row is read. If the table is empty, NAME_ stays
                ' empty.
                If reader.Read Then
                    NAME_ = LCase(Trim(reader(0).ToString))
                End If
                reader.Close()
                ' Trimmed, case-insensitive comparison with the employer text. Among several
                ' databases for the same year, only the ones for this employer qualify.
                If NAME_ = Trim(LCase(MDIParent1.txt_employer.Text)) Then
                    FLAG = True
                    year1 = ds_data.Tables("data").Rows(i).Item(0)

                    Call connection_for_session(year1)

                    ' Appends January–March (months 1–3) rows into the temp table in the current
                    ' database. There is no column list, so the select's column order must match
                    ' the create above exactly.
                    cmd = New MySqlCommand("insert into `" & tbl1 & "`.`sal_gen_tmp_leave` SELECT e.emp_id, e.emp_code, e.emp_name, e.f_name, sum(s.w_days) as w_days, sum(s.el) as el, sum(if(s.w_days<15,0,s.cl)) as cl, e.basic_pay, if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as  leave_date, doj, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where s.emp_id in (" & Employee_Id_Report_new & ") and s.mon in (1,2,3) group by s.emp_id order by e.emp_name, e.emp_id", conn)


                    cmd.ExecuteNonQuery()
                    ' The connection is closed after each matched database. The next
                    ' connection_for_session call is what connects again.
                    conn.Close()

                End If

            End If
        Next

        ds = New DataSet
        ds.Clear()
        ' Returns to the original database, where the temp table lives.
        Call connection_for_session(tbl1)
        rpt = New rpt_leave_with_wage_employee
        ' Groups again per employee, so an employee's rows from both periods collapse into one.
        ' For example, temp rows with w_days 200 and 70 and cl 5 and 2 give w_days 270 and cl 7.
        ' The 15-day rule is now checked against each temp row's summed w_days.
        cmd = New MySqlCommand("SELECT emp_id, emp_code, emp_name, f_name, sum(w_days) as w_days, sum(el) as el, sum(if(w_days<15,0,cl)) as cl, basic_pay, leave_date, doj, convert(year,char) as year, mon,  comp_name, comp_phone,  comp_address, comp_city, comp_state, comp_email, logo from sal_gen_tmp_leave where emp_id in (" & Employee_Id_Report_new & ") group by emp_id order by emp_name, emp_id", conn)
        adp.SelectCommand = cmd
        ' "challanECR" is the data table name every report in this class binds to.
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Lists overtime days, hours, rate and amount per salary row for the selected employees in one
    ''' month.
    ''' </summary>
    Sub Overtime_Report(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_overtime
        cmd = New MySqlCommand("SELECT e.emp_id, e.emp_code, e.emp_name, e.f_name, s.ot_days, s.ot_hour, s.ot_rate, s.ot_amt, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where s.mon=@mon and s.emp_id in (" + Employee_Id_Report_new + ") order by e.emp_name, e.emp_id", conn)
        ' The combo's SelectedIndex is passed directly as the month number. The items must
        ' therefore be ordered so that the index equals the value stored in sal_gen.mon.
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Lists every employee with epf_status 'No' for the month chosen on Employer_Report. The
    ''' employee id list is not applied here.
    ''' </summary>
    Sub EMP_No_PF(ByVal cr)
        ds = New DataSet
        ds.Clear()
        ' Reuses the senior-citizen layout. Only the heading parameter set below tells the two
        ' reports apart.
        rpt = New rpt_senior_cityzen
        cmd = New MySqlCommand("SELECT convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, e.emp_id, e.emp_code, e.emp_name, e.f_name, s.cal_basic, s.arrear, s.gross_sal, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where e.epf_status='No' and s.mon=@mon  order by e.emp_name, e.emp_id", conn)
        cmd.Parameters.AddWithValue("@mon", Employer_Report.cmb_month.SelectedIndex)

        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))


        ' The report parameter "h" carries the heading text.
        Dim pval As New CrystalDecisions.Shared.ParameterValues
        Dim disc_val1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        disc_val1.Value = "Employee Without PF Deduction"
        Dim pfield1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
        Dim pfielf1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
        pfield1 = rpt.DataDefinition.ParameterFields
        pfielf1 = pfield1.Item("h")
        pval = pfielf1.CurrentValues
        ' The current values are cleared before the single heading is added, so the parameter ends
        ' up holding exactly one discrete value.
        pval.Clear()
        pval.Add(disc_val1)
        pfielf1.ApplyCurrentValues(pval)


        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Lists EPF members aged 58 or more for the month chosen on Employer_Report. It uses the same
    ''' layout as EMP_No_PF with a different heading.
    ''' </summary>
    Sub Senior_City(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_senior_cityzen
        Dim disc_val1 As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim pfield1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
        Dim pfielf1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
        Dim pval As CrystalDecisions.Shared.ParameterValues
        Dim str = "SELECT convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, e.emp_id, e.emp_code, e.emp_name, e.f_name, s.cal_basic, s.arrear, s.gross_sal,convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal) as age, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal)>58 and s.mon=@mon and e.epf_status='Yes' order by e.emp_name, e.emp_id"

        ' Age is the year component of FROM_DAYS applied to the day difference between @now and
        ' dob. For example, a gap of about 21,200 days falls in year 58, so that employee is
        ' included. A dob of 01/01/1900 yields age 0, so that employee is excluded.
        cmd = New MySqlCommand("SELECT convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, e.emp_id, e.emp_code, e.emp_name, e.f_name, s.cal_basic, s.arrear, s.gross_sal,convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal) as age, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal)>=58 and s.mon=@mon and e.epf_status='Yes' order by e.emp_name, e.emp_id", conn)
        cmd.Parameters.AddWithValue("@mon", Employer_Report.cmb_month.SelectedIndex)
        ' Today's date without a time part feeds every @now reference in the query.
        cmd.Parameters.AddWithValue("now", Convert.ToDateTime(Date.Now.Date).Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))


        pval = New CrystalDecisions.Shared.ParameterValues
        disc_val1 = New CrystalDecisions.Shared.ParameterDiscreteValue
        disc_val1.Value = "Senior Citizen Report"

        pfield1 = rpt.DataDefinition.ParameterFields
        pfielf1 = pfield1.Item("h")
        pval = pfielf1.CurrentValues
        pval.Clear()
        pval.Add(disc_val1)
        pfielf1.ApplyCurrentValues(pval)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' cmb_type selects the list. Index 0 lists all employees, 1 those who joined within the date
    ''' range, 2 those who left within it, and 3 those still working, meaning leave_date is the
    ''' 1900-01-01 placeholder.
    ''' </summary>
    Sub Emp_List(ByVal cr)

        ds = New DataSet
        ds.Clear()
        ' Index 2 uses the leaving-date layouts. Every other index uses the general list layouts,
        ' and in both cases the user chooses portrait or landscape.
        If Employee_Report_left_join.cmb_type.SelectedIndex = 2 Then

            Dim ans = MsgBox("Do You Want to Print Landscape", MsgBoxStyle.YesNo)

            If ans = vbYes Then
                rpt = New rpt_emp_list_leave_land
            Else
                rpt = New rpt_emp_list_leave
            End If
        Else
            Dim ans = MsgBox("Do You Want to Print Landscape", MsgBoxStyle.YesNo)
            If ans = vbYes Then
                rpt = New rpt_emp_list_land
            Else
                rpt = New rpt_emp_list
            End If
        End If
        If Employee_Report_left_join.cmb_type.SelectedIndex = 3 Then
            ' Several columns are aliased onto report fields with other names, such as uan shown
            ' as remarks, documentnumber as leave_status and name as years_tot. The report reads
            ' them under these aliases.
            cmd = New MySqlCommand("SELECT  uan as remarks,documentnumber as leave_status,name as years_tot,e.leave_date, e.emp_id, e.emp_code, e.epf as epf_no, e.esi as esi_no, e.emp_name, e.f_name, d.designation, e.basic_pay, e.cate, e.doj, e.dob, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from employee_detail e left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where e.leave_date='1900-01-01 00:00:00' order by e.emp_name, e.emp_id", conn)

        Else
            ' IIf adds no condition for index 0, a doj range for index 1, and a leave_date range
            ' for any other index that reaches this branch.
            cmd = New MySqlCommand("SELECT  ifnull(email,'') as pan,ifnull(contact,'') as session, uan as remarks,documentnumber as leave_status,name as years_tot,e.leave_date, e.emp_id, e.emp_code, e.epf as epf_no, e.esi as esi_no, e.emp_name, e.f_name, d.designation, e.basic_pay, e.cate, e.doj, e.dob, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo from employee_detail e left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where 1=1 " & IIf(Employee_Report_left_join.cmb_type.SelectedIndex = 0, "", IIf(Employee_Report_left_join.cmb_type.SelectedIndex = 1, " and doj>=@from_date and doj<=@to_date ", " and leave_date>=@from_date and leave_date<=@to_date ")) & " order by e.emp_name, e.emp_id", conn)
        End If
        ' Date parameters are added only for the two indexes whose SQL contains @from_date and
        ' @to_date. Convert.ToDateTime throws when the text boxes do not hold a date.
        If Employee_Report_left_join.cmb_type.SelectedIndex = 1 Or Employee_Report_left_join.cmb_type.SelectedIndex = 2 Then
            cmd.Parameters.AddWithValue("@from_date", Convert.ToDateTime(Employee_Report_left_join.txt_from.Text).Date)
            cmd.Parameters.AddWithValue("@to_date", Convert.ToDateTime(Employee_Report_left_join.txt_to.Text).Date)

        End If
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Reports one loan type for the selected employees, either one row per deduction month or one
    ''' total row per employee.
    ''' </summary>
    Sub loan_report(ByVal cr)
        ds = New DataSet
        ds.Clear()
        If Employee_Report_loan.cmb_type.Text = "Month Wise" Then
            rpt = New rpt_loan
            ' The left join from loan_assign keeps employees who have an assigned loan but no
            ' deduction rows yet. For them, mon, ins and loan_add come back null.
            cmd = New MySqlCommand("SELECT e.emp_id, e.emp_code, l.name, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, s.ins, s.loan_add, e.emp_name, e.f_name, d.designation, " & _
                                       "       a.amt, a.amt_st, a.bal , f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email " & _
        "FROM loan_assign a left join sal_gen_loan s on a.lid=s.lid and a.emp_id=s.emp_id left join loan_master l on l.id=a.lid left join employee_detail e on e.emp_id=a.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where e.emp_id in (" & Employee_Id_Report_new & ") and l.id=@lid order by e.emp_name, e.emp_id, s.mon, s.year1", conn)
            cmd.Parameters.AddWithValue("@lid", Employee_Report_loan.cmb_loan.SelectedValue)
        Else
            rpt = New rpt_loan_emp
            ' Per-employee totals. ifnull turns missing deductions into 0, so an employee with no
            ' deductions still shows ins 0 and loan_add 0.
            cmd = New MySqlCommand("SELECT e.emp_id, e.emp_code, l.name, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, sum(ifnull(s.ins,0)) as ins, sum(ifnull(s.loan_add,0)) as loan_add, e.emp_name, e.f_name, d.designation, " & _
                                       "       a.amt, a.amt_st, a.bal , f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email " & _
        "FROM loan_assign a left join sal_gen_loan s on a.lid=s.lid and a.emp_id=s.emp_id left join loan_master l on l.id=a.lid left join employee_detail e on e.emp_id=a.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where e.emp_id in (" & Employee_Id_Report_new & ") and l.id=@lid group by e.emp_id order by e.emp_name, e.emp_id", conn)
            cmd.Parameters.AddWithValue("@lid", Employee_Report_loan.cmb_loan.SelectedValue)
        End If
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    Sub TDS_Summ(ByVal cr)
        ds = New DataSet
        ds.Clear()
        ' In month-wise mode, this first fill adds one "Previous" row per employee carrying
        ' tds_prev and basic_prev, with gross 0.
        If Employee_Report.cmb_type.Text = "Month Wise" Then
            rpt = New rpt_tds_summ_mon
            cmd = New MySqlCommand("SELECT 0 as  pen_wage ,e.tds_prev as pf_wage,f.session, f.logo, e.emp_id, e.emp_code, e.emp_name, e.f_name, d.designation, e.basic_prev as cal_basic, e.tds_prev as tds, 0 as gross_sal, convert(s.year1,char) as year,  'Previous' as  mon, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_state FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where e.emp_id in (" & Employee_Id_Report_new & ") group by s.emp_id order by e.emp_name", conn)
            adp.SelectCommand = cmd
            adp.Fill(ds, "challanECR")

        End If
        ' The second fill targets the same "challanECR" table, so the monthly rows are appended
        ' after the "Previous" rows rather than replacing them.
        If Employee_Report.cmb_type.Text = "Month Wise" Then
            rpt = New rpt_tds_summ_mon
            cmd = New MySqlCommand("SELECT s.tds_last as pen_wage ,s.tds_actual as pf_wage,f.session, f.logo, e.emp_id, e.emp_code, e.emp_name, e.f_name, d.designation, s.cal_basic, s.tds, s.gross_sal, convert(s.year1,char) as year,  MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_state FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where e.emp_id in (" & Employee_Id_Report_new & ") order by e.emp_name, s.year1,s.mon", conn)
        Else
            rpt = New rpt_tds_summ
            ' Totals per employee plus the previous-period carry-ins. For example, monthly tds of
            ' 1000, 1000 and 500 with tds_prev 2000 gives tds 4500. Only s.tds is wrapped in
            ' ifnull.
            cmd = New MySqlCommand("SELECT sum(s.tds_actual)+e.tds_prev as pf_wage,f.session, f.logo, e.emp_id, e.emp_code, e.emp_name, e.f_name, d.designation, sum(cal_basic)+e.basic_prev as cal_basic, sum(gross_sal) as gross_sal, sum(ifnull(s.tds,0))+e.tds_prev  as tds, convert(s.year1,char) as year,   f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_state FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id where e.emp_id in (" & Employee_Id_Report_new & ") group by s.emp_id order by e.emp_name", conn)

        End If
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    Sub gratuity_report1(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_gratuity
        ' Marks an employee as 'Left' unless leave_date is the 1900-01-01 placeholder. years_tot
        ' is the difference of calendar years only, so joining in any month of one year and
        ' leaving in any month seven years later gives 7. It is 0 when either date is the
        ' placeholder.
        cmd = New MySqlCommand("SELECT e.emp_code, e.emp_name, d.designation, if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob  , if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as leave_date  , if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','Continue','Left') as leave_status  , if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj  , IF(date_format(e.doj,'%d/%m/%Y')='01/01/1900',0,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900',0,YEAR(leave_date) - YEAR(doj))) AS years_tot  , basic_pay ,f.logo, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_state from employee_detail e left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id  where e.emp_id in (" & Employee_Id_Report_new & ") order by e.emp_name", conn)

        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
End Class
