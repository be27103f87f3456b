''' <summary>
''' Builds an annual income computation statement for each selected employee in the dtg_Cash grid,
''' projecting summed monthly salary figures to twelve months, and hands it to a printed report or
''' Excel. When the form is shown, fill_grid runs three queries filtered by the comma-separated ids
''' in Employee_Id_Report_new: allowance and deduction sums, loan installment sums, and one header
''' row per employee with month count and summed basic, gross and net pay. It then writes a block of
''' label and value rows per employee through add_row, which tags every row with the employee id in
''' column 4 and an optional "B" marker in column 5. Button3 copies each row with a non-empty id
''' into tb_for_report together with the firm logo and header text and opens selection_report, while
''' Report_IN_EXCEL pastes clipboard text into an Excel template. The class-level cmd, ds and adp
''' are reassigned by each query, so fill_grid and Button3 replace each other's dataset.
''' </summary>
Public Class grid_computation_annual
    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter
    ''' <summary>
    ''' Used only by Button3 to read the logo, and closed there before the connection runs another
    ''' command.
    ''' </summary>
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' Escape closes the form; every other key is ignored here.
    ''' </summary>
    Private Sub grid_computation_annual_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The theme is applied after InitializeComponent so that set_theme_in_forms receives a form
    ''' whose controls already exist.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call set_theme_in_forms(Me)
    End Sub
    Private Sub grid_computation_annual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When connection() returns False the form closes at once, and Exit Sub skips the sizing
        ' and header text below.
        If Not connection() Then
            Me.Close()
            Exit Sub
        End If

        ' Fills the primary screen's width and leaves 50 pixels of its height uncovered, anchored
        ' at the top-left corner.
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
        Me.Location = New Point(0, 0)

        ' Each contact part is added only when it is non-empty, so a blank phone leaves no
        ' "Phone:" label. The month comes from Employee_Report and the year from MDIParent1.
        Label1.Text = MDIParent1.txt_employer.Text & vbCrLf & CMP_ADDRESS & " " & CMP_CITY & " " & CMP_State & vbCrLf & _
             IIf(CMP_Phone = "", "", "Phone:" & CMP_Phone & " ") & _
             IIf(CMP_Email = "", "", "Email:" & CMP_Email & " ") & _
             IIf(CMP_Website = "", "", "Website:" & CMP_Website) & vbCrLf & "Pay Slip For The Month of " & Employee_Report.cmb_month.Text & ", " & MDIParent1.txt_year.Text

    End Sub

    ''' <summary>
    ''' The grid is filled in Shown rather than Load, so the rows are built after the form first
    ''' appears; dis_header is then called on the filled grid.
    ''' </summary>
    Private Sub grid_computation_annual_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        fill_grid()

        dis_header(dtg_Cash)
    End Sub

    Public Sub fill_grid()
        ' The grid and both datasets start empty, so each call rebuilds the whole statement rather
        ' than appending to it.
        ds = New DataSet
        ds.Clear()
        dtg_Cash.Rows.Clear()
        Dim ds1 As New DataSet
        ds1.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("", conn)
        ' Gives one row per employee and allowance id, summing non-zero amounts other than Basic,
        ' with the allowance type used later to split allowances from deductions. Because the
        ' WHERE tests a.amt and am.name, salary months with no matching sal_gen_dtg row drop out.
        cmd.CommandText = "SELECT s.emp_id, am.name as allow, sum(a.amt) as amt, am.type FROM sal_gen s" & _
                                                      " left join sal_gen_dtg a on a.emp_id=s.emp_id and a.mon=s.mon" & _
                                                      " left join allowance_master am on am.id=a.a_id" & _
                                                      " where s.emp_id in (" & emp_id_params(cmd) & ")" & _
                                                      " and a.amt<>0 and am.name<>'Basic' group by s.emp_id, a.a_id" & _
                                                      " order by am.type, am.name"
        ' adp is shared, so every query sets SelectCommand right before Fill.
        adp.SelectCommand = cmd
        adp.Fill(ds1, "all")
        Dim tb_a As New DataTable
        tb_a = ds1.Tables("all")

        ds1 = New DataSet
        ds1.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("", conn)
        ' For each employee and loan, amt is the installment in the month chosen on
        ' Employee_Report (@mon), amt_comb is the total of all installments and amt_est is their
        ' average per joined row times 12. For example, four rows of 500 give amt_comb 2000 and
        ' amt_est 6000. Only amt is read below.
        cmd.CommandText = "SELECT s.emp_id, am.name as allow," & _
                                                      " round(sum(if(s.mon=@mon,a.ins,0))) as amt, round(sum(a.ins)) as amt_comb," & _
                                                      " round(round(sum(a.ins)/count(s.id),10)*12) as amt_est FROM sal_gen s" & _
                                                      " left join sal_gen_loan a on a.emp_id=s.emp_id and a.mon=s.mon" & _
                                                      " left join loan_master am on am.id=a.lid" & _
                                                      " where s.emp_id in (" & emp_id_params(cmd) & ")" & _
                                                      " and am.name is not null  group by s.emp_id, a.lid" & _
                                                      " order by am.name"
        ' emp_id_params has already added the @eid parameters to this same command while the text
        ' was built, so @mon is added alongside them.
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds1, "all")
        Dim tb_b As New DataTable
        tb_b = ds1.Tables("all")

        ' d is the index of the last grid row written and r stays -1, so each "D" call to add_row
        ' sees d >= r, adds a row and returns its index. The first call turns -1 into 0, which
        ' matches the new row only because the grid was cleared above and nothing else adds rows.
        Dim r, d As Integer
        r = -1
        d = -1

        cmd = New MySql.Data.MySqlClient.MySqlCommand("", conn)
        ' tot_mon counts the employee's sal_gen months and is the divisor for every projection.
        ' Dates are shown as dd/mm/yyyy, and a date that formats as 01/01/1900 is shown blank.
        cmd.CommandText = "SELECT e.basic_pay,count(s.mon) as tot_mon,e.emp_id, e.emp_code, e.emp_name," & _
                                                      " e.f_name, e.address, e.city, e.state, e.epf as epf_no, e.esi as esi_no," & _
                                                      " d.designation, e.pan," & _
                                                      " if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj," & _
                                                      " if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob," & _
                                                      " sum(cal_basic) as cal_basic , sum(gross_sal) as gross_sal, sum(net_pay) as net_pay" & _
                                                      " FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id" & _
                                                      " left join designation_master d on d.id=e.designation" & _
                                                      " where s.emp_id in (" & emp_id_params(cmd) & ")" & _
                                                      " group by s.emp_id order by e.emp_name"
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")

        Dim i, tot_mon As Integer
        ' tot_mon is read from each employee row and used as the divisor for that employee. Each
        ' projection is amount / tot_mon * 12. For example, gross_sal 60000 over 5 months gives
        ' 144000.
        For i = 0 To ds.Tables("emp").Rows.Count - 1
            ' The count comes back as a wide integer and is converted to Integer here.
            tot_mon = ds.Tables("emp").Rows(i).Item("tot_mon")
            ' Each row follows the same pattern: add_row returns the new row's index, and cells 0
            ' to 3 of that row are filled with a caption and values.
            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Employee Name"
            dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(i).Item("emp_name")

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Father Name"
            dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(i).Item("f_name")

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Address"
            dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(i).Item("address")

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Pan No."
            dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(i).Item("pan")
            dtg_Cash.Rows(d).Cells(2).Value = "Session"
            ' The session shown is the year text from MDIParent1, not a value from the employee
            ' query.
            dtg_Cash.Rows(d).Cells(3).Value = MDIParent1.txt_year.Text

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Date of Joining"
            dtg_Cash.Rows(d).Cells(1).Value = ds.Tables("emp").Rows(i).Item("doj")
            dtg_Cash.Rows(d).Cells(2).Value = "Date of Birth"
            dtg_Cash.Rows(d).Cells(3).Value = ds.Tables("emp").Rows(i).Item("dob")

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            ' Separator rows carry the employee id, so Button3 copies them into the report too.
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Computation Of Income"
            dtg_Cash.Rows(d).Cells(1).Value = ""
            dtg_Cash.Rows(d).Cells(2).Value = ""
            dtg_Cash.Rows(d).Cells(3).Value = ""

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Income From Salary as per Form 16"
            dtg_Cash.Rows(d).Cells(1).Value = ""
            dtg_Cash.Rows(d).Cells(2).Value = ""
            ' The projected gross goes in the rightmost column, while the basic salary and section
            ' subtotals use column 2 and item amounts use column 1.
            dtg_Cash.Rows(d).Cells(3).Value = Math.Round(Val(ds.Tables("emp").Rows(i).Item("gross_sal") / tot_mon) * 12, 2).ToString

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "Basic Salary"
            dtg_Cash.Rows(d).Cells(1).Value = ""
            dtg_Cash.Rows(d).Cells(2).Value = Math.Round(Val(ds.Tables("emp").Rows(i).Item("cal_basic") / tot_mon) * 12, 2).ToString
            dtg_Cash.Rows(d).Cells(3).Value = ""
            Dim r_, ds_ As DataRow()

            r_ = tb_a.Select("[emp_id]=" & ds.Tables("emp").Rows(i).Item("emp_id") & " and [type]='Allowance'")
            Dim tb1 As New DataTable
            Dim sum_allow As Double = 0
            ' The allowance heading and its lines are written only when the employee has Allowance
            ' rows. The heading's column 2 holds the projected total: amounts 1200 and 800 over 4
            ' months give 2000 / 4 * 12 = 6000.
            If r_.Count <> 0 Then
                tb1 = r_.CopyToDataTable
                d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                dtg_Cash.Rows(d).Cells(0).Value = "Add: Allowances"
                dtg_Cash.Rows(d).Cells(1).Value = ""
                dtg_Cash.Rows(d).Cells(2).Value = Math.Round(Val(tb1.Compute("sum(amt)", "").ToString / tot_mon) * 12, 2).ToString
                dtg_Cash.Rows(d).Cells(3).Value = ""
                For j = 0 To tb1.Rows.Count - 1
                    d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                    ' Items are numbered from 1 in the query's name order, and each is projected
                    ' on its own (1200 over 4 months shows 3600).
                    dtg_Cash.Rows(d).Cells(0).Value = (j + 1).ToString + ". " & tb1.Rows(j).Item("allow")
                    dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(tb1.Rows(j).Item("amt") / tot_mon) * 12, 2).ToString
                    sum_allow += Val(tb1.Rows(j).Item("amt"))
                Next
            End If

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

            ' "B" goes into column 5 and is carried into the report table's sec column, marking
            ' the total rows.
            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "B")
            dtg_Cash.Rows(d).Cells(0).Value = "Gross Total Income"
            ' This is the same projection as the Form 16 line, written again in column 1.
            dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(ds.Tables("emp").Rows(i).Item("gross_sal") / tot_mon) * 12, 2).ToString
            dtg_Cash.Rows(d).Cells(2).Value = ""
            dtg_Cash.Rows(d).Cells(3).Value = ""

            d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
            dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
            dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

            ' CopyToDataTable throws on an empty row array, so it is called only when the employee
            ' has Deduction rows.
            Try
                ' Any exception from here to the end of the block goes to the empty Catch, so that
                ' employee's remaining rows, including the closing blank row, are not written and
                ' the loop moves on to the next employee.
                ds_ = tb_a.Select("[emp_id]=" & ds.Tables("emp").Rows(i).Item("emp_id") & " and [type]='Deduction'")
                Dim tb2 As New DataTable, tb3 As DataTable
                If ds_.Count <> 0 Then tb2 = ds_.CopyToDataTable
                Dim sum_ded As Double = 0

                Dim rr As Integer = -1

                d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                dtg_Cash.Rows(d).Cells(0).Value = "Less Deduction u/s 80C"
                dtg_Cash.Rows(d).Cells(1).Value = ""
                dtg_Cash.Rows(d).Cells(2).Value = ""
                dtg_Cash.Rows(d).Cells(3).Value = ""
                ' rr keeps the index of the deduction heading so its column 2 can receive the
                ' combined total after both deduction and loan lines are written.
                rr = d
                ' k carries on across deductions and loans, so with two deduction lines the first
                ' loan is numbered 3.
                Dim k As Integer = 1
                If ds_.Count <> 0 Then
                    For j = 0 To tb2.Rows.Count - 1
                        d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                        dtg_Cash.Rows(d).Cells(0).Value = k.ToString + ". " & tb2.Rows(j).Item("allow").ToString
                        dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(tb2.Rows(j).Item("amt").ToString / tot_mon) * 12, 2).ToString
                        dtg_Cash.Rows(d).Cells(2).Value = ""
                        dtg_Cash.Rows(d).Cells(3).Value = ""
                        ' The rounded projection is converted back to a number before it is added,
                        ' so the total equals the sum of the displayed values. For example, an
                        ' amount of 250 over 4 months adds 750.
                        sum_ded += Math.Round(Val(tb2.Rows(j).Item("amt").ToString / tot_mon) * 12, 2).ToString
                        k += 1
                    Next
                End If

                ' Loan lines use amt, the selected month's installment, projected with the same
                ' tot_mon: 500 over 5 months shows 1200.
                ds_ = tb_b.Select("[emp_id]=" & ds.Tables("emp").Rows(i).Item("emp_id"))
                tb3 = New DataTable
                If ds_.Count <> 0 Then
                    tb3 = ds_.CopyToDataTable
                    For j = 0 To tb3.Rows.Count - 1
                        d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                        dtg_Cash.Rows(d).Cells(0).Value = k.ToString + ". " & tb3.Rows(j).Item("allow").ToString
                        dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(tb3.Rows(j).Item("amt").ToString / tot_mon) * 12, 2).ToString
                        sum_ded += Math.Round(Val(tb3.Rows(j).Item("amt").ToString / tot_mon) * 12, 2).ToString
                        k += 1
                    Next
                End If

                ' Only now is the combined deduction and loan total known, so it is written back
                ' into the heading row remembered in rr.
                dtg_Cash.Rows(rr).Cells(2).Value = sum_ded

                d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

                d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "B")
                dtg_Cash.Rows(d).Cells(0).Value = "Total Deduction"
                dtg_Cash.Rows(d).Cells(1).Value = sum_ded

                d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

                d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "B")
                dtg_Cash.Rows(d).Cells(0).Value = "Net Pay"
                ' Net pay is the projection of the summed net_pay column, not the gross figure
                ' minus the deductions shown above.
                dtg_Cash.Rows(d).Cells(1).Value = Math.Round(Val(ds.Tables("emp").Rows(i).Item("net_pay") / tot_mon) * 12, 2).ToString

                d = add_row(dtg_Cash, d, r, "D", ds.Tables("emp").Rows(i).Item("emp_id"), "")
                dtg_Cash.Rows(d).Cells(0).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(1).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(2).Value = "-------------------------------------------------------------------"
                dtg_Cash.Rows(d).Cells(3).Value = "-------------------------------------------------------------------"

                ' The blank row with an empty id closes the employee's block, and Button3 skips it
                ' because column 4 is empty.
                d = add_row(dtg_Cash, d, r, "D", "", "")
            Catch ex As Exception

            End Try

        Next

        Call total()

        ' Widths are fitted to the content once after all rows exist, and then kept fitted to all
        ' cells.
        dtg_Cash.AutoResizeColumns()
        dtg_Cash.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub


    Private Function emp_id_params(ByVal command As MySql.Data.MySqlClient.MySqlCommand) As String
        Dim names As New System.Collections.Generic.List(Of String)
        For Each part As String In CStr(Employee_Id_Report_new).Split(","c)
            Dim v As String = part.Trim().Trim("'"c)
            If v = "" Then Continue For
            Dim n As String = "@eid" & names.Count.ToString()
            command.Parameters.AddWithValue(n, v)
            names.Add(n)
        Next
        Return String.Join(",", names.ToArray())
    End Function

    ''' <summary>
    ''' status chooses which counter is compared: for "C" a row is added when c &gt;= d, and for "D"
    ''' when d &gt;= c. Either way the new last grid row gets emp_id in column 4 and sec in column
    ''' 5, and the counter plus one is returned. For example, "D" with d 3 and c -1 adds a row and
    ''' returns 4. Any other status adds nothing and returns 0.
    ''' </summary>
    Function add_row(ByVal dtg As DataGridView, ByVal d As Integer, ByVal c As Integer, ByVal status As String, ByVal emp_id As String, ByVal sec As String) As Integer
        ' When the compared counter is behind, no row is added but counter + 1 is still returned.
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

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' This query is only used to get the column layout of tb_for_report: ten blank text
        ' columns plus logo, in the same order as the Rows.Add call below. Its rows are cleared at
        ' once.
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select '' as col1, '' as col2, '' as col3, '' as col4, '' as emp_id, '' as sec, logo ," & _
                                                          " '' as comp_name, '' as comp_address, '' as mon, '' as year" & _
                                                          " from firm_detail", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        tb_for_report = New DataTable
        tb_for_report.Clear()
        tb_for_report = ds.Tables("emp")
        tb_for_report.Rows.Clear()

        cmd = New MySql.Data.MySqlClient.MySqlCommand("select  logo  from firm_detail", conn)
        ' The reader holds the connection until it is closed, which is why Close comes before the
        ' loop and before the dialog opens.
        reader = cmd.ExecuteReader
        Dim pix() As Byte = Nothing
        If reader.Read AndAlso Not IsDBNull(reader!logo) Then
            ' The logo comes from the first firm_detail row and stays Nothing when there is none
            ' or it is empty.
            pix = DirectCast(reader!logo, Byte())
        End If
        reader.Close()
        ' A cell whose value is Nothing also compares equal to "" here, so untagged rows are
        ' skipped along with the closing blank rows.
        For i = 0 To dtg_Cash.Rows.Count - 1
            If dtg_Cash.Rows(i).Cells(4).Value = "" Then
                Continue For
            End If
            ' Prefixing each value with "" turns a Nothing cell into an empty string. The year
            ' column comes from get_year_using_month with the month index rather than from the
            ' header year text.
            tb_for_report.Rows.Add("" & dtg_Cash.Rows(i).Cells(0).Value, "" & dtg_Cash.Rows(i).Cells(1).Value, "" & dtg_Cash.Rows(i).Cells(2).Value, _
                                       "" & dtg_Cash.Rows(i).Cells(3).Value, "" & dtg_Cash.Rows(i).Cells(4).Value, "" & dtg_Cash.Rows(i).Cells(5).Value, pix, _
                                       "" & MDIParent1.txt_employer.Text, _
                                       "" & Trim(CMP_ADDRESS & " " & CMP_CITY & CMP_State & vbCrLf & _
                                                      IIf(CMP_Phone = "", "", "Phone:" & CMP_Phone & " ") & _
                                                      IIf(CMP_Email = "", "", "Email:" & CMP_Email & " ") & _
                                                      IIf(CMP_Website = "", "", "Website:" & CMP_Website)), _
                                       "" & Employee_Report.cmb_month.Text, "" & get_year_using_month(Employee_Report.cmb_month.SelectedIndex))
        Next
        ' Disposing a visible instance means ShowDialog works on a freshly created default
        ' instance of the report form, opened modally.
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts Excel through late binding and opens the xls\clip_board.xls template under
    ''' SYS_START_PATH. It puts the employer name in A1 and the header label in A2, pastes the
    ''' clipboard at A3 when it holds text, saves a copy to the Temp folder and leaves Excel open
    ''' and visible. Nothing in this method puts the grid on the clipboard, so a caller must copy it
    ''' there first.
    ''' </summary>
    Public Sub Report_IN_EXCEL()

        Dim savepath As String
        Dim xlApp As Object = Nothing
        Try
            Dim tmp_excel_file As String = SYS_START_PATH & "\xls\clip_board.xls"

            Dim xlbook As Microsoft.Office.Interop.Excel.Workbook

            xlApp = CreateObject("Excel.Application")
            If xlApp Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            With xlApp

                ' Let us load the XL file that we have taken as a template

                ds = New DataSet : ds.Clear()

                xlbook = .Workbooks.Open(tmp_excel_file)
                xlbook.Activate()

                ' Select the first sheet
                .Worksheets(1).Select()
                .Cells(1, 1).Value = MDIParent1.txt_employer.Text
                .Cells(2, 1).Value = Label1.Text

                Dim iData As IDataObject = Clipboard.GetDataObject()
                If iData.GetDataPresent(DataFormats.Text) Then
                    .Range("A3").PasteSpecial(Microsoft.Office.Interop.Excel.XlPasteType.xlPasteAll)
                End If

                Dim UserTemppath As String = System.Environment.GetEnvironmentVariable("Temp")
                ' The time stamp in the file name goes down to the second, so each export gets its
                ' own file in the user's Temp folder.
                savepath = UserTemppath & "\Salary_Register_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
                .ActiveCell.Worksheet.SaveAs(savepath)

                ' On success Excel is not quit; the user gets the open workbook, and only the
                ' Catch path calls quit_excel.
                xlApp.Visible = True
                xlbook.Activate()

            End With

        Catch ex As Exception
            quit_excel(xlApp)
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub
End Class
