Imports MySql.Data.MySqlClient

''' <summary>
''' Salary register: one row per employee picked in all_employee for the month chosen in
''' Employee_Report (index 0, "All", sums every month), then a TOTAL row. "Day &amp; Allowance
''' Wise" adds the day columns; the allowance, deduction and loan columns come from the masters.
''' </summary>
Public Class grid_salary_register

    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ' The sal_gen day columns and their headers, in the same order.
    Dim day_cols() As String = {"mon_days", "w_days", "w_off", "el", "cl", "sl", "fl", "lwi", "p_days"}
    ''' <summary>
    ''' Header i goes over the column filled from day_cols(i), so day_heads and day_cols must keep
    ''' the same length and order.
    ''' </summary>
    Dim day_heads() As String = {"Month Days", "W Days", "W Off", "EL", "CL", "SL", "FL", "LWI", "P Days"}
    ' First and last column of each master block, set by fill_header.
    Dim allow_start, allow_end, ded_start, ded_end, loan_start, loan_end As Integer

    Private Sub grid_salary_register_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call set_theme_in_forms(Me)
    End Sub

    Private Sub grid_salary_register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
        Else
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
            Me.Location = New Point(0, 0)
            ' This text is also the heading written above the exported sheet by Button3 and
            ' Report_IN_EXCEL.
            Label1.Text = "Salary Register For The Month of " & Employee_Report.cmb_month.Text & ", " & MDIParent1.txt_year.Text
        End If
    End Sub

    Private Sub grid_salary_register_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' fill_header must come first, since fill_grid places cells through the block bounds it
        ' sets.
        Call fill_header()
        Call fill_grid()
        Call dis_header(Me.dtg_Cash)
    End Sub

    Sub fill_header()
        grid_add_column(dtg_Cash, "Emp Id", False)
        grid_add_column(dtg_Cash, "Code")
        grid_add_column(dtg_Cash, "Employee Name")
        grid_add_column(dtg_Cash, "Designation")
        ' Index 0 of cmb_type adds the nine day columns at 4 to 12. Otherwise the allowance block
        ' starts right after Designation, so allow_start is 4, not 13.
        If Employee_Report.cmb_type.SelectedIndex = 0 Then
            For Each h As String In day_heads
                grid_add_column(dtg_Cash, h)
            Next
        End If
        allow_start = dtg_Cash.ColumnCount
        grid_master_columns(dtg_Cash, "select name from allowance_master where type='Allowance' order by name")
        allow_end = dtg_Cash.ColumnCount - 1
        ' Overtime lands at allow_end + 1 and Gross Salary at allow_end + 2, so ded_start is
        ' allow_end + 3.
        grid_add_column(dtg_Cash, "Overtime")
        grid_add_column(dtg_Cash, "Gross Salary")
        ded_start = dtg_Cash.ColumnCount
        grid_master_columns(dtg_Cash, "select name from allowance_master where type='Deduction' order by name")
        ded_end = dtg_Cash.ColumnCount - 1
        loan_start = dtg_Cash.ColumnCount
        grid_master_columns(dtg_Cash, "select name from loan_master order by name")
        loan_end = dtg_Cash.ColumnCount - 1
        ' Total Deduction and Net Pay sit at loan_end + 1 and loan_end + 2, where fill_grid writes
        ' tot_ded and net_pay.
        grid_add_column(dtg_Cash, "Total Deduction")
        grid_add_column(dtg_Cash, "Net Pay")
    End Sub

    ''' <summary>
    ''' The picked employees and the month; month 0 ("All") matches every month.
    ''' </summary>
    Sub add_params()
        ' The parameters go onto the cmd current at the call, so add_params must follow each New
        ' MySqlCommand.
        cmd.Parameters.AddWithValue("@emp_ids", Employee_Id_Report_new)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
    End Sub

    Sub fill_grid()
        ' Only rows are cleared; the columns from fill_header stay.
        dtg_Cash.Rows.Clear()
        ds = New DataSet
        ds.Clear()
        ' Group by emp_id gives one row per employee. Month 3 sums only rows with mon = 3, while
        ' month 0 makes "@mon=0" true and sums every month's row.
        cmd = New MySqlCommand("select s.emp_id, e.emp_code, e.emp_name, d.designation, sum(s.mon_days) as mon_days, sum(s.w_days) as w_days, sum(s.w_off) as w_off, sum(s.el) as el, sum(s.cl) as cl, sum(s.sl) as sl, sum(s.fl) as fl, sum(s.lwi) as lwi, sum(s.p_days) as p_days, sum(s.ot_amt) as ot_amt, sum(s.gross_sal) as gross_sal, sum(s.tot_ded) as tot_ded, sum(s.net_pay) as net_pay from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation where find_in_set(s.emp_id, @emp_ids) and (@mon=0 or s.mon=@mon) group by s.emp_id order by e.emp_code+0", conn)
        add_params()
        adp.Fill(ds, "emp")
        ' Allowances, deductions and loan instalments go into one table, told apart by type.
        cmd = New MySqlCommand("select s.emp_id, a.type, a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id where find_in_set(s.emp_id, @emp_ids) and (@mon=0 or s.mon=@mon) group by s.emp_id, s.a_id", conn)
        add_params()
        ' Filling "amt" again appends loan rows to the allowance and deduction rows, since the
        ' four columns match.
        adp.Fill(ds, "amt")
        cmd = New MySqlCommand("select s.emp_id, 'Loan' as type, l.name, sum(s.ins) as amt from sal_gen_loan s left join loan_master l on l.id=s.lid where find_in_set(s.emp_id, @emp_ids) and (@mon=0 or s.mon=@mon) group by s.emp_id, s.lid", conn)
        add_params()
        adp.Fill(ds, "amt")

        For Each r As DataRow In ds.Tables("emp").Rows
            dtg_Cash.Rows.Add()
            With dtg_Cash.Rows(dtg_Cash.RowCount - 1)
                .Cells(0).Value = r("emp_id").ToString
                .Cells(1).Value = r("emp_code").ToString
                .Cells(2).Value = r("emp_name").ToString
                .Cells(3).Value = r("designation").ToString
                ' This test must match the one in fill_header: without the day columns, cells 4 to
                ' 12 belong to the allowance block and writing day values there would overwrite
                ' it.
                If Employee_Report.cmb_type.SelectedIndex = 0 Then
                    For i As Integer = 0 To day_cols.Length - 1
                        .Cells(4 + i).Value = Val(r(day_cols(i)).ToString)
                    Next
                End If
                ' These indexes are relative to the block bounds, so they stay right however many
                ' masters or day columns there are.
                .Cells(allow_end + 1).Value = Val(r("ot_amt").ToString)
                .Cells(allow_end + 2).Value = Val(r("gross_sal").ToString)
                .Cells(loan_end + 1).Value = Val(r("tot_ded").ToString)
                .Cells(loan_end + 2).Value = Val(r("net_pay").ToString)
            End With
            ' Each block is filled by header name and type. Example: an Allowance column named HRA
            ' gets the sum of this employee's Allowance rows named HRA, or 0 when there are none.
            grid_amounts(dtg_Cash, ds.Tables("amt"), r("emp_id").ToString, "Allowance", allow_start, allow_end)
            grid_amounts(dtg_Cash, ds.Tables("amt"), r("emp_id").ToString, "Deduction", ded_start, ded_end)
            grid_amounts(dtg_Cash, ds.Tables("amt"), r("emp_id").ToString, "Loan", loan_start, loan_end)
        Next
        ' Summing from column 4 takes in the day columns and every amount but leaves out the
        ' designation. Example: Net Pay of 12000 and 9500.5 gives a TOTAL of 21500.5.
        Call grid_total(dtg_Cash, 4)
        With dtg_Cash
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The grid goes to the clipboard first and is then pasted under this heading into Excel.
        grid_to_excel(dtg_Cash, Label1.Text, "Salary_Register")
    End Sub
    Public Sub Report_IN_EXCEL()
        ' Unlike Button3, the grid is not copied here: whatever the clipboard already holds is
        ' pasted, so the caller must copy the grid there first.
        clip_board_to_excel(Label1.Text, "Salary_Register")
    End Sub
End Class
