Imports MySql.Data.MySqlClient
''' <summary>
''' The day-by-day attendance (table day_wise) of the employee and month shown on
''' Salary_generation. Save stores the codes, counted as the attendance import counts them, and
''' puts the totals into the salary form's day boxes, whose TextChanged handlers recount the
''' present days.
''' </summary>
Public Class student_atten
    Dim cmd As MySqlCommand
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Captured once on Load, so Save writes to the same employee and month that Load read, even if
    ''' Salary_generation changes while this form is open.
    ''' </summary>
    Dim emp_id As String
    ''' <summary>
    ''' The month combo's SelectedIndex, used as the month key in day_wise and as the month argument
    ''' of DateSerial for the weekday column.
    ''' </summary>
    Dim mon As Integer

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub student_atten_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub student_atten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        emp_id = Salary_generation.txt_emp_id.Text
        mon = Salary_generation.cmb_month.SelectedIndex
        lbl_head.Text = Salary_generation.txt_name.Text & " : " & Salary_generation.cmb_month.Text & " " & Salary_generation.year
        ' Adds one row per day up to lbl_days. Val gives 0 for non-numeric text, so no rows are
        ' added then. Each row holds the day number, the weekday name (Sunday-first week) and an
        ' empty code.
        For d As Integer = 1 To Val(Salary_generation.lbl_days.Text)
            dtg_day.Rows.Add(d, WeekdayName(Weekday(DateSerial(Val(Salary_generation.year), mon, d)), False, FirstDayOfWeek.Sunday), "")
        Next
        cmd = New MySqlCommand("select * from day_wise where emp_id=@emp_id and month=@month", conn)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        cmd.Parameters.AddWithValue("@month", mon)
        reader = cmd.ExecuteReader
        ' Only the first matching row is read. If there is none, the codes stay blank. Columns d1
        ' to dN are read for the N grid rows, so N must not exceed 31.
        If reader.Read Then
            For d As Integer = 1 To dtg_day.Rows.Count
                dtg_day.Rows(d - 1).Cells(2).Value = reader("d" & d).ToString
            Next
        End If
        ' The reader is closed here because conn cannot run another command, such as Save's
        ' delete, while a reader is open on it.
        reader.Close()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Commits a cell still being edited, so the code just typed is counted and saved.
        dtg_day.EndEdit()
        Dim day_p, day_A, day_CL, day_ELC, day_OFF, day_LWI, day_SL, day_FL As Integer
        For Each r As DataGridViewRow In dtg_day.Rows
            ' Codes are trimmed and uppercased, so " p " counts as P. A blank or unknown code adds
            ' to no total but is still saved in its day column.
            Select Case Trim(UCase(r.Cells(2).Value & ""))
                Case "P" : day_p += 1
                Case "A" : day_A += 1
                Case "CL" : day_CL += 1
                Case "EL" : day_ELC += 1
                Case "OFF" : day_OFF += 1
                Case "LWI" : day_LWI += 1
                Case "FL" : day_FL += 1
                Case "SL" : day_SL += 1
            End Select
        Next
        ' Deleting before inserting replaces the month's row, so repeated saves leave one row per
        ' employee and month.
        cmd = New MySqlCommand("delete from day_wise  where month=@month  and emp_id=@emp_id", conn)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        cmd.Parameters.AddWithValue("@month", mon)
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand("insert into day_wise(emp_id, month, d1, d2, d3, d4, d5, d6, d7, d8, d9, d10, d11, d12, d13, d14, d15, d16, d17, d18, d19, d20, d21, d22, d23, d24, d25, d26, d27, d28, d29, d30, d31, status, tot_p, tot_cl, tot_l, tot_s, tot_el, tot_t, tot_lwi, tot_sl, tot_fl) values(@emp_id, @month, @d1, @d2, @d3, @d4, @d5, @d6, @d7, @d8, @d9, @d10, @d11, @d12, @d13, @d14, @d15, @d16, @d17, @d18, @d19, @d20, @d21, @d22, @d23, @d24, @d25, @d26, @d27, @d28, @d29, @d30, @d31, @status, @tot_p, @tot_cl, @tot_l, @tot_s, @tot_el, @tot_t, @tot_lwi, @tot_sl, @tot_fl)", conn)
        cmd.Parameters.AddWithValue("@emp_id", emp_id)
        cmd.Parameters.AddWithValue("@month", mon)
        ' Saving the salary marks the month 'Confirm'.
        cmd.Parameters.AddWithValue("@status", "")
        ' All 31 day parameters are needed by the insert. Days past the grid's rows are stored as
        ' "", for example d31 in a 30-row month.
        For c = 1 To 31
            If c <= dtg_day.Rows.Count Then
                cmd.Parameters.AddWithValue("@d" & c, Trim(UCase(dtg_day.Rows(c - 1).Cells(2).Value & "")))
            Else
                cmd.Parameters.AddWithValue("@d" & c, "")
            End If
        Next
        cmd.Parameters.AddWithValue("@tot_p", day_p)
        ' The column names do not match the codes: A goes to tot_l, OFF to tot_s and EL to tot_el.
        cmd.Parameters.AddWithValue("@tot_l", day_A)
        cmd.Parameters.AddWithValue("@tot_cl", day_CL)
        cmd.Parameters.AddWithValue("@tot_el", day_ELC)
        cmd.Parameters.AddWithValue("@tot_s", day_OFF)
        cmd.Parameters.AddWithValue("@tot_lwi", day_LWI)
        cmd.Parameters.AddWithValue("@tot_sl", day_SL)
        cmd.Parameters.AddWithValue("@tot_fl", day_FL)
        ' Absences are subtracted and leave and off days added. For example, P=20, A=2, CL=1,
        ' OFF=4 and the rest 0 gives 20-2+1+4 = 23.
        cmd.Parameters.AddWithValue("@tot_t", day_p - day_A + day_CL + day_ELC + day_OFF + day_LWI + day_SL + day_FL)
        cmd.ExecuteNonQuery()

        ' The absent count and tot_t are saved but not copied to the salary form.
        Salary_generation.txt_w_days.Text = day_p
        Salary_generation.txt_w_off.Text = day_OFF
        Salary_generation.txt_el.Text = day_ELC
        Salary_generation.txt_cl.Text = day_CL
        Salary_generation.txt_sl.Text = day_SL
        Salary_generation.txt_fl.Text = day_FL
        Salary_generation.txt_lwi.Text = day_LWI
        Me.Close()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
