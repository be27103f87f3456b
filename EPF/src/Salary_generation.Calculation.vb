' Computes one employee's monthly pay on the salary form. It reads the allowance grid (dtg_allow),
' the deduction grid (dtg_deduc), the loan grid (dtg_loan) and the form's text boxes. It writes
' the calculated PF, ESI, HRA-linked, conveyance, medical and bonus amounts back into grid cells,
' then fills gross pay, total deductions and net pay. The single routine cal works in a fixed
' order: prorated basic, arrear capping, PF, ESI, the linked-allowance adjustments, overtime,
' optional TDS, then totals. Later steps read cells that earlier steps wrote, so the order
' matters. It shares class-level fields such as cal_basic, arrear, sal_inc, epf_sal, ot, ESI,
' Esi_sal and the tds_* values, and runs its queries on Module1.conn.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.Math
Imports Ionic.Zip
Imports System.Management
Partial Public Class Salary_generation
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42353 ' Function 'GetData' declared 'As DataTable', but not all code paths return a value.
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42353 ' Function 'searsh' declared 'As DataTable', but not all code paths return a value.
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Recalculates every derived figure from the current form state and does nothing while
    ''' btn_status is empty. In the grids, column 1 holds the head name and column 2 the amount.
    ''' Column 3 "Yes" puts a row in the ESI base, column 4 "Yes" puts it in the PF total, and
    ''' column 0 of a deduction row is passed as a_id.
    ''' </summary>
    Sub cal()
        If btn_status = "" Then
            Exit Sub
        End If
        Dim gross_sal, arrear_6, esi_gross_sal, d_principle, basic_per_day, ctc_per_day As Double
        Dim w_age As TimeSpan
        Dim esi_gross_chk, tot_sal_inc As Double
        ' Builds the first day of the selected month from day/month/year text. mnt, its date as a
        ' string, is the key passed to epf_rateSep, ESI_rateOct and esi_EmployeePercent.
        Dim dt_dob As DateTime = Convert.ToDateTime("01" & "/" & Format(cmb_month.SelectedIndex, "00") & "/" & year)
        Dim mnt As String = dt_dob.Date
        ' The per-day basic divides the monthly basic by lbl_days, so basic 15000 over 30 days
        ' gives 500. When lbl_days is blank, Val gives 0 and the Double division yields infinity
        ' or NaN instead of raising an exception.
        basic_per_day = Val(txt_basic.Text) / (Val(lbl_days.Text))
        ctc_per_day = 0
        If Module1.SYS_CTC = "Yes" Then
            ' The CTC per day always divides by 30, unlike basic_per_day. It feeds only the final
            ' overtime step.
            ctc_per_day = Val(txt_ctc.Text) / 30
        End If
        'cal. the basic amount wrt present days and basic_per_day
        Dim basid As Integer = get_idx(dtg_allow, "Basic")
        cal_basic = 0
        If basid <> -1 Then
            ' Basic is prorated only when present days differ from days_against_basic; otherwise
            ' the grid value is kept. Example: 500 per day × 26 present days writes 13000 to the
            ' Basic row.
            If days_against_basic <> Val(txt_p_days.Text) Then
                cal_basic = Math.Round(Val(basic_per_day) * Val(txt_p_days.Text))
                dtg_allow.Rows(basid).Cells(2).Value = cal_basic
            Else
                cal_basic = Val(dtg_allow.Rows(basid).Cells(2).Value)
            End If
            ' The LIC amount is basic_per_day times txt_lic, so 500 × 4 gives 2000. It is set only
            ' when a Basic row exists, and it is later added to net pay and, when SYS_lic is Yes,
            ' to the PF and ESI bases.
            txt_lic_amount.Text = Math.Round(Val(basic_per_day) * Val(txt_lic.Text))
        End If
        '----end  
        'cal. arrear grid to get earning arrears
        Dim arrear_id As Integer = get_idx(dtg_allow, "Arrear")
        ' arrear takes the Arrear row's amount, or 0 when that row is missing.
        arrear = 0
        If arrear_id <> -1 Then
            arrear = dtg_allow.Rows(arrear_id).Cells(2).Value
        End If
        arrear_6 = 0
        ' arrear_6 is capped at the epf_rateSep value for the month unless txt_epf_basic is Yes.
        ' Example: an arrear of 20000 against a month value of 15000 gives 15000. With SYS_ARREAR
        ' off it is 0.
        If Module1.SYS_ARREAR = "Yes" Then
            If txt_epf_basic.Text = "Yes" Then
                arrear_6 = arrear
            Else
                If arrear > epf_rateSep(mnt) Then
                    arrear_6 = epf_rateSep(mnt)
                Else
                    arrear_6 = arrear
                End If
            End If
        Else
            arrear_6 = 0
        End If
        'End

        Dim dt_dob_1 As DateTime = Convert.ToDateTime("01" & "/" & Format(cmb_month.SelectedIndex, "00") & "/" & year)
        Dim age As Integer
        ' Convert.ToDateTime(txt_age.Text) runs before the 1900 default-text check, so text that
        ' is not a date throws here. When the check matches, age stays 0.
        w_age = dt_dob_1.Date - Convert.ToDateTime(txt_age.Text).Date
        If txt_age.Text = "01/01/1900 12:00:00 AM" Then
            age = 0
        Else
            ' Assigning the Double to an Integer rounds to the nearest whole number, so 29.6 years
            ' becomes 30. The TDS block uses Math.Floor instead.
            age = w_age.TotalDays / 365
        End If

        'arrear in earning
        '----- Cal. sales inc. for esi  
        Dim inc_id As Integer = get_idx(dtg_allow, "Increment")
        ' sal_inc keeps its previous value when there is no Increment row. It is subtracted from
        ' the ESI base in the ESI threshold test.
        If inc_id <> -1 Then
            sal_inc = dtg_allow.Rows(inc_id).Cells(2).Value
        End If
        '-----end cal.
        '------- Cal. Salary for esi and epf
        tot_sal_inc = 0

        ' tot_sal_inc sums the amounts of rows whose column 4 is Yes. Row 0 is included only when
        ' SYS_ARREAR is Yes.
        For r = IIf(Module1.SYS_ARREAR = "Yes", 0, 1) To dtg_allow.RowCount - 1
            If dtg_allow.Rows(r).Cells(4).Value = "Yes" Then
                tot_sal_inc += Val(dtg_allow.Rows(r).Cells(2).Value)
            End If
        Next
        epf_sal = 0
        ' With txt_epf_basic Yes, the PF base is the full flagged total plus LIC when SYS_lic is
        ' Yes. The PF deduction ot is 10 percent for Brick firms or when SYS_epf_10_per is Yes,
        ' otherwise 12 percent, rounded. Example: a base of 13000 at 12 percent gives 1560.
        If txt_chk_epf_status.Text = "Yes" Then
            If txt_epf_basic.Text = "Yes" Then
                epf_sal = tot_sal_inc + IIf(Module1.SYS_lic = "Yes", Val(txt_lic_amount.Text), 0)
                Dim pfid As Integer = get_idx(dtg_deduc, "PF")
                If pfid <> -1 Then
                    If Module1.SYS_FIRM_TYPE = "Brick" Or Module1.SYS_epf_10_per = "Yes" Then
                        ot = Math.Round(epf_sal * 10 / 100.0)
                        cal_basic_epf = epf_sal
                    Else
                        ot = Math.Round(epf_sal * 12 / 100.0)
                        cal_basic_epf = epf_sal
                    End If
                    dtg_deduc.Rows(pfid).Cells(2).Value = ot
                End If
            Else
                ' Otherwise the same sum is capped at epf_rateSep for the month. Example: a
                ' flagged total of 18000 against 15000 gives epf_sal 15000 and PF 1800 at 12
                ' percent.
                If (tot_sal_inc + IIf(SYS_lic = "Yes", Val(txt_lic_amount.Text), 0)) >= epf_rateSep(mnt) Then
                    epf_sal = epf_rateSep(mnt)
                    cal_basic_epf = epf_sal
                Else
                    epf_sal = tot_sal_inc + IIf(SYS_lic = "Yes", Val(txt_lic_amount.Text), 0)
                    cal_basic_epf = epf_sal
                End If
                Dim pfid As Integer = get_idx(dtg_deduc, "PF")
                If pfid <> -1 Then
                    If Module1.SYS_FIRM_TYPE = "Brick" Or Module1.SYS_epf_10_per = "Yes" Then
                        ot = Math.Round(epf_sal * 10 / 100.0)
                    Else
                        ot = Math.Round(epf_sal * 12 / 100.0)
                    End If
                    dtg_deduc.Rows(pfid).Cells(2).Value = ot
                End If
            End If
        Else
            ' When PF does not apply, the base, ot and the PF cell are all zeroed, so the totals
            ' below pick up no PF.
            epf_sal = 0
            cal_basic_epf = epf_sal
            Dim pfid As Integer = get_idx(dtg_deduc, "PF")
            If pfid <> -1 Then
                ot = 0
                dtg_deduc.Rows(pfid).Cells(2).Value = 0
            End If
        End If
        'esi

        gross_sal = 0
        ' gross_sal is summed again after the HRA section, which can rewrite allowance rows such
        ' as the bonus.
        For r = 0 To dtg_allow.RowCount - 1
            gross_sal += Val(dtg_allow.Rows(r).Cells(2).Value)
        Next


        '-------end cal.
        '---------Esi_gross Sal
        esi_gross_sal = 0
        ' The ESI base sums rows whose column 3 is Yes. A row named arrear, in any letter case, is
        ' left out unless chk_Cut_ESI_on_Arrear is checked.
        For r = 0 To dtg_allow.RowCount - 1
            If Not chk_Cut_ESI_on_Arrear.Checked Then
                If LCase(dtg_allow.Rows(r).Cells(1).Value) = "arrear" Then
                    Continue For
                End If
            End If
            If dtg_allow.Rows(r).Cells(3).Value = "Yes" Then
                esi_gross_sal += Val(dtg_allow.Rows(r).Cells(2).Value)
            End If
        Next
        ' With SYS_ESI_ON_BASIC, the gap between full monthly basic and the prorated Basic row is
        ' added back. Example: 15000 − 13000 adds 2000.
        If Module1.SYS_ESI_ON_BASIC = "Yes" Then
            Dim id As Integer = get_idx(dtg_allow, "Basic")
            If id <> -1 Then
                esi_gross_sal += Val(txt_basic.Text) - (Val(dtg_allow.Rows(id).Cells(2).Value))
            End If

        End If
        '-----------------end cal
        '--------cal. Esi amount
        esi_gross_chk = 0
        ' With SYS_ESI_3000 Yes, the threshold is present days × 176, so 26 days gives 4576.
        ' Otherwise it is 0 and any positive d_principle passes.
        If Module1.SYS_ESI_3000 = "Yes" Then
            esi_gross_chk = Val(txt_p_days.Text) * 176
        Else
            esi_gross_chk = 0
        End If
        If Module1.SYS_lic = "Yes" Then
            esi_gross_sal += (Val(txt_lic_amount.Text))
        End If
        'end----------------

        'ot calculation
        Dim ot_day, ot_hour As Double
        ' With SYS_esi_ot Yes, overtime joins the ESI base. Hours are priced at one eighth of a
        ' day's basic, days at a full day, and the sum is multiplied by txt_ot_rate. Example: 4
        ' hours at 500 per day with rate 2 gives 500. txt_ot_amt and txt_gross_sal are set again
        ' in the final overtime step.
        If Module1.SYS_esi_ot = "Yes" Then
            ot_hour = Math.Round(Val(txt_ot_hour.Text) * (Val(basic_per_day) / 8), 4)
            ot_day = Math.Round(Val(txt_ot_days.Text) * Val(basic_per_day), 2)
            txt_ot_amt.Text = Math.Round(((ot_day + ot_hour) * Val(txt_ot_rate.Text)))
            txt_gross_sal.Text = Val(esi_gross_sal) + Val(txt_ot_amt.Text)
            esi_gross_sal += Val(txt_ot_amt.Text)
        End If
        d_principle = 0
        'cal. ESi according to gross amount
        If esi_gross_sal > Val(txt_basic.Text) Then
            d_principle = esi_gross_sal
        Else
            Try
                If Module1.SYS_ESI_3000 = "Yes" Then
                    d_principle = Math.Round(Val(txt_basic.Text) / Val(lbl_days.Text)) * Val(txt_p_days.Text) +
                    Val(txt_lic_amount.Text)
                Else
                    d_principle = Val(txt_basic.Text) + Val(txt_lic_amount.Text)
                End If

            Catch ex As Exception
                d_principle = Val(txt_basic.Text) + Val(txt_lic_amount.Text)

            End Try

        End If
        'END.
        '----cal. esi
        If txt_chk_esi_status.Text = "Yes" Then
            If d_principle > esi_gross_chk Then
                Dim esiid As Integer = get_idx(dtg_deduc, "ESI")
                If esiid <> -1 Then
                    If esi_gross_sal - sal_inc > Module1.ESI_rateOct(mnt) Then
                        If txt_Esi_gross.Text = "Yes" Then
                            Esi_sal = Math.Round(esi_gross_sal)
                            ESI = Math.Ceiling((esi_gross_sal) * esi_EmployeePercent(mnt) / 100)
                            dtg_deduc.Rows(esiid).Cells(2).Value = ESI
                        Else
                            ESI = 0
                            Esi_sal = 0
                            dtg_deduc.Rows(esiid).Cells(2).Value = 0
                        End If

                    Else
                        Esi_sal = Math.Round(esi_gross_sal)
                        ESI = Math.Ceiling((esi_gross_sal) * esi_EmployeePercent(mnt) / 100)
                        dtg_deduc.Rows(esiid).Cells(2).Value = ESI
                    End If
                End If
            Else
                ' Below the threshold, Esi_sal still records the rounded base, but the ESI cell is
                ' set to 0.
                Dim esiid As Integer = get_idx(dtg_deduc, "ESI")
                If esiid <> -1 Then
                    Esi_sal = Math.Round(esi_gross_sal)
                    ESI = Nothing
                    dtg_deduc.Rows(esiid).Cells(2).Value = 0
                End If
            End If
        Else
            Dim esiid As Integer = get_idx(dtg_deduc, "ESI")
            If esiid <> -1 Then
                Esi_sal = Nothing
                ESI = Nothing
                dtg_deduc.Rows(esiid).Cells(2).Value = 0
            End If
        End If

        ' When SYS_HRA is Yes, the allowance and deduction names linked to HRA are read from
        ' allowance_master. If several rows share a link and type, the last one read wins.
        If Module1.SYS_HRA = "Yes" Then
            Dim al As String = ""
            Dim dd As String = ""
            cmd = New MySqlCommand("select name,type from allowance_master where link='HRA'", Module1.conn)
            reader = cmd.ExecuteReader
            While reader.Read
                If reader("type").ToString = "Allowance" Then
                    al = reader("name").ToString
                Else
                    dd = reader("name").ToString
                End If
            End While
            reader.Close()

            Dim all_id As Integer
            all_id = get_idx(dtg_allow, al)
            Dim hra_allow As Double = 0
            If all_id <> -1 Then
                hra_allow = Val(dtg_allow.Rows(all_id).Cells(2).Value)
                Dim deduc_id As Integer
                deduc_id = get_idx(dtg_deduc, dd)
                Dim hra_basic_10 As Double = 0
                Dim deduc_cal As Double = 0
                If deduc_id <> -1 Then
                    ' hra_basic_10 holds 40 percent of monthly basic, so 15000 gives 6000.
                    hra_basic_10 = Math.Round((Val(txt_basic.Text) * 40) / 100)
                    ' The rent is the employee's fixed amount for the deduction, as cal_auto_allow
                    ' reads it, since the deduction cell receives the exemption.
                    cmd = New MySqlCommand("select if(m.cal_type='Additon/Subtraction', a.amt, round((e.basic_pay*a.amt)/100)) from allowance_fix a left join allowance_master m on m.id=a.a_id left join employee_detail e on e.emp_id=a.emp_id where a.emp_id=@emp_id and a.a_id=@a_id", Module1.conn)
                    cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("@a_id", dtg_deduc.Rows(deduc_id).Cells(0).Value)
                    ' deduc_cal is the fixed amount minus 10 percent of basic, so 5000 − 1500
                    ' gives 3500. An empty scalar becomes 0 through the string concatenation.
                    deduc_cal = Math.Round(Val(cmd.ExecuteScalar & "") - (Val(txt_basic.Text) * 10 / 100))
                    ' The deduction cell gets the smallest of the HRA allowance, deduc_cal and
                    ' hra_basic_10. deduc_cal is floored at 0 when it is chosen. Example:
                    ' allowance 4000, deduc_cal 3500 and 6000 give 3500.
                    If (hra_allow < (hra_basic_10)) And (hra_allow < deduc_cal) Then
                        dtg_deduc.Rows(deduc_id).Cells(2).Value = hra_allow
                    Else
                        If deduc_cal < hra_basic_10 Then
                            If deduc_cal < 0 Then
                                deduc_cal = 0
                            End If
                            dtg_deduc.Rows(deduc_id).Cells(2).Value = deduc_cal
                        Else
                            dtg_deduc.Rows(deduc_id).Cells(2).Value = hra_basic_10
                        End If
                    End If
                End If
            End If
            Dim con_allow As String = ""
            Dim con_deduc As String = ""
            '----------CONVEYANCE
            cmd = New MySqlCommand("select name,type from allowance_master where link='Conveyance'", Module1.conn)
            reader = cmd.ExecuteReader
            While reader.Read
                If reader("type").ToString = "Allowance" Then
                    con_allow = reader("name").ToString
                Else
                    con_deduc = reader("name").ToString
                End If
            End While
            reader.Close()

            ' The conveyance deduction cell is overwritten with the conveyance allowance capped at
            ' 1600, so 2000 gives 1600 and 1200 stays 1200. hra_allow is reused here to hold the
            ' conveyance amount.
            all_id = get_idx(dtg_allow, con_allow)
            If all_id <> -1 Then
                hra_allow = Val(dtg_allow.Rows(all_id).Cells(2).Value)
                Dim im_hra_deduc As Double = 0
                Dim im_con_deduc As Double = 0

                Dim deduc_id As Integer
                deduc_id = get_idx(dtg_deduc, con_deduc)
                If deduc_id <> -1 Then
                    im_con_deduc = Val(dtg_deduc.Rows(deduc_id).Cells(2).Value)
                    If hra_allow > 1600 Then
                        im_hra_deduc = 1600
                    Else
                        im_hra_deduc = hra_allow
                    End If
                    dtg_deduc.Rows(deduc_id).Cells(2).Value = im_hra_deduc
                End If
            End If
            '---------------------MEDICAL
            Dim med_al As String = ""
            Dim med_dd As String = ""
            cmd = New MySqlCommand("select name,type from allowance_master where link='Medical'", Module1.conn)
            reader = cmd.ExecuteReader
            While reader.Read
                If reader("type").ToString = "Allowance" Then
                    med_al = reader("name").ToString
                Else
                    med_dd = reader("name").ToString
                End If
            End While
            reader.Close()
            Dim med_id As Integer
            med_id = get_idx(dtg_allow, med_al)
            If med_id <> -1 Then
                Dim med_all, med_deduc, med_nontax As Double
                med_all = Val(dtg_allow.Rows(med_id).Cells(2).Value)
                Dim deduc_id As Integer
                deduc_id = get_idx(dtg_deduc, med_dd)
                If deduc_id <> -1 Then
                    med_deduc = Val(dtg_deduc.Rows(deduc_id).Cells(2).Value)
                    ' The medical deduction cell likewise becomes the medical allowance capped at
                    ' 1250.
                    If med_all > 1250 Then
                        med_nontax = 1250
                    Else
                        med_nontax = med_all
                    End If
                    dtg_deduc.Rows(deduc_id).Cells(2).Value = med_nontax
                End If
            End If

            Dim b_id As Integer
            Dim bouns_al As String = ""
            cmd = New MySqlCommand("select name,type from allowance_master where link='Bouns'", Module1.conn)
            reader = cmd.ExecuteReader
            While reader.Read
                If reader("type").ToString = "Allowance" Then
                    bouns_al = reader("name").ToString
                End If
            End While
            reader.Close()
            ' The bonus allowance row is set to 20 percent of cal_basic, so 13000 gives 2600. Only
            ' rows of type Allowance are considered.
            b_id = get_idx(dtg_allow, bouns_al)
            If b_id <> -1 Then
                dtg_allow.Rows(b_id).Cells(2).Value = Math.Round(Val(cal_basic * 20 / 100))
            End If


        End If
        ' Gross is summed again so the bonus and other rewritten rows count.
        gross_sal = 0
        For r = 0 To dtg_allow.RowCount - 1
            gross_sal += Val(dtg_allow.Rows(r).Cells(2).Value)
        Next
        Dim esi_ot, epf_ot As Double
        esi_ot = 0
        epf_ot = 0
        ' Overtime is priced again for the final gross, replacing any earlier txt_ot_amt. With
        ' SYS_CTC the rate is ctc_per_day and overtime is not added to txt_gross_sal. Otherwise
        ' basic_per_day is used and overtime is added.
        If SYS_CTC = "Yes" Then
            ''ot calculation
            esi_ot = Math.Round(Val(txt_ot_hour.Text) * (Val(ctc_per_day) / 8), 4)
            epf_ot = Math.Round(Val(txt_ot_days.Text) * Val(ctc_per_day), 2)
            txt_ot_amt.Text = Math.Round(((epf_ot + esi_ot) * Val(txt_ot_rate.Text)))
            txt_gross_sal.Text = Val(gross_sal)
        Else
            esi_ot = Math.Round(Val(txt_ot_hour.Text) * (Val(basic_per_day) / 8), 4)
            epf_ot = Math.Round(Val(txt_ot_days.Text) * Val(basic_per_day), 2)
            txt_ot_amt.Text = Math.Round(((epf_ot + esi_ot) * Val(txt_ot_rate.Text)))
            txt_gross_sal.Text = Val(gross_sal) + Val(txt_ot_amt.Text)
        End If
        If Module1.SYS_TDS = "Yes" Then
            ' All tds_* outputs are reset first, so a month with no tax leaves zeros.
            tds_amount_on = 0
            tds_tax = 0
            tds_sur = 0
            tds_tax_pay = 0
            tds_less = 0
            tds_edu_cess = 0
            Dim tds As Double = 0
            Dim age_tds As Integer = 0
            Dim dt_dob_2 As DateTime = Convert.ToDateTime("01" & "/" & Format(cmb_month.SelectedIndex, "00") & "/" & year)
            w_age = dt_dob_2.Date - Convert.ToDateTime(txt_age.Text).Date
            If txt_age.Text <> "01/01/1900 12:00:00 AM" Then
                age_tds = Math.Floor(w_age.TotalDays / 365)
            End If
            Dim exem_1, exem_2, exem_3, exem_4, rt_1, rt_2, rt_3 As Double
            ' The slab limits and fixed amounts depend on age_tds: below 60, 60 to 80 inclusive,
            ' or above 80.
            If age_tds < 60 Then
                exem_1 = 250000 : exem_2 = 500000 : exem_3 = 1000000 : exem_4 = 10000000
                rt_1 = 25000 : rt_2 = 125000 : rt_3 = 2825000
            ElseIf age_tds >= 60 And age_tds <= 80 Then
                exem_1 = 300000 : exem_2 = 500000 : exem_3 = 1000000 : exem_4 = 10000000
                rt_1 = 20000 : rt_2 = 120000 : rt_3 = 2820000
            ElseIf age_tds > 80 Then
                exem_1 = 250000 : exem_2 = 500000 : exem_3 = 1000000 : exem_4 = 10000000
                rt_1 = 0 : rt_2 = 100000 : rt_3 = 2800000
            End If
            Dim sum_of_deduc As Double = 0
            ' sum_of_deduc totals every deduction row except TDS from the current cells. PF, ESI
            ' and the HRA-linked cells must therefore already be set.
            For d = 0 To dtg_deduc.RowCount - 1
                If Not dtg_deduc.Rows(d).Cells(1).Value = "TDS" Then
                    sum_of_deduc = sum_of_deduc + Val(dtg_deduc.Rows(d).Cells(2).Value)
                End If
            Next
            tds_amount_on = Val(txt_gross_sal.Text - sum_of_deduc)
            ' tds_amount_cal turns the monthly figure into t_amnt. The employee's summed
            ' exemptions in tds_sec_assign are then subtracted, with a NULL sum counting as 0.
            Dim t_amnt As Double = tds_amount_cal(tds_amount_on)
            Dim exem_amnt As Double = 0
            cmd = New MySqlCommand("select sum(exempt) as exempt from tds_sec_assign where emp_id=@emp_id", Module1.conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            reader = cmd.ExecuteReader()
            If reader.Read Then
                If IsDBNull(reader(0)) Then
                    exem_amnt = 0
                Else
                    exem_amnt = Val(reader(0).ToString)
                End If

            End If
            reader.Close()
            t_amnt = t_amnt - exem_amnt
            Dim str_tds As Double = 0
            Dim rsp As Boolean
            ' str_tds picks a rate band from t_amnt, and rsp marks the top band for the surcharge.
            ' In the first band with age_tds 80 or more, str_tds stays 0 and no tax results.
            If t_amnt > exem_1 And t_amnt <= exem_2 Then
                If age_tds < 80 Then
                    If Trim(txt_pan.Text) = "" Then
                        str_tds = 20
                    Else
                        str_tds = 10
                    End If

                    rsp = False
                End If
            ElseIf t_amnt > exem_2 And t_amnt <= exem_3 Then
                str_tds = 20
                rsp = False
            ElseIf t_amnt > exem_3 And t_amnt <= exem_4 Then
                If Trim(txt_pan.Text) = "" Then
                    str_tds = 30
                Else
                    str_tds = 30
                End If
                rsp = False
            ElseIf t_amnt > exem_4 Then
                str_tds = 30
                rsp = True
            Else
                str_tds = 0
                rsp = False
            End If
            ' Without a PAN, the whole t_amnt is taxed at the band rate. With a PAN, only the part
            ' above the band floor is taxed, plus rt_1, rt_2 or rt_3. Example with a PAN, under
            ' 60: (700000 − 500000) × 20 percent + 25000 gives 65000.
            If Trim(txt_pan.Text) = "" Then
                If str_tds = 20 Then
                    If t_amnt > exem_1 And t_amnt <= exem_2 Then
                        tds_amount_on = t_amnt
                        tds = Val(tds_amount_on) * 20 / 100
                        tds_tax = Math.Round(tds / 12)
                    ElseIf t_amnt > exem_2 And t_amnt <= exem_3 Then

                        tds_amount_on = t_amnt
                        tds = Val(tds_amount_on) * 20 / 100
                    End If
                ElseIf str_tds = 30 Then
                        If t_amnt > exem_3 And t_amnt <= exem_4 Then
                            tds_amount_on = t_amnt
                            tds = Val(tds_amount_on) * 30 / 100
                        Else
                            tds_amount_on = t_amnt
                            tds = Val(tds_amount_on) * 30 / 100

                        End If
                End If

            Else
                If str_tds = 10 Then
                    tds_amount_on = t_amnt - exem_1
                    tds = Val(tds_amount_on) * 10 / 100
                ElseIf str_tds = 20 Then
                    tds_amount_on = t_amnt - exem_2
                    tds = Val(tds_amount_on) * 20 / 100 + rt_1
                ElseIf str_tds = 30 Then
                    If t_amnt > 1000000 And t_amnt <= 10000000 Then
                        tds_amount_on = t_amnt - exem_3
                        tds = Val(tds_amount_on) * 30 / 100 + rt_2
                    Else
                        tds_amount_on = t_amnt - exem_4
                        tds = Val(tds_amount_on) * 30 / 100 + rt_3
                    End If

                End If
            End If
            ' Tax, surcharge and cess are each divided by 12. Example: 65000 gives tds_tax 5417.
            ' Cess is 3 percent of tax plus surcharge, here 1950, and 1950 / 12 = 162.5 gives
            ' tds_edu_cess 162 because Math.Round rounds halves to even.
            tds_tax = Math.Round(tds / 12)
            Dim sur_charge As Double = 0
            If rsp = True Then
                sur_charge = tds * 10 / 100
                tds_sur = Math.Round(sur_charge / 12)
            End If
            Dim cess As Double = 0
            If tds > 0 Then
                cess = Math.Round(Val((tds + sur_charge) * 3) / 100, 2)
                tds_edu_cess = Math.Round(cess / 12)
            End If

        End If

        Dim tot_ded As Double
        tot_ded = 0
        ' Total deductions add every deduction cell and each loan row's column 2. The PF row is
        ' skipped when lbl_epf_covid_sch is Yes.
        For d = 0 To dtg_deduc.RowCount - 1
            If LCase(dtg_deduc.Rows(d).Cells(1).Value) = "pf" And lbl_epf_covid_sch.Text = "Yes" Then
                Continue For
            Else
                tot_ded += Val(dtg_deduc.Rows(d).Cells(2).Value)
            End If
        Next
        For l = 0 To dtg_loan.RowCount - 1
            tot_ded += Val(dtg_loan.Rows(l).Cells(2).Value)
        Next
        txt_tot_ded.Text = Val(tot_ded)
        ' Net pay is gross plus the LIC amount minus total deductions, so 16100 + 2000 − 1702
        ' gives 16398.
        txt_net_pay.Text = Val(txt_gross_sal.Text) + Val(txt_lic_amount.Text) - Val(txt_tot_ded.Text)
    End Sub


End Class
