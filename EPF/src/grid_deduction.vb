Imports MySql.Data.MySqlClient

''' <summary>
''' Deduction report: each deduction and loan instalment of the employees picked in all_employee
''' for the month chosen in Employee_Report, with the total deduction and a TOTAL row. Show Report
''' hands the grid to selection_report (Deduc_Report) through tb_for_report and REPORT_HEAD.
''' </summary>
Public Class grid_deduction

    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ' First and last column of each master block, set by fill_header.
    Dim ded_start, ded_end, loan_start, loan_end As Integer

    Private Sub grid_deduction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub grid_deduction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
        Else
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
            Me.Location = New Point(0, 0)
            Label1.Text = "Deduction Report For The Month of " & Employee_Report.cmb_month.Text & ", " & MDIParent1.txt_year.Text
        End If
    End Sub

    Private Sub grid_deduction_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' fill_header must run first: it adds the columns and sets ded_start, ded_end, loan_start
        ' and loan_end, which fill_grid uses to place every amount.
        Call fill_header()
        Call fill_grid()
        Call dis_header(Me.dtg_Cash)
    End Sub

    Sub fill_header()
        grid_add_column(dtg_Cash, "Emp Id", False)
        grid_add_column(dtg_Cash, "Code")
        grid_add_column(dtg_Cash, "Employee Name")
        ' ColumnCount before the block is added is the index of its first column. Example: three
        ' fixed columns (0 to 2) give ded_start = 3, and four deduction names give ded_end = 6 and
        ' loan_start = 7. With no names, ded_end = ded_start - 1 and grid_amounts writes nothing
        ' for that block.
        ded_start = dtg_Cash.ColumnCount
        grid_master_columns(dtg_Cash, "select name from allowance_master where type='Deduction' order by name")
        ded_end = dtg_Cash.ColumnCount - 1
        loan_start = dtg_Cash.ColumnCount
        grid_master_columns(dtg_Cash, "select name from loan_master order by name")
        loan_end = dtg_Cash.ColumnCount - 1
        ' Total Deduction always sits at loan_end + 1, where fill_grid writes tot_ded.
        grid_add_column(dtg_Cash, "Total Deduction")
    End Sub

    Sub add_params()
        ' The parameters go onto whatever cmd holds now, so add_params must be called after each
        ' New MySqlCommand and before that Fill.
        cmd.Parameters.AddWithValue("@emp_ids", Employee_Id_Report_new)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
    End Sub

    Sub fill_grid()
        ' Only rows are cleared; the columns built by fill_header stay.
        dtg_Cash.Rows.Clear()
        ds = New DataSet
        ds.Clear()
        ' emp_code+0 makes MySQL sort the codes as numbers, so "10" comes after "9" rather than
        ' before it.
        cmd = New MySqlCommand("select s.emp_id, e.emp_code, e.emp_name, s.tot_ded from sal_gen s left join employee_detail e on e.emp_id=s.emp_id where find_in_set(s.emp_id, @emp_ids) and s.mon=@mon order by e.emp_code+0", conn)
        add_params()
        adp.Fill(ds, "emp")
        ' Deductions and loan instalments go into one table, told apart by type.
        cmd = New MySqlCommand("select s.emp_id, a.type, a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id where find_in_set(s.emp_id, @emp_ids) and s.mon=@mon group by s.emp_id, s.a_id", conn)
        add_params()
        adp.Fill(ds, "amt")
        ' Filling "amt" a second time appends these rows to the deduction rows, since the columns
        ' emp_id, type, name and amt match. The literal 'Loan' type is what grid_amounts selects
        ' them by.
        cmd = New MySqlCommand("select s.emp_id, 'Loan' as type, l.name, sum(s.ins) as amt from sal_gen_loan s left join loan_master l on l.id=s.lid where find_in_set(s.emp_id, @emp_ids) and s.mon=@mon group by s.emp_id, s.lid", conn)
        add_params()
        adp.Fill(ds, "amt")

        For Each r As DataRow In ds.Tables("emp").Rows
            dtg_Cash.Rows.Add()
            With dtg_Cash.Rows(dtg_Cash.RowCount - 1)
                .Cells(0).Value = r("emp_id").ToString
                .Cells(1).Value = r("emp_code").ToString
                .Cells(2).Value = r("emp_name").ToString
                ' tot_ded comes from sal_gen as stored; it is not summed from the deduction and
                ' loan columns of the row.
                .Cells(loan_end + 1).Value = Val(r("tot_ded").ToString)
            End With
            ' grid_amounts writes the sum for each column by matching the column header to the
            ' name, so a deduction this employee lacks gets Val of an empty Compute result, which
            ' is 0.
            grid_amounts(dtg_Cash, ds.Tables("amt"), r("emp_id").ToString, "Deduction", ded_start, ded_end)
            grid_amounts(dtg_Cash, ds.Tables("amt"), r("emp_id").ToString, "Loan", loan_start, loan_end)
        Next
        ' Summing starts at column 3, which keeps the id, code and name out of the TOTAL row;
        ' grid_total writes the word TOTAL into column 1.
        Call grid_total(dtg_Cash, 3)
        With dtg_Cash
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The report's table holds the grid as it stands, one column per grid column.
        tb_for_report = New DataTable
        For Each c As DataGridViewColumn In dtg_Cash.Columns
            ' A header already in use is given an empty name instead, for which DataTable picks a
            ' default ColumnN name, so a deduction and a loan with the same name don't clash.
            tb_for_report.Columns.Add(If(tb_for_report.Columns.Contains(c.HeaderText), "", c.HeaderText))
        Next
        For Each r As DataGridViewRow In dtg_Cash.Rows
            ' Every cell goes across in grid order, the hidden Emp Id and the TOTAL row included.
            tb_for_report.Rows.Add(r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray())
        Next
        REPORT_HEAD = Label1.Text
        ' Disposing a visible default instance means ShowDialog opens a new selection_report
        ' rather than the one already on screen.
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Exports the grid as shown, TOTAL row included, through the clipboard into Excel.
        grid_to_excel(dtg_Cash, Label1.Text, "Deduction_Report")
    End Sub
End Class
