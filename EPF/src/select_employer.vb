Imports MySql.Data.MySqlClient
''' <summary>
''' Employer picker. It lists the companies of the year in MDIParent1.txt_year, one payroll
''' database each, and makes the chosen one CURRENT_DATABASE, the database every later job uses.
''' </summary>
Public Class select_employer
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub select_employer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datagrid_data()
    End Sub

    Private Sub select_employer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lists each payroll database whose name holds the year ("2024-2025" as "2024_2025") with the
    ''' c_name of its first firm_detail row. A database without a firm_detail row is left out.
    ''' </summary>
    Public Sub datagrid_data()
        dtg_emp.Rows.Clear()
        If create_mysql_schema() = False Then
            Exit Sub
        End If
        ds = New DataSet
        cmd = New MySqlCommand("show databases like 'payroll%'", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "data")
        conn.Close()
        Dim open_db As Boolean = False
        For i As Integer = 0 To ds.Tables("data").Rows.Count - 1
            Dim db As String = ds.Tables("data").Rows(i)(0)
            If db = CURRENT_DATABASE Then
                open_db = True
            End If
            If db.IndexOf(Trim(MDIParent1.txt_year.Text).Replace("-", "_")) <> -1 Then
                Try
                    connection_for_session(db)
                    cmd = New MySqlCommand("select c_name from firm_detail", conn)
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        dtg_emp.Rows.Add(db, Trim(reader("c_name").ToString))
                    End If
                    reader.Close()
                Catch ex As Exception
                End Try
                conn.Close()
            End If
        Next
        ' conn goes back to the company already open, for the forms still using it. A company whose
        ' database is gone (deleted in firm_detail) is no longer open.
        If open_db Then
            connection()
        Else
            CURRENT_DATABASE = ""
        End If
        dis_header(dtg_emp)
    End Sub

    ''' <summary>
    ''' Opens the chosen company: CURRENT_DATABASE, the status strip, the company globals and the
    ''' system settings. Opened from the status strip (STATUSVAR "Employer"), it goes on to the
    ''' employee picker, which closes this form when an employee is picked.
    ''' </summary>
    Public Sub cell_click()
        If dtg_emp.CurrentRow Is Nothing Then
            Exit Sub
        End If
        CURRENT_DATABASE = dtg_emp.CurrentRow.Cells(0).Value
        If connection() = False Then
            Exit Sub
        End If
        updates()
        cmd = New MySqlCommand("select * from firm_detail", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            MDIParent1.txt_employer.Text = Trim(reader("c_name").ToString)
            CMP_ADDRESS = Trim(reader("address").ToString)
            CMP_CITY = Trim(reader("city").ToString)
            CMP_State = Trim(reader("state").ToString)
            CMP_Phone = Trim(reader("phone").ToString)
            CMP_Email = Trim(reader("email_id").ToString)
            ' firm_detail keeps no website, so the reports leave that part out.
            CMP_Website = ""
            SYS_FIRM_TYPE = Trim(reader("type").ToString)
            ' "d" is the short date of the current culture, so Convert.ToDateTime reads it back.
            If IsDBNull(reader("from1")) Then SYS_FROM_DATE = "" Else SYS_FROM_DATE = Format(reader("from1"), "d")
            If IsDBNull(reader("to1")) Then SYS_TO_DATE = "" Else SYS_TO_DATE = Format(reader("to1"), "d")
            FIRM_EPF = Trim(reader("epf").ToString)
        End If
        reader.Close()
        MDIParent1.txt_employee.Text = ""
        system_set()
        If STATUSVAR = "Employer" Then
            select_employee.Close()
            select_employee.MdiParent = MDIParent1
            select_employee.Show()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Brings the company database on conn up to the columns the code reads, which older databases
    ''' lack: those the code's own ALTERs add, and firm_detail.session, which drop_cols removes from
    ''' a new company while select_year_grid, firm_detail and the reports still use it. conn stays
    ''' open on the same database.
    ''' </summary>
    Public Sub updates()
        add_cols("select epf_office from firm_detail", "alter table firm_detail add epf_office varchar(100)")
        add_cols("select bank from firm_detail", "alter table firm_detail add (bank varchar(300),bank_branch varchar(300),acc_no  varchar(100))")
        add_cols("select sc_name from firm_detail", "alter table firm_detail add sc_name varchar(45)")
        add_cols("select session from firm_detail", "alter table firm_detail add session varchar(45)")
        add_cols("select op_adv from employee_detail", "alter table employee_detail add (op_adv decimal(18,2), op_adv_pb decimal(18,2),  adv_inst decimal(18,2), adv_pb_inst decimal(18,2), tot_adv decimal(18,2), pen_adv decimal(18,2), tot_adv_pb decimal(18,2), pen_adv_pb decimal(18,2)) ", "update employee_detail set op_adv=0,  op_adv_pb=0 ")
    End Sub

    ''' <summary>
    ''' The probe select fails when the column is missing; the statements then add it.
    ''' </summary>
    Sub add_cols(ByVal probe As String, ByVal ParamArray sql() As String)
        Try
            cmd = New MySqlCommand(probe, conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            For Each s As String In sql
                cmd = New MySqlCommand(s, conn)
                cmd.ExecuteNonQuery()
            Next
        End Try
    End Sub

    Private Sub dtg_emp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtg_emp.DoubleClick
        ' cell_click closes the form, so it runs after the grid has finished with the double-click.
        BeginInvoke(New MethodInvoker(AddressOf cell_click))
    End Sub

    Private Sub dtg_emp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg_emp.KeyDown
        ' Enter is marked handled so the grid does not move to the next row before cell_click
        ' reads CurrentRow.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cell_click()
        End If
    End Sub
End Class
