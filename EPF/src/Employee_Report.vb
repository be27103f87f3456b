' Builds the employee report options form and exports labour welfare fund data from MySQL into
' Excel templates. On load it reads the financial year from the main window and the year-end date
' from firm_detail to label the month list, and sets up the type and department choices that
' depend on REPORTVAR. The generate button routes on REPORTVAR to one of four Excel exports or
' opens the all_employee dialog. Each export opens a template beside the program, fills cells by
' row and column from a query filtered on the selected month index, saves a timestamped copy in
' the Temp folder and shows Excel. The command, data set, adapter and reader fields are reused by
' every method, so each call replaces them.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient 'Req For MySql
Imports Microsoft.Office.Interop
Public Class Employee_Report
    ''' <summary>
    ''' Shared by every query in the form; each method assigns a new command before running it on
    ''' the shared conn.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds, ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Must be closed before another command runs on conn, because a MySQL connection allows only
    ''' one open reader at a time.
    ''' </summary>
    Dim reader As MySqlDataReader
    Private Sub Employee_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and Enter moves focus to the next control as Tab would.
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            Me.ProcessTabKey(True)
        End If
    End Sub
    Private Sub Employee_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opens the shared connection that fill_dept and every export later use.
        connection()
        txt_add_line.SelectedIndex = 1
        cmb_type.SelectedIndex = 0
        cmb_status.SelectedIndex = 0

        ' The month list is rebuilt from scratch on every load, so a DataSource must be cleared
        ' before Items can be edited.
        cmb_month.DataSource = Nothing
        cmb_month.Items.Clear()

        ''For Salary Register
        If (REPORTVAR = "Salary_Register" Or REPORTVAR = "Labour_Fund_Emp_Detail") Then
            cmb_month.Items.Add("All")
        Else
            cmb_month.Items.Add("--Select Any--")
        End If

        Dim dt As String = MDIParent1.txt_year.Text
        Dim sdate As String = ""
        ' txt_year holds two year parts joined by a hyphen. The first part labels April to
        ' December and the second part labels January and February.
        Dim dateArr() As String = dt.Split(New Char() {CChar("-")})
        Dim from_year As String = dateArr(0)
        Dim leave_year_1 As String = dateArr(1)
        ' Precondition: firm_detail must return a to1 value that Convert.ToDateTime can parse, or
        ' the load fails here.
        cmd = New MySqlCommand("select to1 from firm_detail", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            sdate = reader.Item(0).ToString
        End If
        reader.Close()
        Dim rdate As Date = Convert.ToDateTime(sdate)
        ' The month of the firm's year-end date decides which year March belongs to. If it is 3,
        ' March is labelled with the later year, as the closing month of the financial year.
        ' Otherwise it gets the earlier year.
        Dim mnt As Integer = Format(rdate.Month, "")
        cmb_month.Items.Add("January" & "-" & leave_year_1)
        cmb_month.Items.Add("February" & "-" & leave_year_1)
        If mnt = 3 Then
            cmb_month.Items.Add("March" & "-" & leave_year_1)
        Else
            cmb_month.Items.Add("March" & "-" & from_year)
        End If
        cmb_month.Items.Add("April" & "-" & from_year)
        cmb_month.Items.Add("May" & "-" & from_year)
        cmb_month.Items.Add("June" & "-" & from_year)
        cmb_month.Items.Add("July" & "-" & from_year)
        cmb_month.Items.Add("August" & "-" & from_year)
        cmb_month.Items.Add("September" & "-" & from_year)
        cmb_month.Items.Add("October" & "-" & from_year)
        cmb_month.Items.Add("November" & "-" & from_year)
        cmb_month.Items.Add("December" & "-" & from_year)
        ' Preselects the current month, since index n holds month n. In July, for example, Month
        ' is 7 and item 7 is "July-" plus the earlier year. Setting this also raises
        ' cmb_month_SelectedIndexChanged.
        cmb_month.SelectedIndex = Date.Now.Month

        ' The department picker and its label are hidden by default and shown again only for
        ' Pay_Slip.
        cmd_dept.Visible = False
        Label1.Visible = False

        If REPORTVAR = "Salary_Register" Then
            cmb_type.Items.Clear()
            cmb_type.Items.Add("Day & Allowance Wise")
            cmb_type.Items.Add("Allowances Wise")
            cmb_type.SelectedIndex = 0
        End If

        'For pay slip report add department, join and left (06-12-2021)
        If REPORTVAR = "Pay_Slip" Then
            cmd_dept.Visible = True
            Label1.Visible = True
            lbl_type.Visible = True
            cmb_type.Visible = True
            cmb_type.Items.Clear()
            ' The leading space in " --All--" matches the text the designer list would hold; index
            ' 0 stands for no join or left filter.
            cmb_type.Items.Add(" --All--")
            cmb_type.Items.Add("Join")
            cmb_type.Items.Add("Left")
            cmb_type.SelectedIndex = 0
            fill_dept()
        End If


        If REPORTVAR = "Labour_welfare" Then
            Text = "Labour Welfare"
            lbl_head.Text = "Labour Welfare"
        End If

    End Sub
    Public Sub fill_dept()
        ' Replaces the shared data set so departments from an earlier call do not pile up.
        ds = New DataSet
        ds.Clear()
        Dim search = ""
        cmd = New MySqlCommand("Select id,department from department_master", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "dept")
        Dim row As DataRow
        row = ds.Tables(0).NewRow
        ' Adds a synthetic " All " entry with id 0, so the picker can offer a no-filter choice
        ' whose value cannot clash with real department ids.
        row("department") = " All " : row("id") = 0
        ds.Tables(0).Rows.Add(row)
        Dim dv_Dept_posting As New DataView()
        dv_Dept_posting = New DataView(ds.Tables(0))
        ' Sorting by name mixes the synthetic row in with the real departments. Binding the view
        ' rather than the table keeps that order in the combo.
        dv_Dept_posting.Sort = ("department")
        cmd_dept.DataSource = dv_Dept_posting
        cmd_dept.DisplayMember = "department"
        cmd_dept.ValueMember = "id"
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Applies the program-wide theme after the designer controls exist, which requires it to
        ' run after InitializeComponent.
        set_theme_in_forms(Me)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Routes on the report kind chosen before the form opened. Any value not listed here opens
        ' the all_employee dialog modally.
        If REPORTVAR = "Labour_welfare" Then
            'For labour welfare (21-07-2020)
            labour_welfare()
        ElseIf REPORTVAR = "Labour_welfare_n" Then
            labour_welfare_n()
        ElseIf REPORTVAR = "Labour_welfare_nn" Then
            labour_welfare_nn()
        ElseIf REPORTVAR = "Labour_Fund_Emp_Detail" Then
            labour_welfare_Emp_Detail()
        Else
            Dim all_employee As New all_employee
            all_employee.ShowDialog()
        End If
    End Sub

    '*************Start  For Excel option ******(21-07-2020)******'

    Sub labour_welfare_Emp_Detail()
        Try

            ''************************  For emp_code option ******(21-07-2020)******''
            Dim UpdateExistingReport As String = SYS_START_PATH & "\" & "LABOUR_WELFARE_FUND_EMP_DETAIL.xlsx"
            Dim appExcel As Object = CreateObject("Excel.Application")
            'Check if Excel is installed on this machine.
            If appExcel Is Nothing Then
                'If Excel is not installed then display the message and exit the sub procedure.
                MsgBox("It appears that Excel is not installed on this machine. " & _
                       "This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim objectExcel As Object
            objectExcel = appExcel
            Dim bookNewWorkBook As Microsoft.Office.Interop.Excel.Workbook
            ds = New DataSet
            ds.Clear()
            ' Opening the workbook makes it active, so the Worksheets and cells calls on the
            ' application object work against its first sheet.
            bookNewWorkBook = appExcel.Workbooks.Open(UpdateExistingReport)
            bookNewWorkBook.Activate()
            'Make the excel sheet visible to the user.
            objectExcel.Worksheets(1).Select()
            Dim total_amount = 0
            ' Index 0 ("All") runs the first query, which sums each employee's LWF allowance over
            ' all salary months. Any other index limits rows to that month and takes the single
            ' amount.
            If cmb_month.SelectedIndex = 0 Then
                cmd = New MySqlCommand("SELECT c.c_name,sum(g.amt) as amt,e.emp_code,e.acc_no,e.contact,e.uan,e.esi,e.bank_ifs_code,e.emp_name,e.f_name,e.sex,concat(e.documenttype,e.documentnumber) as documentnumber, " & _
                                       " e.bank,if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob, " & _
                                       " if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj, " & _
                                       " if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) " & _
                                       " as leave_date,e.city FROM `sal_gen` s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join sal_gen_dtg g on g.emp_id=s.emp_id and g.mon=s.mon left join allowance_master a on a.id=g.a_id cross join firm_detail c where a.link='LWF' and g.amt>0 group by s.emp_id ", conn)
            Else
                cmd = New MySqlCommand("SELECT c.c_name,g.amt,e.emp_code,e.acc_no,e.contact,e.uan,e.esi,e.bank_ifs_code,e.emp_name,e.f_name,e.sex,concat(e.documenttype,e.documentnumber) as documentnumber, " & _
                                       " e.bank,if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob, " & _
                                       " if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj, " & _
                                       " if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) " & _
                                       " as leave_date,e.city FROM `sal_gen` s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join sal_gen_dtg g on g.emp_id=s.emp_id and g.mon=s.mon left join allowance_master a on a.id=g.a_id cross join firm_detail c where a.link='LWF' and g.amt>0 and s.mon=@mon group by s.emp_id ", conn)
            End If
            ' Always supplied even though the all-months query does not refer to @mon; the value
            ' is the month number from the list index.
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds)
            ' Data starts on sheet row 5 below the template headings, and column 1 gets row - 4,
            ' so the first employee is numbered 1.
            Dim row = 5
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1 Step +1
                ' The firm name and title go in A1 and A2. They are rewritten on every pass with
                ' the same value, so they stay blank when the query returns no rows.
                objectExcel.cells(1, 1).Value = ds.Tables(0).Rows(i).Item("c_name").ToString()

                If cmb_month.SelectedIndex = 0 Then
                    objectExcel.cells(2, 1).Value = "Labour Welfare Fund Employee Detail of the month of " + MDIParent1.txt_year.Text
                Else
                    objectExcel.cells(2, 1).Value = "Labour Welfare Fund Employee Detail of the month of " + cmb_month.Text
                End If

                objectExcel.cells(row, 1).Value = row - 4    ''Row Of ac in excel
                objectExcel.cells(row, 2).Value = ds.Tables(0).Rows(i).Item("emp_code").ToString()
                objectExcel.cells(row, 3).Value = ds.Tables(0).Rows(i).Item("emp_name").ToString()
                objectExcel.cells(row, 4).Value = ds.Tables(0).Rows(i).Item("f_name").ToString()
                objectExcel.cells(row, 5).Value = ds.Tables(0).Rows(i).Item("amt").ToString()
                ' Val turns the amount text into a number for the running total of the employee
                ' share.
                total_amount += Val(ds.Tables(0).Rows(i).Item("amt").ToString()) 'calculating total employee share
                row += 1
            Next
            ' Draws a border around columns A to E of the row just after the last employee, which
            ' then becomes the total row.
            Dim newReportCells As Excel.Range = objectExcel.Range(objectExcel.Cells(row, 1), objectExcel.Cells(row, 5))
            Dim xlBorders = newReportCells.Cells.BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, RGB(0, 0, 0))

            objectExcel.cells(row, 2).Value = "Total"

            Dim cell1 = objectExcel.Cells(row, 2)
            cell1.Font.Bold = True

            Dim mycell = objectExcel.Cells(row, 5)
            mycell.Font.Bold = True

            objectExcel.cells(row, 5).Value = total_amount  'Total Amount
            ' Leaves one blank row between the total and the month-only summary below.
            row += 2

            ' The contribution summary is written only for a single month, not for the all-months
            ' sheet.
            If cmb_month.SelectedIndex <> 0 Then
                objectExcel.cells(row, 4).Value = "Emplyee Share @5 per worker"

                Dim cell1_emp_5 = objectExcel.cells(row, 4)
                cell1_emp_5.Font.Bold = True

                objectExcel.cells(row, 5).Value = total_amount

                Dim mycell_emp_5 = objectExcel.cells(row, 5)
                mycell_emp_5.Font.Bold = True

                row += 1

                objectExcel.cells(row, 4).Value = "Employee Share @20 per worker"

                Dim cell1_emp_5_1 = objectExcel.cells(row, 4)
                cell1_emp_5_1.Font.Bold = True

                ' The employer share is a flat 20 per employee row. With 3 employees whose amounts
                ' total 15, this shows 60 and the grand total below shows 75.
                objectExcel.cells(row, 5).Value = ds.Tables(0).Rows.Count * 20

                Dim mycell_emp_5_1 = objectExcel.cells(row, 5)
                mycell_emp_5_1.Font.Bold = True

                row += 1

                objectExcel.cells(row, 4).Value = "Total"

                Dim cell_total_1 = objectExcel.cells(row, 4)
                cell_total_1.Font.Bold = True

                objectExcel.cells(row, 5).Value = total_amount + ds.Tables(0).Rows.Count * 20

                Dim cell_amount_1 = objectExcel.cells(row, 5)
                cell_amount_1.Font.Bold = True

                Dim Range1 As Excel.Range = objectExcel.Range(objectExcel.Cells(row, 4), objectExcel.Cells(row, 5))

                Dim xlBorders_end = Range1.Cells.BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, RGB(0, 0, 0))

            End If

            Dim appPath = Environment.GetEnvironmentVariable("Temp")
            ' A timestamp down to the second keeps each export's file name distinct. The .xls name
            ' is passed to SaveAs without a file format argument.
            Dim xlfilename = appPath & "\" & "LABOUR_WELFARE_FUND _" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            objectExcel.ActiveCell.Worksheet.SaveAs(xlfilename)
            ' Excel is made visible only after saving, so the user sees the saved copy. Releasing
            ' objectExcel afterwards drops this reference but leaves Excel running.
            appExcel.Visible = True

            'This line activates the last sheet of the worksheet.
            bookNewWorkBook.Activate()
            objectExcel = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Sub labour_welfare_nn()
        Try
            ' Uses a different template whose data starts at row 7 and whose firm details go in
            ' C1, C2, C3 and D4.
            Dim UpdateExistingReport As String = SYS_START_PATH & "\" & "Labour_Law_mac.xlsx"
            Dim appExcel As Object = CreateObject("Excel.Application")
            'Check if Excel is installed on this machine.
            If appExcel Is Nothing Then
                'If Excel is not installed then display the message and exit the sub procedure.
                MsgBox("It appears that Excel is not installed on this machine. " & _
                       "This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim objectExcel As Object
            objectExcel = appExcel
            Dim bookNewWorkBook As Microsoft.Office.Interop.Excel.Workbook
            ds = New DataSet
            ds.Clear()
            bookNewWorkBook = appExcel.Workbooks.Open(UpdateExistingReport)
            bookNewWorkBook.Activate()
            'Make the excel sheet visible to the user.
            objectExcel.Worksheets(1).Select()


            ' Selects one row per employee paid a positive LWF allowance in the chosen month, with
            ' dates shown as dd/mm/yyyy or blank when stored as 01/01/1900, plus the firm's name,
            ' address and signatory.
            cmd = New MySqlCommand("SELECT e.emp_name,if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob, " & _
                                       "if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj,e.address,e.f_name,e.contact,d.designation,s.gross_sal " & _
                                       " ,c.c_name,c.address as c_address,c.sign_name,c.sign_mob " & _
                                       " FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join sal_gen_dtg g on g.emp_id=s.emp_id and g.mon=s.mon left join allowance_master a on a.id=g.a_id cross join firm_detail c where a.link='LWF' and g.amt>0 and s.mon=@mon group by s.emp_id", conn)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds)
            ' The sheet is filled from this reader, which runs the query again. The data set
            ' filled above is not read in this method.
            reader = cmd.ExecuteReader

            Dim row = 7
            While reader.Read

                ' The firm cells are rewritten for every employee. With no rows they keep whatever
                ' the template holds.
                objectExcel.cells(1, 3).Value = reader.Item("c_name").ToString()
                objectExcel.cells(2, 3).Value = reader.Item("c_address").ToString()
                objectExcel.cells(3, 3).Value = reader.Item("sign_name").ToString()
                objectExcel.cells(4, 4).Value = reader.Item("sign_mob").ToString()

                ' Numbers the employees from 1, because the first data row is 7.
                objectExcel.cells(row, 1).Value = row - 6    ''Row Of ac in excel
                objectExcel.cells(row, 2).Value = reader.Item("emp_name").ToString()
                objectExcel.cells(row, 3).Value = reader.Item("dob").ToString()
                objectExcel.cells(row, 4).Value = reader.Item("doj").ToString()
                objectExcel.cells(row, 5).Value = reader.Item("address").ToString()
                objectExcel.cells(row, 6).Value = reader.Item("f_name").ToString()
                objectExcel.cells(row, 7).Value = reader.Item("contact").ToString()
                objectExcel.cells(row, 8).Value = reader.Item("designation").ToString()
                objectExcel.cells(row, 9).Value = reader.Item("gross_sal").ToString()

                row += 1
            End While
            ' Closing the reader frees the shared connection for the next query.
            reader.Close()

            Dim appPath = Environment.GetEnvironmentVariable("Temp")
            Dim xlfilename = appPath & "\" & "LABOUR_WELFARE_FUND _" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            objectExcel.ActiveCell.Worksheet.SaveAs(xlfilename)
            appExcel.Visible = True

            'This line activates the last sheet of the worksheet.
            bookNewWorkBook.Activate()
            objectExcel = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    '**********For labour_welfare_n******(08-07-2020)***********'
    Sub labour_welfare_n()
        Try
            ' Fills a 16-column list template starting at row 2 directly under its heading row,
            ' one row per employee with LWF deducted in the chosen month.
            Dim UpdateExistingReport As String = SYS_START_PATH & "\" & "LABOUR_WELFARE_FUND_FORMAT_LIST_N.xlsx"
            Dim appExcel As Object = CreateObject("Excel.Application")
            'Check if Excel is installed on this machine.
            If appExcel Is Nothing Then
                'If Excel is not installed then display the message and exit the sub procedure.
                MsgBox("It appears that Excel is not installed on this machine. " & _
                       "This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim objectExcel As Object
            objectExcel = appExcel
            Dim bookNewWorkBook As Microsoft.Office.Interop.Excel.Workbook
            ds = New DataSet
            ds.Clear()
            bookNewWorkBook = appExcel.Workbooks.Open(UpdateExistingReport)
            bookNewWorkBook.Activate()
            'Make the excel sheet visible to the user.
            objectExcel.Worksheets(1).Select()
            ' The query has the same LWF filter as the others but no firm_detail join, so no firm
            ' details appear on this sheet.
            cmd = New MySqlCommand("SELECT e.emp_code,e.acc_no,e.contact,e.uan,e.esi,e.bank_ifs_code,e.emp_name,e.f_name,e.sex,concat(e.documenttype,e.documentnumber) as documentnumber, " & _
                                   " e.bank,if(date_format(e.dob,'%d/%m/%Y')='01/01/1900','',date_format(e.dob,'%d/%m/%Y')) as dob, " & _
                                   " if(date_format(e.doj,'%d/%m/%Y')='01/01/1900','',date_format(e.doj,'%d/%m/%Y')) as doj, " & _
                                   " if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) " & _
                                   " as leave_date,e.city FROM `sal_gen` s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join sal_gen_dtg g on g.emp_id=s.emp_id and g.mon=s.mon left join allowance_master a on a.id=g.a_id where a.link='LWF' and g.amt>0 and s.mon=@mon group by s.emp_id ", conn)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds)
            reader = cmd.ExecuteReader

            Dim row = 2
            While reader.Read
                objectExcel.cells(row, 1).Value = reader.Item("emp_code").ToString()
                objectExcel.cells(row, 2).Value = reader.Item("emp_name").ToString()
                objectExcel.cells(row, 3).Value = reader.Item("f_name").ToString()
                objectExcel.cells(row, 4).Value = reader.Item("sex").ToString()
                objectExcel.cells(row, 5).Value = reader.Item("documentnumber").ToString()
                objectExcel.cells(row, 6).Value = reader.Item("contact").ToString()
                ' The account number is written with a leading "A" rather than on its own.
                objectExcel.cells(row, 7).Value = "A" & reader.Item("acc_no").ToString()
                objectExcel.cells(row, 8).Value = reader.Item("bank").ToString()
                objectExcel.cells(row, 9).Value = reader.Item("bank_ifs_code").ToString()
                objectExcel.cells(row, 10).Value = reader.Item("esi").ToString()
                objectExcel.cells(row, 11).Value = reader.Item("uan").ToString()
                objectExcel.cells(row, 12).Value = reader.Item("dob").ToString()
                objectExcel.cells(row, 13).Value = reader.Item("doj").ToString()
                objectExcel.cells(row, 14).Value = reader.Item("leave_date").ToString()
                objectExcel.cells(row, 15).Value = reader.Item("city").ToString()
                ' Column 16 is always the constant "1" for every employee row.
                objectExcel.cells(row, 16).Value = "1"
                row += 1
            End While
            reader.Close()

            Dim appPath = Environment.GetEnvironmentVariable("Temp")
            Dim xlfilename = appPath & "\" & "LABOUR_WELFARE_FUND _" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            objectExcel.ActiveCell.Worksheet.SaveAs(xlfilename)
            appExcel.Visible = True

            'This line activates the last sheet of the worksheet.
            bookNewWorkBook.Activate()
            objectExcel = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    '**********For labour_welfare******(25-07-2020)***********'
    Sub labour_welfare()
        Try
            ' Fills an 11-column template from row 2 with employee, designation, ESI, EPF and bank
            ' fields for the chosen month.
            Dim UpdateExistingReport As String = SYS_START_PATH & "\" & "LABOUR_WELFARE_FUND_FORMAT_LIST.xlsx"
            Dim appExcel As Object = CreateObject("Excel.Application")
            'Check if Excel is installed on this machine.
            If appExcel Is Nothing Then
                'If Excel is not installed then display the message and exit the sub procedure.
                MsgBox("It appears that Excel is not installed on this machine. " & _
                       "This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim objectExcel As Object
            objectExcel = appExcel
            Dim bookNewWorkBook As Microsoft.Office.Interop.Excel.Workbook
            ds = New DataSet
            ds.Clear()
            bookNewWorkBook = appExcel.Workbooks.Open(UpdateExistingReport)
            bookNewWorkBook.Activate()
            'Make the excel sheet visible to the user.
            objectExcel.Worksheets(1).Select()
            ' Unlike the other exports, doj is selected without date_format, so its text comes
            ' from the provider's own date-to-string conversion.
            cmd = New MySqlCommand("SELECT e.emp_name,e.sex,e.doj,d.designation,e.contact,e.documentnumber,e.acc_no,e.esi,e.epf,e.bank_ifs_code,e.bank " & _
                                   "FROM`sal_gen` s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation " & _
                                   "left join sal_gen_dtg g on g.emp_id=s.emp_id and g.mon=s.mon left join allowance_master a on a.id=g.a_id where a.link='LWF' and g.amt>0 and s.mon=@mon " & _
                                   "group by s.emp_id ", conn)
            cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
            adp.SelectCommand = cmd
            adp.Fill(ds)
            reader = cmd.ExecuteReader

            Dim row = 2
            While reader.Read
                objectExcel.cells(row, 1).Value = reader.Item("emp_name").ToString()
                objectExcel.cells(row, 2).Value = reader.Item("documentnumber").ToString()
                objectExcel.cells(row, 3).Value = reader.Item("sex").ToString()
                ' Writes the raw date value as text; the 01/01/1900 placeholder is not blanked
                ' here.
                objectExcel.cells(row, 4).Value = reader.Item("doj").ToString()
                objectExcel.cells(row, 5).Value = reader.Item("designation").ToString()
                objectExcel.cells(row, 6).Value = reader.Item("contact").ToString()
                objectExcel.cells(row, 7).Value = reader.Item("esi").ToString()
                objectExcel.cells(row, 8).Value = reader.Item("epf").ToString()
                objectExcel.cells(row, 9).Value = reader.Item("acc_no").ToString()
                objectExcel.cells(row, 10).Value = reader.Item("bank").ToString()
                objectExcel.cells(row, 11).Value = reader.Item("bank_ifs_code").ToString()
                row += 1
            End While
            reader.Close()

            Dim appPath = Environment.GetEnvironmentVariable("Temp")
            Dim xlfilename = appPath & "\" & "LABOUR_WELFARE_FUND _" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"

            ' The sheet is saved under a new timestamped name in Temp, so the template itself
            ' stays as opened.
            objectExcel.ActiveCell.Worksheet.SaveAs(xlfilename)
            appExcel.Visible = True

            'This line activates the last sheet of the worksheet.
            bookNewWorkBook.Activate()
            objectExcel = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    '*************End For Excel option ******(21-07-2020)******'

    Private Sub Employee_Report_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub cmb_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_type.SelectedIndexChanged
        ' The status picker is shown only for the Total_Summ report with type index 0; any other
        ' type hides it.
        If REPORTVAR = "Total_Summ" Then
            If cmb_type.SelectedIndex = 0 Then
                lbl_status.Visible = True
                cmb_status.Visible = True
            Else
                lbl_status.Visible = False
                cmb_status.Visible = False
            End If
        End If
    End Sub

    Private Sub cmb_month_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_month.SelectedIndexChanged
        ' For Labour_welfare, the selected index picks a three-month window and fills the from, to
        ' and year fields. The Load handler raises this when it preselects the current month.
        If REPORTVAR = "Labour_welfare" Then
            Dim dt_sch As String = ""
            Dim dateArr() As String

            Try
                ' If txt_year cannot be read or split, dateArr stays unset and the indexing below
                ' raises an error outside this Try.
                dt_sch = MDIParent1.txt_year.Text
                dateArr = dt_sch.Split(New Char() {CChar("-")})
            Catch ex As Exception

            End Try
            ' Val keeps only the leading number of each year part, so the date strings below are
            ' built from plain year digits.
            Dim from_year As String = Val(dateArr(0))
            Dim to_year As String = Val(dateArr(1))

            Select Case cmb_month.SelectedIndex

                Case 0
                    ' Index 0 gives 01/04 to 30/06 and index 1 gives 01/07 to 30/09, both in the
                    ' earlier year. Index 2 gives 01/10 to 31/12 in the earlier year, and index 3
                    ' gives 01/01 to 31/03 in the later year.
                    txt_from.Text = "01/04/" & from_year
                    txt_to.Text = "30/06/" & from_year
                    cmb_year.Text = from_year

                Case 1
                    txt_from.Text = "01/07/" & from_year
                    txt_to.Text = "30/09/" & from_year
                    cmb_year.Text = from_year

                Case 2
                    txt_from.Text = "01/10/" & from_year
                    txt_to.Text = "31/12/" & from_year
                    cmb_year.Text = from_year

                Case 3

                    ' Only this last window uses the later year, for both the dates and cmb_year.
                    ' Indexes above 3 match no case and leave the fields unchanged.
                    txt_from.Text = "01/01/" & to_year
                    txt_to.Text = "31/03/" & to_year
                    cmb_year.Text = to_year

            End Select

        End If

    End Sub
End Class
