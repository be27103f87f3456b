' Saves the employee form to MySQL, either inserting a new employee or updating the current one,
' depending on btn_status. The click handler first validates the form and checks for duplicate
' employee code, EPF and ESI numbers. It then writes the employee_detail row from the form's
' controls. After that it writes the allowance and deduction rows into allowance_fix and the
' tax-section rows into tds_sec_assign. It relies on state shared across the partial class: the
' open connection conn, the reused cmd and reader objects, the current record id, mycode, Age,
' pic_size and the bMgr binding position. On update, the child rows are deleted and rewritten
' rather than edited in place.
Imports MySql.Data.MySqlClient

Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both modes run the same sequence: validation, duplicate lookups, the main row, then child
    ''' rows. An Exit Sub on any failed check returns before the employee row is written.
    ''' Throughout, a blank date is stored as the 1900-01-01 value, and a combo box at index 0 is
    ''' treated as having no selection.
    ''' </summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' pictobytes runs here, ahead of the picture-size check below that reads pic_size. It runs
        ' again when the picture parameter is bound, and that second result is what gets stored.
        pictobytes()
        Dim i, j As Integer
        ' c_80c holds the cap still left to share across the 80C rows as the grid is walked.
        ' c_80gg is a fresh per-row cap used for any other section type.
        Dim c_80c, c_80gg As Double

        'INSERT
        If btn_status = "ADD" Then
            ' Trim means a name made only of spaces counts as missing.
            If Trim(txt_emp_name.Text) = "" Then
                MsgBox("Please Enter Employee Name", MsgBoxStyle.Critical)
                txt_emp_name.Focus()
                Exit Sub
            End If

            ' An empty masked date box reads as "/  /" after trimming, and that is the blank test
            ' used for every date on this form. A leave date is required only when the leave box
            ' is ticked.
            If chk_leave.Checked = True And Trim(dt_leave.Text) = "/  /" Then
                MsgBox("Please Enter Leave Date", MsgBoxStyle.Critical)
                dt_leave.Focus()
                Exit Sub
            End If

            ' The email is optional: only non-blank text that fails the shared expression pattern
            ' is rejected.
            If Not expression.IsMatch(Trim(txt_email.Text)) And Trim(txt_email.Text) <> "" Then
                MsgBox("Invalid Email Id", MsgBoxStyle.Critical)
                txt_email.Focus()
                Exit Sub
            End If
            ' Val turns pic_size into a number, so a blank or non-numeric size reads as 0 and
            ' passes. The limit actually compared is 800000, whatever the message text says.
            If Val(pic_size) > 800000 Then
                MsgBox("Logo Size Should be less then 200 KB", MsgBoxStyle.Critical)
                LinkLabel1.Focus()
                Exit Sub
            End If

            ' Ticking the COVID scheme box makes the joining date mandatory, since that scheme
            ' flag is saved alongside doj.
            If chk_epf_covid_sch.Checked = True And Trim(dt_doj.Text) = "/  /" Then
                MsgBox("Please Enter Joining Date", MsgBoxStyle.Critical)
                dt_doj.Focus()
                Exit Sub
            End If

            ' A blank employee code is filled by emp_code() before the duplicate lookup, so a
            ' generated code is checked for clashes just like a typed one.
            If Trim(txt_emp_code.Text) = "" Then
                emp_code()
            End If

            ' Any existing row with the same code blocks the insert. The reader is closed on both
            ' paths because the next command reuses the same connection, and MySqlConnection
            ' allows only one open data reader at a time.
            cmd = New MySqlCommand("Select emp_code from employee_detail where emp_code=@emp_code", conn)
            cmd.Parameters.AddWithValue("@emp_code", Trim(txt_emp_code.Text))
            reader = cmd.ExecuteReader
            If reader.Read Then
                MsgBox("Employee Code Already Exist", MsgBoxStyle.Critical)
                txt_emp_code.Focus()
                reader.Close()
                Exit Sub
            Else
                reader.Close()
            End If

            ' EPF uniqueness is enforced only when EPF is ticked and a number is entered. It is
            ' checked only against rows whose leave_date is 1900-01-01, which is the value stored
            ' below when the leave box is unticked, so employees with a real leave date may share
            ' the number.
            If chk_epf.Checked = True Then
                If Trim(txt_epf.Text) <> "" Then
                    cmd = New MySqlCommand("Select epf from employee_detail where epf=@epf  and leave_date=@leave_date", conn)
                    cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                    cmd.Parameters.AddWithValue("@epf", Trim(txt_epf.Text))
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        MsgBox("EPF No. Already Exist", MsgBoxStyle.Critical)
                        txt_epf.Focus()
                        reader.Close()
                        Exit Sub
                    Else
                        reader.Close()
                    End If
                End If
            End If
            ' ESI numbers follow the same rule as EPF: checked only when ticked and non-blank, and
            ' only against rows still carrying the 1900-01-01 leave date.
            If chk_esi.Checked = True Then
                If Trim(txt_esi.Text) <> "" Then
                    cmd = New MySqlCommand("Select esi from employee_detail where esi=@esi  and leave_date=@leave_date", conn)
                    cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                    cmd.Parameters.AddWithValue("@esi", Trim(txt_esi.Text))
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        MsgBox("ESI No. Already Exist", MsgBoxStyle.Critical)
                        txt_esi.Focus()
                        reader.Close()
                        Exit Sub
                    Else
                        reader.Close()
                    End If
                End If
            End If

            ' cal_age and emp_id run only after every check has passed, just before Age and mycode
            ' are bound into the insert.
            cal_age()
            emp_id()

            ' Every placeholder in this statement needs a matching parameter below, and a missing
            ' one makes ExecuteNonQuery throw. Parameters are matched by name, so the order of the
            ' AddWithValue calls does not matter. Names are added both with and without the @
            ' prefix, and the MySql connector resolves both forms to the same placeholder.
            cmd = New MySqlCommand("insert into employee_detail(emp_id,emp_name,f_name,m_name,address,sex,dob,doj,doj_esi,esi,epf,designation,department,basic_pay,emp_code,age,state,status,pan,city,leave_date,reason,esi_status,epf_status,email,contact,acc_no,branch,bank,leave_reason,pay_mode,type, cate, ctc, epf_basic, t_address, esi_gross, da_status,rel1,doc,bank_ifs_code,nomi,branch_address,uan,documenttype,documentnumber,name,expirydate,Edu_qual,physicallyhandicap,internationalworker,pincode,phy_handicap_status,basic_prev,tds_prev,station,blood_group,em_contact,picture,time_from,time_to,branch1,leave_reason_new,level,tds_date,promotion1,promotion2,professional_tax,insurance_no,epf_covid_sch,epf_no_pen_fund,daily_wages,stop_salary, stop_salary_reason) values(@emp_id,@emp_name,@f_name,@m_name,@address,@sex,@dob,@doj,@doj_esi,@esi,@epf,@designation,@department,@basic_pay,@emp_code,@age,@state,@status,@pan,@city,@leave_date,@reason,@esi_status,@epf_status,@email,@contact,@acc_no,@branch,@bank,@leave_reason,@pay_mode,@type, @cate, @ctc, @epf_basic, @t_address, @esi_gross, @da_status,@rel1,@doc,@bank_ifs_code,@nomi,@branch_address,@uan,@documenttype,@documentnumber,@name,@expirydate,@Edu_qual,@physicallyhandicap,@internationalworker,@pincode,@phy_handicap_status,@basic_prev,@tds_prev,@station,@blood_group,@em_contact,@picture,@time_from,@time_to,@branch1,@leave_reason_new,@level,@tds_date,@promotion1,@promotion2,@professional_tax,@insurance_no,@epf_covid_sch,@epf_no_pen_fund,@daily_wages,@stop_salary, @stop_salary_reason)", conn)

            cmd.Parameters.AddWithValue("emp_id", mycode)
            cmd.Parameters.AddWithValue("emp_name", Trim(txt_emp_name.Text))
            cmd.Parameters.AddWithValue("f_name", Trim(txt_f_name.Text))
            cmd.Parameters.AddWithValue("m_name", Trim(txt_m_name.Text))
            cmd.Parameters.AddWithValue("address", Trim(txt_p_address.Text))
            ' Val reads only the leading number of the text, so "12,000" is stored as 12 and a
            ' blank box as 0.
            cmd.Parameters.AddWithValue("basic_prev", Val((txt_basic_prev.Text)))
            cmd.Parameters.AddWithValue("tds_prev", Val((txt_tds_prev.Text)))
            cmd.Parameters.AddWithValue("blood_group", Trim(txt_blood.Text))
            cmd.Parameters.AddWithValue("em_contact", Trim(txt_emg_cont.Text))
            ' pictobytes is called again here, and its return value is stored as the picture blob.
            cmd.Parameters.AddWithValue("picture", pictobytes())
            cmd.Parameters.AddWithValue("time_from", txt_time_from.Text)
            cmd.Parameters.AddWithValue("time_to", txt_time_to.Text)
            cmd.Parameters.AddWithValue("leave_reason_new", txt_leave_reson.Text)
            ' Index 0 of each combo is a placeholder. Text-valued combos then store an empty
            ' string, and lookup combos store 0 instead of their SelectedValue.
            If cmb_sex.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("sex", "")
            Else
                cmd.Parameters.AddWithValue("sex", cmb_sex.Text)
            End If
            If cmb_level.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("level", 0)
            Else
                cmd.Parameters.AddWithValue("level", cmb_level.SelectedValue)
            End If
            If cmb_branch.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("branch1", 0)
            Else
                cmd.Parameters.AddWithValue("branch1", cmb_branch.SelectedValue)
            End If

            ' A blank date gets the 1900-01-01 string. A filled date is parsed with
            ' Convert.ToDateTime under the current culture, so text that does not parse throws
            ' here, before the insert runs.
            If Trim(dt_dob.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(Trim(dt_dob.Text)).Date)
            End If

            If Trim(dt_doj.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(Trim(dt_doj.Text)).Date)
            End If

            If Trim(dt_doj_esi.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("doj_esi", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("doj_esi", Convert.ToDateTime(Trim(dt_doj_esi.Text)).Date)
            End If
            If Trim(txt_tds_doj.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("tds_date", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("tds_date", Convert.ToDateTime(Trim(txt_tds_doj.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("branch_address", Trim(txt_branch_add.Text))
            ' esi and pan are bound untrimmed, unlike epf on the next lines, so stray spaces would
            ' be saved as typed.
            cmd.Parameters.AddWithValue("esi", txt_esi.Text)
            cmd.Parameters.AddWithValue("pan", txt_pan.Text)
            cmd.Parameters.AddWithValue("epf", Trim(txt_epf.Text))
            If cmb_desi.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("designation", 0)
            Else
                cmd.Parameters.AddWithValue("designation", cmb_desi.SelectedValue)
            End If
            If cmb_station.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("station", 0)
            Else
                cmd.Parameters.AddWithValue("station", cmb_station.SelectedValue)
            End If
            If cmb_dept.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("department", 0)
            Else
                cmd.Parameters.AddWithValue("department", cmb_dept.SelectedValue)
            End If
            cmd.Parameters.AddWithValue("basic_pay", Val(txt_basic.Text))
            cmd.Parameters.AddWithValue("emp_code", txt_emp_code.Text)
            ' Age is whatever value cal_age left in the shared field just above.
            cmd.Parameters.AddWithValue("age", Age)
            If cmb_state.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("state", "")
            Else
                cmd.Parameters.AddWithValue("state", cmb_state.Text)
            End If
            If cmb_status.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("status", "")
            Else
                cmd.Parameters.AddWithValue("status", cmb_status.Text)
            End If
            cmd.Parameters.AddWithValue("city", txt_city.Text)
            ' An unticked leave box stores 1900-01-01, which is exactly the leave_date value the
            ' EPF and ESI duplicate lookups filter on.
            If chk_leave.Checked = True Then
                cmd.Parameters.AddWithValue("leave_date", Convert.ToDateTime(Trim(dt_leave.Text)).Date)
            Else
                cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
            End If
            cmd.Parameters.AddWithValue("reason", cmb_reason.SelectedValue)
            ' Tick boxes are stored as the strings "Yes" or "No", not as booleans.
            If chk_esi.Checked = True Then
                cmd.Parameters.AddWithValue("esi_status", "Yes")
            Else
                cmd.Parameters.AddWithValue("esi_status", "No")

            End If
            ' epf_basic can be "Yes" only when EPF itself is ticked. With EPF off, both flags are
            ' written as "No" whatever chk_cut_basic shows.
            If chk_epf.Checked = True Then
                cmd.Parameters.AddWithValue("epf_status", "Yes")
                If chk_cut_basic.Checked = True Then
                    cmd.Parameters.AddWithValue("epf_basic", "Yes")
                Else
                    cmd.Parameters.AddWithValue("epf_basic", "No")

                End If
            Else
                cmd.Parameters.AddWithValue("epf_status", "No")
                cmd.Parameters.AddWithValue("epf_basic", "No")
            End If
            cmd.Parameters.AddWithValue("email", Trim(txt_email.Text))
            cmd.Parameters.AddWithValue("acc_no", Trim(txt_acc_no.Text))
            cmd.Parameters.AddWithValue("contact", Trim(txt_contact.Text))
            cmd.Parameters.AddWithValue("branch", Trim(txt_branch.Text))
            cmd.Parameters.AddWithValue("bank", Trim(txt_bank.Text))
            ' The leave reason is kept only while the leave box is ticked; otherwise an empty
            ' string is written.
            If chk_leave.Checked = True Then
                cmd.Parameters.AddWithValue("leave_reason", cmb_leave_reson.SelectedValue)
            Else
                cmd.Parameters.AddWithValue("leave_reason", "")
            End If
            If cmb_pay_mode.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("pay_mode", "")
            Else
                cmd.Parameters.AddWithValue("pay_mode", cmb_pay_mode.Text)
            End If
            ' type is always written as an empty string from this form.
            cmd.Parameters.AddWithValue("type", "")
            If cmb_nominee.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("nomi", "")
            Else
                cmd.Parameters.AddWithValue("nomi", cmb_nominee.SelectedValue)
            End If
            If cmb_cate.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("cate", "")
            Else
                cmd.Parameters.AddWithValue("cate", Trim(cmb_cate.Text))
            End If
            ' ctc goes through Val, so a blank or non-numeric box becomes 0.
            cmd.Parameters.AddWithValue("ctc", Val(txt_ctc.Text))
            cmd.Parameters.AddWithValue("t_address", Trim(txt_t_address.Text))
            cmd.Parameters.AddWithValue("uan", Trim(txt_uan.Text))
            cmd.Parameters.AddWithValue("documenttype", cmb_doc_type.SelectedValue)
            cmd.Parameters.AddWithValue("@documentnumber", Trim(txt_doc_no.Text))
            cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
            If Trim(txt_exp.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("@expirydate", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("@expirydate", Convert.ToDateTime(Trim(txt_exp.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("@Edu_qual", cmb_education.SelectedValue)
            ' The handicap type is stored only when the handicap box is ticked. Otherwise an empty
            ' string is written, and phy_handicap_status records the tick either way.
            If chk_handicaped.Checked = True Then
                cmd.Parameters.AddWithValue("phy_handicap_status", "Yes")
                cmd.Parameters.AddWithValue("@physicallyhandicap", cmb_phy_handi.SelectedValue)
            Else
                cmd.Parameters.AddWithValue("phy_handicap_status", "No")
                cmd.Parameters.AddWithValue("physicallyhandicap", "")
            End If
            ' Only RadioButton1 decides the international worker flag; any other selection stores
            ' "No".
            If RadioButton1.Checked = True Then
                cmd.Parameters.AddWithValue("@internationalworker", "Yes")
            Else
                cmd.Parameters.AddWithValue("@internationalworker", "No")

            End If
            cmd.Parameters.AddWithValue("@pincode", Trim(txt_pin.Text))
            If chk_esi_gross.Checked = True Then
                cmd.Parameters.AddWithValue("esi_gross", "Yes")
            Else
                cmd.Parameters.AddWithValue("esi_gross", "No")
            End If
            If chk_da.Checked = True Then
                cmd.Parameters.AddWithValue("da_status", "Yes")
            Else
                cmd.Parameters.AddWithValue("da_status", "No")
            End If

            cmd.Parameters.AddWithValue("rel1", cmb_rel.Text)

            ' doc and the two promotion dates below follow the same blank-date rule as the other
            ' date boxes.
            If Trim(txt_doc.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("doc", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("doc", Convert.ToDateTime(Trim(txt_doc.Text)).Date)
            End If
            If Trim(txt_promotion1.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("promotion1", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("promotion1", Convert.ToDateTime(Trim(txt_promotion1.Text)).Date)
            End If
            If Trim(txt_promotion2.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("promotion2", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("promotion2", Convert.ToDateTime(Trim(txt_promotion2.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("@insurance_no", Trim(txt_insurance_no.Text))
            cmd.Parameters.AddWithValue("@bank_ifs_code", Trim(txt_bank_ifs.Text))

            ' The professional tax combo text is stored as is. Its value "Yes" also drives the
            ' fixed deduction amount below.
            cmd.Parameters.AddWithValue("@professional_tax", cmb_professional_tax.Text)

            If chk_epf_covid_sch.Checked = True Then
                cmd.Parameters.AddWithValue("epf_covid_sch", "Yes")
            Else
                cmd.Parameters.AddWithValue("epf_covid_sch", "No")
            End If
            If chk_epf_ded_no_pen_fund.Checked = True Then
                cmd.Parameters.AddWithValue("epf_no_pen_fund", "Yes")
            Else
                cmd.Parameters.AddWithValue("epf_no_pen_fund", "No")
            End If
            ' daily_wages is bound as trimmed text, not passed through Val like the other amounts.
            cmd.Parameters.AddWithValue("daily_wages", Trim(txt_daily_wages.Text))
            cmd.Parameters.AddWithValue("stop_salary_reason", Trim(txt_stop_sal_reason.Text))
            If chk_stop_salary.Checked = True Then
                cmd.Parameters.AddWithValue("stop_salary", "Yes")
            Else
                cmd.Parameters.AddWithValue("stop_salary", "No")
            End If

            ' The employee row is written before any child rows. No transaction wraps these
            ' statements, so a failure in a later insert leaves the rows already written in place.
            cmd.ExecuteNonQuery()
            ' Each allowance grid row becomes one allowance_fix row keyed by txt_emp_id.Text. The
            ' id comes from column 0 and the amount from column 2, both through Val.
            For i = 0 To dtg_allow.Rows.Count - 1
                cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                cmd.Parameters.AddWithValue("a_id", Val(dtg_allow.Rows(i).Cells(0).Value))
                cmd.Parameters.AddWithValue("amt", Val(dtg_allow.Rows(i).Cells(2).Value))
                cmd.ExecuteNonQuery()
            Next

            ' Deductions go into the same allowance_fix table. The row whose column 1 reads
            ' "Professional Tax" gets a fixed 200 when the professional tax combo reads "Yes";
            ' otherwise the grid amount is used. For example, a grid amount of 150 on that row is
            ' stored as 200 with the combo at "Yes" and as 150 with it at "No".
            For i = 0 To dtg_deduc.Rows.Count - 1
                cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                If dtg_deduc.Rows(i).Cells(1).Value = "Professional Tax" And cmb_professional_tax.Text = "Yes" Then
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("a_id", Val(dtg_deduc.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("amt", 200)
                Else
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("a_id", Val(dtg_deduc.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("amt", Val(dtg_deduc.Rows(i).Cells(2).Value))
                End If
                cmd.ExecuteNonQuery()
            Next

            ' The starting cap is taken from column 6 of the first row, so the grid must hold at
            ' least one row or this line throws.
            c_80c = Val(dtg_80c.Rows(0).Cells(6).Value)

            ' Each grid row produces one tds_sec_assign row: tds_id from column 0, declared amount
            ' from column 3 and actual amount from column 4.
            For j = 0 To dtg_80c.Rows.Count - 1
                cmd = New MySqlCommand("insert into tds_sec_assign(emp_id,tds_id , decl ,actual,exempt,balance,disability_senior,type) values(@emp_id,@tds_id,@decl,@actual,@exempt,@balance,@disability_senior,@type)", conn)
                cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                cmd.Parameters.AddWithValue("tds_id", Val(dtg_80c.Rows(j).Cells(0).Value))
                cmd.Parameters.AddWithValue("decl", Val(dtg_80c.Rows(j).Cells(3).Value))
                cmd.Parameters.AddWithValue("actual", Val(dtg_80c.Rows(j).Cells(4).Value))

                ' Column 8 of the first row decides the mode for the whole grid. In 80_C mode the
                ' cap in c_80c is shared across rows in order, and each row is exempt up to what
                ' remains. With a cap of 150000 and actuals of 100000, 80000 and 20000, the rows
                ' get 100000, 50000 and 0, leaving c_80c at 0.
                If dtg_80c.Rows(0).Cells(8).Value = "80_C" Then
                    If c_80c >= Val(dtg_80c.Rows(j).Cells(4).Value) Then
                        cmd.Parameters.AddWithValue("exempt", Val(dtg_80c.Rows(j).Cells(4).Value))
                        c_80c = c_80c - Val(dtg_80c.Rows(j).Cells(4).Value)
                    Else
                        cmd.Parameters.AddWithValue("exempt", Val(c_80c))
                        c_80c = 0
                    End If
                Else
                    ' In any other mode each row is capped on its own. Column 2 flags the row: a
                    ' Boolean True compares equal to -1 in VB, and 1 covers a numeric flag. A
                    ' flagged row takes its cap from column 7, an unflagged one from column 6, and
                    ' the exemption is the smaller of that cap and the actual. With column 6 at
                    ' 25000, column 7 at 50000 and an actual of 30000, a flagged row gets 30000
                    ' and an unflagged one 25000.
                    If dtg_80c.Rows(j).Cells(2).Value = -1 Or dtg_80c.Rows(j).Cells(2).Value = 1 Then
                        c_80gg = Val(dtg_80c.Rows(j).Cells(7).Value)

                        If c_80gg >= Val(dtg_80c.Rows(j).Cells(4).Value) Then
                            c_80gg = Val(dtg_80c.Rows(j).Cells(4).Value)

                        End If
                        cmd.Parameters.AddWithValue("exempt", c_80gg)
                    Else
                        c_80gg = Val(dtg_80c.Rows(j).Cells(6).Value)

                        If c_80gg >= Val(dtg_80c.Rows(j).Cells(4).Value) Then
                            c_80gg = Val(dtg_80c.Rows(j).Cells(4).Value)

                        End If
                        cmd.Parameters.AddWithValue("exempt", c_80gg)
                    End If
                End If
                ' balance is copied from column 5 as shown in the grid; it is not recomputed from
                ' the exemption chosen above.
                cmd.Parameters.AddWithValue("balance", Val(dtg_80c.Rows(j).Cells(5).Value))
                ' The same column-2 test that picked the cap also marks the row as disability or
                ' senior.
                If dtg_80c.Rows(j).Cells(2).Value = -1 Or dtg_80c.Rows(j).Cells(2).Value = 1 Then
                    cmd.Parameters.AddWithValue("disability_senior", "Yes")
                Else
                    cmd.Parameters.AddWithValue("disability_senior", "No")
                End If

                ' Every row is tagged with the first row's type, matching the single mode test
                ' above.
                cmd.Parameters.AddWithValue("type", dtg_80c.Rows(0).Cells(8).Value)
                cmd.ExecuteNonQuery()
            Next
            ' 80DD is saved as one extra row built from text boxes. Its balance is fixed at 0 and
            ' its type is written literally.
            cmd = New MySqlCommand("insert into tds_sec_assign(emp_id,tds_id , decl ,actual,exempt,balance,disability_senior,type) values(@emp_id,@tds_id,@decl,@actual,@exempt,@balance,@disability_senior,@type)", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("tds_id", Val(txt_id_80dd.Text))
            cmd.Parameters.AddWithValue("decl", Val(txt_amt_dep.Text))
            cmd.Parameters.AddWithValue("actual", Val(txt_expenditure.Text))
            cmd.Parameters.AddWithValue("exempt", Val(txt_exempt_80dd.Text))
            cmd.Parameters.AddWithValue("balance", Val(0))
            cmd.Parameters.AddWithValue("disability_senior", cmb_disability_80dd.Text)
            cmd.Parameters.AddWithValue("type", "80_DD")
            cmd.ExecuteNonQuery()
            ' The 80U row reuses the decl and actual columns as 1 or 0 flags for the qualification
            ' and disability combos. Only its exemption comes from a text box.
            cmd = New MySqlCommand("insert into tds_sec_assign(emp_id,tds_id , decl ,actual,exempt,balance,disability_senior,type) values(@emp_id,@tds_id,@decl,@actual,@exempt,@balance,@disability_senior,@type)", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("tds_id", Val(txt_id_80u.Text))
            If cmb_qual_80u.Text = "Yes" Then
                cmd.Parameters.AddWithValue("decl", Val(1))
            Else
                cmd.Parameters.AddWithValue("decl", Val(0))
            End If
            If cmb_disability_80u.Text = "Yes" Then
                cmd.Parameters.AddWithValue("actual", Val(1))
            Else
                cmd.Parameters.AddWithValue("actual", Val(0))
            End If
            cmd.Parameters.AddWithValue("exempt", Val(txt_exempt_80u.Text))
            cmd.Parameters.AddWithValue("balance", Val(0))
            cmd.Parameters.AddWithValue("disability_senior", cmb_disability_80u.Text)
            cmd.Parameters.AddWithValue("type", "80_U")
            cmd.ExecuteNonQuery()
            ' After a successful insert the form is cleared and the buttons return to browse
            ' state. Records are then reloaded through bind_records, and the last-record button
            ' handler is run on the reloaded list.
            clr()
            btn_save.Enabled = False
            btn_add.Enabled = True
            btn_edit.Enabled = True
            btn_cancel.Enabled = False
            enbl(True)
            bind_records(sender, e)
            btn_last_Click(sender, e)
        ElseIf btn_status = "UPDATE" Then
            If Trim(txt_emp_name.Text) = "" Then
                MsgBox("Please Enter Employee Name", MsgBoxStyle.Critical)
                txt_emp_name.Focus()
                Exit Sub
            End If

            If chk_leave.Checked = True And Trim(dt_leave.Text) = "/  /" Then
                MsgBox("Please Enter Leave Date", MsgBoxStyle.Critical)
                dt_leave.Focus()
                Exit Sub
            End If

            If Not expression.IsMatch(Trim(txt_email.Text)) And Trim(txt_email.Text) <> "" Then
                MsgBox("Invalid Email Id", MsgBoxStyle.Critical)
                txt_email.Focus()
                Exit Sub
            End If
            If Val(pic_size) > 800000 Then
                MsgBox("Logo Size Should be less then 200 KB", MsgBoxStyle.Critical)
                LinkLabel1.Focus()
                Exit Sub
            End If

            If chk_epf_covid_sch.Checked = True And Trim(dt_doj.Text) = "/  /" Then
                MsgBox("Please Enter Joining Date", MsgBoxStyle.Critical)
                dt_doj.Focus()
                Exit Sub
            End If

            ' As on insert, a blank code is generated before the duplicate lookup, so it is
            ' checked too.
            If Trim(txt_emp_code.Text) = "" Then
                emp_code()
            End If

            ' id<>@id lets the record keep its own code; only a different row with the same code
            ' blocks the save.
            cmd = New MySqlCommand("Select emp_code from employee_detail where emp_code=@emp_code and  id<>@id", conn)
            cmd.Parameters.AddWithValue("@emp_code", Trim(txt_emp_code.Text))
            cmd.Parameters.AddWithValue("@id", id)
            reader = cmd.ExecuteReader
            If reader.Read Then
                MsgBox("Employee Code Already Exist", MsgBoxStyle.Critical)
                txt_emp_code.Focus()
                reader.Close()
                Exit Sub
            Else
                reader.Close()
            End If

            If chk_epf.Checked = True Then
                If Trim(txt_epf.Text) <> "" Then
                    ' As on insert, EPF duplicates are looked for only among rows with the
                    ' 1900-01-01 leave date, skipping this record.
                    cmd = New MySqlCommand("Select epf from employee_detail where epf=@epf and id<>@id and leave_date=@leave_date", conn)

                    cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                    cmd.Parameters.AddWithValue("@epf", Trim(txt_epf.Text))
                    cmd.Parameters.AddWithValue("@id", id)
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        MsgBox("EPF No. Already Exist", MsgBoxStyle.Critical)
                        txt_epf.Focus()
                        reader.Close()
                        Exit Sub
                    Else
                        reader.Close()
                    End If
                End If
            End If
            If chk_esi.Checked = True Then
                If Trim(txt_esi.Text) <> "" Then
                    ' ESI uses the same rule: only active-date rows are searched, and this record
                    ' is skipped.
                    cmd = New MySqlCommand("Select esi from employee_detail where esi=@esi  and id<>@id and leave_date=@leave_date", conn)
                    cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                    cmd.Parameters.AddWithValue("@esi", Trim(txt_esi.Text))
                    cmd.Parameters.AddWithValue("@id", id)
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        MsgBox("ESI No. Already Exist", MsgBoxStyle.Critical)
                        txt_esi.Focus()
                        reader.Close()
                        Exit Sub
                    Else
                        reader.Close()
                    End If
                End If
            End If
            ' emp_id() is not called on update. Only the age is recomputed before binding, and the
            ' stored emp_id column is left untouched by the statement below.
            cal_age()
            ' The statement is keyed by id, the form's current record. Every column listed must
            ' have a parameter bound below before ExecuteNonQuery.
            cmd = New MySqlCommand("update employee_detail set esi_gross=@esi_gross, emp_name=@emp_name,f_name=@f_name,m_name=@m_name,address=@address,sex=@sex,dob=@dob,doj=@doj,doj_esi=@doj_esi,esi=@esi,epf=@epf,designation=@designation,department=@department,basic_pay=@basic_pay,emp_code=@emp_code, age=@age,state=@state,status=@status,pan=@pan,city=@city,leave_date=@leave_date, reason=@reason , esi_status=@esi_status , epf_status=@epf_status,email=@email,contact=@contact,acc_no=@acc_no,branch=@branch,bank=@bank,leave_reason=@leave_reason,pay_mode=@pay_mode , type=@type , cate=@cate, ctc=@ctc, epf_basic=@epf_basic, t_address=@t_address, da_status=@da_status,rel1=@rel1,doc=@doc,bank_ifs_code=@bank_ifs_code,nomi=@nomi,branch_address=@branch_address,uan=@uan,documenttype=@documenttype,documentnumber=@documentnumber,name=@name,expirydate=@expirydate,Edu_qual=@Edu_qual,physicallyhandicap=@physicallyhandicap,internationalworker=@internationalworker,pincode=@pincode,phy_handicap_status=@phy_handicap_status,basic_prev=@basic_prev,tds_prev=@tds_prev,station=@station,blood_group=@blood_group,em_contact=@em_contact,picture=@picture,time_to=@time_to,time_from=@time_from,branch1=@branch1,leave_reason_new=@leave_reason_new,level=@level,tds_date=@tds_date,promotion1=@promotion1,promotion2=@promotion2,professional_tax=@professional_tax,insurance_no=@insurance_no,epf_covid_sch=@epf_covid_sch,epf_no_pen_fund=@epf_no_pen_fund,daily_wages=@daily_wages,stop_salary=@stop_salary, stop_salary_reason=@stop_salary_reason where id=@id", conn)
            If chk_esi_gross.Checked = True Then
                cmd.Parameters.AddWithValue("esi_gross", "Yes")
            Else
                cmd.Parameters.AddWithValue("esi_gross", "No")
            End If
            cmd.Parameters.AddWithValue("id", id)
            cmd.Parameters.AddWithValue("emp_id", mycode)
            cmd.Parameters.AddWithValue("emp_name", Trim(txt_emp_name.Text))
            cmd.Parameters.AddWithValue("f_name", Trim(txt_f_name.Text))
            cmd.Parameters.AddWithValue("m_name", Trim(txt_m_name.Text))
            cmd.Parameters.AddWithValue("address", Trim(txt_p_address.Text))
            cmd.Parameters.AddWithValue("@bank_ifs_code", Trim(txt_bank_ifs.Text))
            cmd.Parameters.AddWithValue("@basic_prev", Val((txt_basic_prev.Text)))
            cmd.Parameters.AddWithValue("@tds_prev", Val((txt_tds_prev.Text)))
            cmd.Parameters.AddWithValue("@blood_group", Trim(txt_blood.Text))
            cmd.Parameters.AddWithValue("@em_contact", Trim(txt_emg_cont.Text))
            ' The picture column is overwritten on every update with the current result of
            ' pictobytes.
            cmd.Parameters.AddWithValue("picture", pictobytes())
            cmd.Parameters.AddWithValue("time_from", txt_time_from.Text)
            cmd.Parameters.AddWithValue("time_to", txt_time_to.Text)
            cmd.Parameters.AddWithValue("leave_reason_new", txt_leave_reson.Text)

            ' Index-0 combos are handled the same way as on insert: an empty string for text
            ' combos and 0 for lookup combos.
            If cmb_sex.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("sex", "")
            Else
                cmd.Parameters.AddWithValue("sex", cmb_sex.Text)
            End If
            If cmb_level.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("level", 0)
            Else
                cmd.Parameters.AddWithValue("level", cmb_level.SelectedValue)
            End If
            If cmb_branch.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("branch1", 0)
            Else
                cmd.Parameters.AddWithValue("branch1", cmb_branch.SelectedValue)
            End If
            ' Blank dates again store 1900-01-01. A date that does not parse throws here, before
            ' the update runs.
            If Trim(dt_dob.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(Trim(dt_dob.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("@branch_address", Trim(txt_branch_add.Text))
            If Trim(dt_doj.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(Trim(dt_doj.Text)).Date)
            End If
            If Trim(dt_doj_esi.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("doj_esi", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("doj_esi", Convert.ToDateTime(Trim(dt_doj_esi.Text)).Date)
            End If
            If Trim(txt_tds_doj.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("tds_date", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("tds_date", Convert.ToDateTime(Trim(txt_tds_doj.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("esi", txt_esi.Text)
            cmd.Parameters.AddWithValue("pan", txt_pan.Text)
            ' Both branches give an empty string for a blank EPF box, so the trimmed text is what
            ' is stored either way.
            If chk_epf.Checked = False And Trim(txt_epf.Text) = "" Then
                cmd.Parameters.AddWithValue("epf", "")
            Else
                cmd.Parameters.AddWithValue("epf", Trim(txt_epf.Text))
            End If
            If cmb_desi.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("designation", 0)
            Else
                cmd.Parameters.AddWithValue("designation", cmb_desi.SelectedValue)
            End If
            If cmb_station.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("station", 0)
            Else
                cmd.Parameters.AddWithValue("station", cmb_station.SelectedValue)
            End If
            If cmb_dept.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("department", 0)
            Else
                cmd.Parameters.AddWithValue("department", cmb_dept.SelectedValue)
            End If
            cmd.Parameters.AddWithValue("basic_pay", Val(txt_basic.Text))
            cmd.Parameters.AddWithValue("emp_code", txt_emp_code.Text)
            cmd.Parameters.AddWithValue("age", Age)
            If cmb_state.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("state", "")
            Else
                cmd.Parameters.AddWithValue("state", cmb_state.Text)
            End If
            If cmb_status.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("status", "")
            Else
                cmd.Parameters.AddWithValue("status", cmb_status.Text)
            End If
            cmd.Parameters.AddWithValue("city", txt_city.Text)
            ' Clearing the leave tick resets leave_date to 1900-01-01. That brings the record back
            ' into the EPF and ESI duplicate lookups for later saves.
            If chk_leave.Checked = True Then
                cmd.Parameters.AddWithValue("leave_date", Convert.ToDateTime(Trim(dt_leave.Text)).Date)
            Else
                cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
            End If
            cmd.Parameters.AddWithValue("reason", cmb_reason.SelectedValue)
            If chk_esi.Checked = True Then
                cmd.Parameters.AddWithValue("esi_status", "Yes")
            Else
                cmd.Parameters.AddWithValue("esi_status", "No")
            End If
            ' epf_basic can be "Yes" only while EPF is ticked, as on insert.
            If chk_epf.Checked = True Then
                cmd.Parameters.AddWithValue("epf_status", "Yes")
                If chk_cut_basic.Checked = True Then
                    cmd.Parameters.AddWithValue("epf_basic", "Yes")
                Else
                    cmd.Parameters.AddWithValue("epf_basic", "No")

                End If
            Else
                cmd.Parameters.AddWithValue("epf_status", "No")
                cmd.Parameters.AddWithValue("epf_basic", "No")
            End If

            If cmb_nominee.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("nomi", "")
            Else
                cmd.Parameters.AddWithValue("nomi", cmb_nominee.SelectedValue)
            End If

            cmd.Parameters.AddWithValue("email", Trim(txt_email.Text))
            cmd.Parameters.AddWithValue("acc_no", Trim(txt_acc_no.Text))
            cmd.Parameters.AddWithValue("contact", Trim(txt_contact.Text))
            cmd.Parameters.AddWithValue("branch", Trim(txt_branch.Text))
            cmd.Parameters.AddWithValue("bank", Trim(txt_bank.Text))
            cmd.Parameters.AddWithValue("uan", Trim(txt_uan.Text))
            cmd.Parameters.AddWithValue("documenttype", cmb_doc_type.SelectedValue)
            cmd.Parameters.AddWithValue("@documentnumber", Trim(txt_doc_no.Text))
            cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
            If Trim(txt_exp.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("@expirydate", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("@expirydate", Convert.ToDateTime(Trim(txt_exp.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("@Edu_qual", cmb_education.SelectedValue)
            If chk_handicaped.Checked = True Then
                cmd.Parameters.AddWithValue("phy_handicap_status", "Yes")
                cmd.Parameters.AddWithValue("@physicallyhandicap", cmb_phy_handi.SelectedValue)
            Else
                cmd.Parameters.AddWithValue("phy_handicap_status", "No")
                cmd.Parameters.AddWithValue("physicallyhandicap", "")
            End If
            If RadioButton1.Checked = True Then
                cmd.Parameters.AddWithValue("@internationalworker", "Yes")
            Else
                cmd.Parameters.AddWithValue("@internationalworker", "No")

            End If
            cmd.Parameters.AddWithValue("@pincode", Trim(txt_pin.Text))
            ' The leave reason is saved only while the leave box is ticked; otherwise it is
            ' blanked.
            If chk_leave.Checked = True Then
                cmd.Parameters.AddWithValue("leave_reason", cmb_leave_reson.SelectedValue)
            Else
                cmd.Parameters.AddWithValue("leave_reason", "")
            End If
            If Trim(txt_promotion1.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("promotion1", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("promotion1", Convert.ToDateTime(Trim(txt_promotion1.Text)).Date)
            End If
            If Trim(txt_promotion2.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("promotion2", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("promotion2", Convert.ToDateTime(Trim(txt_promotion2.Text)).Date)
            End If
            If cmb_pay_mode.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("pay_mode", "")
            Else
                cmd.Parameters.AddWithValue("pay_mode", cmb_pay_mode.Text)
            End If
            cmd.Parameters.AddWithValue("type", "")
            If cmb_cate.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("cate", "")
            Else
                cmd.Parameters.AddWithValue("cate", Trim(cmb_cate.Text))
            End If
            cmd.Parameters.AddWithValue("ctc", Val(txt_ctc.Text))
            cmd.Parameters.AddWithValue("t_address", Trim(txt_t_address.Text))
            cmd.Parameters.AddWithValue("professional_tax", cmb_professional_tax.Text)
            If chk_da.Checked = True Then
                cmd.Parameters.AddWithValue("da_status", "Yes")
            Else
                cmd.Parameters.AddWithValue("da_status", "No")
            End If
            cmd.Parameters.AddWithValue("rel1", cmb_rel.Text)
            ' insurance_no is bound untrimmed on this path.
            cmd.Parameters.AddWithValue("insurance_no", txt_insurance_no.Text)
            If Trim(txt_doc.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("doc", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("doc", Convert.ToDateTime(Trim(txt_doc.Text)).Date)
            End If
            If chk_epf_covid_sch.Checked = True Then
                cmd.Parameters.AddWithValue("epf_covid_sch", "Yes")
            Else
                cmd.Parameters.AddWithValue("epf_covid_sch", "No")
            End If
            If chk_epf_ded_no_pen_fund.Checked = True Then
                cmd.Parameters.AddWithValue("epf_no_pen_fund", "Yes")
            Else
                cmd.Parameters.AddWithValue("epf_no_pen_fund", "No")
            End If
            cmd.Parameters.AddWithValue("daily_wages", Trim(txt_daily_wages.Text))
            cmd.Parameters.AddWithValue("stop_salary_reason", Trim(txt_stop_sal_reason.Text))
            If chk_stop_salary.Checked = True Then
                cmd.Parameters.AddWithValue("stop_salary", "Yes")
            Else
                cmd.Parameters.AddWithValue("stop_salary", "No")
            End If

            ' The main row is updated first; the two child tables are then replaced below.
            cmd.ExecuteNonQuery()
            ' All allowance_fix rows for the employee are deleted and then rewritten from both
            ' grids, so a row removed from a grid disappears from the table. With no transaction,
            ' a failure after this delete leaves only the rows inserted so far.
            cmd = New MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.ExecuteNonQuery()

            ' Allowances are reinserted with the id from column 0 and the amount from column 2, as
            ' on insert.
            For i = 0 To dtg_allow.Rows.Count - 1
                cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                cmd.Parameters.AddWithValue("a_id", Val(dtg_allow.Rows(i).Cells(0).Value))
                cmd.Parameters.AddWithValue("amt", Val(dtg_allow.Rows(i).Cells(2).Value))
                cmd.ExecuteNonQuery()
            Next
            ' The professional tax rule matches insert mode: a fixed 200 when the combo reads
            ' "Yes", otherwise the grid amount.
            For i = 0 To dtg_deduc.Rows.Count - 1
                cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                If dtg_deduc.Rows(i).Cells(1).Value = "Professional Tax" And cmb_professional_tax.Text = "Yes" Then
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("a_id", Val(dtg_deduc.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("amt", 200)
                Else
                    cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                    cmd.Parameters.AddWithValue("a_id", Val(dtg_deduc.Rows(i).Cells(0).Value))
                    cmd.Parameters.AddWithValue("amt", Val(dtg_deduc.Rows(i).Cells(2).Value))
                End If
                cmd.ExecuteNonQuery()
            Next

            ' tds_sec_assign is replaced the same way, including the 80DD and 80U rows written
            ' after the grid loop.
            cmd = New MySqlCommand("delete from tds_sec_assign where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.ExecuteNonQuery()

            ' The cap and exemption rules match insert mode. For example, with a cap of 150000 and
            ' actuals of 200000 and 10000, the rows get 150000 and 0.
            c_80c = Val(dtg_80c.Rows(0).Cells(6).Value)

            For j = 0 To dtg_80c.Rows.Count - 1
                cmd = New MySqlCommand("insert into tds_sec_assign(emp_id,tds_id , decl ,actual,exempt,balance,disability_senior,type) values(@emp_id,@tds_id,@decl,@actual,@exempt,@balance,@disability_senior,@type)", conn)
                cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
                cmd.Parameters.AddWithValue("tds_id", Val(dtg_80c.Rows(j).Cells(0).Value))
                cmd.Parameters.AddWithValue("decl", Val(dtg_80c.Rows(j).Cells(3).Value))
                cmd.Parameters.AddWithValue("actual", Val(dtg_80c.Rows(j).Cells(4).Value))

                ' In 80_C mode the first row's type again decides how the cap is shared for every
                ' row.
                If dtg_80c.Rows(0).Cells(8).Value = "80_C" Then
                    If c_80c >= Val(dtg_80c.Rows(j).Cells(4).Value) Then
                        cmd.Parameters.AddWithValue("exempt", Val(dtg_80c.Rows(j).Cells(4).Value))
                        c_80c = c_80c - Val(dtg_80c.Rows(j).Cells(4).Value)
                    Else
                        cmd.Parameters.AddWithValue("exempt", Val(c_80c))
                        c_80c = 0
                    End If
                Else
                    ' Per-row caps come from column 7 for flagged rows and from column 6
                    ' otherwise, each limited to the actual amount.
                    If dtg_80c.Rows(j).Cells(2).Value = -1 Or dtg_80c.Rows(j).Cells(2).Value = 1 Then
                        c_80gg = Val(dtg_80c.Rows(j).Cells(7).Value)

                        If c_80gg >= Val(dtg_80c.Rows(j).Cells(4).Value) Then
                            c_80gg = Val(dtg_80c.Rows(j).Cells(4).Value)

                        End If
                        cmd.Parameters.AddWithValue("exempt", c_80gg)
                    Else
                        c_80gg = Val(dtg_80c.Rows(j).Cells(6).Value)

                        If c_80gg >= Val(dtg_80c.Rows(j).Cells(4).Value) Then
                            c_80gg = Val(dtg_80c.Rows(j).Cells(4).Value)

                        End If
                        cmd.Parameters.AddWithValue("exempt", c_80gg)
                    End If
                End If
                cmd.Parameters.AddWithValue("balance", Val(dtg_80c.Rows(j).Cells(5).Value))
                If dtg_80c.Rows(j).Cells(2).Value = -1 Or dtg_80c.Rows(j).Cells(2).Value = 1 Then
                    cmd.Parameters.AddWithValue("disability_senior", "Yes")
                Else
                    cmd.Parameters.AddWithValue("disability_senior", "No")
                End If

                cmd.Parameters.AddWithValue("type", dtg_80c.Rows(0).Cells(8).Value)
                cmd.ExecuteNonQuery()
            Next
            ' The 80DD row is rebuilt from the text boxes with balance 0.
            cmd = New MySqlCommand("insert into tds_sec_assign(emp_id,tds_id , decl ,actual,exempt,balance,disability_senior,type) values(@emp_id,@tds_id,@decl,@actual,@exempt,@balance,@disability_senior,@type)", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("tds_id", Val(txt_id_80dd.Text))
            cmd.Parameters.AddWithValue("decl", Val(txt_amt_dep.Text))
            cmd.Parameters.AddWithValue("actual", Val(txt_expenditure.Text))
            cmd.Parameters.AddWithValue("exempt", Val(txt_exempt_80dd.Text))
            cmd.Parameters.AddWithValue("balance", Val(0))
            cmd.Parameters.AddWithValue("disability_senior", cmb_disability_80dd.Text)
            cmd.Parameters.AddWithValue("type", "80_DD")
            cmd.ExecuteNonQuery()
            ' The 80U row again stores the qualification and disability choices as 1 or 0 flags.
            cmd = New MySqlCommand("insert into tds_sec_assign(emp_id,tds_id , decl ,actual,exempt,balance,disability_senior,type) values(@emp_id,@tds_id,@decl,@actual,@exempt,@balance,@disability_senior,@type)", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.Parameters.AddWithValue("tds_id", Val(txt_id_80u.Text))
            If cmb_qual_80u.Text = "Yes" Then
                cmd.Parameters.AddWithValue("decl", Val(1))
            Else
                cmd.Parameters.AddWithValue("decl", Val(0))
            End If
            If cmb_disability_80u.Text = "Yes" Then
                cmd.Parameters.AddWithValue("actual", Val(1))
            Else
                cmd.Parameters.AddWithValue("actual", Val(0))
            End If
            cmd.Parameters.AddWithValue("exempt", Val(txt_exempt_80u.Text))
            cmd.Parameters.AddWithValue("balance", Val(0))
            cmd.Parameters.AddWithValue("disability_senior", cmb_disability_80u.Text)
            cmd.Parameters.AddWithValue("type", "80_U")
            cmd.ExecuteNonQuery()

            ' The buttons return to browse state. btn_edit is disabled and then re-enabled a few
            ' lines on, so it ends up enabled.
            btn_edit.Text = "Edit"
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            btn_cancel.Enabled = False
            btn_edit.Enabled = True
            btn_save.Enabled = False
            ' Navigation buttons follow the binding position. At position 0 of 5 records, first
            ' and previous are disabled while next and last are enabled.
            btn_pre.Enabled = bMgr.Position > 0
            btn_first.Enabled = bMgr.Position > 0
            btn_next.Enabled = bMgr.Position < bMgr.Count - 1
            btn_last.Enabled = bMgr.Position < bMgr.Count - 1
            enbl(True)
            ' The position is zero-based, so position 0 of 5 records shows as "1 of 5".
            lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count

        End If
    End Sub

End Class
