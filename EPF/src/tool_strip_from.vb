' Serves as a toolbar form that opens other MDI child forms, closes the main MDI window, and
' splits the shared epf_payroll data by firm. create_schema_year_wise reads the firm_detail rows
' and, for each one, builds a name from its session and position and passes it to
' create_from_scma. It then reconnects to that name and calls create_from_table per table to copy
' the firm's rows across. All steps share the module-level conn and cmd. The employee and salary
' actions open the employer picker instead while MDIParent1.txt_employer is blank.
Imports MySql.Data.MySqlClient
Public Class tool_strip_from
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim scma_tmp As String
    Private Sub tool_strip_from_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stretches the toolbar to the primary screen's width, less 10 pixels.
        Me.Width = Screen.PrimaryScreen.Bounds.Width - 10
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripButton4_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        firm_detail.MdiParent = MDIParent1
        firm_detail.Show()
    End Sub

    Private Sub ChooseEmployerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChooseEmployerToolStripMenuItem.Click
        STATUSVAR = "Employer"
        select_employer.MdiParent = MDIParent1
        select_employer.Show()
    End Sub

    Private Sub ChooseEmployeeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChooseEmployeeToolStripMenuItem.Click
        ' A blank employer box means no employer is chosen yet, so this opens the employer picker
        ' with the same STATUSVAR as the employer menu item.
        If Trim(MDIParent1.txt_employer.Text) = "" Then
            STATUSVAR = "Employer"
            select_employer.MdiParent = MDIParent1
            select_employer.Show()
        Else
            STATUSVAR = "Employee"
            select_employee.MdiParent = MDIParent1
            select_employee.Show()
        End If

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        employee_detail.MdiParent = MDIParent1
        employee_detail.Show()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Unlike the menu handler, this clears STATUSVAR and parents the picker to this form's
        ' MdiParent rather than to MDIParent1.
        If Trim(MDIParent1.txt_employer.Text) = "" Then
            STATUSVAR = ""
            select_employer.MdiParent = Me.MdiParent
            select_employer.Show()
        Else
            Salary_generation.MdiParent = MDIParent1
            Salary_generation.Show()
        End If

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        MDIParent1.Close()
    End Sub

    Private Sub btn_multi_db_Click(sender As Object, e As EventArgs) Handles btn_multi_db.Click
        create_schema_year_wise()
    End Sub
    Public Sub create_schema_year_wise()
        connection_tble("epf_payroll")
        ds = New DataSet
        ds.Clear()
        ' Firm rows are read while connected to epf_payroll, before any per-firm reconnect.
        cmd = New MySqlCommand("select * from firm_detail", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "firm")
        Dim c1, c2, c3, c4, c5 As String
        Try
        For i = 0 To ds.Tables("firm").Rows.Count - 1
            c5 = ds.Tables("firm").Rows(i)("session")
            c2 = ds.Tables("firm").Rows(i)("c_id")
            create_mysql_schema()
           
            create_from_scma("paydyn", Trim(connect_database.txt_mysql_path.Text), "new_epf_all")


            ' Example: session "x-y" on the first row (i = 0) gives "payroll2rt_x_y_001", because
            ' Format pads i + 1 to three digits.
            c1 = "payroll2rt_" + c5.Replace("-", "_") + "_" + Format((i + 1), "000")
            create_from_scma(c1, Trim(connect_database.txt_mysql_path.Text), "new_epf")
            ' Reconnecting to c1 makes the unqualified INSERT targets resolve to the new name,
            ' while the SELECTs name `epf_payroll` explicitly.
            conn.Close()
            connection_tble(c1)
            scma_tmp = c1
            ' The 0/0 arguments copy the whole table, and 1/1 filter by session and by the firm
            ' column. employee_detail matches its firm on c_name instead of c_id.
            create_from_table(c5, c2, "admin_master", 0, 0, "c_id")
            create_from_table(c5, c2, "app_master", 1, 1, "c_id")
            create_from_table(c5, c2, "bank_detail", 0, 0, "c_id")
            create_from_table(c5, c2, "create_user", 0, 0, "c_id")
            create_from_table(c5, c2, "day_wise", 1, 1, "c_id")
            create_from_table(c5, c2, "da_cal", 1, 1, "c_id")
            create_from_table(c5, c2, "department_master", 0, 0, "c_id")
            create_from_table(c5, c2, "designation_master", 0, 0, "c_id")
            create_from_table(c5, c2, "employee_detail", 1, 1, "c_name")
            create_from_table(c5, c2, "exp_for_report", 0, 0, "c_id")
            create_from_table(c5, c2, "expense_master", 1, 1, "c_id")
            create_from_table(c5, c2, "firm_detail", 1, 1, "c_id")
            create_from_table(c5, c2, "form3a", 1, 1, "c_id")

            create_from_table(c5, c2, "holiday_sal", 1, 1, "c_id")
            create_from_table(c5, c2, "loan_table", 0, 0, "c_id")
            create_from_table(c5, c2, "overtime", 1, 1, "c_id")
            create_from_table(c5, c2, "reason_master", 0, 0, "c_id")
            create_from_table(c5, c2, "sal_gen", 1, 1, "c_id")
            create_from_table(c5, c2, "sal_gen_pf_report", 1, 1, "c_id")
            create_from_table(c5, c2, "sal_gen_toor", 1, 1, "c_id")
            create_from_table(c5, c2, "status_master", 0, 0, "c_id")
            create_from_table(c5, c2, "system_setup", 0, 0, "c_id")
            create_from_table(c5, c2, "toor_master", 1, 1, "c_id")
            create_from_table(c5, c2, "toor_master", 1, 1, "c_id")
            ' Any failure of the ALTER is swallowed, so a column that already exists does not stop
            ' the loop.
            Try

                cmd = New MySqlCommand("alter table firm_detail add sc_name varchar(45)", conn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            ' With no WHERE, every firm_detail row in the current schema gets sc_name set to c1.
            cmd = New MySqlCommand("update firm_detail set sc_name=@sc_name ", conn)
            cmd.Parameters.AddWithValue("sc_name", c1)
            cmd.ExecuteNonQuery()
            conn.Close()
        Next
        Finally
            conn.Close()
            connection()
        End Try
    End Sub
    ''' <summary>
    ''' Copies rows of tb from epf_payroll into the same-named table of the current connection. A
    ''' value of 1 for s filters on session, and a value of 1 for c filters on col.
    ''' </summary>
    Public Sub create_from_table(ByVal session As String, ByVal c_id1 As String, ByVal tb As String, ByVal s As Integer, ByVal c As Integer, ByVal col As String)
        Dim sql As String
        If tb = "firm_detail" Then
            ' Example: with s = 1, c = 1 and col "c_id", the WHERE clause becomes "1=1 and
            ' session=@session and c_id=@c_id". Both parameters are added even when the clause
            ' doesn't use them.
            sql = "insert into " + tb + "  SELECT *  FROM `epf_payroll`.`" + tb + "` where 1=1 " & IIf(s = 0, "", " and  session=@session ") & " " & IIf(c = 0, "", " and  " + col + "=@c_id ")
        ElseIf tb = "toor_master" Then
            ' toor_master is never copied, so both of its calls return here.
            Exit Sub
        Else
            sql = "insert into " + tb + "  SELECT * FROM `epf_payroll`.`" + tb + "` where 1=1 " & IIf(s = 0, "", " and  session=@session ") & " " & IIf(c = 0, "", " and  " + col + "=@c_id ")
        End If
        cmd = New MySqlCommand(sql, conn)
        cmd.Parameters.AddWithValue("session", session)
        cmd.Parameters.AddWithValue("c_id", c_id1)
        cmd.ExecuteNonQuery()

        ' After a filtered copy, the firm column and session are dropped from the copy, except in
        ' firm_detail, which keeps them.
        If c = 1 Then
            If tb = "firm_detail" Then
            Else
                cmd = New MySqlCommand("alter table " + tb + " drop " + col + ", drop session", conn)
                cmd.ExecuteNonQuery()
            End If

        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
