' Lets the user carry companies from the previous payroll session into a new session database. On
' load, on_next_session lists the MySQL databases whose names start with payroll and offers to
' import. It adds one grid row for each company found in a p_year database, then hides rows whose
' company name already appears in an n_year database. If no row stays visible the form goes
' straight to select_employer. Otherwise the user checks rows and Button1 uses sc_name to create a
' new numbered database per checked company, copies its master tables and moves its from1/to1
' period one year on. Database names are parsed by position, so the year is expected at characters
' 12 to 20 of each name.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Public Class select_year_grid
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim a As Integer
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' cmd, adp and reader are shared by every query on this form, and each query replaces cmd.
    ''' Each reader is closed before the next command runs, because a MySQL connection can have only
    ''' one open reader.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim btn_status As String
    Public bMgr As BindingManagerBase
    ''' <summary>
    ''' Filled by sc_name with the next free database name and read right away by Button1_Click. It
    ''' is cleared before each call.
    ''' </summary>
    Public database_code As String
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    ''' <summary>
    ''' Escape closes the form, Alt+A checks every row and Alt+U unchecks every row. Any other key
    ''' jumps to the next company whose name in column 2 starts with that key's character.
    ''' </summary>
    Private Sub select_year_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.A) Then
            For moveRow As Integer = 0 To dtg_cash.Rows.Count - 1

                dtg_cash.Rows(moveRow).Cells(1).Value = True
            Next
        ElseIf e.KeyData = (Keys.Alt Or Keys.U) Then
            For moveRow As Integer = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(moveRow).Cells(1).Value = 0
            Next
        Else
            Try
                ' A plain letter key converts to its upper-case character, for example Keys.A (65)
                ' gives "A". Keys held with Shift, Ctrl or Alt exceed the Char range and throw,
                ' and the Catch below then ignores the key.
                Dim ch As String = Convert.ToChar(e.KeyData)
                ' The search begins below the current row so that repeated presses cycle through
                ' matches. A missing CurrentRow throws and is swallowed by the Catch.
                For moveRow As Integer = dtg_cash.CurrentRow.Index + 1 To (dtg_cash.Rows.Count - 1)
                    If (LCase(dtg_cash.Rows(moveRow).Cells(2).Value).StartsWith(LCase(ch))) Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex = moveRow
                        dtg_cash.Item(2, moveRow).Selected = True
                        dtg_cash.CurrentCell = dtg_cash.Item(2, moveRow)
                        Exit Sub
                    End If
                Next

                ' Wraps around to the top. Because this pass also includes the current row,
                ' pressing the letter of the only matching row leaves that row selected.
                For moveRow As Integer = 0 To (dtg_cash.Rows.Count - 1)
                    If (LCase(dtg_cash.Rows(moveRow).Cells(2).Value).StartsWith(LCase(ch))) Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex = moveRow
                        dtg_cash.Item(2, moveRow).Selected = True
                        dtg_cash.CurrentCell = dtg_cash.Item(2, moveRow)
                        Exit Sub
                    End If
                Next
            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub
    Private Sub select_year_grid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connection()
        ' The grid is emptied before on_next_session, which writes rows by an index counted from 0
        ' and so expects an empty grid.
        dtg_cash.Rows.Clear()
        dtg_cash.Columns(1).Width = 80
        on_next_session()
        dis_header(dtg_cash)
        ' Counts the rows still visible after on_next_session has hidden the companies that
        ' already exist in the next session.
        Dim d_status As Integer = 0
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            If dtg_cash.Rows(i).Visible = True Then
                d_status = d_status + 1
            End If
        Next
        ' No visible row means there is nothing to import: the user declined, no previous-session
        ' database exists, or every company has already been carried over. The form then skips
        ' straight to employer selection, as Button1 does after an import.
        If d_status = 0 Then

            MDIParent1.txt_year.Text = select_year.CURRENT_YEAR
            MDIParent1.txt_employer.Text = ""
            MDIParent1.txt_employee.Text = ""

            select_employer.MdiParent = MDIParent1
            select_employer.Show()
            Me.Close()
            Try
                Dim curDate As Date = Convert.ToDateTime(MDIParent1.d2.Value)
                ' Unlock is shown only when d2 falls in the selected year.
                If curDate.Year = Val(MDIParent1.txt_year.Text) Then
                    Unlock.MdiParent = MDIParent1
                    Unlock.Show()
                End If
            Catch ex As Exception

            End Try

            select_year.Close()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Fills the grid from the previous-session databases and hides the companies that already
    ''' exist in the next session. It asks the user first, and answering No leaves the grid empty.
    ''' </summary>
    Sub on_next_session()
        create_mysql_schema()

        Dim ds_check As New DataSet
        ds_check.Clear()
        ' Each row of ds_check holds one database name, for example payrollxyz_2023_2024_001, in
        ' column 0.
        cmd = New MySqlCommand("show databases like 'payroll%'", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_check, "data")
        Dim session_status As Boolean = False


        'check session name for company exist or not
        For i As Integer = 0 To ds_check.Tables("data").Rows.Count - 1 Step 1
            Dim db_name As String = ds_check.Tables("data").Rows(i).Item(0)
            ' For the name payrollxyz_2023_2024_001, Substring(11, 9) gives "2023_2024". This
            ' matches a p_year of "2023-2024" once its dashes become underscores. A name shorter
            ' than 20 characters throws here.
            If db_name.Substring(11, 9) = select_year.p_year.Replace("-", "_") Then
                session_status = True
                Exit For
            End If
        Next

        ' The import question appears only when at least one previous-session database exists.
        If session_status = True Then
            ' c follows the row just added by Rows.Add, which holds only while the grid started
            ' empty.
            Dim c As Integer = 0
            Dim result = MsgBox("Do You Want To Import Previous Session Data", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
            If result = MsgBoxResult.Yes Then
                For i As Integer = 0 To ds_check.Tables("data").Rows.Count - 1 Step 1
                    Dim session_1 As String = ds_check.Tables("data").Rows(i).Item(0)
                    'check session name for company exist or not

                    If session_1.Substring(11, 9) = select_year.p_year.Replace("-", "_") Then
                        Dim s_name_1 As String = ds_check.Tables("data").Rows(i).Item(0)
                        ' The query below runs on conn after connection_for_session has been
                        ' called with this database name.
                        connection_for_session(s_name_1)
                        cmd = New MySqlCommand("select sc_name,c_name as name from firm_detail", conn)
                        reader = cmd.ExecuteReader
                        ' Only the first firm_detail row is read, so each previous-session
                        ' database adds at most one grid row. Column 0 gets its sc_name, which
                        ' Button1 later uses as the source database name.
                        If reader.Read Then
                            dtg_cash.Rows.Add()

                            dtg_cash.Rows(c).Cells(0).Value = reader("sc_name").ToString()

                            dtg_cash.Rows(c).Cells(2).Value = reader("name").ToString()

                            c = c + 1
                        End If
                        reader.Close()
                    End If
                Next
                ' Hiding pass. Every n_year database is opened, and any grid row with the same
                ' company name is hidden rather than removed, so Button1 can skip it by Visible.
                For A1 As Integer = 0 To ds_check.Tables("data").Rows.Count - 1 Step 1
                    Dim session_name As String = ds_check.Tables("data").Rows(A1).Item(0)
                    Dim session1_name As String = ""
                    For b1 As Integer = 0 To ds_check.Tables("data").Rows.Count - 1 Step 1
                        If ds_check.Tables("data").Rows(b1).Item(0).Substring(11, 9) = select_year.n_year.Replace("-", "_") Then
                            Dim s_name_2 As String = ""
                            connection_for_session(ds_check.Tables("data").Rows(b1).Item(0))
                            cmd = New MySqlCommand("select c_name as  name from firm_detail", conn)
                            reader = cmd.ExecuteReader
                            If reader.Read Then
                                ' The next-session name is lower-cased and trimmed, and then both
                                ' sides are upper-cased for the comparison. The match therefore
                                ' ignores case, but the grid-side name is not trimmed.
                                s_name_2 = LCase(Trim(reader(0).ToString))
                            End If
                            reader.Close()
                            For rowInc As Integer = 0 To dtg_cash.Rows.Count - 1 Step 1

                                Dim s_name_1 As String = UCase(dtg_cash.Rows(rowInc).Cells(2).Value)

                                If UCase(dtg_cash.Rows(rowInc).Cells(2).Value) = UCase(s_name_2) Then
                                    dtg_cash.Rows(rowInc).Visible = False
                                End If
                            Next


                        End If
                    Next
                    Dim row_count As String = dtg_cash.Rows.Count
                Next
            End If
        End If
    End Sub

    Private Sub dtg_cash_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick
        If e.ColumnIndex = 1 Then
            ' The grid is read-only, so the checkbox does not toggle by itself. Nothing or 0 turns
            ' into True, which Mono's check box draws, and True back into False.
            dtg_cash.CurrentCell.Value = Not CBool(dtg_cash.CurrentCell.Value)
        End If
    End Sub
    Private Sub dtg_cash_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Builds the name for a new next-session database. It finds the highest serial among the
    ''' existing n_year databases and adds one.
    ''' </summary>
    Sub sc_name()
        ShowDriveInfo("C")
        connection_cmp()
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("show databases like 'payroll%'", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "data")
        Dim max_sr_no As Integer
        Dim dt As New DataTable
        dt.Columns.Add("col1", GetType(Integer))
        For i As Integer = 0 To ds.Tables("data").Rows.Count - 1
            Dim s_name As String = ds.Tables("data").Rows(i).Item(0)
            ' Here the year may appear anywhere in the name, unlike the fixed-position checks in
            ' on_next_session.
            If (s_name.IndexOf(Trim(select_year.n_year.Replace("-", "_"))) <> -1) Then
                ' Mid(..., 22) takes everything after "payroll", three characters, "_", the year
                ' and "_", which is the serial. Val turns "003" into 3.
                Dim researchBlock As String = Mid(ds.Tables("data").Rows(i).Item(0), 22)
                dt.Rows.Add(Val(researchBlock))
            End If
        Next
        Try
            ' With no matching databases, Compute returns DBNull and CInt throws, so the serial
            ' falls back to 0 and the first database gets 001.
            max_sr_no = CInt(dt.Compute("max(col1)", ""))
        Catch ex As Exception
            max_sr_no = 0
        End Try
        ' For example, existing serials 001 and 003 give max_sr_no 3, and the name ends in _004.
        ' Only the first three characters of HD_Serial are used.
        database_code = "payroll" + Mid(HD_Serial, 1, 3) + "_" + Trim(select_year.n_year.Replace("-", "_")) + "_" + Format(max_sr_no + 1, "000")
    End Sub

    ''' <summary>
    ''' Creates one new session database for each checked, visible row, then moves on to employer
    ''' selection.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        For i As Integer = 0 To dtg_cash.Rows.Count - 1 Step 1
            ' A checked cell holds True (-1 as a number, set by Select All or the click
            ' toggle). An unchecked cell holds False, 0 or Nothing.
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then
                ' Select All also checks hidden rows, and this test makes sure companies already
                ' present in the next session are never copied again.
                If dtg_cash.Rows(i).Visible = True Then
                    Dim s_name As String = dtg_cash.Rows(i).Cells(0).Value
                    database_code = ""
                    ' sc_name is recomputed for each row so the serial reflects the databases that
                    ' exist at that moment.
                    sc_name()
                    Dim new_session As String = database_code
                    connection_for_session(s_name)
                    conn.Close()
                    create_mysql_schema()
                    create_vat_scema(new_session) '________ Creating Demo Schema_____________ 
                    connection_for_session(s_name)
                    select_employer.updates()
                    connection_for_session(new_session)
                    select_employer.updates()
                    ' DROP TABLE has no IF EXISTS, so it relies on create_vat_scema having just
                    ' created this table in new_session. The following CREATE would fail if the
                    ' table were still there.
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "firm_detail" & "`", conn)
                    cmd.ExecuteNonQuery()
                    ' Both tables are named with their schema, so these statements work no matter
                    ' which database conn currently points to.
                    cmd = New MySqlCommand("create table `" + new_session + "`.`firm_detail` as select * from `" + s_name + "`.`firm_detail`", conn)
                    cmd.ExecuteNonQuery()
                    Dim from1 As String = ""
                    Dim to1 As String = ""

                    cmd = New MySqlCommand("select from1, to1 from `" + s_name + "`.`firm_detail`", conn)
                    reader = cmd.ExecuteReader
                    ' The source firm_detail needs a row with dates that parse. Otherwise from1
                    ' and to1 stay empty and Convert.ToDateTime below throws.
                    If reader.Read Then
                        from1 = reader(0).ToString
                        to1 = reader(1).ToString
                    End If
                    reader.Close()
                    ' With no WHERE clause, every firm_detail row in the new database is updated.
                    ' sc_name becomes the new database's own name, which on_next_session later
                    ' reads into column 0.
                    cmd = New MySqlCommand("update `" & new_session & "`.`firm_detail` set session=@session, to1=@to1, from1=@from1, sc_name=@sc_name", conn)
                    ' For ..._2024_2025_004 the session value is "2024-2025".
                    cmd.Parameters.AddWithValue("session", new_session.Substring(11, 9).Replace("_", "-"))
                    ' Each bound moves one year later. AddYears keeps the day and month, except
                    ' that 29 February becomes 28 February.
                    cmd.Parameters.AddWithValue("from1", Convert.ToDateTime(from1).AddYears(1).Date)
                    cmd.Parameters.AddWithValue("to1", Convert.ToDateTime(to1).AddYears(1).Date)
                    cmd.Parameters.AddWithValue("sc_name", new_session)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "department_Master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`department_Master` as select * from `" + s_name + "`.`department_Master`", conn)
                    cmd.ExecuteNonQuery()

                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "designation_master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`designation_master` as select * from `" + s_name + "`.`designation_master`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "branch_master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`branch_master` as select * from `" + s_name + "`.`branch_master`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "allowance_master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`allowance_master` as select * from `" + s_name + "`.`allowance_master`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "station_master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`station_master` as select * from `" + s_name + "`.`station_master`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "employee_detail" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`employee_detail` as select * from `" + s_name + "`.`employee_detail`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "allowance_fix" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`allowance_fix` as select * from `" + s_name + "`.`allowance_fix`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "level_master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`level_master` as select * from `" + s_name + "`.`level_master`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "status_master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`status_master` as select * from `" + s_name + "`.`status_master`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "loan_master" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`loan_master` as select * from `" + s_name + "`.`loan_master`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "loan_assign" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`loan_assign` as select * from `" + s_name + "`.`loan_assign`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("drop table `" & new_session & "`." & "`" & "loan_table" & "`", conn)
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("create table `" + new_session + "`.`loan_table` as select * from `" + s_name + "`.`loan_table`", conn)
                    cmd.ExecuteNonQuery()
                    ' CREATE TABLE ... AS SELECT copies data but not keys or AUTO_INCREMENT, so
                    ' each id column is redefined here. If any ALTER fails, the ones after it are
                    ' skipped without notice.
                    Try
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`employee_detail` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()

                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`loan_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`station_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`level_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`designation_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`department_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`branch_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`allowance_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`allowance_fix` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`status_master` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`loan_assign` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()
                        cmd = New MySqlCommand("ALTER TABLE `" + new_session + "`.`loan_table` MODIFY COLUMN `id` INT(10) UNSIGNED NOT NULL AUTO_INCREMENT,  ADD PRIMARY KEY (`id`)", conn)
                        cmd.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try
                End If
            End If
        Next
        ' Runs even when no row was checked, so closing with Button1 always leads on to employer
        ' selection.
        MDIParent1.txt_year.Text = select_year.CURRENT_YEAR
        MDIParent1.txt_employer.Text = ""
        MDIParent1.txt_employee.Text = ""

        select_employer.MdiParent = MDIParent1
        select_employer.Show()
        Me.Close()

        ' If d2.Value does not convert, the error is swallowed and select_year is still closed.
        Try
            Dim curDate As Date = Convert.ToDateTime(MDIParent1.d2.Value)
            If curDate.Year = Val(MDIParent1.txt_year.Text) Then
                Unlock.MdiParent = MDIParent1
                Unlock.Show()
            End If
        Catch ex As Exception
        End Try
        REPORTVAR = ""
        select_year.Close()
    End Sub

    ''' <summary>
    ''' Same as Alt+A. Button1 reads the True written here as checked (-1).
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For moveRow As Integer = 0 To dtg_cash.Rows.Count - 1

            dtg_cash.Rows(moveRow).Cells(1).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Same as Alt+U. Button1 treats 0 as unchecked.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For moveRow As Integer = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(moveRow).Cells(1).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Each keystroke reruns the whole database scan, including the import question. The typed text
    ''' is not read here.
    ''' </summary>
    Private Sub txt_search_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_search.TextChanged
        on_next_session()
    End Sub

End Class
