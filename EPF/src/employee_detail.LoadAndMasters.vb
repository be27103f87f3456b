' Loads the employee master form: it opens the database connection, fills each lookup combo box
' and the tax-section grid from master tables or fixed lists, then clears and locks the input
' controls. Finally it binds the record navigator to the employee whose id matches E_ID. The fill
' routines share the form-level cmd, adp, reader and ds fields, and each shown Fill replaces ds
' with a fresh data set. bind_records builds ds_1 and the bMgr currency manager, and
' fill_sel_emp_data moves bMgr and sets the navigation buttons. Add clears and unlocks the same
' controls for a new entry.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Firefox
Imports System.Threading.Thread
Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    Private Sub employee_detail_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' If the connection fails, the form closes and the sub exits at once, so none of the
        ' queries below run against an unusable conn.
        If (connection() = False) Then
            Me.Close()
            Exit Sub
        End If
        TabControl1.TabPages.Remove(TabPage2)
        ' Starting state: only Add is usable until a record is shown or an entry is begun. The
        ' navigation buttons are set later by fill_sel_emp_data.
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True
        btn_cancel.Enabled = False
        Call fill_leave_reason()
        Call fill_branch()

        Call Fill_desi()
        Call Fill_dept()
        Call Fill_station()
        Call Fill_resson()
        Call Fill_level()
        Call fill_allowance()
        Call fill_deduction()
        ' This runs before clr, so the nominee query uses whatever text txt_emp_id holds at load
        ' time.
        Call fill_nom(txt_emp_id.Text)
        Call fill_documenttype()
        Call fill_education_quali()
        Call physically_handicaped()
        Call fill_physically_handicaped()
        Call fill_80c()
        ' clr sets SelectedIndex = 0 on several combos. That would fail on an empty list, so the
        ' master fills above must come first.
        Call clr()
        ' True means locked: text boxes become read-only and the other controls are disabled.
        Call enbl(True)
        cmb_professional_tax.SelectedItem = 1

        Call leave_date()
        ' Binds all employee rows and moves to the one matching E_ID, or to the first row when
        ' none match.
        Call fill_sel_emp_data(sender, e)

        ' The DA check box is shown only when the system setting is exactly "Yes"; any other value
        ' hides it.
        If SYS_DA_CAL = "Yes" Then
            chk_da.Visible = True
        Else
            chk_da.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' Loads the tax-section grid and the 80DD and 80U labels. Grid rows are appended, and columns
    ''' 2–5 are left for user entry, which clr resets.
    ''' </summary>
    Sub fill_80c()
        Dim i As Integer
        i = 0
        ' One grid row per 80_C or 80_D section. Cell 0 holds the id, 1 the description, 6 and 7
        ' the amount and senior limits, and 8 the type.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id,type,amt_limit,sen_limit,description from tds_sections where type='" & "80_C" & "' or type='" & "80_D" & "'", conn)
        reader = cmd.ExecuteReader()
        While reader.Read
            ' i indexes the row just added. This holds while the grid starts with no data rows, so
            ' the first section lands in row 0.
            dtg_80c.Rows.Add()
            dtg_80c.Rows(i).Cells(0).Value = reader("id")
            dtg_80c.Rows(i).Cells(1).Value = reader("description").ToString
            dtg_80c.Rows(i).Cells(6).Value = reader("amt_limit")
            dtg_80c.Rows(i).Cells(7).Value = reader("sen_limit")
            dtg_80c.Rows(i).Cells(8).Value = reader("type")
            i = i + 1
        End While
        reader.Close()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id,description,type from tds_sections where type='" & "80_DD" & "' or type='" & "80_U" & "'", conn)
        reader = cmd.ExecuteReader()
        ' Only 80_DD and 80_U rows come back, so the Else branch handles 80_U. If a type has
        ' several rows, the last one read fills the label and id box.
        While reader.Read
            If reader("type") = "80_DD" Then
                lbl_desc_80dd.Text = reader("description").ToString
                txt_id_80dd.Text = reader("id").ToString
            Else
                lbl_desc_80u.Text = reader("description").ToString
                txt_id_80u.Text = reader("id").ToString
            End If
        End While
        reader.Close()
    End Sub
    ''' <summary>
    ''' Finds where the E_ID employee sits in the id-ordered list, rebuilds the bound data, moves to
    ''' that position and sets the navigation buttons to match.
    ''' </summary>
    Sub fill_sel_emp_data(ByVal sender As Object, ByVal e As Object)
        Dim cur_rec = 0, i As Integer

        Dim ds_sel As New DataSet
        ds_sel.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select e.* FROM employee_detail e  order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_sel, "a")

        ' The loop does not stop at a match, so duplicate ids leave cur_rec at the last one. When
        ' nothing matches, cur_rec stays 0 and the first record is shown.
        For i = 0 To ds_sel.Tables("a").Rows.Count - 1 'Set the value of i to cur_rec
            If (E_ID = ds_sel.Tables("a").Rows(i)(0).ToString) Then
                cur_rec = i
            End If
        Next

        ' bind_records rebuilds ds_1 and bMgr, so the position has to be set after it. Both queries
        ' order by id, which keeps cur_rec pointing at the same row in ds_1.
        bind_records(sender, e)
        bMgr.Position = cur_rec
        ' bind_records already loaded the row at position 0. This call loads the id now bound at
        ' the chosen position.
        cell_click(txt_id.Text)
        ' With no rows none of the branches match, so the buttons keep the all-disabled state set
        ' in bind_records.
        If cur_rec = 0 And ds_sel.Tables("a").Rows.Count > 0 Then
            btn_first.Enabled = False
            btn_pre.Enabled = False
            btn_next.Enabled = ds_sel.Tables("a").Rows.Count > 1
            btn_last.Enabled = ds_sel.Tables("a").Rows.Count > 1
        ElseIf cur_rec = ds_sel.Tables("a").Rows.Count - 1 Then
            btn_first.Enabled = True
            btn_pre.Enabled = True
            btn_next.Enabled = False
            btn_last.Enabled = False
        ElseIf cur_rec > 0 And cur_rec < ds_sel.Tables("a").Rows.Count Then
            btn_first.Enabled = True
            btn_pre.Enabled = True
            btn_next.Enabled = True
            btn_last.Enabled = True
        End If
        ' Position is zero-based, so position 2 of 5 rows shows "3 of 5".
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        mdi_txt()
    End Sub
    ''' <summary>
    ''' Fixed list of leaving reasons. Each name is shown while its one-letter code is the value,
    ''' which is how clr selects "R" (Retirement) by value.
    ''' </summary>
    Sub fill_leave_reason()

        Dim dt As New DataTable
        dt.Columns.Add("Name", GetType(String))
        dt.Columns.Add("code", GetType(String))


        'fill the new records (Add New Rows) in DataTable
        dt.Rows.Add("Cessation", "C")
        dt.Rows.Add("Superannuation", "S")
        dt.Rows.Add("Retirement", "R")
        dt.Rows.Add("Death in Service", "D")
        dt.Rows.Add("Permanent Disablement", "P")

        cmb_leave_reson.DataSource = dt
        cmb_leave_reson.DisplayMember = "Name"
        cmb_leave_reson.ValueMember = "code"
    End Sub
    ''' <summary>
    ''' Reloads every employee into a new ds_1 and binds txt_id to emp.id. A new data source gets
    ''' its own currency manager, which starts at position 0.
    ''' </summary>
    Sub bind_records(ByVal sender As Object, ByVal e As Object)

        ds_1 = New DataSet
        ds_1.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select e.* FROM employee_detail e  order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_1, "emp")
        ' Clearing first matters because adding a second binding for the same Text property raises
        ' an error on repeat calls.
        txt_id.DataBindings.Clear()
        txt_id.DataBindings.Add("text", ds_1, "emp.id")

        bMgr = Me.BindingContext(ds_1, "emp")
        btn_pre.Enabled = False
        ' At position 0, Previous and First are always off. Next and Last come on only when there
        ' is more than one row; the zero-row and one-row cases both disable everything.
        If (ds_1.Tables("emp").Rows.Count = 0) Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf (ds_1.Tables("emp").Rows.Count = 1) Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf (ds_1.Tables("emp").Rows.Count > 1) Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = True
        End If
        ' With an empty table Position is -1, so the label reads "0 of 0". Otherwise it starts at
        ' "1 of N".
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        cell_click(txt_id.Text)
    End Sub

    ''' <summary>
    ''' Unlike the other lookup lists, this one gets no placeholder row. An empty reason_master
    ''' leaves cmb_reason empty, which is why clr wraps its SelectedIndex = 0 in a Try.
    ''' </summary>
    Sub Fill_resson()
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select distinct * from reason_master order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "firm_detail")
        cmb_reason.DataSource = ds.Tables("firm_detail")
        cmb_reason.DisplayMember = "reason"
        cmb_reason.ValueMember = "id"

    End Sub

    ''' <summary>
    ''' Adds a " --Select Any-- " row with its id left unset. The row is shown in a view sorted by
    ''' designation, so its place comes from its text like any other name.
    ''' </summary>
    Sub Fill_desi()
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select * from designation_master order by designation", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "designation_master")

        Dim myRow As DataRow
        myRow = ds.Tables("designation_master").NewRow
        myRow("designation") = " --Select Any-- "
        ds.Tables("designation_master").Rows.Add(myRow)
        Dim dv As New DataView
        dv = New DataView(ds.Tables("designation_master"))

        dv.Sort = "designation"
        cmb_desi.DataSource = dv
        cmb_desi.DisplayMember = "designation"
        cmb_desi.ValueMember = "id"
    End Sub

    ''' <summary>
    ''' Lists the nominees of the given employee through a parameter, plus a " --Select Any-- " row
    ''' with no id, sorted by name.
    ''' </summary>
    Sub fill_nom(ByVal emp_id)
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id,nom_name from emp_nominee_master where emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("emp_id", emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds, "nom_master")

        Dim myRow As DataRow
        myRow = ds.Tables("nom_master").NewRow
        myRow("nom_name") = " --Select Any-- "
        ds.Tables("nom_master").Rows.Add(myRow)
        Dim dv As New DataView
        dv = New DataView(ds.Tables("nom_master"))

        dv.Sort = "nom_name"
        cmb_nominee.DataSource = dv
        cmb_nominee.DisplayMember = "nom_name"
        cmb_nominee.ValueMember = "id"
    End Sub

    ''' <summary>
    ''' Same pattern as the designation list, except the placeholder row carries id 0 as its value.
    ''' </summary>
    Sub Fill_station()
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select * from station_master order by station", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "station_master")

        Dim myRow As DataRow
        myRow = ds.Tables("station_master").NewRow
        myRow("station") = " --Select Any-- "
        myRow("id") = 0
        ds.Tables("station_master").Rows.Add(myRow)
        Dim dv As New DataView
        dv = New DataView(ds.Tables("station_master"))

        dv.Sort = "station"
        cmb_station.DataSource = dv
        cmb_station.DisplayMember = "station"
        cmb_station.ValueMember = "id"
    End Sub
    ''' <summary>
    ''' Department list with an unset-id placeholder row, sorted by department name.
    ''' </summary>
    Sub Fill_dept()
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select * from department_master order by department", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "department_master")

        Dim myRow As DataRow
        myRow = ds.Tables("department_master").NewRow
        myRow("department") = " --Select Any-- "
        ds.Tables("department_master").Rows.Add(myRow)
        Dim dv As New DataView
        dv = New DataView(ds.Tables("department_master"))

        dv.Sort = "department"
        cmb_dept.DataSource = dv
        cmb_dept.DisplayMember = "department"
        cmb_dept.ValueMember = "id"
    End Sub
    ''' <summary>
    ''' Level list with an unset-id placeholder row, sorted by level name.
    ''' </summary>
    Sub Fill_level()
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select * from level_master order by level", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "level_master")

        Dim myRow As DataRow
        myRow = ds.Tables("level_master").NewRow
        myRow("level") = " --Select Any-- "
        ds.Tables("level_master").Rows.Add(myRow)
        Dim dv As New DataView
        dv = New DataView(ds.Tables("level_master"))

        dv.Sort = "level"
        cmb_level.DataSource = dv
        cmb_level.DisplayMember = "level"
        cmb_level.ValueMember = "id"
    End Sub

    ''' <summary>
    ''' Resets every entry control to its empty or default state and restores the logo picture.
    ''' Combo boxes go to their first item, so each list must already be filled.
    ''' </summary>
    Sub clr()
        Dim oldImg As Image = PIC.Image
        ' The new image is assigned before the old one is disposed, so the picture box never holds
        ' a disposed image. Image.FromFile raises an error if logo.png is missing from the startup
        ' folder.
        PIC.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
        If oldImg IsNot Nothing Then oldImg.Dispose()

        txt_basic_prev.Text = ""
        txt_tds_prev.Text = ""
        txt_p_address.Text = ""
        txt_basic.Text = ""
        txt_emp_name.Text = ""
        txt_tds_doj.Text = ""
        txt_f_name.Text = ""
        txt_m_name.Text = ""
        cmb_branch.SelectedIndex = 0
        cmb_level.SelectedIndex = 0
        txt_emp_code.Text = ""
        txt_time_from.Text = ""
        txt_emp_id.Text = ""
        txt_pan.Text = ""
        txt_city.Text = ""
        txt_emg_cont.Text = ""
        txt_blood.Text = ""
        txt_time_to.Text = ""
        txt_leave_reson.Text = ""
        txt_insurance_no.Text = ""
        txt_daily_wages.Text = ""
        txt_ctc.Text = ""
        txt_bank_ifs.Text = ""
        txt_t_address.Text = ""
        txt_branch_add.Text = ""
        cmb_education.SelectedIndex = 0
        cmb_phy_handi.SelectedValue = 0
        cmb_doc_type.SelectedValue = 0
        cmb_disability_80dd.SelectedIndex = 0
        cmb_disability_80u.SelectedIndex = 0
        cmb_qual_80u.SelectedIndex = 0
        cmb_rel.Text = "F"
        txt_name.Text = ""
        txt_pin.Text = ""
        txt_exp.Text = ""
        txt_uan.Text = ""
        txt_doc_no.Text = ""
        ' Only the value column (2) of the allowance and deduction grids is blanked. Their other
        ' columns keep the loaded rows.
        For i = 0 To dtg_allow.RowCount - 1

            dtg_allow.Rows(i).Cells(2).Value = ""
        Next
        For i = 0 To dtg_deduc.RowCount - 1

            dtg_deduc.Rows(i).Cells(2).Value = ""
        Next
        ' Columns 2–5 are the entry columns of each tax section. Column 2 is reset to 0 and the
        ' rest to empty text, while the id, description, limits and type stay.
        For i = 0 To dtg_80c.RowCount - 1

            dtg_80c.Rows(i).Cells(2).Value = 0
            dtg_80c.Rows(i).Cells(3).Value = ""
            dtg_80c.Rows(i).Cells(4).Value = ""
            dtg_80c.Rows(i).Cells(5).Value = ""
        Next
        cmb_dept.SelectedIndex = 0
        cmb_cate.SelectedIndex = 0
        cmb_desi.SelectedIndex = 0
        txt_epf.Text = ""
        txt_esi.Text = ""
        cmb_sex.SelectedIndex = 0
        cmb_state.SelectedIndex = 0
        cmb_status.SelectedIndex = 0
        ' Setting index 0 fails when the reason list has no items, and the empty Catch lets the
        ' reset go on.
        Try
            cmb_reason.SelectedIndex = 0
        Catch ex As Exception

        End Try
        cmb_pay_mode.SelectedIndex = 0
        dt_dob.Text = ""
        dt_doj.Text = ""
        dt_doj_esi.Text = ""
        txt_doc.Text = ""
        dt_leave.Text = ""
        txt_email.Text = ""
        txt_contact.Text = ""
        txt_acc_no.Text = ""
        txt_branch.Text = ""
        ' This later assignment leaves the relation box empty, replacing the "F" set above.
        cmb_rel.Text = ""
        txt_bank.Text = ""
        ' Selects by code value, which the fixed leave-reason list maps to Retirement.
        cmb_leave_reson.SelectedValue = "R"
        chk_epf.Checked = True
        chk_esi.Checked = False
        chk_epf_covid_sch.Checked = False
        chk_epf_ded_no_pen_fund.Checked = False
        cmb_doc_type.SelectedIndex = 0
        chk_cut_basic.Checked = False
        cmb_phy_handi.SelectedIndex = 0
        chk_leave.Checked = False
        txt_amt_dep.Text = ""
        txt_expenditure.Text = ""
        txt_exempt_80dd.Text = ""
        txt_exempt_80u.Text = ""
        txt_promotion1.Text = ""
        txt_promotion2.Text = ""
        txt_stop_sal_reason.Text = ""
        chk_stop_salary.Checked = False

        Call leave_date()
        txt_emp_code.Focus()


    End Sub

    ''' <summary>
    ''' Locks (p True) or unlocks (p False) the entry controls. Text boxes switch ReadOnly so their
    ''' text stays visible, while combos, check boxes, grids, date pickers and links switch Enabled.
    ''' </summary>
    Sub enbl(ByVal p)
        txt_basic_prev.ReadOnly = p
        txt_tds_prev.ReadOnly = p
        txt_p_address.ReadOnly = p
        txt_basic.ReadOnly = p
        txt_emp_name.ReadOnly = p
        cmb_branch.Enabled = Not p
        cmb_level.Enabled = Not p
        LinkLabel1.Enabled = Not p
        txt_f_name.ReadOnly = p
        txt_leave_reson.ReadOnly = p
        txt_m_name.ReadOnly = p
        txt_pan.ReadOnly = p
        txt_city.ReadOnly = p
        txt_blood.ReadOnly = p
        txt_time_to.ReadOnly = p
        txt_time_from.ReadOnly = p
        lbl_refresh.Enabled = Not p
        txt_daily_wages.ReadOnly = p
        txt_ctc.ReadOnly = p
        txt_t_address.ReadOnly = p
        cmb_nominee.Enabled = Not p
        txt_emp_id.ReadOnly = p
        txt_branch_add.ReadOnly = p
        txt_emg_cont.ReadOnly = p
        txt_emp_code.ReadOnly = p
        txt_bank_ifs.ReadOnly = p
        cmb_dept.Enabled = Not p
        cmb_station.Enabled = Not p
        cmb_desi.Enabled = Not p
        cmb_pay_mode.Enabled = Not p
        chk_da.Enabled = Not p
        cmb_cate.Enabled = Not p
        dtg_allow.Enabled = Not p
        dtg_deduc.Enabled = Not p
        cmb_education.Enabled = Not p

        cmb_doc_type.Enabled = Not p
        txt_name.ReadOnly = p
        txt_pin.ReadOnly = p
        txt_exp.ReadOnly = p
        txt_uan.ReadOnly = p
        txt_doc_no.ReadOnly = p
        txt_epf.ReadOnly = p
        txt_tds_doj.ReadOnly = p
        txt_esi.ReadOnly = p
        chk_handicaped.Enabled = Not p
        cmb_sex.Enabled = Not p
        cmb_state.Enabled = Not p
        cmb_status.Enabled = Not p
        chk_esi_gross.Enabled = Not p

        chk_epf_covid_sch.Enabled = Not p
        cmb_reason.Enabled = Not p
        cmb_rel.Enabled = Not p
        dt_dob.Enabled = Not p
        dt_doj.Enabled = Not p
        dt_doj_esi.Enabled = Not p
        txt_doc.Enabled = Not p

        chk_leave.Enabled = Not p
        dt_leave.Enabled = Not p
        chk_epf.Enabled = Not p
        chk_esi.Enabled = Not p
        chk_cut_basic.Enabled = Not p
        chk_epf_ded_no_pen_fund.Enabled = Not p


        txt_email.ReadOnly = p
        txt_contact.ReadOnly = p
        txt_acc_no.ReadOnly = p
        txt_branch.ReadOnly = p
        txt_bank.ReadOnly = p
        txt_amt_dep.ReadOnly = p
        txt_expenditure.ReadOnly = p
        cmb_disability_80dd.Enabled = Not p
        cmb_qual_80u.Enabled = Not p
        cmb_disability_80u.Enabled = Not p
        txt_promotion1.ReadOnly = p
        txt_promotion2.ReadOnly = p
        txt_insurance_no.ReadOnly = p
        txt_stop_sal_reason.ReadOnly = p


        chk_stop_salary.Enabled = Not p
        cmb_professional_tax.Enabled = Not p
        cmb_leave_reson.Enabled = Not p

        Call leave_date()
        txt_emp_code.Focus()
    End Sub

    Private Sub btn_exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Starts a new entry: clears and unlocks the controls and marks the button state as "ADD".
    ''' Only Save and Cancel remain usable, and record navigation is blocked until the entry ends.
    ''' </summary>
    Private Sub btn_add_Click(sender As System.Object, e As System.EventArgs) Handles btn_add.Click
        clr()
        enbl(False)
        btn_status = "ADD"
        btn_add.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_first.Enabled = False
        btn_last.Enabled = False
        ' Empties whichever data set the shared ds field last referenced. The shown Fill routines
        ' also use that field as the source for a combo box list.
        ds.Clear()

    End Sub


    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
