' Builds a combined pay slip for the selected employees, showing for each one the chosen month's
' amounts, the totals over all generated months and a twelve-month estimate. When the form is
' shown, fill_grid queries MySQL for allowance and deduction lines, loan instalments and employee
' details. It lays each employee out as a block of labeled rows in dtg_Cash, using add_row to
' append each row and stamp it with the employee id and a style flag. The print and email buttons
' copy every grid row that carries an employee id into tb_for_report, together with the firm logo
' and company header, and then open the report or email dialog. The shared fields cmd, ds and adp
' are reassigned by each query, so results from an earlier query are not kept.
Imports System.Data
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Printing

Public Class grid_pay_slip_comb

    ''' <summary>
    ''' Escape closes the pay slip window; at form level this only sees keys pressed inside child
    ''' controls when the form's KeyPreview is on.
    ''' </summary>
    Private Sub grid_pay_slip_comb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The theme is applied after InitializeComponent so that the controls it styles already exist.
    ''' </summary>
    Sub New()

        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub
    ''' <summary>
    ''' Shared by fill_grid and both button handlers; each assigns a fresh command and dataset
    ''' before use, and reader is closed right after the logo is read.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader

    Private Sub grid_pay_slip_comb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Without a database connection the form closes before it is sized or its header is built.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If

        ' Covers the full width of the primary screen and all but its bottom 50 pixels, starting
        ' at the top-left corner.
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
        Me.Location = New Point(0, 0)

        ' Four header lines: employer, address, a contact line and the month and year. Each
        ' contact part appears only when it is non-empty, so with only a phone set the third line
        ' is just Phone: followed by the number and a space.
        Me.Label1.Text = MDIParent1.txt_employer.Text & vbNewLine & _
                         CMP_ADDRESS & " " & CMP_CITY & " " & CMP_State & vbNewLine & _
                         IIf(CMP_Phone = "", "", "Phone:" & CMP_Phone & " ") & _
                         IIf(CMP_Email = "", "", "Email:" & CMP_Email & " ") & _
                         IIf(CMP_Website = "", "", "Website:" & CMP_Website) & vbNewLine & _
                         "Pay Slip For The Month of " & Employee_Report.cmb_month.Text & ", " & MDIParent1.txt_year.Text

    End Sub

    Private Sub grid_pay_slip_comb_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The grid is filled once the form is visible, and dis_header runs only after the rows
        ' exist.
        fill_grid()
        dis_header(dtg_Cash)
    End Sub

    ''' <summary>
    ''' Rebuilds dtg_Cash from scratch: details, column headings, allowances, gross salary,
    ''' deductions and loans, total deduction, net pay, then a blank row per employee. Any exception
    ''' ends the build with no message, and the rows added so far stay in the grid.
    ''' </summary>
    Sub fill_grid()
        Try
            ds = New DataSet
            ds.Clear()
            dtg_Cash.Rows.Clear()

            Dim ds_all As DataSet

            ds_all = New DataSet
            ds_all.Clear()
            ' One row per employee and allowance. amt sums only the selected month, amt_comb sums
            ' all months, and amt_est is the monthly average times twelve; for example, 1000 in
            ' each of three months gives 3000 / 3 * 12 = 12000. Rows are ordered by type and then
            ' name, which sets the order of the lines on each slip.
            cmd = New MySqlCommand("SELECT s.emp_id, am.name as allow, round(sum(if(s.mon=@mon,a.amt,0))) as amt, round(sum(a.amt)) as amt_comb, round(round(sum(a.amt)/count(s.id),10)*12) as amt_est , am.type FROM sal_gen s left join sal_gen_dtg a on a.emp_id=s.emp_id and a.mon=s.mon left join allowance_master am on am.id=a.a_id  where s.emp_id in (" & Employee_Id_Report_new & ") group by s.emp_id, a.a_id order by am.type, am.name", conn)
            ' The parameter is the month combo's SelectedIndex, so it is compared with s.mon by
            ' that index.
            cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds_all, "all")
            Dim dtbl_allow As New DataTable
            dtbl_allow = ds_all.Tables("all")

            ds_all = New DataSet
            ds_all.Clear()
            ' Same shape as the allowance query, but it uses the instalment a.ins. Rows without a
            ' loan name are dropped, and there is no type column because every loan is counted as
            ' a deduction below.
            cmd = New MySqlCommand("SELECT s.emp_id, am.name as allow, round(sum(if(s.mon=@mon,a.ins,0))) as amt, round(sum(a.ins)) as amt_comb, round(round(sum(a.ins)/count(s.id),10)*12) as amt_est FROM sal_gen s left join sal_gen_loan a on a.emp_id=s.emp_id and a.mon=s.mon left join loan_master am on am.id=a.lid where s.emp_id in (" & Employee_Id_Report_new & ") and am.name is not null  group by s.emp_id, a.lid order by am.name", conn)
            cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds_all, "all")
            Dim dtbl_loan As New DataTable
            dtbl_loan = ds_all.Tables("all")


            ' inc_tot_d is the index of the last row added; it starts at -1 so the first add_row
            ' returns 0. inc_tot_c never moves, so the d >= c test in add_row passes on every call
            ' and each call adds exactly one row.
            Dim inc_tot_d As Integer = -1
            Dim inc_tot_c As Integer = -1

            Dim r As Integer

            ' Only employees with salary generated for the selected month get a slip, ordered by
            ' department and then name. A joining date of 01/01/1900 is shown as empty.
            cmd = New MySqlCommand("SELECT e.emp_id, e.emp_code, e.emp_name, e.f_name, e.address, e.city, e.state, e.epf as epf_no, e.esi as esi_no, d.designation, e.pan, if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation  where s.emp_id in (" & Employee_Id_Report_new & ") and s.mon=@mon order by s.department,e.emp_name", conn)
            cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds, "emp")
            r = 0

            For i As Integer = 0 To ds.Tables("emp").Rows.Count - 1

                ' add_row returns the new row's index, so cells 0 to 3 are written on that row;
                ' cells 4 and 5 already hold the employee id and section flag.
                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "Employee Name"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = ds.Tables("emp").Rows(i)("emp_name")
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "EPF No."
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = ds.Tables("emp").Rows(i)("epf_no")

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "Father Name"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = ds.Tables("emp").Rows(i)("f_name")
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "ESI No."
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = ds.Tables("emp").Rows(i)("esi_no")

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "Address"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = ds.Tables("emp").Rows(i)("address")
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "Designation"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = ds.Tables("emp").Rows(i)("designation")

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "City"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = ds.Tables("emp").Rows(i)("city")
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "Pan No."
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = ds.Tables("emp").Rows(i)("pan")

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "Date of Joining"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = ds.Tables("emp").Rows(i)("doj")

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                ' Separator rows also carry the employee id, so they are copied into the report
                ' along with the data rows.
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "-------------------------------------------------------------------"

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = ""
                ' Column headings for the three amount columns that every later line of the block
                ' fills.
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "Current Salary"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "Cumulative Salary"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "Estimated Salary"

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "-------------------------------------------------------------------"

                Dim foundrows() As DataRow
                ' Filters the allowance rows on this employee's id, compared as text, and type
                ' 'Allowance'. Rows with a null type from the left joins match neither this filter
                ' nor the deduction filter, so they never show.
                foundrows = dtbl_allow.Select("[emp_id]='" & ds.Tables("emp").Rows(i)("emp_id") & "' and [type]='Allowance'")

                Dim det As New DataTable
                ' CopyToDataTable throws when given no rows, so it runs only when there are
                ' matches. Otherwise det stays an empty table and the loop below adds nothing.
                If foundrows.Count.ToString <> 0 Then
                    det = foundrows.CopyToDataTable
                End If

                ' Totals are reset for each employee, so the figures of one block never carry into
                ' the next.
                Dim tot_allow, tot_allow_comb, tot_allow_est As Double
                tot_allow = 0
                tot_allow_comb = 0
                tot_allow_est = 0

                For ii As Integer = 0 To det.Rows.Count - 1

                    inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                    dtg_Cash.Rows(inc_tot_d).Cells(0).Value = det.Rows(ii)("allow")
                    dtg_Cash.Rows(inc_tot_d).Cells(1).Value = det.Rows(ii)("amt")
                    dtg_Cash.Rows(inc_tot_d).Cells(2).Value = det.Rows(ii)("amt_comb")
                    dtg_Cash.Rows(inc_tot_d).Cells(3).Value = det.Rows(ii)("amt_est")

                    ' Val converts each cell value to Double for the running totals; the row
                    ' itself shows the value from the query.
                    tot_allow = tot_allow + Val(det.Rows(ii)("amt"))
                    tot_allow_comb = tot_allow_comb + Val(det.Rows(ii)("amt_comb"))
                    tot_allow_est = tot_allow_est + Val(det.Rows(ii)("amt_est"))
                Next

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "-------------------------------------------------------------------"

                ' The "B" flag goes into column 5 and marks the total rows (Gross Salary, Total
                ' Deduction, Net Pay); it travels to the report as the sec column.
                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"), "B")
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "Gross Salary"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = tot_allow
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = tot_allow_comb
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = tot_allow_est

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "-------------------------------------------------------------------"

                Dim foundrows1() As DataRow
                ' Deduction-type rows and then loan instalments are both added into the same
                ' tot_ded totals.
                foundrows1 = dtbl_allow.Select("[emp_id]='" & ds.Tables("emp").Rows(i)("emp_id") & "' and [type]='Deduction'")

                Dim det1 As New DataTable
                If foundrows1.Count.ToString <> 0 Then : det1 = foundrows1.CopyToDataTable
                End If

                Dim tot_ded, tot_ded_comb, tot_ded_est As Double
                tot_ded = 0
                tot_ded_comb = 0
                tot_ded_est = 0

                For iii As Integer = 0 To det1.Rows.Count - 1

                    inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                    dtg_Cash.Rows(inc_tot_d).Cells(0).Value = det1.Rows(iii)("allow")
                    dtg_Cash.Rows(inc_tot_d).Cells(1).Value = det1.Rows(iii)("amt")
                    dtg_Cash.Rows(inc_tot_d).Cells(2).Value = det1.Rows(iii)("amt_comb")
                    dtg_Cash.Rows(inc_tot_d).Cells(3).Value = det1.Rows(iii)("amt_est")


                    tot_ded = tot_ded + Val(det1.Rows(iii)("amt"))
                    tot_ded_comb = tot_ded_comb + Val(det1.Rows(iii)("amt_comb"))
                    tot_ded_est = tot_ded_est + Val(det1.Rows(iii)("amt_est"))
                Next

                Dim foundrows2() As DataRow
                ' Loan rows need only the employee filter, since every loan row is a deduction.
                foundrows2 = dtbl_loan.Select("[emp_id]='" & ds.Tables("emp").Rows(i)("emp_id") & "'")

                Dim det2 As New DataTable

                ' Same guard as for allowances: with no loans, no loan rows are added and the
                ' deduction totals are unchanged.
                If foundrows2.Count <> 0 Then

                    det2 = foundrows2.CopyToDataTable

                    For iii As Integer = 0 To det2.Rows.Count - 1

                        inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                        dtg_Cash.Rows(inc_tot_d).Cells(0).Value = det2.Rows(iii)("allow")
                        dtg_Cash.Rows(inc_tot_d).Cells(1).Value = det2.Rows(iii)("amt")
                        dtg_Cash.Rows(inc_tot_d).Cells(2).Value = det2.Rows(iii)("amt_comb")
                        dtg_Cash.Rows(inc_tot_d).Cells(3).Value = det2.Rows(iii)("amt_est")


                        tot_ded = tot_ded + Val(det2.Rows(iii)("amt"))
                        tot_ded_comb = tot_ded_comb + Val(det2.Rows(iii)("amt_comb"))
                        tot_ded_est = tot_ded_est + Val(det2.Rows(iii)("amt_est"))
                    Next

                End If

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "-------------------------------------------------------------------"

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"), "B")
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "Total Deduction"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = tot_ded
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = tot_ded_comb
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = tot_ded_est

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "-------------------------------------------------------------------"

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"), "B")
                ' Each column nets its own totals; for example, allowances of 15000 against
                ' deductions of 1800 plus a 2000 loan instalment give 11200.
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "Net Pay"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = tot_allow - tot_ded
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = tot_allow_comb - tot_ded_comb
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = tot_allow_est - tot_ded_est

                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", ds.Tables("emp").Rows(i)("emp_id"))
                dtg_Cash.Rows(inc_tot_d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(inc_tot_d).Cells(3).Value = "-------------------------------------------------------------------"

                ' The empty employee id marks the blank row between blocks. The print and email
                ' handlers skip such rows, so it only separates employees on screen.
                inc_tot_d = add_row(dtg_Cash, inc_tot_d, inc_tot_c, "D", "")

            Next

            total()

            ' Columns are sized to their content after every row is in place.
            dtg_Cash.AutoResizeColumns()
            Me.dtg_Cash.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends a row only when the counter for the given status ("C" or "D") is at least the other
    ''' counter; in both cases that counter is returned plus one. Any other status adds nothing and
    ''' returns 0. The returned value matches the new row's index only while the grid grows in step
    ''' with the counter, which fill_grid keeps by clearing the grid first.
    ''' </summary>
    Function add_row(ByVal dtg As DataGridView, ByVal d As Integer, ByVal c As Integer, ByVal status As String, ByVal emp_id As String, Optional ByVal sec As String = "") As Integer
        If status = "C" Then
            If c >= d Then
                dtg.Rows.Add()
                dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(4).Value = emp_id
                dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(5).Value = sec
                Return c + 1
            Else
                Return c + 1
            End If
        ElseIf status = "D" Then
            If d >= c Then
                dtg.Rows.Add()
                dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(4).Value = emp_id
                dtg_Cash.Rows(dtg.Rows.Count - 1).Cells(5).Value = sec
                Return d + 1
            Else
                Return d + 1
            End If

        End If
        Return 0
    End Function

    Sub total()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills tb_for_report with the grid's slip rows plus company data, then opens
    ''' selection_report.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ds = New dataset
        ds.Clear()
        ' Selected for its columns rather than its data: it gives the table the column set col1 to
        ' col4, emp_id, sec, logo, comp_name, comp_address, mon and year. Its rows are cleared
        ' right after.
        cmd = New mysqlcommand("select '' as col1, '' as col2, '' as col3, '' as col4, '' as emp_id, '' as sec, logo , '' as comp_name, '' as comp_address, '' as mon, '' as year from firm_detail", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")

        tb_for_report = New DataTable
        tb_for_report.Clear()
        tb_for_report = ds.Tables("emp")
        tb_for_report.Rows.Clear()


        cmd = New mysqlcommand("select  logo  from firm_detail", conn)
        ' Only the first firm_detail logo is used. With no row or no logo, photo_aray stays Nothing.
        reader = cmd.ExecuteReader()
        Dim photo_aray() As Byte = Nothing
        If reader.Read AndAlso Not IsDBNull(reader("logo")) Then
            photo_aray = DirectCast(reader("logo"), Byte())
        End If
        reader.Close()

        For i As Integer = 0 To dtg_Cash.Rows.Count - 1

            ' Rows with an empty employee id, the blank separators between blocks, are left out.
            If dtg_Cash.Rows(i).Cells(4).Value = "" Then
                Continue For
            End If

            ' Every report row carries the same logo bytes, company name, address and contact
            ' text, month name, and the year from get_year_using_month for the selected month
            ' index.
            tb_for_report.Rows.Add("" & dtg_Cash.Rows(i).Cells(0).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(1).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(2).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(3).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(4).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(5).Value, _
                                   photo_aray, _
                                   "" & MDIParent1.txt_employer.Text, _
                                   "" & Trim(CMP_ADDRESS & " " & CMP_CITY & CMP_State & vbNewLine & _
                                         IIf(CMP_Phone = "", "", "Phone:" & CMP_Phone & " ") & _
                                         IIf(CMP_Email = "", "", "Email:" & CMP_Email & " ") & _
                                         IIf(CMP_Website = "", "", "Website:" & CMP_Website)), _
                                   "" & Employee_Report.cmb_month.Text, _
                                   "" & get_year_using_month(Employee_Report.cmb_month.SelectedIndex))

        Next
        ' ShowDialog cannot be called on a form that is already visible, so a visible instance is
        ' disposed of first.
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the clip_board.xls template from the application start path, writes the employer to A1
    ''' and the header label to A2, and pastes the clipboard text as values from A3. It then saves
    ''' the sheet under the Temp folder and shows Excel; any error appears in a message box.
    ''' </summary>
    Sub Report_IN_EXCEL()

        Try

            'Initialize excel file location and open it and get copy of excel

            Dim excelPath As String = SYS_START_PATH & "\xls\clip_board.xls"
            Dim strFile As String
            Dim excel1 As Object = CreateObject("Excel.Application")
            Dim wb1 As excel.Workbook

            If excel1 Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", vbCritical)
                Exit Sub
            End If

            Dim xlApp As Object = excel1

            'Open Datatable in dataset
            ds = New DataSet
            ds.Clear()

            ' Open the workbook with its .Open method.
            wb1 = excel1.Workbooks.Open(excelPath)
            wb1.Activate()

            'Selected Specify WorkSheet i.e. first worksheet in workbook
            xlApp.Worksheets(1).Select()

            ' Assign values to cells A1 and A2 of sheet 1.
            xlApp.Cells(1, 1).Value = MDIParent1.txt_employer.Text
            xlApp.Cells(2, 1).Value = Me.Label1.Text

            'Paste the clipboard contents into the worksheet
            Dim objData As IDataObject
            objData = Clipboard.GetDataObject()
            ' The paste happens only when the clipboard holds text; otherwise the saved sheet has
            ' just the two header cells.
            If objData.GetDataPresent(DataFormats.Text) Then
                xlApp.Range("A3").PasteSpecial(excel.XlPasteType.xlPasteValues)
            End If

            Dim windowsTemp As String = Environment.GetEnvironmentVariable("Temp")
            ' The day-month-year_hour-minute-second stamp gives each export made in a different
            ' second its own file name.
            strFile = windowsTemp & "\Salary_Register_" & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".xls" ' make sure temp directory exists on machine.

            xlApp.ActiveCell.Worksheet.SaveAs(strFile)
            excel1.Visible = True

            wb1.Activate()

            'Releasing All The Variable Of The Variable Excel Object
            xlApp = Nothing

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical)

        End Try

    End Sub

    ''' <summary>
    ''' Builds tb_for_report exactly as the print button does, then opens the email dialog instead
    ''' of the report.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ds = New dataset
        ds.Clear()
        cmd = New mysqlcommand("select '' as col1, '' as col2, '' as col3, '' as col4, '' as emp_id, '' as sec, logo , '' as comp_name, '' as comp_address, '' as mon, '' as year from firm_detail", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")

        tb_for_report = New datatable
        tb_for_report.Clear()
        tb_for_report = ds.Tables("emp")
        tb_for_report.Rows.Clear()


        cmd = New mysqlcommand("select  logo  from firm_detail", conn)
        reader = cmd.ExecuteReader()
        Dim photo_aray() As Byte = Nothing
        If reader.Read AndAlso Not IsDBNull(reader("logo")) Then
            photo_aray = DirectCast(reader("logo"), Byte())
        End If
        reader.Close()

        For i As Integer = 0 To dtg_Cash.Rows.Count - 1

            ' Blank separator rows have no employee id and are skipped, as in the print handler.
            If dtg_Cash.Rows(i).Cells(4).Value = "" Then
                Continue For
            End If

            tb_for_report.Rows.Add("" & dtg_Cash.Rows(i).Cells(0).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(1).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(2).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(3).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(4).Value, _
                                   "" & dtg_Cash.Rows(i).Cells(5).Value, _
                                   photo_aray, _
                                   "" & MDIParent1.txt_employer.Text, _
                                   "" & Trim(CMP_ADDRESS & " " & CMP_CITY & CMP_State & vbNewLine & _
                                         IIf(CMP_Phone = "", "", "Phone:" & CMP_Phone & " ") & _
                                         IIf(CMP_Email = "", "", "Email:" & CMP_Email & " ") & _
                                         IIf(CMP_Website = "", "", "Website:" & CMP_Website)), _
                                   "" & Employee_Report.cmb_month.Text, _
                                   "" & get_year_using_month(Employee_Report.cmb_month.SelectedIndex))

        Next

        ' Using disposes of the email dialog once it closes, so each click opens a new instance.
        Using email As New email_send
            email.ShowDialog()
        End Using
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
