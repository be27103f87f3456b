' Lets the user tick employees in a grid and then runs the report chosen by the global REPORTVAR
' on them. fill_grid lists id, code and name rows for the current search prefix. ticked_ids
' carries ticks across refills, so changing the search text does not lose them. Button1 joins the
' ticked ids into the comma list Employee_Id_Report_new. Both Excel exports here put that list
' into their SQL, so it must be set before they run. Each export opens a template from the startup
' folder, fills it from MySQL and saves a timestamped copy.
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.Data.OleDb.OleDbDataAdapter
Public Class all_employee
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds, ds_1, ds1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")
    Dim a As Integer

    Dim btn_status As String
    Public bMgr As BindingManagerBase
    Public tb As New DataTable
    Public dd As New DataTable
    Dim tb1 As New DataTable
    ''' <summary>
    ''' Employee ids, as strings from column 0, whose tick must outlive a refill. fill_grid re-ticks
    ''' rows whose id is here, and Button1 adds every id in it to the selection.
    ''' </summary>
    Private ticked_ids As New HashSet(Of String)
    Private Sub all_employee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.A Or Keys.Alt) Then
            For i As Integer = 0 To Me.dtg_cash.Rows.Count() - 1
                Me.dtg_cash.Rows(i).Cells(1).Value() = True
            Next
        ElseIf e.KeyData = (Keys.U Or Keys.Alt) Then
            For i As Integer = 0 To Me.dtg_cash.Rows.Count() - 1
                Me.dtg_cash.Rows(i).Cells(1).Value() = 0
            Next
        Else
            ' Any other key jumps to the next employee whose name (column 3) starts with that
            ' key's character. It searches below the current row first, then wraps to the top. For
            ' example, with the current row at 4 and matches at rows 2 and 7, the key selects row
            ' 7, and pressing it again selects row 2.
            Try
                Dim s As String
                ' Converts the Keys value itself, so letter keys give their upper-case character
                ' (Keys.A is 65, "A"), and LCase on both sides makes the match case-insensitive. A
                ' key combined with a modifier has a code beyond the Char range and throws; a grid
                ' with no current row also throws, and the Catch turns both into a silent return.
                s = Convert.ToChar(e.KeyData)
                For i As Integer = dtg_cash.CurrentRow.Index + 1 To dtg_cash.Rows.Count - 1
                    If LCase(dtg_cash.Rows(i).Cells(3).Value).StartsWith(LCase(s)) Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex = i
                        dtg_cash.Rows(i).Cells(3).Selected = True
                        dtg_cash.CurrentCell = dtg_cash.Rows(i).Cells(3)
                        Exit Sub

                    End If
                Next
                ' The wrapping pass also reaches the current row, so if that row is the only match
                ' the selection stays where it is.
                For i As Integer = 0 To dtg_cash.Rows.Count - 1
                    If LCase(dtg_cash.Rows(i).Cells(3).Value).StartsWith(LCase(s)) Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex = i
                        dtg_cash.Rows(i).Cells(3).Selected = True
                        dtg_cash.CurrentCell = dtg_cash.Rows(i).Cells(3)
                        Exit Sub
                    End If
                Next
            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The theme is applied after InitializeComponent because it works on the controls that call
    ''' creates.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call set_theme_in_forms(Me)
    End Sub
    Private Sub all_employee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        connection()
        ' Ticks from an earlier showing of the form are dropped, so a new selection starts empty.
        ticked_ids.Clear()
        fill_grid()
        dis_header(Me.dtg_cash)
    End Sub
    ''' <summary>
    ''' Rebuilds the grid as id (column 0), tick (1), code (2) and name (3), listing only employees
    ''' whose name starts with the trimmed search text. The query depends on REPORTVAR.
    ''' </summary>
    Sub fill_grid()
        Me.dtg_cash.Rows.Clear()
        ds = New DataSet()
        ds.Clear()
        ' For Pay_Slip, only employees whose leave_date equals the 1900-01-01 value bound below
        ' are listed. Department index 0 drops the department filter instead of matching a
        ' department.
        If REPORTVAR = "Pay_Slip" Then
            If Employee_Report.cmd_dept.SelectedIndex <> 0 Then
                cmd = New MySqlCommand("select emp_id, emp_code, emp_name from employee_detail where department=@department and leave_date=@leave_date and emp_name like @name order by emp_name ", conn)
                cmd.Parameters.AddWithValue("@department", Employee_Report.cmd_dept.SelectedValue)
            Else
                cmd = New MySqlCommand("select emp_id, emp_code, emp_name from employee_detail where emp_name like @name and leave_date=@leave_date order by emp_name ", conn)
            End If
        ElseIf REPORTVAR = "EMP_DETAIL" Then
            ' The branch, department and designation id lists are written straight into the SQL
            ' text. Each must therefore be a non-empty comma list, or the IN clause has no values.
            cmd = New MySqlCommand("select emp_id, emp_code, emp_name from employee_detail e where e.branch1 in (" & Branch_Id_Report_new & ") and e.department in (" & Department_Id_Report_new & ") and e.designation in (" & Desi_Id_Report_new & ") and emp_name like @name order by emp_name ", conn)

        ElseIf REPORTVAR = "Upload_kyc" Then
            ' The "+0" makes MySQL compare emp_code as a number, so code 10 sorts after 9 rather
            ' than after 1. Upload_kyc lists only employees that have a uan.
            cmd = New MySqlCommand("select emp_id, emp_code, emp_name from employee_detail where emp_name like @name and uan is not null order by emp_code+0", conn)

        Else
            cmd = New MySqlCommand("select emp_id, emp_code, emp_name from employee_detail where emp_name like @name order by emp_code+0", conn)
        End If
        ' Day and month are both 1, so the date parses the same under either day/month order.
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        ' The trailing % makes this a prefix match, so an empty search box lists every named
        ' employee.
        cmd.Parameters.AddWithValue("@name", Trim(txt_search.Text) & "%")
        adp.SelectCommand = cmd
        adp.Fill(ds)
        reader = cmd.ExecuteReader
        While reader.Read = True
            Me.dtg_cash.Rows.Add()
            Me.dtg_cash.Rows(Me.dtg_cash.Rows.Count - 1).Cells(0).Value = reader.Item(0)
            ' Each row starts unticked as 0 and becomes True only if its id is in ticked_ids, so
            ' ticks follow the employee rather than the row position.
            Me.dtg_cash.Rows(Me.dtg_cash.Rows.Count - 1).Cells(1).Value = 0
            If ticked_ids.Contains(CStr(reader.Item(0))) Then Me.dtg_cash.Rows(Me.dtg_cash.Rows.Count - 1).Cells(1).Value = True
            Me.dtg_cash.Rows(Me.dtg_cash.Rows.Count - 1).Cells(2).Value = reader.Item(1)
            Me.dtg_cash.Rows(Me.dtg_cash.Rows.Count - 1).Cells(3).Value = reader.Item(2)
        End While
        ' The reader is closed so that conn can run the next command, such as the next refill.
        reader.Close()
        Me.dtg_cash.Columns(1).Width = 50
        Me.dtg_cash.Columns(2).Width = 100
    End Sub
    ''' <summary>
    ''' Writes the esi and document number (documenttype 'A') of each selected employee into a copy
    ''' of the IPAdhaarNumbers.xls template, then shows it in Excel.
    ''' </summary>
    Sub Employee_List_to_excel()

        Dim oExcel As Object = Nothing

        Try

            Dim filepath As String

            Dim i, J As Integer

            i = 27 'first row.

            Dim oBook As Microsoft.Office.Interop.Excel.Workbook

            Dim oSheet As Object


            'Start a new workbook.

            oExcel = CreateObject("Excel.Application")

            If oExcel Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' oSheet holds the Excel application itself, so its Cells and Worksheets calls act on
            ' the active workbook and its active sheet.
            oSheet = oExcel

            oBook = oExcel.Workbooks.Open(Application.StartupPath & "\IPAdhaarNumbers.xls")
            oBook.Activate()

            oSheet.Worksheets(1).Select()
            oSheet.Cells(1, 1).Value = MDIParent1.txt_employer.Text
            ds = New DataSet
            ds.Clear()
            ' Rows whose esi is blank or '0', or whose document number is blank, are left out. The
            ' sheet can therefore have fewer rows than employees ticked.
            cmd = New MySqlCommand("select esi,documentnumber as adhar_no from employee_detail  where esi<>'' and esi<>'0' and documenttype='A' and documentnumber<>'' and emp_id in (" & Employee_Id_Report_new & ")", conn)

            adp.SelectCommand = cmd
            adp.Fill(ds, "std")
            ' Row 1 holds the employer name, so data starts at row 2.
            J = 2
            For I = 0 To ds.Tables("std").Rows.Count - 1
                oSheet.Cells(J, 1).Value = ds.Tables("std").Rows(I).Item("esi").ToString
                oSheet.Cells(J, 2).Value = ds.Tables("std").Rows(I).Item("adhar_no").ToString
                J = J + 1
            Next

            filepath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
            Dim file As String = filepath & "\Employee_List_ " & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".xls"

            ' SaveAs writes the filled workbook to the desktop under a timestamped name. The
            ' template in the startup folder is left as it was.
            oSheet.ActiveCell.Worksheet.SaveAs(file)
            oSheet = Nothing

            'Make visible the instance of Excel we created

            oExcel.Visible = True

            oBook.Activate()
        Catch ex As Exception
            ' This closes only the Excel instance started here.
            quit_excel(oExcel)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub


    Private Sub dtg_cash_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick

        ' The grid and this column are read-only, so ticks are toggled here in code, as Booleans:
        ' Mono's check box draws only those, and True compares equal to -1.
        If e.ColumnIndex = 1 Then
            dtg_cash.CurrentCell.Value = Not CBool(dtg_cash.CurrentCell.Value)
        End If
    End Sub

    Private Sub dtg_cash_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If REPORTVAR = "Multiple_Uan" Then
            MsgBox("Only First 15 Employees Are Selected for Registration", MsgBoxStyle.Information)
        End If
        Employee_Id_Report_new = ""
        ' Each ticked id is added with a leading comma: ticks on ids 5 and 12 give ",5,12", and
        ' the Mid call below strips the first comma to leave "5,12".
        For i As Integer = 0 To Me.dtg_cash.Rows.Count() - 1
            ' A ticked row holds True (-1), from a click, Alt+A or Select All. A value of 1 is also
            ' accepted as ticked.
            If Me.dtg_cash.Rows(i).Cells(1).Value() = -1 Or Me.dtg_cash.Rows(i).Cells(1).Value() = 1 Then
                Employee_Id_Report_new = Employee_Id_Report_new & "," & Me.dtg_cash.Rows(i).Cells(0).Value()

            End If
        Next
        save_ticks(dtg_cash, ticked_ids)
        ' The set can also hold ids ticked under an earlier search that the current grid no longer
        ' shows. Adding them keeps those employees in the selection.
        For Each id As String In ticked_ids
            ' Wrapping both sides in commas matches whole ids only. For id 3 and the list
            ' ",12,34", the string ",,12,34," does not contain ",3,", so 3 is appended; a plain
            ' match on "3" would have hit 34.
            If Not ("," & Employee_Id_Report_new & ",").Contains("," & id & ",") Then
                Employee_Id_Report_new = Employee_Id_Report_new & "," & id
            End If
        Next
        ' An empty list means no row is ticked and the set added nothing.
        If Employee_Id_Report_new = "" Then
            MsgBox("Select Any Employee", MsgBoxStyle.Critical) : Me.dtg_cash.Focus() : Exit Sub
        End If

        Employee_Id_Report_new = Mid(Employee_Id_Report_new, 2)

        ' Each report value opens its own form modally or runs an Excel export. EMP_DETAIL and
        ' bulk_adhar both use Employee_List_to_excel.
        If REPORTVAR = "Salary_Register" Then
            Dim a As New grid_salary_register
            a.ShowDialog()

        ElseIf REPORTVAR = "Deduc_Report" Then
            Dim a As New grid_deduction
            a.ShowDialog()

        ElseIf REPORTVAR = "EPF_Register" Then
            Dim a As New grid_epf_register
            a.ShowDialog()
        ElseIf REPORTVAR = "Pay_Slip" Then

            Dim a As New grid_pay_slip_comb
            a.ShowDialog()
        ElseIf REPORTVAR = "Compu" Then

            Dim a As New grid_computation
            a.ShowDialog()

        ElseIf REPORTVAR = "Compu_annu" Then

            Dim a As New grid_computation_annual
            a.ShowDialog()
        ElseIf REPORTVAR = "Compu_annu_new" Then

            Dim a As New grid_computation_annual_new
            a.ShowDialog()
        ElseIf REPORTVAR = "Atten_Register" Then

            Call re_excel()

        ElseIf REPORTVAR = "Total_Summ" Then

            all_Dept.ShowDialog()
        ElseIf REPORTVAR = "Upload_kyc" Then

            Dim a As New kyc_text_file
            a.ShowDialog()
        ElseIf REPORTVAR = "EMP_DETAIL" Then

            Call Employee_List_to_excel()
        ElseIf REPORTVAR = "Atten_Register" Then

            Call re_excel()

        ElseIf REPORTVAR = "attendance Register" Or REPORTVAR = "attendance Register Speciman" Then
            Dim emp As New grid_attend_register
            emp.ShowDialog()
        ElseIf REPORTVAR = "Multiple_Uan" Then
            Dim uan_upload As New Upload_uan_sign
            uan_upload.ShowDialog()

        ElseIf REPORTVAR = "bulk_adhar" Then
            Employee_List_to_excel()
        ElseIf REPORTVAR = "Epf_Annexure" Then
            ' Epf_Annexure opens text_file_epf as a modeless MDI child, so this handler returns at
            ' once.
            text_file_epf.MdiParent = MDIParent1
            text_file_epf.Show()
        Else
            ' ShowDialog cannot be called on a form that is already visible. A visible
            ' selection_report default instance is therefore disposed, and naming it again gives a
            ' fresh instance.
            If selection_report.Visible Then selection_report.Dispose()
            selection_report.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Fills a copy of the Attendance - Copy.xls template with one row per selected employee for
    ''' the month chosen in Employee_Report. It then saves the copy to the Temp folder and shows
    ''' Excel.
    ''' </summary>
    Public Sub re_excel()
        Dim oExcel As Object = CreateObject("Excel.Application")

        Dim oBook As Microsoft.Office.Interop.Excel.Workbook

        Dim oSheet As Object

        If oExcel Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)

            Exit Sub
        End If


        oSheet = oExcel

        Dim p As ProgressWaitForm = Nothing
        Try
        ds = New DataSet
        ds.Clear()

        oBook = oExcel.Workbooks.Open(Application.StartupPath & "\Attendance - Copy.xls")


        oBook.Activate()


        oSheet.Worksheets(1).Select()


        ' Returns 36 columns in sheet order: a blank sno, the name, f_name, designation, the 31
        ' day columns and the total tt, sorted by designation and then name.
        cmd = New MySqlCommand("SELECT " & _
                        "   ' ' as sno,  e.emp_name, e.f_name, d.designation, " & _
                        "       s.d1, s.d2, s.d3, s.d4, s.d5, s.d6, s.d7, s.d8, s.d9, s.d10, s.d11, s.d12, s.d13, s.d14, s.d15, s.d16, s.d17, s.d18, s.d19, s.d20, s.d21, s.d22, s.d23, s.d24, s.d25, s.d26, s.d27, s.d28, s.d29, s.d30, s.d31, s.tot_t as tt " & _
                        "FROM day_wise s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation where s.month=@month and s.emp_id in (" & Employee_Id_Report_new & ") order by " & _
                        " d.designation,e.emp_name", conn)
        ' The month is passed as the combo box's list position, while its text goes into the sheet
        ' title below.
        cmd.Parameters.AddWithValue("@month", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "master")


        Dim i, j As Integer


        i = 1


        oExcel.cells(1, 1) = MDIParent1.txt_employer.Text
        oExcel.cells(2, 1) = CMP_ADDRESS & " " & CMP_CITY & " " & CMP_State
        oExcel.cells(5, 1) = "Attendance Register Day or Night For The Month " & Employee_Report.cmb_month.Text

        ' Data starts on row 7, below the title rows 1, 2 and 5. Sheet column j follows result
        ' column c, so the sheet is filled one column at a time.
        i = 7
        j = 1

        p = ProgressWaitForm.ShowProgress(Me)

        Dim progress As Double = 5
        ' Progress starts at 5 and gains 95/(columns-1) per column. With 36 columns that is about
        ' 2.71, so it passes 100 at the last column and the cap holds it at 100.
        Dim progress_factor As Double = (95 / Val(ds.Tables("master").Columns.Count - 1))
        For c = 0 To ds.Tables("master").Columns.Count - 1
            progress += progress_factor
            If progress > 100 Then progress = 100
            p.UpdateProgress(CInt(Math.Round(progress)), "Generating Excel is " & Math.Round(progress) & "% complete...")
            i = 7
            For r = 0 To ds.Tables("master").Rows.Count - 1

                ' Column 1 gets the serial number on every pass. The first pass (j = 1) overwrites
                ' it with the blank sno, and each later pass writes it back, so the finished sheet
                ' shows 1, 2, 3 from row 7 down.
                oSheet.Cells(i, 1).Value = i - 6
                oSheet.Cells(i, j).Value = ds.tables("master").Rows(r).ItemArray(c)
                i = i + 1

            Next
            j += 1

        Next

        p.Close()
        p = Nothing


        Dim filepath As String = System.Environment.GetEnvironmentVariable("Temp")
        Dim file As String = filepath & "\Attendance_Register_" & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".xls"
        oSheet.ActiveCell.Worksheet.SaveAs(file)

        'Make visible the instance of Excel we created

        oExcel.Visible = True


        oBook.Activate()

        oSheet = Nothing
        Catch ex As Exception
            ' The progress form and the Excel instance are closed so that neither is left open
            ' after a failure.
            If p IsNot Nothing Then p.Close()
            quit_excel(oExcel)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For i As Integer = 0 To Me.dtg_cash.Rows.Count() - 1
            ' Select All writes True, the same value a click or Alt+A gives, and Button1 reads it
            ' as -1.
            Me.dtg_cash.Rows(i).Cells(1).Value() = True
        Next
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For i As Integer = 0 To Me.dtg_cash.Rows.Count() - 1
            Me.dtg_cash.Rows(i).Cells(1).Value() = 0
        Next

    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' save_ticks is given the grid before fill_grid clears it. fill_grid then re-ticks rows
        ' whose id is in ticked_ids, and every keystroke reruns the query.
        save_ticks(dtg_cash, ticked_ids)
        Call fill_grid()

    End Sub
End Class
