Imports MySql.Data.MySqlClient

Partial Public Class Salary_generation
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        set_theme_in_forms(Me)

    End Sub

    Private Sub Salary_generation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        adp = New MySqlDataAdapter
        ' The day-wise option shows the daily wages that btn_add multiplies by the month's days.
        pnl7.Visible = (SYS_DAY_WISE_OPTION = "Yes")
        bind_records()
        ' Index equals month number because of the placeholder at 0. Setting it fires
        ' SelectedIndexChanged, which loads the shown employee's month.
        cmb_month.SelectedIndex = Today.Date.Month
        mdi_txt()
    End Sub

    Sub mdi_txt()
        MDIParent1.txt_employee.Text = txt_name.Text
        E_ID = txt_id.Text
        MDIParent1.txt_date.Text = "                              " & Format(Date.Now.Date, "dd/MMMM/yyyy")
    End Sub

    Sub get_year()
        year = get_year_using_month(cmb_month.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Fills "No. of Employees :" with how many of the listed (not left) employees have a salary
    ''' saved for the selected month, out of all listed.
    ''' </summary>
    Sub cal_employee()
        cmd = New MySqlCommand("select count(distinct s.emp_id) from sal_gen s inner join employee_detail e on e.emp_id=s.emp_id where s.mon=@mon and e.leave_date=@leave_date", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        lbl_t_emp.Text = Val(cmd.ExecuteScalar().ToString) & " of " & bMgr.Count
    End Sub

    ''' <summary>
    ''' One row per loan assigned to the employee: loan id in column 0, name in 1, and 0 for the
    ''' instalment (2) and addition (3), which btn_add and cell_click then fill.
    ''' </summary>
    Sub fill_loan()
        dtg_loan.Rows.Clear()
        cmd = New MySqlCommand("SELECT a.lid, l.name FROM loan_assign a left join loan_master l on l.id=a.lid where emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("@emp_id", txt_emp_id.Text)
        reader = cmd.ExecuteReader
        While reader.Read
            dtg_loan.Rows.Add(reader("lid").ToString, reader("name").ToString, 0, 0)
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Every allowance head, the system ones (Basic, Arrear, Increment) included, ordered by name as
    ''' cell_click orders a saved month: id, name, no amount yet, then the ESI and EPF flags that
    ''' cal reads from columns 3 and 4.
    ''' </summary>
    Public Sub fill_allowance()
        dtg_allow.Rows.Clear()
        cmd = New MySqlCommand("select id, name, esi, epf from allowance_master where type='Allowance' order by name", conn)
        reader = cmd.ExecuteReader
        While reader.Read
            dtg_allow.Rows.Add()
            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(0).Value = Val(reader("id").ToString)
            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(1).Value = reader("name").ToString
            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(3).Value = reader("esi").ToString
            dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(4).Value = reader("epf").ToString
            ' Locked as in a saved month.
            If SYS_BASIC_DAYS = "No" And reader("name").ToString = "Basic" Then
                dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(2).ReadOnly = True
                dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(2).Style.ForeColor = Color.Red
                dtg_allow.Rows(dtg_allow.RowCount - 1).Cells(2).Style.SelectionForeColor = Color.Red
            End If
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Every deduction head (PF, ESI, TDS, VPF and the user ones), ordered by name. PF and ESI, and
    ''' TDS when SYS_TDS is "Yes", are locked as in a saved month, because cal works them out.
    ''' </summary>
    Public Sub fill_deduction()
        dtg_deduc.Rows.Clear()
        cmd = New MySqlCommand("select id, name from allowance_master where type='Deduction' order by name", conn)
        reader = cmd.ExecuteReader
        While reader.Read
            dtg_deduc.Rows.Add()
            dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(0).Value = Val(reader("id").ToString)
            dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(1).Value = reader("name").ToString
            If reader("name").ToString = "PF" Or reader("name").ToString = "ESI" Or reader("name").ToString = "TDS" And SYS_TDS = "Yes" Then
                dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(2).ReadOnly = True
                dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(2).Style.SelectionForeColor = Color.Red
                dtg_deduc.Rows(dtg_deduc.RowCount - 1).Cells(2).Style.ForeColor = Color.Red
            End If
        End While
        reader.Close()
    End Sub

End Class
