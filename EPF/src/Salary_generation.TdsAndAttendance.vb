' Supports the salary form with TDS (tax deducted at source) estimates, attendance recalculation
' and a reverse calculation of worked days from an entered Basic amount. TDS helpers query the
' MySQL tables sal_gen, sal_gen_dtg and firm_detail for the employee in txt_emp_id and the month
' in cmb_month, reusing the form's shared cmd, reader, ds and adp objects, so each reader is
' closed before the next command runs. Attendance text boxes feed txt_p_days and then
' cal_auto_allow and cal. The shared check flag is set to "Basic" while cal_basic_allowance writes
' those boxes, so the TextChanged handler skips its own recalculation and cannot overwrite the
' derived days.
Partial Public Class Salary_generation
    Inherits System.Windows.Forms.Form

    Function tds_amount_cal(ByVal tds_amount_on)
        Dim page As Integer
        page = CInt((MDIParent1.txt_year.Text).Split("-")(0))
        Dim fin As String = ""
        Dim m As Integer
        Dim dt As DateTime
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select to1 from firm_detail", Module1.conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            fin = reader.Item(0).ToString
        End If
        reader.Close()
        dt = Convert.ToDateTime(fin)
        m = Format(dt.Month, "")
        Dim tds As Double
        ds = New DataSet
        ds.Clear()
        ' The average is taken over every stored month for the employee, not only the current
        ' year.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select avg(net_pay) as avg_pay,count(mon) as tot_mon from sal_gen e where e.emp_id=@emp_id ", Module1.conn)
        cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        ' With no rows, tds keeps its default of 0.
        If ds.Tables(0).Rows.Count > 0 Then
            If ds.Tables("emp").Rows(0)("tot_mon") <> 0 Then
                ' Eleven months at the average net pay plus the current amount make a yearly
                ' estimate: avg 20000 and current 25000 give 20000*11+25000 = 245000.
                tds = Val(ds.Tables("emp").Rows(0)("avg_pay").ToString) * 11 + tds_amount_on
            Else
                tds = tds_amount_on * 12
            End If
        End If
        Return tds
    End Function
    Function prev_tds_amount()

        Dim prev_tds As Double
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT tds_prev from sal_gen where mon=@mon and emp_id=@emp_id", Module1.conn)
        cmd.Parameters.AddWithValue("@mon", prev_mon_index(cmb_month.SelectedIndex))
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        reader = cmd.ExecuteReader
        ' With no matching row, prev_tds stays 0.
        If reader.Read Then
            prev_tds = Val(reader.Item(0).ToString)
        End If
        reader.Close()
        Return prev_tds
    End Function
    Function tds_status() As String
        ' Sums exclude the selected month and rows with an empty PAN; a_id 24 marks the deduction
        ' lines whose amounts are totalled as TDS.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT sum(s.gross_sal), sum(a.amt) FROM sal_gen s left join sal_gen_dtg a on s.emp_id=a.emp_id and s.mon=a.mon and a.a_id=24 where s.emp_id=@emp_id and s.pan<>'' and s.mon<>@mon", Module1.conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        reader = cmd.ExecuteReader
        Dim tot_salary, tot_tds As Double
        If reader.Read Then
            tot_salary = Val(reader.Item(0).ToString)
            tot_tds = Val(reader.Item(1).ToString)
        End If
        reader.Close()
        ' The result is the text "salary,tds": gross 300000 with no TDS gives "300000,0", while
        ' TDS of 5000 gives "0,5000".
        If tot_tds = 0 Then
            Return tot_salary & "," & tot_tds
        Else
            Return 0 & "," & tot_tds
        End If
    End Function


    Private Sub txt_cl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_cl.GotFocus, txt_el.GotFocus, txt_fl.GotFocus, txt_lwi.GotFocus, txt_sl.GotFocus, txt_w_days.GotFocus, txt_w_off.GotFocus, txt_ot_days.GotFocus, txt_ot_hour.GotFocus, txt_ot_rate.GotFocus
        ' A zero value is cleared on focus, so typing replaces it instead of following a leading
        ' 0.
        If Val(CType(sender, TextBox).Text) = 0 Then
            CType(sender, TextBox).Text = ""
        End If
    End Sub


    ''' <summary>
    ''' col is not read; the leave value comes back as given, so each leave type counts in full.
    ''' </summary>
    Function get_leaves(ByVal col As String, ByVal v As Double) As Double

        Return v
    End Function

    Private Sub txt_w_days_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_w_days.TextChanged, txt_w_off.TextChanged, txt_el.TextChanged, txt_fl.TextChanged, txt_cl.TextChanged, txt_sl.TextChanged, txt_lwi.TextChanged

        ' "Basic" means cal_basic_allowance is writing the boxes itself, so nothing is recomputed.
        If check <> "Basic" Then
            ' -1 marks the days as entered by hand rather than derived from Basic.
            days_against_basic = -1
            If btn_status = "" Then
                Exit Sub
            Else

                ' Present days are worked days plus offs and leaves, less LWI times SYS_LWI_RATE:
                ' 20+4+1 with 2 LWI at 0.5 gives 24.
                txt_p_days.Text = Val(txt_w_days.Text) + Val(txt_w_off.Text) + Val(txt_el.Text) + _
                                  Val(get_leaves("FL", Val(txt_fl.Text))) + Val(get_leaves("CL", Val(txt_cl.Text))) + _
                                  Val(get_leaves("SL", Val(txt_sl.Text))) - (Val(txt_lwi.Text) * Val(SYS_LWI_RATE))

                cal_auto_allow()
                cal()
            End If

        End If

    End Sub

    Private Sub cmb_month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_month.SelectedIndexChanged
        ' The year is refreshed before the day count and employee recalculation run.
        get_year()
        lbl_days.Text = cal_days(cmb_month)
        cell_click()
        cal_employee()

    End Sub

    Private Sub dtg_loan_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_loan.CellClick
        ' A header click gives RowIndex -1, and the resulting exception is swallowed here.
        Try
            If e.ColumnIndex = 1 Then
                Dim obj_adv As New advance
                obj_adv.Text = dtg_loan.Rows(e.RowIndex).Cells(1).Value
                obj_adv.ShowDialog()
            End If

        Catch ex As Exception
        End Try


    End Sub


    Private Sub dtg_allow_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_allow.CellDoubleClick

    End Sub


    Private Sub dtg_allow_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_allow.CellEndEdit, dtg_deduc.CellEndEdit, dtg_loan.CellEndEdit
        ' When SYS_BASIC_DAYS is "Yes", any grid edit first re-derives days from the Basic amount
        ' before totals are recalculated.
        If SYS_BASIC_DAYS = "Yes" Then
            cal_basic_allowance()
        End If
        cal()
    End Sub

    Sub cal_basic_allowance()
        Dim idx As Integer
        Dim basic_days As Double
        Dim sal_date As String
        Dim day_rate As Double

        Try
            ' The date is only parsed, so a month index of 0 or a bad year throws and reaches the
            ' reset in the catch block.
            sal_date = Convert.ToDateTime(("01/" & Format(cmb_month.SelectedIndex, "00") & "/" & year).ToString).Date


            ' Basic 30000 over 30 days gives a day rate of 1000.
            day_rate = Val(txt_basic.Text) / Val(lbl_days.Text)

            check = "Basic"
            idx = get_idx(dtg_allow, "Basic")
            basic_days = 0
            If idx <> -1 Then
                basic_salary_enter = Val(dtg_allow.Rows(idx).Cells(2).Value)
                ' Cells(2) holds the Basic amount, so 24500 at 1000 per day gives 24.5 days.
                basic_days = Math.Round(Val(dtg_allow.Rows(idx).Cells(2).Value) / Val(day_rate), 2)

                ' Days are capped at the month length: 33000 would give 33 days, which is cut to
                ' 30.
                If basic_days > CDbl(lbl_days.Text) Then
                    days_against_basic = CDbl(lbl_days.Text)

                    txt_w_days.Text = lbl_days.Text
                Else
                    days_against_basic = basic_days
                    txt_w_days.Text = basic_days


                End If

                ' Leave fields are cleared so the derived figure alone makes up present days.
                txt_w_off.Text = ""
                txt_el.Text = ""
                txt_fl.Text = ""
                txt_cl.Text = ""
                txt_sl.Text = ""
                txt_lwi.Text = ""

                If basic_days > CDbl(lbl_days.Text) Then
                    txt_p_days.Text = lbl_days.Text
                    days_against_basic = CDbl(lbl_days.Text)
                Else
                    txt_p_days.Text = basic_days
                    days_against_basic = basic_days
                End If

            End If


        Catch ex As Exception
            txt_w_days.Text = 0
            txt_w_off.Text = ""
            txt_el.Text = ""
            txt_fl.Text = ""
            txt_cl.Text = ""
            txt_sl.Text = ""
            txt_lwi.Text = ""
            txt_p_days.Text = 0
        End Try
        ' The flag is reset after both the normal and the failing path, so later manual edits
        ' recalculate again.
        check = ""

    End Sub
    Function get_Sunday() As Integer
        Dim count, sunday_count As Integer
        Dim dtst As Date
        Try

            sunday_count = 0


            ' Each day of the selected month is checked: a 31-day month starting on Sunday gives
            ' 5.
            For count = 1 To System.DateTime.DaysInMonth(year, cmb_month.SelectedIndex)


                dtst = Date.ParseExact(count.ToString & "/" & cmb_month.SelectedIndex & "/" & year, "d/M/yyyy", Nothing)
                If dtst.DayOfWeek = DayOfWeek.Sunday Then
                    sunday_count = sunday_count + 1

                End If

            Next
            Return sunday_count
        Catch ex As Exception
            ' A month index of 0 or any parse failure returns 0 Sundays.
            Return 0

        End Try


    End Function

End Class
