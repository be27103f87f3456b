' Imports one month's attendance sheet from a workbook and turns each listed employee into stored
' salary rows, and also exports the template that the import reads back. Button1 puts the chosen
' file into opd, and Button2 checks that a month is selected before calling import_from_excel.
' That method first validates the codes in column 1 from row 3 down, then inside one database
' transaction deletes the month's earlier salary rows, undoes their loan postings and rebuilds pay
' row by row. Each employee's pay is assembled in a DataTable of component rows whose flagged
' subsets give the PF, ESI, gross and net figures before being written to sal_gen, sal_gen_dtg and
' sal_gen_loan. The form's cmd, reader, ds, adp and year fields are shared by all methods, and the
' SelectedIndex of cmb_month serves as the month number throughout.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Public Class Import_From_Excel
    ''' <summary>
    ''' cmd, ds, adp and reader are reused by every method, and helpers such as tds_amount_cal,
    ''' get_da and prev_tds_amount overwrite them. A caller must therefore have closed its own
    ''' reader and finished with ds before calling one, since a connection serves one open reader at
    ''' a time.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' row ends up as the last sheet row that holds an employee code (3 or more when there is
    ''' data); year is filled by get_year from the selected month.
    ''' </summary>
    Dim a, row, year As Integer
    ''' <summary>
    ''' Filled by Button1; its FileName is read by import_from_excel, and Button2 does nothing while
    ''' it is empty.
    ''' </summary>
    Dim opd As New OpenFileDialog
    ''' <summary>
    ''' Hold the latest employee's computed tax figures; the TDS block resets them before
    ''' recalculating for each employee.
    ''' </summary>
    Dim tds_tot_mon, tds_amount_on, tds_tax, tds_sur, tds_tax_pay, tds_less, tds_edu_cess As Double
    ''' <summary>
    ''' Zeroes two of the TDS fields, builds the controls, then applies the theme to the built form.
    ''' </summary>
    Sub New()
        tds_less = 0
        tds_edu_cess = 0
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    ''' <summary>
    ''' connection() reports whether the database link is usable; on False the form closes at once
    ''' and the month default is never set.
    ''' </summary>
    Private Sub Import_From_Excel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim c As Boolean = connection()
        If c = False Then
            Me.Close()
            Return
        End If

        ' Selects the current month, relying on the items being ordered so that index 1 to 12
        ' equals the month number; Button2 treats index 0 as no month.
        cmb_month.SelectedIndex = Today.Date.Month
    End Sub
    ''' <summary>
    ''' Regenerates the whole selected month from the workbook. The validation pass finishes before
    ''' any salary row is deleted, so a refused duplicate or a departed employee aborts with the
    ''' month's stored salary data untouched. Every exit from the inner Try, including the early
    ''' Returns, passes through the Finally that closes the workbook and quits Excel.
    ''' </summary>
    Public Sub import_from_excel()

        Dim oApp As Object
        ' create Excel Application "object"

        Try
            ' Late-bound creation; any failure is caught and turned into Nothing, so the message
            ' below is shown instead of an exception.
            oApp = CreateObject("Excel.Application")
        Catch ex As Exception
            oApp = Nothing
        End Try
        If oApp Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. " & _
            "This operation requires MS Excel to be installed " & _
            "on this machine.", MsgBoxStyle.Critical)
            Return ' stop running, exit Sub
        End If
        ' Inside With, .Cells and .Worksheets go through the Excel application, so they address
        ' the active sheet of the workbook opened below.
        With oApp
            ds = New DataSet
            ds.Clear()
            ' Opened before the Try so that the Finally always has a workbook to close.
            Dim xlWB As Excel.Workbook = .Workbooks.Open(opd.FileName)
            Dim Progress As ProgressWaitForm = Nothing
            Dim trans As MySqlTransaction = Nothing
            Try
            xlWB.Activate()
            .Worksheets(1).Select()
            ' Data starts on row 3; rows 1 and 2 carry the title and headers, matching the layout
            ' Employee_List_to_excel writes.
            Dim i As Integer = 3
            row = 0

            Try
                ' Scans column 1 downwards. A cell holding an empty string ends the loop; a truly
                ' blank cell has a Nothing value, so ToString throws and the empty Catch ends the
                ' scan. Either way row keeps the last coded row: codes in rows 3 to 7 give row =
                ' 7.
                While True
                    If .Cells(i, 1).Value.ToString = String.Empty Then Exit While
                    row = i
                    i = i + 1
                End While

            Catch ex As Exception

            End Try

            ' No coded row means nothing to import; the Return still runs the Finally, so Excel is
            ' shut down.
            If row < 3 Then Return

            ' emp_tmp is emptied and then used as the set of codes already seen in this sheet, to
            ' catch a code listed twice; this runs before the transaction begins.
            cmd = New MySqlCommand("delete from emp_tmp", conn)
            cmd.ExecuteNonQuery()
            For i = 3 To row
                cmd = New MySqlCommand("Select epf from emp_tmp where epf=@epf", conn)
                cmd.Parameters.AddWithValue("epf", Trim(.Cells(i, 1).Value.ToString))
                reader = cmd.ExecuteReader
                ' A code already in emp_tmp is a repeat: No aborts the whole import, Yes continues
                ' without a second insert, and the repeated sheet row is still priced in the main
                ' loop.
                If reader.Read = True Then
                    Dim r As MsgBoxResult = MsgBox("Duplicate PF No. " & Trim(.Cells(i, 1).Value.ToString) & vbNewLine & "Do You Want To Continue", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
                    If r = MsgBoxResult.No Then
                        reader.Close()
                        Return
                    End If
                    reader.Close()
                Else
                    reader.Close()
                    cmd = New MySqlCommand("insert into emp_tmp (epf) values(@epf)", conn)
                    cmd.Parameters.AddWithValue("epf", Trim(.Cells(i, 1).Value.ToString))
                    cmd.ExecuteNonQuery()
                End If
                reader.Close()

                ' Rejects the import if any listed employee left before the first day of the
                ' chosen month; a leave date of 1900-01-01 marks an employee who has not left.
                ' With month 5 the cut-off is the first of May, so a leave date in April aborts
                ' and one in May does not.
                cmd = New MySqlCommand("Select * from employee_detail where  emp_code=@emp_code and leave_date<@now and leave_date!='1900-01-01 00:00:00' ", conn)
                cmd.Parameters.AddWithValue("emp_code", Trim(.Cells(i, 1).Value.ToString))
                ' The date text is day/month/year, so Convert.ToDateTime depends on a culture that
                ' reads the day first; every month date built below follows the same pattern.
                cmd.Parameters.AddWithValue("now", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date)
                Using leave_reader As MySqlDataReader = cmd.ExecuteReader
                    If leave_reader.Read = True Then
                        MsgBox("Employee Code: " & Trim(.Cells(i, 1).Value.ToString & " is Already Leave "))
                        Return
                    End If
                End Using
            Next
            '-------------
            trans = conn.BeginTransaction()
            ' Everything from here runs after BeginTransaction, and any exception rolls it back in
            ' the Catch. Deleting this month's sal_gen and sal_gen_dtg rows makes a re-import
            ' replace the month instead of adding to it; the filter is on mon alone.
            cmd = New MySqlCommand("delete from sal_gen where mon=@mon ", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()

            cmd = New MySqlCommand("delete from sal_gen_dtg where mon=@mon ", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()

            ds = New DataSet
            ds.Clear()
            ' Before the old loan rows are deleted, each one's posting to loan_assign is undone;
            ' this update is the inverse of the one at the end of the employee loop. A balance of
            ' 10000 cut to 9000 by a 1000 instalment goes back to 10000 (9000 - 0 + 1000).
            Dim qry5 As String = "select ins, loan_add, emp_id, lid from sal_gen_loan where mon=@mon order by emp_id"
            cmd = New MySqlCommand(qry5, conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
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
            ' Deleted only after the reversal has read them; swapping the two steps would lose the
            ' instalments and leave balances reduced twice after a re-import.
            cmd = New MySqlCommand("delete from sal_gen_loan where mon=@mon", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()

            ' The bar starts at 5 and each sheet row adds 95 / row percent, clamped at 100.
            Progress = ProgressWaitForm.ShowProgress(Me)
            Dim progressPercentage As Double = 5
            Dim updatePercentage As Double = 95 / Val(row)
            For i = 3 To row
                progressPercentage += updatePercentage
                If progressPercentage > 100.0 Then progressPercentage = 100.0
                Progress.UpdateProgress(Math.Round(progressPercentage), "Process is " & Math.Round(progressPercentage) & "% complete...")
                ' dt holds one row per pay component of the current employee. type is Allowance,
                ' Deduction or Loan, link groups rows for the HRA, Conveyance and Medical rules,
                ' and esi and epf mark which allowances enter the ESI and PF wage bases. Every
                ' later total is a Compute sum over these columns.
                Dim dt As New DataTable
                dt.Columns.Add("aid", GetType(Integer))
                dt.Columns.Add("name", GetType(String))
                dt.Columns.Add("amt", GetType(Integer))
                dt.Columns.Add("type", GetType(String))
                dt.Columns.Add("link", GetType(String))
                dt.Columns.Add("esi", GetType(String))
                dt.Columns.Add("epf", GetType(String))
                Dim basic_pay, cal_basic, otime, epf_sal, esi_sal, epf_arrear, mon_days, one_day_sal, tds_actual, increment, advance, adv_bonus, vpf As Double, age As String
                Dim daily_wages As String = "", esi_status As String = "", epf_status As String = "", emp_id As String = "", epf As String = "", epf_basic As String = "", esi_gross As String = "", pan As String = "", da_status As String = "", epf_arrear_status As String = "", ctc As String = "", epf_covid_sch As String = "", epf_no_pen_fund As String = ""
                ' Reads the employee's master settings; dob comes back as age and is turned into
                ' whole years below.
                cmd = New MySqlCommand("Select daily_wages,epf_no_pen_fund,epf_covid_sch,ctc,da_status, basic_pay, esi_status, epf_status, emp_id , epf, epf_basic, esi_gross, pan, dob as age from employee_detail where  emp_code=@emp_code  ", conn)
                cmd.Parameters.AddWithValue("emp_code", Trim(.Cells(i, 1).Value.ToString))
                cmd.Parameters.AddWithValue("now", Convert.ToDateTime("01/04/" & get_year_using_month(cmb_month.SelectedIndex)).Date)
                reader = cmd.ExecuteReader
                If reader.Read = True Then
                    basic_pay = Val(reader("basic_pay").ToString)
                    esi_status = Trim(reader("esi_status").ToString)
                    epf_status = Trim(reader("epf_status").ToString)
                    emp_id = Trim(reader("emp_id").ToString)
                    epf = Trim(reader("epf").ToString)
                    epf_basic = Trim(reader("epf_basic").ToString)
                    esi_gross = Trim(reader("esi_gross").ToString)
                    pan = Trim(reader("pan").ToString)
                    age = reader("age").ToString
                    da_status = reader("da_status").ToString
                    ctc = reader("ctc").ToString
                    epf_covid_sch = reader("epf_covid_sch").ToString
                    epf_no_pen_fund = reader("epf_no_pen_fund").ToString
                    daily_wages = reader("daily_wages").ToString
                    reader.Close()
                End If
                reader.Close()
                ' A code not found in employee_detail leaves emp_id empty, so the row is skipped
                ' and nothing is written for it.
                If emp_id = "" Then Continue For

                ' Columns 4 to 21 are read the same way: a blank cell has no value, its ToString
                ' throws, and the field falls back to 0. The columns are 4 cal_basic, 5 w_days, 6
                ' w_off, 7 el, 8 cl, 9 lwi, 10 sl, 11 fl, 12 epf_arrear, 13 epf_arrear_status, 14
                ' increment, 15 p_hour, 16 p_days, 17 ot_rate, 18 adv_bonus, 19 vpf, 20 tds_actual
                ' and 21 advance.
                Try
                    cal_basic = Val(.Cells(i, 4).Value.ToString)
                Catch ex As Exception
                    cal_basic = 0
                End Try
                Dim w_days As Double
                Try
                    w_days = Val(.Cells(i, 5).Value.ToString)
                Catch ex As Exception
                    w_days = 0
                End Try

                Dim w_off As Double
                Try
                    w_off = Val(.Cells(i, 6).Value.ToString)
                Catch ex As Exception
                    w_off = 0
                End Try

                Dim el As Double
                Try
                    el = Val(.Cells(i, 7).Value.ToString)
                Catch ex As Exception
                    el = 0
                End Try

                Dim cl As Double
                Try
                    cl = Val(.Cells(i, 8).Value.ToString)
                Catch ex As Exception
                    cl = 0
                End Try
                Dim lwi As Double
                Try
                    lwi = Val(.Cells(i, 9).Value.ToString)
                Catch ex As Exception
                    lwi = 0
                End Try
                Dim sl As Double
                Try
                    sl = Val(.Cells(i, 10).Value.ToString)
                Catch ex As Exception
                    sl = 0
                End Try
                Dim fl As Double
                Try
                    fl = Val(.Cells(i, 11).Value.ToString)
                Catch ex As Exception
                    fl = 0
                End Try

                Try
                    epf_arrear = Val(.Cells(i, 12).Value.ToString)
                Catch ex As Exception
                    epf_arrear = 0
                End Try

                ' Unlike the numeric columns, a blank status defaults to Yes, which keeps the
                ' arrear inside the PF and ESI wage bases; only No takes it out.
                Try
                    epf_arrear_status = Trim(.Cells(i, 13).Value.ToString)
                Catch ex As Exception
                    epf_arrear_status = "Yes"
                End Try

                Try
                    increment = Val(.Cells(i, 14).Value.ToString)
                Catch ex As Exception
                    increment = 0
                End Try

                Dim p_hour As Double
                Try
                    p_hour = Val(.Cells(i, 15).Value.ToString)
                Catch ex As Exception
                    p_hour = 0
                End Try

                Dim p_days As Double
                Try
                    p_days = Val(.Cells(i, 16).Value.ToString)
                Catch ex As Exception
                    p_days = 0
                End Try

                Dim ot_rate As Double
                Try
                    ot_rate = Val(.Cells(i, 17).Value.ToString)
                Catch ex As Exception
                    ot_rate = 0
                End Try

                Try
                    adv_bonus = Val(.Cells(i, 18).Value.ToString)
                Catch ex As Exception
                    adv_bonus = 0
                End Try

                Try
                    vpf = Val(.Cells(i, 19).Value.ToString)
                Catch ex As Exception
                    vpf = 0
                End Try

                Try
                    tds_actual = Val(.Cells(i, 20).Value.ToString)
                Catch ex As Exception
                    tds_actual = 0
                End Try

                Try
                    advance = Val(.Cells(i, 21).Value.ToString)
                Catch ex As Exception
                    advance = 0
                End Try

                ' Refreshes the year field, from which the date strings just below are built.
                get_year()
                Dim date1 As Date = Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & year).ToString).Date
                ' Age is whole years from date of birth to the first of the month, counted as
                ' floor(days / 365): 11,000 days gives 30. age is a String, so the number is
                ' stored as text and converted back in later comparisons.
                Dim ds2 As TimeSpan = date1 - Convert.ToDateTime(age).Date
                Dim date2 As String = "01/" & Format(cmb_month.SelectedIndex, "00") & "/" & year
                ' The 1900 birth date yields age 0; the comparison is on the text form of the
                ' date, so it follows the current culture's date format.
                If age = "01/01/1900 12:00:00 AM" Then
                    age = 0
                Else
                    age = Math.Floor(ds2.TotalDays / 365)
                End If
                ' epf_no_pen_fund of yes, in any letter case, forces age to 58, which then drives
                ' get_833, get_367 and the TDS age band.
                If LCase(epf_no_pen_fund) = "yes" Then age = 58

                ' Normalises yes in any letter case to Yes and every other text to No, so later
                ' checks compare only against Yes and No.
                If UCase(epf_arrear_status) = "YES" Then
                    epf_arrear_status = "Yes"
                Else
                    epf_arrear_status = "No"
                End If
                ' Paid days: w_days, w_off and the leave kinds, less lwi weighted by SYS_LWI_RATE.
                ' With 22 worked, 4 w_off, 1 el and 2 lwi at a rate of 1, this is 25.
                otime = w_days + w_off + el + cl + sl + fl - (lwi * SYS_LWI_RATE)
                ' Days in the month come from the month name, not from the sheet.
                mon_days = Val(cal_days(cmb_month.Text))
                ' Picks the month's basic. Day-wise with no sheet rate keeps the master basic;
                ' day-wise with sheet rates multiplies the sheet's daily rate (500 x 31 = 15500);
                ' day-wise without them multiplies the stored daily_wages. Otherwise a Yes for
                ' sheet basics takes column 4 as it is, and with neither option the master basic
                ' stays.
                If SYS_DAY_WISE_OPTION = "Yes" And Val(cal_basic) = 0 Then
                    basic_pay = basic_pay
                ElseIf SYS_DAY_WISE_OPTION = "Yes" And SYS_basic_pay_excel = "Yes" Then
                    basic_pay = Val(cal_basic) * mon_days
                ElseIf SYS_DAY_WISE_OPTION = "Yes" And SYS_basic_pay_excel = "No" Then
                    basic_pay = Val(daily_wages) * mon_days
                ElseIf SYS_basic_pay_excel = "Yes" Then
                    basic_pay = cal_basic
                End If
                ' Daily rate to two decimals, then the paid-day basic: 15500 / 31 = 500, and 25
                ' paid days give 12500.
                one_day_sal = Math.Round(Val(basic_pay) / mon_days, 2)
                Dim otime_basic As Double = Math.Round(one_day_sal * otime)
                '------------------pf-----------
                cmd = New MySqlCommand("select id,esi,epf from allowance_master where name=@name", conn)
                cmd.Parameters.AddWithValue("@name", "Routine Advance")
                reader = cmd.ExecuteReader
                If reader.Read = True Then
                    dt.Rows.Add(Val(reader(0).ToString), "Routine Advance", advance, "Deduction", "Misc.", reader(1).ToString, reader(2).ToString)
                End If
                reader.Close()
                dt = dt
                ' Basic and Increment use fixed ids 19 and 46 and are flagged for both the ESI and
                ' PF wage bases.
                dt.Rows.Add(19, "Basic", otime_basic, "Allowance", "Misc.", "Yes", "Yes")
                dt.Rows.Add(46, "Increment", increment, "Allowance", "Misc.", "Yes", "Yes")
                ' P_Arrear is the arrear allowed into PF wages. It is nothing unless SYS_ARREAR is
                ' Yes, the full arrear when PF is on full wages (epf_basic Yes), and otherwise
                ' capped at epf_rateSep for the month, so an arrear of 20000 against a cap of
                ' 15000 gives 15000.
                Dim date3 As String = Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date
                Dim P_Arrear As Double = 0
                If SYS_ARREAR = "Yes" Then
                    If epf_basic = "Yes" Then
                        P_Arrear = epf_arrear
                    ElseIf epf_arrear > epf_rateSep(date3) Then
                        P_Arrear = epf_rateSep(date3)
                    Else
                        P_Arrear = epf_arrear
                    End If
                Else
                    P_Arrear = 0
                End If
                ' The Arrear row carries the full sheet arrear; the capped P_Arrear feeds only the
                ' PF wage calculation.
                dt.Rows.Add(20, "Arrear", epf_arrear, "Allowance", "Misc.", "Yes", "Yes")
                ' VPF is a deduction kept out of both wage bases.
                dt.Rows.Add(22, "VPF", vpf, "Deduction", "Misc.", "No", "No")
                Dim ot_amt, ot_basic, ot_hour As Double
                ' Overtime: hourly pay is one_day_sal / 8 per hour to four decimals, day pay is
                ' one_day_sal per day, and their sum is multiplied by the rate. At 500 a day, 4
                ' hours and 1 day at rate 2 give (250 + 500) x 2 = 1500. ot_amt is not a dt row;
                ' it is added to gross later, and to the ESI base when SYS_esi_ot is Yes.
                ot_hour = Math.Round(Val(p_hour) * (Val(one_day_sal) / 8), 4)
                ot_basic = Math.Round(Val(p_days) * Val(one_day_sal), 2)
                ot_amt = Math.Round((ot_basic + ot_hour) * Val(ot_rate))

                Dim da_It As Double = 0
                ' da_It is the cumulative DA from da_cal, used only when DA calculation is on and
                ' the employee's da_status is Yes; otherwise it stays 0.
                If SYS_DA_CAL = "Yes" Then
                    da_It = get_da(da_status)
                End If
                dt = dt
                Dim da_Last As Double

                ' Loads the employee's fixed components. An Additon/Subtraction row keeps its flat
                ' amount, and any other is a percentage of the basic_pay stored in
                ' employee_detail, not the basic computed above: 10 on 15000 gives 1500.
                cmd = New MySqlCommand("select a.id, a.name, if(a.cal_type='Additon/Subtraction' ,f.amt,round((e.basic_pay*f.amt)/100)) as amt, a.type, a.cal,a.link,a.esi,a.epf from allowance_fix f left join allowance_master a on a.id=f.a_id left join employee_detail e on e.emp_id=f.emp_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
                cmd.Parameters.AddWithValue("@emp_id", emp_id)
                reader = cmd.ExecuteReader
                While reader.Read = True
                    da_Last = 0
                    If SYS_DA_CAL = "Yes" Then
                        If reader("name").ToString = "DA" Then
                            ' DA is divided over the month's days and multiplied by the paid days
                            ' (otime). DA skips the Days Wise
                            ' proration below.
                            Dim da_Per_d As Double = Val(da_It) / mon_days
                            ' With da_It 3100, a 31-day month and 25 paid days: 100 x 25 = 2500.
                            da_Last = Math.Round(da_Per_d * otime)
                            dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, da_Last, reader("type").ToString, reader("link").ToString, reader("esi").ToString, reader("epf").ToString)
                            Continue While
                        End If
                    End If

                    ' Days Wise amounts are prorated the same way (3100 / 31 x 25 = 2500); any
                    ' other cal value keeps the full monthly amount.
                    If reader("cal").ToString = "Days Wise" Then
                        Dim allowance_day_wise As Double = Val(reader("amt").ToString) / Val(cal_days(cmb_month.Text))
                        da_Last = Math.Round(allowance_day_wise * otime)
                        dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, da_Last, reader("type").ToString, reader("link").ToString, reader("esi").ToString, reader("epf").ToString)
                    Else
                        da_Last = Val(reader("amt").ToString)
                        dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, Val(reader("amt").ToString), reader("type").ToString, reader("link").ToString, reader("esi").ToString, reader("epf").ToString)
                    End If
                End While
                reader.Close()
                dt = dt
                ' One Loan row per assigned loan, with the loan id as aid.
                cmd = New MySqlCommand("SELECT a.lid, l.name, a.ins, a.bal FROM loan_assign a left join loan_master l on l.id=a.lid where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("@emp_id", emp_id)

                reader = cmd.ExecuteReader
                While reader.Read = True
                    ' The instalment is the full ins unless the balance is smaller, in which case
                    ' it is the balance: 600 left on a 1000 instalment deducts 600. A settled loan
                    ' still gets a 0 row, with its esi and epf cells left empty.
                    If Val(reader("bal").ToString) = 0 Then
                        dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, 0, "Loan", "Misc.")
                    ElseIf Val(reader("bal").ToString) < Val(reader("ins").ToString) Then
                        dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("bal").ToString), "Loan", "Misc.", "No", "No")
                    Else
                        dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("ins").ToString), "Loan", "Misc.", "No", "No")
                    End If
                End While
                reader.Close()
                dt = dt

                ' PF wage base: the sum of PF-flagged allowances, with the arrear taken out when
                ' its status is No.
                Dim all_total As Double = Val(dt.Compute("sum(amt)", "[type]='Allowance' and [epf]='Yes'").ToString)
                If epf_arrear_status = "No" Then all_total = all_total - epf_arrear

                Dim epf_sal1 As Double
                Dim pf_amount As Double

                If epf_status = "Yes" Then
                    ' On full wages the whole PF base is used, with the arrear added back when
                    ' SYS_ARREAR is Yes and the status is No.
                    If epf_basic = "Yes" Then
                        epf_sal1 = all_total + IIf(SYS_ARREAR = "Yes" And epf_arrear_status = "No", epf_arrear, 0)
                        epf_sal = epf_sal1
                        If SYS_FIRM_TYPE = "Brick" Or SYS_epf_10_per = "Yes" Then
                            pf_amount = Math.Round(epf_sal1 * 10 / 100)
                        Else
                            pf_amount = Math.Round(epf_sal1 * 12 / 100)
                        End If
                    Else
                        ' Below full wages the base is capped at epf_rateSep for the month.
                        ' Allowances of 20000 with a cap of 15000 and increment 500 give 15000 +
                        ' P_Arrear + 500; a base of 12000 stays 12000, plus P_Arrear when the
                        ' status is No.
                        If all_total >= epf_rateSep(date3) Then
                            epf_sal1 = epf_rateSep(date3) + P_Arrear + increment
                            epf_sal = epf_sal1
                        Else
                            epf_sal1 = all_total + IIf(epf_arrear_status = "No", P_Arrear, 0)
                            epf_sal = epf_sal1
                        End If
                        ' 10 percent for a Brick firm or when SYS_epf_10_per is Yes, otherwise 12:
                        ' 15500 x 12 / 100 = 1860.
                        If SYS_FIRM_TYPE = "Brick" Or SYS_epf_10_per = "Yes" Then
                            pf_amount = Math.Round(epf_sal1 * 10 / 100)
                        Else
                            pf_amount = Math.Round(epf_sal1 * 12 / 100)
                        End If
                    End If
                Else
                    epf_sal1 = 0
                    pf_amount = 0
                    epf_sal = epf_sal1
                End If


                ' Added after the PF base is summed; as a Deduction with both flags No, it enters
                ' no wage base.
                dt.Rows.Add(21, "PF", pf_amount, "Deduction", "Misc.", "No", "No")

                Dim tds_total As Double = 0
                dt = dt
                Dim esi_total, esi_pay As Double
                ' ESI wage base: ESI-flagged allowances, with the arrear removed when its status
                ' is No, plus overtime when SYS_esi_ot is Yes.
                esi_total = Val(dt.Compute("sum(amt)", "[type]='Allowance' and [esi]='Yes'").ToString)
                If epf_arrear_status = "No" Then esi_total = esi_total - epf_arrear
                Dim esi_rate As Double = 0
                ' esi_rate is a lower limit for esi_cal: 176 per paid day when SYS_ESI_3000 is Yes
                ' (25 days give 4400), otherwise 0.
                If SYS_ESI_3000 = "Yes" Then
                    esi_rate = 176 * otime
                Else
                    esi_rate = 0
                End If

                If SYS_esi_ot = "Yes" Then
                    esi_total += ot_amt
                End If

                ' esi_cal is the ESI base when that exceeds the month's basic. Otherwise it is
                ' derived from the basic: the rounded daily basic times paid days under
                ' SYS_ESI_3000 (15500 / 31 = 500, x 25 = 12500), or else the full basic.
                Dim esi_cal As Double = 0
                If esi_total > basic_pay Then
                    esi_cal = esi_total
                Else
                    Try
                        If SYS_ESI_3000 = "Yes" Then
                            esi_cal = Math.Round(Val(basic_pay) / mon_days) * otime
                        Else
                            esi_cal = Val(basic_pay)
                        End If
                    Catch ex As Exception
                        esi_cal = Val(basic_pay)
                    End Try
                End If

                ' When esi_cal is at or below esi_rate, the wage is recorded with no contribution.
                ' A base above ESI_rateOct for the month is charged only if esi_gross is Yes;
                ' otherwise both wage and contribution are 0. Below that ceiling the contribution
                ' is rounded up: 18010 at 0.75 percent is 135.075, charged as 136.
                If esi_status = "Yes" Then
                    If esi_cal > esi_rate Then
                        If esi_total > ESI_rateOct(date3) Then
                            If esi_gross = "Yes" Then
                                esi_sal = esi_total
                                esi_pay = Math.Ceiling(Math.Ceiling((esi_sal * esi_EmployeePercent(date3)) / 100))
                            Else
                                esi_pay = 0
                                esi_sal = 0
                            End If
                        Else
                            esi_sal = esi_total
                            esi_pay = Math.Round(Math.Ceiling((esi_sal * esi_EmployeePercent(date3)) / 100))
                        End If
                    Else
                        esi_sal = esi_total
                        esi_pay = 0
                    End If
                Else
                    esi_sal = 0 : esi_pay = 0
                End If

                ' Fixed id 23; like PF, it enters neither wage base.
                dt.Rows.Add(23, "ESI", esi_pay, "Deduction", "Misc.", "No", "No")
                ' esi_total is reused from here as gross pay: every Allowance row plus overtime.
                ' It becomes gross_sal and the base of net pay; Deduction and Loan rows are
                ' excluded.
                esi_total = Val(dt.Compute("sum(amt)", "[type]='Allowance'").ToString)

                esi_total += ot_amt
                ' With SYS_HRA on, the HRA, Conveyance and Medical deduction rows are replaced by
                ' limited amounts, each part reading the master rows whose link names its group.
                If SYS_HRA = "Yes" Then
                    Try
                        Dim hra_allowance As String = ""
                        Dim hra_deduction As String = ""
                        Dim hra_allowance_id As Integer
                        Dim ds3 As New DataSet
                        ds3.Clear()
                        cmd = New MySqlCommand("select id,name,type from allowance_master where link='HRA'", conn)
                        adp.SelectCommand = cmd
                        adp.Fill(ds3)
                        For j = 0 To ds3.Tables(0).Rows.Count - 1
                            If ds3.Tables(0).Rows(j).Item("type").ToString = "Allowance" Then
                                hra_allowance = ds3.Tables(0).Rows(j).Item("name").ToString
                            Else
                                hra_deduction = ds3.Tables(0).Rows(j).Item("name").ToString
                                ' hra_allowance_id takes the id of the Deduction master row, and
                                ' that id is what the replacement row below carries.
                                hra_allowance_id = ds3.Tables(0).Rows(j).Item("id")
                            End If
                        Next
                        dt = dt
                        ' Compute over no matching rows returns DBNull, whose conversion to Double
                        ' throws; the empty Catch then skips the whole HRA adjustment.
                        Dim hra_total As Double = dt.Compute("sum(amt)", "[type]='Allowance' and [link]='HRA'")
                        Dim hra_ded_total As Double = dt.Compute("sum(amt)", "[type]='Deduction' and [link]='HRA'")
                        If hra_total + hra_ded_total > 0 Then
                            Dim hra_mod As Double
                            Dim hra_mod1 As Double
                            ' hra_mod is 40 percent of basic and hra_mod1 is the deduction less 10
                            ' percent of basic. The deduction becomes the allowance when that is
                            ' below both, else the smaller limit with negatives floored at 0.
                            ' Basic 15000, deduction 5000 and allowance 8000 give limits 6000 and
                            ' 3500, so 3500.
                            hra_mod = Math.Round((Val(basic_pay) * 40) / 100)
                            hra_mod1 = Math.Round(Val(((hra_ded_total) - ((Val(basic_pay) * 10) / 100))))

                            If hra_total < hra_mod And hra_total < hra_mod1 Then
                                hra_ded_total = hra_total
                            ElseIf hra_mod1 < hra_mod Then
                                If hra_mod1 < 0 Then hra_mod1 = 0
                                hra_ded_total = hra_mod1
                            Else
                                hra_ded_total = hra_mod
                            End If
                            Dim RowSelect() As DataRow
                            RowSelect = dt.Select("[link]='HRA' and [type]='Deduction'")
                            ' The first HRA Deduction row is replaced. With none, RowSelect(0)
                            ' throws and the Catch leaves dt as it was; the new row has no esi or
                            ' epf values.
                            dt.Rows.Remove(RowSelect(0))

                            dt.Rows.Add(Val(hra_allowance_id), hra_deduction, Val(hra_ded_total), "Deduction", "HRA")
                        End If
                    Catch ex As Exception

                    End Try
                    Try
                        Dim Convayance_allowance As String = ""
                        Dim Convayance_deduction As String = ""
                        Dim Convayance_allowance_id As Integer = 0
                        cmd = New MySqlCommand("select id,name,type from allowance_master where link='Conveyance'", conn)
                        reader = cmd.ExecuteReader
                        While reader.Read = True
                            If reader("type").ToString = "Allowance" Then
                                Convayance_allowance = reader("name").ToString
                            Else
                                Convayance_deduction = reader("name").ToString
                                Convayance_allowance_id = reader("id")
                            End If
                        End While
                        reader.Close()
                        ' Same pattern for Conveyance: the deduction row is capped at 1600, so
                        ' 2000 becomes 1600 while 1200 is kept, and missing rows end this step
                        ' through the Catch.
                        Dim Convayance_total As Double = dt.Compute("sum(amt)", "[type]='Allowance' and [link]='Conveyance'")
                        Dim Convayance_ded_total As Double = dt.Compute("sum(amt)", "[type]='Deduction' and [link]='Conveyance'")
                        If Convayance_total + Convayance_ded_total > 0 Then
                            Dim Convayance_forTDS As Double
                            Dim Convayance_mod As Double = Val(Convayance_ded_total)
                            If Convayance_mod > 1600 Then
                                Convayance_forTDS = 1600
                            Else
                                Convayance_forTDS = Convayance_mod
                            End If
                            Convayance_ded_total = Convayance_forTDS

                            Dim RowSelect() As DataRow
                            RowSelect = dt.Select("[link]='Conveyance' and [type]='Deduction'")
                            dt.Rows.Remove(RowSelect(0))
                            dt = dt
                            dt.Rows.Add(Val(Convayance_allowance_id), Convayance_deduction, Val(Convayance_ded_total), "Deduction", "Conveyance", "No", "No")
                        End If
                    Catch ex As Exception

                    End Try
                    Dim medical_exempt As Double
                    Dim medical_total As Double
                    Dim itformgs_medical_allowance As Double
                    Dim itformgs_medical_deduction As Double

                    Dim medical_all As String = ""
                    Dim medical_det As String = ""
                    Dim medical_id As String = ""
                    cmd = New MySqlCommand("select id,name,type from allowance_master where link='Medical'", conn)
                    reader = cmd.ExecuteReader
                    While reader.Read = True
                        If reader("type").ToString = "Allowance" Then
                            medical_all = reader("name").ToString
                        Else
                            medical_det = reader("name").ToString
                            medical_id = reader("id").ToString
                        End If
                    End While
                    reader.Close()
                    ' Val of ToString turns a DBNull sum into 0, so here an absence of rows does
                    ' not throw as in the two parts above.
                    itformgs_medical_allowance = Val(dt.Compute("sum(amt)", "[type]='Allowance' and [link]='Medical'").ToString)
                    itformgs_medical_deduction = Val(dt.Compute("sum(amt)", "[type]='Deduction' and [link]='Medical'").ToString)

                    ' The Medical deduction row is replaced by the Medical allowance total capped
                    ' at 1250 (1500 becomes 1250), and only when such a deduction row exists.
                    If itformgs_medical_allowance + itformgs_medical_deduction > 0 Then
                        medical_total = Val(itformgs_medical_deduction)
                        If itformgs_medical_allowance > 1250 Then
                            medical_exempt = 1250
                        Else
                            medical_exempt = itformgs_medical_allowance
                        End If
                        itformgs_medical_deduction = medical_exempt
                        Dim RowSelect() As DataRow = dt.Select("[link]='Medical' and [type]='Deduction'")
                        If RowSelect.Length > 0 Then
                            dt.Rows.Remove(RowSelect(0))
                            dt.Rows.Add(Val(medical_id), medical_det, Val(itformgs_medical_deduction), "Deduction", "Medical", "No", "No")
                        End If
                    End If

                    Dim bonus_name As String = ""
                    cmd = New MySqlCommand("select name,type from allowance_master where link='Bouns'", conn)
                    reader = cmd.ExecuteReader
                    While reader.Read = True
                        If reader("type").ToString = "Allowance" Then
                            bonus_name = reader("name").ToString
                        End If
                    End While
                    reader.Close()

                End If


                ' TDS: the form fields are reset, slab limits are picked by age, an annual amount
                ' is projected, tax is computed by slab, then surcharge and cess are added and the
                ' total divided by 12.
                If SYS_TDS = "Yes" Then
                    tds_amount_on = 0 : tds_tax = 0 : tds_sur = 0 : tds_tax_pay = 0 : tds_less = 0 : tds_edu_cess = 0
                    Dim tds_amount1 As Double
                    Dim tds_amount2 As Double
                    Dim tds_amount3 As Double
                    Dim tds_amount4 As Double
                    Dim tmonth1 As Double : Dim tmonth2 As Double : Dim tmonth3 As Double
                    Dim tds_rate As Double = 0
                    Dim tds_status1 As Boolean
                    ' Three age bands set the slab limits tds_amount1 to tds_amount4 and the fixed
                    ' amounts tmonth1 to tmonth3 added in the higher slabs; age is text, converted
                    ' for these comparisons.
                    If age < 60 Then
                        tds_amount1 = 250000
                        tds_amount2 = 500000
                        tds_amount3 = 1000000
                        tds_amount4 = 10000000
                        tmonth1 = 25000
                        tmonth2 = 125000
                        tmonth3 = 2825000
                    ElseIf age > 60 And age <= 80 Then
                        tds_amount1 = 300000
                        tds_amount2 = 500000
                        tds_amount3 = 1000000
                        tds_amount4 = 10000000
                        tmonth1 = 20000
                        tmonth2 = 120000
                        tmonth3 = 2820000
                    ElseIf age > 80 Then
                        tds_amount1 = 250000
                        tds_amount2 = 500000
                        tds_amount3 = 1000000
                        tds_amount4 = 10000000
                        tmonth1 = 0
                        tmonth2 = 100000
                        tmonth3 = 2800000
                    End If


                    Dim q3 As Double

                    ' q4 - q3 is the sum of Deduction rows named TDS, and this becomes the monthly
                    ' amount tds_amount_on.
                    q3 = dt.Compute("sum(amt)", "[type]='Deduction' and [name]<>'TDS'")

                    Dim q4 As Double = dt.Compute("sum(amt)", "[type]='Deduction'")

                    tds_amount_on = Val(q4 - q3)

                    ' tds_amount_cal projects the monthly amount over the months of the financial
                    ' year in which the employee is taxed.
                    Dim tds_amount As Double = tds_amount_cal(tds_amount_on, emp_id)

                    ' Picks the rate by slab. Between tds_amount1 and tds_amount2 it is 10 with a
                    ' PAN or 20 without, set only below age 80; up to tds_amount3, 20; up to
                    ' tds_amount4, 30; above that, 30 with surcharge; at or below tds_amount1, 0.
                    If tds_amount > tds_amount1 And tds_amount <= tds_amount2 Then
                        If age < 80 Then
                            If Trim(pan) = "" Then
                                tds_rate = 20
                            Else
                                tds_rate = 10
                            End If
                            tds_status1 = False
                        End If
                    ElseIf tds_amount > tds_amount2 And tds_amount <= tds_amount3 Then
                        tds_rate = 20
                        tds_status1 = False
                    ElseIf tds_amount > tds_amount3 And tds_amount <= tds_amount4 Then
                        If Trim(pan) = "" Then
                            tds_rate = 30
                        Else
                            tds_rate = 30
                        End If
                        tds_status1 = False
                    ElseIf tds_amount > tds_amount4 Then
                        tds_rate = 30
                        tds_status1 = True
                    Else
                        tds_rate = 0
                        tds_status1 = False
                    End If

                    Dim tds_amount_lya As Double
                    Dim tds_month As Double
                    ' tds_month is the annual tax. Without a PAN the whole amount is taxed at the
                    ' slab rate. With a PAN only the excess over the slab's lower limit is taxed,
                    ' plus the fixed amount for the lower slabs: 700000 at 20 percent under age 60
                    ' gives 200000 x 20 / 100 + 25000 = 65000.
                    If Trim(pan) = "" Then
                        If tds_rate = 20 Then
                            If tds_amount > tds_amount1 And tds_amount <= tds_amount2 Then
                                tds_amount_lya = tds_amount
                                tds_month = Val(tds_amount_lya) * 20 / 100
                                tds_tax = Math.Round(tds_month / 12)
                                If tds_month > 2000 Then
                                    tds_month -= 2000
                                    tds_less = 167
                                End If
                            ElseIf tds_amount > tds_amount2 And tds_amount <= tds_amount3 Then
                                tds_amount_lya = tds_amount
                                tds_month = Val(tds_amount_lya) * 20 / 100
                            ElseIf tds_rate = 30 Then
                                If tds_amount > tds_amount3 And tds_amount <= tds_amount4 Then

                                    tds_amount_lya = tds_amount
                                    tds_month = Val(tds_amount_lya) * 30 / 100
                                Else
                                    tds_amount_lya = tds_amount
                                    tds_month = Val(tds_amount_lya) * 30 / 100

                                End If
                            End If
                        End If
                    Else
                        ' In the 10 percent slab the tax is reduced by 2000, and tds_less marks
                        ' that: 400000 gives 15000, cut to 13000, while a tax of 2000 or less
                        ' becomes 0.
                        If tds_rate = 10 Then
                            tds_amount_lya = tds_amount - tds_amount1
                            tds_month = Val(tds_amount_lya) * 10 / 100
                            If tds_month > 2000 Then
                                tds_month -= 2000
                                tds_less = 167
                            Else
                                tds_month = 0
                                tds_less = 0
                            End If
                        ElseIf tds_rate = 20 Then
                            tds_amount_lya = tds_amount - tds_amount2
                            tds_month = Val(tds_amount_lya) * 20 / 100 + tmonth1
                        ElseIf tds_rate = 30 Then
                            If tds_amount > 1000000 And tds_amount <= 10000000 Then
                                tds_amount_lya = tds_amount - tds_amount3
                                tds_month = Val(tds_amount_lya) * 30 / 100 + tmonth2
                            Else
                                tds_amount_lya = tds_amount - tds_amount4
                                tds_month = Val(tds_amount_lya) * 30 / 100 + tmonth3
                            End If
                        End If
                    End If

                    'TDS-Calculation

                    If tds_less = 0 Then
                        ' tds_tax is the monthly tax before the reduction, so the 2000 is added
                        ' back when tds_less is set: (13000 + 2000) / 12 = 1250.
                        tds_tax = Math.Round(tds_month / 12)
                    Else
                        tds_tax = Math.Round((tds_month + 2000) / 12)
                    End If

                    Dim sur_charge As Double = 0

                    ' The surcharge, 10 percent of the annual tax, applies only above tds_amount4.
                    If tds_status1 = True Then
                        sur_charge = tds_month * 10 / 100
                        tds_sur = Math.Round(sur_charge / 12)
                    End If

                    Dim edu_cess As Double = 0

                    ' Cess is 3 percent of tax plus surcharge: 13000 gives 390, and 390 / 12 =
                    ' 32.5 rounds to 32 because Math.Round rounds halves to even.
                    If tds_month > 0 Then
                        edu_cess = Math.Round(Val((tds_month + sur_charge) * 3) / 100, 2)
                        tds_edu_cess = Math.Round(edu_cess / 12)
                    End If


                    ' Monthly total: (13000 + 0 + 390) / 12 = 1115.83, rounded to 1116;
                    ' tds_tax_pay adds the previous month's stored tds_prev.
                    Dim tds_tot As Double = Math.Round(Val(tds_month + sur_charge + edu_cess) / 12)
                    tds_tot_mon = Val(tds_tot)
                    tds_tax_pay = Val(tds_tot + prev_tds_amount(emp_id))
                    ' The TDS row written uses the sheet's column-20 amount under fixed id 24; the
                    ' computed figures stay in the form fields.
                    dt.Rows.Add(24, "TDS", tds_actual, "Deduction", "Misc.", "No", "No")

                End If
                'End TDS
                Dim deduction_total As Double = Val(dt.Compute("sum(amt)", "[type]='Deduction'").ToString) - Val(IIf(epf_covid_sch = "Yes", pf_amount, 0))
                ' deduction_total is every Deduction row, less the PF amount when epf_covid_sch is
                ' Yes, plus every Loan row; the PF row is still stored in sal_gen_dtg.
                deduction_total += Val(dt.Compute("sum(amt)", "[type]='Loan'").ToString)

                dt = dt
                ' Net pay is gross (allowances plus overtime) less deductions: 21500 - 3000 =
                ' 18500.
                Dim net_pay As Double = esi_total - deduction_total
                ' One sal_gen row per employee and month. Several columns take values under other
                ' names: p_days gets paid days, cal_basic the paid-day basic, ot the PF amount and
                ' gross_sal the gross. tds takes tds_total, which stays 0 here, while the TDS
                ' amount sits in the sal_gen_dtg row with id 24.
                cmd = New MySqlCommand("insert into sal_gen(emp_id, mon, basic, w_days, w_off, el, cl, lwi, sl, fl, p_days, ot_hour, ot_days, ot_rate, ot_amt, gross_sal, tot_ded, net_pay, epf_sal, date1, pan, mon_days, year1, cal_basic, ot, ett, tss, arrear, ett_sal, tss_sal, esi, remarks, esi_sal, adv_bonus, tds,incre,sp,exp,vpf,ctc,tds_prev,tds_actual,tds_last,esi_arrear,lic,lic_amount,one_day_sal) values(@emp_id, @mon, @basic, @w_days, @w_off, @el, @cl, @lwi, @sl, @fl, @p_days, @ot_hour, @ot_days, @ot_rate, @ot_amt, @gross_sal, @tot_ded, @net_pay, @epf_sal, @date1, @pan, @mon_days, @year1, @cal_basic, @ot, @ett, @tss, @arrear, @ett_sal, @tss_sal, @esi, @remarks, @esi_sal, @adv_bonus, @tds,@incre,@sp,@exp,@vpf,@ctc,@tds_prev,@tds_actual,@tds_last,@esi_arrear,@lic,@lic_amount,@one_day_sal)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("basic", Val(basic_pay))
                cmd.Parameters.AddWithValue("w_days", Val(w_days))
                cmd.Parameters.AddWithValue("w_off", Val(w_off))
                cmd.Parameters.AddWithValue("el", Val(el))
                cmd.Parameters.AddWithValue("cl", Val(cl))
                cmd.Parameters.AddWithValue("lwi", Val(lwi))
                cmd.Parameters.AddWithValue("sl", Val(sl))
                cmd.Parameters.AddWithValue("fl", Val(fl))
                cmd.Parameters.AddWithValue("p_days", Val(otime))
                cmd.Parameters.AddWithValue("ot_hour", Val(p_hour))
                cmd.Parameters.AddWithValue("ot_days", Val(p_days))
                cmd.Parameters.AddWithValue("ot_rate", Val(ot_rate))
                cmd.Parameters.AddWithValue("ot_amt", Val(ot_amt))
                cmd.Parameters.AddWithValue("gross_sal", Val(esi_total))
                cmd.Parameters.AddWithValue("tot_ded", Val(deduction_total))
                cmd.Parameters.AddWithValue("net_pay", Val(net_pay))
                cmd.Parameters.AddWithValue("epf_sal", epf_sal1)
                ' The month's first day converted to text in the current culture, which is passed
                ' to get_833 and get_367.
                Dim date11 As String = Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date)
                cmd.Parameters.AddWithValue("pan", pan)
                cmd.Parameters.AddWithValue("mon_days", mon_days)
                cmd.Parameters.AddWithValue("year1", Val(get_year_using_month(cmb_month.SelectedIndex).ToString))
                cmd.Parameters.AddWithValue("cal_basic", otime_basic)
                cmd.Parameters.AddWithValue("ot", pf_amount)
                cmd.Parameters.AddWithValue("esi", esi_pay)
                cmd.Parameters.AddWithValue("esi_sal", esi_sal)
                cmd.Parameters.AddWithValue("remarks", "")
                ' get_833 and get_367 each return comma-separated text whose first part goes to
                ' the _sal column and second to the amount column; get_367 also takes get_833's
                ' amount. Both run even when PF is off, but their values are stored only when
                ' epf_status is Yes.
                Dim ett_arr() As String = get_833(Val(age), epf_sal, 0, date11).Split(",")
                Dim tss_arr() As String = get_367(Val(age), epf_sal, 0, pf_amount, ett_arr(1), date11).Split(",")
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
                cmd.Parameters.AddWithValue("arrear", epf_arrear)
                cmd.Parameters.AddWithValue("adv_bonus", Val(adv_bonus))
                cmd.Parameters.AddWithValue("tds", tds_total)
                cmd.Parameters.AddWithValue("incre", 0)
                cmd.Parameters.AddWithValue("sp", 0)
                cmd.Parameters.AddWithValue("exp", 0)
                cmd.Parameters.AddWithValue("vpf", vpf)
                cmd.Parameters.AddWithValue("ctc", ctc)
                cmd.Parameters.AddWithValue("tds_prev", 0)
                cmd.Parameters.AddWithValue("tds_actual", 0)
                cmd.Parameters.AddWithValue("tds_last", 0)
                ' Copies the normalised arrear status.
                If epf_arrear_status = "Yes" Then
                    cmd.Parameters.AddWithValue("esi_arrear", "Yes")
                Else
                    cmd.Parameters.AddWithValue("esi_arrear", "No")
                End If
                cmd.Parameters.AddWithValue("lic", "0")
                cmd.Parameters.AddWithValue("lic_amount", "0")
                cmd.Parameters.AddWithValue("one_day_sal", one_day_sal)


                cmd.ExecuteNonQuery()
                ' Refreshes year for the increment dates below.
                get_year()

                '-------------------------
                ' Increment Update Start
                If Val(increment) > 0 Then
                    ' The master basic becomes this month's computed basic plus the increment
                    ' (15000 + 500 = 15500). Re-importing the month already recorded in inc_date
                    ' leaves the master basic as it is.
                    cmd = New MySqlCommand("update employee_detail set basic_pay=@basic_pay+@incre where emp_id=@emp_id and (inc_date is null or inc_date<>@date1)  ", conn)
                    cmd.Parameters.AddWithValue("@basic_pay", basic_pay)
                    cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & year).ToString).Date)
                    cmd.Parameters.AddWithValue("@emp_id", emp_id)
                    cmd.Parameters.AddWithValue("@incre", Val(increment))
                    cmd.ExecuteNonQuery()

                    ' Runs after the basic update, so the first import of a month still sees the
                    ' old inc_date; with the two swapped, the guard would block even the first
                    ' update.
                    cmd = New MySqlCommand("update employee_detail set inc_date=@date1, inc_amt=@inc_amt where emp_id=@emp_id", conn)
                    cmd.Parameters.AddWithValue("@emp_id", emp_id)
                    cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & year).ToString).Date)
                    cmd.Parameters.AddWithValue("@inc_amt", Val(increment))
                    cmd.ExecuteNonQuery()
                End If
                ' In day-wise mode with sheet rates, column 4 is stored as the employee's
                ' daily_wages, which the exported template writes back into column 4 next time.
                If SYS_DAY_WISE_OPTION = "Yes" And SYS_basic_pay_excel = "Yes" Then
                    cmd = New MySqlCommand("update employee_detail set daily_wages=@daily_wages where emp_id=@emp_id  ", conn)
                    cmd.Parameters.AddWithValue("@daily_wages", cal_basic)
                    cmd.Parameters.AddWithValue("@emp_id", emp_id)
                    cmd.ExecuteNonQuery()
                End If
                ' Increment Update End
                '-------------------------

                For j = 0 To dt.Rows.Count - 1
                    ' Every non-Loan component becomes a sal_gen_dtg row keyed by aid, with its
                    ' type as status.
                    If dt.Rows(j).Item("type").ToString = "Loan" Then
                        Continue For
                    Else
                        cmd = New MySqlCommand("insert into sal_gen_dtg (emp_id, mon, a_id, amt, status, year1) values(@emp_id, @mon, @a_id, @amt, @status, @year1)", conn)
                        cmd.Parameters.AddWithValue("emp_id", emp_id)
                        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                        cmd.Parameters.AddWithValue("a_id", Val(dt.Rows(j).Item("aid").ToString))
                        cmd.Parameters.AddWithValue("amt", Val(dt.Rows(j).Item("amt").ToString))
                        cmd.Parameters.AddWithValue("status", dt.Rows(j).Item("type").ToString)
                        cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                        cmd.ExecuteNonQuery()
                    End If
                Next
                For j = 0 To dt.Rows.Count - 1
                    If dt.Rows(j).Item("type").ToString <> "Loan" Then
                        Continue For
                    Else
                        ' Loan rows are logged with ins as the amount deducted and loan_add 0,
                        ' then posted to loan_assign: bal drops by the instalment, and ins is
                        ' replaced only when nonzero. A 10000 balance with a 1000 instalment
                        ' becomes 9000, which the reversal at the start of a re-import restores.
                        cmd = New MySqlCommand("insert into sal_gen_loan (emp_id, mon, lid, ins, loan_add, year1) values(@emp_id, @mon, @lid, @ins, @loan_add, @year1)", conn)
                        cmd.Parameters.AddWithValue("emp_id", emp_id)
                        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                        cmd.Parameters.AddWithValue("lid", Val(dt.Rows(j).Item("aid").ToString))
                        cmd.Parameters.AddWithValue("ins", Val(dt.Rows(j).Item("amt").ToString))
                        cmd.Parameters.AddWithValue("loan_add", 0)
                        cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("update loan_assign set amt=amt+@loan_add, ins=if(@ins<>0,@ins,ins), bal=(bal+@loan_add)-@ins where lid=@lid and emp_id=@emp_id", conn)
                        cmd.Parameters.AddWithValue("emp_id", emp_id)
                        cmd.Parameters.AddWithValue("lid", Val(dt.Rows(j).Item("aid").ToString))
                        cmd.Parameters.AddWithValue("ins", Val(dt.Rows(j).Item("amt").ToString))
                        cmd.Parameters.AddWithValue("loan_add", 0)
                        cmd.ExecuteNonQuery()
                    End If
                Next
            Next
            ' Committed only after every sheet row is written; trans is cleared so that the Catch
            ' does not roll back a committed transaction.
            trans.Commit()
            trans = Nothing
            ' Cleared after closing so that the Finally does not close it a second time.
            Progress.Close()
            Progress = Nothing
            MsgBox("Salary Imported Successfully", MsgBoxStyle.Information)
            Catch
                ' Any exception in the import undoes the transaction if one was started, then
                ' propagates to the caller.
                If trans IsNot Nothing Then trans.Rollback()
                Throw
            Finally
                ' Runs on success, failure and early Return: the workbook is closed without saving
                ' and Excel is quit.
                If Progress IsNot Nothing Then Progress.Close()
                xlWB.Close(False)
                .Quit()
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Projects a monthly amount over the taxable months of the financial year held as start-end in
    ''' MDIParent1.txt_year, with ms the month of the firm's to1 date. A tds_date in the start year
    ''' or later counts months up to ms and adds basic_prev; otherwise the amount is simply x 12. It
    ''' returns 0 when the employee is not found.
    ''' </summary>
    Function tds_amount_cal(tds_amount_on, emp_id)
        Dim ms, me1 As Integer
        Dim fs As String = MDIParent1.txt_year.Text
        Dim to1 As String = ""
        Dim ss() As String = fs.Split("-")
        Dim year As Integer = ss(0)
        Dim total_amount As Double

        cmd = New MySqlCommand("select to1 from firm_detail", conn)
        reader = cmd.ExecuteReader
        If reader.Read = True Then to1 = reader(0).ToString
        reader.Close()
        Dim d As Date = Convert.ToDateTime(to1)
        ms = Format(d.Month, "")


        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select if(date_format(e.tds_date,'%d/%m/%Y')='01/01/1900','',date_format(e.tds_date,'%d/%m/%Y')) as doj,e.basic_prev from employee_detail e where e.emp_id=@emp_id ", conn)
        cmd.Parameters.AddWithValue("emp_id", emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        If ds.Tables(0).Rows.Count > 0 Then
            Dim year1 As Integer = 0
            If ds.Tables("emp").Rows(0).Item("doj") <> "" Then
                d = Convert.ToDateTime(ds.Tables("emp").Rows(0).Item("doj")) : year1 = Format(d.Year, "")
            End If
            ' With ms 3: a tds_date in month 7 of the start year gives 12 - 7 + 3 + 1 = 9 months,
            ' month 2 of the end year gives 3 - 2 + 1 = 2, and any later year gives 12.
            If ds.Tables("emp").Rows(0).Item("doj") <> "" And year1 >= ss(0) Then
                d = Convert.ToDateTime(ds.Tables("emp").Rows(0).Item("doj")) : me1 = Format(d.Month, "")
                If ss(1) = year1 Then
                    me1 = ms - me1 + 1
                ElseIf year1 = ss(0) Then
                    me1 = 12 - me1 + ms + 1
                Else
                    me1 = 12
                End If

                total_amount = Val(ds.Tables("emp").Rows(0).Item("basic_prev").ToString) + (tds_amount_on * me1)
            Else
                me1 = 12
                total_amount = tds_amount_on * me1
            End If

        End If
        Return total_amount
    End Function
    ''' <summary>
    ''' Returns tds_prev from the employee's sal_gen row for the month before the selected one, or 0
    ''' when there is no such row.
    ''' </summary>
    Function prev_tds_amount(ByVal emp_id)
        Dim prev_tds_actual As Double
        cmd = New MySqlCommand("SELECT tds_prev from sal_gen where mon=@mon and emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("@mon", prev_mon_index(cmb_month.SelectedIndex))
        cmd.Parameters.AddWithValue("@emp_id", emp_id)

        reader = cmd.ExecuteReader
        If reader.Read = True Then
            prev_tds_actual = Val(reader(0).ToString)
        End If
        reader.Close()
        Return prev_tds_actual
    End Function
    ''' <summary>
    ''' Returns "gross,ded": the employee's gross_sal summed over other months with a PAN recorded,
    ''' and the sum of their id-24 rows in sal_gen_dtg. Once any such amount exists, the gross part
    ''' is reported as 0: 200000 and 0 give "200000,0", while 200000 and 5000 give "0,5000".
    ''' </summary>
    Function tds_status(ByVal emp_id) As String
        cmd = New MySqlCommand("SELECT sum(s.gross_sal), sum(a.amt) FROM sal_gen s left join sal_gen_dtg a on s.emp_id=a.emp_id and s.mon=a.mon and a.a_id=24 where s.emp_id=@emp_id and s.pan<>'' and s.mon<>@mon", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        reader = cmd.ExecuteReader
        Dim qty_calc, qty_calc_ded As Double
        If reader.Read = True Then
            qty_calc = Val(reader(0).ToString)
            qty_calc_ded = Val(reader(1).ToString)
        End If
        reader.Close()
        If qty_calc_ded = 0 Then
            Return qty_calc & "," & qty_calc_ded
        Else
            Return 0 & "," & qty_calc_ded
        End If
    End Function
    ''' <summary>
    ''' Sets the shared year field; callers run it before building date strings from year.
    ''' </summary>
    Sub get_year()
        year = get_year_using_month(cmb_month.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Sums every da_cal amount dated on or before the first of the selected month, so DA is
    ''' cumulative. An empty table yields a NULL sum, which Val reads as 0; a da_status other than
    ''' Yes returns 0 without querying.
    ''' </summary>
    Function get_da(ByVal da_status As String) As Double
        If da_status = "Yes" Then
            get_da = 0.0
            cmd = New MySqlCommand("select sum(amt) from da_cal where date1<=@date1 ", conn)
            cmd.Parameters.AddWithValue("@date1", New Date(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex, 1))
            reader = cmd.ExecuteReader
            If reader.Read = True Then
                get_da = Val(reader(0).ToString)
            Else
                get_da = 0.0
            End If
            reader.Close()
        Else
            Return 0.0
        End If
    End Function
    ''' <summary>
    ''' Same query and result as the overload above, taking the code as a String.
    ''' </summary>
    Function tds_status(ByVal emp_id As String) As String
        cmd = New MySqlCommand("SELECT sum(s.gross_sal), sum(a.amt) FROM sal_gen s left join sal_gen_dtg a on s.emp_id=a.emp_id and s.mon=a.mon and a.a_id=24 where s.emp_id=@emp_id and s.pan<>'' and s.mon<>@mon", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        reader = cmd.ExecuteReader
        Dim qty_calc, qty_calc_ded As Double
        If reader.Read = True Then
            qty_calc = Val(reader(0).ToString)
            qty_calc_ded = Val(reader(1).ToString)
        End If
        reader.Close()
        If qty_calc_ded = 0 Then
            Return qty_calc & "," & qty_calc_ded
        Else
            Return 0 & "," & qty_calc_ded
        End If
    End Function
    ''' <summary>
    ''' Days by the English month name shown in cmb_month.Text; February has 29 when the year from
    ''' get_year_using_month divides by 4. A text matching no name returns 0.
    ''' </summary>
    Function cal_days(ByVal mon As String) As Integer
        If mon = "January" Or mon = "March" Or mon = "May" Or mon = "July" Or mon = "August" Or mon = "October" Or mon = "December" Then
            cal_days = 31
        ElseIf mon = "April" Or mon = "June" Or mon = "September" Or mon = "November" Then
            cal_days = 30
        ElseIf mon = "February" Then
            If Val(get_year_using_month(cmb_month.SelectedIndex)) Mod 4 = 0 Then
                cal_days = 29
            Else
                cal_days = 28
            End If
        Else

        End If
    End Function
    ''' <summary>
    ''' Counts Sundays in the selected month, building each day as d/M/yyyy text and parsing it with
    ''' that exact format so the culture does not matter. On any error the message is shown and the
    ''' function returns 0.
    ''' </summary>
    Function get_Sunday(ByVal year As Integer, ByVal mon As Integer) As Integer
        Try
            Dim ct As Integer = 0
            Dim d As DateTime
            For i As Integer = 1 To System.DateTime.DaysInMonth(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex)
                d = DateTime.ParseExact(i.ToString & "/" & cmb_month.SelectedIndex & "/" & get_year_using_month(cmb_month.SelectedIndex), "d/M/yyyy", Nothing)
                If d.DayOfWeek = DayOfWeek.Sunday Then
                    ct += 1
                End If
            Next
            Return ct
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' The import needs a real month (index 1 or more) and a chosen file name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cmb_month.SelectedIndex < 1 Then
            MsgBox("Please select a month.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If opd.FileName = "" Then Return
        import_from_excel()
    End Sub

    ''' <summary>
    ''' Shows the file dialog; the chosen name stays in opd for the import button, and since the
    ''' filter accepts any file, a non-workbook fails only when Excel opens it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            opd.Title = "Select Excel File"
            opd.Filter = "All files (*.*)|*.*"
            opd.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Employee_List_to_excel()
    End Sub
    ''' <summary>
    ''' Writes the input template. It opens entry.xls from the program folder and puts the employer
    ''' and month title in row 1. From row 3 it lists each active employee's code, name, UAN and, in
    ''' column 4, daily wages in day-wise mode or basic pay otherwise. The copy is saved to the
    ''' desktop and Excel is left visible with it open, for filling in and importing back.
    ''' </summary>
    Sub Employee_List_to_excel()
        get_year()
        Dim days_month As Integer = Val(cal_days(cmb_month.Text))
        Dim oXL As Object = Nothing
        Try
            ' create Excel Application "object"


            oXL = CreateObject("Excel.Application")


            If oXL Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. " & _
                "This operation requires MS Excel to be installed " & _
                "on this machine.", MsgBoxStyle.Critical)
                Return ' stop running, exit Sub
            End If
            With oXL
                ds = New DataSet
                ds.Clear()
                Dim xlWB As Excel.Workbook = .Workbooks.Open(Application.StartupPath & "\entry.xls")
                xlWB.Activate()
                .Worksheets(1).Select()


                ds = New DataSet
                ds.Clear()
                ' Active employees are those with the 1900 leave date or one on or after the first
                ' of the month, the opposite of the import's leave check; the sort is numeric on
                ' emp_code, with the text as tiebreak.
                cmd = New MySqlCommand("Select e.daily_wages,e.emp_code,e.uan, e.emp_name,e.epf,e.basic_pay from employee_detail e left join department_master d on e.department=d.id  where  (leave_date=@leave_date or leave_date>=@date1) order by convert(e.emp_code,decimal), e.emp_code ", conn)
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex)).ToString).Date)
                cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                adp.SelectCommand = cmd
                adp.Fill(ds, "emp")
                Dim Progress As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
                Dim progressPercentage As Double = 5
                Dim updatePercentage As Double = 95 / Val(ds.Tables("emp").Rows.Count - 1)
                .Cells(1, 1).Value = MDIParent1.txt_employer.Text & "-" & cmb_month.Text & "/" & get_year_using_month(cmb_month.SelectedIndex)

                If SYS_DAY_WISE_OPTION = "Yes" Then
                    .Cells(2, 4).Value = "Daily Wages"
                End If
                Dim i As Integer = 3
                For t = 0 To ds.Tables("emp").Rows.Count - 1
                    progressPercentage += updatePercentage
                    If progressPercentage > 100.0 Then progressPercentage = 100.0
                    Progress.UpdateProgress(Math.Round(progressPercentage), "Process is " & Math.Round(progressPercentage) & "% complete...")
                    .Cells(i, 1).Value = ds.Tables("emp").Rows(t).Item("emp_code").ToString
                    .Cells(i, 2).Value = ds.Tables("emp").Rows(t).Item("emp_name").ToString

                    .Cells(i, 3).Value = ds.Tables("emp").Rows(t).Item("uan").ToString
                    If SYS_DAY_WISE_OPTION = "Yes" Then
                        .Cells(i, 4).Value = ds.Tables("emp").Rows(t).Item("daily_wages").ToString
                    Else
                        .Cells(i, 4).Value = ds.Tables("emp").Rows(t).Item("basic_pay").ToString
                    End If
                    i = i + 1

                Next
                Progress.Close()
                Dim str As String
                Dim file_path As String
                str = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                ' Desktop name built from the employer, month name, year and a timestamp, so
                ' repeated exports do not collide.
                file_path = str & "\" & MDIParent1.txt_employer.Text & "_Salary_format_" & cmb_month.Text & "_" & get_year_using_month(cmb_month.SelectedIndex) & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
                ' SaveAs writes the filled workbook to the new desktop path, leaving entry.xls
                ' itself unchanged.
                .ActiveCell.Worksheet.SaveAs(file_path)
                ' make visible
                oXL.Visible = True
                xlWB.Activate()


            End With


        Catch ex As Exception
            ' Failures in CreateObject and any error while filling land here: Excel is shut
            ' through quit_excel and the message is shown.
            quit_excel(oXL)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try

            ' Copies x2.xls to the desktop under a timestamped name; copy errors are shown
            ' in a message.
            System.IO.File.Copy(Application.StartupPath & "/x2.xls", Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "/" & "Employee_Master_Format_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls")
            MsgBox("Excel Has Been Saved To Your Desktop", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cmb_month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_month.SelectedIndexChanged

    End Sub
End Class
