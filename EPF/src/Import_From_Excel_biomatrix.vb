' Imports a month's attendance and pay inputs from an Excel sheet into the MySQL salary tables,
' and can also produce an entry sheet listing a department's employees. Button1 picks the workbook
' through the shared OpenFileDialog, and Button2 checks that a month and a file are chosen before
' running import_from_excel. The import reads the sheet through Excel automation and clears the
' month's earlier salary rows, reversing their loan postings. It then builds an in-memory table of
' allowances, deductions and loans for each sheet row and writes it to sal_gen, sal_gen_dtg and
' sal_gen_loan. Almost every method reassigns the form-level cmd, ds, adp and reader, and each
' reader is closed before the next command runs on the shared connection conn. The month is
' cmb_month.SelectedIndex, so index 0 means no month and 1 to 12 are January to December.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Public Class Import_From_Excel_biomatrix
    ''' <summary>
    ''' Replaced by each query in turn. add_emp_id_params adds parameters to whatever command cmd
    ''' holds at that moment, so it must be called after cmd is assigned.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Shared by all queries. A MySqlConnection allows only one open data reader, so every reader
    ''' is closed before the next command is executed on conn.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim rec_count As Integer
    ''' <summary>
    ''' Last sheet row that has a value in column 3, found by the scan in import_from_excel. The
    ''' duplicate check and the salary loop both run from row 2 to this row.
    ''' </summary>
    Dim row As Integer
    ''' <summary>
    ''' Set only by get_year. It supplies the year of the increment dates written to
    ''' employee_detail.
    ''' </summary>
    Dim year As Integer
    ''' <summary>
    ''' Shared between Button1, which shows it, and Button2 and the import, which read FileName. An
    ''' empty FileName stops the import before Excel is started.
    ''' </summary>
    Dim opd As New OpenFileDialog
    Dim tds_tot_mon, tds_amount_on, tds_tax, tds_sur, tds_tax_pay As Double
    Dim tds_less As Double = 0
    Dim tds_edu_cess As Double = 0

    ''' <summary>
    ''' If connection() returns False, the form closes before either combo is filled. Otherwise the
    ''' month combo's index equals the month number, so in March index 3 is selected.
    ''' </summary>
    Private Sub Import_From_Excel_biomatrix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        Me.cmb_month.SelectedIndex = Today.Date.Month
        Fill_dept()
    End Sub
    ''' <summary>
    ''' InitializeComponent runs first, so the controls exist by the time the form is passed to
    ''' set_theme_in_forms.
    ''' </summary>
    Sub New()
        MyBase.New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    ''' <summary>
    ''' Loads every department and adds a placeholder row. Index 0 of cmb_dept is treated as "no
    ''' department": the import then takes all departments, and LinkLabel1 refuses to build an entry
    ''' sheet. The placeholder's leading space sorts it ahead of the department names.
    ''' </summary>
    Sub Fill_dept()
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select * from department_master order by department", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "department_master")

        Dim dv As DataView
        ' The placeholder row gets no id, so at index 0 SelectedValue is not a real department id.
        Dim drNewRow As DataRow = ds.Tables("department_master").NewRow
        drNewRow("department") = " --Select Any-- "
        ds.Tables("department_master").Rows.Add(drNewRow)

        dv = New DataView
        dv = New DataView(ds.Tables("department_master"))
        dv.Sort = "department"
        cmb_dept.DataSource = dv
        cmb_dept.DisplayMember = "department"
        ' SelectedValue (the department id) becomes the @Department and @department parameter in
        ' the import and the employee-list queries.
        cmb_dept.ValueMember = "id"

    End Sub
    ''' <summary>
    ''' Runs the whole import in fixed order: open Excel, find the last data row, check for
    ''' duplicate codes, start a transaction, remove the month's earlier salary rows and reverse
    ''' their loan postings, compute and insert each employee's salary, then commit. Sheet columns
    ''' are read through late-bound calls on proceso.
    ''' </summary>
    Sub import_from_excel()
        Dim excel_app As Object = Nothing
        Try
            ' Late-bound automation: if Excel cannot be created, the exception is swallowed and a
            ' Nothing instance is reported as Excel being missing.
            excel_app = CreateObject("Excel.Application")
        Catch ex As Exception
            excel_app = Nothing
        End Try

        If excel_app Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
        Else

            Dim proceso As Object
            Dim libro As Excel.Workbook

            ' proceso refers to the same Excel instance, so proceso.Cells reads the active sheet
            ' of the workbook opened below.
            proceso = excel_app
            ds = New DataSet
            ds.Clear()

            libro = excel_app.Workbooks.Open(opd.FileName)
            Dim progressForm As ProgressWaitForm = Nothing
            Dim trans As MySqlTransaction = Nothing
            ' Any exception from here on rolls back the transaction (if one has begun) and is
            ' rethrown to the caller. The Finally block runs on success, on failure and on the
            ' early Exit Sub returns below.
            Try
            libro.Activate()

            proceso.Worksheets(1).Select()

            ' Row 1 is skipped and the scan moves down column 3 (worked days). An empty cell's
            ' Value is Nothing, so ToString throws and the empty Catch ends the scan. For example,
            ' with data in rows 2 to 41, row becomes 41.
            Dim i As Integer = 2
            row = 0
            Try
                Do Until proceso.Cells(i, 3).Value.ToString = String.Empty
                    row = i
                    i += 1
                Loop
            Catch ex As Exception
            End Try
            ' No data rows means no database change at all; the Finally still closes the workbook
            ' and Excel.
            If row < 2 Then Exit Sub


            ' emp_tmp is used only to find repeated codes within this sheet. These writes run
            ' before the transaction begins, so a later rollback does not undo them.
            cmd = New MySqlCommand("delete from emp_tmp", conn)
            cmd.ExecuteNonQuery()

            ' Column 1 holds the employee code that the salary loop later matches against
            ' employee_detail.emp_code. Answering No on a duplicate stops the import before any
            ' salary data is touched. Answering Yes leaves the repeated row in place, and the main
            ' loop processes it again.
            For i = 2 To row
                cmd = New MySqlCommand("Select epf from emp_tmp where epf=@epf", conn)
                cmd.Parameters.AddWithValue("epf", Trim(proceso.Cells(i, 1).Value.ToString))
                reader = cmd.ExecuteReader
                If reader.Read Then
                    Dim myrslt As MsgBoxResult = MsgBox("Duplicate PF No. " & Trim(proceso.Cells(i, 1).Value.ToString) & vbCrLf & "Do You Want To Continue", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
                    If myrslt = MsgBoxResult.No Then
                        reader.Close()
                        Exit Sub
                    Else
                        reader.Close()
                    End If
                Else
                    reader.Close()
                    cmd = New MySqlCommand("insert into emp_tmp (epf) values(@epf)", conn)
                    cmd.Parameters.AddWithValue("epf", Trim(proceso.Cells(i, 1).Value.ToString))
                    cmd.ExecuteNonQuery()
                End If
                reader.Close()
            Next
            ds = New DataSet
            ds.Clear()
            Dim emp_id As String = ""
            Dim emp_id_list As New List(Of Object)
            ' Finds employees who already have a salary row for this month, in the chosen
            ' department or in every department when the placeholder (index 0) is selected. With
            ' @all_dept = 1 the department test no longer matters.
            cmd = New MySqlCommand("select e.emp_id from sal_gen s left join employee_detail e on e.emp_id=s.emp_id where s.mon=@mon and (e.Department=@Department or @all_dept=1) ", conn)
            cmd.Parameters.AddWithValue("@Department", cmb_dept.SelectedValue)
            cmd.Parameters.AddWithValue("@all_dept", IIf(cmb_dept.SelectedIndex = 0, 1, 0))
            cmd.Parameters.AddWithValue("mon", Me.cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds)
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' Builds one placeholder per employee with the same index as its value in
                ' emp_id_list. For three rows, emp_id becomes ",@eid0,@eid1,@eid2" and Mid then
                ' drops the leading comma.
                emp_id = emp_id & "," & "@eid" & i
                emp_id_list.Add(ds.Tables(0).Rows(i).Item(0))
            Next
            emp_id = Mid(emp_id, 2)
            ' Everything from here up to the Commit belongs to this transaction: deletes, loan
            ' reversals, inserts and employee_detail updates.
            trans = conn.BeginTransaction()
            ' When the month has no earlier salaries, there is nothing to delete or reverse.
            If Not emp_id = "" Then
                ' Earlier rows for the month are deleted first, so re-importing a month replaces
                ' its data instead of adding to it. Each delete uses the same placeholder list,
                ' re-added to the new command.
                cmd = New MySqlCommand("delete from sal_gen where   emp_id in (" & emp_id & ") and mon=@mon", conn)
                cmd.Parameters.AddWithValue("mon", Me.cmb_month.SelectedIndex)
                add_emp_id_params(emp_id_list)
                cmd.ExecuteNonQuery()

                cmd = New MySqlCommand("delete from sal_gen_dtg where mon=@mon and emp_id in (" & emp_id & ")", conn)
                cmd.Parameters.AddWithValue("mon", Me.cmb_month.SelectedIndex)
                add_emp_id_params(emp_id_list)
                cmd.ExecuteNonQuery()
                'loan
                ds = New DataSet
                ds.Clear()
                ' Reverses each earlier loan posting of the month. amt loses the loan_add, and bal
                ' gets back the installment minus the loan_add. For example, a balance of 5000
                ' after a 1000 installment (loan_add 0) returns to 6000, undoing the posting made
                ' at the loan update further down.
                cmd = New MySqlCommand("select ins, loan_add, emp_id, lid from sal_gen_loan where mon=@mon and emp_id in (" & emp_id & ") order by emp_id", conn)
                cmd.Parameters.AddWithValue("mon", Me.cmb_month.SelectedIndex)
                add_emp_id_params(emp_id_list)
                adp.SelectCommand = cmd
                adp.Fill(ds, "loan")
                For i = 0 To ds.Tables("loan").Rows.Count - 1
                    cmd = New MySqlCommand("update loan_assign set amt=amt-@loan_add, bal=(bal-@loan_add)+@ins where lid=@lid and emp_id=@emp_id", conn)
                    cmd.Parameters.AddWithValue("emp_id", ds.Tables("loan").Rows(i).Item("emp_id"))
                    cmd.Parameters.AddWithValue("lid", ds.Tables("loan").Rows(i).Item("lid"))
                    cmd.Parameters.AddWithValue("ins", Val(ds.Tables("loan").Rows(i).Item("ins")))
                    cmd.Parameters.AddWithValue("loan_add", Val(ds.Tables("loan").Rows(i).Item("loan_add")))
                    cmd.ExecuteNonQuery()
                Next
                ' The reversed postings are deleted so a later import cannot reverse them twice.
                cmd = New MySqlCommand("delete from sal_gen_loan where mon=@mon and emp_id in (" & emp_id & ")", conn)
                cmd.Parameters.AddWithValue("mon", Me.cmb_month.SelectedIndex)
                add_emp_id_params(emp_id_list)
                cmd.ExecuteNonQuery()
            End If
            ' The bar starts at 5 and rises by 95 divided by the last row number. With rows 2 to
            ' 41, each row adds about 2.32 and the bar ends near 98; the clamp keeps it from
            ' passing 100.
            progressForm = ProgressWaitForm.ShowProgress(Me)
            Dim val2 As Double = 5
            Dim inc As Double = 95 / Val(row)

            Dim age As Double
            Dim basic_pay As Double
            Dim esi_status As String
            Dim epf_status As String
            Dim emp_id1 As String
            Dim epf As String
            Dim epf_basic As String
            Dim esi_gross As String
            Dim pan As String
            Dim cl_adv As String
            Dim da_status As String
            Dim epf_covid_sch As String
            Dim el, w_days, w_off, cl, lwi, sl, fl, ot_hour, ot_days, ot_rate, arrear, ot, adv_bonus, incre, vpf, routine_adv, tds, tds_amt, p_days As Double


            For i = 2 To row
                val2 += inc
                If val2 > 100 Then val2 = 100
                progressForm.UpdateProgress(Math.Round(val2), "Process is " & Math.Round(val2) & "% complete...")

                ' A fresh table per employee holds every pay line. aid is the allowance or loan
                ' id, type is Allowance, Deduction or Loan, link groups the HRA and Conveyance
                ' lines, and esi/epf flag the lines counted in those wages. amt is an Integer
                ' column, so any non-integer amount is converted to a whole number when a row is
                ' added.
                Dim table As New DataTable
                table.Columns.Add("aid", GetType(Integer))
                table.Columns.Add("name", GetType(String))
                table.Columns.Add("amt", GetType(Integer))
                table.Columns.Add("type", GetType(String))
                table.Columns.Add("link", GetType(String))
                table.Columns.Add("esi", GetType(String))
                table.Columns.Add("epf", GetType(String))

                ' The string results are reset for each row, so values from the previous employee
                ' cannot carry over when no employee matches.
                esi_status = ""
                epf_status = ""
                emp_id1 = ""
                epf = ""
                epf_basic = ""
                esi_gross = ""
                pan = ""
                da_status = ""
                cl_adv = ""
                epf_covid_sch = ""
                ' Age is measured at 1 April of the year returned for the selected month. The day
                ' difference is turned back into a date whose year part is taken as whole years,
                ' and a dob stored as 01/01/1900 gives age 0. This date and the later
                ' first-of-month dates are built as dd/MM/yyyy text and parsed with the current
                ' culture.
                cmd = New MySqlCommand("Select epf_no_pen_fund,epf_covid_sch,da_status, basic_pay, esi_status, epf_status, emp_id , epf, epf_basic, esi_gross, pan, convert( if(date_format(dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(dob)), '%Y')),decimal) as age from employee_detail where  emp_code=@emp_code  ", conn)
                cmd.Parameters.AddWithValue("emp_code", Trim(proceso.Cells(i, 1).Value.ToString))
                cmd.Parameters.AddWithValue("now", Convert.ToDateTime("01/04/" & get_year_using_month(cmb_month.SelectedIndex)).Date)
                reader = cmd.ExecuteReader
                If reader.Read Then
                    basic_pay = Val(reader("basic_pay").ToString)
                    esi_status = Trim(reader("esi_status").ToString)
                    epf_status = Trim(reader("epf_status").ToString)
                    emp_id1 = Trim(reader("emp_id").ToString)
                    epf = Trim(reader("epf").ToString)
                    epf_basic = Trim(reader("epf_basic").ToString)
                    esi_gross = Trim(reader("esi_gross").ToString)
                    pan = Trim(reader("pan").ToString)
                    ' When epf_no_pen_fund is yes, age is forced to 58 instead of the computed
                    ' age. Age is used only by get_833 and get_367.
                    If LCase(reader("epf_no_pen_fund").ToString) = "yes" Then
                        age = Val(58)
                    Else
                        age = Val(reader("age").ToString)
                    End If
                    da_status = reader("da_status").ToString
                    epf_covid_sch = reader("epf_covid_sch").ToString
                    reader.Close()
                End If
                reader.Close()

                ' A sheet row whose code matches no employee is skipped and nothing is written for
                ' it.
                If emp_id1 = "" Then
                    Continue For
                End If

                ' Sheet columns are: 3 worked days, 4 lwi, 5 cl, 6 fl, 7 weekly off, 8 arrear, 9
                ' increment, 10 advance bonus, 11 VPF, 12 TDS amount and 13 routine advance. An
                ' empty cell throws on ToString and becomes 0. el, sl and the three overtime
                ' inputs are fixed at 0, and cl_adv is fixed at Yes.
                Try
                    w_days = Val(proceso.Cells(i, 3).Value.ToString)
                Catch ex As Exception
                    w_days = 0
                End Try
                Try
                    w_off = Val(proceso.Cells(i, 7).Value.ToString)
                Catch ex As Exception
                    w_off = 0
                End Try
                Try
                    el = 0
                Catch ex As Exception
                    el = 0
                End Try
                Try
                    cl = Val(proceso.Cells(i, 5).Value.ToString)
                Catch ex As Exception
                    cl = 0
                End Try
                Try
                    lwi = Val(proceso.Cells(i, 4).Value.ToString)
                Catch ex As Exception
                    lwi = 0
                End Try
                Try
                    sl = 0
                Catch ex As Exception
                    sl = 0
                End Try
                Try
                    fl = Val(proceso.Cells(i, 6).Value.ToString)
                Catch ex As Exception
                    fl = 0
                End Try
                Try
                    arrear = Val(proceso.Cells(i, 8).Value.ToString)
                Catch ex As Exception
                    arrear = 0
                End Try
                Try
                    cl_adv = "Yes"
                Catch ex As Exception
                    cl_adv = "Yes"
                End Try
                Try
                    incre = Val(proceso.Cells(i, 9).Value.ToString)
                Catch ex As Exception
                    incre = 0
                End Try
                Try
                    ot_hour = 0
                Catch ex As Exception
                    ot_hour = 0
                End Try
                Try
                    ot_days = 0
                Catch ex As Exception
                    ot_days = 0
                End Try
                Try
                    ot_rate = 0
                Catch ex As Exception
                    ot_rate = 0
                End Try
                Try
                    adv_bonus = Val(proceso.Cells(i, 10).Value.ToString)
                Catch ex As Exception
                    adv_bonus = 0
                End Try
                Try
                    vpf = Val(proceso.Cells(i, 11).Value.ToString)
                Catch ex As Exception
                    vpf = 0
                End Try
                Try
                    tds_amt = Val(proceso.Cells(i, 12).Value.ToString)
                Catch ex As Exception
                    tds_amt = 0
                End Try
                Try
                    routine_adv = Val(proceso.Cells(i, 13).Value.ToString)
                Catch ex As Exception
                    routine_adv = 0
                End Try
                If UCase(cl_adv) = "YES" Then
                    cl_adv = "Yes"
                Else
                    cl_adv = "No"
                End If

                ' Present days add up every paid day and remove SYS_LWI_RATE days for each lwi
                ' day. For example, 24 worked, 4 off, 1 cl and 1 fl with 2 lwi would give 28 if
                ' SYS_LWI_RATE were 1.
                p_days = w_days + w_off + el + cl + sl + fl - lwi * SYS_LWI_RATE

                Dim esi_gross1, basic1, esi, esi_sal1, esi_sal2, basic_sal, ot_sal, ot_tds1 As Double
                Dim pf1, arr, esi_wages As Double
                Dim epf_sal, epf_sal3, epf_actual_emp_contri1 As Double

                Dim total_day_cal As Double

                ' total_day_cal is the number of days in the selected month. It divides the basic
                ' pay, prorates Days Wise allowances and DA, sets the ESI threshold and is stored
                ' as mon_days.
                total_day_cal = Val(cal_days(cmb_month.Text))


                ' Daily basic is rounded to 2 decimals before it is multiplied by present days.
                ' For example, 15000 over a 30-day month is 500.00 a day, and 28 present days give
                ' 14000.
                basic_sal = Math.Round(Val(basic_pay) / total_day_cal, 2)


                basic1 = Math.Round(basic_sal * p_days)

                ' The routine advance deduction (column 13) is added only when allowance_master
                ' has a row named Routine Advance, and it takes that row's id.
                cmd = New MySqlCommand("select id from allowance_master where name=@name", conn)
                cmd.Parameters.AddWithValue("@name", "Routine Advance")
                reader = cmd.ExecuteReader
                If reader.Read = True Then
                    table.Rows.Add(Val(reader(0).ToString), "Routine Advance", routine_adv, "Deduction", "Misc.", "No", "No")
                End If
                reader.Close()

                table = table
                ' Fixed ids are used for the built-in lines: 19 Basic, 46 Increment, 20 Arrear, 22
                ' VPF, 21 PF, 23 ESI and 24 TDS. They become sal_gen_dtg.a_id, and tds_status
                ' reads a_id 24 as earlier TDS.
                table.Rows.Add(19, "Basic", basic1, "Allowance", "Misc.", "Yes", "Yes")
                table.Rows.Add(46, "Increment", incre, "Allowance", "Misc.", "Yes", "Yes")

                ' First day of the selected month, kept as text. It is passed to the epf, ESI and
                ' percentage lookups.
                Dim slry_dt As String = Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date
                arr = 0
                ' arr is the arrear counted toward PF wages in the capped case. With SYS_ARREAR
                ' Yes, employees with epf_basic Yes keep the full arrear, and others are limited
                ' to epf_rateSep for the month. For example, with a hypothetical cap of 15000, an
                ' arrear of 20000 counts as 15000. The Arrear line itself always carries the full
                ' amount.
                If SYS_ARREAR = "Yes" Then
                    If epf_basic = "Yes" Then
                        arr = arrear
                    ElseIf arrear > epf_rateSep(slry_dt) Then
                        arr = epf_rateSep(slry_dt)
                    Else
                        arr = arrear
                    End If
                Else
                    arr = 0
                End If
                table.Rows.Add(20, "Arrear", arrear, "Allowance", "Misc.", "Yes", "Yes")
                table.Rows.Add(22, "VPF", vpf, "Deduction", "Misc.", "No", "No")

                ' Overtime combines hours at one eighth of the daily basic with whole days at the
                ' daily basic, then multiplies by the rate. With the fixed zero inputs, ot is 0.
                ot_sal = Math.Round(Val(ot_hour) * (Val(basic_sal) / 8), 4)
                ot_tds1 = Math.Round(Val(ot_days) * Val(basic_sal), 2)
                ot = Math.Round((ot_tds1 + ot_sal) * Val(ot_rate))
                Dim da As Double = 0

                ' get_da returns 0 unless the employee's da_status is Yes.
                If SYS_DA_CAL = "Yes" Then
                    da = get_da(da_status)
                End If
                ' Loads the employee's fixed allowances and deductions with their master settings.
                ' The DA line is handled by the branch above when SYS_DA_CAL is Yes; every other
                ' line goes through the Days Wise test.
                cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type, a.cal,a.link,a.epf,a.esi from allowance_fix f left join allowance_master a on a.id=f.a_id  where f.emp_id=@emp_id order by a.type, a.name ", conn)
                cmd.Parameters.AddWithValue("@emp_id", emp_id1)
                reader = cmd.ExecuteReader

                Do While reader.Read
                    Dim amt, amt1 As Double
                    Dim new_amt As Double
                    amt = 0
                    If SYS_DA_CAL = "Yes" Then
                        If reader("name").ToString = "DA" Then
                            ' DA from get_da is prorated by present days over the month's days,
                            ' as Days Wise allowances are: 3100 over 31 days with 28 present days
                            ' gives 2800.
                            new_amt = Val(da) / total_day_cal
                            amt = Math.Round(new_amt * p_days)
                            table.Rows.Add(Val(reader("id").ToString), reader("name").ToString, amt, reader("type").ToString, reader("link").ToString, reader("esi").ToString, reader("epf").ToString)
                            Continue Do
                        End If
                    End If
                    ' Days Wise lines are prorated by present days. For example, 3000 over 30 days
                    ' with 27 present days gives 2700. Lines with any other cal value are taken in
                    ' full.
                    If reader("cal").ToString = "Days Wise" Then
                        amt1 = Val(reader("amt").ToString) / Val(cal_days(cmb_month.Text))
                        amt = Math.Round(amt1 * p_days)
                        table.Rows.Add(Val(reader("id").ToString), reader("name").ToString, amt, reader("type").ToString, reader("link").ToString, reader("esi").ToString, reader("epf").ToString)
                    Else
                        amt = Val(reader("amt").ToString)
                        table.Rows.Add(Val(reader("id").ToString), reader("name").ToString, Val(reader("amt").ToString), reader("type").ToString, reader("link").ToString, reader("esi").ToString, reader("epf").ToString)
                    End If
                Loop
                reader.Close()

                ' Each assigned loan adds a Loan line whose installment is capped by the balance.
                ' A balance of 0 gives 0, and a balance of 800 against an installment of 1000
                ' gives 800. Loan lines stay out of the Allowance and Deduction sums and are
                ' written to sal_gen_loan rather than sal_gen_dtg.
                cmd = New MySqlCommand("SELECT a.lid, l.name, a.ins, a.bal FROM loan_assign a left join loan_master l on l.id=a.lid where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("@emp_id", emp_id1)
                reader = cmd.ExecuteReader
                Do While reader.Read
                    If Val(reader("bal").ToString) = 0 Then
                        table.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, 0, "Loan", "Misc.", "No", "No")
                    ElseIf Val(reader("bal").ToString) < Val(reader("ins").ToString) Then
                        table.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("bal").ToString), "Loan", "Misc.", "No", "No")
                    Else
                        table.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("ins").ToString), "Loan", "Misc.", "No", "No")
                    End If
                Loop
                reader.Close()


                table = table

                ' PF wages start as the sum of Allowance lines flagged epf Yes, which includes
                ' Basic, Increment and Arrear. The arrear is removed only when cl_adv is No.
                pf1 = Val(table.Compute("sum(amt)", "[type]='Allowance' and [epf]='Yes'").ToString)
                If cl_adv = "No" Then
                    pf1 -= arrear
                End If
                If epf_status = "Yes" Then
                    If epf_basic = "Yes" Then
                        ' With epf_basic Yes, the full PF wages are used with no cap. The
                        ' contribution is 10 percent for Brick firms or when SYS_epf_10_per is
                        ' Yes, and 12 percent otherwise, rounded. For example, 14000 gives 1680 at
                        ' 12 percent.
                        epf_sal3 = pf1 + IIf(SYS_ARREAR = "Yes" And cl_adv = "No", arrear, 0)
                        epf_sal = epf_sal3
                        If SYS_FIRM_TYPE = "Brick" Or SYS_epf_10_per = "Yes" Then
                            epf_actual_emp_contri1 = Math.Round(epf_sal3 * 10 / 100)
                        Else
                            epf_actual_emp_contri1 = Math.Round(epf_sal3 * 12 / 100)
                        End If
                    Else
                        ' Without epf_basic, PF wages are capped at epf_rateSep for the salary
                        ' date, plus the capped arrear and the increment. Below the cap, the
                        ' actual PF wages, which already hold the arrear, are used.
                        If pf1 >= epf_rateSep(slry_dt) Then
                            epf_sal3 = epf_rateSep(slry_dt) + arr + incre
                            epf_sal = epf_sal3
                        Else
                            epf_sal3 = pf1 + IIf(cl_adv = "No", arr, 0)
                            epf_sal = epf_sal3
                        End If
                        If SYS_FIRM_TYPE = "Brick" Or SYS_epf_10_per = "Yes" Then
                            epf_actual_emp_contri1 = Math.Round(epf_sal3 * 10 / 100)
                        Else
                            epf_actual_emp_contri1 = Math.Round(epf_sal3 * 12 / 100)
                        End If
                    End If
                Else
                    ' Without epf_status Yes, the PF deduction and PF wages are 0, and the ett and
                    ' tss values are later written as 0.
                    epf_sal3 = 0
                    epf_actual_emp_contri1 = 0
                    epf_sal = epf_sal3
                End If
                ' The PF line is always added, even at 0. Its amount is also stored in the ot
                ' column of sal_gen and may be excluded from deductions under the covid scheme.
                table.Rows.Add(21, "PF", epf_actual_emp_contri1, "Deduction", "Misc.", "No", "No")

                tds = 0
                ' ESI wages are the Allowance lines flagged esi Yes, optionally plus overtime when
                ' SYS_esi_ot is Yes.
                esi_wages = Val(table.Compute("sum(amt)", "[type]='Allowance' and [esi]='Yes'").ToString)
                If cl_adv = "No" Then
                    esi_wages -= arrear
                End If

                esi = 0
                ' The ESI threshold is 100 per day of the month when SYS_ESI_3000 is Yes (3100 for
                ' a 31-day month). Otherwise it is 0, so any positive gross passes.
                If SYS_ESI_3000 = "Yes" Then
                    esi = 100 * total_day_cal
                Else
                    esi = 0
                End If
                If SYS_esi_ot = "Yes" Then
                    esi_wages += ot
                End If


                esi_gross1 = 0
                ' The threshold test uses the larger of ESI wages and basic_pay.
                If esi_wages > basic_pay Then
                    esi_gross1 = esi_wages
                Else
                    esi_gross1 = Val(basic_pay)
                End If


                ' With ESI status Yes and gross above the threshold, wages up to ESI_rateOct for
                ' the month are charged the employee percentage. Above that limit they are charged
                ' only when the employee's esi_gross is Yes. The charge is rounded to 2 decimals
                ' and then raised to the next whole number: at a hypothetical 0.75 percent, 12345
                ' gives 92.59 and then 93. At or below the threshold, wages are recorded with no
                ' deduction.
                If esi_status = "Yes" Then
                    If esi_gross1 > esi Then
                        If esi_wages > ESI_rateOct(slry_dt) Then
                            If esi_gross = "Yes" Then
                                esi_sal2 = esi_wages
                                esi_sal1 = Math.Ceiling(Math.Round(esi_sal2 * esi_EmployeePercent(slry_dt) / 100, 2))
                            Else
                                esi_sal1 = 0
                                esi_sal2 = 0
                            End If
                        Else
                            esi_sal2 = esi_wages
                            esi_sal1 = Math.Ceiling(Math.Round(esi_sal2 * esi_EmployeePercent(slry_dt) / 100, 2))
                        End If
                    Else
                        esi_sal2 = esi_wages
                        esi_sal1 = 0
                    End If
                Else
                    esi_sal2 = 0
                    esi_sal1 = 0

                End If
                table.Rows.Add(23, "ESI", esi_sal1, "Deduction", "Misc.", "No", "No")
                ' esi_wages is reused here as the gross salary: every Allowance line plus
                ' overtime. It becomes gross_sal, the base for net pay and the base for TDS.
                esi_wages = Val(table.Compute("sum(amt)", "[type]='Allowance'").ToString)
                esi_wages += ot

                ' Compute over lines that do not exist returns DBNull, and assigning that to a
                ' Double throws. The empty Catch then skips the HRA adjustment, for example when
                ' the employee has no HRA deduction line. The last Allowance-type and last
                ' other-type HRA master rows supply the names and id.
                If SYS_HRA = "Yes" Then ' <---------------------------HRA Auto Cal Start Here--------------------------
                    Try
                        Dim hra_allowance_name As String = ""
                        Dim hra_deduction_name As String = ""
                        Dim hra_deduction_id As Integer

                        Dim ds_hra As New DataSet
                        ds_hra.Clear()

                        Dim amt1, amt2 As Double
                        cmd = New MySqlCommand("select id,name,type from allowance_master where link='HRA'", conn)
                        adp.SelectCommand = cmd
                        adp.Fill(ds_hra)
                        For i1 As Integer = 0 To ds_hra.Tables(0).Rows.Count - 1
                            If ds_hra.Tables(0).Rows(i1).Item("type").ToString = "Allowance" Then
                                hra_allowance_name = ds_hra.Tables(0).Rows(i1).Item("name").ToString
                            Else
                                hra_deduction_name = ds_hra.Tables(0).Rows(i1).Item("name").ToString
                                hra_deduction_id = ds_hra.Tables(0).Rows(i1).Item("id")
                            End If
                        Next

                        table = table

                        amt1 = table.Compute("sum(amt)", "[type]='Allowance' and [link]='HRA'")
                        amt2 = table.Compute("sum(amt)", "[type]='Deduction' and [link]='HRA'")
                        ' The HRA deduction becomes the HRA allowance when that allowance is below
                        ' both 40 percent of basic_pay and the deduction minus 10 percent of
                        ' basic_pay. Otherwise it becomes the smaller of that difference (0 if
                        ' negative) and 40 percent of basic_pay. For example, basic 20000,
                        ' allowance 5000 and deduction 6000 give a difference of 4000, so 4000 is
                        ' deducted.
                        If amt1 + amt2 > 0 Then
                            Dim total_hra, diff As Double
                            total_hra = Math.Round(Val(basic_pay) * 40 / 100)
                            diff = Math.Round(Val(amt2 - (Val(basic_pay) * 10 / 100)))
                            If amt1 < total_hra And amt1 < diff Then
                                amt2 = amt1
                            Else
                                If diff < total_hra Then
                                    If diff < 0 Then
                                        diff = 0
                                    End If
                                    amt2 = diff
                                Else
                                    amt2 = total_hra
                                End If
                            End If

                            ' The first HRA deduction line is replaced by the recalculated one.
                            ' The new row gets only five values, so its esi and epf fields are
                            ' left empty.
                            Dim hra_row() As DataRow = table.Select("[link]='HRA' and [type]='Deduction'")
                            table.Rows.Remove(hra_row(0))

                            table.Rows.Add(Val(hra_deduction_id), hra_deduction_name, Val(amt2), "Deduction", "HRA")
                        End If
                    Catch ex As Exception
                    End Try

                    ' The Conveyance deduction is limited to the Conveyance allowance: an
                    ' allowance of 1600 with a deduction of 2000 leaves 1600. As with HRA, a
                    ' missing line makes Compute return DBNull and the block is skipped.
                    Try ' <----------------------------------Auto Conveyance Start Here--------------------------------

                        Dim rly_allowance_name As String = ""
                        Dim rly_deduction_name As String = ""
                        Dim rly_deduction_id As Integer = 0

                        cmd = New MySqlCommand("select id,name,type from allowance_master where link='Conveyance'", conn)
                        reader = cmd.ExecuteReader
                        Do While reader.Read
                            If reader("type").ToString = "Allowance" Then
                                rly_allowance_name = reader("name").ToString
                            Else
                                rly_deduction_name = reader("name").ToString
                                rly_deduction_id = reader("id")
                            End If
                        Loop
                        reader.Close()

                        Dim amt1, amt2 As Double

                        amt1 = table.Compute("sum(amt)", "[type]='Allowance' and [link]='Conveyance'")
                        amt2 = table.Compute("sum(amt)", "[type]='Deduction' and [link]='Conveyance'")
                        If amt1 + amt2 > 0 Then
                            Dim total_rly, rly As Double
                            rly = Val(amt2)
                            If rly > amt1 Then
                                total_rly = amt1
                            Else
                                total_rly = rly
                            End If
                            amt2 = total_rly

                            Dim rly_row() As DataRow = table.Select("[link]='Conveyance' and [type]='Deduction'")
                            table.Rows.Remove(rly_row(0))

                            table = table

                            table.Rows.Add(Val(rly_deduction_id), rly_deduction_name, Val(amt2), "Deduction", "Conveyance", "No", "No")
                        End If
                    Catch ex As Exception
                    End Try ' <---------------------------------Auto Conveyance End Here-----------------------------------
                End If ' <-------------------------------------HRA Auto Cal End Here--------------------------------------

                ' With SYS_TDS Yes, TDS is calculated from gross pay. Otherwise the amount from
                ' sheet column 12 is used as it stands.
                If SYS_TDS = "Yes" Then
                    Dim tds_wages() As String
                    ' tds_status returns "earlier gross,earlier TDS". tds_tot_days receives the
                    ' earlier gross, which is 0 whenever earlier TDS exists, and tds_w_days
                    ' receives the earlier TDS.
                    tds_wages = tds_status(emp_id1).Split(",")
                    Dim tds_w_days, tds_tot_days, tds_wages1, f_tds_wages, tds_per As Double
                    Dim tds_p_months As Boolean
                    tds_tot_days = tds_wages(0)
                    tds_w_days = tds_wages(1)

                    ' Without a PAN, 20 percent is taken on this month's gross plus the earlier
                    ' gross. For example, 30000 with no earlier gross gives 6000.
                    If Trim(pan) = "" Then
                        f_tds_wages = Val(esi_wages) + tds_tot_days
                        tds_per = 20
                        tds_p_months = False
                    Else
                        ' With a PAN, the earlier gross is added only when no earlier TDS exists.
                        ' The slabs are 10 percent above 200000 up to 500000, 20 percent up to
                        ' 1000000 and 30 percent above that. At or below 200000 the rate is 0 with
                        ' no earlier TDS and 10 percent otherwise. For example, 190000 earlier
                        ' plus 25000 now is 215000, which gives 21500.
                        tds_wages1 = Val(esi_wages) + tds_tot_days
                        If tds_w_days = 0 Then
                            tds_wages1 = Val(esi_wages) + tds_tot_days
                        Else
                            tds_wages1 = Val(esi_wages)
                        End If

                        If tds_wages1 > 200000 And tds_wages1 <= 500000 Then
                            f_tds_wages = tds_wages1
                            tds_per = 10
                            tds_p_months = False
                        ElseIf tds_wages1 > 500000 And tds_wages1 <= 1000000 Then
                            f_tds_wages = tds_wages1
                            tds_per = 20
                            tds_p_months = False
                        ElseIf tds_wages1 > 1000000 Then
                            f_tds_wages = tds_wages1
                            tds_per = 30
                            tds_p_months = False
                        Else
                            If tds_w_days = 0 Then
                                f_tds_wages = 0
                                tds_per = 0
                                tds_p_months = False
                            Else
                                f_tds_wages = tds_wages1
                                tds_per = 10
                                tds_p_months = False
                            End If
                        End If
                    End If
                    Dim tds_an As Double
                    tds_an = f_tds_wages * tds_per / 100

                    Dim tds_cess As Double = 0
                    ' Every branch above sets tds_p_months to False, so the cess stays 0 and TDS
                    ' is the rounded slab amount.
                    If tds_p_months = True Then
                        tds_cess = tds_an * 10 / 100
                    End If
                    tds = Math.Round(tds_an + tds_cess)
                Else
                    tds = tds_amt
                End If
                table.Rows.Add(24, "TDS", tds, "Deduction", "Misc.", "No", "No")

                Dim tot_ded1 As Double
                ' Total deductions are every Deduction line plus every Loan line. The PF
                ' contribution is left out when the employee's epf_covid_sch is Yes. Net pay is
                ' gross minus this total; for example, gross 20000 with deductions 2400 including
                ' PF 1680 under the scheme gives 720 deducted and 19280 net, before loans.
                tot_ded1 = Val(table.Compute("sum(amt)", "[type]='Deduction'").ToString) - Val(IIf(epf_covid_sch = "Yes", epf_actual_emp_contri1, 0))
                tot_ded1 += Val(table.Compute("sum(amt)", "[type]='Loan'").ToString)

                table = table
                Dim net12 As Double = esi_wages - tot_ded1

                cmd = New MySqlCommand("insert into sal_gen(emp_id, mon, basic, w_days, w_off, el, cl, lwi, sl, fl, p_days, ot_hour, ot_days, ot_rate, ot_amt, gross_sal, tot_ded, net_pay, epf_sal, date1, pan, mon_days, year1, cal_basic, ot, ett, tss, arrear, ett_sal, tss_sal, esi, remarks, esi_sal, adv_bonus, tds,incre,sp,exp,vpf,ctc,tds_prev,tds_actual,tds_last,esi_arrear,lic,lic_amount,one_day_sal) values(@emp_id, @mon, @basic, @w_days, @w_off, @el, @cl, @lwi, @sl, @fl, @p_days, @ot_hour, @ot_days, @ot_rate, @ot_amt, @gross_sal, @tot_ded, @net_pay, @epf_sal, @date1, @pan, @mon_days, @year1, @cal_basic, @ot, @ett, @tss, @arrear, @ett_sal, @tss_sal, @esi, @remarks, @esi_sal, @adv_bonus, @tds,@incre,@sp,@exp,@vpf,@ctc,@tds_prev,@tds_actual,@tds_last,@esi_arrear,@lic,@lic_amount,@one_day_sal)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id1)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("basic", Val(basic_pay))
                cmd.Parameters.AddWithValue("w_days", Val(w_days))
                cmd.Parameters.AddWithValue("w_off", Val(w_off))
                cmd.Parameters.AddWithValue("el", Val(el))
                cmd.Parameters.AddWithValue("cl", Val(cl))
                cmd.Parameters.AddWithValue("lwi", Val(lwi))
                cmd.Parameters.AddWithValue("sl", Val(sl))
                cmd.Parameters.AddWithValue("fl", Val(fl))
                cmd.Parameters.AddWithValue("p_days", Val(p_days))
                cmd.Parameters.AddWithValue("ot_hour", Val(ot_hour))
                cmd.Parameters.AddWithValue("ot_days", Val(ot_days))
                cmd.Parameters.AddWithValue("ot_rate", Val(ot_rate))
                cmd.Parameters.AddWithValue("ot_amt", Val(ot))
                cmd.Parameters.AddWithValue("gross_sal", Val(esi_wages))
                cmd.Parameters.AddWithValue("tot_ded", Val(tot_ded1))
                cmd.Parameters.AddWithValue("net_pay", Val(net12))
                cmd.Parameters.AddWithValue("epf_sal", epf_sal3)
                Dim start_date As String = Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date)
                cmd.Parameters.AddWithValue("pan", pan)
                cmd.Parameters.AddWithValue("mon_days", total_day_cal)
                cmd.Parameters.AddWithValue("year1", Val(get_year_using_month(cmb_month.SelectedIndex).ToString))
                cmd.Parameters.AddWithValue("cal_basic", basic1)
                cmd.Parameters.AddWithValue("ot", epf_actual_emp_contri1)
                cmd.Parameters.AddWithValue("esi", esi_sal1)
                cmd.Parameters.AddWithValue("esi_sal", esi_sal2)
                cmd.Parameters.AddWithValue("remarks", "")
                ' get_833 must run first because its second value feeds get_367. Each result is
                ' split on commas, with item 0 going to the _sal column and item 1 to the amount
                ' column. Both are computed for every employee but stored only when epf_status is
                ' Yes.
                Dim ett_text As String = get_833(Val(age), epf_sal, 0, start_date)
                Dim ett_arr() As String = ett_text.Split(",")
                Dim tss_text As String = get_367(Val(age), epf_sal, 0, epf_actual_emp_contri1, ett_arr(1), start_date)
                Dim tss_arr As String() = tss_text.Split(",")
                If epf_status = "Yes" Then
                    cmd.Parameters.AddWithValue("ett_sal", ett_arr(0))
                    cmd.Parameters.AddWithValue("ett", ett_arr(1))
                    cmd.Parameters.AddWithValue("tss_sal", tss_arr(0))
                    cmd.Parameters.AddWithValue("tss", tss_arr(1))

                Else
                    cmd.Parameters.AddWithValue("ett_sal", 0)
                    cmd.Parameters.AddWithValue("ett", 0)
                    cmd.Parameters.AddWithValue("tss_sal", 0)
                    cmd.Parameters.AddWithValue("tss", 0)

                End If
                cmd.Parameters.AddWithValue("arrear", arrear)
                cmd.Parameters.AddWithValue("adv_bonus", Val(adv_bonus))
                cmd.Parameters.AddWithValue("tds", tds)
                cmd.Parameters.AddWithValue("incre", 0)
                cmd.Parameters.AddWithValue("sp", 0)
                cmd.Parameters.AddWithValue("exp", 0)
                cmd.Parameters.AddWithValue("vpf", vpf)
                cmd.Parameters.AddWithValue("ctc", 0)
                cmd.Parameters.AddWithValue("tds_prev", 0)
                cmd.Parameters.AddWithValue("tds_actual", 0)
                cmd.Parameters.AddWithValue("tds_last", 0)
                ' esi_arrear records cl_adv, which is fixed at Yes here.
                If cl_adv = "Yes" Then
                    cmd.Parameters.AddWithValue("esi_arrear", "Yes")
                Else
                    cmd.Parameters.AddWithValue("esi_arrear", "No")
                End If
                cmd.Parameters.AddWithValue("lic", "0")
                cmd.Parameters.AddWithValue("lic_amount", "0")
                cmd.Parameters.AddWithValue("one_day_sal", basic_sal)
                cmd.ExecuteNonQuery()

                ' get_year must run before the increment updates because they build their dates
                ' from the year field.
                get_year()
                If Val(incre) > 0 Then
                    ' basic_pay becomes this month's basic plus the increment, less any increment
                    ' already recorded for this month. Re-importing the same month reads the
                    ' raised basic_pay.
                    cmd = New MySqlCommand("update employee_detail set basic_pay=@basic_pay+@incre-if(inc_date=@date1, ifnull(inc_amt,0), 0) where emp_id=@emp_id  ", conn)
                    cmd.Parameters.AddWithValue("@basic_pay", basic_pay)
                    cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & year).ToString).Date)
                    cmd.Parameters.AddWithValue("@emp_id", emp_id1)
                    cmd.Parameters.AddWithValue("@incre", Val(incre))
                    cmd.ExecuteNonQuery()

                    ' Recording the increment date and amount lets a re-import subtract what was
                    ' already added. For example, basic 15000 with increment 1000 becomes 16000
                    ' the first time, and a re-import computes 16000 + 1000 - 1000 = 16000.
                    cmd = New MySqlCommand("update employee_detail set inc_date=@date1, inc_amt=@inc_amt where emp_id=@emp_id  ", conn)
                    cmd.Parameters.AddWithValue("@emp_id", emp_id1)
                    cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & year).ToString).Date)
                    cmd.Parameters.AddWithValue("@inc_amt", Val(incre))
                    cmd.ExecuteNonQuery()
                End If



                ' Every non-loan line, Allowance or Deduction, is stored with its type as status.
                ' These are the rows deleted again when the month is next re-imported.
                For i1 As Integer = 0 To table.Rows.Count - 1
                    If table.Rows(i1).Item("type").ToString = "Loan" Then

                    Else
                        cmd = New MySqlCommand("insert into sal_gen_dtg (emp_id, mon, a_id, amt, status, year1) values(@emp_id, @mon, @a_id, @amt, @status, @year1)", conn)
                        cmd.Parameters.AddWithValue("emp_id", emp_id1)
                        cmd.Parameters.AddWithValue("mon", Me.cmb_month.SelectedIndex)
                        cmd.Parameters.AddWithValue("a_id", Val(table.Rows(i1).Item("aid").ToString))
                        cmd.Parameters.AddWithValue("amt", Val(table.Rows(i1).Item("amt").ToString))
                        cmd.Parameters.AddWithValue("status", table.Rows(i1).Item("type").ToString)
                        cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                        cmd.ExecuteNonQuery()
                    End If
                Next


                ' Each loan line is stored with loan_add 0 and then posted to loan_assign. The
                ' balance drops by the line amount, and ins is replaced by that amount when it is
                ' non-zero. For example, balance 800 and installment 1000 give balance 0 and ins
                ' 800, and the reversal at the next re-import restores 800.
                For i1 As Integer = 0 To table.Rows.Count - 1
                    If Not table.Rows(i1).Item("type").ToString = "Loan" Then

                    Else
                        cmd = New MySqlCommand("insert into sal_gen_loan (emp_id, mon, lid, ins, loan_add, year1) values(@emp_id, @mon, @lid, @ins, @loan_add, @year1)", conn)
                        cmd.Parameters.AddWithValue("emp_id", emp_id1)
                        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                        cmd.Parameters.AddWithValue("lid", Val(table.Rows(i1).Item("aid").ToString))
                        cmd.Parameters.AddWithValue("ins", Val(table.Rows(i1).Item("amt").ToString))
                        cmd.Parameters.AddWithValue("loan_add", 0)
                        cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("update loan_assign set amt=amt+@loan_add, ins=if(@ins<>0,@ins,ins), bal=(bal+@loan_add)-@ins where lid=@lid and emp_id=@emp_id", conn)
                        cmd.Parameters.AddWithValue("emp_id", emp_id1)
                        cmd.Parameters.AddWithValue("lid", Val(table.Rows(i1).Item("aid").ToString))
                        cmd.Parameters.AddWithValue("ins", Val(table.Rows(i1).Item("amt").ToString))
                        cmd.Parameters.AddWithValue("loan_add", 0)
                        cmd.ExecuteNonQuery()
                    End If
                Next

            Next
            ' The commit happens only after every row has been processed, so an error on any row
            ' undoes all salary changes for the month. Setting progressForm to Nothing stops the
            ' Finally block from closing it a second time.
            trans.Commit()
            trans = Nothing
            progressForm.Close()
            progressForm = Nothing
            MsgBox("Salary Imported Successfully", MsgBoxStyle.Information)
            proceso = Nothing
            Catch
                ' A failure before BeginTransaction leaves trans as Nothing, so there is nothing
                ' to roll back.
                If trans IsNot Nothing Then trans.Rollback()
                Throw
            Finally
                ' Only the workbook and the Excel instance opened for this import are closed.
                If progressForm IsNot Nothing Then progressForm.Close()
                libro.Close(False)
                excel_app.Quit()
            End Try

        End If
    End Sub

    Private Sub add_emp_id_params(ByVal emp_id_list As List(Of Object))
        For k As Integer = 0 To emp_id_list.Count - 1
            cmd.Parameters.AddWithValue("@eid" & k, emp_id_list(k))
        Next
    End Sub

    ''' <summary>
    ''' Stores the year that get_year_using_month gives for the selected month in the form-level
    ''' year field.
    ''' </summary>
    Sub get_year()
        year = get_year_using_month(cmb_month.SelectedIndex)
    End Sub
    ''' <summary>
    ''' DA is cumulative: it sums every da_cal amount dated on or before the first of the selected
    ''' month. For example, entries of 500 and 300 dated earlier give 800. With no rows, SUM returns
    ''' NULL, the text is empty, and Val turns it into 0.
    ''' </summary>
    Function get_da(ByVal da_status As String) As Double
        If da_status = "Yes" Then
            Dim da As Double = 0
            cmd = New MySqlCommand("select sum(amt) from da_cal where date1<=@date1 ", conn)
            cmd.Parameters.AddWithValue("@date1", New Date(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex, 1))
            reader = cmd.ExecuteReader
            If reader.Read = True Then
                da = Val(reader.Item(0).ToString)
            Else
                da = 0
            End If
            reader.Close()
            Return da
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Sums gross_sal from this employee's other-month salary rows that carry a PAN, together with
    ''' their TDS lines (a_id 24). Rows are chosen by emp_id and month number only. If any earlier
    ''' TDS exists, the gross part is returned as 0; for example, an earlier gross of 60000 with no
    ''' TDS returns "60000,0".
    ''' </summary>
    Function tds_status(ByVal emp_id As String) As String
        cmd = New MySqlCommand("SELECT sum(s.gross_sal), sum(a.amt) FROM sal_gen s left join sal_gen_dtg a on s.emp_id=a.emp_id and s.mon=a.mon and a.a_id=24 where s.emp_id=@emp_id and s.pan<>'' and s.mon<>@mon", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        reader = cmd.ExecuteReader
        Dim tot_days, tds As Double
        If reader.Read Then
            tot_days = Val(reader(0).ToString)
            tds = Val(reader(1).ToString)
        End If
        reader.Close()
        If tds = 0 Then
            Return tot_days & "," & tds
        Else
            Return 0 & "," & tds
        End If
    End Function
    ''' <summary>
    ''' Expects the English month name shown in cmb_month. February has 29 days when the year is
    ''' divisible by 4. Text that matches no month falls through, and the function returns 0.
    ''' </summary>
    Function cal_days(ByVal mon As String) As Integer
        If mon = "January" Or mon = "March" Or mon = "May" Or mon = "July" Or mon = "August" Or mon = "October" Or mon = "December" Then
            Return 31
        ElseIf mon = "April" Or mon = "June" Or mon = "September" Or mon = "November" Then
            Return 30
        ElseIf mon = "February" Then
            If Val(get_year_using_month(cmb_month.SelectedIndex)) Mod 4 = 0 Then
                Return 29
            Else
                Return 28
            End If
        End If
    End Function

    ''' <summary>
    ''' Counts the Sundays of the month selected in cmb_month, parsing each day with the d/M/yyyy
    ''' pattern. On an exception it shows the message and returns 0.
    ''' </summary>
    Function get_Sunday(ByVal year As Integer, ByVal mon As Integer) As Integer

        Try
            Dim wk As Integer = 0
            For counter As Integer = 1 To DateTime.DaysInMonth(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex)
                Dim date1 As DateTime = System.DateTime.ParseExact(counter.ToString() & "/" & cmb_month.SelectedIndex & "/" & get_year_using_month(cmb_month.SelectedIndex), "d/M/yyyy", Nothing)
                If date1.DayOfWeek = DayOfWeek.Sunday Then
                    wk = wk + 1
                End If
            Next
            Return wk
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' The import runs only when a real month (index 1 or more) is selected and a file has been
    ''' chosen.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cmb_month.SelectedIndex < 1 Then
            MsgBox("Please select a month.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If opd.FileName = "" Then
            Exit Sub
        End If
        import_from_excel()
    End Sub
    ''' <summary>
    ''' The dialog result is not checked, so Cancel keeps the previous FileName, which is empty
    ''' until a file has been picked once.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            opd.Title = "Select Excel File"
            opd.Filter = "EXCEL File| *.xls"

            opd.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' An entry sheet is built only for a real department, never for the placeholder at index 0.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If cmb_dept.SelectedIndex = 0 Then
            MsgBox("Please Select Any Department", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Employee_List_to_excel()
    End Sub
    ''' <summary>
    ''' Opens the entry_biomatrix.xls template from the startup folder and writes the codes to
    ''' column 1 and the names to column 2 from row 2. It then saves a copy to the desktop and
    ''' leaves Excel visible and open for the user. Employees are listed if their leave_date is
    ''' 01/01/1900 or falls on or after the first of the selected month.
    ''' </summary>
    Sub Employee_List_to_excel()
        Dim excel_app As Object = Nothing
        Try
            excel_app = CreateObject("Excel.Application")

            Dim proceso As Object
            Dim libro As Excel.Workbook

            If excel_app Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            proceso = excel_app
            ds = New DataSet
            ds.Clear()
            libro = excel_app.Workbooks.Open(System.Windows.Forms.Application.StartupPath & "\entry_biomatrix.xls")
            libro.Activate()
            proceso.Worksheets(1).Select()

            'Fill data to excel

            ds = New DataSet
            ds.Clear()
            ' Codes are ordered numerically first and then as text, so "9" comes before "10".
            cmd = New MySqlCommand("Select e.emp_code, e.emp_name,e.epf,e.basic_pay from employee_detail e left join department_master d on e.department=d.id  where  (leave_date=@leave_date or leave_date>=@date1) and e.department=@department order by convert(e.emp_code,decimal), e.emp_code ", conn)
            cmd.Parameters.AddWithValue("@department", cmb_dept.SelectedValue)
            cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date)
            cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
            adp.SelectCommand = cmd
            adp.Fill(ds, "emp")
            Dim progressForm As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
            Dim val2 As Double = 5
            ' The step uses the row count minus one. With a single employee the divisor is 0, the
            ' step becomes Infinity, and the clamp turns it into 100.
            Dim inc As Double = 95 / Val(ds.Tables("emp").Rows.Count - 1)

            Dim i As Integer = 2
            For j As Integer = 0 To ds.Tables("emp").Rows.Count - 1
                val2 += inc
                If val2 > 100 Then val2 = 100
                progressForm.UpdateProgress(Math.Round(val2), "Process is " & Math.Round(val2) & "% complete...")
                proceso.Cells(i, 1).Value = ds.Tables("emp").Rows(j)(0).ToString
                proceso.Cells(i, 2).Value = ds.Tables("emp").Rows(j)(1).ToString

                i += 1
            Next
            progressForm.Close()
            Dim myfilename As String
            Dim DestPath As String
            DestPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            ' The file name uses the employer name and a 24-hour timestamp.
            myfilename = DestPath & "\" & MDIParent1.txt_employer.Text & "_Salary_format_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"

            ' The workbook is saved under the new desktop name, so the template file in the
            ' startup folder is not overwritten.
            proceso.ActiveCell.Worksheet.SaveAs(myfilename)

            excel_app.Visible = True

            libro.Activate()
            proceso = Nothing
        Catch ex As Exception
            ' On any error the Excel instance started here is ended before the message is shown.
            quit_excel(excel_app)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the x2.xls template from the startup folder to the desktop under a timestamped name.
    ''' Any failure is swallowed, so no message appears in that case.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try

            File.Copy(System.Windows.Forms.Application.StartupPath & "/x2.xls", Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) + "/Employee_Master_Format_" & (Format(Now, "dd-MM-yyyy_HH-mm-ss")) & ".xls")
            MsgBox("Excel Has Been Saved To Your Desktop", MsgBoxStyle.Information)
        Catch ex As Exception
        End Try
    End Sub

End Class
