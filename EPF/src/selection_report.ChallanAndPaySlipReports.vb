' Builds Crystal Reports payroll outputs (bonus, pay slips, ESI challan, summary and Form 7,
' deductions, and the PF ECR challan) and hands each one to the viewer passed in as cr. Most
' builders run a MySQL query over sal_gen joined to employee, designation and firm tables. They
' fill a DataSet table named "challanECR" through the shared adapter and bind that table to a new
' report. They then push single values taken from other open forms or settings into named report
' parameters. Pay_Slip_RPT and Deduc_Report skip the query and bind the prebuilt tb_for_report
' instead. Each call replaces the shared ds, cmd and rpt, so only the most recently built report
' stays in rpt.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class selection_report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces one row per employee, summing every salary row whose date1 lies between the two
    ''' bounds, both inclusive. Employee_Id_Report_new is pasted into the IN list as it stands, so
    ''' it must already be a non-empty, comma-separated list of ids. For example, an employee with
    ''' three salary rows in range gets ot = 3, and basic_pay is the sum of cal_basic plus arrear
    ''' over those three rows.
    ''' </summary>
    Sub Bonus_Report_RPT(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_bonus
        cmd = New MySqlCommand("SELECT count(mon) as ot,sum(s.cal_basic+s.arrear) as basic_pay,sum(s.gross_sal) as gross_sal , f.logo, e.emp_id, e.emp_code, e.emp_name, e.f_name, d.designation, sum(w_days) as p_days, sum(cal_basic) as cal_basic, sum(s.adv_bonus) as adv_bonus, e.leave_date, remarks,convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.c_name as comp_name, f.phone as comp_phone,  f.address as comp_address, f.city as comp_city, f.state as comp_state, f.email_id as comp_email FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join firm_detail f on f.id=f.id  where s.emp_id in (" & Employee_Id_Report_new & ") and date1>=@from_date and date1<=@to_date group by e.emp_id", conn)
        ' from_date and to_date are parsed with the current culture, and .Date drops any time
        ' part, so a string that does not parse throws before the query runs.
        cmd.Parameters.AddWithValue("@from_date", Convert.ToDateTime(Employee_Report_bonus.from_date).Date)
        cmd.Parameters.AddWithValue("@to_date", Convert.ToDateTime(Employee_Report_bonus.to_date).Date)
        adp.SelectCommand = cmd
        ' All builders in this class fill and read the table under this same name, so the report's
        ' data definition must expect the "challanECR" table.
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))

        ' Parameter pattern used throughout: read the field's CurrentValues, Clear them so no
        ' earlier value is kept, Add one discrete value, then ApplyCurrentValues writes it back. A
        ' name the report does not define makes the lookup fail.
        Dim myParam_1 As New ParameterValues
        Dim myDiscrete_1 As New ParameterDiscreteValue
        ' Val reads only the leading number, so "250" gives 250, "25x" gives 25, and empty or
        ' non-numeric text gives 0.
        myDiscrete_1.Value = Val(Employee_Report_bonus.TextBox1.Text)
        Dim MyParamFields_1 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_1 As ParameterFieldDefinition = MyParamFields_1("price")
        myParam_1 = MyParamField_1.CurrentValues
        myParam_1.Clear()

        myParam_1.Add(myDiscrete_1)

        MyParamField_1.ApplyCurrentValues(myParam_1)

        Dim myParam_2 As New ParameterValues
        Dim myDiscrete_2 As New ParameterDiscreteValue
        ' The report receives the text Yes or No rather than a Boolean, so its formulas must
        ' compare against those strings.
        myDiscrete_2.Value = IIf(Employee_Report_bonus.chk_on_b.Checked, "Yes", "No")
        Dim MyParamFields_2 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_2 As ParameterFieldDefinition = MyParamFields_2("on_b")
        myParam_2 = MyParamField_2.CurrentValues
        myParam_2.Clear()

        myParam_2.Add(myDiscrete_2)

        MyParamField_2.ApplyCurrentValues(myParam_2)

        Dim myParam_3 As New ParameterValues
        Dim myDiscrete_3 As New ParameterDiscreteValue
        ' The heading joins the raw from/to strings exactly as they are stored, without
        ' reformatting them as dates.
        myDiscrete_3.Value = "Bonus Report As On From " & Employee_Report_bonus.from_date & " To " & Employee_Report_bonus.to_date
        Dim MyParamFields_3 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_3 As ParameterFieldDefinition = MyParamFields_3("h")
        myParam_3 = MyParamField_3.CurrentValues
        myParam_3.Clear()

        myParam_3.Add(myDiscrete_3)

        MyParamField_3.ApplyCurrentValues(myParam_3)

        Dim myParam_4 As New ParameterValues
        Dim myDiscrete_4 As New ParameterDiscreteValue
        myDiscrete_4.Value = SYS_bouns
        Dim MyParamFields_4 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_4 As ParameterFieldDefinition = MyParamFields_4("cal_b")
        myParam_4 = MyParamField_4.CurrentValues
        myParam_4.Clear()

        myParam_4.Add(myDiscrete_4)

        MyParamField_4.ApplyCurrentValues(myParam_4)

        Dim myParam_5 As New ParameterValues
        Dim myDiscrete_5 As New ParameterDiscreteValue
        myDiscrete_5.Value = IIf(Employee_Report_bonus.chk_seven.Checked, "Yes", "No")
        Dim MyParamFields_5 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_5 As ParameterFieldDefinition = MyParamFields_5("seven")
        myParam_5 = MyParamField_5.CurrentValues
        myParam_5.Clear()

        myParam_5.Add(myDiscrete_5)

        MyParamField_5.ApplyCurrentValues(myParam_5)

        ' Setting ReportSource and then calling Refresh makes the viewer render with the data and
        ' parameter values applied above.
        cr.ReportSource = rpt

        cr.Refresh()
    End Sub

    ''' <summary>
    ''' Runs no query, so tb_for_report must be filled before this call, and its columns must suit
    ''' whichever of the two layouts is chosen.
    ''' </summary>
    Sub Pay_Slip_RPT(ByVal cr)
        ' The same checkbox is read again below, so the summary layout gets only "pg" and the
        ' detailed layout also gets "trans".
        If Employee_Report.chk_without_detail.Checked = True Then
            rpt = New rpt_pay_slip_dynamic_summ
        Else
            rpt = New rpt_pay_slip_dynamic_new
        End If

        rpt.SetDataSource(tb_for_report)


        Dim myParam_1 As New ParameterValues
        Dim myDiscrete_1 As New ParameterDiscreteValue
        ' A SYS_PAY_SLIP that is not numeric reaches the report as 0.
        myDiscrete_1.Value = Val(SYS_PAY_SLIP)
        Dim MyParamFields_1 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_1 As ParameterFieldDefinition = MyParamFields_1("pg")
        myParam_1 = MyParamField_1.CurrentValues
        myParam_1.Clear()

        myParam_1.Add(myDiscrete_1)

        MyParamField_1.ApplyCurrentValues(myParam_1)
        If Employee_Report.chk_without_detail.Checked = False Then

            Dim myParam_2 As New ParameterValues
            Dim myDiscrete_2 As New ParameterDiscreteValue
            myDiscrete_2.Value = Employee_Report.txt_add_line.Text
            Dim MyParamFields_2 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
            Dim MyParamField_2 As ParameterFieldDefinition = MyParamFields_2("trans")
            myParam_2 = MyParamField_2.CurrentValues
            myParam_2.Clear()

            myParam_2.Add(myDiscrete_2)

            MyParamField_2.ApplyCurrentValues(myParam_2)
        End If
        ' Unlike the query-based builders, this one does not call Refresh after assigning the
        ' source.
        cr.ReportSource = rpt

    End Sub


    ''' <summary>
    ''' Returns a single total row for the chosen month: summed esi and esi_sal, plus tot_emp as the
    ''' count of matching salary rows. No esi_status condition is applied. Cheque and bank values
    ''' come from the bank_detail_new form, so that form's controls must hold the wanted text.
    ''' </summary>
    Sub ESI_Challan(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_esi_challan
        cmd = New MySqlCommand("SELECT    f.logo, sum(s.esi) as esi, sum(s.esi_sal) as esi_sal, f.c_name as comp_name, f.epf as comp_epf, f.esi as comp_esi, f.phone as comp_phone, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.address as comp_address, f.city as comp_city, f.state as comp_state, count(s.emp_id) as tot_emp FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.id=f.id where s.mon=@mon and s.year1=@year GROUP BY s.mon", conn)
        ' The month filter uses the combo's index alone, so index 1 must be January. Rows match on
        ' that month and on the year after the hyphen in the combo text, and an index of 0 matches no rows.
        cmd.Parameters.AddWithValue("@mon", Employer_Report.cmb_month.SelectedIndex)
        ' Split("-")(1) takes the text after the first hyphen, trimmed, so combo text without a
        ' hyphen throws IndexOutOfRangeException.
        cmd.Parameters.AddWithValue("@year", Employer_Report.cmb_month.Text.Split("-")(1).Trim())
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))


        ' The four parameters are independent, so the order in which they are set does not matter.
        ' Each one is copied from its control as plain text.
        Dim myParam_7 As New ParameterValues
        Dim myDiscrete_7 As New ParameterDiscreteValue
        myDiscrete_7.Value = bank_detail_new.txt_d_bank_name.Text
        Dim MyParamFields_7 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_7 As ParameterFieldDefinition = MyParamFields_7("d_bank")
        myParam_7 = MyParamField_7.CurrentValues
        myParam_7.Clear()

        myParam_7.Add(myDiscrete_7)

        MyParamField_7.ApplyCurrentValues(myParam_7)

        Dim myParam_6 As New ParameterValues
        Dim myDiscrete_6 As New ParameterDiscreteValue
        myDiscrete_6.Value = bank_detail_new.txt_che_date.Text
        Dim MyParamFields_6 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_6 As ParameterFieldDefinition = MyParamFields_6("c_date")
        myParam_6 = MyParamField_6.CurrentValues
        myParam_6.Clear()

        myParam_6.Add(myDiscrete_6)

        MyParamField_6.ApplyCurrentValues(myParam_6)

        Dim myParam_5 As New ParameterValues
        Dim myDiscrete_5 As New ParameterDiscreteValue
        myDiscrete_5.Value = bank_detail_new.txt_che_no.Text
        Dim MyParamFields_5 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_5 As ParameterFieldDefinition = MyParamFields_5("che_no")
        myParam_5 = MyParamField_5.CurrentValues
        myParam_5.Clear()

        myParam_5.Add(myDiscrete_5)

        MyParamField_5.ApplyCurrentValues(myParam_5)

        Dim myParam_1 As New ParameterValues
        Dim myDiscrete_1 As New ParameterDiscreteValue
        myDiscrete_1.Value = bank_detail_new.cmb_paid.Text
        Dim MyParamFields_1 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_1 As ParameterFieldDefinition = MyParamFields_1("mode")
        myParam_1 = MyParamField_1.CurrentValues
        myParam_1.Clear()

        myParam_1.Add(myDiscrete_1)

        MyParamField_1.ApplyCurrentValues(myParam_1)


        cr.ReportSource = rpt

        cr.Refresh()
    End Sub

    'Esi summary report
    Sub ESI_Summary(ByVal cr)
        ' Uses the same month/year filter as ESI_Challan but adds PF wage and contribution totals.
        ' cal_basic_not_pf sums basic pay only for employees whose epf_status is 'No'. After
        ' binding, it derives two text flags from the selected month and passes them as pr_dt and
        ' pr_esi.
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_challan_esi
        cmd = New MySqlCommand("SELECT   sum(if(e.epf_status='No',s.cal_basic,0)) as cal_basic_not_pf, f.logo, sum(s.esi) as esi, sum(s.esi_sal) as esi_sal, sum(s.cal_basic) as cal_basic, sum(s.epf_sal) as pf_wage, sum(s.ett_sal) as pen_wage, sum(s.tss_sal) as edli_wage, sum(s.ot) as ot, sum(s.ett) as ett, sum(s.tss) as tss, f.c_name as comp_name, f.epf as comp_epf, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.address as comp_address, f.city as comp_city, f.state as comp_state, count(s.emp_id) as tot_emp FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.id=f.id where s.mon=@mon and s.year1=@year GROUP BY s.mon", conn)
        cmd.Parameters.AddWithValue("@mon", Employer_Report.cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@year", Employer_Report.cmb_month.Text.Split("-")(1).Trim())
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))

        Dim o_d As String = Employer_Report.cmb_month.Text
        Dim d() As String = o_d.Split("-")
        Dim m_y As String = d(0)
        Dim d_m As String = d(1)

        Dim todate1, todate2, todate3, todate4, todate5, todate6 As String
        ' Builds a day-first string "01/<combo index>/<text after the hyphen>"; for example, index
        ' 4 gives "01/4/" followed by the year part. Convert.ToDateTime and CDate both parse with
        ' the current culture, so these comparisons assume a day/month/year reading.
        todate1 = "01" & "/" & Employer_Report.cmb_month.SelectedIndex & "/" & d(1)
        todate2 = "01/04/2017"
        todate3 = "01/01/2015"
        todate4 = "01/06/2018"

        Dim emp_insurance As String = ""
        Dim emp_insurance1 As String = ""

        ' The cut-offs are tested newest first, so each month falls into exactly one band: "New"
        ' for the latest band, then "Nothing", then "Yes", and "No" for anything earlier.
        If Convert.ToDateTime(todate1).Date >= CDate("01/06/2018") Then
            emp_insurance = "New"
        ElseIf Convert.ToDateTime(todate1).Date >= CDate("01/04/2017") Then
            emp_insurance = "Nothing"
        Else

            If Convert.ToDateTime(todate1).Date >= CDate("01/01/2015") Then
                emp_insurance = "Yes"
            Else
                emp_insurance = "No"
            End If
        End If

        ' A second, independent flag: months on or after this cut-off get the literal written
        ' here, and all earlier months get "old".
        If Convert.ToDateTime(todate1).Date >= CDate("01/07/2019") Then
            emp_insurance1 = "01072019"
        Else
            emp_insurance1 = "old"
        End If

        ' The first flag goes to the report parameter pr_dt, which lets the layout choose its
        ' contribution rules by band.
        Dim myParam As New ParameterValues
        Dim myDiscrete As New ParameterDiscreteValue
        myDiscrete.Value = emp_insurance
        Dim MyParamFields As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField As ParameterFieldDefinition = MyParamFields("pr_dt")
        myParam = MyParamField.CurrentValues
        myParam.Clear()

        myParam.Add(myDiscrete)

        MyParamField.ApplyCurrentValues(myParam)

        Dim myParam1 As New ParameterValues
        Dim myDiscrete1 As New ParameterDiscreteValue
        myDiscrete1.Value = emp_insurance1
        Dim MyParamFields1 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField1 As ParameterFieldDefinition = MyParamFields1("pr_esi")
        myParam1 = MyParamField.CurrentValues
        myParam1.Clear()

        myParam1.Add(myDiscrete1)

        MyParamField1.ApplyCurrentValues(myParam1)
        cr.ReportSource = rpt

        cr.Refresh()
    End Sub

    'esi form 7
    Sub ESI_Form_7(ByVal cr)
        ' Lists one row per salary record for ESI members, ordered by name, filtered on month
        ' number and the employee id list with no year condition. Because the WHERE clause tests
        ' e.esi_status, salary rows with no matching employee are dropped even though the join is
        ' a left join.
        ds = New DataSet
        ds.Clear()
        ' When SYS_OVT_DIFF is "Yes", the overtime layout is used. Its join matches overtime on
        ' emp_id and mon only, so several overtime rows for that month number repeat the employee,
        ' and no overtime row leaves ot_amt and ovt_esi null.
        If SYS_OVT_DIFF = "Yes" Then
            rpt = New rpt_esi_f_7_mac_ovt

            cmd = New MySqlCommand("SELECT f.logo, e.esi as esi_no, e.emp_name, s.p_days, s.esi_sal, s.esi, s.remarks, f.c_name as comp_name, f.address as comp_address, f.city as comp_city, f.state as comp_state, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, o.ot_amt, o.esi as ovt_esi FROM sal_gen s left join overtime o on o.emp_id=s.emp_id and o.mon=s.mon left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.id=f.id where e.esi_status='Yes' and s.mon=@mon and s.emp_id in (" & Employee_Id_Report_new & ") order BY e.emp_name", conn)

        Else
            rpt = New rpt_esi_f_7_mac

            cmd = New MySqlCommand("SELECT f.logo, e.esi as esi_no, e.emp_name, s.p_days, s.esi_sal, s.esi, s.remarks, f.c_name as comp_name, f.address as comp_address, f.city as comp_city, f.state as comp_state, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.id=f.id where e.esi_status='Yes' and s.mon=@mon and s.emp_id in (" & Employee_Id_Report_new & ") order BY e.emp_name", conn)

        End If
        ' This reads the month from Employee_Report's combo, not Employer_Report's, and adds no
        ' year parameter.
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)

        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))

        cr.ReportSource = rpt

        cr.Refresh()
    End Sub


    ''' <summary>
    ''' Binds the prebuilt Module1.tb_for_report, uses Module1.REPORT_HEAD as the heading "h", and
    ''' passes a firm-type switch as "type".
    ''' </summary>
    Sub Deduc_Report(ByVal cr)
        rpt = New rpt_deduction_mac
        rpt.SetDataSource(Module1.tb_for_report)
        Dim myParam As New ParameterValues
        Dim myDiscrete As New ParameterDiscreteValue
        myDiscrete.Value = Module1.REPORT_HEAD
        Dim MyParamFields As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField As ParameterFieldDefinition = MyParamFields("h")
        myParam = MyParamField.CurrentValues
        myParam.Clear()

        myParam.Add(myDiscrete)

        MyParamField.ApplyCurrentValues(myParam)

        Dim myParam1 As New ParameterValues
        Dim myDiscrete1 As New ParameterDiscreteValue
        Dim str As String = ""
        ' Only the exact, case-sensitive text "Brick" selects the brick variant; any other firm
        ' type, including an empty one, sends "epf".
        If Module1.SYS_FIRM_TYPE = "Brick" Then
            str = "Brick"
        Else : str = "epf"
        End If


        myDiscrete1.Value = str
        Dim MyParamFields1 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField1 As ParameterFieldDefinition = MyParamFields("type")
        myParam1 = MyParamField.CurrentValues
        myParam1.Clear()

        myParam1.Add(myDiscrete1)

        MyParamField1.ApplyCurrentValues(myParam1)

        cr.ReportSource = rpt

    End Sub

    ''' <summary>
    ''' Returns one total row of PF wages and contributions for the chosen month, limited to
    ''' employees whose epf_status is 'Yes', with tot_emp counting those salary rows. It sets the
    ''' pr_dt band flag the same way ESI_Summary does, then copies nine payment and bank fields from
    ''' the bank_detail form.
    ''' </summary>
    Sub Challan_ECR(ByVal cr)
        ds = New DataSet
        ds.Clear()
        rpt = New rpt_challan_ecr
        cmd = New MySqlCommand("SELECT f.logo, sum(s.cal_basic) as cal_basic, sum(s.epf_sal) as pf_wage, sum(s.ett_sal) as pen_wage, sum(s.tss_sal) as edli_wage, sum(s.ot) as ot, sum(s.ett) as ett, sum(s.tss) as tss, f.c_name as comp_name, f.epf as comp_epf, convert(s.year1,char) as year, MONTHNAME(STR_TO_DATE(s.mon, '%m')) as  mon, f.address as comp_address, f.city as comp_city, f.state as comp_state, count(s.emp_id) as tot_emp FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join firm_detail f on f.id=f.id where e.epf_status='Yes' and s.mon=@mon and s.year1=@year GROUP BY s.mon", conn)
        cmd.Parameters.AddWithValue("@mon", Employer_Report.cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@year", Employer_Report.cmb_month.Text.Split("-")(1).Trim())
        adp.SelectCommand = cmd
        adp.Fill(ds, "challanECR")
        rpt.SetDataSource(ds.Tables("challanECR"))

        Dim o_d As String = Employer_Report.cmb_month.Text
        Dim d() As String = o_d.Split("-")
        Dim m_y As String = d(0)
        Dim d_m As String = d(1)

        Dim todate1, todate2, todate3, todate4, todate5, todate6 As String
        ' Same day-first date string as in ESI_Summary, with the same culture assumption; for
        ' example, index 11 gives "01/11/" followed by the year part.
        todate1 = "01" & "/" & Employer_Report.cmb_month.SelectedIndex & "/" & d(1)
        todate2 = "01/04/2017"
        todate3 = "01/01/2015"
        todate4 = "01/06/2018"

        Dim emp_insurance As String = ""

        ' Same descending bands as ESI_Summary. This report gets only pr_dt and no second flag.
        If Convert.ToDateTime(todate1).Date >= CDate("01/06/2018") Then
            emp_insurance = "New"
        ElseIf Convert.ToDateTime(todate1).Date >= CDate("01/04/2017") Then
            emp_insurance = "Nothing"
        Else

            If Convert.ToDateTime(todate1).Date >= CDate("01/01/2015") Then
                emp_insurance = "Yes"
            Else
                emp_insurance = "No"
            End If
        End If

        Dim myParam1 As New ParameterValues
        Dim myDiscrete1 As New ParameterDiscreteValue
        myDiscrete1.Value = emp_insurance
        Dim MyParamFields1 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField1 As ParameterFieldDefinition = MyParamFields1("pr_dt")
        myParam1 = MyParamField1.CurrentValues
        myParam1.Clear()

        myParam1.Add(myDiscrete1)

        MyParamField1.ApplyCurrentValues(myParam1)


        ' The payment details below are copied verbatim from bank_detail controls. Dates such as
        ' d_date, che_date and re_date therefore reach the report as typed text, not parsed
        ' values.
        Dim myParam_7 As New ParameterValues
        Dim myDiscrete_7 As New ParameterDiscreteValue
        myDiscrete_7.Value = bank_detail.txt_mob_no.Text
        Dim MyParamFields_7 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_7 As ParameterFieldDefinition = MyParamFields_7("mob_no")
        myParam_7 = MyParamField_7.CurrentValues
        myParam_7.Clear()

        myParam_7.Add(myDiscrete_7)

        MyParamField_7.ApplyCurrentValues(myParam_7)

        Dim myParam_6 As New ParameterValues
        Dim myDiscrete_6 As New ParameterDiscreteValue
        myDiscrete_6.Value = bank_detail.txt_d_date.Text
        Dim MyParamFields_6 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_6 As ParameterFieldDefinition = MyParamFields_6("d_date")
        myParam_6 = MyParamField_6.CurrentValues
        myParam_6.Clear()

        myParam_6.Add(myDiscrete_6)

        MyParamField_6.ApplyCurrentValues(myParam_6)

        Dim myParam_5 As New ParameterValues
        Dim myDiscrete_5 As New ParameterDiscreteValue
        myDiscrete_5.Value = bank_detail.txt_d_name.Text
        Dim MyParamFields_5 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_5 As ParameterFieldDefinition = MyParamFields_5("d_name")
        myParam_5 = MyParamField_5.CurrentValues
        myParam_5.Clear()

        myParam_5.Add(myDiscrete_5)

        MyParamField_5.ApplyCurrentValues(myParam_5)

        Dim myParam_4 As New ParameterValues
        Dim myDiscrete_4 As New ParameterDiscreteValue
        myDiscrete_4.Value = bank_detail.txt_d_bank_name.Text
        Dim MyParamFields_4 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_4 As ParameterFieldDefinition = MyParamFields_4("d_bank_name")
        myParam_4 = MyParamField_4.CurrentValues
        myParam_4.Clear()

        myParam_4.Add(myDiscrete_4)

        MyParamField_4.ApplyCurrentValues(myParam_4)

        Dim myParam_9 As New ParameterValues
        Dim myDiscrete_9 As New ParameterDiscreteValue
        myDiscrete_9.Value = bank_detail.txt_che_date.Text
        Dim MyParamFields_9 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_9 As ParameterFieldDefinition = MyParamFields_9("che_date")
        myParam_9 = MyParamField_9.CurrentValues
        myParam_9.Clear()

        myParam_9.Add(myDiscrete_9)

        MyParamField_9.ApplyCurrentValues(myParam_9)

        Dim myParam_3 As New ParameterValues
        Dim myDiscrete_3 As New ParameterDiscreteValue
        myDiscrete_3.Value = bank_detail.txt_che_no.Text
        Dim MyParamFields_3 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_3 As ParameterFieldDefinition = MyParamFields_3("che_no")
        myParam_3 = MyParamField_3.CurrentValues
        myParam_3.Clear()

        myParam_3.Add(myDiscrete_3)

        MyParamField_3.ApplyCurrentValues(myParam_3)

        Dim myParam_2 As New ParameterValues
        Dim myDiscrete_2 As New ParameterDiscreteValue
        myDiscrete_2.Value = bank_detail.cmb_paid.Text
        Dim MyParamFields_2 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_2 As ParameterFieldDefinition = MyParamFields_2("paid_by")
        myParam_2 = MyParamField_2.CurrentValues
        myParam_2.Clear()

        myParam_2.Add(myDiscrete_2)

        MyParamField_2.ApplyCurrentValues(myParam_2)

        Dim myParam_1 As New ParameterValues
        Dim myDiscrete_1 As New ParameterDiscreteValue
        myDiscrete_1.Value = bank_detail.txt_re_date.Text
        Dim MyParamFields_1 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_1 As ParameterFieldDefinition = MyParamFields_1("re_date")
        myParam_1 = MyParamField_1.CurrentValues
        myParam_1.Clear()

        myParam_1.Add(myDiscrete_1)

        MyParamField_1.ApplyCurrentValues(myParam_1)

        Dim myParam_8 As New ParameterValues
        Dim myDiscrete_8 As New ParameterDiscreteValue
        myDiscrete_8.Value = bank_detail.txt_address.Text
        Dim MyParamFields_8 As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField_8 As ParameterFieldDefinition = MyParamFields_8("bank_address")
        myParam_8 = MyParamField_8.CurrentValues
        myParam_8.Clear()

        myParam_8.Add(myDiscrete_8)

        MyParamField_8.ApplyCurrentValues(myParam_8)

        Dim myParam As New ParameterValues
        Dim myDiscrete As New ParameterDiscreteValue
        myDiscrete.Value = bank_detail.txt_bank_name.Text
        Dim MyParamFields As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim MyParamField As ParameterFieldDefinition = MyParamFields("bank_name")
        myParam = MyParamField.CurrentValues
        myParam.Clear()

        myParam.Add(myDiscrete)

        MyParamField.ApplyCurrentValues(myParam)


        ' Binding and refreshing happen only after every parameter has been applied, so the first
        ' render already shows them.
        cr.ReportSource = rpt

        cr.Refresh()
    End Sub

    Sub Salary_register(ByVal op As String)

    End Sub
    ''' <summary>
    ''' Decrements the COM wrapper's reference count for obj. Any exception is swallowed, for
    ''' example the one thrown when obj is not a COM object. The Finally block forces a garbage
    ''' collection whether or not the release succeeded.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try


            Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' When connection() reports failure, the form closes and no report is attempted.
    ''' </summary>
    Private Sub btn_preview_Click(sender As Object, e As EventArgs) Handles btn_preview.Click
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If

        ' A new viewer form is created for every click, so each preview gets its own
        ' CrystalReportViewer1.
        Dim show_form As show_report = New show_report

        ' marge_all fills the viewer and returns True on success. The form is shown only then;
        ' otherwise it is closed without being shown.
        If marge_all(show_form.CrystalReportViewer1, "", "Open") = True Then
            show_form.Show()
        Else
            show_form.Close()
        End If

    End Sub
End Class
