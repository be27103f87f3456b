' Windows form for entering each employee's monthly overtime: it pages through employees through
' data binding, and for the chosen employee and month it loads or creates one row of the overtime
' table. Navigation moves bMgr, whose position drives the bound employee text boxes, and each move
' then calls clr, fill_Detail and mdi_txt so the overtime fields follow the employee. fill_Detail
' shows the stored row or, when none exists, prefills basic pay and a DA total from da_cal. Add or
' Edit sets btn_status and unlocks the inputs, each change to the four editable inputs reruns cal,
' and Save inserts or updates keyed on employee id and month index. All database work shares one
' command and one reader field over the global conn.
Imports MySql.Data.MySqlClient
Public Class overtime
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' The one reader field is reused by every query here, and each use closes it before the next
    ''' command starts, because a MySQL connection cannot run another command while a reader is
    ''' open.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Binding manager for table "emp" of ds; changing its Position moves every bound employee text
    ''' box to that row, and the new txt_emp_id then feeds fill_Detail.
    ''' </summary>
    Public bMgr As BindingManagerBase
    ''' <summary>
    ''' Holds "ADD" or "UPDATE", set by the Add and Edit buttons and read by Save to choose between
    ''' INSERT and UPDATE.
    ''' </summary>
    Dim btn_status As String

    Private Sub overtime_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form; Enter and Down move focus forward like Tab, and Up sends
        ' Shift+Tab to move back.
        If e.KeyData = Keys.Escape = True Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            ProcessTabKey(True)
        ElseIf e.KeyData = Keys.Down Then
            ProcessTabKey(True)
        ElseIf e.KeyData = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If

    End Sub
    Public Function get_da(ByVal mon As ComboBox) As Double
        ' Index 0 is the placeholder and -1 means nothing is chosen; both give zero DA without
        ' querying.
        If (cmb_month.SelectedIndex = 0 Or cmb_month.SelectedIndex = -1) Then
            Return 0
        End If
        Dim total As Double = 0
        ' Sums every da_cal amount dated on or before the first day of the chosen month, so the DA
        ' is a running total up to that month; when nothing matches, SUM yields NULL, which Val
        ' turns into 0.
        cmd = New MySqlCommand("select sum(amt) from da_cal where date1<=@date1 ", conn)
        ' The month number is the combo index, since index 0 is the placeholder; March is 3.
        cmd.Parameters.AddWithValue("@date1", New Date(get_year_using_month(cmb_month.SelectedIndex), mon.SelectedIndex, 1))
        reader = cmd.ExecuteReader
        If reader.Read = True Then
            total = Val(reader(0).ToString)
        Else
            total = 0
        End If
        reader.Close()
        Return total

    End Function
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Applied after InitializeComponent so the form's controls already exist when the form is
        ' passed in.
        set_theme_in_forms(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub overtime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a database connection the form closes before any query runs.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        fill_sel_emp_data()
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True
        btn_cancel.Enabled = False
        ' The month is set last; when the index changes, SelectedIndexChanged fills lbl_days and
        ' reloads the overtime row for the current month, whose number equals the combo index.
        cmb_month.SelectedIndex = Today.Date.Month
    End Sub

    Sub cal_days()
        ' The year text is expected as two years joined by a hyphen: March (index 3) through
        ' December fall in the first year, and January and February in the second, which here only
        ' matters for February.
        Dim str As String = MDIParent1.txt_year.Text
        Dim year_parts() As String = str.Split("-")
        Dim yr As Integer = 0
        If cmb_month.SelectedIndex >= 3 Then
            yr = year_parts(0)
        Else
            yr = year_parts(1)
        End If
        ' Days are chosen by month name; the placeholder or any other text leaves lbl_days
        ' unchanged.
        If cmb_month.Text = "January" Or cmb_month.Text = "March" Or cmb_month.Text = "May" Or cmb_month.Text = "July" Or cmb_month.Text = "August" Or cmb_month.Text = "October" Or cmb_month.Text = "December" Then
            lbl_days.Text = 31
        ElseIf cmb_month.Text = "April" Or cmb_month.Text = "June" Or cmb_month.Text = "September" Or cmb_month.Text = "November" Then
            lbl_days.Text = 30
        ElseIf cmb_month.Text = "February" Then
            ' A year divisible by 4 gives February 29 days, any other year 28.
            If Val(yr) Mod 4 = 0 Then
                lbl_days.Text = 29
            Else
                lbl_days.Text = 28
            End If
        End If
    End Sub
    Sub bind_records()
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("SELECT  e.id, e.emp_name, e.f_name, e.designation, e.department, e.emp_id, e.emp_code  FROM employee_detail e left join designation_master desi on desi.id=e.designation left join department_master dept on dept.id=e.department  order by e.department, e.id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        ' Old bindings are cleared first so the boxes bind to the new DataSet instead of failing
        ' on a second binding of the same Text property.
        txt_id.DataBindings.Clear()
        txt_name.DataBindings.Clear()
        txt_f_name.DataBindings.Clear()
        txt_desi.DataBindings.Clear()
        txt_dept.DataBindings.Clear()
        txt_emp_id.DataBindings.Clear()
        txt_emp_code.DataBindings.Clear()


        txt_id.DataBindings.Add("text", ds, "emp.id")
        txt_name.DataBindings.Add("text", ds, "emp.emp_name")
        txt_f_name.DataBindings.Add("text", ds, "emp.f_name")
        txt_desi.DataBindings.Add("text", ds, "emp.designation")
        txt_dept.DataBindings.Add("text", ds, "emp.department")
        txt_emp_id.DataBindings.Add("text", ds, "emp.emp_id")
        txt_emp_code.DataBindings.Add("text", ds, "emp.emp_code")

        ' The manager for a freshly filled table starts at row 0, so only Next and Last can be of
        ' use at first.
        bMgr = Me.BindingContext.Item(ds, "emp")
        btn_pre.Enabled = False
        If ds.Tables("emp").Rows.Count = 0 Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf ds.Tables("emp").Rows.Count = 1 Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf ds.Tables("emp").Rows.Count > 1 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = True
        End If
        ' With no rows the position is -1, so the label reads "0 of 0"; otherwise it starts at "1
        ' of N".
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
    End Sub
    Sub fill_sel_emp_data()
        Dim c As Integer = 0
        Dim ds12 As New DataSet
        ds12.Clear()
        cmd = New MySqlCommand("SELECT * FROM employee_detail  order by department, id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds12, "a")
        ' Both this query and bind_records order by department then id, so the row index found here is
        ' also the binding position. An unmatched E_ID falls back to position 0.
        For i As Integer = 0 To ds12.Tables("a").Rows.Count - 1
            If E_ID = ds12.Tables("a").Rows(i).Item(0).ToString Then
                c = i
                Exit For
            End If
        Next
        bind_records()
        bMgr.Position = c
        clr()
        fill_Detail()
        ' With 5 rows and c = 4, First and Previous are enabled while Next and Last are off; with
        ' a single row c is 0, and Count > 1 being false disables Next and Last too.
        If c = 0 And ds12.Tables("a").Rows.Count > 0 Then
            'moving first
            btn_first.Enabled = False
            btn_pre.Enabled = False
            btn_next.Enabled = ds12.Tables("a").Rows.Count > 1
            btn_last.Enabled = ds12.Tables("a").Rows.Count > 1
        ElseIf c = ds12.Tables("a").Rows.Count - 1 Then
            btn_first.Enabled = True
            btn_pre.Enabled = True
            btn_next.Enabled = False
            btn_last.Enabled = False
        ElseIf c > 0 And c < ds12.Tables("a").Rows.Count Then
            btn_first.Enabled = True
            btn_pre.Enabled = True
            btn_next.Enabled = True
            btn_last.Enabled = True
        End If
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        mdi_txt()
    End Sub
    Sub mdi_txt()
        MDIParent1.txt_employee.Text = txt_name.Text
        ' Writing the current id back to E_ID lets fill_sel_emp_data start on this employee the
        ' next time the form loads.
        E_ID = txt_id.Text
        MDIParent1.txt_date.Text = "                              " & Format(Date.Now.Date, "dd/MMMM/yyyy")
    End Sub
    Sub clr()
        ' The inputs are cleared first, and each clearing raises a TextChanged that reruns cal;
        ' the result boxes are cleared afterwards so they end blank rather than holding cal's zero
        ' output. Basic and DA are kept.
        txt_ot_days.Text = ""
        txt_ot_hour.Text = ""
        txt_ot_rate.Text = ""
        txt_ot_amt.Text = ""
        txt_esi.Text = ""
        txt_net_pay.Text = ""
    End Sub
    Sub cal()
        ' Daily rate is (basic + DA) / days in month, so lbl_days must already hold the month
        ' length from cal_days or the divisor is 0. Example: basic 26000, DA 4000 and 30 days give
        ' 1000 a day.
        Dim ot_day_rate As Double = ((Val(txt_basic.Text) + Val(txt_da.Text)) / Val(lbl_days.Text))
        ' An hour is one eighth of a day: 4 hours at 1000 a day gives round(4 × 125) = 500.
        Dim ot_hour_amount As Double = Math.Round((Val(txt_ot_hour.Text) * (Val(ot_day_rate) / 8)), 0)
        ' Whole days at the same rate: 2 days give 2000.
        Dim ot_day_amount As Double = Math.Round((Val(txt_ot_days.Text) * Val(ot_day_rate)), 0)
        ' The rate multiplies the sum, so a rate of 2 gives round(2500 × 2) = 5000, and a blank
        ' rate gives 0.
        txt_ot_amt.Text = (Math.Round((ot_day_amount + ot_hour_amount) * Val(txt_ot_rate.Text)))
        ' ESI is 1.75% rounded up to a whole number: 5000 × 1.75 / 100 = 87.5, ceiling 88, leaving
        ' a net pay of 4912.
        txt_esi.Text = Math.Ceiling(Math.Round((txt_ot_amt.Text * (1.75) / 100), 2))
        txt_net_pay.Text = Val(txt_ot_amt.Text) - Val(txt_esi.Text)
    End Sub
    Sub fill_Detail()
        ' The overtime row is keyed by employee id and month index, the same pair Delete, Save and
        ' Update use.
        cmd = New MySqlCommand("select o.* from overtime o where emp_id=@emp_id  and mon=@mon", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        reader = cmd.ExecuteReader
        If reader.Read = True Then


            Dim ot_amt As Double = 0
            txt_basic.Text = reader("basic").ToString
            txt_da.Text = reader("da").ToString
            txt_ot_days.Text = reader("ot_days").ToString
            txt_ot_hour.Text = reader("ot_hour").ToString
            txt_ot_rate.Text = Val(reader("ot_rate").ToString)
            ' The stored totals are written after the inputs, whose TextChanged handlers each
            ' rerun cal, so the saved amounts replace the recalculated ones on screen.
            txt_ot_amt.Text = reader("ot_amt").ToString
            txt_esi.Text = reader("esi").ToString
            txt_net_pay.Text = reader("net_amt").ToString

            btn_add.Enabled = False
            btn_edit.Enabled = True
            btn_delete.Enabled = True
            btn_cancel.Enabled = False
            btn_save.Enabled = False
            ' Both branches lock the inputs; only Add or Edit unlocks them.
            enbl(True)
            reader.Close()
        Else
            reader.Close()
            clr()
            btn_add.Enabled = True
            btn_edit.Enabled = False
            btn_delete.Enabled = False
            btn_cancel.Enabled = False
            btn_save.Enabled = False
            enbl(True)

            ' With no overtime row, basic pay comes from the employee record, and DA is filled
            ' only when da_status is exactly "Yes"; if no employee row matches, txt_basic keeps
            ' its previous text.
            cmd = New MySqlCommand("select basic_pay, da_status from employee_detail where emp_id=@emp_id ", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            Dim chk_da As String = ""
            reader = cmd.ExecuteReader
            If reader.Read = True Then
                txt_basic.Text = reader(0).ToString
                chk_da = reader(1).ToString
            End If
            reader.Close()
            If chk_da = "Yes" Then
                txt_da.Text = get_da(cmb_month)
            Else
                txt_da.Text = ""
            End If
        End If
        reader.Close()
    End Sub
    Sub enbl(ByVal p As Boolean)
        ' True makes the inputs read-only and False unlocks them; txt_da is not toggled here.
        txt_basic.ReadOnly = p
        txt_ot_days.ReadOnly = p
        txt_ot_hour.ReadOnly = p
        txt_ot_rate.ReadOnly = p
    End Sub


    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click

        ' Rows.Count is one past the end, and the binding manager clamps the position to the last
        ' row.
        bMgr.Position = ds.Tables("emp").Rows.Count
        btn_next.Enabled = False
        btn_pre.Enabled = True
        btn_last.Enabled = False
        btn_first.Enabled = True
        btn_pre.Focus()
        clr()
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        fill_Detail()
        mdi_txt()
    End Sub

    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        ' The position is checked after the step: landing on Count - 1 disables Next and Last and
        ' moves focus to Previous, which stays enabled.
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
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        ' After the bound boxes move, the previous figures are cleared and fill_Detail loads the
        ' new employee's row for the same month.
        clr()
        fill_Detail()
        mdi_txt()
    End Sub

    Private Sub btn_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pre.Click
        bMgr.Position -= 1
        ' Reaching row 0 disables First and Previous; any other row enables all four buttons.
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
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        clr()
        fill_Detail()
        mdi_txt()
    End Sub

    Private Sub btn_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_first.Click
        bMgr.Position = 0
        btn_next.Enabled = True
        btn_pre.Enabled = False
        btn_last.Enabled = True
        btn_first.Enabled = False
        btn_pre.Focus()
        clr()
        fill_Detail()
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        mdi_txt()

    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        If MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then



            ' Only the row for this employee and month is removed; fill_Detail then finds none and
            ' switches to the Add state with fresh basic pay and DA.
            cmd = New MySqlCommand("delete from overtime where emp_id=@emp_id and mon=@mon  ", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            cmd.ExecuteNonQuery()
            fill_Detail()
        Else

        End If
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Discards unsaved edits by relocking and reloading the stored row, or the Add prefill
        ' when none exists.
        enbl(True)
        clr()
        fill_Detail()
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' Edit refreshes DA from da_cal for employees whose da_status is "Yes" and reruns cal, so
        ' the edited figures use the current DA total rather than the stored one.
        cmd = New MySqlCommand("select basic_pay, da_status from employee_detail where emp_id=@emp_id ", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        Dim chk_da As String = ""
        reader = cmd.ExecuteReader
        If reader.Read = True Then
            chk_da = reader(1).ToString
        End If
        reader.Close()
        If chk_da = "Yes" Then
            txt_da.Text = get_da(cmb_month)
        End If
        cal()
        btn_status = "UPDATE"
        enbl(False)
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        ' Add keeps the basic pay and DA that fill_Detail prefilled and only unlocks the inputs.
        enbl(False)

        btn_status = "ADD"
        btn_add.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Every amount goes through Val, so blank boxes are saved as 0; after either statement
        ' fill_Detail reloads the row, relocks the inputs and resets the buttons. Any other
        ' btn_status saves nothing.
        If btn_status = "ADD" Then
            'add
            cmd = New MySqlCommand("insert into overtime(emp_id, mon, ot_days, ot_hour, ot_rate, ot_amt, esi, net_amt, basic, da) values(@emp_id, @mon, @ot_days, @ot_hour, @ot_rate, @ot_amt, @esi, @net_amt, @basic, @da)", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            cmd.Parameters.AddWithValue("@ot_days", Val(txt_ot_days.Text))
            cmd.Parameters.AddWithValue("@ot_hour", Val(txt_ot_hour.Text))
            cmd.Parameters.AddWithValue("@ot_rate", Val(txt_ot_rate.Text))
            cmd.Parameters.AddWithValue("@ot_amt", Val(txt_ot_amt.Text))
            cmd.Parameters.AddWithValue("@esi", Val(txt_esi.Text))
            cmd.Parameters.AddWithValue("@net_amt", Val(txt_net_pay.Text))
            cmd.Parameters.AddWithValue("@basic", Val(txt_basic.Text))
            cmd.Parameters.AddWithValue("@da", Val(txt_da.Text))

            cmd.ExecuteNonQuery()
            fill_Detail()
        ElseIf btn_status = "UPDATE" Then
            'update
            cmd = New MySqlCommand("update overtime set ot_days=@ot_days, ot_hour=@ot_hour, ot_rate=@ot_rate, ot_amt=@ot_amt, esi=@esi, net_amt=@net_amt, basic=@basic , da=@da where emp_id=@emp_id and mon=@mon ", conn)
            cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            cmd.Parameters.AddWithValue("@ot_days", Val(txt_ot_days.Text))
            cmd.Parameters.AddWithValue("@ot_hour", Val(txt_ot_hour.Text))
            cmd.Parameters.AddWithValue("@ot_rate", Val(txt_ot_rate.Text))
            cmd.Parameters.AddWithValue("@ot_amt", Val(txt_ot_amt.Text))
            cmd.Parameters.AddWithValue("@esi", Val(txt_esi.Text))
            cmd.Parameters.AddWithValue("@net_amt", Val(txt_net_pay.Text))
            cmd.Parameters.AddWithValue("@basic", Val(txt_basic.Text))
            cmd.Parameters.AddWithValue("@da", Val(txt_da.Text))
            cmd.ExecuteNonQuery()
            fill_Detail()

        End If





    End Sub

    Private Sub btn_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_find.Click
        ' FINDVAR is set before find_record opens modally, so the value is in place while that
        ' dialog runs; this form resumes after it closes.
        FINDVAR = "Overtime"
        find_record.ShowDialog()
    End Sub

    Private Sub cmb_month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_month.SelectedIndexChanged
        ' cal_days runs first so cal divides by the new month's length; fill_Detail then replaces
        ' the fields with that month's stored row or the prefill.
        cal_days()
        cal()
        fill_Detail()

    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub txt_ot_hour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ot_hour.KeyPress
        num(e)
    End Sub

    Private Sub txt_ot_hour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ot_hour.TextChanged
        ' Each change, whether typed or set by fill_Detail and clr, reruns cal.
        cal()

    End Sub

    Private Sub txt_ot_days_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_ot_days.KeyDown

    End Sub

    Private Sub txt_ot_days_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ot_days.KeyPress
        num(e)
    End Sub

    Private Sub txt_ot_days_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ot_days.TextChanged
        ' Like the hours box, any change to the day count recomputes the amounts at once.
        cal()

    End Sub

    Private Sub txt_ot_rate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ot_rate.KeyPress
        num(e)
    End Sub

    Private Sub txt_ot_rate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ot_rate.TextChanged
        ' A rate change rescales the overtime amount, ESI and net pay through cal.
        cal()
    End Sub

    Private Sub txt_basic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_basic.KeyPress
        num(e)
    End Sub

    Private Sub txt_basic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_basic.TextChanged
        ' Basic pay feeds the daily rate, so changing it recomputes every derived amount.
        cal()
    End Sub

End Class
