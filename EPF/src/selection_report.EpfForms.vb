Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the Form 10 report with employees whose leave_date lies between the two dates typed on
    ''' Employee_Report_from, and shows it in cr. The cr parameter is untyped, so it must offer
    ''' ReportSource and Refresh at run time. Each call replaces the shared ds and rpt fields, so
    ''' rows from an earlier report are not mixed in.
    ''' </summary>
    Public Sub Form_10(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_form5_new()
        ' age and tot_pre are whole years. Each takes a day difference, turns it into a date with
        ' FROM_DAYS and keeps only the year. For example, 12,322 days falls in year 0033, giving
        ' 33. A dob or doj stored as 01/01/1900 yields 0. tot_pre counts to leave_date, but counts
        ' to @now when leave_date holds that 1900 value.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.emp_id,  e.emp_code, e.emp_name, e.f_name, e.acc_no, convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal) as age, e.sex, e.doj,convert(if(date_format(e.doj,'%d/%m/%Y')='01/01/1900',0,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900',DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.doj)), '%Y'),DATE_FORMAT(FROM_DAYS(TO_DAYS(e.leave_date) - TO_DAYS(e.doj)), '%Y'))),decimal) as tot_pre, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo FROM  employee_detail e left join firm_detail f on f.c_id=f.c_id where e.emp_id in (" & Employee_Id_Report_new & ") and (e.leave_date>=@d1 and e.leave_date<=@d2) order by e.emp_name, e.emp_id", conn)
        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        ' Convert.ToDateTime throws if the text is not a date in the current culture. Both bounds
        ' are inclusive and have the time part removed.
        cmd.Parameters.AddWithValue("@d1", Convert.ToDateTime(Employee_Report_from.txt_from.Text).Date)
        cmd.Parameters.AddWithValue("@d2", Convert.ToDateTime(Employee_Report_from.txt_to.Text).Date)
        adp.SelectCommand = cmd
        ' The table name must match the one read by SetDataSource on the next line. A query with
        ' no rows still creates the table, and the report shows no rows.
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        ' Each block below follows the same pattern: clear the parameter's current values, add one
        ' discrete value, then apply it. Here "fm" carries the fixed title text.
        Dim pv As New CrystalDecisions.Shared.ParameterValues
        Dim dv As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv.Value = "From 10"
        Dim pf As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("fm")
        pv = pf.CurrentValues
        pv.Clear()
        pv.Add(dv)
        pf.ApplyCurrentValues(pv)

        Dim pv2 As New CrystalDecisions.Shared.ParameterValues
        Dim dv2 As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The "h" heading joins the month name shown in Employee_Report with whatever
        ' get_year_using_month returns for that month's index.
        dv2.Value = Employee_Report.cmb_month.Text & ", " & get_year_using_month(Employee_Report.cmb_month.SelectedIndex)
        Dim pf2 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("h")
        pv2 = pf2.CurrentValues
        pv2.Clear()
        pv2.Add(dv2)
        pf2.ApplyCurrentValues(pv2)

        Dim pv4 As New CrystalDecisions.Shared.ParameterValues
        Dim dv4 As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv4.Value = SYS_TO_DATE
        Dim pf4 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("to_date")
        pv4 = pf4.CurrentValues
        pv4.Clear()
        pv4.Add(dv4)
        pf4.ApplyCurrentValues(pv4)
        ' The viewer gets the report only after the data source and every parameter have been set.
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Builds Form 6A with one row per employee, summing cal_basic, ot, ett and tss over all of
    ''' that employee's sal_gen rows. The query has no date filter; the period appears only as text.
    ''' Here "fm" and "h" carry SYS_FROM_DATE and SYS_TO_DATE, not the labels Form_10 puts in them.
    ''' </summary>
    Public Sub Form_6A(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_form6A_new()
        ' The query starts from sal_gen, so listed employees with no salary rows do not appear.
        ' Columns that are not summed come from that employee's grouped rows.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.emp_id,  e.emp_code, e.emp_name, e.f_name, e.epf as acc_no, sum(s.cal_basic) as cal_basic, sum(s.ot) as ot, sum(s.ett) as ett, sum(s.tss) as tss, e.doj, e.leave_date, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo, f.esi as comp_esi, f.epf as comp_epf FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.c_id=f.c_id where s.emp_id in (" & Employee_Id_Report_new & ") group by s.emp_id order by e.emp_name, e.emp_id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))

        Dim pv4 As New CrystalDecisions.Shared.ParameterValues
        Dim dv4 As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv4.Value = SYS_FROM_DATE
        Dim pf4 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("fm")
        pv4 = pf4.CurrentValues
        pv4.Clear()
        pv4.Add(dv4)
        pf4.ApplyCurrentValues(pv4)

        Dim pv5 As New CrystalDecisions.Shared.ParameterValues
        Dim dv5 As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv5.Value = SYS_TO_DATE
        Dim pf5 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("h")
        pv5 = pf5.CurrentValues
        pv5.Clear()
        pv5.Add(dv5)
        pf5.ApplyCurrentValues(pv5)

        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Uses the same report class and columns as Form_10, but selects employees whose doj, not
    ''' leave_date, falls in the typed range. The title text becomes "From 5".
    ''' </summary>
    Public Sub Form_5(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_form5_new()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.emp_id,  e.emp_code, e.emp_name, e.f_name, e.acc_no, convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal) as age, e.sex, e.doj,convert(if(date_format(e.doj,'%d/%m/%Y')='01/01/1900',0,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900',DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.doj)), '%Y'),DATE_FORMAT(FROM_DAYS(TO_DAYS(e.leave_date) - TO_DAYS(e.doj)), '%Y'))),decimal) as tot_pre, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo FROM  employee_detail e left join firm_detail f on f.c_id=f.c_id where e.emp_id in (" & Employee_Id_Report_new & ") and (e.doj>=@d1 and e.doj<=@d2) order by e.emp_name, e.emp_id", conn)
        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        cmd.Parameters.AddWithValue("@d1", Convert.ToDateTime(Employee_Report_from.txt_from.Text).Date)
        cmd.Parameters.AddWithValue("@d2", Convert.ToDateTime(Employee_Report_from.txt_to.Text).Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        Dim pv As New CrystalDecisions.Shared.ParameterValues
        Dim dv As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv.Value = "From 5"
        Dim pf As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("fm")
        pv = pf.CurrentValues
        pv.Clear()
        pv.Add(dv)
        pf.ApplyCurrentValues(pv)

        Dim pv2 As New CrystalDecisions.Shared.ParameterValues
        Dim dv2 As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv2.Value = Employee_Report.cmb_month.Text & ", " & get_year_using_month(Employee_Report.cmb_month.SelectedIndex)
        Dim pf2 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("h")
        pv2 = pf2.CurrentValues
        pv2.Clear()
        pv2.Add(dv2)
        pf2.ApplyCurrentValues(pv2)

        Dim pv4 As New CrystalDecisions.Shared.ParameterValues
        Dim dv4 As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv4.Value = SYS_TO_DATE
        Dim pf4 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("to_date")
        pv4 = pf4.CurrentValues
        pv4.Clear()
        pv4.Add(dv4)
        pf4.ApplyCurrentValues(pv4)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Builds Form 3A with one row per sal_gen month record, ordered by employee, then year, then
    ''' month number. Its single "d" parameter holds the whole period as "from To to".
    ''' </summary>
    Public Sub form_3a(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_form_3a()
        ' ncp is mon_days minus p_days, rounded; for example, 31 and 26 give 5. comp_epf is 'PN/',
        ' then five characters of the firm's epf starting at position 8, then '/' and the
        ' employee's epf.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.epf as epf_no, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, e.emp_id,  e.emp_code, e.emp_name, e.f_name, s.cal_basic, s.ot, s.ett, s.tss, round(s.mon_days-s.p_days) as ncp, s.remarks, e.leave_date,r.reason, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo,concat('PN/',substring(f.epf,8,5),'/',e.epf)  as comp_epf FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.c_id=f.c_id left join  reason_master r ON  e.reason =  r.id where s.emp_id in (" & Employee_Id_Report_new & ") order by e.emp_name, e.emp_id, s.year1, s.mon", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        Dim pv2 As New CrystalDecisions.Shared.ParameterValues
        Dim dv2 As New CrystalDecisions.Shared.ParameterDiscreteValue
        dv2.Value = SYS_FROM_DATE & " To " & SYS_TO_DATE
        Dim pf2 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rpt.DataDefinition.ParameterFields("d")
        pv2 = pf2.CurrentValues
        pv2.Clear()
        pv2.Add(dv2)
        pf2.ApplyCurrentValues(pv2)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Builds Form 2A for the ids in selectemployee.ComboBox1.SelectedValue rather than
    ''' Employee_Id_Report_new. The nominee join gives one row per nominee; an employee with no
    ''' nominee still gets one row with empty nominee fields. The emp_code column holds e.emp_id.
    ''' </summary>
    Public Sub Form_2A(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_2A()
        cmd = New MySql.Data.MySqlClient.MySqlCommand(" SELECT  e.emp_name as emp_name,em.nom_name as nominee_name,e.emp_id as emp_code,em.nom_address as nominee_address ,convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal) as age,em.nom_relation as nominee_reltion ,em.nom_dob as nominee_dob, e.dob as dob,e.f_name as f_name, e.esi as esi_no,  e.sex as sex ,e.status as status,e.t_address as t_address,e.Address as p_aadress,f.sign_name as employer_signature,f.c_name as firm_name FROM  employee_detail e left join firm_detail f on f.c_id=f.c_id  left join emp_nominee_master em on em.emp_id=e.emp_id where e.emp_id in (" & selectemployee.ComboBox1.SelectedValue & ") ", conn)
        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")
        rpt.SetDataSource(ds.Tables("std"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Builds Form 10C for employees that match either the ids in selectemployee.ComboBox1 or the
    ''' comma-separated codes typed in txt_empcode. The nominee fields come from the single
    ''' emp_nominee_master row named by e.nomi.
    ''' </summary>
    Public Sub Form_10C_rev(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_10C()
        ' Each typed code becomes its own query parameter. For example, "E1, E2" gives @code0 and
        ' @code1 bound to "E1" and "E2". An empty box still yields one element, bound as an empty
        ' string.
        Dim empCodes As String() = selectemployee.txt_empcode.Text.Split(","c)
        ' The upper bound Length - 1 gives one name per split element.
        Dim codeNames(empCodes.Length - 1) As String
        For i As Integer = 0 To empCodes.Length - 1
            codeNames(i) = "@code" & i
        Next
        ' The father's or husband's name is chosen by rel1: 'f' fills f_name and 's' fills h_name.
        ' Leave reason letters C, S, R, D and P map to text, and any other letter gives an empty
        ' string. Dates appear as dd/mm/yyyy, and the 1900 sentinel becomes blank.
        cmd = New MySql.Data.MySqlClient.MySqlCommand(" SELECT  substring(f.epf,6,7) as comp_epf,e.epf as epf_no,ucase(e.emp_name) as emp_name,if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob , if(e.rel1='f',e.f_name,'' ) as f_name,if(e.rel1='s',e.f_name,'' ) as h_name ,substring(f.epf,1,5) as emp_code,e.acc_no as acc_no,ucase(e.f_name )as f_name,ucase(e.Address) as address ,concat(f.c_name,',',f.address) as employer_address, date_format(e.doj,'%d/%m/%Y')  as doj,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as dol,ifnull(e.contact,0) as contact_no, e.branch_address as branch_address,e.bank as bank_name,e.branch as bank1,e.bank_ifs_code as bank_ifs,CASE e.leave_reason  " &
  "WHEN  'C' THEN  'Cessation'  " &
  "WHEN 'S' THEN  'Superannuation' " &
  "WHEN  'R' THEN  'Retirement' " &
  "WHEN  'D' THEN  'Death in Service' " &
  "WHEN  'P' THEN  'Permanent Disablement' " &
  "else ''  " &
  "END AS leave_reason," &
  " n.nom_name as climant_name,n.nom_dob as climant_dob,n.nom_relation as climant_rel,n.nom_address as climant_add,n.nom_sex as climant_sex " &
  " from employee_detail e" &
  " left join firm_detail f on f.c_id=f.c_id" &
  " left join emp_nominee_master n   on e.nomi=n.id " &
  " where e.emp_id in (" & selectemployee.ComboBox1.SelectedValue & ") or e.emp_code in (" & String.Join(",", codeNames) & " ) ", conn)
        ' The values are added in the same index order as the names, so @codeN always receives the
        ' Nth typed code.
        For i As Integer = 0 To empCodes.Length - 1
            cmd.Parameters.AddWithValue(codeNames(i), empCodes(i).Trim())
        Next

        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")
        rpt.SetDataSource(ds.Tables("std"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Runs no query. It binds the report straight to selectemployee.tb1, which must already be
    ''' filled when this runs, and leaves ds untouched.
    ''' </summary>
    Public Sub Form_20(ByVal cr)
        rpt = New Form20()
        rpt.SetDataSource(selectemployee.tb1)
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Lists the exp and sp columns for one month of sal_gen, grouped in order by employee state.
    ''' s.mon is compared with the combo box's zero-based SelectedIndex as it is. No year is
    ''' filtered, so rows for that month from every year are included.
    ''' </summary>
    Public Sub Inc_Report(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_inc_new()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.epf as epf_no, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, e.emp_id,  e.emp_code, e.emp_name, e.f_name, e.state, s.exp, s.sp, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.c_id=f.c_id where s.mon=@mon and s.emp_id in (" & Employee_Id_Report_new & ") order by e.state, e.emp_name, e.emp_id", conn)
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Lists expense_master rows for the month chosen on expense_register_new, again using the raw
    ''' SelectedIndex. The rows are not limited to Employee_Id_Report_new, so every employee with an
    ''' entry that month appears.
    ''' </summary>
    Public Sub Exp_Register(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_expense_new()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT convert(x.year1,char) as year, MONTHNAME(STR_TO_DATE(x.mon, '%m')) as  mon, e.emp_id,  e.emp_code, e.emp_name, e.f_name,  e.state, x.amt_cl, x.amt_ad, x.r_add, x.amt_ded, x.r_ded, x.amt_pass, x.file_no, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo FROM expense_master x left join employee_detail e on e.emp_id=x.emp_id left join firm_detail f on f.c_id=f.c_id where x.mon=@mon order by e.emp_name, e.emp_id", conn)
        cmd.Parameters.AddWithValue("mon", expense_register_new.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
    ''' <summary>
    ''' Lists selected employees whose inc_date is more than 365 days before the server's now().
    ''' tot_days and tot_months are whole-unit differences; for example, an inc_date 400 days ago
    ''' gives 400 and 13. A null inc_date makes the difference null, so that row is left out.
    ''' </summary>
    Public Sub Due_Incre(ByVal cr)
        ds = New DataSet()
        ds.Clear()
        rpt = New rpt_increment_new()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.emp_id,  e.emp_code, e.emp_name, e.f_name, ds.designation, d.department ,inc_date, inc_amt,e.basic_pay, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email, f.logo , TIMESTAMPDIFF(day,inc_date, now()) as tot_days,TIMESTAMPDIFF(month,inc_date, now()) as tot_months FROM employee_detail e left join designation_master ds on ds.id=e.designation left join department_master d on d.id=e.department left join firm_detail f on f.c_id=f.c_id where TIMESTAMPDIFF(day,inc_date, now())>365  and e.emp_id in (" & Employee_Id_Report_new & ") order by e.emp_name, e.emp_id", conn)

        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))
        cr.ReportSource = rpt
        cr.Refresh()
    End Sub
End Class
