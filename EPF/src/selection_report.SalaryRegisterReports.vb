' Builds Crystal Reports documents from payroll data in MySQL and hands each one to the viewer
' passed in as cr. Most methods follow the same sequence: create the report object, fill a fresh
' DataSet through the shared adapter adp, bind the named table with SetDataSource, set a report
' parameter where the layout needs one, then assign ReportSource and refresh. The month filter
' comes from Employee_Report.cmb_month and the employee filter from the comma-separated
' Employee_Id_Report_new. Several methods skip the query and bind tables that are already built,
' such as tb_for_report or the tables on selectemployee. Each call reassigns the shared rpt, ds
' and cmd, so they always hold the last report built.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Monthly summary built from three nested queries. The innermost totals sal_gen per year1 and
    ''' mon and builds date1 as '01/MM/YYYY', padding a one-digit month so '5' becomes '05'. The
    ''' middle query sets dol1 by testing date1 against three cut-off dates from newest to oldest,
    ''' so the first cut-off reached decides the band; anything older is 'No'. The outer query
    ''' groups on the same keys, so each SUM sees a single month's total.
    ''' </summary>
    Public Sub inspection_report(ByVal cr As Object)
        rpt = New rpt_inspection
        ds = New DataSet
        ds.Clear()
        Dim am As String = Employee_Report.cmb_month.SelectedIndex
        ' Worked example with an epf_sal total of 200000. acc2 is 1000 for 'New' (0.5%), 1300 for
        ' 'Nothing' (0.65%), 1700 for 'Yes' (0.85%) and 2200 for 'No' (1.1%). The first three
        ' bands never drop below 500, and a zero total gives 50 or 65 in the first two. For acc22
        ' the same total gives 20: 'Yes' is raised to its floor of 200, 'No' stays at 20, and
        ' 'New' and 'Nothing' are 0. acc21 is 0.5% of the tss_sal total.
        cmd = New MySqlCommand("select *,dol1," & _
                               "CASE  WHEN dol1 = 'New' THEN CASE  WHEN ROUND(SUM(epf_sal)) = 0 THEN 50 " & _
                               " WHEN ROUND((SUM(epf_sal) * 0.5) / 100) > 500 THEN ROUND((SUM(epf_sal) * 0.5) / 100)" & _
                               " ELSE 500  End WHEN dol1 = 'Nothing' THEN  CASE  WHEN ROUND(SUM(epf_sal)) = 0 THEN 65 " & _
                               " WHEN ROUND((SUM(epf_sal) * 0.65) / 100) > 500 THEN ROUND((SUM(epf_sal) * 0.65) / 100) " & _
                               " ELSE 500  End  WHEN dol1 = 'Yes' THEN CASE WHEN ROUND((SUM(epf_sal) * 0.85) / 100) > 500 THEN ROUND((SUM(epf_sal) * 0.85) / 100) " & _
                               " ELSE 500   End  WHEN dol1 = 'No' THEN CASE   WHEN ROUND((SUM(epf_sal) * 1.1) / 100) = 0 THEN 0  ELSE ROUND((SUM(epf_sal) * 1.1) / 100)  " & _
                               "End ELSE 0 END AS acc2 ,CASE WHEN dol1 = 'New' THEN 0  WHEN dol1 = 'Nothing' THEN 0 WHEN dol1 = 'Yes' THEN  CASE   WHEN (SUM(epf_sal) * 0.01) / 100 > 200 THEN ROUND((SUM(epf_sal) * 0.01) / 100) " &
                               " ELSE 200   End ELSE  CASE   WHEN (SUM(epf_sal) * 0.01) / 100 = 0 THEN 25  ELSE ROUND((SUM(epf_sal) * 0.01) / 100)   End END AS acc22, " & _
                               "round(sum(tss_sal)*0.5/100) as acc21 from " & _
                               " (select *,CASE  WHEN STR_TO_DATE(date1, '%d/%m/%Y') >= " & _
                               "STR_TO_DATE('01/06/2018', '%d/%m/%Y') THEN 'New' " & _
                               " WHEN STR_TO_DATE(date1, '%d/%m/%Y') >= STR_TO_DATE('01/04/2017', '%d/%m/%Y') THEN 'Nothing'  " & _
                               " WHEN STR_TO_DATE(date1, '%d/%m/%Y') >= STR_TO_DATE('01/01/2015', '%d/%m/%Y') THEN 'Yes'   " & _
                               " ELSE 'No'  END AS dol1 from" & _
                               " (  SELECT  f.c_name,f.address,f.city,sum(if(e.epf_status='No',s.cal_basic,0)) as exem_sal, f.logo," & _
                               "sum(if(e.epf_status='Yes',s.cal_basic,0)) as unexem_sal, " & _
                               " sum(s.cal_basic) as cal_basic, sum(s.epf_sal) as pf_wage, sum(s.ett_sal) as pen_wage, " & _
                               "sum(s.tss_sal) as edli_wage, sum(s.ot) as ot,  " & _
                               " sum(s.ett) as ett,  sum(s.tss) as tss, f.c_name as comp_name, f.epf as comp_epf, " & _
                               "convert(s.year1,char) as year,  MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, " & _
                               " f.address as comp_address, f.city as comp_city, f.state as comp_state, " & _
                               " count(s.emp_id) as tot_emp,sum(if(e.epf_status='No',1,0)) as exem_emp, " & _
                               " sum(if(e.epf_status='Yes',1,0)) as unexem_emp, sum(epf_sal) as epf_sal,s.year1, " & _
                               "sum(tss_sal) as tss_sal,concat('01/',if(LENGTH (s.mon)>1,s.mon ,concat(0,s.mon)),'/',year1) as date1" & _
                               " FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id " & _
                               "left join firm_detail f on f.id=f.id" & _
                               " GROUP BY s.year1,s.mon) aa)bb GROUP BY year1,mon ORDER BY STR_TO_DATE(date1, '%d/%m/%Y')", conn)
        ' Ordering by the parsed date1 rather than the string keeps the months chronological
        ' across year boundaries.
        adp.SelectCommand = cmd

        ' The table name given to Fill must match the name looked up in SetDataSource; a mismatch
        ' makes ds.Tables return Nothing.
        adp.Fill(ds, "report_wage_register")
        rpt.SetDataSource(ds.Tables("report_wage_register"))

        ' Parameter "h" receives the year text from MDIParent1. CurrentValues is cleared before
        ' the single discrete value is added, so only one value remains. ApplyCurrentValues then
        ' commits it to the report definition.
        Dim cpv1 As New CrystalDecisions.Shared.ParameterValues
        Dim dpv1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        dpv1.Value = MDIParent1.txt_year.Text
        Dim crParameterFieldDefinitions As ParameterFieldDefinitions
        Dim crParameterFieldDefinition As ParameterFieldDefinition
        crParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        crParameterFieldDefinition = crParameterFieldDefinitions.Item("h")
        cpv1 = crParameterFieldDefinition.CurrentValues
        cpv1.Clear()
        cpv1.Add(dpv1)
        crParameterFieldDefinition.ApplyCurrentValues(cpv1)

        ' cr is typed As Object, so ReportSource and Refresh are bound late and resolved at run
        ' time; an object without them fails only when the line runs.
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub


    ''' <summary>
    ''' Lists every employee_detail row with UAN, bank and identity-document columns, with no month
    ''' or employee filter. The IFS code is aliased so it fills the report column DataColumn1.
    ''' </summary>
    Public Sub uan_detail(ByVal cr As Object)
        rpt = New rpt_uan_doc_detail
        ds = New DataSet
        ds.Clear()

        Dim am As String = Employee_Report.cmb_month.SelectedIndex

        cmd = New MySqlCommand("SELECT e.emp_code,e.emp_name,e.f_name,e.uan,e.bank,e.acc_no,e.bank_ifs_code as DataColumn1,e.documenttype,e.documentnumber, f.c_name,f.address,f.city,f.email_id " & _
                                " FROM employee_detail e " & _
                               " left join firm_detail f on f.id=f.id ", conn)
        adp.SelectCommand = cmd

        adp.Fill(ds, "report_wage_register")
        rpt.SetDataSource(ds.Tables("report_wage_register"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

    ''' <summary>
    ''' Returns one row per employee who has a sal_gen row for the chosen month; the WHERE on s.mon
    ''' drops the other employees even though the join is LEFT. Aliases reuse the report's column
    ''' names: contact fills session and bank_ifs_code fills mon. Because two columns are named
    ''' session, the adapter keeps the first name and gives the second a numeric suffix, so the
    ''' report's session field shows e.contact.
    ''' </summary>
    Public Sub Salary_Accounts(ByVal cr As Object)
        rpt = New rpt_salary_cam
        ds = New DataSet
        ds.Clear()

        Dim am As String = Employee_Report.cmb_month.SelectedIndex

        cmd = New MySqlCommand("select e.contact as session,e.emp_id,e.epf, e.emp_name, e.acc_no, bank_ifs_code as mon , s.net_pay, f.c_name, f.address, f.city, f.state , f.session, f.c_id from employee_detail e left join sal_gen s on s.emp_id=e.emp_id left join firm_detail f on f.c_id=f.c_id where  s.mon=@mon", conn)
        ' @mon receives SelectedIndex, the zero-based position in the list, so the position of
        ' each item must equal the month number stored in s.mon.
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "report_wage_register")
        rpt.SetDataSource(ds.Tables("report_wage_register"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub


    ''' <summary>
    ''' Same shape as Salary_Accounts but with a different layout and different aliases. The firm's
    ''' acc_no is the first column named epf, so it takes that name and e.epf is renamed with a
    ''' suffix; emp_code fills session.
    ''' </summary>
    Public Sub Salary_Accounts_new(ByVal cr As Object)
        rpt = New rpt_salary_cam2
        ds = New DataSet
        ds.Clear()

        Dim am As String = Employee_Report.cmb_month.SelectedIndex

        cmd = New MySqlCommand("select f.acc_no as epf, e.emp_code as session,e.emp_id,e.epf, e.emp_name, e.acc_no, bank_ifs_code as mon , s.net_pay, f.c_name, f.address, f.city, f.state , f.session, f.c_id from employee_detail e left join sal_gen s on s.emp_id=e.emp_id left join firm_detail f on f.c_id=f.c_id where  s.mon=@mon", conn)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "report_wage_register")
        rpt.SetDataSource(ds.Tables("report_wage_register"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

    ''' <summary>
    ''' Per-employee salary register for the chosen month, limited to the ids in
    ''' Employee_Id_Report_new. The "d" parameter gets the month's display text, while the query
    ''' filters on its index.
    ''' </summary>
    Public Sub Salary_Report_all_wise2(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_salary_register_all_wise2
        ' Employee_Id_Report_new is spliced into two IN lists, so it must be a non-empty,
        ' comma-separated list of ids; an empty value produces IN (), which MySQL rejects. The dtg
        ' subquery turns sal_gen_dtg rows into one row per employee, with medical, conveyance and
        ' HRA totals matched by allowance name; an allowance with any other name counts toward
        ' none of them. DataColumn30 is 4.75% of esi_sal, so 20000 gives 950. Sorting on
        ' emp_code+0 compares codes as numbers, so 9 comes before 10. The single @mon parameter
        ' fills both places it appears.
        cmd = New MySqlCommand("SELECT convert(s.ctc,decimal) as ctc,if (c.epf='','NA',c.epf) as c_epf,e.emp_code as code,round(s.esi_sal*4.75/100) as DataColumn30,e.esi as DataColumn23,dtg.med_all as DataColumn27,dtg.con_all as DataColumn28,dtg.hra_all as DataColumn29,e.epf as DataColumn24,e.uan as DataColumn25,e.ctc as DataColumn26,c.esi as c_esi,c.c_name,c.address,s.esi,dem.department,dm.designation,s.arrear,s.ot,s.ett,tss,s.gross_sal,s.p_days,s.w_days, round(s.w_off) as w_off,e.emp_name,e.f_name,e.designation,e.department,s.cal_basic as basic_pay FROM sal_gen s left join employee_detail e on s.emp_id=e.emp_id left join department_master d on d.id left join designation_master dm on dm.id=e.designation left join department_master dem on dem.id=e.department left join firm_detail c on c.id=c.id left join (SELECT s.emp_id,sum(if((a.name='medical allowance'),s.amt,0)) as med_all,sum(if((a.name='conveyance allowance'),s.amt,0)) as con_all, sum(if((a.name='HOUSE RENT ALLOWANCE'),s.amt,0)) as hra_all  FROM sal_gen_dtg s left join allowance_master a on s.a_id=a.id where s.emp_id in (" & _
                               (Employee_Id_Report_new) & _
                               ") and s.mon=@mon group by s.emp_id) dtg on dtg.emp_id=s.emp_id where e.emp_id in (" & _
                               (Employee_Id_Report_new) & _
                               ") and s.mon=@mon group by s.emp_id order by e.emp_code+0", conn)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        Dim cpv As New CrystalDecisions.Shared.ParameterValues
        Dim dpv As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The report receives the visible month text, not the index used in the SQL filter.
        dpv.Value = Employee_Report.cmb_month.Text
        Dim crParameterFieldDefinitions As ParameterFieldDefinitions
        Dim crParameterFieldDefinition As ParameterFieldDefinition
        crParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        crParameterFieldDefinition = crParameterFieldDefinitions.Item("d")
        cpv = crParameterFieldDefinition.CurrentValues
        cpv.Clear()
        cpv.Add(dpv)
        crParameterFieldDefinition.ApplyCurrentValues(cpv)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

    ''' <summary>
    ''' Same structure as Salary_Report_all_wise2, but adds logo, total deductions and joining date.
    ''' ot, ett and tss become 0 on rows where epf_covid_sch is 'Yes'. basic_pay is taken from
    ''' s.basic instead of s.cal_basic, and there are no ctc or 4.75% columns.
    ''' </summary>
    Public Sub Salary_Report_all_wise(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_salary_register_all_wise
        cmd = New MySqlCommand("SELECT logo,tot_ded as DataColumn36,e.doj as DataColumn31,c.address as DataColumn30, if (c.epf='','NA',c.epf) as c_epf,e.emp_code as code,e.esi as DataColumn23,dtg.med_all as DataColumn27,dtg.con_all as DataColumn28,dtg.hra_all as DataColumn29,e.epf as DataColumn24,e.uan as DataColumn25,e.ctc as DataColumn26,c.esi as c_esi,c.c_name,c.address,s.esi,dem.department,dm.designation,s.arrear,if(epf_covid_sch='Yes',0,s.ot) as ot,if(epf_covid_sch='Yes',0,s.ett) as ett,if(epf_covid_sch='Yes',0,s.tss) as tss,s.gross_sal,s.p_days,s.w_days, round(s.w_off) as w_off,e.emp_name,e.f_name,e.designation,e.department,s.basic as basic_pay FROM sal_gen s left join employee_detail e on s.emp_id=e.emp_id left join department_master d on d.id left join designation_master dm on dm.id=e.designation left join department_master dem on dem.id=e.department left join firm_detail c on c.id=c.id left join (SELECT s.emp_id,sum(if((a.name='medical allowance'),s.amt,0)) as med_all,sum(if((a.name='conveyance allowance'),s.amt,0)) as con_all, sum(if((a.name='HOUSE RENT ALLOWANCE'),s.amt,0)) as hra_all" & "  FROM sal_gen_dtg s left join allowance_master a on s.a_id=a.id where s.emp_id in (" & (Employee_Id_Report_new) & ") and s.mon=@mon group by s.emp_id) " & _
                   "dtg on dtg.emp_id=s.emp_id where e.emp_id in (" & (Employee_Id_Report_new) & ") and s.mon=@mon group by s.emp_id order by e.emp_code+0", conn)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        Dim cpv As New CrystalDecisions.Shared.ParameterValues
        Dim dpv As New CrystalDecisions.Shared.ParameterDiscreteValue
        dpv.Value = Employee_Report.cmb_month.Text
        Dim crParameterFieldDefinitions As ParameterFieldDefinitions
        Dim crParameterFieldDefinition As ParameterFieldDefinition
        crParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        crParameterFieldDefinition = crParameterFieldDefinitions.Item("d")
        cpv = crParameterFieldDefinition.CurrentValues
        cpv.Clear()
        cpv.Add(dpv)
        crParameterFieldDefinition.ApplyCurrentValues(cpv)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' A simpler register with no allowance breakdown. p_days and w_days are rounded to one
    ''' decimal, so 25.46 becomes 25.5, and w_off is rounded to a whole number.
    ''' </summary>
    Public Sub Salary_register(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_salary_register
        cmd = New MySqlCommand("SELECT if (c.epf='','NA',c.epf) as c_epf,e.emp_code as code,c.esi as c_esi,c.c_name,c.address,s.esi,dem.department,dm.designation,s.arrear,s.ot,s.ett,tss,s.gross_sal,round(s.p_days,1) as p_days,round(s.w_days,1) as w_days,round(s.w_off) as w_off,e.emp_name,e.f_name,e.designation,e.department,s.basic as basic_pay FROM sal_gen s  left join employee_detail e on s.emp_id=e.emp_id left join department_master d on d.id  left join designation_master dm on dm.id=e.designation left join department_master dem on dem.id=e.department left join firm_detail c on c.id=c.id where e.emp_id in (" & (Employee_Id_Report_new) & ") and s.mon=@mon group by s.emp_id order by e.emp_code+0", conn)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        Dim cpv As New CrystalDecisions.Shared.ParameterValues
        Dim dpv As New CrystalDecisions.Shared.ParameterDiscreteValue
        dpv.Value = Employee_Report.cmb_month.Text
        Dim crParameterFieldDefinitions As ParameterFieldDefinitions
        Dim crParameterFieldDefinition As ParameterFieldDefinition
        crParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        crParameterFieldDefinition = crParameterFieldDefinitions.Item("d")
        cpv = crParameterFieldDefinition.CurrentValues
        cpv.Clear()
        cpv.Add(dpv)
        crParameterFieldDefinition.ApplyCurrentValues(cpv)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Lists the selected employees whose pan is exactly the empty string; a NULL pan does not
    ''' equal '' and is left out. There is no month filter.
    ''' </summary>
    Public Sub Without_pan(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_without_pan
        cmd = New MySqlCommand("SELECT e.doj,e.dob,f.c_name,e.emp_code,e.emp_name,e.epf as epf_no,m.designation,d.department,f.c_name,f.address FROM  employee_detail e left join department_master d on d.id=e.department left join designation_master m on m.id= e.designation  left join firm_detail f on f.id=f.id where e.pan='' and e.emp_id in (" & (Employee_Id_Report_new) & ") order by e.emp_name, e.emp_id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub

    ''' <summary>
    ''' Runs no query: tb_for_report must already hold rows that match the rpt_compu schema when
    ''' this is called.
    ''' </summary>
    Public Sub Compu_new(ByVal cr As Object)
        rpt = New rpt_compu
        rpt.SetDataSource(tb_for_report)
        cr.ReportSource = rpt
    End Sub

    ''' <summary>
    ''' Chooses rpt_sal_register only when the employer text matches one fixed firm name exactly,
    ''' including case and spacing; any other text gets rpt_sal_register_LT.
    ''' </summary>
    Public Sub Salary_Regist(ByVal cr As Object)
        If MDIParent1.txt_employer.Text = "Torrivia Pharmaceuticals Ltd" Then
            rpt = New rpt_sal_register
        Else
            rpt = New rpt_sal_register_LT
        End If

        ' Removes the last row of the shared tb_for_report before binding. Each call removes one
        ' more row, and an empty table makes RemoveAt(-1) throw ArgumentOutOfRangeException.
        tb_for_report.Rows.RemoveAt(tb_for_report.Rows.Count - 1)
        rpt.SetDataSource(tb_for_report)
        Dim cpv As New CrystalDecisions.Shared.ParameterValues
        Dim dpv As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Parameter "d" is filled with the month's display text, as in the query-based registers.
        dpv.Value = Employee_Report.cmb_month.Text
        Dim crParameterFieldDefinitions As ParameterFieldDefinitions
        Dim crParameterFieldDefinition As ParameterFieldDefinition
        crParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        crParameterFieldDefinition = crParameterFieldDefinitions.Item("d")
        cpv = crParameterFieldDefinition.CurrentValues
        cpv.Clear()
        cpv.Add(dpv)
        crParameterFieldDefinition.ApplyCurrentValues(cpv)
        cr.ReportSource = rpt
    End Sub
    ''' <summary>
    ''' Binds tb_for_report unchanged to the rpt_compu_new layout; the table's columns must fit that
    ''' layout.
    ''' </summary>
    Public Sub Compu(ByVal cr As Object)
        rpt = New rpt_compu_new
        rpt.SetDataSource(tb_for_report)
        cr.ReportSource = rpt
    End Sub
    ''' <summary>
    ''' Binds selectemployee.tb directly, so that table's columns must match the Form10d schema.
    ''' </summary>
    Public Sub Form_10D(ByVal cr As Object)
        rpt = New Form10d
        rpt.SetDataSource(selectemployee.tb)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Binds selectemployee.dd directly to Form19.
    ''' </summary>
    Public Sub form_19(ByVal cr As Object)
        rpt = New Form19
        rpt.SetDataSource(selectemployee.dd)
        cr.ReportSource = rpt
    End Sub
    ''' <summary>
    ''' For each selected employee with a sal_gen row for the chosen month, returns cal_basic,
    ''' joining date and firm status. Sorting by name and then emp_id keeps employees with the same
    ''' name in a stable order.
    ''' </summary>
    Public Sub Coverage(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_coverage
        cmd = New MySqlCommand("SELECT  f.c_name as cmp_name1, f.address as cmp_address , f.status, s.cal_basic, e.doj, e.emp_name, e.f_name " & _
                                " FROM sal_gen s " & _
                                " LEFT  JOIN  employee_detail e on e.emp_id=s.emp_id " & _
                                " LEFT  JOIN firm_detail f ON    f.c_id =  f.c_id  left join status_master st on st.id=f.status where s.emp_id in (" & (Employee_Id_Report_new) & ") and s.mon=@mon order by e.emp_name, e.emp_id", conn)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Reads master data for the selected employees, with designation, department and
    ''' leaving-reason lookups. DISTINCT drops rows the joins repeat exactly.
    ''' </summary>
    Public Sub Form13R(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_reviced13
        cmd = New MySqlCommand("SELECT distinct f.c_id,f.session, e.emp_id, e.emp_name, e.address as 'emp_address', e.f_name, d.designation, dpt.department , e.basic_pay, e.epf, e.esi, e.doj, e.dob, e.leave_date, f.c_name, f.address, f.city , f.epf as 'cmp_epf', f.esi as 'cmp_esi', e.nomi, e.bank,e.branch, e.acc_no, r.reason,e.age, f.logo, e.epf_status, e.esi_status, e.emp_code" & _
                " FROM employee_detail e " & _
                " left join designation_master d on e.designation=d.id " & _
                " left join department_master dpt on e.department=dpt.id " & _
                " left join firm_detail f on f.c_id=f.c_id " & _
                " left join reason_master r on r.id=e.reason where e.emp_id in (" & (Employee_Id_Report_new) & ") order by e.emp_name, e.emp_id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Takes its ids from selectemployee.ComboBox1.SelectedValue instead of Employee_Id_Report_new,
    ''' and fills a table named "data".
    ''' </summary>
    Public Sub form_13(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New Form13
        ' Dates are formatted as dd/mm/yyyy, and one fixed placeholder date is replaced by an
        ' empty string, so unset leaving, joining and birth dates print blank.
        cmd = New MySqlCommand("SELECT e.address as address, e.epf as  epf_no,e.emp_name as emp_name , e.email as email,e.f_name as f_name,e.contact as contact_no, e.esi as esi,e.emp_id,e.emp_code as emp_code,e.bank_ifs_code as bank_ifs,f.c_name as employer_name,f.address as employer_address, f.city as employer_city,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as dol ," & _
                               " if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj, if(date_format(e.dob,'%d/%m/%Y')='01/01/1900', '',date_format(e.dob,'%d/%m/%Y')) as dob FROM employee_detail e left join firm_detail f on f.c_id=f.c_id  " & _
                                " where e.emp_id in (" & selectemployee.ComboBox1.SelectedValue & ") ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "data")
        rpt.SetDataSource(ds.Tables("data"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Employee master data for Form 10C, laid out by position in the firm's epf code.
    ''' </summary>
    Public Sub Form10C(ByVal cr As Object)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_form10c

        ' Characters 1 to 5 of f.epf go into columns named designation, department, city, cmp_epf
        ' and cmp_esi, and characters 6 to 15 go into acc_no; for 'ABCDE12345' that gives A, B, C,
        ' D, E and '12345'. These columns come first, so they keep the plain names, and the later
        ' designation, department, city, cmp_epf and cmp_esi columns get numeric suffixes.
        ' e.acc_no fills age, and branch_address fills session, with NULL turned into ''.
        cmd = New MySqlCommand("SELECT distinct substring(f.epf,1,1) as designation,substring(f.epf,2,1) as department,substring(f.epf,3,1) as city, substring(f.epf,4,1) as cmp_epf,substring(f.epf,5,1) as cmp_esi,f.c_id,ifnull(e.branch_address,'') as session,e.epf, e.emp_id, e.emp_name, e.address as 'emp_address', e.f_name, d.designation, dpt.department , e.basic_pay, e.epf, e.esi, e.doj, e.dob, e.leave_date, f.c_name, f.address, f.city , f.epf as 'cmp_epf', f.esi as 'cmp_esi', e.nomi, e.bank,e.branch, substring(f.epf,6,10) as acc_no, r.reason,e.acc_no as age, f.logo, e.epf_status, e.esi_status, e.emp_code" & _
                " FROM employee_detail e " & _
                " left join designation_master d on e.designation=d.id " & _
                " left join department_master dpt on e.department=dpt.id " & _
                " left join firm_detail f on f.c_id=f.c_id " & _
                " left join reason_master r on r.id=e.reason where e.emp_id in (" & Employee_Id_Report_new & ") order by e.emp_name, e.emp_id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
End Class
