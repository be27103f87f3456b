' Shows the logged outgoing emails in a grid, filtered by month and by the start of the employee
' name, and moves keyboard focus between the name box and the grid. On load, the form checks the
' database connection and closes if it fails. Otherwise it selects the first month entry and fills
' the grid. Each change to the month or the name text calls fill_grid again, which replaces the
' grid's data source with a fresh query result.
Imports MySql.Data.MySqlClient
Public Class email_outbox
    ''' <summary>
    ''' fill_grid replaces cmd on each call, and adp runs whichever command it holds last.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader

    Private Sub email_outbox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then Me.Close()
    End Sub
    Sub New()
        InitializeComponent()

        Call set_theme_in_forms(Me)
    End Sub
    Private Sub email_outbox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If connection() = False Then
            Me.Close()
        Else
            ' Index 0 means no month filter in fill_grid.
            cmb_month.SelectedIndex = 0

            fill_grid()
        End If
    End Sub
    Public Sub fill_grid()
        Dim ds As New DataSet

        ds.Clear()

        ' The month condition is added only when an index above 0 is chosen. The name filter tests
        ' e.emp_name, so log rows with no matching employee are dropped despite the left join.
        cmd = New MySqlCommand("SELECT l.emp_id, l.mon as 'Month', e.emp_code as 'Code', e.emp_name as 'Name', e.email as 'Email-Id', l.from1 as 'From Email-Id', l.cc as 'CC Email-Id', subject as 'Subject', body as 'Body' FROM email_log l left join employee_detail e on e.emp_id=l.emp_id where 1=1 " & IIf(cmb_month.SelectedIndex = 0, "", " and l.mon=@mon ") & " and e.emp_name like @p order by emp_name ", conn)
        cmd.Parameters.AddWithValue("mon", cmb_month.Text)
        ' Typing "Ra" binds @p to "Ra%", which matches names starting with Ra.
        cmd.Parameters.AddWithValue("p", txt_from.Text & "%")
        adp.SelectCommand = cmd

        adp.Fill(ds, "out")
        dtg_cash.DataSource = ds.Tables("out")
        ' Hides emp_id, the first selected column.
        dtg_cash.Columns(0).Visible = False
        dtg_cash.AutoResizeColumns()
        dtg_cash.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        dtg_cash.ClearSelection()

    End Sub

    Private Sub txt_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_from.KeyDown
        If e.KeyData = Keys.Down Then
            If dtg_cash.RowCount > 0 Then

                ' Down and Enter do the same thing: they select the current row and move focus to
                ' the grid.
                dtg_cash.CurrentRow.Selected = True
                dtg_cash.Focus()

            End If

        ElseIf e.KeyData = Keys.Enter Then
            If dtg_cash.RowCount > 0 Then

                dtg_cash.CurrentRow.Selected = True
                dtg_cash.Focus()

            End If

        End If

    End Sub

    Private Sub txt_from_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_from.TextChanged
        fill_grid()

    End Sub

    Private Sub cmb_month_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_month.KeyDown
        If e.KeyData = Keys.Enter Then
            txt_from.Focus()
        End If

    End Sub

    Private Sub cmb_month_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_month.SelectedIndexChanged
        fill_grid()
    End Sub
    Private Sub dtg_cash_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub

    Private Sub dtg_cash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg_cash.KeyDown
        If e.KeyData = Keys.Up Then
            ' Pressing Up on the first row, or with no current row, returns focus to the name box.
            If dtg_cash.CurrentRow Is Nothing OrElse dtg_cash.CurrentRow.Index = 0 Then
                dtg_cash.ClearSelection()
                txt_from.Focus()
            End If
        End If
    End Sub

End Class
