' Builds an annual income and tax computation for each selected employee as labelled rows in the
' dtg_Cash grid, which can then be sent to a report or to an Excel sheet. Load reads the session
' text and the firm's closing month into shared fields. Shown then calls fill_grid, which needs
' those fields to scale each employee's monthly average to the months the session covers. Every
' grid row is created through add_row, which stamps the hidden emp_id and section columns that
' Button3_Click later reads when it copies rows into tb_for_report. The command, adapter, reader
' and dataset fields are reused by each method in turn.
Imports MySql.Data.MySqlClient

Public Class grid_computation_annual_new
  ''' <summary>
  ''' cmd, adp and reader are shared and overwritten by each query. A data reader must be closed
  ''' before its connection runs another command, which is why each read here is followed at once by
  ''' Close.
  ''' </summary>
  Dim cmd As New MySqlCommand
  Dim ds As New DataSet
  Dim adp As New MySqlDataAdapter
  Dim reader As MySqlDataReader
  ''' <summary>
  ''' Session text taken from the main window, of the form start-end. It is split on "-" into yr, so
  ''' yr(0) is the start year and yr(1) the end year. fill_grid reads yr(1), so the text must
  ''' contain a hyphen.
  ''' </summary>
  Dim p_result As String = ""
  ''' <summary>
  ''' Text of the firm's to1 date. Only its month is kept, in mon_index.
  ''' </summary>
  Dim last_mon As String = ""
  Dim yr() As String
  Dim yr_st As String = ""
  ''' <summary>
  ''' Month number (1 to 12) of the session's last month. It is used both for the months-worked
  ''' count and for the age reference date.
  ''' </summary>
  Dim mon_index As Integer
  ''' <summary>
  ''' Number of months the current employee's figures are projected over. It is reset for each
  ''' employee in fill_grid.
  ''' </summary>
  Dim mon_div As Integer

  Public Sub New()
    InitializeComponent()
    ' Called after InitializeComponent, so the controls the theme touches already exist.
    set_theme_in_forms(Me)
  End Sub

  Private Sub grid_computation_annual_new_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyData = Keys.Escape Then
      Me.Close()
    End If
  End Sub

  Private Sub grid_computation_annual_new_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' If the connection can't be opened, the form closes without running any query.
    If connection() = False Then
      Me.Close()
    Else
      p_result = MDIParent1.txt_year.Text
      last_mon = ""
      yr = p_result.Split("-")
      yr_st = yr(0)
      cmd = New MySqlCommand("select to1 from firm_detail", conn)
      reader = cmd.ExecuteReader
      ' firm_detail must return a to1 value that converts to a date. With no row, last_mon stays
      ' "" and the conversion on the next step throws.
      If reader.Read Then
        last_mon = reader.Item(0).ToString
      End If
      reader.Close()
      ' Only the month survives. For example, a to1 date in March gives mon_index 3.
      mon_index = Format(Convert.ToDateTime(last_mon).Month, "")
      Me.Width = Screen.PrimaryScreen.Bounds.Width
      Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
      Me.Location = New Point(0, 0)
      ' The header holds the employer name, the address line, and then only those of phone, email
      ' and website that are non-empty, each with its own prefix.
      Me.Label1.Text = (MDIParent1.txt_employer.Text + vbNewLine + CMP_ADDRESS + " " + CMP_CITY + " " + CMP_State + vbNewLine & IIf(CMP_Phone = "", "", "Phone:" + CMP_Phone + " ") & IIf(CMP_Email = "", "", "Email:" + CMP_Email + " ") & IIf(CMP_Website = "", "", "Website:" + CMP_Website)) & vbNewLine & "Computation of Income , " & MDIParent1.txt_year.Text
    End If
  End Sub

  Private Sub grid_computation_annual_new_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    ' This runs on Shown rather than Load, so the grid fills after Load has set yr, yr_st and
    ' mon_index.
    fill_grid()
    dis_header(Me.dtg_Cash)
  End Sub
  ''' <summary>
  ''' Runs three queries up front: allowance and deduction sums, loan installments, and per-employee
  ''' salary totals. It then walks the employees in name order and appends a block of rows for each
  ''' one. Each money figure is the employee's total divided by j, the number of salary months
  ''' found, and multiplied by mon_div. This projects a monthly average over the months counted for
  ''' the session.
  ''' </summary>
  Sub fill_grid()
    ds = New DataSet
    ds.Clear()
    dtg_Cash.Rows.Clear()
    Dim ds_ALL As New DataSet
    ds_ALL.Clear()
    ' Returns one row per employee and allowance id, with amt summed over all salary months. Rows
    ' with a zero amount, rows with a_id 24 and rows named Basic all drop out. The WHERE tests on
    ' the left-joined columns also remove rows where the join found nothing. The type column later
    ' separates 'Allowance' rows from 'Deduction' rows.
    cmd = New MySqlCommand("SELECT s.emp_id, am.name as allow, sum(a.amt) as amt, am.type FROM sal_gen s left join sal_gen_dtg a on a.emp_id=s.emp_id and a.mon=s.mon left join allowance_master am on am.id=a.a_id and a.a_id<>24 where s.emp_id in (" & Employee_Id_Report_new & ") and a.amt<>0 and am.name<>'Basic' group by s.emp_id, a.a_id order by am.type, am.name", conn)
    adp.SelectCommand = cmd
    adp.Fill(ds_ALL, "all")
    Dim allow As New DataTable
    allow = ds_ALL.Tables("all")

    ds_ALL = New DataSet
    ds_ALL.Clear()
    ' Returns loan rows per employee and loan. amt is the installment in the month picked in
    ' cmb_month, whose SelectedIndex is passed as the month. amt_comb is the sum over all months,
    ' and amt_est is the per-row average times 12. Only rows that found a loan name remain.
    cmd = New MySqlCommand("SELECT s.emp_id, am.name as allow, round(sum(if(s.mon=@mon,a.ins,0))) as amt, round(sum(a.ins)) as amt_comb, round(round(sum(a.ins)/count(s.id),10)*12) as amt_est FROM sal_gen s left join sal_gen_loan a on a.emp_id=s.emp_id and a.mon=s.mon left join loan_master am on am.id=a.lid where s.emp_id in (" & Employee_Id_Report_new & ") and am.name is not null  group by s.emp_id, a.lid order by am.name", conn)
    cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
    adp.SelectCommand = cmd
    adp.Fill(ds_ALL, "all")
    Dim loan As New DataTable
    loan = ds_ALL.Tables("all")

    Dim c, d, i, j, p, s As Integer
    d = -1
    c = -1
    ' Calendar year of the selected month. It supplies the year of the age reference date in the
    ' tax section.
    Dim my_year As Integer = get_year_using_month(Employee_Report.cmb_month.SelectedIndex)
    ' Returns one row per employee. tot_mon counts that employee's salary rows and becomes the
    ' divisor j, while cal_basic, gross_sal and net_pay are sums over those months. A doj or dob
    ' stored as 01/01/1900 comes back as "", so the date checks below treat it as missing.
    cmd = New MySqlCommand("SELECT e.basic_prev,s.mon,e.basic_pay,count(s.mon) as tot_mon,e.emp_id, e.emp_code, e.emp_name, e.f_name, e.address, e.city, e.state, e.epf as epf_no, e.esi as esi_no, d.designation, e.pan, if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj, if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob, sum(cal_basic) as cal_basic , sum(gross_sal) as gross_sal, sum(net_pay) as net_pay FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation where s.emp_id in (" & Employee_Id_Report_new & ") group by s.emp_id order by e.emp_name", conn)
    adp.SelectCommand = cmd
    adp.Fill(ds, "emp")
    s = 0
    j = 0
    If ds.Tables("emp").Rows.Count > 0 Then
      ' Month count of the first row in name order. Each employee's own tot_mon replaces it in
      ' the loop below.
      j = Val(ds.Tables("emp").Rows(0)("tot_mon").ToString)
    End If
    Dim y As Integer
    For s = 0 To ds.Tables("emp").Rows.Count - 1
      j = Val(ds.Tables("emp").Rows(s)("tot_mon").ToString)
      If ds.Tables("emp").Rows(s)("doj").ToString() <> "" Then
        p = Format(Convert.ToDateTime(ds.Tables("emp").Rows(s)("doj")).Year, "")
      End If
      ' When the joining year p is at or after the session's start year, the count starts at the
      ' joining month y. Joining in yr(1) in month 1 with mon_index 3 gives 3-1+1 = 3 months.
      ' Joining in yr(0) in month 7 gives 12-7+3+1 = 9 months. yr_st was set from yr(0) in Load,
      ' so the second test holds whenever the first fails, and a joining year after yr(1) also
      ' uses that formula. A missing doj, or joining before the session, gives 12.
      If ds.Tables("emp").Rows(s)("doj").ToString() <> "" And p >= yr(0) Then
        y = Format(Convert.ToDateTime(ds.Tables("emp").Rows(s)("doj")).Month, "")
        If yr(1) = p Then
          mon_div = mon_index - y + 1
        ElseIf yr_st = yr(0) Then
          mon_div = 12 - y + mon_index + 1
        Else
          mon_div = 12
        End If
      Else
        mon_div = 12
      End If
      ' d is the index of the last row added. c stays -1, so d >= c on each call, and add_row adds
      ' one row and returns d+1. d therefore always points at the row just created, and the
      ' following lines fill its four visible cells.
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Employee Name"
      dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(s)("emp_name")
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Father Name"
      dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(s)("f_name")
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Address"
      dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(s)("address")
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Pan No."
      dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(s)("pan")
      dtg_Cash.Rows(d).Cells(2).Value = "Session"
      dtg_Cash.Rows(d).Cells(3).Value = MDIParent1.txt_year.Text
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Date of Joining"
      dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(s)("doj")
      dtg_Cash.Rows(d).Cells(2).Value = "Date of Birth"
      dtg_Cash.Rows(d).Cells(3).Value = ds.Tables("emp").Rows(s)("dob")
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"
      ' The previous income row appears only when basic_prev is positive. It is printed as stored,
      ' not scaled by j or mon_div.
      If Val(ds.Tables("emp").Rows(s)("basic_prev")) > 0 Then
        d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
        dtg_Cash.Rows(d).Cells(0).Value = "Previous Income"
        dtg_Cash.Rows(d).Cells(1).Value = ""
        dtg_Cash.Rows(d).Cells(2).Value = ""
        dtg_Cash.Rows(d).Cells(3).Value = Val(ds.Tables("emp").Rows(s)("basic_prev"))
      End If
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Computation Of Income"
      dtg_Cash.Rows(d).Cells(1).Value = ""
      dtg_Cash.Rows(d).Cells(2).Value = ""
      dtg_Cash.Rows(d).Cells(3).Value = ""
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Income From Salary as per Form 16"
      dtg_Cash.Rows(d).Cells(1).Value = ""
      dtg_Cash.Rows(d).Cells(2).Value = ""
      ' Worked example: gross_sal 120000 over j = 4 months with mon_div 9 gives 120000/4 = 30000,
      ' times 9 = 270000. The division runs on the raw field before Val, and Math.Round then drops
      ' the decimals.
      dtg_Cash.Rows(d).Cells(3).Value = Math.Round(Val(ds.Tables("emp").Rows(s)("gross_sal") / j) * mon_div).ToString()
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "Basic Salary"
      dtg_Cash.Rows(d).Cells(1).Value = ""
      dtg_Cash.Rows(d).Cells(2).Value = Math.Round(Val(ds.Tables("emp").Rows(s)("cal_basic") / j) * mon_div).ToString()
      dtg_Cash.Rows(d).Cells(3).Value = ""

      ' Filters the allowance table by this employee's id and type 'Allowance'. CopyToDataTable is
      ' called only when rows matched, because it throws on an empty array.
      Dim empAllow() As DataRow = allow.Select("[emp_id]=" & ds.Tables("emp").Rows(s)("emp_id") & " and [type]='Allowance'")
      Dim dtAllow As DataTable = New DataTable()
      Dim allow_total As Double = 0
      If empAllow.Count() <> 0 Then
        dtAllow = empAllow.CopyToDataTable()
        d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
        dtg_Cash.Rows(d).Cells(0).Value = "Add: Allowances"
        dtg_Cash.Rows(d).Cells(1).Value = ""
        ' The header row carries the scaled total of all matched allowances in column 2. Each item
        ' below shows its own scaled amount in column 1.
        dtg_Cash.Rows(d).Cells(2).Value = Math.Round(Val(dtAllow.Compute("sum(amt)", "").ToString() / j) * mon_div).ToString()
        dtg_Cash.Rows(d).Cells(3).Value = ""
        For i = 0 To dtAllow.Rows.Count() - 1
          d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
          dtg_Cash.Rows(d).Cells(0).Value = i + 1 & ". " & dtAllow.Rows(i).Item("allow")
          dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(dtAllow.Rows(i).Item("amt") / j) * mon_div).ToString()
          ' This raw sum is reset to 0 before the deduction section, so the deduction total starts
          ' fresh.
          allow_total += Val(dtAllow.Rows(i).Item("amt"))
        Next
      End If

      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

      ' "B" goes into the hidden section column and is later copied into the sec column of the
      ' report table. The value repeats the Form 16 figure.
      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
      dtg_Cash.Rows(d).Cells(0).Value = "Gross Total Income"
      dtg_Cash.Rows(d).Cells(1).Value = ""
      dtg_Cash.Rows(d).Cells(2).Value = ""
      dtg_Cash.Rows(d).Cells(3).Value = Math.Round(Val(ds.Tables("emp").Rows(s)("gross_sal") / j) * mon_div).ToString()

      d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
      dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
      dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

      ' Any exception from here on ends this employee's block and is shown in a message. Rows
      ' already added stay, and the loop moves on to the next employee.
      Try

        Dim empDeduction() As DataRow = allow.Select("[emp_id]=" & ds.Tables("emp").Rows(s)("emp_id") & " and [type]='Deduction'")
        Dim dtDeduction As DataTable = New DataTable()
        If empDeduction.Length > 0 Then
          dtDeduction = empDeduction.CopyToDataTable()
        End If
        allow_total = 0
        ' The deduction header row is created first and its index kept, so its total cell can be
        ' filled once the items below have been summed.
        Dim index_allow_total = -1
        d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
        dtg_Cash.Rows(d).Cells(0).Value = "Less Deduction u/s 80C"
        dtg_Cash.Rows(d).Cells(1).Value = ""
        dtg_Cash.Rows(d).Cells(2).Value = ""
        dtg_Cash.Rows(d).Cells(3).Value = ""
        index_allow_total = d
        ' z numbers the deduction items and carries on into the loan items. After three
        ' deductions, the loans are therefore numbered from 4.
        Dim z As Integer = 1
        If empDeduction.Count <> 0 Then
          For i = 0 To dtDeduction.Rows.Count() - 1
            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = z & ". " + dtDeduction.Rows(i).Item("allow").ToString()
            dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(dtDeduction.Rows(i).Item("amt").ToString() / j) * mon_div).ToString()
            dtg_Cash.Rows(d).Cells(2).Value = ""
            dtg_Cash.Rows(d).Cells(3).Value = ""
            ' Each item is added to allow_total with the same /j*mon_div scaling as the cell
            ' shown, rounded to two places.
            allow_total += Math.Round(Val(dtDeduction.Rows(i).Item("amt").ToString() / j) * mon_div, 2).ToString()
            z += 1
          Next
        End If
        ' Loans are matched on emp_id only. Each uses amt, the selected month's installment: 2000
        ' with j = 4 and mon_div 9 gives 500*9 = 4500.
        Dim empLoan() As DataRow = loan.Select("[emp_id]=" & ds.Tables("emp").Rows(s)("emp_id"))
        Dim dtLoan As DataTable = New DataTable()

        If empLoan.Count() <> 0 Then
          dtLoan = empLoan.CopyToDataTable()
          For i = 0 To dtLoan.Rows.Count() - 1
            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = z & ". " + dtLoan.Rows(i).Item("allow").ToString()
            dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(dtLoan.Rows(i).Item("amt").ToString() / j) * mon_div).ToString()
            allow_total += Math.Round(Val(dtLoan.Rows(i).Item("amt").ToString() / j) * mon_div, 2).ToString()
            z += 1
          Next
        End If
        ' Fills the total cell of the header row kept in index_allow_total with the sum of the
        ' deduction and loan items.
        dtg_Cash.Rows(index_allow_total).Cells(3).Value = allow_total

        ' When SYS_TDS is "Yes", the block ends with a tax computation. Otherwise it ends with
        ' total deduction and net pay rows.
        If SYS_TDS = "Yes" Then
          Dim ds_TDS_new As New DataSet
          ds_TDS_new = New DataSet
          ds_TDS_new.Clear()
          Dim cmd_TDS_new As New MySqlCommand
          ' Averages over the employee's tds_cal rows. Because the query uses aggregates with no
          ' GROUP BY, MySQL returns one row even when the employee has none, and the averages are
          ' then NULL.
          cmd_TDS_new = New MySqlCommand("Select round(avg(t.amount_on)) as amount_on,round(avg(t.tax)) as tax,round(avg(t.less)) as less ,round(avg(t.edu_cess)) as edu_cess,round(avg(t.sur)) as sur,round(avg(t.tax_pay)) as tax_pay,e.basic_prev,e.tds_prev,e.dob from tds_cal t left join employee_detail e on e.emp_id=t.emp_id where t.emp_id=@emp_id", conn)
          cmd_TDS_new.Parameters.AddWithValue("@emp_id", ds.Tables("emp").Rows(s)("emp_id"))
          adp.SelectCommand = cmd_TDS_new
          adp.Fill(ds_TDS_new, "TDS")
          If ds_TDS_new.Tables("TDS").Rows.Count > 0 Then
            Dim s_id As String
            s_id = ds.Tables("emp").Rows(s)("emp_id")

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
            dtg_Cash.Rows(d).Cells(0).Value = "Total Income(After Rounding)"
            dtg_Cash.Rows(d).Cells(1).Value = ""
            dtg_Cash.Rows(d).Cells(2).Value = ""
            ' Total income is the average amount_on times mon_div, plus basic_prev unscaled. For
            ' example, amount_on 35000, mon_div 12 and basic_prev 50000 give 470000. The same
            ' value is recomputed below into total_income and taxable_income.
            dtg_Cash.Rows(d).Cells(3).Value = (ds_TDS_new.Tables("TDS").Rows(0)("amount_on") * mon_div) + ds_TDS_new.Tables("TDS").Rows(0)("basic_prev")

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

            Dim total_income, taxable_income As Double

            total_income = (ds_TDS_new.Tables("TDS").Rows(0)("amount_on") * mon_div) + ds_TDS_new.Tables("TDS").Rows(0)("basic_prev")

            Dim rebate87A As Double
            Dim exceed As Double = 0
            Dim sur_rate As Double = 0
            Dim remain_tax_pr As Double
            Dim sur_tax_pr As Double
            Dim edu_cess As Double
            Dim IT_FEMALE_tax_pr As Double
            Dim IT_MALE_tax_pr As Double
            Dim template_rate As Double
            Dim add_pr As Boolean

            IT_FEMALE_tax_pr = 0
            sur_tax_pr = 0
            rebate87A = 0
            edu_cess = 0
            template_rate = 0
            IT_MALE_tax_pr = 0

            Dim group_1_start, group_1_end, group_2_start, group_2_end, group_3_start, group_3_end As Double
            Dim exceed_amt As Double
            Dim age_mon As Integer
            Dim dob As String
            age_mon = 0
            ' dob is the dd/mm/yyyy text or "" from the employee query. An empty dob leaves
            ' age_mon at 0, which falls in the under-60 band.
            dob = ds.Tables("emp").Rows(s)("dob").ToString()
            If dob <> "" Then
              ' The reference date is the first of the session's last month in my_year. It is
              ' built directly from the year, month and day.
              Dim dt1 As Date = New Date(my_year, mon_index, 1)
              ' ParseExact with the invariant culture matches the dd/mm/yyyy format the employee
              ' query produced, whatever the machine's regional settings.
              Dim dt2 As Date = Date.ParseExact(dob, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
              Dim span As TimeSpan = dt1.Date - dt2.Date
              ' Whole years, rounded down, so 59.6 years counts as 59.
              age_mon = Math.Floor(span.TotalDays / 365)
            End If

            ' There are three age bands: under 60, 60 to 80 inclusive, and above 80. The group_1
            ' and group_2 bounds choose the rate. group_3_start and group_3_end are fixed amounts
            ' added at the 20 and 30 rates, and exceed_amt is added above group_2_end.
            If age_mon < 60 Then
              group_1_start = 250000
              group_1_end = 500000
              group_2_start = 1000000
              group_2_end = 10000000
              group_3_start = 25000
              group_3_end = 125000
              exceed_amt = 2825000
            ElseIf age_mon >= 60 And age_mon <= 80 Then
              group_1_start = 300000
              group_1_end = 500000
              group_2_start = 1000000
              group_2_end = 10000000
              group_3_start = 20000
              group_3_end = 120000
              exceed_amt = 2820000
            ElseIf age_mon > 80 Then
              group_1_start = 250000
              group_1_end = 500000
              group_2_start = 1000000
              group_2_end = 10000000
              group_3_start = 0
              group_3_end = 100000
              exceed_amt = 2800000
            End If

            taxable_income = (ds_TDS_new.Tables("TDS").Rows(0)("amount_on") * mon_div) + ds_TDS_new.Tables("TDS").Rows(0)("basic_prev")

            ' The rate depends on where taxable_income falls. In the first range, a missing PAN
            ' gives 20 instead of 10. At age 80 or more that branch sets nothing, so template_rate
            ' stays 0 and no tax is computed. Income at or below group_1_start gets 0, and only
            ' income above group_2_end sets add_pr for the surcharge.
            If taxable_income > group_1_start And taxable_income <= group_1_end Then
              If age_mon < 80 Then
                If Trim(ds.Tables("emp").Rows(s)("pan")) = "" Then
                  template_rate = 20
                Else
                  template_rate = 10
                End If
                add_pr = False
              End If
            ElseIf taxable_income > group_1_end And taxable_income <= group_2_start Then
              template_rate = 20
              add_pr = False
            ElseIf taxable_income > group_2_start And taxable_income <= group_2_end Then
              If Trim(ds.Tables("emp").Rows(s)("pan")) = "" Then
                template_rate = 30
              Else
                template_rate = 30
              End If
              add_pr = False
            ElseIf taxable_income > group_2_end Then
              template_rate = 30
              add_pr = True
            Else
              template_rate = 0
              add_pr = False
            End If

            ' Without a PAN, the rate applies to the whole income. For example, 400000 at 20 gives
            ' 80000, which is over 2000, so the tax becomes 78000 and rebate87A becomes 167.
            If Trim(ds.Tables("emp").Rows(s)("pan")) = "" Then
              If template_rate = 20 Then
                If taxable_income > group_1_start And taxable_income <= group_1_end Then
                  exceed = taxable_income
                  IT_MALE_tax_pr = Val(exceed) * 20 / 100
                  IT_FEMALE_tax_pr = Math.Round(IT_MALE_tax_pr / 12)
                  If IT_MALE_tax_pr > 2000 Then
                    IT_MALE_tax_pr = IT_MALE_tax_pr - 2000
                    rebate87A = 167
                  End If
                ElseIf taxable_income > group_1_end And taxable_income <= group_2_start Then
                  exceed = taxable_income
                  IT_MALE_tax_pr = Val(exceed) * 20 / 100
                End If
              ElseIf template_rate = 30 Then
                If taxable_income > group_2_start And taxable_income <= group_2_end Then
                  exceed = taxable_income
                  IT_MALE_tax_pr = Val(exceed) * 30 / 100
                Else
                  exceed = taxable_income
                  IT_MALE_tax_pr = Val(exceed) * 30 / 100
                End If
              End If
            Else
              ' With a PAN, only the part above the band start is taxed, plus a fixed amount. For
              ' under-60s, 400000 gives 150000 at 10 = 15000, less 2000 = 13000, with rebate 167;
              ' a 10% result of 2000 or less becomes 0. 700000 gives 200000 at 20 + 25000 = 65000.
              ' 1500000 gives 500000 at 30 + 125000 = 275000.
              If template_rate = 10 Then
                exceed = taxable_income - group_1_start
                IT_MALE_tax_pr = Val(exceed) * 10 / 100
                If IT_MALE_tax_pr > 2000 Then
                  IT_MALE_tax_pr = IT_MALE_tax_pr - 2000
                  rebate87A = 167
                Else
                  IT_MALE_tax_pr = 0
                  rebate87A = 0
                End If
              ElseIf template_rate = 20 Then
                exceed = taxable_income - group_1_end
                IT_MALE_tax_pr = Val(exceed) * 20 / 100 + group_3_start
              ElseIf template_rate = 30 Then
                If taxable_income > 1000000 And taxable_income <= 10000000 Then
                  exceed = taxable_income - group_2_start
                  IT_MALE_tax_pr = Val(exceed) * 30 / 100 + group_3_end
                Else
                  exceed = taxable_income - group_2_end
                  IT_MALE_tax_pr = Val(exceed) * 30 / 100 + exceed_amt
                End If
              End If
            End If
            ' When a rebate applies, the first tax row shows the tax plus rebate87A*12, and the
            ' next row subtracts the same rebate87A*12. With 13000 and 167, the rows read 15004,
            ' then 2004, then a net of 13000.
            If rebate87A = 0 Then
              d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
              dtg_Cash.Rows(d).Cells(0).Value = "Income Tax On Total Income"
              dtg_Cash.Rows(d).Cells(1).Value = IT_MALE_tax_pr
            Else
              d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
              dtg_Cash.Rows(d).Cells(0).Value = "Income Tax On Total Income"
              dtg_Cash.Rows(d).Cells(1).Value = IT_MALE_tax_pr + rebate87A * 12
            End If

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
            dtg_Cash.Rows(d).Cells(0).Value = "Less Tax Credit u/s 87A"
            dtg_Cash.Rows(d).Cells(1).Value = rebate87A * 12

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
            dtg_Cash.Rows(d).Cells(0).Value = "Net Tax on Total Income"
            dtg_Cash.Rows(d).Cells(1).Value = IT_MALE_tax_pr

            remain_tax_pr = 0
            sur_tax_pr = 0

            ' Above group_2_end, a surcharge of 10% of the tax is added to the base used for cess
            ' and for the payable amount.
            If add_pr = True Then
              remain_tax_pr = IT_MALE_tax_pr * 10 / 100
              sur_tax_pr = Math.Round(remain_tax_pr / 12)
            End If

            sur_rate = 0
            ' Cess is 3% of tax plus surcharge, rounded: 13000 gives 390. A tax of 0 leaves the
            ' cess at 0.
            If IT_MALE_tax_pr > 0 Then
              sur_rate = Math.Round(Val((IT_MALE_tax_pr + remain_tax_pr) * 3) / 100, 2)
              edu_cess = Math.Round(sur_rate)
            End If

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
            dtg_Cash.Rows(d).Cells(0).Value = "Add Education Cess 3%"
            dtg_Cash.Rows(d).Cells(1).Value = edu_cess

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
            dtg_Cash.Rows(d).Cells(0).Value = "Tax Payable"
            ' Continuing the example, 13000 + 0 + 390 gives 13390 payable. The monthly figure
            ' below is 13390/12 rounded, which is 1116.
            dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(IT_MALE_tax_pr + remain_tax_pr) + edu_cess)
            Dim tax_total As Double = Math.Round(Val(IT_MALE_tax_pr + remain_tax_pr) + edu_cess)

            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"
            d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
            dtg_Cash.Rows(d).Cells(0).Value = "Deducted Montly TDS : " & Math.Round(tax_total / 12)

          End If
        Else
          d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
          dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

          d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
          dtg_Cash.Rows(d).Cells(0).Value = "Total Deduction"
          dtg_Cash.Rows(d).Cells(1).Value = allow_total


          d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
          dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

          d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "B")
          dtg_Cash.Rows(d).Cells(0).Value = "Net Pay"
          ' Net pay is scaled like the other figures but kept to two decimal places.
          dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(ds.Tables("emp").Rows(s)("net_pay") / j) * mon_div, 2).ToString()
          d = add_row(Me.dtg_Cash, d, c, "D", ds.Tables("emp").Rows(s)("emp_id"), "")
          dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
          dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"
          ' A final row with an empty emp_id separates employees. Button3_Click skips rows whose
          ' emp_id cell is empty, so this row stays out of the report. Only this non-TDS branch
          ' adds it.
          d = add_row(Me.dtg_Cash, d, c, "D", "", "")

        End If


      Catch ex As Exception
        MsgBox(ds.Tables("emp").Rows(s)("emp_name").ToString() & ": " & ex.Message, MsgBoxStyle.Critical)
      End Try

    Next
    ' Columns 4 and 5 hold the emp_id and section flag stamped by add_row. They are hidden but
    ' stay in the grid for Button3_Click to read.
    dtg_Cash.Columns(4).Visible = False
    dtg_Cash.Columns(5).Visible = False
    total()
    dtg_Cash.AutoResizeColumns()
    dtg_Cash.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
  End Sub
  ''' <summary>
  ''' Appends a row when the counter for the chosen status ("C" or "D") is at least the other
  ''' counter. It stamps emp_id in column 4 and sec in column 5, then returns that counter plus one.
  ''' When the counter is behind, it still advances without adding a row, and any other status
  ''' returns 0. Cells are written on dtg_Cash whatever grid is passed, so the grid passed must be
  ''' dtg_Cash.
  ''' </summary>
  Function add_row(ByVal dtg As DataGridView, ByVal d As Integer, ByVal c As Integer, ByVal status As String, ByVal emp_id As String, ByVal sec As String) As Integer
    If status = "C" Then
      If c >= d Then
        dtg.Rows.Add()
        dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(4).Value = emp_id
        dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(5).Value = sec
        Return c + 1
      Else
        Return c + 1
      End If
    ElseIf status = "D" Then
      If d >= c Then
        dtg.Rows.Add()
        dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(4).Value = emp_id
        dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(5).Value = sec
        Return d + 1
      Else
        Return d + 1
      End If
    Else
      Return 0
    End If

  End Function
  Sub total()
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Copies the grid into tb_for_report, one row per grid row that has an emp_id, and then opens
  ''' selection_report.
  ''' </summary>
  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    ds = New DataSet
    ds.Clear()
    ' This query supplies only the column layout: four text columns, emp_id, sec, logo, and
    ' company and period columns. Its rows are cleared right after, so tb_for_report starts empty
    ' with that shape.
    cmd = New MySqlCommand("select '' as col1, '' as col2, '' as col3, '' as col4, '' as emp_id, '' as sec, logo , '' as comp_name, '' as comp_address, '' as mon, '' as year from firm_detail", conn)
    adp.SelectCommand = cmd
    adp.Fill(ds, "emp")
    tb_for_report = New DataTable
    tb_for_report.Clear()
    tb_for_report = ds.Tables("emp")
    tb_for_report.Rows.Clear()

    cmd = New MySqlCommand("select  logo  from firm_detail", conn)
    reader = cmd.ExecuteReader
    Dim b() As Byte = Nothing
    ' The logo may be NULL. b then stays Nothing, and every report row gets no image.
    If reader.Read AndAlso Not IsDBNull(reader.Item("logo")) Then
      b = reader.Item("logo")
    End If
    reader.Close()
    Dim i_for_pic As New Integer
    For i_for_pic = 0 To dtg_Cash.Rows.Count - 1
      ' Skips the separator rows, whose emp_id cell is empty, so only rows tied to an employee
      ' reach the report.
      If dtg_Cash.Rows(i_for_pic).Cells(4).Value = "" Then
        Continue For
      End If
      ' Each copied row carries its four cells, the hidden emp_id and sec, the logo, and the
      ' company name, address, month and year repeated on every row. The "" & prefix turns Nothing
      ' cells into "".
      tb_for_report.Rows.Add("" & dtg_Cash.Rows(i_for_pic).Cells(0).Value, "" & dtg_Cash.Rows(i_for_pic).Cells(1).Value, "" & dtg_Cash.Rows(i_for_pic).Cells(2).Value, "" & dtg_Cash.Rows(i_for_pic).Cells(3).Value, "" & dtg_Cash.Rows(i_for_pic).Cells(4).Value, "" & dtg_Cash.Rows(i_for_pic).Cells(5).Value, b, "" & MDIParent1.txt_employer.Text, "" & Trim(CMP_ADDRESS + " " + CMP_CITY + CMP_State + vbNewLine & IIf(CMP_Phone = "", "", "Phone:" + CMP_Phone + " ") & IIf(CMP_Email = "", "", "Email:" + CMP_Email + " ") & IIf(CMP_Website = "", "", "Website:" + CMP_Website)), "" & Employee_Report.cmb_month.Text, "" & get_year_using_month(Employee_Report.cmb_month.SelectedIndex))
    Next
    ' A visible instance is disposed first, because ShowDialog can't be called on a form that is
    ' already shown.
    If selection_report.Visible Then selection_report.Dispose()
    selection_report.ShowDialog()

  End Sub
  ''' <summary>
  ''' Opens the template workbook under SYS_START_PATH and writes the employer name in A1 and the
  ''' header label in A2. It pastes the clipboard at A3, saves a timestamped copy in the Temp folder
  ''' and shows Excel. The grid must be copied to the clipboard beforehand; without text there, only
  ''' the header is saved.
  ''' </summary>
  Public Sub Report_IN_EXCEL()
    Dim fileName As String
    Dim obj As Object
    Try
      Dim strFileName As String = SYS_START_PATH + "\xls\clip_board.xls"

      obj = CreateObject("Excel.Application")


      If obj Is Nothing Then
        MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
        Exit Sub
      End If
      With obj
        ds = New DataSet
        ds.Clear()

        Dim objWorkBook As Microsoft.Office.Interop.Excel.Workbook

        ' Create Excel application object
        Dim xlApp As Object
        xlApp = obj

        ' Open a workbook
        Dim xlWb As Object
        ' The template is only opened here. The saved copy goes to a new file under Temp.
        xlWb = xlApp.Workbooks.Open(strFileName)


        ' Activate the workbook
        objWorkBook = xlWb
        objWorkBook.Activate()

        ' Place the header into the first cells
        xlApp.Worksheets(1).Select()

        xlApp.Cells(1, 1).Value = (MDIParent1.txt_employer.Text)
        xlApp.Cells(2, 1).Value = (Label1.Text)


        Dim objData As System.Windows.Forms.IDataObject = System.Windows.Forms.Clipboard.GetDataObject()

        ' The paste happens only when the clipboard holds text, so a clipboard with no text leaves
        ' A3 and below empty.
        If objData.GetDataPresent(System.Windows.Forms.DataFormats.Text) Then

          xlApp.Range("A3").PasteSpecial(Microsoft.Office.Interop.Excel.XlPasteType.xlPasteAll)

        End If

        Dim PathUser As String = System.Environment.GetEnvironmentVariable("Temp")
        ' Save the new workbook
        fileName = PathUser + "\Salary_Register_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
        xlApp.ActiveCell.Worksheet.SaveAs(fileName)

        ' Show Excel
        obj.Visible = True
        objWorkBook.Activate()
        ' Excel is made visible before the reference is dropped, so it stays open for the user.
        obj = Nothing
      End With
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical)
    End Try
  End Sub
End Class
