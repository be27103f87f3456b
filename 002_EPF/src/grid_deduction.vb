Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' Deduction report: each deduction and loan instalment of the employees picked in all_employee
''' for the month chosen in Employee_Report, with the total deduction and a TOTAL row. Show Report
''' hands the grid to selection_report (Deduc_Report) through tb_for_report and REPORT_HEAD.
''' </summary>
Public Class grid_deduction

    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    ' First and last column of each master block, set by fill_header.
    Dim ded_start, ded_end, loan_start, loan_end As Integer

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
            Label1.Text = "Deduction Report For The Month of " & Employee_Report.cmb_month.Text & ", " & MDIParent1.txt_year.Text
        End If
    End Sub

    Private Sub grid_salary_register_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call fill_header()
        Call fill_grid()
        Call dis_header(Me.dtg_Cash)
    End Sub

    Sub add_column(ByVal head As String, Optional ByVal show As Boolean = True)
        Dim dc As New DataGridViewTextBoxColumn
        dc.HeaderText = head
        dc.Visible = show
        dtg_Cash.Columns.Add(dc)
    End Sub

    ''' <summary>
    ''' One column per name the query returns.
    ''' </summary>
    Sub add_master_columns(ByVal sql As String)
        cmd = New MySqlCommand(sql, conn)
        reader = cmd.ExecuteReader
        While reader.Read
            add_column(reader("name").ToString)
        End While
        reader.Close()
    End Sub

    Sub fill_header()
        add_column("Emp Id", False)
        add_column("Code")
        add_column("Employee Name")
        ded_start = dtg_Cash.ColumnCount
        add_master_columns("select name from allowance_master where type='Deduction' order by name")
        ded_end = dtg_Cash.ColumnCount - 1
        loan_start = dtg_Cash.ColumnCount
        add_master_columns("select name from loan_master order by name")
        loan_end = dtg_Cash.ColumnCount - 1
        add_column("Total Deduction")
    End Sub

    Sub add_params()
        cmd.Parameters.AddWithValue("@emp_ids", Employee_Id_Report_new)
        cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
    End Sub

    Sub fill_grid()
        dtg_Cash.Rows.Clear()
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select s.emp_id, e.emp_code, e.emp_name, s.tot_ded from sal_gen s left join employee_detail e on e.emp_id=s.emp_id where find_in_set(s.emp_id, @emp_ids) and s.mon=@mon order by e.emp_code+0", conn)
        add_params()
        adp.Fill(ds, "emp")
        ' Deductions and loan instalments go into one table, told apart by type.
        cmd = New MySqlCommand("select s.emp_id, a.type, a.name, sum(s.amt) as amt from sal_gen_dtg s left join allowance_master a on a.id=s.a_id where find_in_set(s.emp_id, @emp_ids) and s.mon=@mon group by s.emp_id, s.a_id", conn)
        add_params()
        adp.Fill(ds, "amt")
        cmd = New MySqlCommand("select s.emp_id, 'Loan' as type, l.name, sum(s.ins) as amt from sal_gen_loan s left join loan_master l on l.id=s.lid where find_in_set(s.emp_id, @emp_ids) and s.mon=@mon group by s.emp_id, s.lid", conn)
        add_params()
        adp.Fill(ds, "amt")

        For Each r As DataRow In ds.Tables("emp").Rows
            dtg_Cash.Rows.Add()
            With dtg_Cash.Rows(dtg_Cash.RowCount - 1)
                .Cells(0).Value = r("emp_id").ToString
                .Cells(1).Value = r("emp_code").ToString
                .Cells(2).Value = r("emp_name").ToString
                .Cells(loan_end + 1).Value = Val(r("tot_ded").ToString)
            End With
            fill_amounts(r("emp_id").ToString, "Deduction", ded_start, ded_end)
            fill_amounts(r("emp_id").ToString, "Loan", loan_start, loan_end)
        Next
        Call total()
        With dtg_Cash
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With
    End Sub

    ''' <summary>
    ''' Writes into the last row the amount of each column from first to last, matched by header.
    ''' </summary>
    Sub fill_amounts(ByVal emp_id As String, ByVal type As String, ByVal first As Integer, ByVal last As Integer)
        For col As Integer = first To last
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Val(ds.Tables("amt").Compute("sum(amt)", "[emp_id]='" & emp_id & "' and [type]='" & type & "' and [name]='" & dtg_Cash.Columns(col).HeaderText.Replace("'", "''") & "'").ToString)
        Next
    End Sub

    Sub total()
        dtg_Cash.Rows.Add()
        For col As Integer = 3 To dtg_Cash.ColumnCount - 1
            Dim sum_colwise As Double = 0
            For row As Integer = 0 To dtg_Cash.RowCount - 2
                sum_colwise = sum_colwise + Val(dtg_Cash.Rows(row).Cells(col).Value)
            Next
            dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(sum_colwise, 2)
        Next
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(1).Value = "TOTAL"
        ' A style of its own: under Mono the added rows share one DefaultCellStyle.
        Dim total_style As New DataGridViewCellStyle
        total_style.BackColor = Color.Black
        total_style.SelectionBackColor = Color.Black
        total_style.ForeColor = Color.White
        total_style.SelectionForeColor = Color.White
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle = total_style
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The report's table holds the grid as it stands, one column per grid column.
        tb_for_report = New DataTable
        For Each c As DataGridViewColumn In dtg_Cash.Columns
            tb_for_report.Columns.Add(If(tb_for_report.Columns.Contains(c.HeaderText), "", c.HeaderText))
        Next
        For Each r As DataGridViewRow In dtg_Cash.Rows
            tb_for_report.Rows.Add(r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray())
        Next
        REPORT_HEAD = Label1.Text
        selection_report.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' The whole grid goes to the clipboard, which Report_IN_EXCEL pastes.
            dtg_Cash.SelectAll()
            Clipboard.SetDataObject(dtg_Cash.GetClipboardContent())
            dtg_Cash.ClearSelection()
            Call Report_IN_EXCEL()
        Catch ex As System.Runtime.InteropServices.ExternalException
            Exit Sub
        End Try
    End Sub
    Public Sub Report_IN_EXCEL()
        Try
            Dim savefilename As String
            Dim xlsht As Object
            Dim excelfilepath As String
            Dim xlWb As Excel.Workbook
            excelfilepath = SYS_START_PATH & "\xls\clip_board.xls"

            xlsht = CreateObject("Excel.Application")

            If xlsht Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            With xlsht
                xlWb = .Workbooks.Open(excelfilepath)
                xlWb.Activate()
                .Worksheets(1).Select()
                .Cells(1, 1).Value = MDIParent1.txt_employer.Text
                .Cells(2, 1).Value = Label1.Text

                Dim dataObj As IDataObject = Clipboard.GetDataObject()
                If dataObj.GetDataPresent(DataFormats.Text) Then
                    .Range("A3").PasteSpecial(Excel.XlPasteType.xlPasteAll)
                End If

                Dim tempFolder As String
                tempFolder = Environment.GetEnvironmentVariable("Temp")

                savefilename = tempFolder & "\Deduction_Report_" & Format(Now, "dd-MM-yyyy_hh-mm-ss") & ".xls"
                .ActiveCell.Worksheet.SaveAs(savefilename)
                .Visible = True
                xlWb.Activate()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
