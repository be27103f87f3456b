' Loads the employees who have not left into a DataSet whose "emp" table drives many bound text
' boxes, steps through them with first, previous, next and last buttons, and handles adding,
' editing and deleting one employee's salary record for the month chosen in cmb_month. The methods
' share form-level fields: the connection conn, one reused command cmd, reader, adapter adp, the
' DataSets ds and ds_1, and the CurrencyManager bMgr. Moving bMgr changes every bound control at
' once. Each navigation handler then calls mdi_txt, cell_click and cal_employee, in that order,
' after updating the position label. cal_auto_allow and get_da fill the allowance and deduction
' grids, and get_holiday and get_idx are lookups used by them and by the add handler.
Imports MySql.Data.MySqlClient

Partial Public Class Salary_generation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run before any navigation handler, because it assigns bMgr, which they all use. Any
    ''' earlier bindings are cleared and then added again, since adding a second binding to the same
    ''' Text property of a control raises an error. With zero rows bMgr.Position is -1, so the label
    ''' reads "0 of 0".
    ''' </summary>
    Public Sub bind_records()
        Dim r_year As Integer

        ds_1 = New DataSet
        ds_1.Clear()
        ' With SYS_CTC set to "Yes", rows are sorted by department and then by emp_code as a
        ' number. Otherwise they are sorted by employee name. Both queries keep only rows whose
        ' leave_date equals the 01/01/1900 parameter, and they show a doj of that date as blank.
        If SYS_CTC = "Yes" Then
            cmd = New MySqlCommand("SELECT e.daily_wages,if(date_format(doj,'%d/%m/%Y')='01/01/1900','', date_format(doj,'%d/%m/%Y')) as doj,e.epf_covid_sch,e.da_status, e.dob as age, e.pan, e.adv_inst, e.adv_pb_inst, e.id,e.emp_id, e.emp_code,e.type as 'emp_type',f.c_name,f.type,e.emp_name,e.f_name,e.m_name,e.ctc ,e.address ,e.sex ,e.dob,e.doj ,e.esi,e.epf,desi.designation,dept.department, e.basic_pay, e.esi_status, e.epf_status,leave_date,epf_basic, e.cate, e.esi_gross, e.op_adv, e.op_adv_pb FROM employee_detail e left join firm_detail f on f.c_id=f.c_id  left join designation_master desi on desi.id=e.designation left join department_master dept on dept.id=e.department where  leave_date=@leave_date order by dept.department,convert(e.emp_code,decimal), e.emp_code", conn)
        Else
            cmd = New MySqlCommand("SELECT e.daily_wages,if(date_format(doj,'%d/%m/%Y')='01/01/1900','', date_format(doj,'%d/%m/%Y')) as doj,e.epf_covid_sch,e.leave_date,e.da_status, e.dob as age, e.pan, e.adv_inst, e.adv_pb_inst, e.id,e.emp_id, e.emp_code,e.type as 'emp_type',f.c_name,f.type,e.emp_name,e.f_name,e.m_name,e.ctc ,e.address ,e.sex ,e.dob,e.doj ,e.esi,e.epf,desi.designation,dept.department, e.basic_pay, e.esi_status, e.epf_status,leave_date,epf_basic, e.cate, e.esi_gross, e.op_adv, e.op_adv_pb FROM employee_detail e left join firm_detail f on f.c_id=f.c_id  left join designation_master desi on desi.id=e.designation left join department_master dept on dept.id=e.department where  leave_date=@leave_date  order by emp_name,e.emp_code", conn)
        End If
        r_year = get_year_using_month(cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@now", Convert.ToDateTime("01/04/" & r_year).Date)
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        adp.SelectCommand = cmd
        adp.Fill(ds_1, "emp")
        txt_id.DataBindings.Clear()
        txt_da_st.DataBindings.Clear()
        txt_name.DataBindings.Clear()
        txt_f_name.DataBindings.Clear()
        txt_desi.DataBindings.Clear()
        txt_dept.DataBindings.Clear()
        txt_emp_id.DataBindings.Clear()
        txt_chk_epf_status.DataBindings.Clear()
        txt_chk_esi_status.DataBindings.Clear()
        txt_dol.DataBindings.Clear()
        txt_epf_no.DataBindings.Clear()
        txt_type.DataBindings.Clear()
        txt_emp_type.DataBindings.Clear()
        txt_epf_basic.DataBindings.Clear()
        txt_cate.DataBindings.Clear()
        txt_epf_tmp.DataBindings.Clear()
        txt_emp_code.DataBindings.Clear()
        lbl_doj.DataBindings.Clear()
        txt_op_adv.DataBindings.Clear()
        txt_op_adv_pb.DataBindings.Clear()
        txt_op_loan_inst.DataBindings.Clear()
        txt_op_loan_pb_inst.DataBindings.Clear()
        txt_pan.DataBindings.Clear()
        txt_Esi_gross.DataBindings.Clear()
        txt_age.DataBindings.Clear()
        lbl_epf_covid_sch.DataBindings.Clear()

        ' Each field becomes a path into the "emp" table of ds_1, so all of these controls follow
        ' the same current row of bMgr.
        txt_id.DataBindings.Add("text", ds_1, "emp.id")
        txt_da_st.DataBindings.Add("text", ds_1, "emp.da_status")
        txt_name.DataBindings.Add("text", ds_1, "emp.emp_name")
        txt_f_name.DataBindings.Add("text", ds_1, "emp.f_name")
        txt_desi.DataBindings.Add("text", ds_1, "emp.designation")
        txt_dept.DataBindings.Add("text", ds_1, "emp.department")
        txt_emp_id.DataBindings.Add("text", ds_1, "emp.emp_id")
        txt_chk_esi_status.DataBindings.Add("text", ds_1, "emp.esi_status")
        txt_chk_epf_status.DataBindings.Add("text", ds_1, "emp.epf_status")
        txt_dol.DataBindings.Add("text", ds_1, "emp.leave_date")
        txt_epf_no.DataBindings.Add("text", ds_1, "emp.epf")
        txt_type.DataBindings.Add("text", ds_1, "emp.type")
        txt_emp_type.DataBindings.Add("text", ds_1, "emp.emp_type")
        txt_epf_basic.DataBindings.Add("text", ds_1, "emp.epf_basic")
        txt_cate.DataBindings.Add("text", ds_1, "emp.cate")
        txt_epf_tmp.DataBindings.Add("text", ds_1, "emp.epf")
        txt_emp_code.DataBindings.Add("text", ds_1, "emp.emp_code")
        lbl_doj.DataBindings.Add("text", ds_1, "emp.doj")
        txt_op_adv.DataBindings.Add("text", ds_1, "emp.op_adv")
        txt_op_adv_pb.DataBindings.Add("text", ds_1, "emp.op_adv_pb")
        txt_op_loan_inst.DataBindings.Add("text", ds_1, "emp.adv_inst")
        txt_op_loan_pb_inst.DataBindings.Add("text", ds_1, "emp.adv_pb_inst")
        txt_pan.DataBindings.Add("text", ds_1, "emp.pan")
        txt_Esi_gross.DataBindings.Add("text", ds_1, "emp.esi_gross")
        txt_age.DataBindings.Add("text", ds_1, "emp.age")
        lbl_epf_covid_sch.DataBindings.Add("text", ds_1, "emp.epf_covid_sch")

        bMgr = BindingContext(ds_1, "emp")
        btn_pre.Enabled = False

        ' Zero or one row leaves nowhere to move, so all four buttons are disabled. With more rows
        ' the view starts on row 0, where only next and last make sense.
        If ds_1.Tables("emp").Rows.Count = 0 Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf ds_1.Tables("emp").Rows.Count = 1 Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf ds_1.Tables("emp").Rows.Count > 1 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = True
        End If


        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
    End Sub

    ''' <summary>
    ''' The position is incremented first, and the buttons are then set from where it landed. For
    ''' example, with 5 rows, moving from 2 to 3 gives 3 &lt; 4, so all buttons stay enabled. Moving
    ''' from 3 to 4 reaches the last row, so next and last are disabled.
    ''' </summary>
    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        bMgr.Position += 1

        If bMgr.Position < bMgr.Count - 1 Then
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_next.Focus()
        Else

            btn_next.Enabled = False
            btn_pre.Enabled = True
            btn_last.Enabled = False
            btn_first.Enabled = True
            btn_pre.Focus()
        End If
        mdi_txt()
        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        cell_click()
        cal_employee()
    End Sub

    ''' <summary>
    ''' This mirrors btn_next_Click. Landing on row 0 disables previous and first, and any other row
    ''' enables all four buttons.
    ''' </summary>
    Private Sub btn_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pre.Click
        bMgr.Position = bMgr.Position - 1
        If bMgr.Position = 0 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_last.Enabled = True
            btn_first.Enabled = False
            btn_next.Focus()
        Else
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_pre.Focus()
        End If
        mdi_txt()
        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        cell_click()
        cal_employee()
    End Sub

    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click
        ' Rows.Count is one past the last index, and the CurrencyManager clamps a position past
        ' the end to the last row. With 5 rows, the position becomes 4 and the label shows "5 of
        ' 5".
        bMgr.Position = ds_1.Tables("emp").Rows.Count
        btn_next.Enabled = False
        btn_pre.Enabled = True
        btn_last.Enabled = False
        btn_first.Enabled = True
        btn_pre.Focus()
        mdi_txt()
        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        cell_click()
        cal_employee()
    End Sub

    Private Sub btn_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_first.Click
        bMgr.Position = 0
        btn_next.Enabled = True
        btn_pre.Enabled = False
        btn_last.Enabled = True
        btn_first.Enabled = False
        btn_pre.Focus()
        mdi_txt()
        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        cell_click()
        cal_employee()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each delete is keyed by emp_id and the month index, so only the current employee's record
    ''' for the selected month is removed. The statements run one after another on the shared
    ''' connection.
    ''' </summary>
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim ch As MsgBoxResult
        ch = MsgBox("Do You Want To Delete This Record ? ", MsgBoxStyle.Information + MsgBoxStyle.YesNo)
        If ch = MsgBoxResult.Yes Then
            cmd = New MySqlCommand("delete from sal_gen where emp_id=@emp_id and mon=@mon", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("delete from sal_gen_dtg where emp_id=@emp_id and mon=@mon", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("delete from tds_cal where emp_id=@emp_id and mon=@mon", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()

            ds = New DataSet
            ds.Clear()
            ' This read must happen before the sal_gen_loan rows are deleted below, because each
            ' saved row gives the loan, instalment and addition that are reversed.
            cmd = New MySqlCommand("select lid, ins, loan_add from sal_gen_loan where emp_id=@emp_id and mon=@mon", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds, "loan")
            ' Each loan row undoes one month's effect. loan_add comes off the loan amount, and the
            ' balance loses that addition and gets the instalment back. For example, bal 5000, ins
            ' 1000 and loan_add 2000 give amt reduced by 2000 and bal (5000-2000)+1000 = 4000.
            For j = 0 To ds.Tables("loan").Rows.Count - 1
                cmd = New MySqlCommand("update loan_assign set amt=amt-@loan_add, bal=(bal-@loan_add)+@ins where lid=@lid and emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                cmd.Parameters.AddWithValue("lid", Val(ds.Tables("loan").Rows(j).Item("lid")))
                cmd.Parameters.AddWithValue("ins", Val(ds.Tables("loan").Rows(j).Item("ins")))
                cmd.Parameters.AddWithValue("loan_add", Val(ds.Tables("loan").Rows(j).Item("loan_add")))
                cmd.ExecuteNonQuery()
            Next
            cmd = New MySqlCommand("delete from sal_gen_loan where emp_id=@emp_id and mon=@mon", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()

            ' This subtracts the increment held in the form field incre from basic_pay. It relies
            ' on incre still holding the value for this record when delete is pressed.
            cmd = New MySqlCommand("update employee_detail set basic_pay=basic_pay-@incre where emp_id=@emp_id  ", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("@incre", incre)
            cmd.ExecuteNonQuery()
            delete_increment_in_employee_detail()
            cell_click()
        End If
    End Sub

    ''' <summary>
    ''' enbl(False) makes the entry fields editable. btn_status records the mode as "UPDATE", and
    ''' only save and cancel stay enabled.
    ''' </summary>
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        enbl(False)
        txt_w_days.Focus()
        btn_status = "UPDATE"
        btn_save.Enabled = True
        btn_delete.Enabled = False
        btn_add.Enabled = False
        btn_cancel.Enabled = True
        btn_edit.Enabled = False
    End Sub

    ''' <summary>
    ''' One flag drives two kinds of control. True makes the text boxes read-only and disables the
    ''' grids, link and check box, and False unlocks them all.
    ''' </summary>
    Public Sub enbl(ByVal p)
        txt_exp.ReadOnly = p
        txt_sp.ReadOnly = p
        txt_w_days.ReadOnly = p
        txt_w_off.ReadOnly = p
        txt_el.ReadOnly = p
        txt_basic.ReadOnly = p
        txt_remarks.ReadOnly = p
        txt_adv_bonus.ReadOnly = p
        txt_lwi.ReadOnly = p
        txt_fl.ReadOnly = p
        txt_daily_salary.ReadOnly = p
        dtg_allow.Enabled = Not p
        dtg_loan.Enabled = Not p
        dtg_deduc.Enabled = Not p
        txt_ot_hour.ReadOnly = p
        txt_cl.ReadOnly = p
        txt_lic.ReadOnly = p
        txt_ot_days.ReadOnly = p
        txt_ot_rate.ReadOnly = p
        lnk1.Enabled = Not p
        txt_tds_less.ReadOnly = p
        txt_sl.ReadOnly = p
        chk_Cut_ESI_on_Arrear.Enabled = Not p
    End Sub

    ''' <summary>
    ''' This clears the entry fields and the five grids, and it also resets the epf_covid_scheme and
    ''' epf_no_pen_fund flags to False.
    ''' </summary>
    Public Sub clr()
        txt_el.Text = ""
        txt_fl.Text = ""
        txt_tds_less.Text = ""
        txt_tds_prev.Text = ""
        txt_p_days.Text = ""
        txt_lwi.Text = ""
        txt_ctc.Text = ""
        epf_covid_scheme = False
        epf_no_pen_fund = False
        txt_remarks.Text = ""
        txt_w_days.Text = ""
        txt_adv_bonus.Text = ""
        txt_ot_amt.Text = ""
        txt_ot_hour.Text = ""
        txt_ot_days.Text = ""
        txt_ot_days.Text = ""
        txt_cl.Text = ""
        txt_gross_sal.Text = ""
        txt_tot_ded.Text = ""
        txt_net_pay.Text = ""
        txt_sl.Text = ""
        txt_exp.Text = ""
        txt_sp.Text = ""
        txt_lic.Text = ""
        txt_lic_amount.Text = ""
        dtg_allow.Rows.Clear()
        dtg_deduc.Rows.Clear()
        dtg_loan.Rows.Clear()
        dtg_pf.Rows.Clear()
        dtg_tds.Rows.Clear()
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        ' A leave_date of 01/01/1900 means the employee has not left, and any other date blocks
        ' adding a record; so does a blank one, when no employee is listed.
        If Not IsDate(Trim(txt_dol.Text)) OrElse Convert.ToDateTime(Trim(txt_dol.Text)).Date <> "01/01/1900" Then
            MsgBox("You Cannot Enter Record For Leaved Employee", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Setting btn_status to "ADD" marks the mode, and only save and cancel stay enabled.
        enbl(False)
        btn_status = "ADD"
        btn_add.Enabled = False
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        txt_w_days.Focus()
        ' When day-wise pay is enabled and a daily rate is set, basic becomes days times rate. For
        ' example, lbl_days 30 and txt_daily_salary 500 give 15000.
        If SYS_DAY_WISE_OPTION = "Yes" And Val(txt_daily_salary.Text) <> 0 Then
            txt_basic.Text = Val(lbl_days.Text) * Val(txt_daily_salary.Text)
        End If
        ' Without CTC, the weekly offs are the Sundays from get_Sunday plus the holidays
        ' get_holiday counts in the selected month.
        If SYS_CTC = "No" Then
            txt_w_off.Text = get_Sunday()
            txt_w_off.Text = Val(txt_w_off.Text) + get_holiday()
        End If

        If SYS_ARREAR = "Yes" Then
            chk_Cut_ESI_on_Arrear.Checked = True
        Else
            chk_Cut_ESI_on_Arrear.Checked = False
        End If


        ' fill_loan runs first, because the loop below only updates grid rows whose first cell
        ' already holds a matching lid.
        fill_loan()
        cmd = New MySqlCommand("SELECT a.lid, l.name, a.ins, a.bal FROM loan_assign a left join loan_master l on l.id=a.lid where emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        reader = cmd.ExecuteReader()
        ' For each assigned loan, a zero balance marks its row green and leaves the instalment
        ' cell alone. Otherwise the instalment is capped at the remaining balance. For example,
        ' bal 300 and ins 1000 put 300 in cell 2, while bal 5000 and ins 1000 put 1000.
        While reader.Read
            For i = 0 To dtg_loan.Rows.Count - 1
                If dtg_loan.Rows(i).Cells(0).Value = ((reader.Item("lid"))).ToString() Then
                    If Val(((reader.Item("bal"))).ToString()) = 0 Then
                        dtg_loan.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                        dtg_loan.Rows(i).DefaultCellStyle.SelectionForeColor = Color.Green
                    ElseIf Val(((reader.Item("bal"))).ToString()) < Val(((reader.Item("ins"))).ToString()) Then
                        dtg_loan.Rows(i).Cells(2).Value = Val(((reader.Item("bal"))).ToString())
                    Else
                        dtg_loan.Rows(i).Cells(2).Value = Val(((reader.Item("ins"))).ToString())
                    End If

                End If

            Next
        End While
        reader.Close()

        ' The text is compared case-insensitively with "yes". This code only ever sets the flag to
        ' True, so it relies on clr or an earlier reset to have made it False.
        cmd = New MySqlCommand("select epf_no_pen_fund from employee_detail where emp_id=@emp_id ", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        reader = cmd.ExecuteReader()
        If reader.Read Then
            If LCase(((reader.Item(0))).ToString()) = "yes" Then
                epf_no_pen_fund = True
            End If
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Returns the number of holiday_master dates that fall in the selected month. The function has
    ''' no declared type, so the count comes back as an Object.
    ''' </summary>
    Public Function get_holiday()
        Dim cnt As Integer = 0

        cmd = New MySqlCommand("Select month(date1) from holiday_master where year(date1)=@year", conn)
        cmd.Parameters.AddWithValue("@year", get_year_using_month(cmb_month.SelectedIndex))

        reader = cmd.ExecuteReader
        While reader.Read
            ' SelectedIndex is compared directly to the month number, so the combo index must
            ' equal the month 1 to 12. Only holiday_master rows of the selected month's year are
            ' read.
            If cmb_month.SelectedIndex = reader.Item(0) Then
                cnt += 1
            End If
        End While
        reader.Close()
        Return cnt
    End Function

    ''' <summary>
    ''' Searches column 1 of the grid for an exact name match. The loop does not stop at a match, so
    ''' the last matching row wins, and -1 means there was no match.
    ''' </summary>
    Public Function get_idx(ByVal dtg As DataGridView, ByVal name As String)
        Dim idx As Integer = -1
        For j = 0 To dtg.RowCount - 1
            If dtg.Rows(j).Cells(1).Value = name Then
                idx = j
            End If
        Next
        Return idx
    End Function

    ''' <summary>
    ''' This fills the amount column of the allowance and deduction grids from the employee's fixed
    ''' allowances with an amount above 0. The matching is by the id in column 0, and rows with no
    ''' match are left unchanged.
    ''' </summary>
    Public Sub cal_auto_allow()
        ds = New DataSet
        ds.Clear()
        ' For cal_type 'Additon/Subtraction', amt is used as a fixed amount. Otherwise it is a
        ' percentage of basic_pay, rounded. For example, a basic_pay of 20000 and an amt of 10
        ' give 2000.
        cmd = New MySqlCommand("SELECT a.emp_id,a.a_id, if(m.cal_type='Additon/Subtraction' ,a.amt,round((e.basic_pay*a.amt)/100)) as amt, m.type, m.cal,m.cal_type FROM allowance_fix a left join allowance_master m on m.id=a.a_id and status='User'  left join employee_detail e on e.emp_id=a.emp_id where  a.emp_id=@emp_id and a.amt>0 ", conn)

        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)

        adp.SelectCommand = cmd
        adp.Fill(ds, "allow")
        For i = 0 To ds.Tables("allow").Rows.Count - 1
            If ds.Tables("allow").Rows(i).Item("type") = "Allowance" Then
                For j = 0 To dtg_allow.Rows.Count - 1
                    If dtg_allow.Rows(j).Cells(0).Value = ds.Tables("allow").Rows(i).Item("a_id") Then
                        ' A "Days Wise" amount is prorated by present days over the days in the
                        ' month. For example, 3000 / 30 * 26 = 2600. This needs lbl_days to be
                        ' nonzero.
                        If ds.Tables("allow").Rows(i).Item("cal") = "Days Wise" Then
                            Dim day_wise As Double = Val(ds.Tables("allow").Rows(i).Item("amt")) / Val(lbl_days.Text)
                            dtg_allow.Rows(j).Cells(2).Value = Math.Round(Val(day_wise) * Val(txt_p_days.Text))
                        Else
                            dtg_allow.Rows(j).Cells(2).Value = Val(ds.Tables("allow").Rows(i).Item("amt"))
                        End If
                    End If
                Next
            Else
                For j = 0 To dtg_deduc.Rows.Count - 1
                    If dtg_deduc.Rows(j).Cells(0).Value = ds.Tables("allow").Rows(i).Item("a_id") Then
                        If ds.Tables("allow").Rows(i).Item("cal") = "Days Wise" Then
                            Dim day_wise As Double = Val(ds.Tables("allow").Rows(i).Item("amt")) / Val(lbl_days.Text)
                            dtg_deduc.Rows(j).Cells(2).Value = Math.Round(Val(day_wise) * Val(txt_p_days.Text))
                        Else
                            dtg_deduc.Rows(j).Cells(2).Value = Val(ds.Tables("allow").Rows(i).Item("amt"))
                        End If
                    End If
                Next
            End If
        Next

        ' The row named "DA" in the allowance grid gets the DA total from get_da, prorated the
        ' same way as the "Days Wise" amounts above. If there is no such row, nothing is written.
        If SYS_DA_CAL = "Yes" Then

            Dim inx As Integer = get_idx(dtg_allow, "DA")
            If inx <> -1 Then
                Dim day_wise As Double = Val(get_da()) / Val(lbl_days.Text)
                dtg_allow.Rows(inx).Cells(2).Value = Math.Round(Val(day_wise) * Val(txt_p_days.Text))
            End If

        End If
    End Sub

    ''' <summary>
    ''' When the employee's da_status is "Yes", this returns the sum of all da_cal amounts dated on
    ''' or before the first day of the selected month in the year field. Otherwise it returns 0.
    ''' </summary>
    Public Function get_da() As Double
        If txt_da_st.Text = "Yes" Then
            get_da = 0
            cmd = New MySqlCommand("select sum(amt) from da_cal where date1<=@date1 ", conn)
            cmd.Parameters.AddWithValue("@date1", New Date(year, cmb_month.SelectedIndex, 1))
            reader = cmd.ExecuteReader()
            ' SUM over no rows still returns one row holding NULL. Its ToString is empty, so Val
            ' turns it into 0.
            If reader.Read Then
                get_da = Val(((reader.Item(0))).ToString())
            Else
                get_da = 0
            End If
            reader.Close()
        Else
            Return 0
        End If

    End Function


End Class
