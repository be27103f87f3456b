' Validates and stores one employee's salary for the month chosen in cmb_month. It writes the
' header row to sal_gen, allowance and deduction lines to sal_gen_dtg, loan installments to
' sal_gen_loan and, optionally, tax figures to tds_cal. When btn_status is "UPDATE", every loan
' row is first checked against its balance; then the month's stored rows are deleted and their
' loan and basic-pay effects are reversed before the same inserts run again. Loan balances in
' loan_assign and pay fields in employee_detail are adjusted alongside, and the month's day_wise
' rows are marked confirmed. All statements share the form-level conn, cmd, reader, adp and ds, so
' each reader must be closed before the next command runs on conn.
Imports MySql.Data

Partial Public Class Salary_generation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check that can reject the save runs before the first delete or insert, so a rejected
    ''' click leaves the database untouched.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Index 0 of cmb_month is treated as no month chosen, so indexes 1 to 12 serve directly as
        ' the month number in every query and date string below.
        If cmb_month.SelectedIndex = 0 Then
            MsgBox("Select Any Month", MsgBoxStyle.Critical)
            cmb_month.Focus()
        Else


            ' Val returns 0 for text that is not a number, so an empty present-days box passes
            ' this check.
            If Val(txt_p_days.Text) > Val(lbl_days.Text) Then
                MsgBox("Entered Days Should Not Be More Than No. of Days In The Month", MsgBoxStyle.Critical)
            Else

                Try
                    ' Builds the month's last date as day/month/year text, using cal_days_m's
                    ' result formatted to two digits as the day and the combo index as the month.
                    ' The text is parsed with the current culture's date settings, so the
                    ' day-first order depends on them. Any exception in this block, such as a
                    ' failed parse, is caught below, and the save continues without the
                    ' joining-date check.
                    Dim ser_dt1 As Date = Convert.ToDateTime(Format(cal_days_m(MonthName(cmb_month.SelectedIndex, False), year), "00") + "/" + Format(cmb_month.SelectedIndex, "00") + "/" + year)
                    Dim datediff As TimeSpan = ser_dt1.Date - Convert.ToDateTime(lbl_doj.Text).Date

                    Dim selected_mon_last_date As String = Format(cal_days_m(MonthName(cmb_month.SelectedIndex, False), year), "00") + "/" + Format(cmb_month.SelectedIndex, "00") + "/" + year
                    ' When the joining date shows 01/01/1900, the days-since-joining limit is
                    ' skipped.
                    If lbl_doj.Text <> "01/01/1900" Then
                        ' Adding one counts both the joining day and the month's last day: joining
                        ' on the 10th of a month ending on the 30th gives a difference of 20, so
                        ' 21 days.
                        Dim days_from_doj As Integer = CInt(datediff.TotalDays + 1)
                        ' The seven day-count boxes are summed and must fit within the days since
                        ' joining; with 21 days allowed, 18 worked plus 4 off gives 22 and rejects
                        ' the save.
                        If (Val(txt_w_days.Text) + Val(txt_w_off.Text) + Val(txt_el.Text) + Val(txt_cl.Text) + Val(txt_lwi.Text) + Val(txt_sl.Text) + Val(txt_fl.Text)) > days_from_doj Then
                            MsgBox("Working Days Should Be less than Days From Date of Joining", MsgBoxStyle.Critical)

                            Exit Sub
                        End If

                    End If

                Catch ex As Exception

                End Try


                ' The birth date is read after the stored rows are removed below, so it is checked
                ' here while nothing has been changed yet.
                Dim dob_chk As Date
                If Not Date.TryParse(txt_age.Text, dob_chk) Then
                    MsgBox("Enter A Valid Date of Birth", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                If btn_status = "UPDATE" Then
                    ' The stored installment is added back, so each proposed installment is
                    ' compared with the balance as it stood before this month was applied. With
                    ' bal 1000 after an old installment of 200 and no additions, a new installment
                    ' of 1100 is tested as 1000 < 900, which is false, so it passes. Cell 0 holds
                    ' the loan id, cell 2 the installment and cell 3 the amount added to the loan.
                    For a = 0 To dtg_loan.Rows.Count - 1
                        Dim loan_old_installment As Double = 0
                        Dim old_loan_add As Double = 0
                        cmd = New MySqlClient.MySqlCommand("select ins, loan_add from sal_gen_loan where emp_id=@emp_id and mon=@mon and lid=@lid", conn)
                        cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                        cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                        cmd.Parameters.AddWithValue("lid", Val(dtg_loan.Rows(a).Cells(0).Value))
                        reader = cmd.ExecuteReader
                        ' If the month has no stored row for this loan, both old values stay 0 and
                        ' the check behaves like a first save.
                        If reader.Read Then
                            loan_old_installment = Val(reader("ins").ToString)
                            old_loan_add = Val(reader("loan_add").ToString)
                        End If
                        reader.Close()

                        cmd = New MySqlClient.MySqlCommand("select bal from loan_assign where lid=@lid and emp_id=@emp_id", conn)
                        cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                        cmd.Parameters.AddWithValue("lid", Val(dtg_loan.Rows(a).Cells(0).Value))
                        reader = cmd.ExecuteReader
                        If reader.Read Then
                            Dim bal As Double = reader("bal").ToString
                            bal = bal + Val(dtg_loan.Rows(a).Cells(3).Value) - old_loan_add
                            If Val(bal) < Val(dtg_loan.Rows(a).Cells(2).Value) - loan_old_installment Then
                                MsgBox("Installment Should Not Be Greater Than Balance Amount", MsgBoxStyle.Critical)
                                dtg_loan.CurrentCell = dtg_loan.Item(1, a)
                                ' The reader is closed before leaving because the shared
                                ' connection allows only one open reader, and later commands on
                                ' conn would otherwise fail.
                                reader.Close()
                                Exit Sub
                            End If
                        End If
                        reader.Close()
                    Next
                    ' The month's stored rows are matched by emp_id and month index only, with no
                    ' year in the condition; the inserts further down then rewrite them from the
                    ' form.
                    cmd = New MySqlClient.MySqlCommand("delete from sal_gen where emp_id=@emp_id and mon=@mon", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.ExecuteNonQuery()

                    cmd = New MySqlClient.MySqlCommand("delete from sal_gen_dtg where emp_id=@emp_id and mon=@mon", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.ExecuteNonQuery()

                    cmd = New MySqlClient.MySqlCommand("delete from tds_cal where emp_id=@emp_id and mon=@mon", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.ExecuteNonQuery()


                    ' The saved loan rows are read into a DataSet before sal_gen_loan is cleared
                    ' at the end of this branch, because the reversal below needs their old
                    ' installment and addition amounts.
                    ds = New DataSet
                    ds.Clear()
                    cmd = New MySqlClient.MySqlCommand("select lid, ins, loan_add from sal_gen_loan where emp_id=@emp_id and mon=@mon", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    adp.SelectCommand = cmd
                    adp.Fill(ds, "loan")

                    For loa_i = 0 To ds.Tables("loan").Rows.Count - 1
                        ' Undoes what the earlier save applied by removing the added amount and
                        ' giving back the installment. For example, bal 800 with ins 200 and
                        ' loan_add 0 returns to 1000, so the new installment applied later is not
                        ' deducted twice.
                        cmd = New MySqlClient.MySqlCommand("update loan_assign set amt=amt-@loan_add, bal=(bal-@loan_add)+@ins where lid=@lid and emp_id=@emp_id", conn)
                        cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                        ' lid, ins and loan_add all come from saved row loa_i, so the reversal
                        ' does not depend on the grid's rows or their order.
                        cmd.Parameters.AddWithValue("lid", Val(ds.Tables("loan").Rows(loa_i).Item("lid")))
                        cmd.Parameters.AddWithValue("ins", Val(ds.Tables("loan").Rows(loa_i).Item("ins")))
                        cmd.Parameters.AddWithValue("loan_add", Val(ds.Tables("loan").Rows(loa_i).Item("loan_add")))
                        cmd.ExecuteNonQuery()
                    Next

                    ' Takes the form-level incre off basic_pay before the new basic and increment
                    ' are written near the end.
                    cmd = New MySqlClient.MySqlCommand("update employee_detail set basic_pay=basic_pay-@incre where emp_id=@emp_id  ", conn)
                    cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("@incre", incre)
                    cmd.ExecuteNonQuery()
                    delete_increment_in_employee_detail()

                    ' This delete must come after the DataSet fill above; removing these rows
                    ' earlier would leave nothing to reverse.
                    cmd = New MySqlClient.MySqlCommand("delete from sal_gen_loan where emp_id=@emp_id and mon=@mon", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.ExecuteNonQuery()
                Else
                    ' A new save has no earlier installment to add back, so each row's balance
                    ' plus added amount must cover its installment. For example, bal 500 with 300
                    ' added allows an installment of up to 800.
                    For IM = 0 To dtg_loan.Rows.Count - 1
                        Dim bal As Double = 0
                        cmd = New MySqlClient.MySqlCommand("select bal from loan_assign where lid=@lid and emp_id=@emp_id", conn)
                        cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                        cmd.Parameters.AddWithValue("lid", Val(dtg_loan.Rows(IM).Cells(0).Value))
                        reader = cmd.ExecuteReader
                        If reader.Read Then
                            bal = reader("bal").ToString
                            bal = bal + Val(dtg_loan.Rows(IM).Cells(3).Value)
                            If Val(bal) < Val(dtg_loan.Rows(IM).Cells(2).Value) Then
                                MsgBox("Installment Should Not Be Greater Than Balance Amount", MsgBoxStyle.Critical)
                                dtg_loan.CurrentCell = dtg_loan.Item(1, IM)
                                reader.Close()
                                Exit Sub
                            End If
                        End If
                        reader.Close()
                    Next


                End If

                ' Parameters are matched by name, so they are added in a different order from the
                ' column list. Every name in the values list still needs a value before
                ' ExecuteNonQuery runs.
                cmd = New MySqlClient.MySqlCommand("insert into sal_gen(emp_id, mon, basic, w_days, w_off, el, cl, lwi, sl, fl, p_days, ot_hour, ot_days, ot_rate, ot_amt, gross_sal, tot_ded, net_pay, epf_sal, date1, pan, mon_days, year1, cal_basic, ot, ett, tss, arrear, ett_sal, tss_sal, esi, remarks, esi_sal, adv_bonus, tds, incre, sp, exp, vpf,ctc,tds_prev,tds_actual,tds_last,esi_arrear,lic,lic_amount,one_day_sal) values(@emp_id, @mon, @basic, @w_days, @w_off, @el, @cl, @lwi, @sl, @fl, @p_days, @ot_hour, @ot_days, @ot_rate, @ot_amt, @gross_sal, @tot_ded, @net_pay, @epf_sal, @date1, @pan, @mon_days, @year1, @cal_basic, @ot, @ett, @tss, @arrear, @ett_sal, @tss_sal, @esi, @remarks, @esi_sal, @adv_bonus, @tds, @incre, @sp, @exp, @vpf,@ctc,@tds_prev,@tds_actual,@tds_last,@esi_arrear,@lic,@lic_amount,@one_day_sal)", conn)
                cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("basic", Val(txt_basic.Text))
                cmd.Parameters.AddWithValue("w_days", Val(txt_w_days.Text))
                cmd.Parameters.AddWithValue("w_off", Val(txt_w_off.Text))
                cmd.Parameters.AddWithValue("el", Val(txt_el.Text))
                cmd.Parameters.AddWithValue("cl", Val(txt_cl.Text))
                cmd.Parameters.AddWithValue("lwi", Val(txt_lwi.Text))
                cmd.Parameters.AddWithValue("sl", Val(txt_sl.Text))
                cmd.Parameters.AddWithValue("fl", Val(txt_fl.Text))
                cmd.Parameters.AddWithValue("p_days", Val(txt_p_days.Text))
                cmd.Parameters.AddWithValue("ot_hour", Val(txt_ot_hour.Text))
                cmd.Parameters.AddWithValue("ot_days", Val(txt_ot_days.Text))
                cmd.Parameters.AddWithValue("ot_rate", Val(txt_ot_rate.Text))
                cmd.Parameters.AddWithValue("ot_amt", Val(txt_ot_amt.Text))
                cmd.Parameters.AddWithValue("gross_sal", Val(txt_gross_sal.Text))
                cmd.Parameters.AddWithValue("tot_ded", Val(txt_tot_ded.Text))
                cmd.Parameters.AddWithValue("net_pay", Val(txt_net_pay.Text))
                cmd.Parameters.AddWithValue("epf_sal", epf_sal)
                ' date1 is the first day of the selected month, built in the same day-first way as
                ' the last date above.
                cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" + Format(cmb_month.SelectedIndex, "00") + "/" + year).ToString).Date)
                cmd.Parameters.AddWithValue("pan", txt_pan.Text)
                cmd.Parameters.AddWithValue("mon_days", Val(lbl_days.Text))
                cmd.Parameters.AddWithValue("year1", Val(year))
                cmd.Parameters.AddWithValue("cal_basic", cal_basic)
                cmd.Parameters.AddWithValue("ctc", Val(txt_ctc.Text))


                ' Each lookup by name treats -1 from get_idx as the row being absent and then
                ' stores 0. The ot column receives the PF row's amount, and the same value stays
                ' in the shared ot for get_367 below.
                Dim idx As Integer = get_idx(dtg_deduc, "PF")
                If idx <> -1 Then
                    ot = dtg_deduc.Rows(idx).Cells(2).Value
                    cmd.Parameters.AddWithValue("ot", ot)
                Else
                    ot = 0
                    cmd.Parameters.AddWithValue("ot", ot)
                End If

                idx = get_idx(dtg_deduc, "VPF")
                If idx <> -1 Then
                    cmd.Parameters.AddWithValue("vpf", dtg_deduc.Rows(idx).Cells(2).Value)
                Else
                    cmd.Parameters.AddWithValue("vpf", 0)
                End If


                cmd.Parameters.AddWithValue("esi", ESI)

                cmd.Parameters.AddWithValue("esi_sal", Esi_sal)

                cmd.Parameters.AddWithValue("remarks", txt_remarks.Text)


                ' Age is counted in whole years to the first day of the month by dividing the day
                ' count by 365 and flooring it: 21,200 days gives 58.08, so 58.
                Dim age_diff As TimeSpan = Convert.ToDateTime(("01/" + Format(cmb_month.SelectedIndex, "00") + "/" + year).ToString).Date - Convert.ToDateTime(txt_age.Text).Date
                Dim days1 As Integer
                Dim dat1 As String = "01/" + Format(cmb_month.SelectedIndex, "00") + "/" + year
                ' This is an exact text comparison: only this precise string gives an age of 0,
                ' while any other form of the same date goes through the division.
                If txt_age.Text = "01/01/1900 12:00:00 AM" Then
                    days1 = 0

                Else
                    days1 = Math.Floor(age_diff.TotalDays / 365)
                End If


                ' When epf_no_pen_fund is set, the age passed on is fixed at 58 whatever the birth
                ' date.
                If epf_no_pen_fund = True Then
                    days1 = 58
                End If
                ' get_833 and get_367 each return comma-separated text: the first item goes to the
                ' *_sal column and the second to the amount. get_367 also receives the PF amount
                ' in ot and get_833's amount. Both are called even when the EPF status is not
                ' "Yes", in which case zeros are stored instead.
                Dim ett_arr() As String = get_833(Val(days1), cal_basic_epf, 0, dat1).Split(",")
                Dim tss_arr() As String = get_367(Val(days1), cal_basic_epf, 0, ot, ett_arr(1), dat1).Split(",")

                If txt_chk_epf_status.Text = "Yes" Then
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
                cmd.Parameters.AddWithValue("adv_bonus", Val(txt_adv_bonus.Text))

                ' tds_prev is taken from txt_tds_less, and tds_last (further down) from
                ' txt_tds_prev, so box names and column names do not pair up by name.
                idx = get_idx(dtg_deduc, "TDS")
                If idx <> -1 Then
                    cmd.Parameters.AddWithValue("tds", Val(dtg_deduc.Rows(idx).Cells(2).Value))
                    cmd.Parameters.AddWithValue("tds_prev", Val(txt_tds_less.Text))
                    cmd.Parameters.AddWithValue("tds_actual", tds_tot_mon)
                Else
                    cmd.Parameters.AddWithValue("tds", 0)
                    cmd.Parameters.AddWithValue("tds_prev", 0)
                    cmd.Parameters.AddWithValue("tds_actual", 0)
                End If

                ' The same Increment row is looked up again below for basic_pay and the increment
                ' date.
                idx = get_idx(dtg_allow, "Increment")
                If idx <> -1 Then
                    cmd.Parameters.AddWithValue("incre", Val(dtg_allow.Rows(idx).Cells(2).Value))
                Else
                    cmd.Parameters.AddWithValue("incre", 0)
                End If

                cmd.Parameters.AddWithValue("sp", Val(txt_sp.Text))
                cmd.Parameters.AddWithValue("exp", Val(txt_exp.Text))
                cmd.Parameters.AddWithValue("tds_last", Val(txt_tds_prev.Text))

                If chk_Cut_ESI_on_Arrear.Checked = True Then
                    cmd.Parameters.AddWithValue("esi_arrear", "Yes")
                Else
                    cmd.Parameters.AddWithValue("esi_arrear", "No")
                End If
                cmd.Parameters.AddWithValue("lic", Val(txt_lic.Text))
                cmd.Parameters.AddWithValue("lic_amount", Val(txt_lic_amount.Text))

                cmd.Parameters.AddWithValue("one_day_sal", Val(txt_daily_salary.Text))

                cmd.ExecuteNonQuery()

                ' A tds_cal row is written only when SYS_TDS is "Yes", using the form-level tds_*
                ' values; in update mode the old row was deleted above regardless of this setting.
                If SYS_TDS = "Yes" Then
                    cmd = New MySqlClient.MySqlCommand("insert into tds_cal(emp_id,mon,amount_on,tax,less,edu_cess,sur,tax_pay) values(@emp_id,@mon,@amount_on,@tax,@less,@edu_cess,@sur,@tax_pay)", conn)
                    cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
                    cmd.Parameters.AddWithValue("@amount_on", Val(tds_amount_on))
                    cmd.Parameters.AddWithValue("@tax", Val(tds_tax))
                    cmd.Parameters.AddWithValue("@less", Val(tds_less))
                    cmd.Parameters.AddWithValue("@edu_cess", Val(tds_edu_cess))
                    cmd.Parameters.AddWithValue("@sur", Val(tds_sur))
                    cmd.Parameters.AddWithValue("@tax_pay", Val(tds_tax_pay))
                    cmd.ExecuteNonQuery()
                End If

                ' Allowances and deductions share sal_gen_dtg and are told apart by status; cell 0
                ' is the item id and cell 2 the amount, as in the lookups above.
                For i = 0 To dtg_allow.Rows.Count - 1

                    cmd = New MySqlClient.MySqlCommand("insert into sal_gen_dtg (emp_id, mon, a_id, amt, status, year1) values(@emp_id, @mon, @a_id, @amt, @status, @year1)", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.Parameters.AddWithValue("a_id", Val(dtg_allow.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("amt", Val(dtg_allow.Rows(i).Cells(2).Value))
                    cmd.Parameters.AddWithValue("status", "Allowance")
                    cmd.Parameters.AddWithValue("year1", Val(year))
                    cmd.ExecuteNonQuery()

                Next

                For i = 0 To dtg_deduc.Rows.Count - 1

                    cmd = New MySqlClient.MySqlCommand("insert into sal_gen_dtg (emp_id, mon, a_id, amt, status, year1) values(@emp_id, @mon, @a_id, @amt, @status, @year1)", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.Parameters.AddWithValue("a_id", Val(dtg_deduc.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("amt", Val(dtg_deduc.Rows(i).Cells(2).Value))
                    cmd.Parameters.AddWithValue("status", "Deduction")
                    cmd.Parameters.AddWithValue("year1", Val(year))
                    cmd.ExecuteNonQuery()

                Next

                ''----------------Loan ---------------------
                For i = 0 To dtg_loan.Rows.Count - 1

                    ' Records this month's installment and addition for each loan; a later update
                    ' reads these rows back to reverse them.
                    cmd = New MySqlClient.MySqlCommand("insert into sal_gen_loan (emp_id, mon, lid, ins, loan_add, year1) values(@emp_id, @mon, @lid, @ins, @loan_add, @year1)", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
                    cmd.Parameters.AddWithValue("lid", Val(dtg_loan.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("ins", Val(dtg_loan.Rows(i).Cells(2).Value))
                    cmd.Parameters.AddWithValue("loan_add", Val(dtg_loan.Rows(i).Cells(3).Value))
                    cmd.Parameters.AddWithValue("year1", Val(year))
                    cmd.ExecuteNonQuery()

                    ' Applies the month to the loan: the added amount raises amt and bal, the
                    ' installment lowers bal, and ins is replaced only when a nonzero installment
                    ' is given. For example, bal 1000 with 500 added and ins 200 becomes 1300.
                    cmd = New MySqlClient.MySqlCommand("update loan_assign set amt=amt+@loan_add, ins=if(@ins<>0,@ins,ins), bal=(bal+@loan_add)-@ins where lid=@lid and emp_id=@emp_id", conn)
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("lid", Val(dtg_loan.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("ins", Val(dtg_loan.Rows(i).Cells(2).Value))
                    cmd.Parameters.AddWithValue("loan_add", Val(dtg_loan.Rows(i).Cells(3).Value))
                    cmd.ExecuteNonQuery()


                Next

                ' basic_pay is set from the basic box plus this month's increment, not from the
                ' stored value, so with no increment the box value is written as is.
                cmd = New MySqlClient.MySqlCommand("update employee_detail set basic_pay=@basic_pay+@incre,daily_wages=@daily_wages where emp_id=@emp_id  ", conn)
                cmd.Parameters.AddWithValue("@daily_wages", Trim(txt_daily_salary.Text))
                cmd.Parameters.AddWithValue("@basic_pay", txt_basic.Text)
                cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                idx = get_idx(dtg_allow, "Increment")
                If idx <> -1 Then
                    cmd.Parameters.AddWithValue("@incre", Val(dtg_allow.Rows(idx).Cells(2).Value))
                Else
                    cmd.Parameters.AddWithValue("@incre", 0)
                End If

                cmd.ExecuteNonQuery()

                ' idx still points at the Increment row found just above. The increment date and
                ' amount change only when that row holds a positive value; otherwise the earlier
                ' increment record stays in place.
                If idx <> -1 Then
                    If Val(dtg_allow.Rows(idx).Cells(2).Value) > 0 Then
                        cmd = New MySqlClient.MySqlCommand("update employee_detail set inc_date=@date1, inc_amt=@inc_amt where emp_id=@emp_id  ", conn)
                        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                        cmd.Parameters.AddWithValue("@date1", Convert.ToDateTime(("01/" + Format(cmb_month.SelectedIndex, "00") + "/" + year).ToString).Date)
                        cmd.Parameters.AddWithValue("@inc_amt", Val(dtg_allow.Rows(idx).Cells(2).Value))
                        cmd.ExecuteNonQuery()

                    End If
                End If

                ' Marks every day_wise row for this employee and month index as confirmed, again
                ' without a year in the condition.
                cmd = New MySqlClient.MySqlCommand("update day_wise set status='Confirm' where emp_id=@emp_id and month=@mon", conn)
                cmd.Parameters.AddWithValue("@basic_pay", txt_basic.Text)
                cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
                cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
                cmd.ExecuteNonQuery()

                cell_click()
            End If
        End If
    End Sub

End Class
