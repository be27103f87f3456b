' Imports one month's attendance sheet from Excel and rebuilds that month's salary records. The
' user picks a month and an .xls file, and Button2 runs import_from_excel. It counts the sheet's
' rows and checks fund numbers for duplicates through emp_tmp. Then, inside a transaction, it
' deletes the month's earlier salary rows, reverses their loan deductions and recomputes pay for
' each sheet row that matches an employee, writing sal_gen, sal_gen_dtg and sal_gen_loan. The
' database methods share the global conn and this class's cmd and reader, so each reader must be
' closed before the next command runs.
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.Interaction
Imports System.IO

Public Class Import_From_Excel_daywise
    ''' <summary>
    ''' Shared by import_from_excel, get_da and tds_status, so a helper called mid-import replaces
    ''' cmd and reader; callers only call helpers after closing their own reader.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim counter As Integer
    Dim row As Integer
    ''' <summary>
    ''' Kept at class level so the file chosen through Button1 is still available when Button2
    ''' starts the import.
    ''' </summary>
    Dim opd As New System.Windows.Forms.OpenFileDialog

    Private Sub Import_From_Excel_daywise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
        Else
            ' The combo's index equals the month number (1 to 12), and that index is what every
            ' query stores as mon; index 0 is rejected by Button2.
            cmb_month.SelectedIndex = Today.Date.Month
        End If
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        set_theme_in_forms(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub import_from_excel()
        Dim xlapp As Object = Nothing
        ' CreateObject is late-bound; a failure is swallowed here so the Nothing check below can
        ' report it.
        Try
            xlapp = CreateObject("Excel.Application")
        Catch ex As Exception
        End Try
        If xlapp Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim xlsheet As Object
        Dim xlbook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim i As Integer
        ' xlsheet holds the Application object itself, so Worksheets(1) and Cells(...) act on the
        ' active workbook's active sheet.
        xlsheet = xlapp
        ds = New DataSet
        ds.Clear()
        Dim f As ProgressWaitForm = Nothing
        Dim trans As MySqlTransaction = Nothing
        Try
        xlbook = xlapp.Workbooks.Open(opd.FileName)
        xlbook.Activate()
        xlsheet.Worksheets(1).Select()
        ' Row 1 is treated as a header; data rows start at 2.
        i = 2
        row = 0
        Try
            ' The loop has no exit of its own: it ends when reading column 3 throws, for example
            ' when an empty cell's Value is Nothing. row then holds the last row index read
            ' without error. For data in rows 2 to 11, row ends as 11.
            Do While True
                If xlsheet.Cells(i, 3).Value.ToString = String.Empty Then
                End If
                row = i
                i = i + 1
            Loop
        Catch ex As Exception

        End Try
        ' Leaving here changes no data, and the Finally block still closes the workbook and quits
        ' Excel.
        If row < 2 Then Exit Sub

        ' emp_tmp is a scratch list of this sheet's fund numbers, rebuilt on each import to catch
        ' repeats.
        cmd = New MySqlCommand("delete from emp_tmp", conn)
        cmd.ExecuteNonQuery()
        For i = 2 To row
            cmd = New MySqlCommand("Select epf from emp_tmp where epf=@epf", conn)
            cmd.Parameters.AddWithValue("epf", Trim(xlsheet.Cells(i, 3).Value.ToString()))
            reader = cmd.ExecuteReader
            ' A repeated fund number prompts the user. No stops the import before any salary table
            ' is touched; Yes continues without inserting the number a second time.
            If reader.Read Then
                Dim result As MsgBoxResult = MsgBox("Duplicate PF No. " + Trim(xlsheet.Cells(i, 3).Value.ToString()) + vbNewLine + "Do You Want To Continue", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
                If result = MsgBoxResult.No Then
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
            Else
                reader.Close()
                cmd = New MySqlCommand("insert into emp_tmp (epf) values(@epf)", conn)
                cmd.Parameters.AddWithValue("epf", Trim(xlsheet.Cells(i, 3).Value.ToString()))
                cmd.ExecuteNonQuery()

            End If

            reader.Close()
        Next
        ' From here to Commit, every salary, loan and employee change belongs to one transaction,
        ' which the outer Catch rolls back before rethrowing.
        trans = conn.BeginTransaction()
        ' Deleting the month's rows first makes a rerun for the same month replace its records
        ' instead of adding to them.
        cmd = New MySqlCommand("delete from sal_gen where mon=@mon ", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand("delete from sal_gen_dtg where mon=@mon ", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()
        ds = New DataSet
        ds.Clear()
        ' Loan rows saved by an earlier run for this month are reversed before being deleted.
        ' Example: a balance of 4000 with 1000 deducted earlier is stored as 3000;
        ' bal-loan_add+ins adds the 1000 back, giving 4000 again.
        cmd = New MySqlCommand("select ins, loan_add, emp_id, lid from sal_gen_loan where mon=@mon order by emp_id", conn)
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

        cmd = New MySqlCommand("delete from sal_gen_loan where mon=@mon", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()
        ' The bar starts at 5 and gains 95/row per sheet row, capped at 100. With row = 20 each
        ' step is 4.75, so the first update shows 10%.
        f = ProgressWaitForm.ShowProgress(Me)
        Dim per As Double = 5
        Dim pf_no As Double
        Dim fixed_per As Double = 95 / Val(row)
        '' main start''
        For i = 2 To row

            per = per + fixed_per
            If per > 100 Then per = 100
            f.UpdateProgress(CInt(Math.Round(per)), "Process is " + CStr(Math.Round(per)) + "% complete...")
            Dim basic, basic_pay, p_days, w_off, el_days, cl_days, lwi_days, sl_days, fl_days, arr_days As Double
            Dim ot_hours, ot_days, ot_rate, ot_amt, adv_bonus, vpf, tds As Double
            Dim dedu, month_days, da_row, day_basic, cal_basic, pf, esi, net_pay As Double
            Dim check_surcharge As Boolean
            Dim esi_sal As Double
            ' dt collects this employee's pay lines. type is Allowance, Deduction or Loan, and the
            ' totals below are sums filtered by type.
            Dim dt As New DataTable
            dt.Columns.Add("aid", GetType(Integer))
            dt.Columns.Add("name", GetType(String))
            dt.Columns.Add("amt", GetType(Integer))
            dt.Columns.Add("type", GetType(String))
            Dim f_esi As String = ""
            Dim f_epf As String = ""
            Dim emp_id As String = ""
            Dim epf As String = ""
            Dim epf_basic_x As String = ""
            Dim esi_gross As String = ""
            Dim arr_auto As Double
            Dim age As Double
            Dim da_status As String = ""
            Dim pan As String = ""
            ' age is whole years from dob to 1 April of the year that get_year_using_month gives
            ' for the chosen month. A dob of 01/01/1900 yields 0.
            cmd = New MySqlCommand("Select da_status, basic_pay, esi_status, epf_status, emp_id , epf, epf_basic, esi_gross, pan, convert( if(date_format(dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(dob)), '%Y')),decimal) as age from employee_detail where  epf=@epf_no  ", conn)
            cmd.Parameters.AddWithValue("epf_no", Trim(xlsheet.Cells(i, 3).Value.ToString()))
            cmd.Parameters.AddWithValue("now", Convert.ToDateTime("01/04/" + get_year_using_month(cmb_month.SelectedIndex).ToString).Date)
            reader = cmd.ExecuteReader
            If reader.Read Then
                basic = Val(reader("basic_pay").ToString)
                f_esi = Trim(reader("esi_status").ToString)
                f_epf = Trim(reader("epf_status").ToString)
                emp_id = Trim(reader("emp_id").ToString)
                epf = Trim(reader("epf").ToString)
                epf_basic_x = Trim(reader("epf_basic").ToString)
                esi_gross = Trim(reader("esi_gross").ToString)
                pan = Trim(reader("pan").ToString)
                age = Val(reader("age").ToString)
                da_status = reader("da_status").ToString
                reader.Close()
            End If
            reader.Close()
            ' Sheet rows whose fund number matches no employee are skipped without a message.
            If emp_id = "" Then Continue For
            Try
                ' Sheet layout: column 2 is basic earned for the days present, column 3 is the
                ' fund number, column 4 is days present. Blank or unreadable cells become 0.
                basic_pay = Val(xlsheet.Cells(i, 2).Value.ToString())   ' excel column 2
            Catch ex As Exception
                basic_pay = 0
            End Try
            Try
                pf_no = Val(xlsheet.Cells(i, 3).Value.ToString())   ' excel column 3 no.
            Catch ex As Exception
                pf_no = 0
            End Try
            Try
                p_days = Val(xlsheet.Cells(i, 4).Value.ToString())   ' excel column 4  
            Catch ex As Exception
                p_days = 0
            End Try

            ' These day counts, overtime, bonus, VPF and TDS inputs are not read from the sheet,
            ' so they are fixed at zero and only present days drive the pay.
            w_off = 0
            el_days = 0
            cl_days = 0
            lwi_days = 0
            sl_days = 0
            fl_days = 0
            arr_days = 0
            ot_hours = 0
            ot_days = 0
            ot_rate = 0
            adv_bonus = 0
            vpf = 0
            tds = 0
            ' With the other counts at zero, paid days (dedu) equal p_days.
            dedu = p_days + w_off + el_days + cl_days + sl_days + fl_days - lwi_days * SYS_LWI_RATE
            month_days = Val(cal_days(cmb_month.Text))
            ' Scales the sheet's earned basic up to a full month. Example: 6000 for 20 days in a
            ' 30-day month gives 300 × 30 = 9000. When p_days is 0, basic keeps the employee's
            ' stored basic_pay.
            If p_days <> 0 Then
            da_row = Val(basic_pay / p_days) * month_days  ' month basic from amount of present days
            basic = Math.Round(Val(da_row.ToString))    ' basic auto Round 
            End If
            ' Continuing the example: day_basic = 9000 / 30 = 300, and cal_basic = 300 × 20 =
            ' 6000.
            day_basic = Math.Round(((Val(basic)) / month_days), 2)     ' per day basic and round with 2
            cal_basic = Math.Round(day_basic * dedu)   ' Calculate basic salary of paid days
            ' The derived full-month basic is written back to the employee, matched on the sheet's
            ' fund number as text.
            cmd = New MySqlCommand("update employee_detail set basic_pay=@basic_pay where epf=@epf", conn)
            cmd.Parameters.AddWithValue("@epf", Trim(xlsheet.Cells(i, 3).Value.ToString()))
            cmd.Parameters.AddWithValue("@basic_pay", basic)
            cmd.ExecuteNonQuery()
            ' Fixed ids 19 to 24 mark the built-in lines Basic, Arrear, PF, VPF, ESI and TDS;
            ' tds_status later finds earlier TDS by a_id 24.
            dt.Rows.Add(19, "Basic", cal_basic, "Allowance")
            ' mon_date is the first day of the chosen month, the date passed to epf_rateSep,
            ' get_833 and get_367.
            Dim mon_date As String = Convert.ToDateTime("01/" + Format(cmb_month.SelectedIndex, "00") + "/" + get_year_using_month(cmb_month.SelectedIndex).ToString).Date
            arr_auto = 0
            ' When the employee's epf_basic is not Yes, arrear counted for PF is capped at
            ' epf_rateSep's value. With arr_days at zero here, arr_auto is 0 either way.
            If SYS_ARREAR = "Yes" Then
                If epf_basic_x = "Yes" Then
                    arr_auto = arr_days      ' auto calculate arrear basic on ticking of epf_basic
                Else
                    If arr_days > epf_rateSep(mon_date) Then
                        arr_auto = epf_rateSep(mon_date)       ' auto calculate arrear basic on ticking of epf_basic     
                    Else
                        arr_auto = arr_days
                    End If
                End If
            Else
                arr_auto = 0
            End If
            dt.Rows.Add(20, "Arrear", arr_days, "Allowance")
            Dim PF_row As Double
            ' PF is 12% of PF_row, rounded. Example: cal_basic 6000 with epf_basic Yes and no
            ' arrear gives 720. Otherwise, a cal_basic at or above epf_rateSep's value is replaced
            ' by that value. PF_row is also stored as epf_sal.
            If f_epf = "Yes" Then
                If epf_basic_x = "Yes" Then      ' epf_basic check here
                    PF_row = cal_basic + IIf(SYS_ARREAR = "Yes", arr_days, 0)       ' first basic plus arrear calculate and round
                    pf = Math.Round((PF_row * 12) / 100)        ' auto calculate pf and round
                Else
                    If cal_basic >= epf_rateSep(mon_date) Then
                        PF_row = epf_rateSep(mon_date) + arr_auto        ' calculate epf on limit of epf rate and arrear here
                    Else
                        PF_row = cal_basic + arr_auto 'counting day of +arrear
                    End If
                    pf = Math.Round((PF_row * 12) / 100)    ' auto calculate pf and round
                End If

            Else
                PF_row = 0
                pf = 0
            End If
            dt.Rows.Add(21, "PF", pf, "Deduction")
            dt.Rows.Add(22, "VPF", vpf, "Deduction")
            ' Overtime pays ot_rate times (ot_days × day_basic + ot_hours × day_basic / 8). All
            ' three inputs are zero here, so ot_amt is 0.
            Dim hour_rate As Double = Math.Round(Val(ot_hours) * (Val(day_basic) / 8), 4)
            Dim day_rate As Double = Math.Round(Val(ot_days) * Val(day_basic), 2)

            ot_amt = Math.Round((day_rate + hour_rate) * Val(ot_rate))

            Dim da_amt As Double = 0.0
            ' get_da returns 0 unless this employee's da_status is Yes.
            If SYS_DA_CAL = "Yes" Then da_amt = get_da(da_status)
            cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type, a.cal from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
            cmd.Parameters.AddWithValue("@emp_id", emp_id)
            reader = cmd.ExecuteReader
            Dim amt As Double
            ' Each fixed allowance or deduction assigned to the employee adds one line. Rows
            ' without a Days Wise cal take their stored amount unchanged.
            Do While (reader.Read())
                amt = 0.0

                If SYS_DA_CAL = "Yes" Then
                    If reader("name").ToString() = "DA" Then
                        ' DA is the get_da amount prorated by paid days over the month's days,
                        ' as Days Wise amounts are.
                        Dim amt_row As Double = Val(da_amt) / month_days
                        amt = Math.Round(amt_row * dedu)
                        dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, amt, reader("type").ToString)
                        Continue Do
                    End If
                End If

                ' Example: 3000 Days Wise in a 30-day month with 20 paid days gives 100 × 20 =
                ' 2000.
                If reader("cal").ToString() = "Days Wise" Then
                    Dim amt_row As Double = Val(reader("amt").ToString) / Val(cal_days(cmb_month.Text))   ' calculate amount / days of month
                    amt = Math.Round(amt_row * dedu)      ' calculate amount according to days
                    dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, amt, reader("type").ToString)
                Else
                    amt = Val(reader("amt").ToString)
                    dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, Val(reader("amt").ToString), reader("type").ToString)
                End If
            Loop
            reader.Close()
            cmd = New MySqlCommand("SELECT a.lid, l.name, a.ins, a.bal FROM loan_assign a left join loan_master l on l.id=a.lid where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("@emp_id", emp_id)
            reader = cmd.ExecuteReader
            Do While (reader.Read())
                ' The month's loan line is the installment, limited by what is left: ins 1000 with
                ' bal 600 gives 600, and bal 0 gives 0.
                If Val(reader("bal").ToString) = 0 Then
                    dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, 0, "Loan")
                Else
                    If Val(reader("bal").ToString) < Val(reader("ins").ToString) Then
                        dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("bal").ToString), "Loan")
                    Else
                        dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("ins").ToString), "Loan")
                    End If
                End If

            Loop
            reader.Close()
            ' Gross is the sum of Allowance lines. It is used for ESI before overtime is added.
            Dim esi_allow As Double = Val(dt.Compute("sum(amt)", "[type]='Allowance'").ToString)

            ' ESI is 1.75% of gross, rounded to paise then raised to the next rupee: 14020 gives
            ' 245.35, so 246. Above 15000, ESI applies only when esi_gross is Yes; otherwise esi
            ' and esi_sal are set to 0.
            If f_esi = "Yes" Then
                If esi_allow > 15000 Then
                    If esi_gross = "Yes" Then
                        esi_sal = esi_allow
                        esi = Math.Ceiling(Math.Round(esi_sal * 1.75 / 100, 2))
                    Else
                        esi = 0
                        esi_sal = 0
                    End If
                Else
                    esi_sal = esi_allow
                    esi = Math.Ceiling(Math.Round(esi_sal * 1.75 / 100, 2))
                End If

            End If
            dt.Rows.Add(23, "ESI", esi, "Deduction")
            ' From here esi_allow is gross including overtime; it is saved as gross_sal and is the
            ' base for TDS and net pay.
            esi_allow = esi_allow + ot_amt
            Dim tds_amt As Double
            Dim sal_amount As Double
            Dim tds_final As Double
            Dim tds_rate As Double
            Dim changes As Double
            Dim surcharge As Double
            ' tds_status returns "earlier gross,earlier TDS", with earlier gross zeroed once any
            ' TDS has been recorded. Without a PAN, 20% of gross plus earlier gross is taken. With
            ' a PAN the band is 10%, 20% or 30% above 200000, 500000 and 1000000. Example: 20000 +
            ' 190000 = 210000 gives 21000.
            If SYS_TDS = "Yes" Then
                Dim emp_sal As String = tds_status(emp_id)
                Dim emp_gross() As String = emp_sal.Split(",")
                changes = CDbl(emp_gross(0))   ' to get salary of financial year pay by other employer
                Dim tds_epf As Double = CDbl(emp_gross(1))
                If Trim(pan) = "" Then
                    sal_amount = Val(esi_allow) + changes
                    tds_rate = 20
                    check_surcharge = False
                Else
                    surcharge = Val(esi_allow) + changes
                    If tds_epf = 0 Then
                        surcharge = Val(esi_allow) + changes
                    Else
                        surcharge = Val(esi_allow)
                    End If
                    If surcharge > 200000 And surcharge <= 500000 Then
                        sal_amount = surcharge
                        tds_rate = 10
                        check_surcharge = False
                    ElseIf surcharge > 500000 And surcharge <= 1000000 Then
                        sal_amount = surcharge
                        tds_rate = 20
                        check_surcharge = False
                    ElseIf surcharge > 1000000 Then
                        sal_amount = surcharge
                        tds_rate = 30
                        check_surcharge = False
                    Else
                        If tds_epf = 0 Then
                            sal_amount = 0
                            tds_rate = 0
                            check_surcharge = False
                        Else
                            sal_amount = surcharge
                            tds_rate = 10
                            check_surcharge = False
                        End If
                    End If
                End If
                ' Every branch above sets check_surcharge to False, so surcharge_amt stays 0 and
                ' tds_final is tds_amt rounded.
                tds_amt = sal_amount * tds_rate / 100
                Dim surcharge_amt As Double = 0.0
                If check_surcharge = True Then
                    surcharge_amt = tds_amt * 10 / 100
                End If
                tds_final = Math.Round(tds_amt + surcharge_amt)
            Else
                tds_final = tds
            End If
            dt.Rows.Add(24, "TDS", tds_final, "Deduction")
            ' Net pay is gross (with overtime) minus Deduction lines and Loan lines together.
            Dim total_deduction As Double = Val(dt.Compute("sum(amt)", "[type]='Deduction'").ToString)        ' total deduction of employee
            total_deduction = total_deduction + Val(dt.Compute("sum(amt)", "[type]='Loan'").ToString)
            net_pay = esi_allow - total_deduction
            ' Columns are filled from differently named values: w_days takes present days, p_days
            ' takes paid days (dedu), ot takes the PF amount and epf_sal takes PF_row.
            cmd = New MySqlCommand("insert into sal_gen(emp_id, mon, basic, w_days, w_off, el, cl, lwi, sl, fl, p_days, ot_hour, ot_days, ot_rate, ot_amt, gross_sal, tot_ded, net_pay, epf_sal, date1, pan, mon_days, year1, cal_basic, ot, ett, tss, arrear, ett_sal, tss_sal, esi, remarks, esi_sal, adv_bonus, tds,esi_arrear) values(@emp_id, @mon, @basic, @w_days, @w_off, @el, @cl, @lwi, @sl, @fl, @p_days, @ot_hour, @ot_days, @ot_rate, @ot_amt, @gross_sal, @tot_ded, @net_pay, @epf_sal, @date1, @pan, @mon_days, @year1, @cal_basic, @ot, @ett, @tss, @arrear, @ett_sal, @tss_sal, @esi, @remarks, @esi_sal, @adv_bonus, @tds,@esi_arrear)", conn)
            cmd.Parameters.AddWithValue("emp_id", emp_id)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.Parameters.AddWithValue("basic", Val(basic))
            cmd.Parameters.AddWithValue("w_days", Val(p_days))
            cmd.Parameters.AddWithValue("w_off", Val(w_off))
            cmd.Parameters.AddWithValue("el", Val(el_days))
            cmd.Parameters.AddWithValue("cl", Val(cl_days))
            cmd.Parameters.AddWithValue("lwi", Val(lwi_days))
            cmd.Parameters.AddWithValue("sl", Val(sl_days))
            cmd.Parameters.AddWithValue("fl", Val(fl_days))
            cmd.Parameters.AddWithValue("p_days", Val(dedu))
            cmd.Parameters.AddWithValue("ot_hour", Val(ot_hours))
            cmd.Parameters.AddWithValue("ot_days", Val(ot_days))
            cmd.Parameters.AddWithValue("ot_rate", Val(ot_rate))
            cmd.Parameters.AddWithValue("ot_amt", Val(ot_amt))
            cmd.Parameters.AddWithValue("gross_sal", Val(esi_allow))
            cmd.Parameters.AddWithValue("tot_ded", Val(total_deduction))
            cmd.Parameters.AddWithValue("net_pay", Val(net_pay))
            cmd.Parameters.AddWithValue("epf_sal", PF_row)
            If SYS_ARREAR = "Yes" Then
                cmd.Parameters.AddWithValue("esi_arrear", "Yes")
            Else
                cmd.Parameters.AddWithValue("esi_arrear", "No")
            End If

            Dim epf_mon As String = Convert.ToDateTime("01/" + Format(cmb_month.SelectedIndex, "00") + "/" + get_year_using_month(cmb_month.SelectedIndex).ToString).Date
            cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime("01/" + Format(cmb_month.SelectedIndex, "00") + "/" + get_year_using_month(cmb_month.SelectedIndex).ToString).Date)
            cmd.Parameters.AddWithValue("pan", pan)
            cmd.Parameters.AddWithValue("mon_days", month_days)
            cmd.Parameters.AddWithValue("year1", Val(get_year_using_month(cmb_month.SelectedIndex)))
            cmd.Parameters.AddWithValue("cal_basic", cal_basic)
            cmd.Parameters.AddWithValue("ot", pf)
            cmd.Parameters.AddWithValue("esi", esi)
            cmd.Parameters.AddWithValue("esi_sal", esi_sal)
            cmd.Parameters.AddWithValue("remarks", "")
            ' get_833 returns two comma-separated parts, stored as ett_sal and ett; its second
            ' part is also an input to get_367, whose two parts become tss_sal and tss. Both are
            ' stored only for employees with epf_status Yes.
            Dim ett_tss_1 As String = get_833(Val(age), cal_basic, IIf(SYS_ARREAR = "Yes", arr_days, 0), epf_mon)
            Dim split_ett_tss_1() As String = ett_tss_1.Split(",")
            Dim ett_tss As String = get_367(Val(age), cal_basic, IIf(SYS_ARREAR = "Yes", arr_days, 0), pf, split_ett_tss_1(1), epf_mon)
            Dim ett_tss_split() As String = ett_tss.Split(",")
            If f_epf = "Yes" Then
                cmd.Parameters.AddWithValue("ett_sal", split_ett_tss_1(0))
                cmd.Parameters.AddWithValue("ett", split_ett_tss_1(1))
                cmd.Parameters.AddWithValue("tss_sal", ett_tss_split(0))
                cmd.Parameters.AddWithValue("tss", ett_tss_split(1))
            Else
                cmd.Parameters.AddWithValue("ett_sal", 0)
                cmd.Parameters.AddWithValue("ett", 0)
                cmd.Parameters.AddWithValue("tss_sal", 0)
                cmd.Parameters.AddWithValue("tss", 0)
            End If
            cmd.Parameters.AddWithValue("arrear", arr_days)
            cmd.Parameters.AddWithValue("adv_bonus", Val(adv_bonus))
            cmd.Parameters.AddWithValue("tds", tds_final)
            cmd.ExecuteNonQuery()

            ' Every non-loan line, including the built-in ids 19 to 24, is stored per month in
            ' sal_gen_dtg.
            For j = 0 To dt.Rows.Count - 1
                If dt.Rows(j)("type").ToString = "Loan" Then
                    Continue For
                End If
                cmd = New MySqlCommand("insert into sal_gen_dtg (emp_id, mon, a_id, amt, status, year1) values(@emp_id, @mon, @a_id, @amt, @status, @year1)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("a_id", Val(dt.Rows(j)("aid").ToString))
                cmd.Parameters.AddWithValue("amt", Val(dt.Rows(j)("amt").ToString))
                cmd.Parameters.AddWithValue("status", dt.Rows(j)("type").ToString)
                cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                cmd.ExecuteNonQuery()
            Next

            '' loan code '''''''''''
            For j = 0 To dt.Rows.Count - 1
                If dt.Rows(j)("type").ToString <> "Loan" Then
                    Continue For
                End If
                ' Each loan line is recorded with loan_add 0 so that the reversal at the start of
                ' a later rerun restores exactly the installment taken here.
                cmd = New MySqlCommand("insert into sal_gen_loan (emp_id, mon, lid, ins, loan_add, year1) values(@emp_id, @mon, @lid, @ins, @loan_add, @year1)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("lid", Val(dt.Rows(j)("aid").ToString))
                cmd.Parameters.AddWithValue("ins", Val(dt.Rows(j)("amt").ToString))
                cmd.Parameters.AddWithValue("loan_add", 0)
                cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                cmd.ExecuteNonQuery()
                ' Deducts the installment from the balance; if(@ins<>0,...) keeps the stored
                ' installment when this month's line was 0. Example: bal 4000, ins 1000 gives bal
                ' 3000.
                cmd = New MySqlCommand("update loan_assign set amt=amt+@loan_add, ins=if(@ins<>0,@ins,ins), bal=(bal+@loan_add)-@ins where lid=@lid and emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("lid", Val(dt.Rows(j)("aid").ToString))
                cmd.Parameters.AddWithValue("ins", Val(dt.Rows(j)("amt").ToString))
                cmd.Parameters.AddWithValue("loan_add", 0)
                cmd.ExecuteNonQuery()
            Next

        Next
        ''''''' main end
        trans.Commit()
        ' Clearing trans and f after success keeps the Catch from rolling back and the Finally
        ' from closing the progress form a second time.
        trans = Nothing
        f.Close()
        f = Nothing
        MsgBox("Salary Imported Successfully", MsgBoxStyle.Information)
        xlsheet = Nothing
        Catch
            If trans IsNot Nothing Then trans.Rollback()
            Throw
        Finally
            If f IsNot Nothing Then f.Close()
            ' The workbook is closed without saving, and Excel is quit whether the import
            ' finished, exited early or failed.
            If xlbook IsNot Nothing Then xlbook.Close(False)
            xlapp.Quit()
        End Try


    End Sub


    ''' <summary>
    ''' Returns the sum of all da_cal amounts dated on or before the first of the chosen month when
    ''' da_status is Yes, otherwise 0. An empty sum reads as "" and Val turns it into 0.
    ''' </summary>
    Function get_da(ByVal da_status As String) As Double
        If da_status = "Yes" Then
            Dim da As Double = 0.0
            cmd = New MySqlCommand("select sum(amt) from da_cal where date1<=@date1 ", conn)
            cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime("01/" + Format(cmb_month.SelectedIndex, "00") + "/" + get_year_using_month(cmb_month.SelectedIndex).ToString).Date)
            reader = cmd.ExecuteReader
            If reader.Read Then
                da = Val(reader(0).ToString)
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
    ''' Sums the employee's gross pay and TDS lines (a_id 24) over every other month saved with a
    ''' PAN. The result is "gross,tds"; once any TDS exists, gross is returned as 0, for example
    ''' "0,1500" rather than "100000,1500".
    ''' </summary>
    Function tds_status(ByVal emp_id As String) As String
        cmd = New MySqlCommand("SELECT sum(s.gross_sal), sum(a.amt) FROM sal_gen s left join sal_gen_dtg a on s.emp_id=a.emp_id and s.mon=a.mon and a.a_id=24 where s.emp_id=@emp_id and s.pan<>'' and s.mon<>@mon", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        reader = cmd.ExecuteReader()
        Dim changes As Double
        Dim tds_epf As Double
        If reader.Read Then
            changes = Val(reader(0).ToString)
            tds_epf = Val(reader(1).ToString)
        End If
        reader.Close()
        If tds_epf = 0 Then
            Return changes & "," & tds_epf
        Else
            Return 0 & "," & tds_epf
        End If

    End Function
    ''' <summary>
    ''' Uses the combo's month name. February has 29 days when the year from get_year_using_month is
    ''' divisible by 4. A name not listed falls through and returns 0.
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
    ''' Counts Sundays by parsing each day of the chosen month and year as d/M/yyyy. On any error it
    ''' shows the message and returns 0.
    ''' </summary>
    Function get_Sunday(ByVal year As Integer, ByVal mon As Integer) As Integer
        Dim chk As Date
        Dim count As Integer
        Try
            count = 0
            For i = 1 To DateTime.DaysInMonth(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex)
                chk = [Date].ParseExact(i.ToString & "/" & cmb_month.SelectedIndex & "/" & get_year_using_month(cmb_month.SelectedIndex), "d/M/yyyy", Nothing)
                If chk.DayOfWeek = DayOfWeek.Sunday Then
                    count = count + 1
                End If
            Next
            Return count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' The import runs only once a month is chosen and Button1 has set a file name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cmb_month.SelectedIndex < 1 Then
            MsgBox("Please select a month.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If opd.FileName <> "" Then
            import_from_excel()
        End If

    End Sub

    ''' <summary>
    ''' The filter offers .xls files only; cancelling leaves any earlier choice in opd.FileName.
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

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Employee_List_to_excel()
    End Sub
    ''' <summary>
    ''' Opens Employee_Master_Format.xls from the startup folder and saves it to the desktop under a
    ''' timestamped name. It then shows Excel so the user can fill it in. On error Excel is quit
    ''' through quit_excel.
    ''' </summary>
    Sub Employee_List_to_excel()
        Dim xlapp As Object = Nothing
        Dim xlsheet As Object
        Dim xlbook As Microsoft.Office.Interop.Excel.Workbook
        Dim desktop As String
        Dim filename As String
        Try
            xlapp = CreateObject("Excel.Application")
            If xlapp Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            xlsheet = xlapp
            ds = New DataSet
            ds.Clear()
            xlbook = xlapp.Workbooks.Open(Application.StartupPath + "\Employee_Master_Format.xls")
            xlbook.Activate()
            xlsheet.Worksheets(1).Select()

            desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            filename = desktop & "\Employee_Master_Format_ " + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".xls"
            xlsheet.ActiveCell.Worksheet.SaveAs(filename)

            xlapp.Visible = True
            xlbook.Activate()
            xlsheet = Nothing
        Catch ex As Exception
            quit_excel(xlapp)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Copies x2.xls from the startup folder to the desktop under a timestamped name; errors are
    ''' caught without a message.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            File.Copy(System.Windows.Forms.Application.StartupPath + "/x2.xls", Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) + "/Employee_Master_Format_" + Format(Now(), "dd-MM-yyyy_HH-mm-ss") + ".xls")
            MsgBox("Excel Has Been Saved To Your Desktop", MsgBoxStyle.Information)
        Catch ex As Exception

        End Try
    End Sub

End Class
