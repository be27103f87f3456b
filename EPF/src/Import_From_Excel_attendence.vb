' Imports a month's attendance sheet from Excel and turns it into that month's salary records, and
' can also export an employee list as a blank attendance sheet. The month chosen in cmb_month
' drives everything, and its SelectedIndex is used directly as the month number. Button1 picks the
' file into opd and Button2 runs import_from_excel. That routine first reverses and clears the
' month's earlier salary and loan rows, then builds one salary per sheet row. Earnings and
' deductions for each row are gathered in an in-memory table and written to sal_gen, sal_gen_dtg,
' sal_gen_loan and day_wise. The helpers share the form's cmd and reader fields, so each one
' closes its reader before returning.
Imports MySql.Data.MySqlClient
Public Class Import_From_Excel_attendence
    ''' <summary>
    ''' cmd, ds, adp and reader are shared by every method here. get_da and tds_status replace cmd
    ''' and reader, so import_from_excel calls them only after closing its own reader.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim a As Integer
    ''' <summary>
    ''' Last sheet row that holds data. The scan in import_from_excel sets it, and both later loops
    ''' run from row 2 up to this row.
    ''' </summary>
    Dim row As Integer
    ''' <summary>
    ''' Keeps the file picked through Button1 so that Button2 can import it later.
    ''' </summary>
    Dim opd As New OpenFileDialog
    ''' <summary>
    ''' Inside import_from_excel, local variables with the same names (and tds_edu_cess declared as
    ''' Boolean) hide these fields, so the TDS arithmetic never touches them.
    ''' </summary>
    Dim tds_tot_mon, tds_amount_on, tds_tax, tds_sur, tds_tax_pay As Double
    Dim tds_less As Double = 0
    Dim tds_edu_cess As Double = 0
    ''' <summary>
    ''' If connection() fails the form closes at once. Otherwise the current month is preselected,
    ''' which works because the combo's index equals the month number.
    ''' </summary>
    Private Sub Import_From_Excel_attendence_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not connection() Then
            Me.Close()
        Else
            cmb_month.SelectedIndex = Today.Date.Month
        End If
    End Sub
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    ''' <summary>
    ''' Runs in three phases: scan the sheet and check column 1 for duplicates; reverse and delete
    ''' the month's earlier salary and loan rows; then compute and store one salary per sheet row.
    ''' An early Exit Sub still passes through the Finally block, so the workbook is closed and
    ''' Excel quits.
    ''' </summary>
    Sub import_from_excel()
        Dim excel As Object = Nothing
        Try
            ' CreateObject throws when Excel is not registered. The empty Catch leaves excel as
            ' Nothing, which produces the message below.
            excel = CreateObject("Excel.Application")
        Catch ex As Exception
        End Try
        If excel Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
        Else
            Dim objExcel As Object = excel
            Dim objWB As Microsoft.Office.Interop.Excel.Workbook

            ds = New DataSet
            ds.Clear()
            ' Opens the workbook chosen in opd. The first worksheet is assumed to hold the
            ' attendance grid.
            objWB = excel.Workbooks.Open(opd.FileName)
            Dim pr As ProgressWaitForm = Nothing
            Dim trans As MySqlTransaction = Nothing
            Try
            objWB.Activate()
            objExcel.Worksheets(1).Select()
            ' Row 1 is the header and data starts at row 2. If row 2 is already blank, row stays 0
            ' and the import stops before anything is deleted.
            Dim r As Integer = 2
            Dim c As Integer
            row = 0
            Try
                ' The empty If gives this loop no normal exit. It ends only when reading column 3
                ' throws, as happens when a blank cell's Value is Nothing. row is then the last
                ' row that could be read.
                While True
                    If objExcel.Cells(r, 3).Value.ToString = String.Empty Then
                    End If
                    row = r
                    r += 1
                End While
            Catch ex As Exception
            End Try
            ' Leaving here happens before any table is changed, and the Finally block still closes
            ' the workbook.
            If row < 2 Then Exit Sub
            ' emp_tmp is rebuilt on every import and used only to spot repeated codes in column 1.
            ' This work runs before the transaction begins, so choosing No on a duplicate leaves
            ' the salary tables untouched.
            cmd = New MySqlCommand("delete from emp_tmp", conn)
            cmd.ExecuteNonQuery()
            ' A repeated code is reported once for each repeat. Yes keeps going without inserting
            ' it again, and both repeated rows are later processed as salaries.
            For r = 2 To row
                cmd = New MySqlCommand("Select epf from emp_tmp where epf=@epf", conn)
                cmd.Parameters.AddWithValue("epf", Trim(objExcel.Cells(r, 1).Value.ToString))
                reader = cmd.ExecuteReader
                If reader.Read Then
                    Dim l As MsgBoxResult = MsgBox("Duplicate PF No. " & Trim(objExcel.Cells(r, 1).Value.ToString) & vbNewLine & "Do You Want To Continue", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
                    If l = vbNo Then
                        reader.Close()
                        Exit Sub
                    End If
                    reader.Close()
                Else
                    reader.Close()
                    cmd = New MySqlCommand("insert into emp_tmp (epf) values(@epf)", conn)
                    cmd.Parameters.AddWithValue("epf", Trim(objExcel.Cells(r, 1).Value.ToString))
                    cmd.ExecuteNonQuery()
                End If
                reader.Close()
            Next
            ' Everything from here up to Commit forms the month's salary rewrite. Any exception
            ' rolls it back in the outer Catch.
            trans = conn.BeginTransaction()
            cmd = New MySqlCommand("delete from sal_gen where mon=@mon ", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("delete from sal_gen_dtg where mon=@mon ", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()
            ds = New DataSet
            ds.Clear()
            ' Loads the loan deductions saved by an earlier import of this month so they can be
            ' given back to loan_assign before recomputing.
            cmd = New MySqlCommand("select ins, loan_add, emp_id, lid from sal_gen_loan where mon=@mon order by emp_id", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds, "loan")
            ' Undoes the balance change made when these rows were saved (bal lowered by ins,
            ' loan_add is 0). Example: balance 5000 with instalment 1000 became 4000, and here
            ' returns to 5000.
            For r = 0 To ds.Tables("loan").Rows.Count - 1
                cmd = New MySqlCommand("update loan_assign set amt=amt-@loan_add, bal=(bal-@loan_add)+@ins where lid=@lid and emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", ds.Tables("loan").Rows(r).Item("emp_id"))
                cmd.Parameters.AddWithValue("lid", ds.Tables("loan").Rows(r).Item("lid"))
                cmd.Parameters.AddWithValue("ins", Val(ds.Tables("loan").Rows(r).Item("ins")))
                cmd.Parameters.AddWithValue("loan_add", Val(ds.Tables("loan").Rows(r).Item("loan_add")))
                cmd.ExecuteNonQuery()
            Next
            cmd = New MySqlCommand("delete from sal_gen_loan where mon=@mon", conn)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()
            ' The progress form is kept in pr so the Finally block can close it if an error
            ' interrupts the loop.
            pr = ProgressWaitForm.ShowProgress(Me)
            Dim i, i_inc As Double
            i = 5
            ' Starts at 5 and adds 95/row for each sheet row. With row = 11, rows 2 to 11 give ten
            ' steps of about 8.64, ending near 91%. The cap at 100 keeps the bar in range.
            i_inc = (95 / Val(row))
            For r = 2 To row
                Dim netpay As Double
                i = i + i_inc
                If i > 100 Then i = 100
                pr.UpdateProgress(Math.Round(i), "Process is " & Math.Round(i) & "% complete...")

                Dim basic, eCR, ter, ot As Double
                Dim adv_bonus, vpf, tds As Double
                Dim other_all_tbl As New DataTable
                other_all_tbl.Columns.Add("aid", GetType(Integer))
                other_all_tbl.Columns.Add("name", GetType(String))
                other_all_tbl.Columns.Add("amt", GetType(Integer))
                other_all_tbl.Columns.Add("type", GetType(String))
                Dim no_days As Integer
                Dim esi_st As String = ""
                Dim epf_st As String = ""
                Dim emp_id As String = ""
                Dim epf_no As String = ""
                Dim epf_sub As String = ""
                Dim esi_sal As String = ""
                Dim pan_no As String = ""
                Dim sal As String = ""
                Dim dob As Double

                ' age is whole years from dob to 1 April of the year derived from the month. A dob
                ' of 01/01/1900 gives 0. The result lands in the variable dob.
                cmd = New MySqlCommand("Select da_status, basic_pay, esi_status, epf_status, emp_id , epf, epf_basic, esi_gross, pan, convert( if(date_format(dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(dob)), '%Y')),decimal) as age from employee_detail where  emp_code=@emp_code  ", conn)
                cmd.Parameters.AddWithValue("emp_code", Trim(objExcel.Cells(r, 1).Value.ToString))
                cmd.Parameters.AddWithValue("now", Convert.ToDateTime("01/04/" & get_year_using_month(cmb_month.SelectedIndex)).Date)
                reader = cmd.ExecuteReader
                ' When no employee matches column 1, the sheet row is skipped and nothing is
                ' written for it.
                If reader.Read Then
                    basic = Val((reader("basic_pay")).ToString)
                    esi_st = Trim((reader("esi_status")).ToString)
                    epf_st = Trim((reader("epf_status")).ToString)
                    emp_id = Trim((reader("emp_id")).ToString)
                    epf_no = Trim((reader("epf")).ToString)
                    epf_sub = Trim((reader("epf_basic")).ToString)
                    esi_sal = Trim((reader("esi_gross")).ToString)
                    pan_no = Trim((reader("pan")).ToString)
                    dob = Val((reader("age")).ToString)
                    sal = (reader("da_status")).ToString
                    reader.Close()
                Else
                    reader.Close()
                    Continue For
                End If
                reader.Close()
                Dim day_A As Integer
                Dim day_p, day_CL, day_ELC, day_LWI, day_SL, day_OFF, day_FL As Double
                Dim days_OT, R_ot As Double
                day_p = 0.0
                day_OFF = 0.0
                day_ELC = 0.0
                day_LWI = 0.0
                day_CL = 0.0
                day_SL = 0.0
                day_FL = 0.0
                day_A = 0
                eCR = 0.0
                ot = 0.0
                days_OT = 0.0
                ter = 0.0
                adv_bonus = 0.0
                netpay = 0.0
                R_ot = 0.0
                vpf = 0.0
                tds = 0.0

                ' Day codes are read from column 4 onward, one column per day, so column c+3 is
                ' day c. cal_days returns 0 for a month name it does not know, and then no day is
                ' read.
                no_days = cal_days(cmb_month.Text)
                Dim tot_pr As Integer
                ' A missing or unreadable cell counts as blank. Codes other than the eight listed
                ' are counted nowhere but are still stored in day_wise.
                For c = 1 To no_days
                    Dim add_day As String = ""
                    Try
                        add_day = objExcel.Cells(r, c + 3).Value.ToString

                    Catch ex As Exception
                        add_day = ""
                    End Try

                    If Trim(UCase(add_day)) = "P" Then
                        day_p = day_p + 1
                    ElseIf Trim(UCase(add_day)) = "A" Then
                        day_A = day_A + 1
                    ElseIf Trim(UCase(add_day)) = "CL" Then
                        day_CL = day_CL + 1
                    ElseIf Trim(UCase(add_day)) = "EL" Then
                        day_ELC = day_ELC + 1
                    ElseIf Trim(UCase(add_day)) = "OFF" Then
                        day_OFF = day_OFF + 1
                    ElseIf Trim(UCase(add_day)) = "LWI" Then
                        day_LWI = day_LWI + 1
                    ElseIf Trim(UCase(add_day)) = "FL" Then
                        day_FL = day_FL + 1
                    ElseIf Trim(UCase(add_day)) = "SL" Then
                        day_SL = day_SL + 1
                    End If
                    ' Absent days are subtracted from the total. Example: 20 P, 2 A, 4 OFF and 4
                    ' CL give 20 - 2 + 4 + 4 = 26.
                    tot_pr = day_p - day_A + day_CL + day_ELC + day_OFF + day_LWI + day_SL + day_FL
                Next
                ' Removing the employee's row for this month first keeps one day_wise row per
                ' employee and month when the same month is imported again.
                cmd = New MySqlCommand("delete from day_wise  where month=@month  and emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("@month", cmb_month.SelectedIndex)
                cmd.ExecuteNonQuery()

                cmd = New MySqlCommand("insert into day_wise(emp_id, month, d1, d2, d3, d4, d5, d6, d7, d8, d9, d10, d11, d12, d13, d14, d15, d16, d17, d18, d19, d20, d21, d22, d23, d24, d25, d26, d27, d28, d29, d30, d31, status, tot_p, tot_cl, tot_l, tot_s, tot_el, tot_t, tot_lwi, tot_sl, tot_fl) values(@emp_id, @month, @d1, @d2, @d3, @d4, @d5, @d6, @d7, @d8, @d9, @d10, @d11, @d12, @d13, @d14, @d15, @d16, @d17, @d18, @d19, @d20, @d21, @d22, @d23, @d24, @d25, @d26, @d27, @d28, @d29, @d30, @d31, @status, @tot_p, @tot_cl, @tot_l, @tot_s, @tot_el, @tot_t, @tot_lwi, @tot_sl, @tot_fl)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("@month", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("@status", "Confirm")
                ' Always fills d1 to d31. Days beyond the month's length are stored as empty
                ' strings, and the other codes are stored upper-cased.
                For c = 1 To 31
                    Dim add_day As String = ""
                    If c <= no_days Then
                        Try
                            add_day = objExcel.Cells(r, c + 3).Value.ToString
                        Catch ex As Exception
                            add_day = ""
                        End Try
                    End If
                    cmd.Parameters.AddWithValue("@d" & c, UCase(add_day))
                Next
                cmd.Parameters.AddWithValue("@tot_p", Val(day_p))
                cmd.Parameters.AddWithValue("@tot_l", Val(day_A))
                cmd.Parameters.AddWithValue("@tot_cl", Val(day_CL))
                cmd.Parameters.AddWithValue("@tot_el", Val(day_ELC))
                cmd.Parameters.AddWithValue("@tot_s", Val(day_OFF))
                cmd.Parameters.AddWithValue("@tot_lwi", Val(day_LWI))
                cmd.Parameters.AddWithValue("@tot_sl", Val(day_SL))
                cmd.Parameters.AddWithValue("@tot_fl", Val(day_FL))
                cmd.Parameters.AddWithValue("@tot_t", Val(tot_pr))
                cmd.ExecuteNonQuery()

                ' Columns 35 to 41 come right after the 31 day columns (4 to 34). They hold
                ' arrear, overtime hours, overtime days, overtime rate, advance bonus, VPF and a
                ' fixed TDS amount. Any cell that cannot be read counts as 0.
                Try
                    eCR = Val(objExcel.Cells(r, 35).Value.ToString)
                Catch ex As Exception
                    eCR = 0
                End Try
                Try
                    ot = Val(objExcel.Cells(r, 36).Value.ToString)
                Catch ex As Exception
                    ot = 0
                End Try
                Try
                    days_OT = Val(objExcel.Cells(r, 37).Value.ToString)
                Catch ex As Exception
                    days_OT = 0
                End Try
                Try
                    ter = Val(objExcel.Cells(r, 38).Value.ToString)
                Catch ex As Exception
                    ter = 0
                End Try
                Try
                    adv_bonus = Val(objExcel.Cells(r, 39).Value.ToString)
                Catch ex As Exception
                    adv_bonus = 0
                End Try
                Try
                    vpf = Val(objExcel.Cells(r, 40).Value.ToString)
                Catch ex As Exception
                    vpf = 0.0
                End Try
                Try
                    tds = Val(objExcel.Cells(r, 41).Value.ToString)
                Catch ex As Exception
                    tds = 0
                End Try
                ' Paid days are present, off, EL, CL, SL and FL days, less LWI days weighted by
                ' sys_lwi_rate. Absent days earn nothing.
                netpay = (day_p + day_OFF + day_ELC + day_CL + day_SL + day_FL) - (day_LWI * sys_lwi_rate)
                no_days = Val(cal_days(cmb_month.Text))
                ' Basic is prorated by paid days. Example: basic 31000 in a 31-day month gives
                ' 1000 a day, and 28 paid days give cal_bas 28000.
                Dim one_day_amt As Double = Val(basic) / no_days
                Dim cal_bas As Double = Math.Round((one_day_amt * netpay))
                other_all_tbl.Rows.Add(19, "Basic", cal_bas, "Allowance")
                Dim daAsOnDate As String
                daAsOnDate = Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date
                Dim oneDArrear As Double = 0.0
                ' When arrears are enabled, only the part of the arrear within epf_rateSep's limit
                ' counts toward PF, unless epf_sub is Yes. When arrears are disabled none of it
                ' counts.
                If sys_arrear = "Yes" Then
                    If epf_sub = "Yes" Then
                        oneDArrear = eCR
                    Else
                        If eCR > epf_rateSep(daAsOnDate) Then
                            oneDArrear = epf_rateSep(daAsOnDate)
                        Else
                            oneDArrear = eCR
                        End If
                    End If
                Else
                    oneDArrear = 0
                End If

                ' The arrear is always added as an allowance, so it enters gross pay even when
                ' sys_arrear is not Yes.
                other_all_tbl.Rows.Add(20, "Arrear", eCR, "Allowance")
                Dim epf_amt As Double
                Dim R_epf As Double
                ' PF is 12% of the PF wage. With epf_sub Yes the wage is the full prorated basic
                ' plus any arrear. Otherwise the basic is capped at epf_rateSep before adding the
                ' arrear share. Example: cal_bas 10000 below the cap and no arrear gives PF 1200.
                If epf_st = "Yes" Then
                    If epf_sub = "Yes" Then
                        epf_amt = cal_bas + IIf(sys_arrear = "Yes", eCR, 0)
                        R_epf = Math.Round(epf_amt * 12 / 100)
                    Else
                        If cal_bas >= epf_rateSep(daAsOnDate) Then
                            epf_amt = epf_rateSep(daAsOnDate) + oneDArrear
                        Else
                            epf_amt = cal_bas + oneDArrear
                        End If
                        R_epf = Math.Round(epf_amt * 12 / 100)
                    End If
                Else
                    epf_amt = 0.0
                    R_epf = 0.0
                End If
                other_all_tbl.Rows.Add(21, "PF", R_epf, "Deduction")
                other_all_tbl.Rows.Add(22, "VPF", vpf, "Deduction")

                ' Hourly pay is a day's pay over 8 hours. Example: a day's pay of 1000, 4 hours
                ' and 1 day of overtime, at rate 2, give (500 + 1000) * 2 = 3000.
                Dim R_ot1 As Double = Math.Round(Val(ot) * (Val(one_day_amt) / 8), 4)
                Dim R_ot2 As Double = Math.Round(Val(days_OT) * Val(one_day_amt), 2)
                R_ot = Math.Round((R_ot2 + R_ot1) * Val(ter))

                'da status check point===========================
                Dim R_da_amt As Double = 0.0
                ' get_da returns 0 unless the employee's da_status is Yes.
                If sys_da_cal = "Yes" Then
                    R_da_amt = get_da(sal)
                End If

                ' The fixed allowances and deductions set up for this employee. Days Wise items
                ' are prorated like basic, and other items are paid in full.
                cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type, a.cal from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
                cmd.Parameters.AddWithValue("@emp_id", emp_id)
                reader = cmd.ExecuteReader
                Dim R_amt As Double
                While reader.Read
                    R_amt = 0.0
                    If sys_da_cal = "Yes" Then
                        If (reader("name")).ToString = "DA" Then
                            ' DA is prorated by paid days over the month's days, as Days Wise
                            ' allowances are. The GoTo skips the generic handling so DA is not
                            ' added twice.
                            Dim oneDAllow As Double = Val(R_da_amt) / no_days
                            R_amt = Math.Round(oneDAllow * netpay)
                            other_all_tbl.Rows.Add(Val((reader("id")).ToString), (reader("name")).ToString, R_amt, (reader("type")).ToString)
                            GoTo next_line
                        End If
                    End If
                    ' Example: a Days Wise item of 3100 in a 31-day month with 28 paid days gives
                    ' 100 * 28 = 2800.
                    If (reader("cal")).ToString = "Days Wise" Then
                        Dim oneDAllow As Double = Val((reader("amt")).ToString) / Val(cal_days(cmb_month.Text))
                        R_amt = Math.Round(oneDAllow * netpay)
                        other_all_tbl.Rows.Add(Val((reader("id")).ToString), (reader("name")).ToString, R_amt, (reader("type")).ToString)
                    Else
                        R_amt = Val((reader("amt")).ToString)
                        other_all_tbl.Rows.Add(Val((reader("id")).ToString), (reader("name")).ToString, Val((reader("amt")).ToString), (reader("type")).ToString)
                    End If
next_line:

                End While
                reader.Close()
                ' Each loan deducts its instalment, or only the remaining balance when that is
                ' smaller, or nothing once the balance is 0. Example: balance 300 and instalment
                ' 1000 deduct 300.
                cmd = New MySqlCommand("SELECT a.lid, l.name, a.ins, a.bal FROM loan_assign a left join loan_master l on l.id=a.lid where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("@emp_id", emp_id)
                reader = cmd.ExecuteReader
                While reader.Read
                    If Val((reader("bal")).ToString) = 0 Then
                        other_all_tbl.Rows.Add(Val((reader("lid")).ToString), (reader("name")).ToString, 0, "Loan")
                    ElseIf Val((reader("bal")).ToString) < Val((reader("ins")).ToString) Then
                        other_all_tbl.Rows.Add(Val((reader("lid")).ToString), (reader("name")).ToString, Val((reader("bal")).ToString), "Loan")

                    Else
                        other_all_tbl.Rows.Add(Val((reader("lid")).ToString), (reader("name")).ToString, Val((reader("ins")).ToString), "Loan")
                    End If
                End While

                reader.Close()
                ' Gross before overtime: basic, arrear and every Allowance-type item. It is the
                ' base for the ESI checks and the ESI amount.
                Dim all_amt As Double = Val(other_all_tbl.Compute("sum(amt)", "[type]='Allowance'").ToString)
                Dim esi_ttl_ded As Double
                Dim esi_srl_del As Double
                Dim three_thousnd_ded As Double = 0.0
                ' With sys_esi_3000 on, the lower limit is 100 per day of the month, for example
                ' 3100 in a 31-day month. With it off the limit is 0.
                If sys_esi_3000 = "Yes" Then
                    three_thousnd_ded = 100 * no_days
                Else
                    three_thousnd_ded = 0.0
                End If
                Dim final_Gross_sal As Double = 0.0
                ' The ESI limit test uses the larger of full basic and the allowance total, so low
                ' paid days alone do not push an employee below the limit.
                If all_amt > basic Then

                    final_Gross_sal = all_amt
                Else
                    final_Gross_sal = Val(basic)
                End If
                ' ESI is 1.75% rounded up to a whole amount. Example: 12345 gives 216.0375,
                ' rounded to 216.04, then ceiled to 217. Above 15000, ESI is charged only when
                ' esi_gross is Yes. Below the lower limit the base is recorded but nothing is
                ' deducted.
                If esi_st = "Yes" Then
                    If final_Gross_sal > three_thousnd_ded Then
                        If all_amt > 15000 Then
                            If esi_sal = "Yes" Then
                                esi_srl_del = all_amt
                                esi_ttl_ded = Math.Ceiling(Math.Round((esi_srl_del * 1.75) / 100, 2))
                            Else
                                esi_ttl_ded = 0.0
                                esi_srl_del = 0.0
                            End If
                        Else
                            esi_srl_del = all_amt
                            esi_ttl_ded = Math.Ceiling(Math.Round((esi_srl_del * 1.75) / 100, 2))
                        End If
                    Else
                        esi_srl_del = all_amt
                        esi_ttl_ded = 0.0
                    End If
                Else
                    esi_srl_del = 0.0
                    esi_ttl_ded = 0.0


                End If
                other_all_tbl.Rows.Add(23, "ESI", esi_ttl_ded, "Deduction")
                ' Overtime is added after ESI, so it is part of gross pay and of the TDS base but
                ' not of ESI.
                all_amt = all_amt + R_ot
                Dim tds_mon_amt, tds_amount_on, tds_tax, tds_sur, tds_tax_pay As Double
                Dim tds_edu_cess As Boolean
                If sys_tds = "Yes" Then
                    ' tds_status returns "earlier gross,earlier TDS". Earlier gross is reported as
                    ' 0 once any TDS has been deducted in another month.
                    Dim t() As String = tds_status(emp_id).Split(",")
                    Dim tot_mon As Double
                    Dim appr As Double
                    tot_mon = t(0)
                    appr = t(1)


                    ' Without a PAN the rate is a flat 20% on this month's gross plus the earlier
                    ' gross.
                    If Trim(pan_no) = "" Then
                        tds_mon_amt = Val(all_amt) + tot_mon
                        tds_amount_on = 20
                        tds_edu_cess = False
                    Else
                        ' With a PAN and no earlier TDS, the slab base includes the earlier
                        ' months' gross. Once TDS has been taken, only this month's gross is used.
                        Dim appr_taxation As Double
                        appr_taxation = Val(all_amt) + tot_mon
                        If appr = 0 Then
                            appr_taxation = Val(all_amt) + tot_mon
                        Else
                            appr_taxation = Val(all_amt)
                        End If
                        ' Slabs: above 200000 up to 500000 is 10%, up to 1000000 is 20%, and above
                        ' that is 30%. At 200000 or below the tax is 0 unless TDS was taken
                        ' before, in which case it is 10%. Example: 30000 plus earlier 250000
                        ' gives 280000, so the tax is 28000.
                        If appr_taxation > 200000 And appr_taxation <= 500000 Then
                            tds_mon_amt = appr_taxation
                            tds_amount_on = 10
                            tds_edu_cess = False
                        ElseIf appr_taxation > 500000 And appr_taxation <= 1000000 Then
                            tds_mon_amt = appr_taxation
                            tds_amount_on = 20
                            tds_edu_cess = False
                        ElseIf appr_taxation > 1000000 Then
                            tds_mon_amt = appr_taxation
                            tds_amount_on = 30
                            tds_edu_cess = False
                        Else
                            If appr = 0 Then
                                tds_mon_amt = 0
                                tds_amount_on = 0
                                tds_edu_cess = False
                            Else
                                tds_mon_amt = appr_taxation
                                tds_amount_on = 10
                                tds_edu_cess = False
                            End If
                        End If
                    End If


                    ' Every branch above sets tds_edu_cess to False, so tds_sur stays 0 and the
                    ' tax payable is the rounded tds_tax.
                    tds_tax = tds_mon_amt * tds_amount_on / 100
                    tds_sur = 0
                    If tds_edu_cess = True Then
                        tds_sur = tds_tax * 10 / 100
                    End If
                    tds_tax_pay = Math.Round(tds_tax + tds_sur)

                Else
                    tds_tax_pay = tds
                End If
                other_all_tbl.Rows.Add(24, "TDS", tds_tax_pay, "Deduction")
                ' Deductions are PF, VPF, ESI, TDS, any fixed items of type Deduction, and the
                ' loan instalments.
                Dim all_ded As Double = Val(other_all_tbl.Compute("sum(amt)", "[type]='Deduction'").ToString)
                all_ded += Val(other_all_tbl.Compute("sum(amt)", "[type]='Loan'").ToString)
                Dim net_amt As Double
                ' Net pay is gross (overtime included) minus all deductions.
                net_amt = all_amt - all_ded
                ' A single summary row per employee and month. The month's old rows were deleted
                ' before the loop.
                cmd = New MySqlCommand("insert into sal_gen(emp_id, mon, basic, w_days, w_off, el, cl, lwi, sl, fl, p_days, ot_hour, ot_days, ot_rate, ot_amt, gross_sal, tot_ded, net_pay, epf_sal, date1, pan, mon_days, year1, cal_basic, ot, ett, tss, arrear, ett_sal, tss_sal, esi, remarks, esi_sal, adv_bonus, tds,esi_arrear,one_day_sal) values(@emp_id, @mon, @basic, @w_days, @w_off, @el, @cl, @lwi, @sl, @fl, @p_days, @ot_hour, @ot_days, @ot_rate, @ot_amt, @gross_sal, @tot_ded, @net_pay, @epf_sal, @date1, @pan, @mon_days, @year1, @cal_basic, @ot, @ett, @tss, @arrear, @ett_sal, @tss_sal, @esi, @remarks, @esi_sal, @adv_bonus, @tds,@esi_arrear,@one_day_sal)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("basic", Val(basic))
                cmd.Parameters.AddWithValue("w_days", Val(day_p))
                cmd.Parameters.AddWithValue("w_off", Val(day_OFF))
                cmd.Parameters.AddWithValue("el", Val(day_ELC))
                cmd.Parameters.AddWithValue("cl", Val(day_CL))
                cmd.Parameters.AddWithValue("lwi", Val(day_LWI))
                cmd.Parameters.AddWithValue("sl", Val(day_SL))
                cmd.Parameters.AddWithValue("fl", Val(day_FL))
                cmd.Parameters.AddWithValue("p_days", Val(netpay))
                cmd.Parameters.AddWithValue("ot_hour", Val(ot))
                cmd.Parameters.AddWithValue("ot_days", Val(days_OT))
                cmd.Parameters.AddWithValue("ot_rate", Val(ter))
                cmd.Parameters.AddWithValue("ot_amt", Val(R_ot))
                cmd.Parameters.AddWithValue("gross_sal", Val(all_amt))
                cmd.Parameters.AddWithValue("tot_ded", Val(all_ded))
                cmd.Parameters.AddWithValue("net_pay", Val(net_amt))
                cmd.Parameters.AddWithValue("epf_sal", epf_amt)
                If sys_arrear = "Yes" Then
                    cmd.Parameters.AddWithValue("esi_arrear", "Yes")
                Else
                    cmd.Parameters.AddWithValue("esi_arrear", "No")

                End If


                daAsOnDate = Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date)
                cmd.Parameters.AddWithValue("pan", pan_no)
                cmd.Parameters.AddWithValue("mon_days", no_days)
                cmd.Parameters.AddWithValue("year1", Val(get_year_using_month(cmb_month.SelectedIndex).ToString))
                cmd.Parameters.AddWithValue("cal_basic", cal_bas)
                ' The ot column receives the PF amount R_epf. The overtime amount itself goes to
                ' ot_amt.
                cmd.Parameters.AddWithValue("ot", R_epf)
                cmd.Parameters.AddWithValue("esi", esi_ttl_ded)
                cmd.Parameters.AddWithValue("esi_sal", esi_srl_del)
                cmd.Parameters.AddWithValue("remarks", "")
                ' Both helpers return a "salary,amount" pair split on the comma. The second part
                ' of get_833's result is passed into get_367. The pairs are stored only for EPF
                ' members, and zeros are stored otherwise.
                Dim sys_833_status_value() As String = get_833(Val(dob), cal_bas, IIf(sys_arrear = "Yes", eCR, 0), daAsOnDate).Split(",")
                Dim sys_367_status_value() As String = get_367(Val(dob), cal_bas, IIf(sys_arrear = "Yes", eCR, 0), R_epf, sys_833_status_value(1), daAsOnDate).Split(",")
                If epf_st = "Yes" Then
                    cmd.Parameters.AddWithValue("ett_sal", sys_833_status_value(0))
                    cmd.Parameters.AddWithValue("ett", sys_833_status_value(1))
                    cmd.Parameters.AddWithValue("tss_sal", sys_367_status_value(0))
                    cmd.Parameters.AddWithValue("tss", sys_367_status_value(1))
                Else
                    cmd.Parameters.AddWithValue("ett_sal", 0)
                    cmd.Parameters.AddWithValue("ett", 0)
                    cmd.Parameters.AddWithValue("tss_sal", 0)
                    cmd.Parameters.AddWithValue("tss", 0)
                End If
                cmd.Parameters.AddWithValue("arrear", eCR)
                cmd.Parameters.AddWithValue("adv_bonus", Val(adv_bonus))
                cmd.Parameters.AddWithValue("tds", tds_tax_pay)
                cmd.Parameters.AddWithValue("one_day_sal", one_day_amt)
                cmd.ExecuteNonQuery()

                'to save salary master
                Dim p1 As Integer
                ' Stores every non-loan item with its id. The ids include the fixed 19 to 24 for
                ' Basic, Arrear, PF, VPF, ESI and TDS, and tds_status reads back id 24.
                For p1 = 0 To other_all_tbl.Rows.Count - 1
                    If other_all_tbl.Rows(p1).Item("type").ToString = "Loan" Then
                        GoTo nx
                    End If
                    cmd = New MySqlCommand("insert into sal_gen_dtg (emp_id, mon, a_id, amt, status, year1) values(@emp_id, @mon, @a_id, @amt, @status, @year1)", conn)
                    cmd.Parameters.AddWithValue("emp_id", emp_id)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.Parameters.AddWithValue("a_id", Val(other_all_tbl.Rows(p1).Item("aid").ToString))
                    cmd.Parameters.AddWithValue("amt", Val(other_all_tbl.Rows(p1).Item("amt").ToString))
                    cmd.Parameters.AddWithValue("status", other_all_tbl.Rows(p1).Item("type").ToString)
                    cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                    cmd.ExecuteNonQuery()
nx:
                Next


                ' Loan rows go to sal_gen_loan so that a later re-import of this month can reverse
                ' them.
                For p1 = 0 To other_all_tbl.Rows.Count - 1
                    If other_all_tbl.Rows(p1).Item("type").ToString <> "Loan" Then
                        GoTo nx1
                    End If
                    cmd = New MySqlCommand("insert into sal_gen_loan (emp_id, mon, lid, ins, loan_add, year1) values(@emp_id, @mon, @lid, @ins, @loan_add, @year1)", conn)
                    cmd.Parameters.AddWithValue("emp_id", emp_id)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.Parameters.AddWithValue("lid", Val(other_all_tbl.Rows(p1).Item("aid").ToString))
                    cmd.Parameters.AddWithValue("ins", Val(other_all_tbl.Rows(p1).Item("amt").ToString))
                    cmd.Parameters.AddWithValue("loan_add", 0)
                    cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                    cmd.ExecuteNonQuery()

                    ' Lowers the balance by the amount deducted, and also overwrites the stored
                    ' instalment with it when that amount is nonzero. The reversal at the start of
                    ' a re-import adds back the saved amount but leaves the instalment as set
                    ' here.
                    cmd = New MySqlCommand("update loan_assign set amt=amt+@loan_add, ins=if(@ins<>0,@ins,ins), bal=(bal+@loan_add)-@ins where lid=@lid and emp_id=@emp_id", conn)
                    cmd.Parameters.AddWithValue("emp_id", emp_id)
                    cmd.Parameters.AddWithValue("lid", Val(other_all_tbl.Rows(p1).Item("aid").ToString))
                    cmd.Parameters.AddWithValue("ins", Val(other_all_tbl.Rows(p1).Item("amt").ToString))
                    cmd.Parameters.AddWithValue("loan_add", 0)
                    cmd.ExecuteNonQuery()
nx1:
                Next
            Next
            ' Excel is closed only in the Finally block, after the commit.
            trans.Commit()
            trans = Nothing
            pr.Close()
            pr = Nothing
            MsgBox("Salary Imported Successfully", MsgBoxStyle.Information)
            objExcel = Nothing
            Catch
                ' The error is rethrown after the rollback, so it reaches the button handler's
                ' caller. The emp_tmp changes made before the transaction stay in place.
                If trans IsNot Nothing Then trans.Rollback()
                Throw
            Finally
                ' Runs on success, on error and on an early Exit Sub. The workbook is closed
                ' without saving, so the sheet is never changed.
                If pr IsNot Nothing Then pr.Close()
                objWB.Close(False)
                excel.Quit()
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Sums every da_cal amount dated on or before the first of the selected month, giving the DA
    ''' in force for that month. Employees whose da_status is not Yes get 0.
    ''' </summary>
    Function get_da(ByVal da_status As String) As Double
        If da_status = "Yes" Then

            Dim da_amt As Double = 0.0
            cmd = New MySqlCommand("select sum(amt) from da_cal where date1<=@date1 ", conn)
            cmd.Parameters.AddWithValue("@date1", New Date(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex, 1))
            reader = cmd.ExecuteReader
            If reader.Read Then
                da_amt = Val((reader(0)).ToString)
            Else
                da_amt = 0
            End If
            reader.Close()
            Return da_amt
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Looks at this employee's other months that have a PAN. TDS is read from sal_gen_dtg rows
    ''' with a_id 24, the id the import uses for TDS. A month with no TDS row still adds its gross,
    ''' because of the left join.
    ''' </summary>
    Function tds_status(ByVal emp_id As String) As String
        cmd = New MySqlCommand("SELECT sum(s.gross_sal), sum(a.amt) FROM sal_gen s left join sal_gen_dtg a on s.emp_id=a.emp_id and s.mon=a.mon and a.a_id=24 where s.emp_id=@emp_id and s.pan<>'' and s.mon<>@mon", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        reader = cmd.ExecuteReader
        Dim gs, tx As Double
        If reader.Read Then
            gs = Val((reader(0)).ToString)
            tx = Val((reader(1)).ToString)
        End If
        reader.Close()


        ' Earlier gross is passed on only while no TDS has been taken. Example: 90000 earlier
        ' gross with no TDS gives "90000,0", and once 5000 was deducted it gives "0,5000".
        If tx = 0 Then
            Return gs & "," & tx
        Else
            Return 0 & "," & tx
        End If
    End Function
    ''' <summary>
    ''' Maps a month name to its day count. February has 29 days when the year from
    ''' get_year_using_month divides by 4. Any other text returns 0.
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
    ''' Counts the Sundays in the month selected in cmb_month, taking the year from
    ''' get_year_using_month. On an error it shows the message and returns 0.
    ''' </summary>
    Function get_Sunday(ByVal year As Integer, ByVal mon As Integer) As Integer
        Try
            Dim Sundays As Integer = 0
            Dim year1 As Integer
            Dim Dt As DateTime
            For day As Integer = 1 To System.DateTime.DaysInMonth(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex)
                Dt = DateTime.ParseExact(day.ToString & "/" & cmb_month.SelectedIndex & "/" & get_year_using_month(cmb_month.SelectedIndex), "d/M/yyyy", Nothing)
                If Dt.DayOfWeek = DayOfWeek.Sunday Then
                    Sundays = Sundays + 1
                End If
            Next
            Return Sundays
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function
    ''' <summary>
    ''' Index 0 of the combo is not a month, because the index is used as the month number
    ''' throughout.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cmb_month.SelectedIndex < 1 Then
            MsgBox("Please select a month.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Nothing happens until a file has been picked with Button1.
        If opd.FileName <> "" Then
            import_from_excel()
        End If
    End Sub


    ''' <summary>
    ''' Only records the chosen path in opd. Cancelling leaves the previous choice.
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
    ''' Fills the entry_attendance.xls template with one row per current employee, starting at row
    ''' 2: code, name and basic pay. It saves the result to the desktop and leaves Excel open.
    ''' Column 3 holds basic pay, so rows filled here pass the blank scan that the import runs on
    ''' column 3.
    ''' </summary>
    Sub Employee_List_to_excel()
        Dim objExcel As Object = Nothing
        Try
            objExcel = CreateObject("Excel.Application")
            If objExcel Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Else
                Dim excel As Object = objExcel
                Dim objWB As Microsoft.Office.Interop.Excel.Workbook
                ds = New DataSet
                ds.Clear()
                ' The template is read from the application folder and saved under a new name, so
                ' the template itself is not overwritten.
                objWB = objExcel.Workbooks.Open(Application.StartupPath + "\entry_attendance.xls")
                objWB.Activate()
                excel.Worksheets(1).Select()


                ds = New DataSet
                ds.Clear()
                ' Includes employees whose leave_date is 01/01/1900, and those leaving on or after
                ' the first of the selected month. Codes are ordered numerically first.
                cmd = New MySqlCommand("Select e.emp_code, e.emp_name,e.epf,e.basic_pay from employee_detail e left join department_master d on e.department=d.id  where  (leave_date=@leave_date or leave_date>=@date1) order by convert(e.emp_code,decimal), e.emp_code ", conn)
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date)
                cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                adp.SelectCommand = cmd
                adp.Fill(ds, "emp")
                Dim r1, c, a As Integer
                Dim pr As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
                Dim i, i_inc As Double
                i = 5
                ' Each employee adds 95/(count-1) to a bar that starts at 5, and the cap at 100
                ' keeps the total in range.
                i_inc = (95 / Val(ds.Tables("emp").Rows.Count - 1))
                r1 = 2
                For a = 0 To ds.Tables("emp").Rows.Count - 1
                    i = i + i_inc
                    If i > 100 Then i = 100
                    pr.UpdateProgress(Math.Round(i), "Process is " & Math.Round(i) & "% complete...")


                    excel.Cells(r1, 1).Value = ds.Tables("emp").Rows(a).Item(0).ToString
                    excel.Cells(r1, 2).Value = ds.Tables("emp").Rows(a).Item(1).ToString
                    excel.Cells(r1, 3).Value = ds.Tables("emp").Rows(a).Item("basic_pay").ToString

                    r1 += 1
                Next
                pr.Close()

                Dim x As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                ' The file name carries the employer name and a 24-hour time stamp.
                Dim fill_name As String = x + "\" + MDIParent1.txt_employer.Text + "_Salary_format_" + Format(Now, "dd-MM-yyyy_HH-mm-ss") + ".xls"
                excel.ActiveCell.Worksheet.SaveAs(fill_name)
                objExcel.Visible = True
                objWB.Activate()
                excel = Nothing
            End If

        Catch ex As Exception
            ' On any error the Excel instance started here is ended before the message is shown.
            quit_excel(objExcel)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the x2.xls format file to the desktop under a time-stamped name. If the copy fails,
    ''' no message is shown.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            IO.File.Copy(Application.StartupPath + "/x2.xls", Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) + "/Employee_Master_Format_" + Format(Now, "dd-MM-yyyy_HH-mm-ss") + ".xls")
            MsgBox("Excel Has Been Saved To Your Desktop", MsgBoxStyle.Information)
        Catch ex As Exception

        End Try
    End Sub

End Class
