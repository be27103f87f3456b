' Builds a per-employee income computation statement in a four-column grid from salary-generation
' tables, then hands it to a report dialog or an Excel workbook. On Load the form checks the
' database connection and fills the screen, and on Shown it calls fill_grid. fill_grid runs three
' queries whose employee filter comes from emp_id_params and the shared Employee_Id_Report_new
' list, then appends rows through add_row. add_row tags each row with the employee id in column 4
' and a section marker in column 5. Button3 copies only the tagged rows into tb_for_report for
' selection_report. The form-level cmd, ds and adp are reassigned by each method rather than kept
' between calls.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Public Class grid_computation
    ''' <summary>
    ''' Shared query objects: fill_grid, Button3 and Report_IN_EXCEL each replace ds and cmd before
    ''' use, so no method can rely on what another left here.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Used only in Button3 to read the firm logo, and closed there before the grid rows are
    ''' copied.
    ''' </summary>
    Dim reader As MySqlDataReader

    Private Sub grid_computation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then

            Me.Close()

        End If

    End Sub
    Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent so that every control already exists when the theme is
        ' applied to it.
        set_theme_in_forms(Me)
    End Sub

    Private Sub grid_computation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Exit Sub is needed after Close, otherwise the sizing and header code below would still
        ' run without a connection.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        ' Fills the primary screen's width and leaves 50 pixels of its height uncovered.
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
        Me.Location = New Point(0, 0)
        ' Header text: employer name, address line, then phone, email and website only when each
        ' is non-empty, and last the month chosen in Employee_Report with the year box.
        Label1.Text = MDIParent1.txt_employer.Text & vbCrLf & Module1.CMP_ADDRESS & " " & Module1.CMP_CITY & " " & Module1.CMP_State & vbCrLf & IIf(Module1.CMP_Phone = "", "", "Phone:" & Module1.CMP_Phone & " ") & IIf(Module1.CMP_Email = "", "", "Email:" & Module1.CMP_Email & " ") & IIf(Module1.CMP_Website = "", "", "Website:" & Module1.CMP_Website) & vbCrLf & "Pay Slip For The Month of " & Employee_Report.cmb_month.Text & ", " & MDIParent1.txt_year.Text


    End Sub

    Private Sub grid_computation_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The grid is built only once the form is displayed, and dis_header is applied to it after
        ' the rows exist.
        fill_grid()
        dis_header(dtg_Cash)

    End Sub
    ''' <summary>
    ''' Loads allowance and deduction totals (dt), loan instalments (dt_loan) and employee details
    ''' with summed basic, gross and net pay (ds "emp"). It then writes one block of rows per
    ''' employee: identity lines, income, allowances, gross total, deductions and loans, and net
    ''' pay. A blank untagged row ends each block.
    ''' </summary>
    Sub fill_grid()
        ds = New DataSet
        ds.Clear()
        dtg_Cash.Rows.Clear()
        Dim d As New DataSet
        d.Clear()
        cmd = New MySqlCommand("", conn)
        ' Amounts are summed per employee and allowance over every month that has a sal_gen row.
        ' Because the WHERE tests a.amt and am.name, rows with no matching amount or allowance,
        ' zero amounts and Basic all drop out. Each query builds a fresh command because
        ' emp_id_params always restarts its parameter names at @emp_id0.
        cmd.CommandText = "SELECT s.emp_id, am.name as allow, sum(a.amt) as amt, am.type FROM sal_gen s left join sal_gen_dtg a on a.emp_id=s.emp_id and a.mon=s.mon  left join allowance_master am on am.id=a.a_id where s.emp_id in (" & emp_id_params(cmd) & ") and a.amt<>0 and am.name<>'Basic' group by s.emp_id, a.a_id order by am.type, am.name"
        adp.SelectCommand = cmd
        adp.Fill(d, "all")
        Dim dt As New DataTable
        dt = d.Tables("all")

        d = New DataSet
        d.Clear()
        cmd = New MySqlCommand("", conn)
        ' amt is the instalment for the selected month only, and amt_comb is the total over all
        ' months. amt_est is the average per matched row times 12: three months of 500 give 1500/3
        ' = 500, so 6000. Only amt is shown in the grid.
        cmd.CommandText = "SELECT s.emp_id, am.name as allow, round(sum(if(s.mon=@mon,a.ins,0))) as amt, round(sum(a.ins)) as amt_comb, round(round(sum(a.ins)/count(s.id),10)*12) as amt_est FROM sal_gen s left join sal_gen_loan a on a.emp_id=s.emp_id and a.mon=s.mon left join loan_master am on am.id=a.lid where s.emp_id in (" & emp_id_params(cmd) & ") and am.name is not null  group by s.emp_id, a.lid order by am.name"
        ' The value compared with s.mon is the zero-based position in cmb_month, not the month
        ' text.
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(d, "all")
        Dim dt_loan As New DataTable
        dt_loan = d.Tables("all")
        ' c stays -1 throughout, so every "D" call to add_row appends a row. d_i then tracks the
        ' index of the row just added, because the grid was emptied above: the first call returns
        ' 0.
        Dim c As Integer = -1
        Dim d_i As Integer = -1
        cmd = New MySqlCommand("", conn)
        ' Dates stored as 01/01/1900 are shown blank. The pay columns are summed over all of the
        ' employee's sal_gen rows, and the result is ordered by name.
        cmd.CommandText = "SELECT e.emp_id, e.emp_code, e.emp_name, e.f_name, e.address, e.city, e.state, e.epf as epf_no, e.esi as esi_no, d.designation, e.pan, if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj, if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob, sum(cal_basic) as cal_basic , sum(gross_sal) as gross_sal, sum(net_pay) as net_pay FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation where s.emp_id in (" & emp_id_params(cmd) & ") group by s.emp_id order by e.emp_name"
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")

        Dim x As Integer

        For x = 0 To ds.Tables("emp").Rows.Count - 1

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Employee Name"
            dtg_Cash.Rows(d_i).Cells(1).Value = ds.Tables("emp").Rows(x).Item("emp_name")

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Father Name"
            dtg_Cash.Rows(d_i).Cells(1).Value = ds.Tables("emp").Rows(x).Item("f_name")

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Address"
            dtg_Cash.Rows(d_i).Cells(1).Value = ds.Tables("emp").Rows(x).Item("address")

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Pan No."
            dtg_Cash.Rows(d_i).Cells(1).Value = ds.Tables("emp").Rows(x).Item("pan")

            ' Session and the year share the Pan No. row in columns 2 and 3.
            dtg_Cash.Rows(d_i).Cells(2).Value = "Session"
            dtg_Cash.Rows(d_i).Cells(3).Value = MDIParent1.txt_year.Text

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Date of Joining"
            dtg_Cash.Rows(d_i).Cells(1).Value = ds.Tables("emp").Rows(x).Item("doj")
            dtg_Cash.Rows(d_i).Cells(2).Value = "Date of Birth"
            dtg_Cash.Rows(d_i).Cells(3).Value = ds.Tables("emp").Rows(x).Item("dob")

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(3).Value = "-------------------------------------------------------------------"
            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Computation Of Income"
            dtg_Cash.Rows(d_i).Cells(1).Value = ""
            dtg_Cash.Rows(d_i).Cells(2).Value = ""
            dtg_Cash.Rows(d_i).Cells(3).Value = ""

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Income From Salary as per Form 16"
            dtg_Cash.Rows(d_i).Cells(1).Value = ""
            dtg_Cash.Rows(d_i).Cells(2).Value = ""
            dtg_Cash.Rows(d_i).Cells(3).Value = ds.Tables("emp").Rows(x).Item("gross_sal")

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "Basic Salary"
            dtg_Cash.Rows(d_i).Cells(1).Value = ""
            dtg_Cash.Rows(d_i).Cells(2).Value = ds.Tables("emp").Rows(x).Item("cal_basic")
            dtg_Cash.Rows(d_i).Cells(3).Value = ""
            ' The filter string is built by concatenating emp_id, so it relies on the id being
            ' numeric for the DataTable expression to parse.
            Dim dr() As DataRow = dt.Select("[emp_id]=" & ds.Tables("emp").Rows(x).Item("emp_id") & " and [type]='Allowance'")
            Dim dt_new As New DataTable
            Dim sum_allow As Double = 0
            ' CopyToDataTable throws on an empty array, so the allowance section, header included,
            ' is written only when matches exist.
            If dr.Count <> 0 Then
                dt_new = dr.CopyToDataTable
                d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                dtg_Cash.Rows(d_i).Cells(0).Value = "Add: Allowances"
                dtg_Cash.Rows(d_i).Cells(1).Value = ""
                ' The header row holds the Compute total in column 2 while the items below list
                ' their amounts in column 1.
                dtg_Cash.Rows(d_i).Cells(2).Value = dt_new.Compute("sum(amt)", "").ToString
                dtg_Cash.Rows(d_i).Cells(3).Value = ""
                Dim y As Integer
                For y = 0 To dt_new.Rows.Count - 1
                    d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                    dtg_Cash.Rows(d_i).Cells(0).Value = y + 1 & ". " & dt_new.Rows(y).Item("allow")
                    dtg_Cash.Rows(d_i).Cells(1).Value = dt_new.Rows(y).Item("amt")
                    sum_allow = sum_allow + Val(dt_new.Rows(y).Item("amt"))
                Next
            End If
            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(3).Value = "-------------------------------------------------------------------"

            ' "B" goes into column 5 as the section marker and travels to the report as sec; only
            ' the three total rows get it.
            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"), "B")
            dtg_Cash.Rows(d_i).Cells(0).Value = "Gross Total Income"
            dtg_Cash.Rows(d_i).Cells(1).Value = ds.Tables("emp").Rows(x).Item("gross_sal")
            dtg_Cash.Rows(d_i).Cells(2).Value = ""
            dtg_Cash.Rows(d_i).Cells(3).Value = ""

            d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
            dtg_Cash.Rows(d_i).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d_i).Cells(3).Value = "-------------------------------------------------------------------"

            ' Any exception in the deduction, loan or net pay part silently ends that employee's
            ' block; rows already added stay and the loop moves on.
            Try
                Dim deduction_rows() As DataRow = dt.Select("[emp_id]=" & ds.Tables("emp").Rows(x).Item("emp_id") & " and [type]='Deduction'")
                Dim dt_deduction As New DataTable

                If deduction_rows.Count <> 0 Then
                    dt_deduction = deduction_rows.CopyToDataTable
                End If
                Dim sum_ded As Double = 0
                ' b remembers the header row so the deduction total can be written back into it
                ' once all items are listed.
                Dim b As Integer = -1
                d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                dtg_Cash.Rows(d_i).Cells(0).Value = "Less Deduction u/s 80C"
                dtg_Cash.Rows(d_i).Cells(1).Value = ""
                dtg_Cash.Rows(d_i).Cells(2).Value = ""
                dtg_Cash.Rows(d_i).Cells(3).Value = ""
                b = d_i
                Dim z As Integer
                ' count keeps numbering across both deductions and loans, so loan items continue
                ' the list, for example 3. and 4. after two deductions.
                Dim count As Integer = 1
                If deduction_rows.Count <> 0 Then

                    For z = 0 To dt_deduction.Rows.Count - 1
                        d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                        dtg_Cash.Rows(d_i).Cells(0).Value = count & ". " & dt_deduction.Rows(z).Item("allow").ToString
                        dtg_Cash.Rows(d_i).Cells(1).Value = dt_deduction.Rows(z).Item("amt").ToString

                        dtg_Cash.Rows(d_i).Cells(2).Value = ""
                        dtg_Cash.Rows(d_i).Cells(3).Value = ""
                        sum_ded = sum_ded + Val(dt_deduction.Rows(z).Item("amt"))
                        count = count + 1
                    Next
                End If

                ' Loan rows for this employee; each shows the selected-month instalment and adds
                ' it to sum_ded.
                Dim dr_new() As DataRow = dt_loan.Select("[emp_id]=" & ds.Tables("emp").Rows(x).Item("emp_id"))
                Dim dt_loan_new As New DataTable
                If dr_new.Count <> 0 Then
                    dt_loan_new = dr_new.CopyToDataTable

                    Dim y As Integer
                    For y = 0 To dt_loan_new.Rows.Count - 1
                        d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                        dtg_Cash.Rows(d_i).Cells(0).Value = count & ". " & dt_loan_new.Rows(y).Item("allow").ToString
                        dtg_Cash.Rows(d_i).Cells(1).Value = dt_loan_new.Rows(y).Item("amt").ToString
                        sum_ded = sum_ded + Val(dt_loan_new.Rows(y).Item("amt"))
                        count = count + 1
                    Next
                End If

                ' Back-fills the header with deductions plus loans, for example 200 + 500 = 700.
                dtg_Cash.Rows(b).Cells(2).Value = sum_ded
                d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                dtg_Cash.Rows(d_i).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(3).Value = "-------------------------------------------------------------------"

                d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"), "B")
                dtg_Cash.Rows(d_i).Cells(0).Value = "Total Deduction"
                dtg_Cash.Rows(d_i).Cells(1).Value = sum_ded

                d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                dtg_Cash.Rows(d_i).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(3).Value = "-------------------------------------------------------------------"

                d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"), "B")
                dtg_Cash.Rows(d_i).Cells(0).Value = "Net Pay"
                dtg_Cash.Rows(d_i).Cells(1).Value = ds.Tables("emp").Rows(x).Item("net_pay")

                d_i = add_row(dtg_Cash, d_i, c, "D", ds.Tables("emp").Rows(x).Item("emp_id"))
                dtg_Cash.Rows(d_i).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d_i).Cells(3).Value = "-------------------------------------------------------------------"
                ' Empty emp_id marks a separator row, which Button3 skips when copying to the
                ' report.
                d_i = add_row(dtg_Cash, d_i, c, "D", "")
            Catch ex As Exception

            End Try
        Next
        total()
        ' Columns are sized once, after every block is in place.
        dtg_Cash.AutoResizeColumns()
        dtg_Cash.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
    Private Function emp_id_params(ByVal command As MySqlCommand) As String
        Dim names As New List(Of String)
        ' Prefixing "" turns a Nothing list into an empty string before Split.
        For Each part As String In ("" & Employee_Id_Report_new).Split(","c)
            Dim id As String = part.Trim().Trim("'"c, """"c).Trim()
            If id = "" Then Continue For
            Dim name As String = "@emp_id" & names.Count
            command.Parameters.AddWithValue(name, id)
            names.Add(name)
        Next
        ' With no ids the clause becomes IN (NULL), which matches no rows.
        If names.Count = 0 Then Return "NULL"
        Return String.Join(",", names)
    End Function
    ''' <summary>
    ''' With "C" the counter c is advanced, and with "D" it is d. A row is appended only when that
    ''' counter is at least the other one, but the advanced counter is returned either way. Any
    ''' other status returns 0 and adds nothing. For example, with d = -1 and c = -1 a row is added
    ''' and 0 is returned. The tags are written through dtg_Cash, so the grid passed in must be
    ''' dtg_Cash.
    ''' </summary>
    Function add_row(ByVal dtg As DataGridView, ByVal d As Integer, ByVal c As Integer, ByVal status As String, ByVal emp_id As String, Optional ByVal sec As String = "") As Integer
        If status = "C" Then
            If c >= d Then
                dtg.Rows.Add()

                dtg_Cash.Rows(dtg.Rows.Count + -1).Cells(4).Value = emp_id
                dtg_Cash.Rows(dtg.Rows.Count + -1).Cells(5).Value = sec

                Return c + 1
            Else
                Return c + 1
            End If
        ElseIf status = "D" Then
            If d >= c Then
                dtg.Rows.Add()
                dtg_Cash.Rows(dtg.Rows.Count + -1).Cells(4).Value = emp_id
                dtg_Cash.Rows(dtg.Rows.Count + -1).Cells(5).Value = sec

                Return d + 1
            Else
                Return d + 1
            End If
        Else
            Return 0
        End If

    End Function
    Sub total()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fetches a row set with the report's column layout plus the logo column, then clears its rows
    ''' so only the schema remains. The columns are col1 to col4, emp_id, sec, logo, company name
    ''' and address, mon and year.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select '' as col1, '' as col2, '' as col3, '' as col4, '' as emp_id, '' as sec, logo , '' as comp_name, '' as comp_address, '' as mon, '' as year from firm_detail", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        tb_for_report = New DataTable
        tb_for_report.Clear()
        tb_for_report = ds.Tables("emp")
        tb_for_report.Rows.Clear()
        cmd = New MySqlCommand("select  logo  from firm_detail", conn)
        reader = cmd.ExecuteReader
        Dim picture As Byte() = Nothing
        ' picture stays Nothing when firm_detail has no row or the logo is NULL.
        If reader.Read Then
            If Not IsDBNull(reader("logo")) Then picture = reader("logo")


        End If
        reader.Close()
        Dim x As Integer
        For x = 0 To dtg_Cash.Rows.Count - 1
            ' In Visual Basic a Nothing cell compares equal to "", so untagged rows and separators
            ' are both skipped.
            If dtg_Cash.Rows(x).Cells(4).Value = "" Then
                Continue For
            End If
            ' The "" & prefixes turn Nothing cells into empty strings. The year is derived from
            ' the selected month's index by get_year_using_month.
            tb_for_report.Rows.Add("" & dtg_Cash.Rows(x).Cells(0).Value, "" & dtg_Cash.Rows(x).Cells(1).Value, "" & dtg_Cash.Rows(x).Cells(2).Value, "" & dtg_Cash.Rows(x).Cells(3).Value, "" & dtg_Cash.Rows(x).Cells(4).Value, "" & dtg_Cash.Rows(x).Cells(5).Value, picture, "" & MDIParent1.txt_employer.Text, "" & Trim(Module1.CMP_ADDRESS & " " & Module1.CMP_CITY & Module1.CMP_State & vbCrLf & IIf(Module1.CMP_Phone = "", "", "Phone:" & Module1.CMP_Phone & " ") & IIf(Module1.CMP_Email = "", "", "Email:" & Module1.CMP_Email & " ") & IIf(Module1.CMP_Website = "", "", "Website:" & Module1.CMP_Website)), "" & Employee_Report.cmb_month.Text, "" & get_year_using_month(Employee_Report.cmb_month.SelectedIndex))

        Next
        tb_for_report = tb_for_report
        ' A form cannot be shown modally while already visible, so a visible instance is disposed
        ' first and the default instance then yields a fresh one.
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the template workbook through late-bound Excel and writes the employer name and header
    ''' text into A1 and A2. It pastes the clipboard at A3 when it holds text, so the data must
    ''' already be copied there. The workbook is saved under a new timestamped name in the Temp
    ''' folder and left open and visible.
    ''' </summary>
    Public Sub Report_IN_EXCEL()

        Try

            Dim dest_xls_template As String = SYS_START_PATH & "\xls\clip_board.xls"

            'create an Excel Object using the Excel Template
            Dim xl_application As Object
            Dim xl_workbook As Excel.Workbook

            Dim xl_object As Object


            ' Any failure starting Excel or opening the template ends in the Catch, which shows
            ' the message.
            xl_object = CreateObject("Excel.Application")
            If xl_object Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If


            xl_application = xl_object
            ds = New DataSet
            ds.Clear()

            xl_workbook = xl_application.Workbooks.Open(dest_xls_template)
            xl_workbook.Activate()

            ' The first sheet is selected so that the unqualified Range("A3") below pastes onto
            ' it.
            xl_application.Worksheets(1).Select()

            xl_application.Cells(1, 1).Value = MDIParent1.txt_employer.Text
            xl_application.Cells(2, 1).Value = Label1.Text

            Dim clipBoardData As IDataObject
            clipBoardData = Clipboard.GetDataObject

            If clipBoardData.GetDataPresent(DataFormats.Text) Then


                xl_application.Range("A3").PasteSpecial(Excel.XlPasteType.xlPasteAll)

            End If
            Dim mytempfolder As String = Environment.GetEnvironmentVariable("Temp")

            Dim CurrentWorkbookFileNm As String
            ' The timestamp down to seconds gives each export a separate file, and SaveAs to this
            ' path leaves the template file on disk as it was.
            CurrentWorkbookFileNm = mytempfolder & "\Salary_Register_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            xl_application.ActiveCell.Worksheet.SaveAs(CurrentWorkbookFileNm)

            'Show the file in Excel and clean up
            xl_object.Visible = True
            xl_workbook.Activate()
            ' Only the reference is dropped; Excel stays open with the saved workbook for the
            ' user.
            xl_application = Nothing


        Catch ex As Exception

            MsgBox(ex.Message(), MsgBoxStyle.Critical)

        End Try

    End Sub

End Class
