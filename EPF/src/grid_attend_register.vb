Imports MySql.Data.MySqlClient

''' <summary>
''' Attendance register from day_wise: the day codes and the day totals, week offs included, of the
''' employees picked in all_employee for the month chosen in Employee_Report.
''' </summary>
Public Class grid_attend_register

    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ' The day_wise totals after d1 to d31 and their headers (tot_l holds absent days, tot_s week
    ' offs).
    Dim tot_cols() As String = {"tot_p", "tot_l", "tot_s", "tot_cl", "tot_el", "tot_sl", "tot_fl", "tot_lwi", "tot_t"}
    ''' <summary>
    ''' Header i names column 36 + i, which fill_grid fills from tot_cols(i), so tot_heads and
    ''' tot_cols must keep the same length and order.
    ''' </summary>
    Dim tot_heads() As String = {"P", "A", "W/Off", "CL", "EL", "SL", "FL", "LWI", "Total"}

    Private Sub grid_attend_register_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub grid_attend_register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If connection() returns False the form closes here, before any column or row is built.
        If connection() = False Then
            Me.Close()
        Else
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 50
            Me.Location = New Point(0, 0)
            ' This text is also the heading that Button3 writes above the exported grid.
            Label1.Text = "Attendance Register For The Month of " & Employee_Report.cmb_month.Text
        End If
    End Sub

    Private Sub grid_attend_register_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' fill_grid runs on Shown, after Load has sized the form, and dis_header gets the grid
        ' only once every column and row is in place.
        Call fill_grid()
        Call dis_header(Me.dtg_Cash)
    End Sub

    Sub fill_grid()
        ' Fixed layout: column 0 is the hidden Emp Id, columns 1 to 4 are code, name, father name
        ' and designation, day i sits at column 4 + i (day 1 at 5, day 31 at 35), and the nine
        ' totals fill columns 36 to 44.
        grid_add_column(dtg_Cash, "Emp Id", False)
        grid_add_column(dtg_Cash, "Code")
        grid_add_column(dtg_Cash, "Employee Name")
        grid_add_column(dtg_Cash, "Father Name")
        grid_add_column(dtg_Cash, "Designation")
        For i As Integer = 1 To 31
            grid_add_column(dtg_Cash, i.ToString)
        Next
        For Each h As String In tot_heads
            grid_add_column(dtg_Cash, h)
        Next

        ds = New DataSet
        ds.Clear()
        ' find_in_set matches s.emp_id against the comma-separated list in Employee_Id_Report_new,
        ' and the left joins keep a day_wise row even when its employee or designation is missing,
        ' so those cells come out blank.
        cmd = New MySqlCommand("select s.*, e.emp_code, e.emp_name, e.f_name, d.designation from day_wise s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation where s.month=@month and find_in_set(s.emp_id, @emp_ids) order by d.designation, e.emp_name", conn)
        ' The month is the combo's SelectedIndex, so the combo's order must match the month
        ' numbers stored in day_wise. There is no @month=0 case here, so index 0 matches only rows
        ' stored with month 0.
        cmd.Parameters.AddWithValue("@month", Employee_Report.cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@emp_ids", Employee_Id_Report_new)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")

        For Each r As DataRow In ds.Tables("emp").Rows
            dtg_Cash.Rows.Add()
            With dtg_Cash.Rows(dtg_Cash.RowCount - 1)
                .Cells(0).Value = r("emp_id").ToString
                .Cells(1).Value = r("emp_code").ToString
                .Cells(2).Value = r("emp_name").ToString
                .Cells(3).Value = r("f_name").ToString
                .Cells(4).Value = r("designation").ToString
                For i As Integer = 1 To 31
                    ' Day codes stay as text from columns d1 to d31, and a null code shows as an
                    ' empty cell.
                    .Cells(4 + i).Value = r("d" & i).ToString
                Next
                For i As Integer = 0 To tot_cols.Length - 1
                    ' Val reads the leading number of the text, so a null total becomes 0 and
                    ' "12.5" becomes 12.5.
                    .Cells(36 + i).Value = Val(r(tot_cols(i)).ToString)
                Next
            End With
        Next
        With dtg_Cash
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        grid_to_excel(dtg_Cash, Label1.Text, "Attendance_Register")
    End Sub
End Class
