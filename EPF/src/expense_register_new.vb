' Shows an editable grid of employee expenses for the month picked in cmb_month, and writes each
' edited row straight back to MySQL. fill_emp builds one row per sal_gen record of that month,
' joined to employee_detail and expense_master. Each finished cell edit recomputes the passed
' amount, replaces that employee's expense_master row, copies a state change to employee_detail
' and stores the amount in sal_gen.exp. The combo's SelectedIndex is used directly as the mon
' value in every query. The edit handler records the edited cell so that SelectionChanged, and the
' Enter key through next_Col, move the cursor to the right instead of down.
Imports MySql.Data.MySqlClient
Public Class expense_register_new
    ''' <summary>
    ''' Shared by every handler and replaced before each statement, so parameters never carry over
    ''' between queries.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Must be closed before any other command runs on conn, because the connection allows only one
    ''' open reader at a time.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim btn_status As String
    ''' <summary>
    ''' The edit handler sets this and the two fields below; SelectionChanged reads them once and
    ''' then clears isEdited.
    ''' </summary>
    Dim iColumnIndex As Integer
    Dim iRowIndex As Integer
    Dim isEdited As Boolean

    ''' <summary>
    ''' Saves the whole current row on every committed cell edit, so no separate save step exists.
    ''' </summary>
    Private Sub dtg_cash_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellEndEdit
        isEdited = True
        iColumnIndex = e.ColumnIndex
        iRowIndex = e.RowIndex
        ' Passed amount = column 4 + column 5 - column 7, for example 500 + 200 - 100 = 600; Val
        ' reads only the leading number, so blank or non-numeric text counts as 0.
        dtg_cash.CurrentRow.Cells(9).Value = Val(dtg_cash.CurrentRow.Cells(4).Value) + Val(dtg_cash.CurrentRow.Cells(5).Value) - Val(dtg_cash.CurrentRow.Cells(7).Value)
        ' Deleting before inserting replaces any earlier row for this employee and month, so the
        ' insert works whether or not a row already existed.
        cmd = New MySqlCommand("delete from expense_master where emp_id=@emp_id and mon=@mon", conn)
        cmd.Parameters.AddWithValue("@emp_id", dtg_cash.CurrentRow.Cells(0).Value)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("insert into expense_master(emp_id, state, amt_cl, amt_ad, r_add, amt_ded, r_ded, amt_pass, file_no, mon, year1) values(@emp_id, @state, @amt_cl, @amt_ad, @r_add, @amt_ded, @r_ded, @amt_pass, @file_no, @mon, @year1)", conn)
        cmd.Parameters.AddWithValue("@emp_id", dtg_cash.CurrentRow.Cells(0).Value)
        cmd.Parameters.AddWithValue("@state", dtg_cash.CurrentRow.Cells(3).Value)
        cmd.Parameters.AddWithValue("@amt_cl", Val(dtg_cash.CurrentRow.Cells(4).Value))
        cmd.Parameters.AddWithValue("@amt_ad", Val(dtg_cash.CurrentRow.Cells(5).Value))
        cmd.Parameters.AddWithValue("@r_add", dtg_cash.CurrentRow.Cells(6).Value)
        cmd.Parameters.AddWithValue("@amt_ded", Val(dtg_cash.CurrentRow.Cells(7).Value))
        cmd.Parameters.AddWithValue("@r_ded", dtg_cash.CurrentRow.Cells(8).Value)
        cmd.Parameters.AddWithValue("@amt_pass", Val(dtg_cash.CurrentRow.Cells(9).Value))
        cmd.Parameters.AddWithValue("@file_no", dtg_cash.CurrentRow.Cells(10).Value)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        ' The year is taken from the month index through get_year_using_month, so it is not stored
        ' in the grid.
        cmd.Parameters.AddWithValue("@year1", get_year_using_month(cmb_month.SelectedIndex))
        cmd.ExecuteNonQuery()
        ' Only an edit to the state column (3) copies the new state to the employee record.
        If e.ColumnIndex = 3 Then
            cmd = New MySqlCommand("update employee_detail set state=@state where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("@emp_id", dtg_cash.CurrentRow.Cells(0).Value)
            cmd.Parameters.AddWithValue("@state", dtg_cash.CurrentRow.Cells(3).Value)
            cmd.ExecuteNonQuery()
        End If
        ' The matching sal_gen row exists because every grid row comes from sal_gen for this
        ' month.
        cmd = New MySqlCommand("update sal_gen set exp=@exp where emp_id=@emp_id and mon=@mon", conn)
        cmd.Parameters.AddWithValue("@exp", Val(dtg_cash.CurrentRow.Cells(9).Value))
        cmd.Parameters.AddWithValue("@emp_id", dtg_cash.CurrentRow.Cells(0).Value)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub dtg_cash_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dtg_cash.EditingControlShowing
        Dim dtg As DataGridView
        Dim SCRow, iRow, iColumn As Integer
        dtg = DirectCast(sender, DataGridView)

        For SCRow = 0 To dtg.SelectedCells.Count - 1
            iRow = dtg.SelectedCells.Item(SCRow).RowIndex.ToString()
            iColumn = dtg.SelectedCells.Item(SCRow).ColumnIndex.ToString()
        Next
    End Sub

    ''' <summary>
    ''' Accepts digits, backspace (8) and one decimal point (46); a second '.' is rejected by
    ''' checking the text already in the box.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 46 Then
            If Asc(e.KeyChar) = 46 Then
                If DirectCast(sender, TextBox).Text.Contains(".") Then
                    'only allow one decimal point
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' Enter moves across through next_Col instead of going down; Delete only removes the row from
    ''' the grid and runs no database command.
    ''' </summary>
    Private Sub dtg_cash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg_cash.KeyDown
        Dim dtg As DataGridView
        dtg = DirectCast(sender, DataGridView)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            next_Col(dtg)
        ElseIf e.KeyData = Keys.Delete Then
            Try

                dtg.Rows.RemoveAt(dtg.CurrentRow.Index)
            Catch ex As Exception
                Try
                    ' Runs when RemoveAt throws, for example on the grid's new row, and blanks the
                    ' first two cells of row 0 instead.
                    dtg.Rows.Item(0).Cells(0).Value = ""
                    dtg.Rows.Item(0).Cells(1).Value = ""
                Catch ex1 As Exception
                End Try
            End Try
        End If
    End Sub
    ''' <summary>
    ''' When several cells are selected, the position comes from the last one in SelectedCells.
    ''' </summary>
    Public Sub next_Col(ByVal dtg As DataGridView)
        Dim SCRow, iRow, iColumn As Integer
        For SCRow = 0 To dtg.SelectedCells.Count - 1


            iRow = dtg.SelectedCells.Item(SCRow).RowIndex.ToString()
            iColumn = dtg.SelectedCells.Item(SCRow).ColumnIndex.ToString()

        Next
        Try
            ' Column 10 is the last column in dtg_cash, so the cursor wraps: (row 2, col 10) goes
            ' to (row 3, col 0); on the last row the move fails and the grid only keeps focus.
            If (dtg.Name = "dtg_cash" And iColumn = 10) Then
                Try
                    dtg.CurrentCell = dtg.Item(0, iRow + 1)
                    iRow = iRow + 1
                Catch ex As Exception
                    dtg.Focus()
                End Try
            Else
                dtg.CurrentCell = dtg.Item(iColumn + 1, iRow)
            End If
        Catch ex As Exception
            ' When no cell exists to the right, the cursor stays on the same cell.
            dtg.CurrentCell = dtg.Item(iColumn, iRow)
        End Try
    End Sub

    ''' <summary>
    ''' After an edit is committed the grid moves down by itself; this handler sends the cursor
    ''' right from the edited cell instead.
    ''' </summary>
    Private Sub dtg_cash_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtg_cash.SelectionChanged

        Dim dtg As DataGridView
        dtg = DirectCast(sender, DataGridView)
        If isEdited Then
            ' Cleared before CurrentCell is set, because that assignment raises SelectionChanged
            ' again and would otherwise repeat the move.
            isEdited = False
            Try
                dtg.CurrentCell = dtg.Item(iColumnIndex + 1, iRowIndex)
            Catch ex As Exception
                Try
                    ' With no column to the right, the cursor goes to the first column of the next
                    ' row; on the last row it stays where the grid put it.
                    dtg.CurrentCell = dtg.Item(0, iRowIndex + 1)
                Catch ex1 As Exception
                End Try
            End Try

        End If

    End Sub
    Private Sub expense_register_new_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Close()
        End If
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Applied after InitializeComponent so the controls already exist when the theme is set.
        set_theme_in_forms(Me)
    End Sub
    Private Sub expense_register_new_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If connection() = False Then
            Me.Close()
        Else
            ' Setting the index raises SelectedIndexChanged, which already calls fill_emp;
            ' fill_emp clears the grid first, so the second call rebuilds the rows rather than
            ' duplicating them.
            cmb_month.SelectedIndex = Today.Date.Month
            fill_emp()
        End If
    End Sub

    Public Sub fill_emp()
        dtg_cash.Rows.Clear()
        ' Driven by sal_gen, so only employees with a salary record for the month appear; the left
        ' join leaves the expense columns null when no expense row exists.
        cmd = New MySqlCommand("select e.emp_id, e.emp_code, e.emp_name, e.state, x.amt_cl, x.amt_ad, x.r_add, x.amt_ded, x.r_ded, x.amt_pass, x.file_no from sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join expense_master x on x.emp_id=s.emp_id and x.mon=s.mon  where s.mon=@mon order by emp_name, emp_code", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        reader = cmd.ExecuteReader
        While (reader.Read())
            dtg_cash.Rows.Add()
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(0).Value = reader.Item("emp_id").ToString()
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(1).Value = reader.Item("emp_code").ToString()
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(2).Value = reader.Item("emp_name").ToString()
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(3).Value = reader.Item("state").ToString()
            ' Null amounts become "" and then 0; Math.Round rounds to even, so 2.5 shows as 2 and
            ' 3.5 as 4.
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(4).Value = Math.Round(Val(reader.Item("amt_cl").ToString()))
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(5).Value = Math.Round(Val(reader.Item("amt_ad").ToString()))
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(6).Value = reader.Item("r_add").ToString()
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(7).Value = Math.Round(Val(reader.Item("amt_ded").ToString()))
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(8).Value = reader.Item("r_ded").ToString()
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(9).Value = Math.Round(Val(reader.Item("amt_pass").ToString()))
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(10).Value = reader.Item("file_no").ToString()

        End While
        ' Closed before returning so the edit handler's commands can use conn.
        reader.Close()
        dtg_cash.Columns(1).Width = 50
        dtg_cash.Columns(2).Width = 160
        dtg_cash.Columns(3).Width = 80
        dtg_cash.Columns(4).Width = 80
        dtg_cash.Columns(5).Width = 80
        dtg_cash.Columns(6).Width = 140
        dtg_cash.Columns(7).Width = 80
        dtg_cash.Columns(8).Width = 140
        dtg_cash.Columns(9).Width = 80
        dtg_cash.Columns(10).Width = 80

    End Sub

    Private Sub dtg_cash_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub

    Private Sub cmb_month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_month.SelectedIndexChanged
        fill_emp()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' REPORTVAR is set first, then selection_report is shown modally; a visible instance is
    ''' disposed before ShowDialog is called.
    ''' </summary>
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        REPORTVAR = "Exp_Register"
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()

    End Sub
End Class
