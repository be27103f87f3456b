' Lets the user tick designations for a report, then stores the ticked ids as a comma list in
' Desi_Id_Report_new and opens the next report form. The grid holds the id in column 0, the tick
' in column 1 and the name in column 2. It lists designations held by employees in the chosen
' branches and departments, filtered by the prefix typed in txt_search. Each refill goes through
' ticked_ids, so ticks survive a new search. re_excel writes an attendance register for the chosen
' designations and month into an Excel template, and needs Desi_Id_Report_new to be set first.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Text.RegularExpressions
''' <summary>
''' Job-title picker. Ticks are stored in column 1 as True (-1) or 0/False (unticked), and Next turns
''' them into a comma list of designation ids.
''' </summary>
Public Class all_desi

    Private d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim ds1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")
    Dim a As Integer
    Dim btn_status As String
    Public bMgr As BindingManagerBase
    ''' <summary>
    ''' Designation ids whose ticks must outlive a grid rebuild. fill_grid reads it to re-tick rows,
    ''' and save_ticks is handed it before each rebuild and on Next. Load empties it, so each
    ''' opening of the form starts with no ticks.
    ''' </summary>
    Private ticked_ids As New HashSet(Of String)
    Public tb As New DataTable
    Public dd As New DataTable

    Public Sub New()
        InitializeComponent()
        Call set_theme_in_forms(Me)
    End Sub
    '==========================================================
    Private Sub all_desi_KeyDown( _
       ByVal sender As Object, _
       ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Alt+A and Alt+U tick and untick every row, as the two link labels do. Any other key
        ' jumps to the next designation that starts with that character.
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.A Or Keys.Alt) Then
            For i As Integer = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(i).Cells(1).Value = True
            Next
        ElseIf e.KeyData = (Keys.U Or Keys.Alt) Then
            For i As Integer = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(i).Cells(1).Value = 0
            Next
        Else
            Try
                Dim d As String
                ' A plain letter key converts to its character code, and LCase on both sides makes
                ' the match ignore case. If a key fails to convert or the grid has no current row,
                ' the error goes to the empty Catch and the key does nothing.
                d = Convert.ToChar(e.KeyData)
                ' Searches below the current row first, then wraps to the top. With rows Admin,
                ' Accountant and Clerk and the cursor on Accountant, pressing A finds nothing
                ' below and lands back on Admin.
                For i As Integer = dtg_cash.CurrentRow.Index + 1 To dtg_cash.Rows.Count - 1
                    If LCase(dtg_cash.Rows(i).Cells(2).Value).StartsWith(LCase(d)) Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex = i
                        dtg_cash.Item(2, i).Selected = True
                        dtg_cash.CurrentCell = dtg_cash.Item(2, i)
                        Exit Sub
                    End If
                Next
                For i As Integer = 0 To dtg_cash.Rows.Count - 1
                    If LCase(dtg_cash.Rows(i).Cells(2).Value).StartsWith(LCase(d)) Then
                        dtg_cash.ClearSelection()
                        dtg_cash.FirstDisplayedScrollingRowIndex = i
                        dtg_cash.Item(2, i).Selected = True
                        dtg_cash.CurrentCell = dtg_cash.Item(2, i)
                        Exit Sub
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub all_desi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection must be open before fill_grid uses conn. ticked_ids is cleared before the
        ' first fill so no ticks carry over from an earlier opening.
        Call connection()
        ticked_ids.Clear()
        Call fill_grid()
        Call dis_header(dtg_cash)
    End Sub

    Private Function add_list_params(ByVal command As MySqlCommand, ByVal prefix As String, ByVal list As String) As String
        Dim names As New List(Of String)
        Dim items() As String = Split(list, ",")
        For k As Integer = 0 To items.Length - 1
            names.Add("@" & prefix & k)
            command.Parameters.AddWithValue("@" & prefix & k, Trim(items(k)))
        Next
        Return Join(names.ToArray(), ",")
    End Function

    Sub fill_grid()
        dtg_cash.Rows.Clear()
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("", conn)
        ' Lists only designations that some employee in the chosen branches and departments holds,
        ' once each through group by dm.id, and only those whose name starts with the search text.
        cmd.CommandText = "SELECT dm.id,dm.designation FROM employee_detail e left join designation_master dm on dm.id=e.designation  left join department_master d on d.id=e.department left join branch_master b on b.id=e.branch1  where e.branch1 in (" & add_list_params(cmd, "branch", Branch_Id_Report_new) & ") and e.department in (" & add_list_params(cmd, "dept", Department_Id_Report_new) & ") and dm.designation like @name  group by dm.id "
        cmd.Parameters.AddWithValue("@name", Trim(txt_search.Text) & "%")
        adp.SelectCommand = cmd
        adp.Fill(ds)

        ' The grid is filled from a reader on the same command. Each new row starts unticked with
        ' 0 and becomes True if its id is in ticked_ids.
        reader = cmd.ExecuteReader
        Do While reader.Read
            dtg_cash.Rows.Add()
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(0).Value = reader.Item(0)
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(1).Value = 0
            If ticked_ids.Contains(CStr(reader.Item(0))) Then dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(1).Value = True
            dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(2).Value = reader.Item(1)
        Loop
        reader.Close()
        dtg_cash.Columns(1).Width = 50
    End Sub

    Private Sub dtg_cash_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick
        If e.ColumnIndex = 1 Then
            ' The column is read-only, so ticking happens here, as Booleans (Mono draws only those).
            dtg_cash.CurrentCell.Value = Not CBool(dtg_cash.CurrentCell.Value)
        End If
    End Sub


    Private Sub dtg_cash_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The list is built with a leading comma, for example ",3,7", and Mid(..., 2) below strips
        ' it to "3,7".
        Desi_Id_Report_new = ""
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            ' A ticked cell holds True, which compares equal to -1. Unticked cells hold 0 or False
            ' and are skipped.
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then
                Desi_Id_Report_new = Desi_Id_Report_new & "," & dtg_cash.Rows(i).Cells(0).Value
            End If
        Next
        save_ticks(dtg_cash, ticked_ids)
        ' Adds ids from ticked_ids, which can include designations the current search hides.
        ' Wrapping both sides in commas matches whole ids only: ",13," does not contain ",3,".
        For Each id As String In ticked_ids
            If Not ("," & Desi_Id_Report_new & ",").Contains("," & id & ",") Then
                Desi_Id_Report_new = Desi_Id_Report_new & "," & id
            End If
        Next
        If Desi_Id_Report_new = "" Then
            MsgBox("Select Any Designation", MsgBoxStyle.Critical)
            dtg_cash.Focus()
            Exit Sub
        Else
            Desi_Id_Report_new = Mid(Desi_Id_Report_new, 2)
            ' REPORTVAR chooses the next form. A visible instance is disposed first, so ShowDialog
            ' opens a fresh one.
            If REPORTVAR = "EMP_DETAIL" Then
                If all_employee.Visible Then all_employee.Dispose()
                all_employee.ShowDialog()
            Else
                If selection_report.Visible Then selection_report.Dispose()
                selection_report.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' create_excel returns Nothing when Excel can't be started, and the method stops there.
    ''' Otherwise it fills a copy of the template and saves it.
    ''' </summary>
    Public Sub re_excel()
        Dim obj
        obj = create_excel()

        If obj Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim xlApp2 As Object = obj
        ds = New DataSet
        ds.Clear()
        Dim wb As Excel.Workbook = obj.Workbooks.Open(Application.StartupPath & "\Attendance - Copy.xls")
        wb.Activate()
        xlApp2.Worksheets(1).Select()
        cmd = New MySqlCommand("", conn)
        ' s.month is compared with the combo's zero-based SelectedIndex, not its text. Rows come
        ' sorted by designation, then employee name.
        cmd.CommandText = "SELECT    ' ' as sno,   e.emp_name, e.f_name, d.designation,        s.d1, s.d2, s.d3, s.d4, s.d5, s.d6, s.d7, s.d8, s.d9, s.d10, s.d11, s.d12, s.d13, s.d14, s.d15, s.d16, s.d17, s.d18, s.d19, s.d20, s.d21, s.d22, s.d23, s.d24, s.d25, s.d26, s.d27, s.d28, s.d29, s.d30, s.d31, s.tot_t as tt FROM day_wise s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation where s.month=@month and e.designation in (" & add_list_params(cmd, "desi", Desi_Id_Report_new) & ") order by  d.designation,e.emp_name"
        cmd.Parameters.AddWithValue("@month", Employee_Report.cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "master")
        Dim Row As Integer = 1
        Dim col As Integer
        obj.cells(1, 1) = MDIParent1.txt_employer.Text
        obj.cells(2, 1) = CMP_ADDRESS & " " & CMP_CITY & " " & CMP_State
        obj.cells(5, 1) = "Attendance Register Day or Night For The Month " & Employee_Report.cmb_month.Text
        ' Header text fills rows 1, 2 and 5. Data row n lands on sheet row n + 6.
        Row = 7
        col = 1
        Dim pwindow As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        Dim IncrementValue As Double = 5
        ' The query returns 36 columns, so each adds 95 / 35 ≈ 2.71 percent to the starting 5.
        ' After 36 passes that reaches about 102.7, hence the cap at 100.
        Dim ValuePerIncrement = ((100 - 5) / Val(ds.Tables("master").Columns.Count - 1))
        ' Writes one column at a time. On the first pass the blank sno column overwrites the
        ' serial number in sheet column 1. Later passes write Row - 6 there again, so column 1
        ' ends with 1, 2, 3 and so on.
        For inkl As Integer = 0 To ds.Tables("master").Columns.Count - 1
            IncrementValue = IncrementValue + ValuePerIncrement
            If IncrementValue > 100 Then
                IncrementValue = 100
            End If
            pwindow.UpdateProgress(CInt(Math.Round(IncrementValue)), "Generating Excel is " & Math.Round(IncrementValue) & "% complete...")
            Row = 7
            For inij As Integer = 0 To ds.Tables("master").Rows.Count - 1
                xlApp2.Cells(Row, 1).Value = Row - 6
                xlApp2.Cells(Row, col).Value = ds.Tables("master").Rows(inij).ItemArray(inkl)
                Row = Row + 1
            Next
            col = col + 1
        Next
        pwindow.Close()
        Dim r As String
        Dim File As String
        r = Environment.GetEnvironmentVariable("Temp")
        ' The file name carries a timestamp, for example
        ' Attendance_Register_05-03-2024_14-15-09.xls. HH is the 24-hour clock.
        File = r & "\Attendance_Register_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
        ' Saves under the temp folder, then shows Excel to the user with the workbook active.
        xlApp2.ActiveCell.Worksheet.SaveAs(File)
        obj.Visible = True
        wb.Activate()
        xlApp2 = Nothing
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(1).Value = True
        Next
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            ' Unticks with 0 rather than False. Next and CellClick both read 0 as unticked.
            dtg_cash.Rows(i).Cells(1).Value = 0
        Next
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' The grid and ticked_ids go to save_ticks before fill_grid clears the grid, so the
        ' rebuilt rows can be re-ticked from ticked_ids.
        save_ticks(dtg_cash, ticked_ids)
        Call fill_grid()
    End Sub
End Class
