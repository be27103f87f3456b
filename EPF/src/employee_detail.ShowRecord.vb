' Loads one employee, chosen by row id, into this form's controls, then fills the allowance,
' deduction and income-tax section grids and fields and the nominee list. It finishes by putting
' the form into record-view mode. The class-level `ds`, `cmd`, `adp` and `reader` are shared by
' every query and replaced before each one, so queries run strictly in sequence. The first query's
' reader must be closed before the later queries run on the same connection. `cal_age` separately
' turns the birth-date text into whole years in `Age`.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports vb = Microsoft.VisualBasic
Imports System.Management
Imports System.IO
Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the value matched against `e.id`, the row key, and not the employee code. The later
    ''' queries key on the code read back into `txt_emp_id`, so they depend on this record having
    ''' been found first.
    ''' </summary>
    Sub cell_click(ByVal emp_id)
        Call clr()
        Dim i As Integer

        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("SELECT e.stop_salary, e.stop_salary_reason,insurance_no,e.promotion1,e.professional_tax,e.promotion2,e.reason,e.tds_date,lm.level,e.leave_reason_new,e.branch1,e.time_to,e.time_from,e.picture,e.blood_group,e.em_contact,sm.station,e.doc,e.da_status,e.uan,e.documenttype,e.documentnumber,e.name,e.expirydate,e.Edu_qual,e.physicallyhandicap,e.internationalworker,e.pincode,e.id,e.nomi,e.branch_address, e.bank_ifs_code,e.epf_basic, e.cate,e.esi_gross ,e.emp_id,f.c_id as c_name,e.emp_name, t_address,e.f_name,e.m_name,e.ctc,e.type ,e.address,e.leave_date ,e.sex ,e.dob,e.doj ,e.doj_esi ,e.esi,e.epf,desi.designation,dept.department, e.basic_pay,e.emp_code,e.state,e.status,e.city, e.esi_status,e.epf_status,e.pan,e.email,e.contact,e.acc_no,e.branch,e.bank,e.leave_reason,e.pay_mode,e.rel1, e.basic_prev,e.tds_prev,e.epf_covid_sch,e.epf_no_pen_fund,e.daily_wages  FROM employee_detail e left join firm_detail f on f.c_id=f.c_id left join designation_master desi on desi.id=e.designation left join station_master sm on sm.id=e.station  left join department_master dept on dept.id=e.department  left join level_master lm on lm.id=e.level where e.id=@id  ", conn)
        cmd.Parameters.AddWithValue("@id", emp_id)
        adp.SelectCommand = cmd
        adp.Fill(ds)
        ' The Try/Finally closes the reader even if a column conversion throws. MySQL allows only
        ' one open reader per connection, so the later fills on `conn` need it closed.
        reader = cmd.ExecuteReader
        Try
        If reader.Read Then
            id = reader("id")
            txt_emp_id.Text = Trim(reader("emp_id").ToString)
            txt_emp_name.Text = Trim(reader("emp_name").ToString)
            ' The same name fills two text boxes.
            txt_tmp_name.Text = Trim(reader("emp_name").ToString)


            txt_f_name.Text = Trim(reader("f_name").ToString)
            txt_m_name.Text = Trim(reader("m_name").ToString)
            txt_p_address.Text = Trim(reader("address").ToString)
            ' Val turns a null or blank column into 0, so these boxes show "0" rather than staying
            ' empty.
            txt_basic_prev.Text = Val(reader("basic_prev").ToString)
            txt_tds_prev.Text = Val(reader("tds_prev").ToString)
            txt_blood.Text = Trim(reader("blood_group").ToString)
            txt_emg_cont.Text = Trim(reader("em_contact").ToString)
            txt_time_from.Text = Trim(reader("time_from").ToString)
            txt_time_to.Text = Trim(reader("time_to").ToString)
            txt_leave_reson.Text = Trim(reader("leave_reason_new").ToString)
            ' Kept in a field because the nominee combo is only filled near the end of this
            ' method, after `fill_nom`, and the stored id is selected then. For example, "12"
            ' gives 12.
            nomi = Val(reader("nomi").ToString)

            ' The combo pattern used throughout: a blank column selects the first entry, and
            ' anything else is matched by display text.
            If Trim(reader("cate").ToString) = "" Then
                cmb_cate.SelectedIndex = 0
            Else
                cmb_cate.Text = Trim(reader("cate").ToString)
            End If



            If Trim(reader("level").ToString) = "" Then
                cmb_level.SelectedIndex = 0
            Else
                cmb_level.Text = Trim(reader("level").ToString)
            End If

            ' Branch is stored as a number, so 0 or blank selects the first entry. Otherwise the
            ' number is passed as UInteger, and the selection changes only when an item's value
            ' equals it.
            If Val(reader("branch1").ToString) = 0 Then
                cmb_branch.SelectedIndex = 0
            Else
                cmb_branch.SelectedValue = CUInt(Val(reader("branch1").ToString))
            End If


            ' "01/01/1900" marks "no date" and is shown as empty. The test is on the column's
            ' string form. These date columns skip ToString, so a database null raises here, the
            ' remaining controls stay unfilled, and the Finally still closes the reader.
            If Trim(reader("expirydate")) = "01/01/1900" Then
                txt_exp.Text = ""
            Else
                txt_exp.Text = Trim(reader("expirydate"))
            End If

            If Trim(reader("Edu_qual").ToString) = "" Then
                cmb_education.SelectedIndex = 0
            Else
                cmb_education.SelectedValue = Trim(reader("Edu_qual").ToString)
            End If
            ' Any non-empty handicap value ticks the checkbox and selects that value. Blank
            ' unticks it and selects the first entry.
            If Trim(reader("physicallyhandicap").ToString) = "" Then
                chk_handicaped.Checked = False
                cmb_phy_handi.SelectedIndex = 0
            Else
                chk_handicaped.Checked = True
                cmb_phy_handi.SelectedValue = Trim(reader("physicallyhandicap").ToString)

            End If


            ' Only the exact text "Yes" selects RadioButton1. Blank or any other text selects
            ' RadioButton2.
            If Trim(reader("internationalworker").ToString) = "Yes" Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If



            ' The old image is detached before being disposed, so the control never holds a
            ' disposed image while the new one loads.
            Dim oldImg As Image = PIC.Image
            PIC.Image = Nothing
            If oldImg IsNot Nothing Then oldImg.Dispose()

            If Not IsDBNull(reader("picture")) Then
                ' The picture column holds raw image bytes. The MemoryStream is left open because
                ' GDI+ needs the source stream for the whole life of an image made by FromStream.
                Dim img As Byte() = CType(reader("picture"), Byte())
                Dim ms As New MemoryStream(img)
                PIC.Image = Image.FromStream(ms)
            Else
                ' A missing picture falls back to logo.png in the application folder. FromFile
                ' keeps that file locked until the image is disposed, which the block above does
                ' on the next load.
                PIC.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
            End If

            txt_pin.Text = reader("pincode").ToString
            txt_uan.Text = Trim(reader("uan").ToString)
            txt_doc_no.Text = Trim(reader("documentnumber").ToString)
            txt_name.Text = Trim(reader("name").ToString)
            ' Document type is matched by SelectedValue, unlike category or sex, which match by
            ' text.
            If Trim(reader("documenttype").ToString) = "" Then
                cmb_doc_type.SelectedIndex = 0
            Else
                cmb_doc_type.SelectedValue = Trim(reader("documenttype").ToString)
            End If

            If Trim(reader("sex").ToString) = "" Then
                cmb_sex.SelectedIndex = 0
            Else
                cmb_sex.Text = Trim(reader("sex").ToString)
            End If


            txt_branch_add.Text = Trim(reader("branch_address").ToString)


            If Trim(reader("dob")) = "01/01/1900" Then
                dt_dob.Text = ""
            Else
                dt_dob.Text = Trim(reader("dob"))
            End If

            If Trim(reader("doc")) = "01/01/1900" Then
                txt_doc.Text = ""
            Else
                txt_doc.Text = Trim(reader("doc"))
            End If


            If Trim(reader("doj")) = "01/01/1900" Then
                dt_doj.Text = ""
            Else
                dt_doj.Text = Trim(reader("doj"))
            End If
            If Trim(reader("doj_esi")) = "01/01/1900" Then
                dt_doj_esi.Text = ""
            Else
                dt_doj_esi.Text = Trim(reader("doj_esi"))
            End If

            If Trim(reader("tds_date")) = "01/01/1900" Then
                txt_tds_doj.Text = ""
            Else
                txt_tds_doj.Text = Trim(reader("tds_date"))
            End If

            txt_esi.Text = Trim(reader("esi").ToString)
            txt_epf.Text = Trim(reader("epf").ToString)
            txt_city.Text = Trim(reader("city").ToString)

            ' Val of a blank reason gives 0, and CUInt(0) selects whatever item has value 0, if
            ' any.
            cmb_reason.SelectedValue = CUInt(Val(reader("reason").ToString))

            If Trim(reader("designation").ToString) = "" Then
                cmb_desi.SelectedIndex = 0
            Else
                cmb_desi.Text = Trim(reader("designation").ToString)
            End If

            If Trim(reader("department").ToString) = "" Then
                cmb_dept.SelectedIndex = 0
            Else
                cmb_dept.Text = Trim(reader("department").ToString)
            End If

            If Trim(reader("station").ToString) = "" Then
                cmb_station.SelectedIndex = 0
            Else
                cmb_station.Text = Trim(reader("station").ToString)
            End If


            txt_basic.Text = Trim(reader("basic_pay").ToString)
            txt_emp_code.Text = Trim(reader("emp_code"))

            If Trim(reader("state").ToString) = "" Then
                cmb_state.SelectedIndex = 0
            Else
                cmb_state.Text = Trim(reader("state").ToString)
            End If
            If Trim(reader("status").ToString) = "" Then
                cmb_status.SelectedIndex = 0
            Else
                cmb_status.Text = Trim(reader("status").ToString)
            End If


            ' Holds the untrimmed employee id, while `txt_emp_id` holds the trimmed one.
            mycode = reader("emp_id").ToString

            If reader("esi_status").ToString = "Yes" Then
                chk_esi.Checked = True
            Else
                chk_esi.Checked = False
            End If
            ' The "cut on basic" checkbox is shown only for EPF members. When EPF is off, the EPF
            ' number written into `txt_epf` earlier is cleared again, so this block must stay
            ' after that assignment.
            If reader("epf_status").ToString = "Yes" Then
                chk_epf.Checked = True
                If reader("epf_basic").ToString = "Yes" Then
                    chk_cut_basic.Visible = True
                    chk_cut_basic.Checked = True
                Else
                    chk_cut_basic.Visible = True
                    chk_cut_basic.Checked = False
                End If
            Else
                txt_epf.Text = ""
                chk_epf.Checked = False
                chk_cut_basic.Visible = False
                chk_cut_basic.Checked = False
            End If
            If reader("epf_covid_sch").ToString = "Yes" Then
                chk_epf_covid_sch.Checked = True
            Else
                chk_epf_covid_sch.Checked = False
            End If
            If reader("epf_no_pen_fund").ToString = "Yes" Then
                chk_epf_ded_no_pen_fund.Checked = True
            Else
                chk_epf_ded_no_pen_fund.Checked = False
            End If

            ' With no leave date, the leave picker is disabled and blanked. Otherwise the leave
            ' box is ticked and the reason is selected by value; this branch does not itself
            ' re-enable the picker.
            If Trim(reader("leave_date")) = "01/01/1900" Then
                chk_leave.Checked = False
                dt_leave.Enabled = False
                dt_leave.Text = ""
            Else
                chk_leave.Checked = True
                dt_leave.Text = Trim(reader("leave_date"))
                cmb_leave_reson.SelectedValue = Trim(reader("leave_reason").ToString)
            End If


            txt_email.Text = Trim(reader("email").ToString)
            txt_contact.Text = Trim(reader("contact").ToString)
            txt_acc_no.Text = Trim(reader("acc_no").ToString)
            txt_branch.Text = Trim(reader("branch").ToString)
            txt_bank.Text = Trim(reader("bank").ToString)
            txt_pan.Text = Trim(reader("pan").ToString)
            txt_bank_ifs.Text = Trim(reader("bank_ifs_code").ToString)
            txt_insurance_no.Text = Trim(reader("insurance_no").ToString)

            ' Pay mode is compared without Trim, so a whitespace-only value goes to the Text
            ' assignment instead of selecting the first entry.
            If reader("pay_mode").ToString = "" Then
                cmb_pay_mode.SelectedIndex = 0
            Else
                cmb_pay_mode.Text = reader("pay_mode").ToString
            End If

            If reader("esi_gross").ToString = "Yes" Then
                chk_esi_gross.Checked = True
            Else
                chk_esi_gross.Checked = False
            End If
            If reader("da_status").ToString = "Yes" Then
                chk_da.Checked = True
            Else
                chk_da.Checked = False
            End If

            If Trim(reader("promotion1")) = "01/01/1900" Then
                txt_promotion1.Text = ""
            Else
                txt_promotion1.Text = Trim(reader("promotion1"))
            End If

            If Trim(reader("promotion2")) = "01/01/1900" Then
                txt_promotion2.Text = ""
            Else
                txt_promotion2.Text = Trim(reader("promotion2"))
            End If
            ' Val makes a blank CTC show as 0.
            txt_ctc.Text = Val(reader("ctc").ToString)
            txt_t_address.Text = Trim(reader("t_address").ToString)




            cmb_rel.Text = Trim(reader("rel1").ToString)

            cmb_professional_tax.Text = reader("professional_tax").ToString

            txt_daily_wages.Text = reader("daily_wages").ToString
            txt_stop_sal_reason.Text = reader("stop_salary_reason").ToString

            ' Only "Yes" ticks stop-salary. The reason text is shown whatever the flag.
            If reader("stop_salary").ToString = "Yes" Then
                chk_stop_salary.Checked = True
            Else
                chk_stop_salary.Checked = False
            End If


        End If
        Finally
            reader.Close()
        End Try

        ds = New DataSet
        ds.Clear()
        ' Fixed allowance and deduction amounts for this employee, keyed by the employee code
        ' text. The type column decides the grid: "Allowance" goes to `dtg_allow`, and any other
        ' type goes to `dtg_deduc`.
        cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.name ", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds, "sal")
        ' Each amount goes into column 2 of the first grid row whose column 1 equals the allowance
        ' name. Names with no matching row are dropped. Math.Round uses banker's rounding, so 2.5
        ' becomes 2 and 3.5 becomes 4.
        For i = 0 To ds.Tables("sal").Rows.Count - 1
            If ds.Tables("sal").Rows(i)("type") = "Allowance" Then
                For ina = 0 To dtg_allow.Rows.Count - 1
                    If dtg_allow.Rows(ina).Cells(1).Value = ds.Tables("sal").Rows(i)("name") Then
                        dtg_allow.Rows(ina).Cells(2).Value = Math.Round(ds.Tables("sal").Rows(i)("amt"))
                        Exit For
                    End If
                Next
            Else
                For ina = 0 To dtg_deduc.Rows.Count - 1
                    If dtg_deduc.Rows(ina).Cells(1).Value = ds.Tables("sal").Rows(i)("name") Then
                        dtg_deduc.Rows(ina).Cells(2).Value = Math.Round(ds.Tables("sal").Rows(i)("amt"))
                        Exit For
                    End If
                Next
            End If
        Next

        ds = New DataSet
        ds.Clear()
        ' Sections 80C and 80D share one grid, matched on `tds_id` in column 0. Column 2 is set to
        ' 1 only when `disability_senior` is "Yes" and is never cleared here. A zero declared,
        ' actual or balance amount is shown blank, so 0 gives "" and 15000 stays 15000.
        cmd = New MySqlCommand("select * from tds_sec_assign where (type='80_C' or type='80_D') and emp_id=@emp_id ", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds, "sec_80")
        For ii = 0 To ds.Tables("sec_80").Rows.Count - 1
            For n = 0 To dtg_80c.Rows.Count - 1
                If dtg_80c.Rows(n).Cells(0).Value = ds.Tables("sec_80").Rows(ii)("tds_id") Then
                    If ds.Tables("sec_80").Rows(ii)("disability_senior") = "Yes" Then
                        dtg_80c.Rows(n).Cells(2).Value = 1
                    End If
                    If Val(ds.Tables("sec_80").Rows(ii)("decl")) = 0 Then
                        dtg_80c.Rows(n).Cells(3).Value = ""
                    Else
                        dtg_80c.Rows(n).Cells(3).Value = ds.Tables("sec_80").Rows(ii)("decl")
                    End If

                    If Val(ds.Tables("sec_80").Rows(ii)("actual")) = 0 Then
                        dtg_80c.Rows(n).Cells(4).Value = ""
                    Else
                        dtg_80c.Rows(n).Cells(4).Value = ds.Tables("sec_80").Rows(ii)("actual")
                    End If

                    If Val(ds.Tables("sec_80").Rows(ii)("balance")) = 0 Then
                        dtg_80c.Rows(n).Cells(5).Value = ""
                    Else
                        dtg_80c.Rows(n).Cells(5).Value = ds.Tables("sec_80").Rows(ii)("balance")
                    End If
                End If
            Next
        Next
        ds = New DataSet
        ds.Clear()


        ' For 80DD only the first returned row is used, and only when its `tds_id` equals the
        ' number in `txt_id_80dd`. VB compares the text numerically here, so "7" matches 7.
        cmd = New MySqlCommand("select * from tds_sec_assign where type='80_DD' and emp_id=@emp_id ", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds, "sec_80")
        If ds.Tables("sec_80").Rows.Count > 0 Then
            If txt_id_80dd.Text = Val(ds.Tables("sec_80").Rows(0)("tds_id")) Then
                txt_amt_dep.Text = ds.Tables("sec_80").Rows(0)("decl")
                txt_expenditure.Text = ds.Tables("sec_80").Rows(0)("actual")
                cmb_disability_80dd.Text = ds.Tables("sec_80").Rows(0)("disability_senior")
                txt_exempt_80dd.Text = ds.Tables("sec_80").Rows(0)("exempt")
            End If

        End If

        ds = New DataSet
        ds.Clear()


        ' For 80U the declared column acts as a flag: exactly 1 shows "Yes", and any other value,
        ' including blank, shows "No".
        cmd = New MySqlCommand("select * from tds_sec_assign where type='80_U' and emp_id=@emp_id ", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds, "sec_80")
        If ds.Tables("sec_80").Rows.Count > 0 Then
            If txt_id_80u.Text = Val(ds.Tables("sec_80").Rows(0)("tds_id")) Then
                If Val(ds.Tables("sec_80").Rows(0)("decl")) = 1 Then
                    cmb_qual_80u.Text = "Yes"
                Else
                    cmb_qual_80u.Text = "No"
                End If
                cmb_disability_80u.Text = ds.Tables("sec_80").Rows(0)("disability_senior")
            End If

        End If

        ' The nominee list must be filled before the saved nominee id can be selected. CUInt of 0
        ' selects an item only if one has value 0.
        fill_nom(txt_emp_id.Text)
        cmb_nominee.SelectedValue = CUInt(nomi)

        ' Record-view mode: add, delete and edit are enabled with the edit caption reset to
        ' "Edit", while save and cancel stay disabled until editing starts.
        Call enbl(True)
        btn_add.Enabled = True
        btn_delete.Enabled = True
        btn_edit.Enabled = True
        btn_edit.Text = "Edit"
        btn_save.Enabled = False
        btn_cancel.Enabled = False

    End Sub


    Private Sub dtg_emp_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub dt_dob_ValueChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Computes whole years from the text in `dt_dob` up to now, leaving the result in `Age`.
    ''' </summary>
    Sub cal_age()
        Try


            ' Math.Floor converts the input to
            ' nearest lesser value
            Dim dt = dt_dob.Text
            ' DateDiff by month counts calendar-month boundaries crossed, so one is taken off when
            ' today's day-of-month is earlier than the birth day. For example, 288 boundaries with
            ' today's day 10 and birth day 15 gives 287, and 287 / 12 = 23.9, floored to 23.
            Dim year_age = CInt(Math.Floor((DateDiff(DateInterval.Month, DateValue(dt),
               Now) - If(Now.Day < DateValue(dt).Day, 1, 0)) / 12))

            ' storing the final age value
            Age = year_age

            ' specifies exception if error occurs
        Catch ex As Exception
            Age = 0
            ' age is set to 0 if
            ' any exception occurs
        End Try
    End Sub
End Class
