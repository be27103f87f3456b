' Builds an on-screen EPF register for the chosen employees and exports it to Excel. When the form
' is first shown, fill_header lays out four identity columns and then a block of four columns per
' month starting from March. fill_grid then appends two total columns and places each salary
' record into its month block, and total adds a summary row. Cells are written by position, so the
' header layout, the month mapping in get_mon_in_dtg and the total columns at the far end must
' stay in step. Export copies the whole grid through the clipboard and pastes it into a template
' workbook opened in Excel.
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Public Class grid_epf_register

    ''' <summary>
    ''' Command, data set, adapter and reader are form-level and are reused by fill_grid;
    ''' Report_IN_EXCEL also resets ds.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader

    Private Sub grid_epf_register_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    ''' <summary>
    ''' If connection() returns False the form closes. Otherwise the form covers the primary screen
    ''' less 50 pixels of height, and its title uses the month chosen on Employee_Report and the
    ''' year on MDIParent1, so both must hold values before this form opens.
    ''' </summary>
    Private Sub grid_epf_register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
        Else
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
            Me.Location = New Point(0, 0)
            Label1.Text = "EPF Register For The Month of " & Employee_Report.cmb_month.Text & ", " & MDIParent1.txt_year.Text
        End If
    End Sub
    ''' <summary>
    ''' Builds a date in year 1 and formats it with "MMM", which gives the current culture's short
    ''' month name, for example "Mar" for 3 under English cultures. A number outside 1 to 12 makes
    ''' the DateTime constructor throw, and the catch then returns an empty string, so the header
    ''' would read just "(Wage)".
    ''' </summary>
    Private Function GetMonthName(ByVal monthNum As Integer) As String
        Try
            Dim dateObj As New DateTime(1, monthNum, 1)
            Dim monthName As String = dateObj.ToString("MMM")
            Return monthName
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' fill_grid writes cells by this column order: index 0 is the hidden Emp Id, 1 Code, 2
    ''' Employee Name and 3 PF No. From index 4 comes a block of four per month: Wage, 10% or 12%,
    ''' 8.33% and 3.67%. March to September are always added, and Full Year appends October to
    ''' December and then January and February, giving 52 columns before the totals instead of 32.
    ''' </summary>
    Sub fill_header()
        With dtg_Cash
            Dim dc = New DataGridViewTextBoxColumn
            With dc
                .HeaderText = "Emp Id"
                .Visible = False
            End With
            .Columns.Add(dc)

            dc = New DataGridViewTextBoxColumn
            With dc
                .HeaderText = "Code"
            End With
            .Columns.Add(dc)

            dc = New DataGridViewTextBoxColumn
            With dc
                .HeaderText = "Employee Name"
            End With
            .Columns.Add(dc)

            dc = New DataGridViewTextBoxColumn
            With dc
                .HeaderText = "PF No."
            End With
            .Columns.Add(dc)

            For i = 3 To 9
                dc = New DataGridViewTextBoxColumn
                With dc
                    .HeaderText = GetMonthName(i) & "(Wage)"
                End With
                .Columns.Add(dc)
                dc = New DataGridViewTextBoxColumn
                With dc
                    ' For firm type "Brick" the second column of each block is titled 10% and the
                    ' two split columns are hidden. They are still created, so every month block
                    ' keeps four positions.
                    If SYS_FIRM_TYPE = "Brick" Then
                        .HeaderText = GetMonthName(i) & "(10%)"
                    Else
                        .HeaderText = GetMonthName(i) & "(12%)"
                    End If
                End With
                .Columns.Add(dc)
                dc = New DataGridViewTextBoxColumn
                With dc
                    .HeaderText = GetMonthName(i) & "(8.33%)"
                    If SYS_FIRM_TYPE = "Brick" Then
                        .Visible = False
                    Else
                        .Visible = True
                    End If
                End With
                .Columns.Add(dc)
                dc = New DataGridViewTextBoxColumn
                With dc
                    .HeaderText = GetMonthName(i) & "(3.67%)"
                    If SYS_FIRM_TYPE = "Brick" Then
                        .Visible = False
                    Else
                        .Visible = True
                    End If
                End With
                .Columns.Add(dc)
            Next
            ' Any value other than "Full Year" leaves only the seven months from March, so
            ' fill_grid must skip later months in that case.
            If Employee_Report.cmb_type.Text = "Full Year" Then
                For i = 10 To 12
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        .HeaderText = GetMonthName(i) & "(Wage)"
                    End With
                    .Columns.Add(dc)
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        If SYS_FIRM_TYPE = "Brick" Then
                            .HeaderText = GetMonthName(i) & "(10%)"
                        Else
                            .HeaderText = GetMonthName(i) & "(12%)"
                        End If
                    End With
                    .Columns.Add(dc)
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        .HeaderText = GetMonthName(i) & "(8.33%)"
                        If SYS_FIRM_TYPE = "Brick" Then
                            .Visible = False
                        Else
                            .Visible = True
                        End If
                    End With
                    .Columns.Add(dc)
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        .HeaderText = GetMonthName(i) & "(3.67%)"
                        If SYS_FIRM_TYPE = "Brick" Then
                            .Visible = False
                        Else
                            .Visible = True
                        End If
                    End With
                    .Columns.Add(dc)
                Next
                For i = 1 To 2
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        .HeaderText = GetMonthName(i) & "(Wage)"
                    End With
                    .Columns.Add(dc)
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        If SYS_FIRM_TYPE = "Brick" Then
                            .HeaderText = GetMonthName(i) & "(10%)"
                        Else
                            .HeaderText = GetMonthName(i) & "(12%)"
                        End If
                    End With
                    .Columns.Add(dc)
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        .HeaderText = GetMonthName(i) & "(8.33%)"
                        If SYS_FIRM_TYPE = "Brick" Then
                            .Visible = False
                        Else
                            .Visible = True
                        End If
                    End With
                    .Columns.Add(dc)
                    dc = New DataGridViewTextBoxColumn
                    With dc
                        .HeaderText = GetMonthName(i) & "(3.67%)"
                        If SYS_FIRM_TYPE = "Brick" Then
                            .Visible = False
                        Else
                            .Visible = True
                        End If
                    End With
                    .Columns.Add(dc)
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Order matters here: fill_header builds the month columns, fill_grid appends the two total
    ''' columns after them and fills the rows, and the totals are summed from what is then present.
    ''' </summary>
    Private Sub grid_epf_register_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call fill_header()
        Call fill_grid()
        Call dis_header(Me.dtg_Cash)
    End Sub
    ''' <summary>
    ''' Maps a calendar month to its block number in a year running March to February. Months 3 to
    ''' 12 become 1 to 10, and any other value gets 10 added, so 1 becomes 11 and 2 becomes 12.
    ''' Multiplied by 4 this gives the block's first cell, for example March 1 × 4 = 4 and February
    ''' 12 × 4 = 48, matching fill_header.
    ''' </summary>
    Public Function get_mon_in_dtg(ByVal mon_idx As Integer) As Integer
        If mon_idx >= 3 And mon_idx <= 12 Then
            get_mon_in_dtg = mon_idx - 2
        Else
            get_mon_in_dtg = mon_idx + 10
        End If
    End Function
    ''' <summary>
    ''' Joins sal_gen with employee_detail for the ids in Employee_Id_Report_new whose epf_status is
    ''' 'Yes', sorted by employee name, and reads the result record by record. A new grid row starts
    ''' whenever emp_name differs from the previous placed record's, so the sort keeps each
    ''' employee's months together on one row.
    ''' </summary>
    Sub fill_grid()
        Dim incoming_name_chk As String = ""
        Dim tot_mon, tot_tot_mon As Double
        tot_mon = 0
        tot_tot_mon = 0
        With dtg_Cash
            ' The two total columns are added after all month columns, so ColumnCount - 2 and
            ' ColumnCount - 1 address Total Wage and Total PF in every later step.
            Dim dc = New DataGridViewTextBoxColumn
            With dc
                .HeaderText = "Total Wage"
            End With
            .Columns.Add(dc)

            dc = New DataGridViewTextBoxColumn
            With dc
                .HeaderText = "Total PF"
            End With
            .Columns.Add(dc)
        End With
        Dim idx As Integer
        ds = New DataSet : ds.Clear()
        ' Employee_Id_Report_new is inserted straight into the SQL text, so it must already hold a
        ' comma-separated list of ids.
        cmd = New MySqlCommand("select e.emp_id, e.emp_code, e.emp_name, e.epf, s.epf_sal, s.ot, s.ett, s.tss, mon from sal_gen s left join employee_detail e on e.emp_id=s.emp_id where e.emp_id in (" & Employee_Id_Report_new & ") and e.epf_status='Yes' order by e.emp_name", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds)
        reader = cmd.ExecuteReader
        While reader.Read = True
            If incoming_name_chk = reader("emp_name").ToString Then
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(dtg_Cash.ColumnCount - 2).Value = tot_mon
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(dtg_Cash.ColumnCount - 1).Value = tot_tot_mon
            End If
            idx = 0
            idx = get_mon_in_dtg(Val(reader("mon").ToString))
            ' In Half Year mode, records for October to February (blocks 8 to 12) are skipped.
            If Employee_Report.cmb_type.Text = "Half Year" And idx >= 8 And idx <= 12 Then

            Else
                ' The block starts at idx × 4. The record's epf_sal, ot, ett and tss fill it in
                ' that order, matching Wage, 12% or 10%, 8.33% and 3.67% in the header.
                idx = idx * 4
                If incoming_name_chk <> reader("emp_name").ToString Then
                    dtg_Cash.Rows.Add()
                    ' Running totals restart with each new employee row.
                    tot_mon = 0
                    tot_tot_mon = 0
                    dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(0).Value = reader("emp_id").ToString
                    dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(1).Value = reader("emp_code").ToString
                    dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(2).Value = reader("emp_name").ToString
                    dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(3).Value = reader("epf").ToString
                End If


                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(idx).Value = reader("epf_sal").ToString
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(idx + 1).Value = reader("ot").ToString
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(idx + 2).Value = reader("ett").ToString
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(idx + 3).Value = reader("tss").ToString

                ' Total Wage sums epf_sal and Total PF sums ot over the months placed so far. For
                ' example, March with 15000 and 1800 and April with 15000 and 1800 give 30000 and
                ' 3600. Both totals are rewritten on every record, so the row's last record leaves
                ' the final figures.
                tot_mon = tot_mon + Val(reader("epf_sal").ToString)
                tot_tot_mon = tot_tot_mon + Val(reader("ot").ToString)
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(dtg_Cash.ColumnCount - 2).Value = tot_mon
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(dtg_Cash.ColumnCount - 1).Value = tot_tot_mon
                ' Set only for placed records, so a skipped Half Year record neither starts nor
                ' ends an employee row.
                incoming_name_chk = reader("emp_name").ToString
            End If
        End While
        reader.Close()
        ' Runs after the reader is closed and appends the summary row below all employee rows.
        Call total()
        With dtg_Cash
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With
    End Sub
    ''' <summary>
    ''' Appends one row, then fills every column from 4 to the last, which covers all month cells
    ''' and both totals, with that column's sum over all rows. Val turns cell text into numbers and
    ''' counts non-numeric text as 0. Column 1 of the row gets "TOTAL", and the row is drawn white
    ''' on black, also when selected.
    ''' </summary>
    Sub total()
        Dim sum_colwise As Double
        dtg_Cash.Rows.Add()

        Dim cnt_clm_st As Integer = 4
        Dim cnt_clm_ed As Integer = dtg_Cash.Columns.Count - 1
        For col As Integer = cnt_clm_st To cnt_clm_ed
            sum_colwise = 0

            For row As Integer = 0 To dtg_Cash.Rows.Count - 1
                sum_colwise = sum_colwise + Val(dtg_Cash.Rows(row).Cells(col).Value)
            Next
            ' Columns 4 to 11 are rounded to 2 decimals and later columns to whole numbers. For
            ' example, 1234.567 shows as 1234.57 in column 10 and 1235 in column 12.
            If col <= 11 Then
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(Val(sum_colwise), 2)
            Else
                dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(col).Value = Math.Round(Val(sum_colwise), 0)
            End If
        Next
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).Cells(1).Value = "TOTAL"
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.BackColor = Color.Black
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.SelectionBackColor = Color.Black
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.ForeColor = Color.White
        dtg_Cash.Rows(dtg_Cash.RowCount - 1).DefaultCellStyle.SelectionForeColor = Color.White
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Remembers the row of the first selected cell, copies the whole grid to the clipboard,
    ''' restores a selection on that row and then exports. The GoTo leaves the loop on its first
    ''' pass, and with nothing selected the remembered row stays 0. Only ExternalException, which
    ''' clipboard access can raise, is caught here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim rowIdxOfFirstCell As Integer
            Dim colIdxOfFirstCell As Integer
            For i As Integer = 0 To Me.dtg_Cash.SelectedCells.Count - 1
                rowIdxOfFirstCell = CInt(Me.dtg_Cash.SelectedCells(i).RowIndex.ToString)
                colIdxOfFirstCell = CInt(Me.dtg_Cash.SelectedCells(i).ColumnIndex.ToString)
                GoTo jmp
            Next
jmp:
            dtg_Cash.SelectAll()
            ' SelectAll makes GetClipboardContent cover the whole grid rather than just the user's
            ' selection.
            Clipboard.SetDataObject(dtg_Cash.GetClipboardContent())
            dtg_Cash.ClearSelection()

            ' The current cell is set in column 1, the Code column, because column 0 is hidden and
            ' a hidden cell cannot become current.
            dtg_Cash.CurrentCell = dtg_Cash(1, rowIdxOfFirstCell)
            dtg_Cash.Rows(rowIdxOfFirstCell).Selected = True
            Call Report_IN_EXCEL()
        Catch ex As System.Runtime.InteropServices.ExternalException
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
       
    End Sub
    ''' <summary>
    ''' Starts Excel by late binding and opens the template clip_board.xls under SYS_START_PATH\xls.
    ''' It writes the employer name into A1 and the register title into A2, then pastes the
    ''' clipboard from A3 down, so the clipboard must already hold the grid copy made by
    ''' Button3_Click. The sheet is then saved under a new timestamped name in the Temp folder,
    ''' which leaves the template file unchanged, and Excel is made visible.
    ''' </summary>
    Public Sub Report_IN_EXCEL()
        Dim xlsht As Object = Nothing
        Try
            Dim savefilename As String
            Dim excelfilepath As String
            Dim xlWb As Excel.Workbook 'Microsoft.Office.Interop.Excel.Workbook
            excelfilepath = SYS_START_PATH & "\xls\clip_board.xls"

            xlsht = CreateObject("Excel.Application")

            If xlsht Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            With xlsht
                ds = New DataSet
                ds.Clear()
                xlWb = .Workbooks.Open(excelfilepath)
                xlWb.Activate()
                .Worksheets(1).Select()
                .Cells(1, 1).Value = MDIParent1.txt_employer.Text
                .Cells(2, 1).Value = Label1.Text

                Dim dataObj As IDataObject = Clipboard.GetDataObject()
                ' If the clipboard holds no text, nothing is pasted and the saved sheet holds only
                ' the two heading cells.
                If dataObj.GetDataPresent(DataFormats.Text) Then
                    .Range("A3").PasteSpecial(Excel.XlPasteType.xlPasteAll)
                End If

                Dim tempFolder As String
                tempFolder = Environment.GetEnvironmentVariable("Temp")

                ' The name carries day, month, year, hour, minute and second, so repeated exports
                ' land in separate files unless two happen within the same second.
                savefilename = tempFolder & "\Salary_Register_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
                .ActiveCell.Worksheet.SaveAs(savefilename)
                .Visible = True
                xlWb.Activate()

            End With
        Catch ex As Exception
            ' On any failure the Excel object is passed to quit_excel before the message is shown.
            quit_excel(xlsht)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
