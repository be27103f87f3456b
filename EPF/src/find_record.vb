' Gives a lookup dialog for picking an employee, either by typing a name into lst_cus with a grid
' of matches shown beneath it or by entering an employee code, and then moves another form to that
' employee's record. On load it reads employee_detail, binds lst_cus to the result and copies id,
' code, name and f_name into dtg_emp; the key and text handlers rely on that column order.
' Pressing Enter on a grid row fills txt_code and emp_id. btn_show then resolves the code to an
' emp_id, closes this form and, depending on the global FINDVAR, reloads a matching list, finds
' the employee's row index and moves the target form's binding manager and navigation buttons to
' it. The command, adapter, DataSet and reader fields are reused by every query, each replacing
' the last.
Imports MySql.Data.MySqlClient
Public Class find_record

    ''' <summary>
    ''' Shared by fill_cus and btn_show_Click; each query assigns a new command or DataSet, and the
    ''' reader has to be closed before the next command runs on the same connection.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet, adp As New MySqlDataAdapter, reader As MySqlDataReader
    ''' <summary>
    ''' Holds the chosen employee's emp_id as text, set from grid cell 0 on Enter or from the code
    ''' lookup in btn_show_Click before the form closes.
    ''' </summary>
    Public emp_id As String

    Public Sub New()
        InitializeComponent()
        ' Called after InitializeComponent, so the form passed in already has all its controls.
        set_theme_in_forms(Me)
    End Sub

    Private Sub find_record_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' connection() must return True before any query runs; on False the form closes at once
        ' and fill_cus is skipped.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If

        fill_cus()
    End Sub

    Sub fill_cus()
        Dim i As Integer

        ' Grid rows are added by hand rather than bound, so they are cleared first; otherwise a
        ' second call would duplicate them.
        dtg_emp.Rows.Clear()
        ds = New DataSet
        ds.Clear()

        ' In Sal_Gen mode only employees whose leave_date equals the fixed date 01/01/1900 are
        ' listed; in every other mode all employees are listed, both sorted by name.
        If FINDVAR = "Sal_Gen" Then
            cmd = New MySqlCommand("select * from employee_detail e where  leave_date=@leave_date order by emp_name", conn)
        Else
            cmd = New MySqlCommand("select * from employee_detail order by emp_name ", conn)
        End If
        ' Added in both modes, though only the Sal_Gen query text refers to it.
        cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "firm")
        ' lst_cus is bound to the same table, showing emp_name with emp_id as its value.
        lst_cus.DataSource = ds.Tables("firm")
        lst_cus.DisplayMember = "emp_name"
        lst_cus.ValueMember = "emp_id"

        ' Copies each row into dtg_emp in a fixed order: cell 0 emp_id, 1 emp_code, 2 emp_name, 3
        ' f_name. The key handlers and the name search read cells 0 to 2 by these positions, so
        ' reordering them here would break those handlers.
        For i = 0 To ds.Tables("firm").Rows.Count - 1
            dtg_emp.Rows.Add()
            dtg_emp.Rows(dtg_emp.RowCount - 1).Cells(0).Value = ds.Tables("firm").Rows(i).Item("emp_id")
            dtg_emp.Rows(dtg_emp.RowCount - 1).Cells(1).Value = ds.Tables("firm").Rows(i).Item("emp_code")
            dtg_emp.Rows(dtg_emp.RowCount - 1).Cells(2).Value = ds.Tables("firm").Rows(i).Item("emp_name")
            dtg_emp.Rows(dtg_emp.RowCount - 1).Cells(3).Value = ds.Tables("firm").Rows(i).Item("f_name")

        Next
        dtg_emp.Columns(1).Width = 50
    End Sub

    ''' <summary>
    ''' Shows the grid as a drop-down directly under lst_cus and as wide as it; for example, a list
    ''' at (20, 40) with height 21 puts the grid's top-left corner at (20, 61).
    ''' </summary>
    Private Sub lst_cus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_cus.GotFocus
        dtg_emp.Visible = True
        dtg_emp.Location = New Point(lst_cus.Location.X, lst_cus.Location.Y + lst_cus.Height)
        dtg_emp.Width = lst_cus.Width
    End Sub

    ''' <summary>
    ''' Up and Down are marked handled, so they move the grid's current row instead of lst_cus's own
    ''' selection. The move stops at the first and last rows, and each move copies that row's name
    ''' into lst_cus.Text.
    ''' </summary>
    Private Sub lst_cus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_cus.KeyDown
        If e.KeyData = Keys.Down Then
            e.Handled = True
            If dtg_emp.CurrentRow.Index <> dtg_emp.Rows.Count - 1 Then

                dtg_emp.CurrentCell = dtg_emp.Item(1, dtg_emp.CurrentRow.Index + 1)
                lst_cus.Text = dtg_emp.CurrentRow.Cells(2).Value
            End If
        ElseIf e.KeyData = Keys.Up Then
            e.Handled = True

            If dtg_emp.CurrentRow.Index <> 0 Then
                dtg_emp.CurrentCell = dtg_emp.Item(1, dtg_emp.CurrentRow.Index - 1)
                lst_cus.Text = dtg_emp.CurrentRow.Cells(2).Value
            End If

        ElseIf e.KeyData = Keys.Enter Then
            ' Enter commits the current grid row: the name goes to lst_cus, the code (cell 1) to
            ' txt_code and the id (cell 0) to emp_id. Focus then moves to txt_code, which raises
            ' lst_cus_Leave and hides the grid.
            lst_cus.Text = dtg_emp.CurrentRow.Cells(2).Value
            txt_code.Text = dtg_emp.CurrentRow.Cells(1).Value
            emp_id = dtg_emp.CurrentRow.Cells(0).Value

            txt_code.Focus()
        End If
    End Sub

    Private Sub lst_cus_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_cus.Leave
        dtg_emp.Visible = False
        ' Removes any highlighted text left in lst_cus.
        lst_cus.SelectionStart = 0
        lst_cus.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Selects the first grid row whose trimmed, lower-cased name starts with the trimmed,
    ''' lower-cased text in lst_cus, and scrolls that row to the top. The name is cut to the typed
    ''' length before IndexOf, which makes this a prefix test: typing " Ra" gives "ra", and "Rahul"
    ''' is cut to "ra" and matches, while "R" stays "r" and fails. Empty text matches row 0; if
    ''' nothing matches, the current row is left unchanged.
    ''' </summary>
    Private Sub lst_cus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_cus.TextChanged
        Dim i As Integer
        Dim GridS As String, Varible As String
        For i = 0 To dtg_emp.Rows.Count - 1
            Varible = LCase(Trim(lst_cus.Text))
            GridS = Trim(LCase(dtg_emp.Rows(i).Cells(2).Value))
            If Len(GridS) > Len(Varible) Then
                GridS = Mid(GridS, 1, Len(Varible))
            End If
            If GridS.IndexOf(Varible) <> -1 Then
                dtg_emp.CurrentCell = dtg_emp(1, i)
                dtg_emp.FirstDisplayedScrollingRowIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes the dialog without looking anything up.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        ' An empty or all-space code is rejected before any query runs.
        If Trim(txt_code.Text) = "" Then
            MsgBox("Please Enter Employee Code", MsgBoxStyle.Critical)
            txt_code.Focus()

        Else
            Dim N As Integer
            Dim I As Integer
            Dim emp_nme As String = ""
            ' Resolves the typed code to emp_id and emp_name; in Sal_Gen mode the row must also
            ' carry the fixed leave_date. If several rows share the code, the one with the lowest
            ' id is read.
            cmd = New MySqlCommand("select emp_id,emp_name from employee_detail where emp_code =@emp_code" & If(FINDVAR = "Sal_Gen", " and leave_date=@leave_date", "") & " order by id", conn)
            cmd.Parameters.AddWithValue("@emp_code", Trim(txt_code.Text))
            cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
            reader = cmd.ExecuteReader
            ' The reader is closed on both paths before anything else uses the connection.
            If reader.Read = False Then
                MsgBox("Incorrect Employee Code", MsgBoxStyle.Critical)
                txt_code.Focus()
                reader.Close()
                Exit Sub
            Else
                emp_id = reader.Item(0).ToString
                emp_nme = reader.Item(1).ToString
                reader.Close()
            End If
            ' Me.Close does not end this handler; the code below still runs and updates the target
            ' form chosen by FINDVAR.
            Me.Close()

            ' Each branch follows the same steps: reload a list, take N as the index of the row
            ' whose emp_id matches and copy that row's id into E_ID, rebind the target form, move
            ' its binding manager to N, then set its navigation buttons and its "x of y" label. N
            ' is a position in the target form's list, so it points at the right employee only
            ' while that list holds the same rows in the same order as the query here.
            If FINDVAR = "employee" Then
                ds = New DataSet
                ds.Clear()

                MDIParent1.txt_employee.Text = emp_nme
                cmd = New MySqlCommand("select e.* FROM employee_detail e  order by id", conn)
                adp.SelectCommand = cmd
                adp.Fill(ds, "a")
                ' If emp_id appears more than once, the last match wins; if it is not found, N
                ' stays 0 and E_ID keeps its earlier value.
                For I = 0 To ds.Tables("a").Rows.Count - 1
                    If emp_id = ds.Tables("a").Rows(I).Item("emp_id") Then
                        N = I
                        E_ID = ds.Tables("a").Rows(I).Item("id")
                    End If
                Next

                Me.Close()
                employee_detail.bind_records(sender, e)
                employee_detail.bMgr.Position = N
                employee_detail.cell_click(employee_detail.txt_id.Text)
                ' Sets button states by position; with 5 rows, N = 0 disables first and previous
                ' and enables next and last, N = 4 disables next and last, and N = 2 enables all
                ' four. With one row every button is disabled; with no rows no branch runs, so the
                ' buttons keep their states.
                If N = 0 And ds.Tables("a").Rows.Count > 0 Then
                    employee_detail.btn_first.Enabled = False
                    employee_detail.btn_pre.Enabled = False
                    employee_detail.btn_next.Enabled = ds.Tables("a").Rows.Count > 1
                    employee_detail.btn_last.Enabled = ds.Tables("a").Rows.Count > 1
                ElseIf N = ds.Tables("a").Rows.Count - 1 Then
                    employee_detail.btn_first.Enabled = True
                    employee_detail.btn_pre.Enabled = True
                    employee_detail.btn_next.Enabled = False
                    employee_detail.btn_last.Enabled = False
                ElseIf (N > 0) And (N < ds.Tables("a").Rows.Count) Then
                    employee_detail.btn_first.Enabled = True
                    employee_detail.btn_pre.Enabled = True
                    employee_detail.btn_next.Enabled = True
                    employee_detail.btn_last.Enabled = True
                End If
                ' + binds tighter than &, so position 4 with a count of 5 gives "5 of 5".
                employee_detail.lbl_p_no.Text = employee_detail.bMgr.Position + 1 & " of " & employee_detail.bMgr.Count
            ElseIf FINDVAR = "Sal_Gen" Then
                ds = New DataSet
                ds.Clear()
                MDIParent1.txt_employee.Text = emp_nme
                ' SYS_CTC sets the row order: by department and then numeric emp_code when it is
                ' "Yes", otherwise by name and then emp_code. In both cases only rows with the
                ' fixed leave_date are included.
                If SYS_CTC = "Yes" Then
                    cmd = New MySqlCommand("select e.* FROM employee_detail e left join department_master dept on dept.id=e.department where leave_date=@leave_date  order by dept.department,convert(e.emp_code,decimal), e.emp_code", conn)
                Else
                    cmd = New MySqlCommand("SELECT e.* FROM employee_detail e left join firm_detail f on f.c_id=f.c_id  left join designation_master desi on desi.id=e.designation left join department_master dept on dept.id=e.department where  leave_date=@leave_date  order by emp_name,e.emp_code", conn)
                End If
                cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                adp.SelectCommand = cmd
                adp.Fill(ds, "a")
                For I = 0 To ds.Tables("a").Rows.Count - 1
                    If emp_id = ds.Tables("a").Rows(I).Item("emp_id") Then
                        N = I
                        E_ID = ds.Tables("a").Rows(I).Item("id")
                    End If
                Next
                Me.Close()
                Salary_generation.bind_records()
                Salary_generation.bMgr.Position = N
                Salary_generation.clr()

                If N = 0 And ds.Tables("a").Rows.Count > 0 Then
                    Salary_generation.btn_first.Enabled = False
                    Salary_generation.btn_pre.Enabled = False
                    Salary_generation.btn_next.Enabled = ds.Tables("a").Rows.Count > 1
                    Salary_generation.btn_last.Enabled = ds.Tables("a").Rows.Count > 1
                ElseIf N = ds.Tables("a").Rows.Count - 1 Then
                    Salary_generation.btn_first.Enabled = True
                    Salary_generation.btn_pre.Enabled = True
                    Salary_generation.btn_next.Enabled = False
                    Salary_generation.btn_last.Enabled = False
                ElseIf (N > 0) And (N < ds.Tables("a").Rows.Count) Then
                    Salary_generation.btn_first.Enabled = True
                    Salary_generation.btn_pre.Enabled = True
                    Salary_generation.btn_next.Enabled = True
                    Salary_generation.btn_last.Enabled = True
                End If
                Salary_generation.lbl_p_no.Text = Salary_generation.bMgr.Position + 1 & " of " & Salary_generation.bMgr.Count

            ElseIf FINDVAR = "nominee_master" Then
                ds = New DataSet
                ds.Clear()
                ' Lists the nominee rows whose emp_id equals the text in
                ' employee_detail.txt_emp_id.
                cmd = New MySqlCommand("select * FROM  emp_nominee_master where emp_id=@emp_id order by id", conn)
                cmd.Parameters.AddWithValue("emp_id", employee_detail.txt_emp_id.Text)
                adp.SelectCommand = cmd
                adp.Fill(ds, "a")
                For I = 0 To ds.Tables("a").Rows.Count - 1
                    If emp_id = ds.Tables("a").Rows(I).Item("emp_id") Then
                        N = I
                        E_ID = ds.Tables("a").Rows(I).Item("id")
                    End If
                Next
                Me.Close()
                nominee_master.bind_records(sender, e)
                nominee_master.bMgr.Position = N
                nominee_master.clr()
                nominee_master.cell_click(nominee_master.txt_id.Text)

                If N = 0 And ds.Tables("a").Rows.Count > 0 Then
                    nominee_master.btn_first.Enabled = False
                    nominee_master.btn_pre.Enabled = False
                    nominee_master.btn_next.Enabled = ds.Tables("a").Rows.Count > 1
                    nominee_master.btn_last.Enabled = ds.Tables("a").Rows.Count > 1
                ElseIf N = ds.Tables("a").Rows.Count - 1 Then
                    nominee_master.btn_first.Enabled = True
                    nominee_master.btn_pre.Enabled = True
                    nominee_master.btn_next.Enabled = False
                    nominee_master.btn_last.Enabled = False
                ElseIf (N > 0) And (N < ds.Tables("a").Rows.Count) Then
                    nominee_master.btn_first.Enabled = True
                    nominee_master.btn_pre.Enabled = True
                    nominee_master.btn_next.Enabled = True
                    nominee_master.btn_last.Enabled = True
                End If
                nominee_master.lbl_p_no.Text = nominee_master.bMgr.Position + 1 & " of " & nominee_master.bMgr.Count

            ElseIf FINDVAR = "Overtime" Then
                ds = New DataSet
                ds.Clear()
                MDIParent1.txt_employee.Text = emp_nme
                cmd = New MySqlCommand("select * FROM employee_detail   order by id", conn)
                adp.SelectCommand = cmd
                adp.Fill(ds, "a")
                For I = 0 To ds.Tables("a").Rows.Count - 1
                    If emp_id = ds.Tables("a").Rows(I).Item("emp_id") Then
                        N = I
                        E_ID = ds.Tables("a").Rows(I).Item("id")
                    End If
                Next
                Me.Close()
                overtime.bind_records()
                overtime.bMgr.Position = N
                overtime.clr()
                overtime.fill_Detail()

                If N = 0 And ds.Tables("a").Rows.Count > 0 Then
                    overtime.btn_first.Enabled = False
                    overtime.btn_pre.Enabled = False
                    overtime.btn_next.Enabled = ds.Tables("a").Rows.Count > 1
                    overtime.btn_last.Enabled = ds.Tables("a").Rows.Count > 1
                ElseIf N = ds.Tables("a").Rows.Count - 1 Then
                    overtime.btn_first.Enabled = True
                    overtime.btn_pre.Enabled = True
                    overtime.btn_next.Enabled = False
                    overtime.btn_last.Enabled = False
                ElseIf (N > 0) And (N < ds.Tables("a").Rows.Count) Then
                    overtime.btn_first.Enabled = True
                    overtime.btn_pre.Enabled = True
                    overtime.btn_next.Enabled = True
                    overtime.btn_last.Enabled = True
                End If
                overtime.lbl_p_no.Text = overtime.bMgr.Position + 1 & " of " & overtime.bMgr.Count
                overtime.mdi_txt()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in txt_code only moves focus to btn_show; it does not run the lookup itself.
    ''' </summary>
    Private Sub txt_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_code.KeyDown
        If e.KeyData = Keys.Enter Then
            btn_show.Focus()
        End If
    End Sub

    Private Sub txt_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_code.TextChanged

    End Sub

    Private Sub lst_cus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_cus.SelectedIndexChanged

    End Sub

    Private Sub find_record_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub lst_cus_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_cus.HandleCreated

    End Sub
End Class
