' Lists payroll sessions from 2002-2003 to 2024-2025 in a grid. A click or Enter on a session
' opens the employer screen for it. The form also holds the routines that carry a company's data
' from one session's MySQL database into the next. cell_click routes the selection by the global
' REPORTVAR: it either passes the chosen and preceding sessions to select_year_grid, or writes the
' session straight into MDIParent1. on_next_session finds the preceding session's databases by
' reading characters 11 to 19 of each payroll database name, then calls create_from_scma and
' create_company_session for each match. The copy routines share the form-level cmd, ds, adp and
' reader and the global conn, switching conn between the old and new database with
' connection_for_session; adv_pen_get, create_branch_session, create_desi_dept_session and
' create_company_session all finish with conn on the new database.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Public Class select_year
    Dim d As String

    ''' <summary>
    ''' Command, dataset, adapter and reader are shared by the database routines below. Each routine
    ''' assigns a new command, and a new DataSet where it fills ds, before use, so no query text or
    ''' rows carry over from one call to the next.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    Dim a As Integer

    Public idx As Integer
    ''' <summary>
    ''' Set by cell_click on the Select_year path just before select_year_grid opens modally. p_year
    ''' is the session in the row above the clicked one; n_year and CURRENT_YEAR are the clicked
    ''' session itself.
    ''' </summary>
    Public p_year As String
    Public n_year As String
    Public CURRENT_YEAR As String
    Private Sub select_year_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub
    ''' <summary>
    ''' The grid is cleared first so the list never holds rows left from earlier. Rows go in oldest
    ''' first, which cell_click and on_next_session rely on: the row at index i-1 is always the
    ''' session just before row i.
    ''' </summary>
    Private Sub select_year_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.dtg_emp.Rows.Clear()
        add_row("2002-2003")
        add_row("2003-2004")
        add_row("2004-2005")
        add_row("2005-2006")
        add_row("2006-2007")
        add_row("2007-2008")
        add_row("2008-2009")
        add_row("2009-2010")
        add_row("2010-2011")
        add_row("2011-2012")
        add_row("2012-2013")
        add_row("2013-2014")
        add_row("2014-2015")
        add_row("2015-2016")
        add_row("2016-2017")
        add_row("2017-2018")
        add_row("2018-2019")
        add_row("2019-2020")
        add_row("2020-2021")
        add_row("2021-2022")
        add_row("2022-2023")
        add_row("2023-2024")
        add_row("2024-2025")

        dis_header(dtg_emp)
        dtg_emp.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub
    ''' <summary>
    ''' Adds an empty row and writes y into its first cell. Rows.Count - 1 picks that row only while
    ''' the grid keeps no trailing new-row placeholder, since Rows.Add inserts above such a
    ''' placeholder.
    ''' </summary>
    Sub add_row(ByVal y)
        dtg_emp.Rows.Add()
        dtg_emp.Rows(dtg_emp.Rows.Count - 1).Cells(0).Value = y


    End Sub

    ''' <summary>
    ''' Mouse clicks here and the Enter key in dtg_emp_KeyDown both lead into cell_click, so both
    ''' act on dtg_emp.CurrentRow rather than on the clicked cell's indices.
    ''' </summary>
    Private Sub dtg_emp_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_emp.CellClick

        cell_click()
    End Sub
    Sub cell_click()
        ' REPORTVAR, set outside this form, picks the flow. "Select_year" also needs a preceding
        ' session; any other value just records the chosen session and moves on.
        If REPORTVAR = "Select_year" Then
            ' Row 0 (2002-2003) has no preceding session, so clicking it on this path does
            ' nothing. Example: clicking 2010-2011 at index 8 gives p_year 2009-2010, and n_year
            ' and CURRENT_YEAR 2010-2011.
            If dtg_emp.CurrentRow.Index > 0 Then

                p_year = dtg_emp.Rows(dtg_emp.CurrentRow.Index - 1).Cells(0).Value
                n_year = dtg_emp.CurrentRow.Cells(0).Value
                CURRENT_YEAR = dtg_emp.CurrentRow.Cells(0).Value

                ' ShowDialog blocks until select_year_grid closes, so the employer screen below
                ' opens only afterwards, and the public fields above are already set while the
                ' dialog is open.
                select_year_grid.ShowDialog()

                select_employer.MdiParent = MDIParent1
                select_employer.datagrid_data()
                select_employer.Show()

                ' On this path the form stays open. The header is filled after the employer list
                ' is loaded, and the employer and employee boxes are emptied so nothing chosen for
                ' an earlier session stays shown beside the new one.
                MDIParent1.txt_year.Text = dtg_emp.CurrentRow.Cells(0).Value
                MDIParent1.txt_employer.Text = ""
                MDIParent1.txt_employee.Text = ""



            End If
        Else
            ' txt_year is written before Me.Close because the check below reads the session back
            ' from that text box rather than from the grid.
            MDIParent1.txt_year.Text = dtg_emp.CurrentRow.Cells(0).Value
            MDIParent1.txt_employer.Text = ""
            MDIParent1.txt_employee.Text = ""
            select_employer.MdiParent = MDIParent1
            select_employer.datagrid_data()
            select_employer.Show()
            ' Closing the form does not end this handler. The code after it touches only
            ' MDIParent1 and other forms, never this form's grid.
            Me.Close()
            Try
                ' Val reads leading digits only, so a session text of 2024-2025 yields 2024, and
                ' Unlock opens only when the year of MDIParent1.d2 equals the session's starting
                ' year. Any exception here, such as d2.Value not converting to a date, is
                ' swallowed and Unlock is skipped.
                Dim d As Date = Convert.ToDateTime(MDIParent1.d2.Value)
                If d.Year = Val(MDIParent1.txt_year.Text) Then
                    Unlock.MdiParent = MDIParent1
                    Unlock.Show()

                End If
            Catch ex As Exception

            End Try

        End If

    End Sub
    Sub on_next_session()
        ' Needs a preceding row, just as cell_click does. The selected row is the session to
        ' create, and the row above it is the session to copy from.
        If dtg_emp.CurrentRow.Index > 0 Then

            Dim previ_year As String = dtg_emp.Rows(dtg_emp.CurrentRow.Index - 1).Cells(0).Value
            Dim new_year As String = dtg_emp.CurrentRow.Cells(0).Value

            create_mysql_schema()

            Dim ds1 As New DataSet

            ds1.Clear()
            ' Lists every database whose name starts with payroll. All three loops below compare
            ' characters 11 to 19 of each name (Substring(11, 9)) with the session written with an
            ' underscore, e.g. 2010-2011 becomes 2010_2011. A name shorter than 20 characters
            ' makes Substring throw.
            cmd = New MySqlCommand("show databases like 'payroll%'", conn)
            adp.SelectCommand = cmd
            adp.Fill(ds1, "data")
            ' If any database already carries the new session, the routine returns without
            ' creating or copying anything.
            For i = 0 To ds1.Tables("data").Rows.Count - 1
                Dim k As String = ds1.Tables("data").Rows(i)(0)
                If k.Substring(11, 9) = new_year.Replace("-", "_") Then
                    Exit Sub

                End If
            Next

            ' flag records whether at least one database of the preceding session exists. Without
            ' one there is nothing to import, and the firm details form opens instead.
            Dim flag As Boolean = False
            For i As Integer = 0 To ds1.Tables("data").Rows.Count - 1
                Dim k As String = ds1.Tables("data").Rows(i)(0)

                If k.Substring(11, 9) = previ_year.Replace("-", "_") Then
                    flag = True
                    Exit For
                End If
            Next
            If flag = True Then
                If MsgBox("Do You Want To Import Previous Session Data", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then

                    ' Every database matching the preceding session is copied, not only the first,
                    ' so where several databases share that session each gets its own new
                    ' counterpart.
                    For i As Integer = 0 To ds1.Tables("data").Rows.Count - 1
                        Dim k As String = ds1.Tables("data").Rows(i)(0)

                        If k.Substring(11, 9) = previ_year.Replace("-", "_") Then
                            Dim m As String = ds1.Tables("data").Rows(i)(0)
                            ' The new name is the old one with every occurrence of the old session
                            ' token replaced. For example, a name holding 2009_2010 at offset 11
                            ' gets 2010_2011 in the same place, so on a later run the first loop
                            ' finds it and exits.
                            Dim n As String = m.Replace(previ_year.Replace("-", "_"), new_year.Replace("-", "_"))

                            ' create_from_scma runs ahead of create_company_session, which drops
                            ' and recreates tables inside n by fully qualified name and so needs
                            ' those tables present.
                            create_from_scma(n, Trim(connect_database.txt_mysql_path.Text), "new_epf")

                            create_company_session(m, n)
                        End If

                    Next

                End If
            Else
                firm_detail.MdiParent = MDIParent1
                firm_detail.Show()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves employee rows from the previous database into an emptied employee_detail of the new
    ''' one through an in-memory copy. The rows are read and conn closed before conn is reopened on
    ''' the new database.
    ''' </summary>
    Sub create_employee_session(ByVal p_db_name As String, ByVal n_db_name As String)
        connection_for_session(p_db_name)
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select * from employee_detail order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "cmp")
        conn.Close()

        connection_for_session(n_db_name)
        ' Existing rows in the new table are removed first, so running this twice leaves one copy
        ' of each employee rather than duplicates.
        cmd = New MySqlCommand("delete from employee_detail", conn)
        cmd.ExecuteNonQuery()
        ' The select probes for the op_adv column. If it fails, the eight advance columns are
        ' added and the two opening balances set to 0. Any error here, not only a missing column,
        ' takes that path.
        Try
            cmd = New MySqlCommand("select op_adv from employee_detail", conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            cmd = New MySqlCommand("alter table employee_detail add (op_adv decimal(18,2), op_adv_pb decimal(18,2),  adv_inst decimal(18,2), adv_pb_inst decimal(18,2), tot_adv decimal(18,2), pen_adv decimal(18,2), tot_adv_pb decimal(18,2), pen_adv_pb decimal(18,2)) ", conn)
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("update employee_detail set op_adv=0,  op_adv_pb=0 ", conn)
            cmd.ExecuteNonQuery()

        End Try


        select_employer.updates()

        ' Each source row becomes one insert with every listed column passed as a parameter, so
        ' values are written as read. id is not in the column list, so the source ids are not
        ' written.
        For n As Integer = 0 To ds.Tables("cmp").Rows.Count - 1

            cmd = New MySqlCommand("insert into employee_detail(emp_id,emp_name,f_name,m_name,address,sex,dob,doj,esi,epf,designation," _
                                   + "department,basic_pay,emp_code,age,state,status,pan,city,leave_date,reason,esi_status,epf_status,email,contact," _
                                   + "acc_no,branch,bank,leave_reason,pay_mode,type, cate, ctc, epf_basic, t_address, esi_gross, da_status," _
                                   + "rel1,doc,bank_ifs_code,nomi,branch_address,uan,documenttype,documentnumber,name,expirydate,Edu_qual,physicallyhandicap" _
                                   + ",internationalworker,pincode,phy_handicap_status,basic_prev,tds_prev,station,blood_group,em_contact,picture" _
                                   + ",time_from,time_to,branch1,leave_reason_new,level,tds_date,promotion1,promotion2)" _
                                   + " values(@emp_id,@emp_name,@f_name,@m_name,@address,@sex,@dob,@doj,@esi,@epf,@designation,@department,@basic_pay," _
                                   + "@emp_code,@age,@state,@status,@pan,@city,@leave_date,@reason,@esi_status,@epf_status,@email,@contact,@acc_no,@branch,@bank" _
                                   + ",@leave_reason,@pay_mode,@type, @cate, @ctc, @epf_basic, @t_address, @esi_gross, @da_status" _
                                   + ",@rel1,@doc,@bank_ifs_code,@nomi,@branch_address,@uan,@documenttype,@documentnumber,@name,@expirydate,@Edu_qual,@physicallyhandicap" _
                                   + ",@internationalworker,@pincode,@phy_handicap_status,@basic_prev,@tds_prev,@station,@blood_group,@em_contact,@picture,@time_from,@time_to,@branch1" _
                                   + ",@leave_reason_new,@level,@tds_date,@promotion1,@promotion2)", conn)
            cmd.Parameters.AddWithValue("id", ds.Tables("cmp").Rows(n)("id"))
            cmd.Parameters.AddWithValue("emp_id", ds.Tables("cmp").Rows(n)("emp_id"))
            cmd.Parameters.AddWithValue("emp_name", ds.Tables("cmp").Rows(n)("emp_name"))
            cmd.Parameters.AddWithValue("f_name", ds.Tables("cmp").Rows(n)("f_name"))
            cmd.Parameters.AddWithValue("m_name", ds.Tables("cmp").Rows(n)("m_name"))
            cmd.Parameters.AddWithValue("address", ds.Tables("cmp").Rows(n)("address"))
            cmd.Parameters.AddWithValue("sex", ds.Tables("cmp").Rows(n)("sex"))
            cmd.Parameters.AddWithValue("dob", ds.Tables("cmp").Rows(n)("dob"))
            cmd.Parameters.AddWithValue("doj", ds.Tables("cmp").Rows(n)("doj"))
            cmd.Parameters.AddWithValue("esi", ds.Tables("cmp").Rows(n)("esi"))
            cmd.Parameters.AddWithValue("epf", ds.Tables("cmp").Rows(n)("epf"))
            cmd.Parameters.AddWithValue("designation", ds.Tables("cmp").Rows(n)("designation"))
            cmd.Parameters.AddWithValue("department", ds.Tables("cmp").Rows(n)("department"))
            cmd.Parameters.AddWithValue("basic_pay", ds.Tables("cmp").Rows(n)("basic_pay"))
            cmd.Parameters.AddWithValue("emp_code", ds.Tables("cmp").Rows(n)("emp_code"))
            cmd.Parameters.AddWithValue("age", ds.Tables("cmp").Rows(n)("age"))
            cmd.Parameters.AddWithValue("state", ds.Tables("cmp").Rows(n)("state"))
            cmd.Parameters.AddWithValue("status", ds.Tables("cmp").Rows(n)("status"))
            cmd.Parameters.AddWithValue("pan", ds.Tables("cmp").Rows(n)("pan"))
            cmd.Parameters.AddWithValue("city", ds.Tables("cmp").Rows(n)("city"))
            cmd.Parameters.AddWithValue("leave_date", ds.Tables("cmp").Rows(n)("leave_date"))
            cmd.Parameters.AddWithValue("reason", ds.Tables("cmp").Rows(n)("reason"))
            cmd.Parameters.AddWithValue("epf_status", ds.Tables("cmp").Rows(n)("epf_status"))
            cmd.Parameters.AddWithValue("esi_status", ds.Tables("cmp").Rows(n)("esi_status"))
            cmd.Parameters.AddWithValue("email", ds.Tables("cmp").Rows(n)("email"))
            cmd.Parameters.AddWithValue("contact", ds.Tables("cmp").Rows(n)("contact"))
            cmd.Parameters.AddWithValue("acc_no", ds.Tables("cmp").Rows(n)("acc_no"))
            cmd.Parameters.AddWithValue("branch", ds.Tables("cmp").Rows(n)("branch"))
            cmd.Parameters.AddWithValue("bank", ds.Tables("cmp").Rows(n)("bank"))
            cmd.Parameters.AddWithValue("leave_reason", ds.Tables("cmp").Rows(n)("leave_reason"))
            cmd.Parameters.AddWithValue("pay_mode", ds.Tables("cmp").Rows(n)("pay_mode"))
            cmd.Parameters.AddWithValue("type", ds.Tables("cmp").Rows(n)("type"))
            cmd.Parameters.AddWithValue("cate", ds.Tables("cmp").Rows(n)("cate"))
            cmd.Parameters.AddWithValue("ctc", ds.Tables("cmp").Rows(n)("ctc"))
            cmd.Parameters.AddWithValue("epf_basic", ds.Tables("cmp").Rows(n)("epf_basic"))
            cmd.Parameters.AddWithValue("t_address", ds.Tables("cmp").Rows(n)("t_address"))
            cmd.Parameters.AddWithValue("esi_gross", ds.Tables("cmp").Rows(n)("esi_gross"))
            cmd.Parameters.AddWithValue("da_status", ds.Tables("cmp").Rows(n)("da_status"))
            cmd.Parameters.AddWithValue("rel1", ds.Tables("cmp").Rows(n)("rel1"))
            cmd.Parameters.AddWithValue("doc", ds.Tables("cmp").Rows(n)("doc"))
            cmd.Parameters.AddWithValue("bank_ifs_code", ds.Tables("cmp").Rows(n)("bank_ifs_code"))
            cmd.Parameters.AddWithValue("nomi", ds.Tables("cmp").Rows(n)("nomi"))
            cmd.Parameters.AddWithValue("branch_address", ds.Tables("cmp").Rows(n)("branch_address"))
            cmd.Parameters.AddWithValue("uan", ds.Tables("cmp").Rows(n)("uan"))
            cmd.Parameters.AddWithValue("documenttype", ds.Tables("cmp").Rows(n)("documenttype"))
            cmd.Parameters.AddWithValue("documentnumber", ds.Tables("cmp").Rows(n)("documentnumber"))
            cmd.Parameters.AddWithValue("name", ds.Tables("cmp").Rows(n)("name"))
            cmd.Parameters.AddWithValue("expirydate", ds.Tables("cmp").Rows(n)("expirydate"))
            cmd.Parameters.AddWithValue("Edu_qual", ds.Tables("cmp").Rows(n)("Edu_qual"))
            cmd.Parameters.AddWithValue("physicallyhandicap", ds.Tables("cmp").Rows(n)("physicallyhandicap"))
            cmd.Parameters.AddWithValue("internationalworker", ds.Tables("cmp").Rows(n)("internationalworker"))
            cmd.Parameters.AddWithValue("pincode", ds.Tables("cmp").Rows(n)("pincode"))
            cmd.Parameters.AddWithValue("phy_handicap_status", ds.Tables("cmp").Rows(n)("phy_handicap_status"))
            cmd.Parameters.AddWithValue("basic_prev", ds.Tables("cmp").Rows(n)("basic_prev"))
            cmd.Parameters.AddWithValue("tds_prev", ds.Tables("cmp").Rows(n)("tds_prev"))
            cmd.Parameters.AddWithValue("station", ds.Tables("cmp").Rows(n)("station"))
            cmd.Parameters.AddWithValue("blood_group", ds.Tables("cmp").Rows(n)("blood_group"))
            cmd.Parameters.AddWithValue("em_contact", ds.Tables("cmp").Rows(n)("em_contact"))
            cmd.Parameters.AddWithValue("picture", ds.Tables("cmp").Rows(n)("picture"))

            cmd.Parameters.AddWithValue("time_from", ds.Tables("cmp").Rows(n)("time_from"))
            cmd.Parameters.AddWithValue("time_to", ds.Tables("cmp").Rows(n)("time_to"))
            cmd.Parameters.AddWithValue("branch1", ds.Tables("cmp").Rows(n)("branch1"))
            cmd.Parameters.AddWithValue("leave_reason_new", ds.Tables("cmp").Rows(n)("leave_reason_new"))
            cmd.Parameters.AddWithValue("level", ds.Tables("cmp").Rows(n)("level"))
            cmd.Parameters.AddWithValue("tds_date", ds.Tables("cmp").Rows(n)("tds_date"))
            cmd.Parameters.AddWithValue("promotion1", ds.Tables("cmp").Rows(n)("promotion1"))
            cmd.Parameters.AddWithValue("promotion2", ds.Tables("cmp").Rows(n)("promotion2"))

            cmd.ExecuteNonQuery()


        Next

        create_mysql_schema()

        ' system_setup is replaced wholesale: dropped in the new database and rebuilt from the
        ' previous one. The DROP has no IF EXISTS, so the table must already be there or the
        ' exception ends the routine at this point.
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`system_setup`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`system_setup` " _
        + "select * from `" + p_db_name + "`.`system_setup` ", conn)
        cmd.ExecuteNonQuery()
        ' CREATE TABLE ... SELECT copies columns and rows but not keys or the AUTO_INCREMENT
        ' attribute, so id is turned back into an auto-increment primary key. Duplicate ids in the
        ' source would make this ALTER fail.
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`system_setup` " _
         & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
         & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns the latest value of column col for emp_id from sal_gen in the previous database,
    ''' taking the row with the highest id. No row, a NULL or non-numeric text all give 0 through
    ''' Val; e.g. "1250.50" gives 1250.5 and "" gives 0. col goes into the SQL text as is, so it
    ''' must name a sal_gen column. conn is reopened on n_db_name before returning so the caller
    ''' keeps writing to the new database.
    ''' </summary>
    Function adv_pen_get(ByVal col As String, ByVal emp_id As String, ByVal p_db_name As String, ByVal n_db_name As String) As Double

        connection_for_session(p_db_name)
        Dim a As Double = 0
        Dim cmd As New MySqlCommand("select " & col & " from sal_gen where emp_id=@emp_id order by id desc", conn)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        ' Uses the form-wide reader, which is closed before conn.
        reader = cmd.ExecuteReader
        If reader.Read Then
            a = Val(reader(0).ToString)

        Else
            a = 0

        End If
        reader.Close()
        conn.Close()

        connection_for_session(n_db_name)
        Return a

    End Function


    ''' <summary>
    ''' Replaces every branch_master row in the new database with those of the previous one, keeping
    ''' ids. Values are taken by position 0 to 4, so the source table's first five columns must be
    ''' id, name, address, abb and phone in that order. Rows are deleted first because explicit ids
    ''' would otherwise collide with existing ones.
    ''' </summary>
    Sub create_branch_session(ByVal p_db_name As String, ByVal n_db_name As String)
        connection_for_session(p_db_name)
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("Select * from branch_master ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "cmp")
        conn.Close()

        connection_for_session(n_db_name)
        cmd = New MySqlCommand("delete from branch_master ", conn)
        cmd.ExecuteNonQuery()

        For n As Integer = 0 To ds.Tables("cmp").Rows.Count - 1

            cmd = New MySqlCommand("insert into branch_master (id, name, address, abb, phone) values(@id, @name, @address, @abb, @phone)", conn)

            cmd.Parameters.AddWithValue("id", ds.Tables("cmp").Rows(n)(0))
            cmd.Parameters.AddWithValue("name", ds.Tables("cmp").Rows(n)(1))
            cmd.Parameters.AddWithValue("address", ds.Tables("cmp").Rows(n)(2))
            cmd.Parameters.AddWithValue("abb", ds.Tables("cmp").Rows(n)(3))
            cmd.Parameters.AddWithValue("phone", ds.Tables("cmp").Rows(n)(4))

            cmd.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' Runs the same read, delete, insert cycle four times: for designation_master, station_master,
    ''' level_master and department_master. It reconnects to the previous database before each read
    ''' and to the new one before each write. Each table is copied by position as id plus one text
    ''' column, keeping ids; an empty source leaves the target table empty.
    ''' </summary>
    Sub create_desi_dept_session(ByVal p_db_name As String, ByVal n_db_name As String)
        connection_for_session(p_db_name)
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("Select * from designation_master ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "cmp")
        conn.Close()

        connection_for_session(n_db_name)
        cmd = New MySqlCommand("delete from designation_master ", conn)
        cmd.ExecuteNonQuery()

        For n As Integer = 0 To ds.Tables("cmp").Rows.Count - 1
            cmd = New MySqlCommand("insert into designation_master (" + "   id, designation) values(" + "     @id, @designation)", conn)
            cmd.Parameters.AddWithValue("id", ds.Tables("cmp").Rows(n)(0))
            cmd.Parameters.AddWithValue("designation", ds.Tables("cmp").Rows(n)(1))
            cmd.ExecuteNonQuery()
        Next
        ' ds is recreated for each table so the next Fill starts from an empty cmp table instead
        ' of appending to the previous table's rows.
        connection_for_session(p_db_name)
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("Select * from station_master ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "cmp")
        conn.Close()

        connection_for_session(n_db_name)
        cmd = New MySqlCommand("delete from station_master ", conn)
        cmd.ExecuteNonQuery()

        For n As Integer = 0 To ds.Tables("cmp").Rows.Count - 1
            cmd = New MySqlCommand("insert into station_master (id, station) values(@id, @station)", conn)
            cmd.Parameters.AddWithValue("id", ds.Tables("cmp").Rows(n)(0))
            cmd.Parameters.AddWithValue("station", ds.Tables("cmp").Rows(n)(1))
            cmd.ExecuteNonQuery()
        Next
        connection_for_session(p_db_name)
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("Select * from level_master ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "cmp")
        conn.Close()

        connection_for_session(n_db_name)
        cmd = New MySqlCommand("delete from level_master ", conn)
        cmd.ExecuteNonQuery()

        For n As Integer = 0 To ds.Tables("cmp").Rows.Count - 1
            cmd = New MySqlCommand("insert into level_master (id, level) values(@id, @level)", conn)
            cmd.Parameters.AddWithValue("id", ds.Tables("cmp").Rows(n)(0))
            cmd.Parameters.AddWithValue("level", ds.Tables("cmp").Rows(n)(1))
            cmd.ExecuteNonQuery()
        Next
        connection_for_session(p_db_name)
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("Select * from department_master ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "cmp")
        conn.Close()

        connection_for_session(n_db_name)
        cmd = New MySqlCommand("delete from department_master ", conn)
        cmd.ExecuteNonQuery()

        For n As Integer = 0 To ds.Tables("cmp").Rows.Count - 1
            cmd = New MySqlCommand("insert into department_master (" + "   id, department) values(" + "     @id, @department)", conn)
            cmd.Parameters.AddWithValue("id", ds.Tables("cmp").Rows(n)(0))
            cmd.Parameters.AddWithValue("department", ds.Tables("cmp").Rows(n)(1))
            cmd.ExecuteNonQuery()
        Next

    End Sub

    ''' <summary>
    ''' Copies firm_detail and rolls it forward one year, then rebuilds thirteen more tables of the
    ''' new database as copies of the previous one's. Each table goes through a drop, a CREATE TABLE
    ''' ... SELECT and an ALTER that restores id as an auto-increment primary key. Every statement
    ''' names both databases in full, so conn stays on n_db_name throughout. No DROP has IF EXISTS,
    ''' so each table must already exist in the new database, and any failing step stops the
    ''' remaining copies.
    ''' </summary>
    Sub create_company_session(ByVal p_db_name As String, ByVal n_db_name As String)
        connection_for_session(n_db_name)
        select_employer.updates()

        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`firm_detail`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`firm_detail` " _
        + "as select * from `" + p_db_name + "`.`firm_detail`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`firm_detail` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()

        Dim bb, aa As String
        bb = ""
        aa = ""
        ' The period start and end are read from the first row of the previous database's
        ' firm_detail. If that table is empty, bb and aa stay empty and Convert.ToDateTime throws
        ' below, leaving the remaining tables uncopied.
        cmd = New MySqlCommand("select from1, to1 from `" + p_db_name + "`.`firm_detail`", conn)

        reader = cmd.ExecuteReader
        If reader.Read Then
            bb = ((reader(0)).ToString)

            aa = ((reader(1)).ToString)
        End If
        reader.Close()
        ' The update has no WHERE clause, so every firm_detail row in the new database gets the
        ' same session, period and sc_name. session is the name's characters 11 to 19 with
        ' underscores turned back to hyphens, e.g. 2010_2011 becomes 2010-2011. Both period dates
        ' move one year later, keeping day and month, except that 29 February becomes 28 February.
        cmd = New MySqlCommand("update `" + n_db_name + "`.`firm_detail` set session=@session, to1=@to1, from1=@from1, sc_name=@sc_name", conn)

        cmd.Parameters.AddWithValue("session", n_db_name.Substring(11, 9).Replace("_", "-"))

        cmd.Parameters.AddWithValue("from1", Convert.ToDateTime(bb).AddYears(1).Date)
        cmd.Parameters.AddWithValue("to1", Convert.ToDateTime(aa).AddYears(1).Date)
        cmd.Parameters.AddWithValue("sc_name", n_db_name)
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`department_Master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`department_Master` " _
        + "as select * from `" + p_db_name + "`.`department_Master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`department_Master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`designation_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`designation_master` " _
        + "as select * from `" + p_db_name + "`.`designation_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`designation_master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`branch_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`branch_master` " _
        + "as select * from `" + p_db_name + "`.`branch_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`branch_master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`allowance_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`allowance_master` " _
        + "as select * from `" + p_db_name + "`.`allowance_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`allowance_master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`station_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`station_master` " _
        + "as select * from `" + p_db_name + "`.`station_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`station_master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        ' employee_detail is copied here with all rows and their original ids, unlike
        ' create_employee_session, which re-inserts rows without ids.
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`employee_detail`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`employee_detail` " _
        + "as select * from `" + p_db_name + "`.`employee_detail`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`employee_detail` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`allowance_fix`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`allowance_fix` " _
        + "as select * from `" + p_db_name + "`.`allowance_fix`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`allowance_fix` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()


        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`level_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`level_master` " _
        + "as select * from `" + p_db_name + "`.`level_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`level_master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`status_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`status_master` " _
        + "as select * from `" + p_db_name + "`.`status_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`status_master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`loan_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`loan_master` " _
        + "as select * from `" + p_db_name + "`.`loan_master`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`loan_master` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`loan_assign`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`loan_assign` " _
        + "as select * from `" + p_db_name + "`.`loan_assign`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`loan_assign` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`loan_table`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`loan_table` " _
        + "as select * from `" + p_db_name + "`.`loan_table`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`loan_table` " _
            & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
            & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()


        cmd = New MySqlCommand("drop table `" + n_db_name + "`.`system_setup`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("create table `" + n_db_name + "`.`system_setup` " _
                + "as select * from `" + p_db_name + "`.`system_setup`", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("ALTER TABLE `" & n_db_name & "`.`system_setup` " _
                & "MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT, " _
                & " ADD PRIMARY KEY (`id`)", conn)
        cmd.ExecuteNonQuery()

    End Sub

    Private Sub dtg_emp_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_emp.CellContentClick

    End Sub

    ''' <summary>
    ''' Enter is marked handled so the grid's own Enter handling, which moves the current row down,
    ''' does not run, and cell_click acts on the highlighted row.
    ''' </summary>
    Private Sub dtg_emp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg_emp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cell_click()
        Else
            MyBase.OnKeyDown(e)
        End If

    End Sub
End Class
