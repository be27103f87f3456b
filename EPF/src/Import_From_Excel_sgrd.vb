' Imports monthly salary inputs from an Excel sheet, works out each employee's pay and stores it
' in MySQL, and can also export an employee list laid out as that sheet. Button1 picks the .xls
' file and Button2 checks that a month is chosen before calling import_from_excel.
' import_from_excel finds the last data row, checks for duplicate PF numbers, then inside one
' transaction clears the month's salary data, reverses the month's loan postings and rebuilds
' everything row by row. The per-row work calls get_da, tds_status and cal_days, which all read
' cmb_month and share the form's cmd and reader fields, and cmb_month's SelectedIndex serves as
' the month number throughout.
Imports MySql.Data.MySqlClient
Public Class Import_From_Excel_sgrd
    ''' <summary>
    ''' cmd, ds, adp and reader are shared across the methods. get_da and tds_status replace cmd and
    ''' reader, so a caller must close its own reader before calling them, because a MySQL
    ''' connection serves only one open reader at a time.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim temp_count As Integer

    ''' <summary>
    ''' Holds the last worksheet row with data, found by the scan in import_from_excel. Data starts
    ''' at row 2 under a header row, so a value below 2 means there is nothing to import.
    ''' </summary>
    Dim row As Integer
    Private Sub Import_From_Excel_sgrd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then Me.Close() : Return
        ' SelectedIndex doubles as the month number 1–12, so index 0 is not a month. This line
        ' preselects the current month.
        Me.cmb_month.SelectedIndex = Today.Date.Month

    End Sub

    ''' <summary>
    ''' Applies the shared theme once InitializeComponent has created the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    ''' <summary>
    ''' Button1 fills FileName, and Button2 and import_from_excel read it.
    ''' </summary>
    Dim opd As New OpenFileDialog
    Dim tds_tot_mon As Double
    Dim tds_amount_on As Double
    Dim tds_tax As Double
    Dim tds_sur, tds_tax_pay As Double
    Dim tds_less As Double = 0
    Dim tds_edu_cess As Double = 0
    ''' <summary>
    ''' Reads the sheet chosen in opd for the month in cmb_month and writes one sal_gen row per
    ''' matched employee, plus its detail and loan rows. Any exception after the transaction starts
    ''' rolls it back and is rethrown to the caller. The Finally block runs on every exit, including
    ''' the early Exit Sub paths.
    ''' </summary>
    Public Sub import_from_excel()
        Dim excel_obj As New Object
        ' CreateObject throws when no Excel COM server is registered, and the Catch turns that
        ' into Nothing so the message below is shown instead.
        Try
            excel_obj = CreateObject("Excel.Application")
        Catch ex As Exception
            excel_obj = Nothing
        End Try
        If excel_obj Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This" & _
                            " operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim objExcel = excel_obj
        ds = New DataSet()
        ds.Clear()
        Dim objBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim pform As ProgressWaitForm = Nothing
        Dim trans As MySqlTransaction = Nothing
        Try
        ' These are late-bound calls on excel_obj. Opening the file and selecting the first
        ' worksheet makes Cells refer to that sheet.
        objBook = excel_obj.Workbooks.Open(opd.FileName)
        objBook.Activate()
        objExcel.Worksheets(1).Select()
        Dim r As Integer = 2
        row = 0
        Try
            ' Scans column 3 from row 2. The loop has no exit of its own and ends when reading a
            ' cell throws, as ToString does on an empty cell whose Value is Nothing. row is left
            ' at the last row read, so data in rows 2–11 gives row = 11.
            While True
                If objExcel.Cells(r, 3).Value.ToString = String.Empty Then
                End If
                row = r
                r += 1
            End While
        Catch ex As Exception
        End Try
        ' With no data row the method returns with nothing changed, and Finally still closes the
        ' workbook.
        If row < 2 Then Exit Sub
        ' emp_tmp is emptied and refilled with the column 6 PF numbers to detect repeats within
        ' the sheet. This happens before the transaction begins.
        cmd = New MySqlCommand("delete from emp_tmp", conn)

        cmd.ExecuteNonQuery()

        For r = 2 To row

            cmd = New MySqlCommand("Select epf from emp_tmp where epf=@epf", conn)
            cmd.Parameters.AddWithValue("epf", Trim(objExcel.Cells(r, 6).Value.ToString))
            reader = cmd.ExecuteReader
            ' Finding a PF number here means it appears twice in the sheet. Answering No stops the
            ' import before any salary data is touched. Answering Yes continues, and that row is
            ' still processed later.
            If reader.Read Then
                Dim per As Microsoft.VisualBasic.MsgBoxResult
                per = MsgBox("Duplicate PF No. " & Trim(objExcel.Cells(r, 6).Value.ToString) & vbNewLine & "Do You Want To Continue", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
                If per = Microsoft.VisualBasic.MsgBoxResult.No Then
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
            Else
                reader.Close()
                cmd = New MySqlCommand("insert into emp_tmp (epf) values(@epf)", conn)
                cmd.Parameters.AddWithValue("epf", Trim(objExcel.Cells(r, 6).Value.ToString))
                cmd.ExecuteNonQuery()
            End If
            reader.Close()


        Next
        ' From here on the month's old results are replaced. The Catch at the end rolls this
        ' transaction back if anything fails.
        trans = conn.BeginTransaction()
        cmd = New MySqlCommand("delete from sal_gen where mon=@mon ", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("delete from sal_gen_dtg where mon=@mon ", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()
        ds = New DataSet()
        ds.Clear()
        ' Loan postings from an earlier import of this month are undone before they are deleted:
        ' each installment ins is added back to bal, and loan_add is taken off amt and bal.
        ' Example: bal 3000 after a 2000 installment returns to 5000, so re-importing the month
        ' does not deduct twice.
        cmd = New MySqlCommand("select ins, loan_add, emp_id, lid from sal_gen_loan where mon=@mon order by emp_id", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "loan")

        For r = 0 To ds.Tables("loan").Rows.Count - 1
            cmd = New MySqlCommand("update loan_assign set amt=amt-@loan_add, bal=(bal-@loan_add)+@ins where lid=@lid and emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("emp_id", ds.Tables("loan").Rows(r)("emp_id"))
            cmd.Parameters.AddWithValue("lid", ds.Tables("loan").Rows(r)("lid"))
            cmd.Parameters.AddWithValue("ins", Val(ds.Tables("loan").Rows(r)("ins")))
            cmd.Parameters.AddWithValue("loan_add", Val(ds.Tables("loan").Rows(r)("loan_add")))
            cmd.ExecuteNonQuery()
        Next
        cmd = New MySqlCommand("delete from sal_gen_loan where mon=@mon", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()

        ' Progress starts at 5 and grows by 95/row for each sheet row, and the cap keeps the value
        ' at or below 100.
        pform = ProgressWaitForm.ShowProgress(Me)
        Dim pvalue As Double = 5
        Dim pvalue_add As Double = 95 / Val(row)
        For r = 2 To row
            pvalue += pvalue_add
            If pvalue > 100.0 Then
                pvalue = 100.0
            End If

            pform.UpdateProgress(Math.Round(pvalue), "Process is " & Math.Round(pvalue) & "% complete...")
            ' dt collects every line of this employee's payslip as (aid, name, amt, type). type is
            ' Allowance, Deduction or Loan, and it drives both the totals and the table each line
            ' is stored in.
            Dim dt As New DataTable
            dt.Columns.Add("aid", GetType(Integer))
            dt.Columns.Add("name", GetType(String))
            dt.Columns.Add("amt", GetType(Integer))
            dt.Columns.Add("type", GetType(String))
            Dim esi_status As String = ""
            Dim pf_status As String = ""
            Dim emp_id As String = ""
            Dim epf As String = ""
            Dim epf_basic As String = ""
            Dim esi_gross As String = ""
            Dim pan As String = ""
            Dim age As Double
            Dim da_status As String = ""
            ' Looks up the employee by the code in column 3. age is whole years from dob to 1
            ' April of the year get_year_using_month returns, and 0 when dob is 01/01/1900.
            cmd = New MySqlCommand("Select da_status, basic_pay, esi_status, epf_status, emp_id , epf, epf_basic, esi_gross, pan, convert( if(date_format(dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(dob)), '%Y')),decimal) as age from employee_detail where  emp_code=@emp_code  ", conn)

            cmd.Parameters.AddWithValue("emp_code", Trim(objExcel.Cells(r, 3).Value.ToString))
            cmd.Parameters.AddWithValue("now", Convert.ToDateTime("01/04/" & get_year_using_month(cmb_month.SelectedIndex)).Date)

            reader = cmd.ExecuteReader
            ' If emp_code is not found, the row is skipped and nothing is stored for it.
            If reader.Read Then
                esi_status = Trim(reader("esi_status").ToString)
                pf_status = Trim(reader("epf_status").ToString)
                emp_id = Trim(reader("emp_id").ToString)
                epf = Trim(reader("epf").ToString)
                epf_basic = Trim(reader("epf_basic").ToString)
                esi_gross = Trim(reader("esi_gross").ToString)
                pan = Trim(reader("pan").ToString)
                age = Val(reader("age").ToString)
                da_status = reader("da_status").ToString
                reader.Close()
            End If
            ' Also closes the reader when no employee matched, so the next ExecuteReader on conn
            ' can open.
            reader.Close()
            If emp_id = "" Then Continue For

            Dim w_days As Double

            Try
                ' Working days start as the full month length from cal_days, which returns 0 for
                ' an unknown month name.
                w_days = Me.cal_days(cmb_month.Text)

            Catch ex As Exception
                w_days = 0
            End Try

            Dim w_off As Double
            Try
                w_off = 0

            Catch ex As Exception
                w_off = 0
            End Try

            Dim el As Double

            Try
                el = 0
            Catch ex As Exception
                el = 0
            End Try
            Dim cl As Double

            Try
                cl = 0
            Catch ex As Exception
                cl = 0
            End Try
            ' Each sheet value goes through Val, which yields 0 for text that does not start with
            ' a number, and the Catch covers empty cells whose Value is Nothing. Columns read: 5
            ' basic, 7 lwi, 8 sl, 9 fl, 10 arrear, 11 OT hours, 12 OT days, 13 OT rate, 14
            ' adv_bonus, 15 vpf, 16 TDS.
            Dim basic As Double
            Try
                basic = Val(objExcel.Cells(r, 5).Value.ToString)
            Catch ex As Exception
                basic = 0
            End Try

            Dim lwi As Double

            Try
                lwi = Val(objExcel.Cells(r, 7).Value.ToString)
            Catch ex As Exception
                lwi = 0
            End Try

            Dim sl As Double

            Try
                sl = Val(objExcel.Cells(r, 8).Value.ToString)
            Catch ex As Exception
                sl = 0
            End Try

            Dim fl As Double

            Try
                fl = Val(objExcel.Cells(r, 9).Value.ToString)
            Catch ex As Exception
                fl = 0
            End Try

            Dim arrear_amt As Double

            Try
                arrear_amt = Val(objExcel.Cells(r, 10).Value.ToString)
            Catch ex As Exception
                arrear_amt = 0
            End Try

            Dim ot_hour As Double

            Try
                ot_hour = Val(objExcel.Cells(r, 11).Value.ToString)
            Catch ex As Exception
                ot_hour = 0
            End Try

            Dim ot_days As Double

            Try
                ot_days = Val(objExcel.Cells(r, 12).Value.ToString)
            Catch ex As Exception
                ot_days = 0
            End Try

            Dim ot_rate As Double

            Try
                ot_rate = Val(objExcel.Cells(r, 13).Value.ToString)
            Catch ex As Exception
                ot_rate = 0
            End Try

            Dim adv_bonus As Double

            Try
                adv_bonus = Val(objExcel.Cells(r, 14).Value.ToString)
            Catch ex As Exception
                adv_bonus = 0
            End Try

            Dim vpf As Double

            Try
                vpf = Val(objExcel.Cells(r, 15).Value.ToString)
            Catch ex As Exception
                vpf = 0
            End Try

            Dim tds_excel As Double

            Try
                tds_excel = Val(objExcel.Cells(r, 16).Value.ToString)
            Catch ex As Exception
                tds_excel = 0
            End Try

            ' With w_off, el and cl at 0, paid days come to month days + sl + fl − lwi ×
            ' SYS_LWI_RATE.
            Dim p_days As Double = (w_days + w_off + el + cl + sl + fl) - (lwi * SYS_LWI_RATE)

            Dim m_days = Val(cal_days(cmb_month.Text))
            ' Basic is prorated per day. Example: basic 31000 in a 31-day month gives p_day_amt
            ' 1000, and with p_days 30, bas_ = 30000.
            Dim p_day_amt = Val(basic) / m_days
            Dim bas_ = Math.Round(p_day_amt * p_days)
            ' Fixed aids 19 to 24 mark the Basic, Arrear, PF, VPF, ESI and TDS lines in
            ' sal_gen_dtg.
            dt.Rows.Add(19, "Basic", bas_, "Allowance")
            ' This is the first day of the selected month, passed to epf_rateSep.
            Dim epf_date As String = Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date
            Dim arrear As Double = 0

            ' arrear is the amount counted toward EPF salary when epf_basic is not Yes. It is the
            ' sheet arrear capped at epf_rateSep(epf_date), or 0 when SYS_ARREAR is not Yes. The
            ' Arrear payslip line below always carries the full arrear_amt.
            If SYS_ARREAR = "Yes" Then
                If epf_basic = "Yes" Then
                    arrear = arrear_amt
                Else
                    If arrear_amt > epf_rateSep(epf_date) Then
                        arrear = epf_rateSep(epf_date)
                    Else
                        arrear = arrear_amt
                    End If
                End If
            Else
                arrear = 0
            End If


            dt.Rows.Add(20, "Arrear", arrear_amt, "Allowance")
            Dim epf_sal, pf As Double
            ' PF is 12 percent of epf_sal, rounded. With epf_basic Yes the whole prorated basic
            ' counts, so 30000 gives 3600. Otherwise basic is capped at epf_rateSep(epf_date)
            ' before arrear is added. With PF off, both values are 0.
            If pf_status = "Yes" Then
                If epf_basic = "Yes" Then
                    epf_sal = bas_ + IIf(SYS_ARREAR = "Yes", arrear_amt, 0)
                    pf = Math.Round(epf_sal * 12 / 100)
                Else
                    If bas_ >= epf_rateSep(epf_date) Then
                        epf_sal = epf_rateSep(epf_date) + arrear
                    Else
                        epf_sal = bas_ + arrear
                    End If
                    pf = Math.Round(epf_sal * 12 / 100)
                End If
            Else
                epf_sal = 0
                pf = 0
            End If

            ' VPF goes in as a Deduction line exactly as read from column 15.
            dt.Rows.Add(21, "PF", pf, "Deduction")
            dt.Rows.Add(22, "VPF", vpf, "Deduction")
            ' OT pay is ot_hour at one eighth of a day's pay plus ot_days at a full day's pay, all
            ' times ot_rate. Example: p_day_amt 1000, 4 hours gives 500, 1 day gives 1000, and
            ' rate 2 gives ot 3000.
            Dim fl_amt = Math.Round((Val(ot_hour) * (Val(p_day_amt) / 8)), 4)
            Dim ot_amt = Math.Round((Val(ot_days) * Val(p_day_amt)), 2)
            Dim ot = Math.Round(((ot_amt + fl_amt) * Val(ot_rate)))

            Dim epf_amt As Double = 0
            ' epf_amt holds the DA total from get_da and is used only for an allowance named DA.
            If SYS_DA_CAL = "Yes" Then
                epf_amt = get_da(da_status)
            End If
            ' These are the employee's fixed allowance_master entries. Days Wise entries are
            ' prorated by p_days like basic, and the rest are taken at their full amount. Each
            ' keeps its own a.type as the line type.
            cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type, a.cal from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
            cmd.Parameters.AddWithValue("@emp_id", emp_id)
            reader = cmd.ExecuteReader
            While reader.Read
                Dim bas As Double = 0

                ' The da_cal total is prorated like basic: divided by the month's days and
                ' multiplied by p_days.
                If SYS_DA_CAL = "Yes" Then
                    If reader("name").ToString = "DA" Then
                        Dim da = Val(epf_amt) / m_days
                        bas = Math.Round(da * p_days)
                        dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, bas, reader("type").ToString)
                        Continue While
                    End If
                End If

                If reader("cal").ToString = "Days Wise" Then
                    Dim amt_ As Double = Val(reader("amt").ToString) / Val(cal_days(cmb_month.Text))
                    bas = Math.Round(amt_ * p_days)
                    dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, bas, reader("type").ToString)

                Else
                    bas = Val(reader("amt").ToString)
                    dt.Rows.Add(Val(reader("id").ToString), reader("name").ToString, Val(reader("amt").ToString), reader("type").ToString)

                End If

            End While
            reader.Close()

            ' Each assigned loan adds one Loan line. The line is 0 when the balance is 0, the
            ' balance when it is below the installment, and otherwise the installment. Example:
            ' bal 1500 with ins 2000 gives 1500.
            cmd = New MySqlCommand("SELECT a.lid, l.name, a.ins, a.bal FROM loan_assign a left join loan_master l on l.id=a.lid where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("@emp_id", emp_id)
            reader = cmd.ExecuteReader
            While reader.Read
                If Val(reader("bal").ToString) = 0 Then
                    dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, 0, "Loan")
                Else
                    If Val(reader("bal").ToString) < Val(reader("ins").ToString) Then
                        dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("bal").ToString), "Loan")
                    Else
                        dt.Rows.Add(Val(reader("lid").ToString), reader("name").ToString, Val(reader("ins").ToString), "Loan")
                    End If

                End If

            End While
            reader.Close()
            ' Gross before OT is the sum of Basic, Arrear and every Allowance-type line. Compute
            ' returns DBNull when nothing matches, and Val turns that into 0.
            Dim allow_total As Double = Val(dt.Compute("sum(amt)", "[type]='Allowance'").ToString)

            Dim esi_range As Double = 0
            ' With SYS_ESI_3000 Yes, ESI applies only when gross exceeds 100 per month day, which
            ' is 3100 in a 31-day month.
            If SYS_ESI_3000 = "Yes" Then
                esi_range = 100 * m_days
            Else
                esi_range = 0
            End If
            Dim esi, Esi_sal As Double
            ' ESI is 1.75 percent of gross, rounded to 2 decimals and then up to a whole number:
            ' 12345 gives 216.04, then 217. Above 15000, ESI is charged only when esi_gross is
            ' Yes.
            If esi_status = "Yes" Then
                If allow_total > esi_range Then
                    If allow_total > 15000 Then
                        If esi_gross = "Yes" Then
                            Esi_sal = allow_total
                            esi = Math.Ceiling(Math.Round((Esi_sal * 1.75) / 100, 2))
                        Else
                            esi = 0
                            Esi_sal = 0
                        End If
                    Else
                        Esi_sal = allow_total
                        esi = Math.Ceiling(Math.Round((Esi_sal * 1.75) / 100, 2))
                    End If
                Else
                    Esi_sal = 0
                    esi = 0
                End If
            Else
                Esi_sal = 0
                esi = 0
            End If

            dt.Rows.Add(23, "ESI", esi, "Deduction")
            ' OT joins gross only after ESI is worked out, so it counts toward TDS and net pay but
            ' not ESI.
            allow_total += ot


            Dim tds As Double
            If SYS_TDS = "Yes" Then

                ' tds_status returns the gross from the employee's other months and the TDS
                ' already paid. The gross part is 0 once any TDS was paid, so tds_tot_mon is then
                ' 0.
                Dim tds_mon_pre() As String = tds_status(emp_id).Split(",")
                Dim tds_tot_mon As Double = tds_mon_pre(0)
                Dim tds_paid As Double = tds_mon_pre(1)
                Dim tds_amount_on As Double
                Dim tds_tax As Double
                Dim tds_tax_pay, tds_less As Double
                Dim tds_edu_cess As Boolean
                ' Without a PAN, 20 percent of this month's gross plus earlier gross is withheld,
                ' whatever the amount.
                If Trim(pan) = "" Then
                    tds_amount_on = Val(allow_total) + tds_tot_mon
                    tds_less = 20
                    tds_edu_cess = False
                Else
                    ' With a PAN the rate follows tds_tax_pay: 10 percent above 200000 up to
                    ' 500000, 20 percent up to 1000000, and 30 percent above that. At or below
                    ' 200000 it is 0, or 10 percent if TDS was paid before. Example: 30000 this
                    ' month plus 300000 earlier with nothing paid gives 330000 at 10 percent,
                    ' which is 33000.
                    tds_tax_pay = Val(allow_total) + tds_tot_mon
                    If tds_paid = 0 Then
                        tds_tax_pay = Val(allow_total) + tds_tot_mon
                    Else
                        tds_tax_pay = Val(allow_total)
                    End If
                    If tds_tax_pay > 200000 And tds_tax_pay <= 500000 Then
                        tds_amount_on = tds_tax_pay
                        tds_less = 10
                        tds_edu_cess = False
                    ElseIf tds_tax_pay > 500000 And tds_tax_pay <= 1000000 Then
                        tds_amount_on = tds_tax_pay
                        tds_less = 20
                        tds_edu_cess = False
                    ElseIf tds_tax_pay > 1000000 Then
                        tds_amount_on = tds_tax_pay
                        tds_less = 30
                        tds_edu_cess = False
                    Else
                        If tds_paid = 0 Then
                            tds_amount_on = 0
                            tds_less = 0
                            tds_edu_cess = False
                        Else
                            tds_amount_on = tds_tax_pay
                            tds_less = 10
                            tds_edu_cess = False
                        End If
                    End If
                End If
                tds_tax = (tds_amount_on * tds_less) / 100
                Dim tds_sur_val As Double = 0
                If tds_edu_cess = True Then
                    tds_sur_val = (tds_tax * 10) / 100
                End If


                tds = Math.Round(tds_tax + tds_sur_val)
            Else
                ' With SYS_TDS off, the TDS figure comes straight from column 16.
                tds = tds_excel
            End If

            dt.Rows.Add(24, "TDS", tds, "Deduction")

            ' Net pay is gross including OT, minus every Deduction and Loan line.
            Dim total_ded As Double = Val(dt.Compute("sum(amt)", "[type]='Deduction'").ToString)
            total_ded += Val(dt.Compute("sum(amt)", "[type]='Loan'").ToString)
            Dim net_pay As Double = allow_total - total_ded
            ' Writes one summary row per employee and month. The detail lines follow in
            ' sal_gen_dtg and sal_gen_loan.
            cmd = New MySqlCommand("insert into sal_gen(emp_id, mon, basic, w_days, w_off, el, cl, lwi, sl, fl, p_days, ot_hour, ot_days, ot_rate, ot_amt, gross_sal, tot_ded, net_pay, epf_sal, date1, pan, mon_days, year1, cal_basic, ot, ett, tss, arrear, ett_sal, tss_sal, esi, remarks, esi_sal, adv_bonus, tds) values(@emp_id, @mon, @basic, @w_days, @w_off, @el, @cl, @lwi, @sl, @fl, @p_days, @ot_hour, @ot_days, @ot_rate, @ot_amt, @gross_sal, @tot_ded, @net_pay, @epf_sal, @date1, @pan, @mon_days, @year1, @cal_basic, @ot, @ett, @tss, @arrear, @ett_sal, @tss_sal, @esi, @remarks, @esi_sal, @adv_bonus, @tds)", conn)

            cmd.Parameters.AddWithValue("emp_id", (emp_id))
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.Parameters.AddWithValue("basic", Val(basic))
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
            cmd.Parameters.AddWithValue("gross_sal", Val(allow_total))
            cmd.Parameters.AddWithValue("tot_ded", Val(total_ded))
            cmd.Parameters.AddWithValue("net_pay", Val(net_pay))
            cmd.Parameters.AddWithValue("epf_sal", epf_sal)
            Dim epf_fix_date As String = Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date
            cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date)
            cmd.Parameters.AddWithValue("pan", pan)
            cmd.Parameters.AddWithValue("mon_days", m_days)
            cmd.Parameters.AddWithValue("year1", Val(get_year_using_month(cmb_month.SelectedIndex).ToString))
            cmd.Parameters.AddWithValue("cal_basic", bas_)
            cmd.Parameters.AddWithValue("ot", pf)
            cmd.Parameters.AddWithValue("esi", esi)
            cmd.Parameters.AddWithValue("esi_sal", Esi_sal)
            cmd.Parameters.AddWithValue("remarks", "")
            ' get_833 and get_367 return comma-separated pairs: element 0 goes to the _sal column
            ' and element 1 to the amount column, and get_367 also takes the get_833 amount. Their
            ' values are stored only when PF applies, and zeros otherwise.
            Dim ett_arr() As String = get_833(Val(age), bas_, IIf(SYS_ARREAR = "Yes", arrear_amt, 0), epf_fix_date).Split(",")
            Dim tss_arr() As String = get_367(Val(age), bas_, IIf(SYS_ARREAR = "Yes", arrear_amt, 0), pf, ett_arr(1), epf_fix_date).Split(",")
            If pf_status = "Yes" Then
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

            cmd.Parameters.AddWithValue("arrear", arrear_amt)
            cmd.Parameters.AddWithValue("adv_bonus", Val(adv_bonus))
            cmd.Parameters.AddWithValue("tds", tds)
            cmd.ExecuteNonQuery()

            ' Non-loan lines go to sal_gen_dtg with their type as status. The TDS line stored here
            ' with a_id 24 is what tds_status sums for other months.
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("type").ToString = "Loan" Then
                    Continue For
                End If
                cmd = New MySqlCommand("insert into sal_gen_dtg (emp_id, mon, a_id, amt, status, year1) values(@emp_id, @mon, @a_id, @amt, @status, @year1)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("a_id", Val(dt.Rows(i)("aid").ToString))
                cmd.Parameters.AddWithValue("amt", Val(dt.Rows(i)("amt").ToString))
                cmd.Parameters.AddWithValue("status", dt.Rows(i)("type").ToString)
                cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))

                cmd.ExecuteNonQuery()
            Next
            ' Loan lines are recorded in sal_gen_loan, and the deducted amount is taken off
            ' loan_assign bal and, when nonzero, becomes the loan's ins. These are the rows that
            ' the reversal at the start of a later import of this month undoes.
            For i As Integer = 0 To dt.Rows.Count - 1
                If Not dt.Rows(i)("type").ToString = "Loan" Then
                    Continue For
                End If
                cmd = New MySqlCommand("insert into sal_gen_loan (emp_id, mon, lid, ins, loan_add, year1) values(@emp_id, @mon, @lid, @ins, @loan_add, @year1)", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("lid", Val(dt.Rows(i)("aid").ToString))
                cmd.Parameters.AddWithValue("ins", Val(dt.Rows(i)("amt").ToString))
                cmd.Parameters.AddWithValue("loan_add", 0)
                cmd.Parameters.AddWithValue("year1", get_year_using_month(cmb_month.SelectedIndex))
                cmd.ExecuteNonQuery()

                cmd = New MySqlCommand("update loan_assign set amt=amt+@loan_add, ins=if(@ins<>0,@ins,ins), bal=(bal+@loan_add)-@ins where lid=@lid and emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", (emp_id))
                cmd.Parameters.AddWithValue("lid", Val(dt.Rows(i)("aid").ToString))
                cmd.Parameters.AddWithValue("ins", Val(dt.Rows(i)("amt").ToString))
                cmd.Parameters.AddWithValue("loan_add", 0)
                cmd.ExecuteNonQuery()


            Next

        Next
        ' The commit happens only after every row has been written.
        trans.Commit()
        trans = Nothing
        pform.Close()
        pform = Nothing
        MsgBox("Salary Imported Successfully", MsgBoxStyle.Information)
        objExcel = Nothing
        Catch
            If trans IsNot Nothing Then trans.Rollback()
            Throw
        Finally
            ' Only the workbook and the Excel instance opened here are closed.
            If pform IsNot Nothing Then pform.Close()
            If objBook IsNot Nothing Then objBook.Close(False)
            excel_obj.Quit()
        End Try

    End Sub
    ''' <summary>
    ''' When da_status is Yes, sums every da_cal amount dated on or before the first of the selected
    ''' month, and otherwise returns 0. SUM over no rows yields NULL, which ToString and Val turn
    ''' into 0.
    ''' </summary>
    Function get_da(ByVal da_status As String) As Double
        If da_status = "Yes" Then
            Dim amt As Double = 0

            cmd = New MySqlCommand("select sum(amt) from da_cal where date1<=@date1 ", conn)

            cmd.Parameters.AddWithValue("@date1", New Date(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex, 1))
            reader = cmd.ExecuteReader
            If reader.Read Then
                amt = Val(reader.Item(0).ToString)
            Else
                amt = 0
            End If
            reader.Close()
            Return amt
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Returns "gross,tds" for the employee over sal_gen rows that have a PAN and a month other
    ''' than the selected one, joined to each month's sal_gen_dtg line with a_id 24. When any TDS
    ''' was found, the gross part is returned as 0. Example: 300000 gross with no TDS gives
    ''' "300000,0", and with 5000 TDS it gives "0,5000".
    ''' </summary>
    Function tds_status(ByVal emp_id As String) As String
        cmd = New MySqlCommand("SELECT sum(s.gross_sal), sum(a.amt) FROM sal_gen s left join sal_gen_dtg a on s.emp_id=a.emp_id and s.mon=a.mon and a.a_id=24 where s.emp_id=@emp_id and s.pan<>'' and s.mon<>@mon", conn)

        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        Dim sal_sum, tds_sum As Double
        reader = cmd.ExecuteReader
        If reader.Read Then
            sal_sum = Val(reader.Item(0).ToString)
            tds_sum = Val(reader.Item(1).ToString)
        End If
        reader.Close()
        If tds_sum = 0 Then
            Return sal_sum & "," & tds_sum
        Else
            Return 0 & "," & tds_sum
        End If


    End Function
    ''' <summary>
    ''' Gives the days in a month from its English name as shown in cmb_month. February has 29 days
    ''' when the year from get_year_using_month is divisible by 4, and any other text returns 0.
    ''' </summary>
    Function cal_days(ByVal mon As String) As Integer
        Dim days As Integer
        If mon = "January" Or mon = "March" Or mon = "May" Or mon = "July" Or mon = "August" Or mon = "October" Or mon = "December" Then
            days = 31
        ElseIf mon = "April" Or mon = "June" Or mon = "September" Or mon = "November" Then
            days = 30
        ElseIf mon = "February" Then
            If Val(get_year_using_month(cmb_month.SelectedIndex)) Mod 4 = 0 Then
                days = 29
            Else
                days = 28
            End If
        End If
        Return days
    End Function
    ''' <summary>
    ''' Counts Sundays in the month selected in cmb_month, taking the year and month from the combo
    ''' rather than from its arguments. On an error it shows the message and returns 0, the Integer
    ''' default.
    ''' </summary>
    Function get_Sunday(ByVal year As Integer, ByVal mon As Integer) As Integer
        Try
            Dim count As Integer = 0
            For i As Integer = 1 To (System.DateTime.DaysInMonth(get_year_using_month(cmb_month.SelectedIndex), cmb_month.SelectedIndex))
                Dim day_date As DateTime = DateTime.ParseExact(i.ToString & "/" & cmb_month.SelectedIndex & "/" & get_year_using_month(cmb_month.SelectedIndex), "d/M/yyyy", Nothing)
                If day_date.DayOfWeek = DayOfWeek.Sunday Then
                    count = count + 1
                End If
            Next
            Return count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try


    End Function

    ''' <summary>
    ''' Runs the import only once a month with index 1 or more is chosen and a file has been picked
    ''' with Button1.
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
    ''' Lets the user choose the .xls file that import_from_excel opens.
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
    ''' Exports the current employee list as a sheet ready for import.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Employee_List_to_excel()

    End Sub

    ''' <summary>
    ''' Fills a copy of the entry - Copy.xls template and saves it to the Desktop. It is laid out
    ''' the way import_from_excel reads it, from row 2 with codes in column 3 and PF numbers in
    ''' column 6.
    ''' </summary>
    Public Sub Employee_List_to_excel()
        Dim path2 As String
        Dim excel_obj As Object = Nothing
        Try
            excel_obj = CreateObject("Excel.Application")
            If excel_obj Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This" & _
                                " operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim objExcel = excel_obj
            ds = New DataSet()
            ds.Clear()
            Dim objBook As Microsoft.Office.Interop.Excel.Workbook = excel_obj.Workbooks.Open(Application.StartupPath + "\entry - Copy.xls")
            objBook.Activate()
            objExcel.Worksheets(1).Select()


            ds = New DataSet()
            ds.Clear()

            ' Picks employees whose leave_date is 01/01/1900 or falls on or after the first day of
            ' the selected month, ordered by emp_code as a number and then as text.
            cmd = New MySqlCommand("Select f.c_id,f.c_name,e.emp_code,e.emp_name,e.epf from employee_detail e left join firm_detail f on f.id=f.id left join department_master d on e.department=d.id  where  (leave_date=@leave_date or leave_date>=@date1) order by convert(e.emp_code,decimal), e.emp_code ", conn)


            cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month.SelectedIndex).ToString).Date)
            cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)

            adp.SelectCommand = cmd

            adp.Fill(ds, "emp")

            Dim pform As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
            Dim pvalue As Double = 5
            ' With a single employee the divisor is 0, which gives an infinite step that the cap
            ' brings back to 100.
            Dim pvalue_add As Double = 95 / Val(ds.Tables("emp").Rows.Count - 1)
            Dim r As Integer = 2
            Dim i As Integer

            For i = 0 To ds.Tables("emp").Rows.Count - 1

                pvalue += pvalue_add
                If pvalue > 100.0 Then
                    pvalue = 100.0
                End If
                pform.UpdateProgress(Math.Round(pvalue), "Process is " & Math.Round(pvalue) & "% complete...")

                objExcel.Cells(r, 1).Value = ds.Tables("emp").Rows(i)("c_id").ToString
                objExcel.Cells(r, 2).Value = ds.Tables("emp").Rows(i)("c_name").ToString
                objExcel.Cells(r, 3).Value = ds.Tables("emp").Rows(i)("emp_code").ToString
                objExcel.Cells(r, 4).Value = ds.Tables("emp").Rows(i)("emp_name").ToString
                objExcel.Cells(r, 6).Value = ds.Tables("emp").Rows(i)("epf").ToString
                r = r + 1
            Next

            pform.Close()

            Dim smalldbl As String
            smalldbl = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)


            ' HH is the 24-hour clock, so morning and afternoon exports get different names.
            path2 = smalldbl & "\Employee_List_ " & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            ' Saves under a time-stamped name on the Desktop and leaves Excel open and visible for
            ' the user.
            objExcel.ActiveCell.Worksheet.SaveAs(path2)
            excel_obj.Visible = True
            objBook.Activate()

            objExcel = Nothing
        Catch ex As Exception
            ' On failure, Excel is handed to quit_excel and the error message is shown.
            quit_excel(excel_obj)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Copies x2.xls from the program folder to the Desktop under a time-stamped name. Any
    ''' exception is caught and no message is shown.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            System.IO.File.Copy(Application.StartupPath + "/x2.xls", System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory) + "/Employee_Master_Format_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls")
            MsgBox("Excel Has Been Saved To Your Desktop", MsgBoxStyle.Information)
        Catch ex As Exception

        End Try
    End Sub
End Class
