' Builds a full-screen monthly salary summary with one row per employee category or department,
' and can export the grid to Excel. When the form is shown, fill_header adds one column per
' allowance, deduction and loan name and records each block's index range in class fields.
' fill_grid then runs the summary query, writes the fixed totals into each group row and calls
' get_allow, which fills that same row by matching column header text against the names its
' queries return. total appends a final TOTAL row. Month, year, status and grouping come from
' controls on Employee_Report and MDIParent1, and every query uses the shared conn connection.
Imports MySql.Data.MySqlClient
Public Class grid_total_summ
    Private Sub grid_total_summ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then ' Check if the pressed key is the Escape key 
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The command, data set and adapter are shared by the query methods. Each query builds a new
    ''' cmd and reassigns adp.SelectCommand before filling, so no query state carries over between
    ''' calls.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Inclusive column indexes of the allowance block, set by fill_header. Overtime sits at
    ''' allow_end+1 and Gross Salary at allow_end+2. With no allowance names, allow_end is
    ''' allow_start-1 and the loops over the block do nothing.
    ''' </summary>
    Dim allow_start As Integer
    Dim allow_end As Integer

    ''' <summary>
    ''' Inclusive indexes of the deduction block, which starts right after Gross Salary.
    ''' </summary>
    Dim ded_start As Integer
    Dim ded_end As Integer

    ''' <summary>
    ''' Inclusive indexes of the loan block; Total Deduction is at loan_end+1 and Net Pay at
    ''' loan_end+2.
    ''' </summary>
    Dim loan_start As Integer
    Dim loan_end As Integer
    ''' <summary>
    ''' First and last day of the report month as text. fill_grid sets them, and every query in
    ''' fill_grid and get_allow parses them back to dates for its parameters.
    ''' </summary>
    Dim from_date2 As String = ""
    Dim to_date2 As String = ""
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call set_theme_in_forms(Me)
    End Sub

    Private Sub grid_total_summ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' connection() reports whether the shared database connection is usable; without it every
        ' later query would fail, so the form closes at once.
        Dim ret_val As Boolean = connection()
        If ret_val = False Then
            Me.Close()
        Else
            ' The form takes the full primary-screen width and is 50 pixels shorter than the
            ' screen.
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
            Me.Location = New Point(0, 0)

            ' The status text only picks the wording of the last heading line; the company lines
            ' are the same in all three branches. A phone, email or website that is empty is left
            ' out together with its label.
            If Employee_Report.cmb_status.Text = "Join Worker List" Then
                Me.Label1.Text = MDIParent1.txt_employer.Text + vbNewLine + CMP_ADDRESS + " " + CMP_CITY + " " + CMP_State + vbNewLine & IIf(CMP_Phone = "", "", "Phone:" + CMP_Phone + " ") & IIf(CMP_Email = "", "", "Email:" + CMP_Email + " ") & IIf(CMP_Website = "", "", "Website:" + CMP_Website) & vbNewLine & "Regular Worker Summary Report For The Month of " & Employee_Report.cmb_month.Text
            ElseIf Employee_Report.cmb_status.Text = "Left Worker List" Then
                Me.Label1.Text = MDIParent1.txt_employer.Text + vbNewLine + CMP_ADDRESS + " " + CMP_CITY + " " + CMP_State + vbNewLine & IIf(CMP_Phone = "", "", "Phone:" + CMP_Phone + " ") & IIf(CMP_Email = "", "", "Email:" + CMP_Email + " ") & IIf(CMP_Website = "", "", "Website:" + CMP_Website) & vbNewLine & "Left Worker Summary Report For The Month of " & Employee_Report.cmb_month.Text
            Else
                Me.Label1.Text = MDIParent1.txt_employer.Text + vbNewLine + CMP_ADDRESS + " " + CMP_CITY + " " + CMP_State + vbNewLine & IIf(CMP_Phone = "", "", "Phone:" + CMP_Phone + " ") & IIf(CMP_Email = "", "", "Email:" + CMP_Email + " ") & IIf(CMP_Website = "", "", "Website:" + CMP_Website) & vbNewLine & "Total Worker Summary Report For The Month of " & Employee_Report.cmb_month.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shown runs after Load, so the connection already exists. The columns must exist before the
    ''' rows, because fill_grid and get_allow address cells through the index fields that
    ''' fill_header sets.
    ''' </summary>
    Private Sub grid_total_summ_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call fill_header()
        Call fill_grid()
        Call dis_header(dtg_Cash)

    End Sub
    Sub fill_header()
        Dim column As DataGridViewTextBoxColumn
        ' Dynamic columns are appended after the columns already on the grid. With two existing
        ' columns and three allowance names, allow_start is 2, allow_end ends at 4, Overtime lands
        ' at 5 and Gross Salary at 6, so ded_start becomes 7.
        allow_start = dtg_Cash.ColumnCount
        allow_end = dtg_Cash.ColumnCount
        With dtg_Cash

            'allowance fill
            cmd = New MySqlCommand("select name from allowance_master where type='Allowance' order by type, name", conn)
            ' Each reader is closed before the next command runs, because a MySQL connection
            ' allows only one open data reader at a time.
            reader = cmd.ExecuteReader
            Do While reader.Read
                column = New DataGridViewTextBoxColumn()
                With column
                    .HeaderText = reader("name").ToString
                End With
                .Columns.Add(column)
                allow_end = allow_end + 1
            Loop
            reader.Close()
            ' The counter ends one past the last added column, so stepping back by one makes
            ' allow_end inclusive.
            allow_end = allow_end - 1
            column = New DataGridViewTextBoxColumn()
            With column
                .HeaderText = "Overtime"
            End With
            .Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            With column
                .HeaderText = "Gross Salary"
            End With
            .Columns.Add(column)

            'deduction fill
            ded_start = dtg_Cash.ColumnCount
            ded_end = dtg_Cash.ColumnCount
            cmd = New MySqlCommand("select name from allowance_master where type='Deduction' order by type, name", conn)
            reader = cmd.ExecuteReader
            Do While reader.Read
                column = New DataGridViewTextBoxColumn()
                With column
                    .HeaderText = reader("name").ToString
                End With
                .Columns.Add(column)
                ded_end = ded_end + 1
            Loop
            reader.Close()
            ded_end = ded_end - 1

            ' Loan columns follow the deductions directly, with no subtotal column between them.
            loan_start = dtg_Cash.ColumnCount
            loan_end = dtg_Cash.ColumnCount
            cmd = New MySqlCommand("select name from loan_master order by name", conn)
            reader = cmd.ExecuteReader
            Do While reader.Read
                column = New DataGridViewTextBoxColumn()
                With column
                    .HeaderText = reader("name").ToString
                End With
                .Columns.Add(column)
                loan_end = loan_end + 1
            Loop
            reader.Close()
            loan_end = loan_end - 1

            ' Total Deduction and Net Pay close the grid, after the loan block.
            column = New DataGridViewTextBoxColumn()
            With column
                .HeaderText = "Total Deduction"
            End With
            .Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            With column
                .HeaderText = "Net Pay"
            End With
            .Columns.Add(column)

        End With
    End Sub
    Sub fill_grid()

        ' The year text is split on a hyphen. Months with SelectedIndex above 3 take the first
        ' part as their year and the others take the second part. With "2023-2024", index 5 gives
        ' 2023 and index 2 gives 2024.
        Dim txt_str As String = MDIParent1.txt_year.Text
        Dim SplitString2() As String = txt_str.Split(New Char() {"-"c})
        If Employee_Report.cmb_month.SelectedIndex > 3 Then
            Dim sdate1 As Integer = cal_days(Employee_Report.cmb_month)

            ' The month's SelectedIndex is used directly as the two-digit month number. The string
            ' is day/month/year, so Convert.ToDateTime reads it by the current culture's date
            ' order. The day count from cal_days becomes the day of to_date2.
            from_date2 = Convert.ToDateTime(("01/" & Format(Employee_Report.cmb_month.SelectedIndex, "00") & "/" & SplitString2(0)).ToString()).Date
            to_date2 = Convert.ToDateTime((sdate1 & "/" & Format(Employee_Report.cmb_month.SelectedIndex, "00") & "/" & SplitString2(0)).ToString()).Date
        Else
            Dim sdate1 As Integer = cal_days(Employee_Report.cmb_month)
            from_date2 = Convert.ToDateTime(("01/" & Format(Employee_Report.cmb_month.SelectedIndex, "00") & "/" & SplitString2(1)).ToString()).Date
            to_date2 = Convert.ToDateTime((sdate1 & "/" & Format(Employee_Report.cmb_month.SelectedIndex, "00") & "/" & SplitString2(1)).ToString()).Date

        End If
        ds = New DataSet
        ds.Clear()

        dtg_Cash.Rows.Clear()
        Dim sql As String = ""
        ' Status 0 limits rows to the selected employee and department ID lists, which are placed
        ' straight into the SQL text, and groups by category or department according to cmb_type.
        ' Statuses 1 and 2 always group by category and filter on leave date instead.
        If Employee_Report.cmb_status.SelectedIndex = 0 Then
            sql = "SELECT  count(e.emp_name) as tot, " & IIf(Employee_Report.cmb_type.SelectedIndex = 0, " e.cate ", " d.department ") & " as cate , sum(s.ot_amt) as ot_amt, sum(s.gross_sal) as gross_sal, sum(s.tot_ded) as tot_ded, sum(s.net_pay) as net_pay FROM  sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where s.emp_id in (" & Employee_Id_Report_new & ") AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon group by " & IIf(Employee_Report.cmb_type.SelectedIndex = 0, " e.cate ", " d.department ") & " order by " & IIf(Employee_Report.cmb_type.SelectedIndex = 0, " e.cate ", " d.department ") & ""
        ElseIf Employee_Report.cmb_status.SelectedIndex = 1 Then
            ' Status 1 keeps employees whose leave date is after the month's last day, or equals
            ' the 1900-01-01 value bound to @leave_date.
            sql = "SELECT  count(e.emp_name) as tot, " & " e.cate " & " as cate , sum(s.ot_amt) as ot_amt, sum(s.gross_sal) as gross_sal, sum(s.tot_ded) as tot_ded, sum(s.net_pay) as net_pay FROM  sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where  s.mon=@mon  " & " and  (e.leave_date>@to_date2 or e.leave_date=@leave_date) group by " & " e.cate " & "  order by " & " e.cate " & ""
        ElseIf Employee_Report.cmb_status.SelectedIndex = 2 Then
            ' Status 2 keeps employees whose leave date falls within the report month, both ends
            ' included.
            sql = "SELECT  count(e.emp_name) as tot, e.cate  as cate , sum(s.ot_amt) as ot_amt, sum(s.gross_sal) as gross_sal, sum(s.tot_ded) as tot_ded, sum(s.net_pay) as net_pay FROM  sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where s.mon=@mon " & " and  e.leave_date>=@from_date2 and e.leave_date<=@to_date2 group by  e.cate  " & " order by  e.cate "
        End If
        cmd = New MySqlCommand(sql, conn)
        ' All date parameters are bound whichever SQL text was chosen, so each status variant
        ' finds the names it uses.
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        cmd.Parameters.AddWithValue("@from_date2", Convert.ToDateTime(from_date2).Date)
        cmd.Parameters.AddWithValue("@to_date2", Convert.ToDateTime(to_date2).Date)
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")

        ' A blank row comes first. Each group then gets a data row followed by a blank spacer row,
        ' so data rows alternate with empty rows.
        dtg_Cash.Rows.Add()
        Dim col As Integer
        For lst_total_emp = 0 To ds.Tables("emp").Rows.Count - 1
            dtg_Cash.Rows.Add()
            ' Column 0 holds the group value and column 1 the employee count of that group.
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(0).Value = ds.Tables("emp").Rows(lst_total_emp)("cate")
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(1).Value = ds.Tables("emp").Rows(lst_total_emp)("tot")


            ' The fixed columns are located from the block index fields, not from fixed positions.
            ' Val turns each database value into a number, which is then rounded to a whole
            ' amount.
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(allow_end + 1).Value = Math.Round(Val(ds.Tables("emp").Rows(lst_total_emp)("ot_amt")), 0)
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(allow_end + 2).Value = Math.Round(Val(ds.Tables("emp").Rows(lst_total_emp)("gross_sal")), 0)
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(loan_end + 1).Value = Math.Round(Val(ds.Tables("emp").Rows(lst_total_emp)("tot_ded")), 0)
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(loan_end + 2).Value = Math.Round(Val(ds.Tables("emp").Rows(lst_total_emp)("net_pay")), 0)

            col = dtg_Cash.RowCount - 1
            ' get_allow writes into the grid's last row, so it must run before the spacer row
            ' below is added.
            Call get_allow(ds.Tables("emp").Rows(lst_total_emp)("cate").ToString, lst_total_emp)
            dtg_Cash.Rows.Add()
        Next
        Call total()
        dtg_Cash.AutoResizeColumns()
        dtg_Cash.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
    ''' <summary>
    ''' Fills the allowance, deduction and loan blocks of the grid's current last row for one group.
    ''' Three queries return per-name sums for the group given by cate. Each column in a block then
    ''' takes the sum of the rows whose name equals its header text. When no row matches, Compute
    ''' returns DBNull, whose empty string Val turns into 0. Two master records that share a name
    ''' would both show the combined sum.
    ''' </summary>
    Sub get_allow(ByVal cate As String, ByVal row_idx As Integer)
        Dim sql As String
        Dim ds As New DataSet
        ds.Clear()
        sql = ""

        ' The filters follow fill_grid's for each status so the groups line up. Status 0 matches
        ' employees with find_in_set on the bound ID list, and every status here also applies the
        ' department list.
        If Employee_Report.cmb_status.SelectedIndex = 0 Then
            sql = "select a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where " & IIf(Employee_Report.cmb_type.SelectedIndex = 0, " e.cate=@cate ", " d.department=@cate ") & " AND find_in_set(s.emp_id, @emp_ids) AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon and s.status='Allowance' group by " & IIf(Employee_Report.cmb_type.SelectedIndex = 0, " e.cate ", " d.department ") & ", a.id  "
        ElseIf Employee_Report.cmb_status.SelectedIndex = 1 Then
            sql = "select a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where " & " e.cate=@cate " & " AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon and s.status='Allowance' and  (e.leave_date>@to_date2 or e.leave_date=@leave_date) group by " & " e.cate " & ", a.id  "
        ElseIf Employee_Report.cmb_status.SelectedIndex = 2 Then
            sql = "select a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where " & " e.cate=@cate " & " AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon and s.status='Allowance' and  e.leave_date>=@from_date2 and e.leave_date<=@to_date2  group by " & " e.cate " & ", a.id  "
        End If
        cmd = New MySqlCommand(sql, conn)
        cmd.Parameters.AddWithValue("@cate", cate)
        cmd.Parameters.AddWithValue("@emp_ids", Employee_Id_Report_new)
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        cmd.Parameters.AddWithValue("@from_date2", Convert.ToDateTime(from_date2).Date)
        cmd.Parameters.AddWithValue("@to_date2", Convert.ToDateTime(to_date2).Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "sal")
        Dim dt1 As New DataTable
        dt1 = ds.Tables("sal")


        Dim filter As String
        For col = allow_start To allow_end

            ' Single quotes in a header are doubled so the DataTable filter stays a valid string
            ' literal; a header "Emp's Fund" becomes [name]='Emp''s Fund'.
            filter = "[name]='" & dtg_Cash.Columns(col).HeaderText.Replace("'", "''") & "'"
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(Val(dt1.Compute("sum(amt)", filter).ToString), 0)
        Next

        ' The same steps are repeated for rows with status 'Deduction', filling the deduction
        ' block.
        ds = New DataSet
        ds.Clear()
        If Employee_Report.cmb_status.SelectedIndex = 0 Then
            sql = "select a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department  where " & IIf(Employee_Report.cmb_type.SelectedIndex = 0, " e.cate=@cate ", " d.department=@cate ") & " AND find_in_set(s.emp_id, @emp_ids) AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon  and s.status='Deduction' group by " & IIf(Employee_Report.cmb_type.SelectedIndex = 0, " e.cate ", " d.department ") & ", a.id  "
        ElseIf Employee_Report.cmb_status.SelectedIndex = 1 Then
            sql = "select a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where " & " e.cate=@cate " & " AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon and  (e.leave_date>@to_date2 or e.leave_date=@leave_date)  and s.status='Deduction' group by " & " e.cate " & ", a.id  "
        ElseIf Employee_Report.cmb_status.SelectedIndex = 2 Then
            sql = "select a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where " & " e.cate=@cate " & " AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon and s.status='Deduction'  and  e.leave_date>=@from_date2 and e.leave_date<=@to_date2   group by " & " e.cate " & ", a.id  "
        End If
        cmd = New MySqlCommand(sql, conn)
        cmd.Parameters.AddWithValue("@cate", cate)
        cmd.Parameters.AddWithValue("@emp_ids", Employee_Id_Report_new)
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        cmd.Parameters.AddWithValue("@from_date2", Convert.ToDateTime(from_date2).Date)
        cmd.Parameters.AddWithValue("@to_date2", Convert.ToDateTime(to_date2).Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "sal")
        Dim dt3 As New DataTable
        dt3 = ds.Tables("sal")

        Dim filter3 As String

        For col = ded_start To ded_end
            filter3 = "[name]='" & dtg_Cash.Columns(col).HeaderText.Replace("'", "''") & "'"
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(Val(dt3.Compute("sum(amt)", filter3).ToString), 0)
        Next

        ds = New DataSet
        ds.Clear()

        ' The loan query is built in one expression. It groups by category whenever cmb_type is 0
        ' or the status is not 0, which matches fill_grid's category-only grouping for statuses 1
        ' and 2. The status then chooses the employee-list, still-employed or left-this-month
        ' filter.
        cmd = New MySqlCommand("SELECT s.lid, sum(s.ins) as ins, s.loan_add, l.name FROM sal_gen_loan s left join loan_master l on l.id=s.lid left join employee_detail e on e.emp_id=s.emp_id left join department_master d on d.id=e.department where " & IIf(Employee_Report.cmb_type.SelectedIndex = 0 OrElse Employee_Report.cmb_status.SelectedIndex <> 0, " e.cate=@cate ", " d.department=@cate ") & " AND e.department in (" & Department_Id_Report_new & ") and s.mon=@mon" & IIf(Employee_Report.cmb_status.SelectedIndex = 0, " and find_in_set(s.emp_id, @emp_ids)", IIf(Employee_Report.cmb_status.SelectedIndex = 1, " and  (e.leave_date>@to_date2 or e.leave_date=@leave_date)", " and  e.leave_date>=@from_date2 and e.leave_date<=@to_date2")) & " group by " & IIf(Employee_Report.cmb_type.SelectedIndex = 0 OrElse Employee_Report.cmb_status.SelectedIndex <> 0, " e.cate ", " d.department ") & ", s.lid", conn)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@cate", cate)
        cmd.Parameters.AddWithValue("@emp_ids", Employee_Id_Report_new)
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        cmd.Parameters.AddWithValue("@from_date2", Convert.ToDateTime(from_date2).Date)
        cmd.Parameters.AddWithValue("@to_date2", Convert.ToDateTime(to_date2).Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "sal")
        Dim dt As New DataTable
        dt = ds.Tables("sal")

        Dim filter2 As String
        For col = loan_start To loan_end
            filter2 = "[name]='" & dtg_Cash.Columns(col).HeaderText.Replace("'", "''") & "'"
            ' Loan cells show the summed installment amounts for each loan name.
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(Val(dt.Compute("sum(ins)", filter2).ToString), 0)
        Next

    End Sub
    ''' <summary>
    ''' Appends a TOTAL row holding the sum of each column from index 1 onward over every row above
    ''' it. Spacer rows and the new row hold no values of their own. Columns up to index 11 are
    ''' rounded to two decimals and later columns to whole numbers.
    ''' </summary>
    Sub total()
        dtg_Cash.Rows.Add()
        Dim tot As Double

        For col = 1 To dtg_Cash.Columns.Count - 1
            tot = 0
            For row = 0 To dtg_Cash.Rows.Count - 1
                tot = tot + Val(dtg_Cash.Rows(row).Cells(col).Value)
            Next
            If col <= 11 Then
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(Val(tot), 2)
            Else
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(Val(tot), 0)
            End If

        Next
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(0).Value = "TOTAL"
        ' Normal and selection colours are set alike, so the TOTAL row keeps its look when it is
        ' selected.
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.BackColor = Color.Black
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.SelectionBackColor = Color.Black
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.ForeColor = Color.White
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.SelectionForeColor = Color.White

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the whole grid to the clipboard and then calls Report_IN_EXCEL, which pastes it from
    ''' there. The user's row selection is put back after the copy.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try

            Dim colindex As Integer
            Dim rowindex As Integer
            ' The loop exits after one pass, so only the first selected cell's row is kept. With
            ' nothing selected, rowindex stays 0.
            For i As Integer = 0 To dtg_Cash.SelectedCells.Count - 1
                rowindex = CType(dtg_Cash.SelectedCells(i).RowIndex.ToString(), Integer)
                colindex = CType(dtg_Cash.SelectedCells(i).ColumnIndex.ToString(), Integer)
                Exit For
            Next
            dtg_Cash.SelectAll()
            Clipboard.SetDataObject(dtg_Cash.GetClipboardContent())
            dtg_Cash.ClearSelection()
            ' The current cell is set to column 1 of the kept row, and that row is selected again.
            dtg_Cash.CurrentCell = dtg_Cash(1, rowindex)
            dtg_Cash.Rows(rowindex).Selected = True

            Call Report_IN_EXCEL()
        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the Excel template through late-bound automation and writes the report heading into
    ''' A1. It pastes the grid from the clipboard at A4, saves the result to a time-stamped file in
    ''' the Temp folder, and leaves Excel open for the user. SaveAs writes the workbook under the
    ''' new name, so the template file is not overwritten.
    ''' </summary>
    Sub Report_IN_EXCEL()

        Dim oExcel As Object = Nothing
        Try
            Dim templatePath As String = SYS_START_PATH & "\xls\clip_board.xls"

            Dim oBook As Microsoft.Office.Interop.Excel.Workbook

            'Start Excel and get Application object.
            oExcel = CreateObject("Excel.Application")
            If oExcel Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            With oExcel

                ds = New DataSet
                ds.Clear()

                oBook = oExcel.Workbooks.Open(templatePath)
                oBook.Activate()
                .Worksheets(1).Select()

                .Cells(1, 1).Value = Label1.Text

                Dim dataObj As IDataObject
                dataObj = Clipboard.GetDataObject()
                ' The paste happens only when the clipboard holds text, as it does after Button3's
                ' copy.
                If dataObj.GetDataPresent(DataFormats.Text) Then
                    .Range("A4").PasteSpecial(Microsoft.Office.Interop.Excel.XlPasteType.xlPasteAll)
                End If
                Dim path As String = System.Environment.GetEnvironmentVariable("Temp")

                ' The file name carries the export date and time to the second, using the 24-hour
                ' HH format.
                Dim outputPath As String = path & "\Salary_Register_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"

                .ActiveCell.Worksheet.SaveAs(outputPath)

                ' Excel becomes visible only after the file is saved, showing the saved copy.
                oExcel.Visible = True
                oBook.Activate()

                'Release object references.

                oExcel = Nothing

            End With
        Catch ex As Exception
            ' On any failure, quit_excel receives the Excel object so it can be closed before the
            ' message is shown.
            quit_excel(oExcel)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
End Class
