' Keeps a monthly expense register in the dtg_cash grid, backed by the expense_master table.
' Picking a month loads that month's saved rows, or, if there are none yet, one numbered row per
' employee from employee_detail. Editing goes through one floating TextBox1 that move_text places
' over a cell. The key and text handlers move between cells, filter typed characters by column,
' keep column 8 equal to column 3 plus column 4 minus column 6, and offer employee names in
' lst_emp while column 1 is typed. The shared row_idx and col_idx fields tell all these handlers
' which cell is being edited, and save writes the grid back and copies each row's column 8 into
' sal_gen.
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Public Class expense_register
    Dim d As String
    ''' <summary>
    ''' cmd, ds, adp and reader are shared by every query in the form, and each query builds a new
    ''' command. A reader must be closed before the next command runs on the same connection.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet()
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")

    Dim a As Integer
    Dim btn_status As String
    Dim col_index As String
    Dim l_id As String, n_id As String
    Dim bal_d As Double, bal_c As Double
    Dim allowedchars As String
    ''' <summary>
    ''' The cell being edited. It is set by clicks and key presses in the grid, and read later by
    ''' the TextBox1 handlers, including Leave, which writes the box text back into this cell.
    ''' </summary>
    Dim row_idx, col_idx As Integer

    Private Sub expense_register_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub expense_register_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub expense_register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the connection helper reports failure, the form closes before any query runs.
        If Not connection() Then Me.Close() : Exit Sub
        ' Today's month number (1 to 12) becomes the list index, and index 0 is the entry that
        ' dtg_structure treats as no month. The index change raises
        ' cmb_month_SelectedIndexChanged, which loads the grid.
        cmb_month.SelectedIndex = Today.Date.Month
    End Sub
    Sub dtg_structure()
        ' Rows are matched on the month's display text, which is also the value that save and
        ' btn_delete use.
        If cmb_month.SelectedIndex <> 0 Then
            TextBox1.Visible = False
            cmd = New MySqlCommand("select * from expense_master where  mon=@mon", conn)
            cmd.Parameters.AddWithValue("@mon", cmb_month.Text)
            reader = cmd.ExecuteReader
            ' Any saved row for the month means the month is reloaded; otherwise a fresh list of
            ' employees is built. The reader is closed first so the fill methods can use the
            ' connection.
            If reader.Read = True Then
                reader.Close()

                fill_expense_detail()
            Else
                reader.Close()

                fill_emp_detail()
            End If
            reader.Close()

            ' Only columns 0 to 9 get widths; column 10 holds the employee key.
            dtg_cash.Columns(0).Width = 40
            dtg_cash.Columns(1).Width = 180
            dtg_cash.Columns(2).Width = 80
            dtg_cash.Columns(3).Width = 80
            dtg_cash.Columns(4).Width = 80
            dtg_cash.Columns(5).Width = 115
            dtg_cash.Columns(6).Width = 80
            dtg_cash.Columns(7).Width = 115
            dtg_cash.Columns(8).Width = 80
            dtg_cash.Columns(9).Width = 40

        Else
            dtg_cash.Rows.Clear()
        End If
    End Sub
    Sub fill_expense_detail()
        ' A new DataSet is made so that Fill does not append to rows left in the "Company" table
        ' by an earlier load.
        ds = New DataSet()
        ds.Clear()
        ' The left join keeps expense rows whose epf no longer matches an employee; their name
        ' cell then comes out blank.
        cmd = New MySqlCommand("select ex.*,e.emp_name from expense_master ex left join employee_detail e on e.epf=ex.epf  where ex.mon=@mon order by ex.id", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds, "Company")
        dtg_cash.Rows.Clear()
        For b As Integer = 0 To ds.Tables("Company").Rows.Count - 1

            dtg_cash.Rows.Add()
            ' Items 2 to 9 are copied by position, so the table's column order must match grid
            ' columns 2 to 9 in the order save inserts them (state, amt_cl, amt_ad, r_add,
            ' amt_ded, r_ded, amt_pass, file_no).
            dtg_cash.Rows(b).Cells(0).Value = ds.Tables("Company").Rows(b).Item(0)
            dtg_cash.Rows(b).Cells(1).Value = ds.Tables("Company").Rows(b).Item("emp_name")
            dtg_cash.Rows(b).Cells(2).Value = ds.Tables("Company").Rows(b).Item(2)
            dtg_cash.Rows(b).Cells(3).Value = ds.Tables("Company").Rows(b).Item(3)
            dtg_cash.Rows(b).Cells(4).Value = ds.Tables("Company").Rows(b).Item(4)
            dtg_cash.Rows(b).Cells(5).Value = ds.Tables("Company").Rows(b).Item(5)
            dtg_cash.Rows(b).Cells(6).Value = ds.Tables("Company").Rows(b).Item(6)
            dtg_cash.Rows(b).Cells(7).Value = ds.Tables("Company").Rows(b).Item(7)
            dtg_cash.Rows(b).Cells(8).Value = ds.Tables("Company").Rows(b).Item(8)
            dtg_cash.Rows(b).Cells(9).Value = ds.Tables("Company").Rows(b).Item(9)
            ' Item 1 is the epf column, and it goes to column 10, where save and the name picker
            ' also keep the key.
            dtg_cash.Rows(b).Cells(10).Value = ds.Tables("Company").Rows(b).Item(1)
        Next
    End Sub
    Sub fill_emp_detail()
        ds = New DataSet()
        ds.Clear()
        ' A month with nothing saved starts from every employee, sorted by name, with the amount
        ' cells left empty.
        cmd = New MySqlCommand("select emp_name , state,epf from employee_detail   order by emp_name", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "Company")
        dtg_cash.Rows.Clear()
        For b As Integer = 0 To ds.Tables("Company").Rows.Count - 1

            dtg_cash.Rows.Add()
            ' Serial numbers count up from the row above, so the rows read 1, 2, 3 and so on in
            ' name order.
            If b = 0 Then
                dtg_cash.Rows(b).Cells(0).Value = 1
            Else
                dtg_cash.Rows(b).Cells(0).Value = Val(dtg_cash.Rows(b - 1).Cells(0).Value) + 1
            End If
            dtg_cash.Rows(b).Cells(1).Value = ds.Tables("Company").Rows(b).Item(0)
            dtg_cash.Rows(b).Cells(2).Value = ds.Tables("Company").Rows(b).Item(1)
            dtg_cash.Rows(b).Cells(10).Value = ds.Tables("Company").Rows(b).Item(2)

        Next
    End Sub
    Private Sub dtg_cash_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dtg_cash.CellBeginEdit
    End Sub
    Private Sub dtg_hlp_CellBorderStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtg_cash_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick

        If dtg_cash.CurrentRow Is Nothing Then Exit Sub
        ' A row drawn in red text is treated as locked, and no edit box opens on it.
        If dtg_cash.CurrentRow.DefaultCellStyle.ForeColor = Color.Red Then
            TextBox1.Visible = False
            Exit Sub
        End If
        ' The row is taken from CurrentRow, not from e.RowIndex, and the column from the click.
        row_idx = dtg_cash.CurrentRow.Index
        col_idx = e.ColumnIndex
        move_text(row_idx, col_idx, TextBox1, dtg_cash)
    End Sub
    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub cmb_cash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub cmb_cash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            dtg_cash.Focus()
        End If
    End Sub
    Private Sub dtg_cash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg_cash.KeyDown

        ' In the grid, Enter moves one cell to the right. Leaving column 9 wraps to the name
        ' column of the next row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            lst_emp.Visible = False
            ' The loop leaves the last selected cell in row_idx and col_idx; with a single
            ' selected cell, that is the current cell.
            For i As Integer = 0 To dtg_cash.SelectedCells.Count - 1
                row_idx = dtg_cash.SelectedCells(i).RowIndex.ToString()
                col_idx = dtg_cash.SelectedCells(i).ColumnIndex.ToString()
            Next
            Try
                ' Past the last column, Item throws. The catch then keeps the current cell.
                dtg_cash.CurrentCell = dtg_cash.Item(col_idx + 1, row_idx)
            Catch ex As Exception
                dtg_cash.CurrentCell = dtg_cash.Item(col_idx, row_idx)
            End Try
            ' col_idx still holds the column before the move. From column 9 the first move lands
            ' on column 10 and is then replaced by column 1 of the next row. On the last row that
            ' Item call throws, and focus stays put.
            If col_idx = 9 Then
                Try
                    dtg_cash.CurrentCell = dtg_cash.Item(1, row_idx + 1)
                    row_idx = row_idx + 1
                    dtg_cash.Focus()
                Catch ex As Exception
                    dtg_cash.Focus()
                End Try

            End If
            Exit Sub

        ElseIf e.KeyCode = Keys.Down Then

            For i As Integer = 0 To dtg_cash.SelectedCells.Count - 1
                row_idx = dtg_cash.SelectedCells(i).RowIndex.ToString()
                col_idx = dtg_cash.SelectedCells(i).ColumnIndex.ToString()
            Next

            ' Pressing Down on the last row appends a row whose serial is one more than the row
            ' above (after 25 comes 26) and puts the cursor in its name column.
            If row_idx = dtg_cash.Rows.Count - 1 Then
                dtg_cash.Rows.Add()
                dtg_cash.Rows(row_idx + 1).Cells(0).Value = Val(dtg_cash.Rows(row_idx).Cells(0).Value) + 1
                dtg_cash.CurrentCell = dtg_cash.Item(1, row_idx + 1)
            End If
            dtg_cash.Focus()

            Exit Sub
        End If
        MyBase.OnKeyUp(e)
    End Sub
    ''' <summary>
    ''' Places the given text box exactly over cell (r, c), fills it with the cell's value, and puts
    ''' lst_emp just below it. The cell rectangle is relative to the grid, so the grid's Location is
    ''' added, which puts the box in the grid's parent coordinates. Any exception, such as a column
    ''' of -1 from a row-header click, skips the remaining steps without a message.
    ''' </summary>
    Sub move_text(ByVal r As Integer, ByVal c As Integer, ByVal TextBox1 As TextBox, ByVal dtg_all As DataGridView)
        Try
            Dim x As Short, y As Short, p As Integer
            x = dtg_all.GetCellDisplayRectangle(c, r, True).X + dtg_all.Location.X
            y = dtg_all.GetCellDisplayRectangle(c, r, True).Y + dtg_all.Location.Y
            TextBox1.Size = New Size(dtg_all.Rows(r).Cells(c).Size.Width, dtg_all.Rows(r).Cells(c).Size.Height)
            TextBox1.Location = New Point(x, y)
            lst_emp.Location = New Point(x, y + TextBox1.Height)
            TextBox1.Visible = True
            TextBox1.Text = ("")
            ' Setting Text raises TextBox1_TextChanged, so opening the box on column 1 already
            ' runs the name search and shows lst_emp.
            TextBox1.Text = Convert.ToString(dtg_all.Rows(r).Cells(c).Value)
            TextBox1.Focus()
            p = TextBox1.Text.Length
            ' Select(p, p) puts the caret at the end. For the text "120", p is 3, and nothing
            ' follows the caret to select.
            TextBox1.Select(p, p)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
    ''' <summary>
    ''' Typing straight into the grid starts an edit. Each column has its own set of allowed
    ''' characters, and the key is checked in lower case, so capital letters pass.
    ''' </summary>
    Private Sub dtg_cash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtg_cash.KeyPress

        For i As Integer = 0 To dtg_cash.SelectedCells.Count - 1
            row_idx = dtg_cash.SelectedCells(i).RowIndex.ToString()
            col_idx = dtg_cash.SelectedCells(i).ColumnIndex.ToString()
        Next

        ' Column 0 (the serial) and column 8 (the computed passed amount) are read-only. A key
        ' there only opens the box showing the current value.
        If col_idx = 0 Then
            TextBox1.ReadOnly = True
            allowedchars = "1234567890"
        ElseIf col_idx = 1 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm1234567890."
        ElseIf col_idx = 2 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm"
        ElseIf col_idx = 3 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."
        ElseIf col_idx = 4 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."
        ElseIf col_idx = 5 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm12345679890."
        ElseIf col_idx = 6 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."
        ElseIf col_idx = 7 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm12345679890."
        ElseIf col_idx = 8 Then
            TextBox1.ReadOnly = True
            allowedchars = "1234567890."
        ElseIf col_idx = 9 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."

        End If


        ' Setting Handled drops a character that is not allowed for the column.
        If allowedchars.IndexOf(LCase(e.KeyChar)) = -1 Then
            e.Handled = True
        Else
            If TextBox1.ReadOnly = False Then
                ' In an editable column, the typed character replaces the whole cell value before
                ' the box opens. For example, typing 5 on a cell holding 300 opens the box showing
                ' 5, with the caret after it.
                dtg_cash.Rows(row_idx).Cells(col_idx).Value = e.KeyChar
            End If
            move_text(row_idx, col_idx, TextBox1, dtg_cash)
        End If
    End Sub
    ''' <summary>
    ''' The arrow keys leave the box only at its edges. row_idx and col_idx are not changed here, so
    ''' the Leave handler still writes the text into the cell being left.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Dim x As Integer, c As Integer, r As Integer
        If e.KeyData = Keys.Right Then
            x = TextBox1.SelectionStart
            r = TextBox1.GetLineFromCharIndex(x)
            ' For this single-line box, c is the caret index. In "450" with the caret after the 0,
            ' c is 3, which equals the length, so Right leaves.
            c = x - TextBox1.GetFirstCharIndexFromLine(r)
            If c = Len(TextBox1.Text) Then
                TextBox1.Visible = False
                Try

                    dtg_cash.CurrentCell = dtg_cash.Item(col_idx + 1, row_idx)
                    dtg_cash.Focus()
                    lst_emp.Visible = False
                Catch ex As Exception
                    dtg_cash.CurrentCell = dtg_cash.Item(col_idx, row_idx)
                    TextBox1.Focus()
                End Try
            End If

        End If
        If e.KeyData = Keys.Left Then
            x = TextBox1.SelectionStart
            r = TextBox1.GetLineFromCharIndex(x)
            c = x - TextBox1.GetFirstCharIndexFromLine(r)
            If c = 0 Then
                TextBox1.Visible = False
                Try
                    ' From column 0 the index is -1 and Item throws. The catch keeps the cell and
                    ' returns focus to the box.
                    dtg_cash.CurrentCell = dtg_cash.Item(col_idx - 1, row_idx)
                    dtg_cash.Focus()
                    lst_emp.Visible = False
                    lst_emp.Visible = False
                Catch ex As Exception
                    dtg_cash.CurrentCell = dtg_cash.Item(col_idx, row_idx)
                    TextBox1.Focus()
                End Try
            End If
        End If
        If e.KeyData = Keys.Up Then
            Try
                ' On row 0 the index is -1 and the catch keeps the box open; the box is hidden
                ' only after a successful move.
                dtg_cash.CurrentCell = dtg_cash.Item(col_idx, row_idx - 1)
                dtg_cash.Focus()
                lst_emp.Visible = False
                lst_emp.Visible = False
                TextBox1.Visible = False
            Catch ex As Exception
                dtg_cash.CurrentCell = dtg_cash.Item(col_idx, row_idx)
                TextBox1.Focus()
            End Try
        End If

        ' Enter commits the text to the cell and hides the box without moving the cell.
        If e.KeyData = Keys.Enter Then
            dtg_cash.Rows(row_idx).Cells(col_idx).Value = TextBox1.Text
            TextBox1.Visible = False
            Exit Sub
        End If
        If e.KeyData = Keys.Down Then
            ' While suggestions are showing for the name column, Down moves into lst_emp so a name
            ' can be picked, instead of committing the text.
            If lst_emp.Visible = True Then
                If col_idx = 1 Then
                    lst_emp.Focus()
                    Exit Sub
                End If
            End If
            dtg_cash.Rows(row_idx).Cells(col_idx).Value = TextBox1.Text
            TextBox1.Visible = False
            ' The grid's selection still holds the edited cell, so row_idx and col_idx are re-read
            ' from it before the new-row check.
            For i As Integer = 0 To dtg_cash.SelectedCells.Count - 1
                row_idx = dtg_cash.SelectedCells(i).RowIndex.ToString()
                col_idx = dtg_cash.SelectedCells(i).ColumnIndex.ToString()
            Next

            ' This matches the grid's Down handling: a new numbered row is added below the last
            ' row, and the cursor moves to its name column.
            If row_idx = dtg_cash.Rows.Count - 1 Then
                dtg_cash.Rows.Add()
                dtg_cash.Rows(row_idx + 1).Cells(0).Value = Val(dtg_cash.Rows(row_idx).Cells(0).Value) + 1
                dtg_cash.CurrentCell = dtg_cash.Item(1, row_idx + 1)
                dtg_cash.Focus()
            End If
            dtg_cash.Focus()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Typing in the box uses the same per-column character sets as the grid. Enter moves to the
    ''' next cell to the right, with no wrap from column 9 as the grid's Enter has.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then


            For i As Integer = 0 To dtg_cash.SelectedCells.Count - 1
                row_idx = dtg_cash.SelectedCells(i).RowIndex.ToString()
                col_idx = dtg_cash.SelectedCells(i).ColumnIndex.ToString()
            Next
            Try
                dtg_cash.CurrentCell = dtg_cash.Item(col_idx + 1, row_idx)
                TextBox1.Visible = False
                lst_emp.Visible = False
                dtg_cash.Focus()
                Exit Sub
            Catch ex As Exception
                dtg_cash.CurrentCell = dtg_cash.Item(col_idx, row_idx)
                dtg_cash.Focus()
                Exit Sub
            End Try

            Exit Sub
        End If

        If col_idx = 0 Then
            TextBox1.ReadOnly = True
            allowedchars = "1234567890"
        ElseIf col_idx = 1 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm1234567890."
        ElseIf col_idx = 2 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm"
        ElseIf col_idx = 3 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."
        ElseIf col_idx = 4 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."
        ElseIf col_idx = 5 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm12345679890."
        ElseIf col_idx = 6 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."
        ElseIf col_idx = 7 Then
            TextBox1.ReadOnly = False
            allowedchars = "qwertyuioplkjhgf dsazxcvbnm12345679890."
        ElseIf col_idx = 8 Then
            TextBox1.ReadOnly = True
            allowedchars = "1234567890."
        ElseIf col_idx = 9 Then
            TextBox1.ReadOnly = False
            allowedchars = "1234567890."

        End If
        ' Backspace is let through before the filter, so a character can be deleted in any column.
        If e.KeyChar = Chr(8) Then Exit Sub


        If allowedchars.IndexOf(LCase(e.KeyChar)) = -1 Then e.Handled = True
    End Sub
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' Every time focus leaves the box, its text is written into the cell named by row_idx and
        ' col_idx. Those fields must therefore still point at the cell move_text opened the box
        ' over.
        dtg_cash.Rows(row_idx).Cells(col_idx).Value = TextBox1.Text
    End Sub
    ''' <summary>
    ''' This runs on every change, including the text move_text sets when the box opens. For the
    ''' amount columns, the box text stands in for the edited cell, which has not been updated yet.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        If col_idx = 3 Then
            ' Column 8 is column 3 plus column 4 minus column 6. For example, 1000 + 200 - 150
            ' gives 1050, and Val turns a blank cell into 0.
            dtg_cash.Rows(row_idx).Cells(8).Value = (Val(TextBox1.Text) + Val(dtg_cash.Rows(row_idx).Cells(4).Value) - Val(dtg_cash.Rows(row_idx).Cells(6).Value))
            lst_emp.Visible = False
            Exit Sub
        ElseIf col_idx = 4 Then
            dtg_cash.Rows(row_idx).Cells(8).Value = (Val(dtg_cash.Rows(row_idx).Cells(3).Value) + Val(TextBox1.Text) - Val(dtg_cash.Rows(row_idx).Cells(6).Value))
            lst_emp.Visible = False
            Exit Sub
        ElseIf col_idx = 6 Then
            dtg_cash.Rows(row_idx).Cells(8).Value = (Val(dtg_cash.Rows(row_idx).Cells(3).Value) + Val(dtg_cash.Rows(row_idx).Cells(4).Value) - Val(TextBox1.Text))
            lst_emp.Visible = False
            Exit Sub
        End If

        ' Each keystroke in the name column runs a prefix search. Typing "ra" searches for "RA%",
        ' and the results are bound to lst_emp, which shows emp_name and keeps epf as the value.
        If col_idx = 1 Then
            ' A new DataSet is made so that Fill does not add to the previous results.
            ds = New DataSet()
            ds.Clear()
            lst_emp.Visible = True
            cmd = New MySqlCommand("select epf ,emp_name  from employee_detail where emp_name like @p  order by id", conn)
            cmd.Parameters.AddWithValue("@p", UCase(Trim(TextBox1.Text + "%")))

            adp.SelectCommand = cmd
            adp.Fill(ds, "emp")
            lst_emp.DataSource = ds.Tables("emp")
            lst_emp.DisplayMember = "emp_name"
            lst_emp.ValueMember = "epf"
        Else
            lst_emp.Visible = False
        End If
    End Sub
    Private Sub dtg_cash_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick
    End Sub
    Private Sub dtg_cash_CellBorderStyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtg_cash.CellBorderStyleChanged
    End Sub
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        ' Saving first lets the report read what is in the grid. REPORTVAR is set before
        ' selection_report is shown.
        save()
        REPORTVAR = "Expense_Report"
        selection_report.MdiParent = MDIParent1
        selection_report.Show()
    End Sub
    Private Sub cmb_month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_month.SelectedIndexChanged
        ' Changing the month reloads the grid from the database, and edits that were not saved are
        ' dropped.
        dtg_structure()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub lst_emp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_emp.KeyDown
        If e.KeyData = Keys.Up Then
            ' Up on the first entry returns focus to the edit box.
            If lst_emp.SelectedIndex = 0 Then
                TextBox1.Focus()
            End If
        End If
    End Sub

    Private Sub lst_emp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lst_emp.KeyPress

        If e.KeyChar = Chr(13) Then
            ' The chosen name and its epf go into the current row's columns 1 and 10, so save can
            ' tell apart employees with the same name.
            dtg_cash.CurrentRow.Cells(1).Value = lst_emp.Text
            dtg_cash.CurrentRow.Cells(10).Value = lst_emp.SelectedValue
            ' Setting the text runs the name search again and shows lst_emp, so the list must be
            ' hidden afterwards. Hiding the box then writes this name into column 1 through the
            ' Leave handler.
            TextBox1.Text = lst_emp.Text
            lst_emp.Visible = False
            TextBox1.Visible = False
            dtg_cash.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub lst_emp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_emp.KeyUp

    End Sub

    Private Sub lst_emp_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lst_emp.MouseClick
        ' A mouse click picks a name exactly as Enter does, in the same order of steps.
        dtg_cash.CurrentRow.Cells(1).Value = lst_emp.Text
        dtg_cash.CurrentRow.Cells(10).Value = lst_emp.SelectedValue
        TextBox1.Text = lst_emp.Text
        lst_emp.Visible = False
        TextBox1.Visible = False
        dtg_cash.Focus()
    End Sub

    Private Sub lst_emp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_emp.SelectedIndexChanged
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        TextBox1.Visible = False
        ' All saved rows for the month are removed. With none left, dtg_structure rebuilds the
        ' list of employees.
        cmd = New MySqlCommand("delete from expense_master where  mon=@mon", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.Text)
        cmd.ExecuteNonQuery()
        dtg_structure()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        save()
    End Sub
    ''' <summary>
    ''' Replaces the whole month: the month's rows are deleted first, and then each grid row is
    ''' inserted. The commands are not grouped, so an exception midway leaves only the rows inserted
    ''' up to that point.
    ''' </summary>
    Sub save()
        TextBox1.Visible = False
        cmd = New MySqlCommand("delete from expense_master where  mon=@mon", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.Text)
        cmd.ExecuteNonQuery()
        Dim epf As String
        For i As Integer = 0 To dtg_cash.Rows.Count - 1

            ' A row is saved only if its name matches an employee. Rows with no match, such as
            ' blank rows added with Down, are skipped by Continue For.
            cmd = New MySqlCommand("select epf from employee_detail where  emp_name=@emp_name", conn)
            cmd.Parameters.AddWithValue("@emp_name", Trim(Convert.ToString(dtg_cash.Rows(i).Cells(1).Value)))
            reader = cmd.ExecuteReader
            If reader.Read = True Then
                epf = reader(0)
                ' A picked key that belongs to an employee of this name stays; otherwise the first match's epf is taken.
                Dim picked As Boolean = False
                ' The loop tests each row before reading the next, so the first match is checked
                ' too. With two employees of the same name, A and B, a row already holding B keeps
                ' B, and any other value becomes A.
                Do
                    If reader(0).ToString = Convert.ToString(dtg_cash.Rows(i).Cells(10).Value) Then picked = True
                Loop While reader.Read
                If Not picked Then dtg_cash.Rows(i).Cells(10).Value = epf
                reader.Close()

            Else
                ' The reader is closed before the next command is built on the same connection.
                reader.Close()
                Continue For
            End If
            reader.Close()
            cmd = New MySqlCommand("insert into expense_master(id,epf,state,amt_cl,amt_ad,r_add,amt_ded,r_ded,amt_pass,file_no,mon) values(@id,@epf,@state,@amt_cl,@amt_ad,@r_add,@amt_ded,@r_ded,@amt_pass,@file_no,@mon)", conn)
            ' The serial in column 0 is stored as the id, and that is how rows are ordered when
            ' the month is reloaded.
            cmd.Parameters.AddWithValue("@id", dtg_cash.Rows(i).Cells(0).Value)
            ' The employee key comes from hidden column 10, which is filled by the employee load,
            ' by picking from lst_emp, or from the name lookup above.
            cmd.Parameters.AddWithValue("@epf", dtg_cash.Rows(i).Cells(10).Value)
            cmd.Parameters.AddWithValue("@state", dtg_cash.Rows(i).Cells(2).Value)
            ' Amounts go through Val, so blank or non-numeric cells are stored as 0. The text
            ' columns are passed as they stand.
            cmd.Parameters.AddWithValue("@amt_cl", Val(dtg_cash.Rows(i).Cells(3).Value))
            cmd.Parameters.AddWithValue("@amt_ad", Val(dtg_cash.Rows(i).Cells(4).Value))
            cmd.Parameters.AddWithValue("@r_add", dtg_cash.Rows(i).Cells(5).Value)
            cmd.Parameters.AddWithValue("@amt_ded", Val(dtg_cash.Rows(i).Cells(6).Value))
            cmd.Parameters.AddWithValue("@r_ded", dtg_cash.Rows(i).Cells(7).Value)
            cmd.Parameters.AddWithValue("@amt_pass", Val(dtg_cash.Rows(i).Cells(8).Value))
            cmd.Parameters.AddWithValue("@file_no", dtg_cash.Rows(i).Cells(9).Value)
            cmd.Parameters.AddWithValue("@mon", cmb_month.Text)

            cmd.ExecuteNonQuery()
            ' The passed amount is copied into sal_gen for the same month and employee. If no such
            ' sal_gen row exists, the update changes nothing.
            cmd = New MySqlCommand("update sal_gen set exp=@exp where  mon=@mon and epf=@epf", conn)
            cmd.Parameters.AddWithValue("@epf", dtg_cash.Rows(i).Cells(10).Value)
            cmd.Parameters.AddWithValue("@mon", cmb_month.Text)
            cmd.Parameters.AddWithValue("@exp", Val(dtg_cash.Rows(i).Cells(8).Value))
            cmd.ExecuteNonQuery()
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the employee form as a child of MDIParent1.
        employee_detail.MdiParent = MDIParent1
        employee_detail.Show()
    End Sub

End Class
