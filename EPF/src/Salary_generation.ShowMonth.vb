' Loads and shows a stored salary record for the employee and month picked on the form, or, when
' none exists, starts a new one from the employee master. cell_click is the central reload: it
' resets the form, then reads sal_gen, the allowance and deduction lines, loans and TDS figures
' into text boxes, grids and form-level fields, fills the two history grids and sets which buttons
' are active. Text box events call cal again, and the present-days total is rebuilt when leave
' fields change, but only while btn_status marks an add or edit. All queries share the form's cmd,
' reader, adp, ds and conn fields, so each reader must be closed before the next command runs.
' delete_increment_in_employee_detail clears a pending increment from employee_detail when the
' salary month matches its date.
Imports MySql.Data.MySqlClient
Imports System.Convert
Partial Public Class Salary_generation
    Inherits System.Windows.Forms.Form

    ''┌──────────────────────────────────────────────────────────────────────────────────────┐
    ''│  This Sub routine Deletes Increment amount in Employee Master(Because of several     │
    ''│  increment flags and don't want the employee to get selected(in list) next           │
    ''│  month. Needs no parameters and does not return anything.                            │
    ''└──────────────────────────────────────────────────────────────────────────────────────┘
    Sub delete_increment_in_employee_detail()
        ' get_idx returns -1 when the allowance grid has no row named "Increment", so nothing is
        ' touched unless that row exists and has a positive amount in column 2.
        Dim idx As Integer
        idx = get_idx(dtg_allow, "Increment")
        If idx <> -1 Then
            If Val(dtg_allow.Rows(idx).Cells(2).Value) > 0 Then
                Dim date1, date2 As Date
                Dim str_date As String = ""
                cmd = New MySqlCommand("Select inc_date from employee_detail where emp_id=@emp_id ", conn)
                cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                reader = cmd.ExecuteReader
                ' If the employee has no row, str_date stays empty and is passed unchanged to the
                ' date conversion below.
                If reader.Read Then
                    str_date = reader(0).ToString
                End If
                reader.Close()
                date1 = Convert.ToDateTime(str_date)
                ' Builds the first day of the selected salary month as a day/month/year string,
                ' using the combo's selected index directly as the month number. For example,
                ' index 4 gives "01/04/" followed by the year. The string is parsed under the
                ' current culture.
                date2 = Convert.ToDateTime("01" & "/" & Format(cmb_month.SelectedIndex, "00") & "/" & year.ToString)
                ' Only the time-free parts are compared, so the increment is cleared only when its
                ' stored date falls on the first of the month being generated.
                If date1.Date = date2.Date Then
                    ' Zeroing inc_amt and moving inc_date to the fixed early date means the same
                    ' increment cannot match any later month.
                    cmd = New MySqlCommand("update employee_detail set inc_date=@inc_date, inc_amt=@inc_amt where emp_id=@emp_id ", conn)
                    cmd.Parameters.AddWithValue("@inc_amt", 0)
                    cmd.Parameters.AddWithValue("@inc_date", Convert.ToDateTime("01/01/1900").Date)
                    cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                    cmd.ExecuteNonQuery()
                End If
            End If
        End If
    End Sub
    Sub cell_click()
        ' A fresh DataSet is made before each Fill into "sal". Filling an existing table would add
        ' rows to the earlier result, and the Rows(0) reads would then see stale data.
        ' btn_status is cleared before clr, whose TextChanged events would otherwise recalculate
        ' and replace ds with the allowance table while an add or edit is still open.
        btn_status = ""
        ds = New DataSet
        ds.Clear()
        clr()
        dtg_allow.Enabled = True
        dtg_deduc.Enabled = True
        incre = 0
        cmd = New MySqlCommand("select * from sal_gen where emp_id=@emp_id and mon=@mon", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        ' The new DataSet holds only the "sal" table, so Tables(0) below is the same table as
        ' Tables("sal").
        adp.Fill(ds, "sal")
        If ds.Tables("sal").Rows.Count > 0 Then
            ' Each column goes through ToString and Val, so a DBNull or non-numeric value shows as
            ' 0 instead of raising an error. The resulting Double is then written back as text.
            txt_basic.Text = Val(ds.Tables(0).Rows(0).Item("basic").ToString)
            txt_daily_salary.Text = Val(ds.Tables(0).Rows(0).Item("one_day_sal").ToString)
            txt_w_days.Text = Val(ds.Tables(0).Rows(0).Item("w_days").ToString)
            txt_w_off.Text = Val(ds.Tables(0).Rows(0).Item("w_off").ToString)
            txt_el.Text = Val(ds.Tables(0).Rows(0).Item("el").ToString)
            txt_lwi.Text = Val(ds.Tables(0).Rows(0).Item("lwi").ToString)
            txt_lic.Text = Val(ds.Tables(0).Rows(0).Item("lic").ToString)
            txt_cl.Text = Val(ds.Tables(0).Rows(0).Item("cl").ToString)
            txt_sl.Text = Val(ds.Tables(0).Rows(0).Item("sl").ToString)
            txt_fl.Text = Val(ds.Tables(0).Rows(0).Item("fl").ToString)
            ' The stored leave counts are also kept in form fields, separate from the text boxes,
            ' which the user may later edit.
            cl_form = Val(ds.Tables(0).Rows(0).Item("cl").ToString)
            sl_form = Val(ds.Tables(0).Rows(0).Item("sl").ToString)
            fl_form = Val(ds.Tables(0).Rows(0).Item("fl").ToString)
            txt_p_days.Text = Val(ds.Tables(0).Rows(0).Item("p_days").ToString)
            txt_ot_hour.Text = Val(ds.Tables(0).Rows(0).Item("ot_hour").ToString)
            txt_ot_days.Text = Val(ds.Tables(0).Rows(0).Item("ot_days").ToString)
            txt_ot_rate.Text = Val(ds.Tables(0).Rows(0).Item("ot_rate").ToString)
            txt_ot_amt.Text = Val(ds.Tables(0).Rows(0).Item("ot_amt").ToString)
            txt_adv_bonus.Text = Val(ds.Tables(0).Rows(0).Item("adv_bonus").ToString)
            txt_gross_sal.Text = Val(ds.Tables(0).Rows(0).Item("gross_sal").ToString)
            txt_tot_ded.Text = Val(ds.Tables(0).Rows(0).Item("tot_ded").ToString)
            txt_net_pay.Text = Val(ds.Tables(0).Rows(0).Item("net_pay").ToString)
            txt_lic_amount.Text = Val(ds.Tables(0).Rows(0).Item("lic_amount").ToString)
            cal_basic = Val(ds.Tables(0).Rows(0).Item("cal_basic").ToString)
            epf_sal = Val(ds.Tables(0).Rows(0).Item("epf_sal").ToString)
            arrear = Val(ds.Tables(0).Rows(0).Item("arrear").ToString)
            ESI = Val(ds.Tables(0).Rows(0).Item("esi").ToString)
            Esi_sal = Val(ds.Tables(0).Rows(0).Item("esi_sal").ToString)

            txt_remarks.Text = ds.Tables(0).Rows(0).Item("remarks").ToString
            txt_exp.Text = Val(ds.Tables(0).Rows(0).Item("exp").ToString)
            txt_sp.Text = Val(ds.Tables(0).Rows(0).Item("sp").ToString)
            txt_ctc.Text = Val(ds.Tables(0).Rows(0).Item("ctc").ToString)
            txt_tds_less.Text = Val(ds.Tables(0).Rows(0).Item("tds_prev").ToString)
            ' Only the exact text "Yes" ticks the box. Any other value, including an empty one,
            ' leaves it unticked.
            If ds.Tables(0).Rows(0).Item("esi_arrear").ToString = "Yes" Then
                chk_Cut_ESI_on_Arrear.Checked = True
            Else
                chk_Cut_ESI_on_Arrear.Checked = False
            End If
            ' Reads tds_prev from the month given by prev_mon_index, so the previous-month TDS box
            ' comes from the earlier record. It stays as clr left it when that month has no row.
            ds = New DataSet
            ds.Clear()
            cmd = New MySqlCommand("select tds_prev from sal_gen where emp_id=@emp_id and mon=@mon", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", prev_mon_index(cmb_month.SelectedIndex))
            adp.SelectCommand = cmd
            adp.Fill(ds, "sal")
            If ds.Tables("sal").Rows.Count > 0 Then
                txt_tds_prev.Text = Val(ds.Tables(0).Rows(0).Item("tds_prev").ToString)
            End If

            ds = New DataSet
            ds.Clear()
            ' The left join keeps salary lines whose allowance id has no master row. Such lines
            ' come back with null name, esi and epf values. The status column decides which grid
            ' each line goes to.
            cmd = New MySqlCommand("select a.id, a.name, s.amt as amt, s.status, a.esi,a.epf from sal_gen_dtg s left join allowance_master a on a.id=s.a_id where s.emp_id=@emp_id and s.mon=@mon order by a.name ", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds, "sal")
            For i As Integer = 0 To ds.Tables("sal").Rows.Count - 1
                If ds.Tables("sal").Rows(i).Item("status") = "Allowance" Then
                    dtg_allow.Rows.Add()
                    dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(0).Value = ds.Tables("sal").Rows(i).Item("id")
                    dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(1).Value = ds.Tables("sal").Rows(i).Item("name")
                    dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(2).Value = Math.Round(Val(ds.Tables("sal").Rows(i).Item("amt")))
                    dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(3).Value = ds.Tables("sal").Rows(i).Item("esi").ToString
                    dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(4).Value = ds.Tables("sal").Rows(i).Item("epf").ToString

                    ' When SYS_BASIC_DAYS is "No", the Basic amount is locked and shown in red so
                    ' it cannot be typed over.
                    If SYS_BASIC_DAYS = "No" Then
                        If ds.Tables("sal").Rows(i).Item("name").ToString = "Basic" Then
                            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(2).ReadOnly = True
                            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(2).Style.ForeColor = Color.Red
                            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(2).Style.SelectionForeColor = Color.Red
                        End If
                    End If
                    ' incre starts at 0 for every reload and takes the rounded Increment amount
                    ' when such a line is present.
                    If ds.Tables("sal").Rows(i).Item("name") = "Increment" Then
                        incre = Math.Round(ds.Tables("sal").Rows(i).Item("amt"))
                    End If
                Else
                    dtg_deduc.Rows.Add()
                    dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(0).Value = ds.Tables("sal").Rows(i).Item("id")
                    dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(1).Value = ds.Tables("sal").Rows(i).Item("name")
                    dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(2).Value = Math.Round(Val(ds.Tables("sal").Rows(i).Item("amt")))
                    ' In VB, And binds tighter than Or, so PF and ESI rows are always locked,
                    ' while a TDS row is locked only when SYS_TDS is "Yes".
                    If ds.Tables("sal").Rows(i).Item("name").ToString = "PF" Or ds.Tables("sal").Rows(i).Item("name").ToString = "ESI" Or ds.Tables("sal").Rows(i).Item("name").ToString = "TDS" And SYS_TDS = "Yes" Then
                        dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(2).ReadOnly = True
                        dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(2).Style.SelectionForeColor = Color.Red
                        dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(2).Style.ForeColor = Color.Red
                    End If
                End If
            Next
            ' fill_loan has to build the loan grid first. The stored installments are then laid
            ' over it by matching lid against column 0, and loans with no stored row keep what
            ' fill_loan put there.
            fill_loan()
            cmd = New MySqlCommand("SELECT s.lid, s.ins, s.loan_add FROM sal_gen_loan s where s.emp_id=@emp_id and s.mon=@mon", conn)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            reader = cmd.ExecuteReader
            While reader.Read
                For j As Integer = 0 To dtg_loan.Rows.Count - 1
                    If dtg_loan.Rows(j).Cells(0).Value = reader("lid").ToString Then
                        dtg_loan.Rows(j).Cells(2).Value = Val(reader("ins").ToString)
                        dtg_loan.Rows(j).Cells(3).Value = Val(reader("loan_add").ToString)
                    End If
                Next
            End While
            reader.Close()

            ' At most the first tds_cal row for the employee and month is read into the form-level
            ' TDS fields. If no row exists, those fields keep their earlier values.
            cmd = New MySqlCommand("SELECT * FROM tds_cal t where t.emp_id=@emp_id and t.mon=@mon", conn)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            reader = cmd.ExecuteReader
            If reader.Read Then
                tds_amount_on = Val(reader("amount_on").ToString)
                tds_tax = Val(reader("tax").ToString)
                tds_sur = Val(reader("sur").ToString)
                tds_tax_pay = Val(reader("tax_pay").ToString)
                tds_less = Val(reader("less").ToString)
                tds_edu_cess = Val(reader("edu_cess").ToString)
            End If
            reader.Close()

            fill_grid_pf()
            fill_tds()
            ' An existing record can be edited or deleted but not added again. Save and cancel
            ' stay off until an edit begins.
            btn_edit.Enabled = True
            btn_delete.Enabled = True
            btn_add.Enabled = False
            btn_cancel.Enabled = False
            btn_save.Enabled = False
            enbl(True)

        Else 'If salary is not generated earlier
            ' The previous-month TDS lookup runs even for a new record, so the carried-forward
            ' figure is available before generating.
            ds = New DataSet
            ds.Clear()
            cmd = New MySqlCommand("select tds_prev from sal_gen where emp_id=@emp_id and mon=@mon", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", prev_mon_index(cmb_month.SelectedIndex))
            adp.SelectCommand = cmd
            adp.Fill(ds, "sal")
            If ds.Tables("sal").Rows.Count > 0 Then
                txt_tds_prev.Text = Val(ds.Tables(0).Rows(0).Item("tds_prev").ToString)
            End If
            ' basic_pay is read by position (column 0), while ctc and daily_wages are read by
            ' name. Changing the column order in the query would change which value reaches
            ' txt_basic.
            cmd = New MySqlCommand("select basic_pay,ctc,daily_wages from employee_detail where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            reader = cmd.ExecuteReader
            If reader.Read Then
                txt_basic.Text = Val(reader(0).ToString)
                txt_ctc.Text = Val(reader("ctc").ToString)
                txt_daily_salary.Text = Val(reader("daily_wages").ToString)
            End If
            reader.Close()
            btn_edit.Enabled = False
            btn_delete.Enabled = False
            btn_save.Enabled = False
            btn_add.Enabled = True
            btn_cancel.Enabled = False
            ' A new record takes its allowance and deduction lines from fill_allowance and
            ' fill_deduction rather than from sal_gen_dtg.
            fill_allowance()
            fill_deduction()
            fill_grid_pf()
            fill_tds()
            enbl(True)
        End If
    End Sub
    ''' <summary>
    ''' Lists every month's stored amount for allowance id 21 for this employee, in mon order, and
    ''' totals them. Rows are appended to dtg_pf without clearing it first.
    ''' </summary>
    Sub fill_grid_pf()
        Dim pf_sum As Double = 0
        cmd = New MySqlCommand("SELECT s.mon, s.amt FROM sal_gen_dtg s where s.emp_id=@emp_id and s.a_id=21 order by mon", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        reader = cmd.ExecuteReader
        While reader.Read
            dtg_pf.Rows.Add()
            dtg_pf.Rows(dtg_pf.Rows.Count - 1).Cells(0).Value = get_mon_name(Val(reader("mon").ToString))
            dtg_pf.Rows(dtg_pf.Rows.Count - 1).Cells(1).Value = Val(reader("amt").ToString)
            ' Val turns a null amount into 0, so the total counts only numeric amounts. For
            ' example, stored amounts 1800, 1800 and an empty value give 3600.
            pf_sum = pf_sum + Val(reader("amt").ToString)
        End While
        reader.Close()
        txt_pf_tot.Text = pf_sum
    End Sub
    ''' <summary>
    ''' Same pattern as fill_grid_pf, but for allowance id 24. Rows go into dtg_tds and their sum
    ''' into txt_tds_total.
    ''' </summary>
    Sub fill_tds()
        Dim tds_sum As Double = 0
        cmd = New MySqlCommand("SELECT s.mon, s.amt FROM sal_gen_dtg s where s.emp_id=@emp_id and s.a_id=24 order by mon", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        reader = cmd.ExecuteReader
        While reader.Read
            dtg_tds.Rows.Add()
            dtg_tds.Rows(dtg_tds.Rows.Count - 1).Cells(0).Value = get_mon_name(Val(reader("mon").ToString))
            dtg_tds.Rows(dtg_tds.Rows.Count - 1).Cells(1).Value = Val(reader("amt").ToString)
            tds_sum = tds_sum + Val(reader("amt").ToString)
        End While
        reader.Close()
        txt_tds_total.Text = tds_sum
    End Sub

    ''' <summary>
    ''' Cancel discards unsaved edits by reloading the whole record from the database and resetting
    ''' the buttons.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        cell_click()
    End Sub

    ''' <summary>
    ''' A change to any of the three overtime inputs triggers a full recalculation through cal.
    ''' </summary>
    Private Sub txt_ot_hour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ot_hour.TextChanged, txt_ot_days.TextChanged, txt_ot_rate.TextChanged
        cal()
    End Sub

    Private Sub dtg_deduc_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_deduc.CellContentClick

    End Sub

    Private Sub dtg_loan_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_loan.CellContentClick

    End Sub
    ''' <summary>
    ''' Shared Leave handler for the day and leave boxes. It compares the computed present days with
    ''' the month's day count in lbl_days.
    ''' </summary>
    Private Sub txt_w_days_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_w_days.Leave, txt_el.Leave, txt_w_off.Leave, txt_cl.Leave, txt_sl.Leave, txt_fl.Leave, txt_lwi.Leave
        'Validation Added on 15-12-11
        If Val(txt_p_days.Text) > Val(lbl_days.Text) Then    'No. of Days Validation
            ' The message is shown and focus goes back to whichever box raised the event, so the
            ' user stays on the field that pushed the total over.
            MsgBox("Entered Days Should Not Be More Than No. of Days In The Month", MsgBoxStyle.Critical)
            CType(sender, TextBox).Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Each edit of the basic amount recalculates the salary.
    ''' </summary>
    Private Sub txt_basic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_basic.TextChanged

        cal()

    End Sub

    Private Sub lnk1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk1.LinkClicked

        ' Opens the student_atten form as a modal dialog. This form waits until it is closed.
        Dim student_atten As New student_atten()
        student_atten.ShowDialog()
    End Sub

    Private Sub btn_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_find.Click
        ' FINDVAR tells the shared find_record dialog which search to run. After it closes, the
        ' month change handler reloads the form for whatever was picked.
        FINDVAR = "Sal_Gen"
        find_record.ShowDialog()
        cmb_month_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub txt_emp_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_emp_code.TextChanged

    End Sub

    Private Sub Salary_generation_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
        btn_add.Focus()
    End Sub
    Private Sub dtg_allow_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_allow.CellContentClick

    End Sub

    Private Sub txt_tds_less_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tds_less.Leave

    End Sub

    Private Sub txt_tds_less_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tds_less.TextChanged
        ' The TDS deduction box recalculates on every keystroke. Its Leave handler does nothing.
        cal()

    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chk_Cut_ESI_on_Arrear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Cut_ESI_on_Arrear.CheckedChanged
        ' Ticking or clearing the ESI-on-arrear option recalculates, so the ESI figure reflects
        ' the new choice at once.
        cal()

    End Sub

    Private Sub txt_remarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_remarks.TextChanged

    End Sub

    Private Sub txt_lic_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_lic.TextChanged
        ' Nothing happens while check is "Basic". Otherwise days_against_basic is reset to -1 even
        ' outside add or edit mode.
        If check <> "Basic" Then

            days_against_basic = -1
            ' An empty btn_status means no add or edit is open. This covers the loading done by
            ' cell_click, so fields filled from a stored record are not recalculated.
            If btn_status = "" Then Exit Sub
            ' Present days are the working days, weekly offs and EL plus whatever get_leaves
            ' returns for FL, CL and SL, minus LWI days weighted by SYS_LWI_RATE. For example, 20
            ' + 4 + 1 with leaves adding 2, and 2 LWI days at rate 0.5, gives 27 - 1 = 26.
            txt_p_days.Text = Val(txt_w_days.Text) + Val(txt_w_off.Text) + Val(txt_el.Text) + Val(get_leaves("FL", Val(txt_fl.Text))) + Val(get_leaves("CL", Val(txt_cl.Text))) + Val(get_leaves("SL", Val(txt_sl.Text))) - Val(txt_lwi.Text) * Val(SYS_LWI_RATE)

            ' Automatic allowances are refreshed from the new day count first, so cal then totals
            ' the updated amounts.
            cal_auto_allow()
            cal()
        End If
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub txt_tot_ded_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tot_ded.TextChanged

    End Sub

    Private Sub txt_daily_salary_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_daily_salary.TextChanged

    End Sub
End Class
