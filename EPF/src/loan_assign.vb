' A Windows form that assigns loans from loan_master to employees and keeps each assignment as a
' loan_assign row with amount, instalment, balance and month index. On load it fills the employee
' and loan combo boxes. bind_records then loads every loan_assign id into ds_1, with txt_code
' bound to it through bMgr. The navigation buttons move bMgr, and cell_click reads the row for the
' id now in txt_code into the controls. btn_status, set by Add or Edit, tells Save whether to
' insert or update. cmd, reader and adp are shared by all methods, so each reader is closed before
' the next command runs on conn.
Imports MySql.Data.MySqlClient
Public Class loan_assign
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim email_id As New System.Text.RegularExpressions.Regex("\S+@\S+\.\S+")

    Dim website As New System.Text.RegularExpressions.Regex("www+.\S+\.\S+")
    Dim a As Integer
    ''' <summary>
    ''' Holds "ADD" or "UPDATE"; with any other value Save does nothing.
    ''' </summary>
    Dim btn_status As String
    ''' <summary>
    ''' Currency manager over ds_1's "emp" table; its Position decides which id txt_code shows and
    ''' so which record cell_click loads.
    ''' </summary>
    Public bMgr As BindingManagerBase
    Private Sub loan_assign_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Form-level keys arrive here only while the form receives them, which the dtg_emp focus
        ' handlers switch by toggling KeyPreview.
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, as Tab would.
            Me.ProcessTabKey(True)
        End If
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        set_theme_in_forms(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub loan_assign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the fills because every query below uses conn.
        Call connection()
        Me.btn_edit.Enabled = False
        Me.btn_delete.Enabled = False
        Me.btn_add.Enabled = True
        Me.btn_cancel.Enabled = False
        Call Fill_emp()
        Call Fill_loan()
        Call clr()
        ' Index 0 is the first row of the name-sorted view; for names beginning with letters or
        ' digits that is the " --Select Any-- " placeholder, because of its leading space.
        Me.cmb_loan.SelectedIndex = 0
        ' The month number is used directly as the index, so March selects index 3, index 0 is
        ' never chosen here, and the list needs at least 13 items for December's 12.
        Me.cmb_month.SelectedIndex = Date.Now.Month

        Call enbl(True)
        Call bind_records(sender, e)
    End Sub
    ''' <summary>
    ''' Loads loan_master into a fresh DataSet and adds a placeholder row with id 0. The combo is
    ''' bound to a name-sorted view, so an id of 0 means no loan was chosen.
    ''' </summary>
    Public Sub Fill_loan()

        ' A new DataSet per call keeps this table apart from the one Fill_emp builds, although
        ' both are named "firm_detail".
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select distinct * from loan_master order by name", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "firm_detail")
        Dim dtrow As DataRow = ds.Tables("firm_detail").NewRow
        dtrow.Item("name") = " --Select Any-- "
        dtrow.Item("id") = "0"
        ds.Tables("firm_detail").Rows.Add(dtrow)
        Dim dv As New DataView
        dv = New DataView(ds.Tables("firm_detail"))
        dv.Sort = "name"
        Me.cmb_loan.DataSource = dv
        Me.cmb_loan.DisplayMember = "name"
        Me.cmb_loan.ValueMember = "id"

    End Sub
    ''' <summary>
    ''' Same pattern as Fill_loan. Each item shows "code-name" and carries emp_id as its value, with
    ''' the id 0 placeholder meaning no employee.
    ''' </summary>
    Public Sub Fill_emp()

        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select emp_id as id, concat(emp_code,'-',emp_name) as name from employee_detail order by emp_name", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "firm_detail")
        Dim dtrow As DataRow = ds.Tables("firm_detail").NewRow
        dtrow.Item("name") = " --Select Any-- "
        dtrow.Item("id") = "0"
        ds.Tables("firm_detail").Rows.Add(dtrow)
        Dim dv As New DataView
        dv = New DataView(ds.Tables("firm_detail"))
        dv.Sort = "name"
        Me.cmb_emp.DataSource = dv
        Me.cmb_emp.DisplayMember = "name"
        Me.cmb_emp.ValueMember = "id"

    End Sub
    ''' <summary>
    ''' Reloads only the ids, in ascending order, and rebinds txt_code to them. Moving bMgr
    ''' therefore changes txt_code.Text, which is the key cell_click reads. With 0 rows the controls
    ''' stay as cleared; with 1 or more the first row is loaded.
    ''' </summary>
    Public Sub bind_records(ByVal sender As Object, ByVal e As Object)
        ds_1 = New DataSet
        ds_1.Clear()
        cmd = New MySqlCommand("SELECT  distinct    s.id FROM            loan_assign AS s order by s.id  ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_1, "emp")
        ' Old bindings are cleared first because binding the same Text property twice throws.
        Me.txt_code.DataBindings.Clear()
        Me.txt_code.DataBindings.Add("text", ds_1, "emp.id")
        ' A new ds_1 gives a new manager starting at position 0, which is why btn_pre and
        ' btn_first start disabled.
        Me.bMgr = Me.BindingContext(ds_1, "emp")

        btn_pre.Enabled = False

        If ds_1.Tables("emp").Rows.Count = 0 Then
            Me.btn_next.Enabled = False
            Me.btn_pre.Enabled = False
            Me.btn_first.Enabled = False
            Me.btn_last.Enabled = False

        ElseIf ds_1.Tables("emp").Rows.Count = 1 Then
            Me.btn_next.Enabled = False
            Me.btn_pre.Enabled = False
            Me.btn_first.Enabled = False
            Me.btn_last.Enabled = False
            cell_click(Me.txt_code.Text)

        ElseIf ds_1.Tables("emp").Rows.Count > 1 Then
            Me.btn_next.Enabled = True
            Me.btn_pre.Enabled = False
            Me.btn_first.Enabled = False
            Me.btn_last.Enabled = True
            cell_click(Me.txt_code.Text)


        End If
        ' Only with more than one row is btn_last enabled, so only then does this jump to the
        ' highest id, unless FINDVAR equals "Sale Bill Entry".
        If Not FINDVAR = "Sale Bill Entry" Then
            If btn_last.Enabled = True Then
                btn_last_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the amount fields and the employee choice. The loan and month selections are left as
    ''' they were.
    ''' </summary>
    Public Sub clr()
        Me.txt_amt.Text = ""
        Me.txt_bal.Text = ""
        Me.txt_ins.Text = ""
        Me.cmb_emp.SelectedIndex = 0
        cmb_loan.Focus()
    End Sub
    ''' <summary>
    ''' p True puts the form in view mode, with amounts read-only and combos disabled; False opens
    ''' them for entry. txt_bal is not touched here.
    ''' </summary>
    Public Sub enbl(ByVal p)
        Me.txt_amt.ReadOnly = p
        txt_ins.ReadOnly = p
        Me.cmb_emp.Enabled = Not p
        Me.cmb_loan.Enabled = Not p
        Me.cmb_month.Enabled = Not p
        Me.txt_amt.Focus()
    End Sub

    ''' <summary>
    ''' Clears and unlocks the fields and leaves only Save and Cancel usable, so navigation cannot
    ''' change txt_code mid-entry.
    ''' </summary>
    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        btn_status = "ADD"
        Call enbl(False)
        Call clr()
        Me.btn_add.Enabled = False
        Me.btn_save.Enabled = True
        Me.btn_cancel.Enabled = True
        Me.btn_edit.Enabled = False
        Me.btn_delete.Enabled = False
        Me.btn_next.Enabled = False
        Me.btn_pre.Enabled = False
        Me.btn_last.Enabled = False
        Me.btn_first.Enabled = False


    End Sub

    ''' <summary>
    ''' Keeps the loaded values and id in txt_code, which Save's update uses as the row key.
    ''' </summary>
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        btn_status = "UPDATE"
        Call enbl(False)
        Me.btn_delete.Enabled = False
        Me.btn_edit.Enabled = False
        Me.btn_save.Enabled = True
        Me.btn_cancel.Enabled = True
        Me.btn_add.Enabled = False
        Me.btn_next.Enabled = False
        Me.btn_pre.Enabled = False
        Me.btn_last.Enabled = False
        Me.btn_first.Enabled = False

    End Sub

    ''' <summary>
    ''' Discards any entry by reloading from the database, which also reselects a record the same
    ''' way Load does.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Call enbl(True)
        Call clr()
        Me.btn_edit.Enabled = False
        Me.btn_delete.Enabled = False
        Me.btn_add.Enabled = True
        ' The ampersand makes Alt+E the button's keyboard shortcut.
        Me.btn_edit.Text = "&Edit"
        Me.btn_save.Enabled = False
        Me.btn_cancel.Enabled = False

        Call bind_records(sender, e)
        btn_add.Focus()
    End Sub

    ''' <summary>
    ''' Add validates amount, then employee, then loan, before a duplicate check on the
    ''' employee-loan pair. Update checks only the amount before its duplicate check. Any exception
    ''' is shown in a message box rather than ending the program.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        Try
            If btn_status = "ADD" Then
                If Trim(txt_amt.Text) = "" Then
                    MsgBox("Please Enter Name", MsgBoxStyle.Critical)

                    txt_amt.Focus()
                ElseIf Val(Convert.ToString(cmb_emp.SelectedValue)) = 0 Then
                    MsgBox("Please Select Employee", MsgBoxStyle.Critical)

                    cmb_emp.Focus()
                ElseIf Val(Convert.ToString(cmb_loan.SelectedValue)) = 0 Then
                    MsgBox("Please Select Loan", MsgBoxStyle.Critical)

                    cmb_loan.Focus()
                Else
                    ' Only one assignment may exist for each employee and loan pair.
                    cmd = New MySqlCommand("Select * from loan_assign where emp_id=@emp_id and lid=@lid", conn)
                    cmd.Parameters.AddWithValue("@emp_id", cmb_emp.SelectedValue)
                    cmd.Parameters.AddWithValue("@lid", cmb_loan.SelectedValue)
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        MsgBox("Loan Already Exist", MsgBoxStyle.Critical)

                        cmb_emp.Focus()
                        ' The reader is closed before leaving so conn can run later commands.
                        reader.Close()
                        Exit Sub
                    Else
                        reader.Close()

                        ' @amt feeds both amt and amt_st, so the stored starting amount equals the
                        ' entered amount; cmd_parameter supplies the values.
                        cmd = New MySqlCommand("insert into loan_assign(lid, emp_id, amt, ins, bal, mon, amt_st) values(@lid, @emp_id, @amt, @ins, @bal, @mon, @amt)", conn)
                        Call cmd_parameter()
                        cmd.ExecuteNonQuery()

                        Call clr()

                        Me.btn_save.Enabled = False
                        Me.btn_add.Enabled = True
                        Me.btn_cancel.Enabled = False

                        Call enbl(True)
                        ' Reloads the ids so the new row is included and, as in Load, shows the
                        ' highest id.
                        Call bind_records(sender, e)
                        btn_add.Focus()
                    End If
                End If
            ElseIf btn_status = "UPDATE" Then
                If Trim(txt_amt.Text) = "" Then
                    MsgBox("Please Enter Name", MsgBoxStyle.Critical)

                    txt_amt.Focus()
                Else
                    ' id<>@id excludes the row being edited, so saving it with an unchanged pair
                    ' is not flagged as a duplicate.
                    cmd = New MySqlCommand("Select * from loan_assign where emp_id=@emp_id and lid=@lid and id<>@id", conn)
                    cmd.Parameters.AddWithValue("@emp_id", cmb_emp.SelectedValue)
                    cmd.Parameters.AddWithValue("@lid", cmb_loan.SelectedValue)
                    cmd.Parameters.AddWithValue("@id", txt_code.Text)
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        MsgBox("Loan Already Exist", MsgBoxStyle.Critical)

                        cmb_emp.Focus()
                        reader.Close()
                        Exit Sub
                    Else
                        reader.Close()

                        ' amt_st is also overwritten with the current amount on every update.
                        cmd = New MySqlCommand("update loan_assign set lid=@lid, emp_id=@emp_id, amt=@amt, ins=@ins, bal=@bal, mon=@mon, amt_st=@amt " & _
                         " where id=@id", conn)
                        Call cmd_parameter()

                        ' The id parameter is added after the shared ones; named parameters make
                        ' the order irrelevant.
                        cmd.Parameters.AddWithValue("@id", txt_code.Text)
                        cmd.ExecuteNonQuery()


                        Me.btn_add.Enabled = True
                        Me.btn_delete.Enabled = True
                        Me.btn_edit.Enabled = True
                        Me.btn_cancel.Enabled = False

                        Me.btn_save.Enabled = False
                        ' No reload happens after an update, so the buttons are rebuilt from the
                        ' current position: with Count 5, position 2 enables all four, while
                        ' position 4 disables next and last.
                        Me.btn_pre.Enabled = bMgr.Position > 0
                        Me.btn_first.Enabled = bMgr.Position > 0
                        Me.btn_next.Enabled = bMgr.Position < bMgr.Count - 1
                        Me.btn_last.Enabled = bMgr.Position < bMgr.Count - 1
                        Call enbl(True)
                        btn_add.Focus()
                    End If
                End If
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Needs cmd already built with lid, emp_id, amt, ins, bal and mon placeholders. Val turns
    ''' "1500.5" into 1500.5, "12abc" into 12 and "" into 0. mon stores the combo index, which
    ''' cell_click restores the same way.
    ''' </summary>
    Public Sub cmd_parameter()
        cmd.Parameters.AddWithValue("lid", Me.cmb_loan.SelectedValue)
        cmd.Parameters.AddWithValue("emp_id", Me.cmb_emp.SelectedValue)
        cmd.Parameters.AddWithValue("amt", Val(Me.txt_amt.Text))
        cmd.Parameters.AddWithValue("ins", Val(Me.txt_ins.Text))
        cmd.Parameters.AddWithValue("bal", Val(Me.txt_bal.Text))
        cmd.Parameters.AddWithValue("mon", Me.cmb_month.SelectedIndex)


    End Sub
    ''' <summary>
    ''' Clears the fields, then fills them from the row with this id. If no row matches, they stay
    ''' cleared but the buttons still switch to view mode.
    ''' </summary>
    Public Sub cell_click(ByVal id)
        clr()

        cmd = New MySqlCommand("Select b.* from loan_assign b where b.id=@id", conn)
        cmd.Parameters.AddWithValue("@id", id)
        reader = cmd.ExecuteReader

        If reader.Read Then
            txt_code.Text = reader("id").ToString
            ' Val means an empty lid becomes 0, which selects the placeholder.
            Me.cmb_loan.SelectedValue = CUInt(Val(reader("lid").ToString))
            cmb_emp.SelectedValue = reader("emp_id").ToString
            ' mon was saved as an index, so it maps straight back to the month item.
            cmb_month.SelectedIndex = CInt(Val(reader("mon").ToString))
            Me.txt_amt.Text = reader("amt").ToString
            ' Val drops trailing zeros, so a stored "250.00" shows as "250".
            txt_ins.Text = Val(reader("ins").ToString)
            txt_bal.Text = Val(reader("bal").ToString)


        End If
        reader.Close()
        Call enbl(True)
        Me.btn_add.Enabled = True
        Me.btn_delete.Enabled = True
        Me.btn_edit.Enabled = True
        Me.btn_edit.Text = "&Edit"
        Me.btn_save.Enabled = False
        Me.btn_cancel.Enabled = False
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then refuses the delete if sal_gen_loan has a row whose lid equals
    ''' this record's id. Otherwise it deletes the row and reloads the navigation.
    ''' </summary>
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click


        Dim message As MsgBoxResult = MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

        If message = MsgBoxResult.Yes Then
            cmd = New MySqlCommand("select * from sal_gen_loan where lid=@id", conn)
            cmd.Parameters.AddWithValue("@id", txt_code.Text)
            reader = cmd.ExecuteReader
            If reader.Read Then
                MsgBox("Can Not Delete This Record, Becouse It is Exist in Other Files", MsgBoxStyle.Critical)
                ' The reader is closed before the early exit so conn stays usable.
                reader.Close()
                Exit Sub
            End If
            reader.Close()

            cmd = New MySqlCommand("delete from loan_assign where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", txt_code.Text)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            Call enbl(False)
            Call clr()

            Me.btn_add.Enabled = True
            Me.btn_delete.Enabled = False
            Me.btn_edit.Enabled = False
            Me.btn_cancel.Enabled = False
            Call enbl(True)
            ' Reloading afterwards repositions the form, or leaves it cleared when no rows remain.
            Call bind_records(sender, e)
            btn_add.Focus()
        Else
            btn_add.Focus()
        End If
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub dtg_emp_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Turning KeyPreview off while the grid has focus keeps Enter and Escape from reaching the
    ''' form's KeyDown handler.
    ''' </summary>
    Private Sub dtg_emp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.KeyPreview = False
    End Sub

    Private Sub dtg_emp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Tab) Then
            ' Tab from the grid goes straight to the Edit button.
            btn_edit.Focus()
        End If
    End Sub

    Private Sub dtg_emp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.KeyPreview = True
    End Sub

    Private Sub cmb_type_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub cmb_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txt_rate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        num(e)
    End Sub

    Private Sub txt_rate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click
        ' The currency manager clamps a Position at or past Count to Count-1, so 5 rows end at
        ' position 4.
        bMgr.Position = ds_1.Tables("emp").Rows.Count
        Me.btn_next.Enabled = False
        Me.btn_pre.Enabled = True
        Me.btn_last.Enabled = False
        Me.btn_first.Enabled = True
        btn_pre.Focus()
        Call cell_click(Me.txt_code.Text)
    End Sub

    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        ' At the last row the increment is clamped, and the Else branch handles reaching Count-1.
        bMgr.Position += 1
        ' With Count 5, moving from 2 to 3 keeps Next enabled, while moving from 3 to 4 disables
        ' Next and Last.
        If bMgr.Position < bMgr.Count - 1 Then
            Me.btn_next.Enabled = True
            Me.btn_pre.Enabled = True
            Me.btn_last.Enabled = True
            Me.btn_first.Enabled = True
            btn_next.Focus()
            Call cell_click(Me.txt_code.Text)


        Else
            Me.btn_next.Enabled = False
            Me.btn_pre.Enabled = True
            Me.btn_last.Enabled = False
            Me.btn_first.Enabled = True
            btn_pre.Focus()
            Call cell_click(Me.txt_code.Text)

        End If
    End Sub

    Private Sub btn_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pre.Click
        bMgr.Position -= 1
        ' Reaching position 0 disables First and Previous; any other position leaves all four
        ' enabled.
        If bMgr.Position = 0 Then
            Me.btn_next.Enabled = True
            Me.btn_pre.Enabled = False
            Me.btn_last.Enabled = True
            Me.btn_first.Enabled = False
            btn_next.Focus()
            Call cell_click(Me.txt_code.Text)


        Else
            Me.btn_next.Enabled = True
            Me.btn_pre.Enabled = True
            Me.btn_last.Enabled = True
            Me.btn_first.Enabled = True
            btn_pre.Focus()
            Call cell_click(Me.txt_code.Text)

        End If
    End Sub

    Private Sub btn_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_first.Click
        bMgr.Position = 0
        Me.btn_next.Enabled = True
        Me.btn_pre.Enabled = False
        Me.btn_last.Enabled = True
        Me.btn_first.Enabled = False
        btn_pre.Focus()
        Call cell_click(Me.txt_code.Text)

    End Sub
    Private Sub txt_amt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_amt.Leave
        ' Balance is reset to the amount only in entry mode, so leaving with "1200" sets txt_bal
        ' to 1200.
        If txt_amt.ReadOnly = False Then
            Me.txt_bal.Text = Val(txt_amt.Text)
        End If

    End Sub

    Private Sub txt_name_TextChanged(sender As Object, e As EventArgs) Handles txt_ins.TextChanged, txt_bal.TextChanged, txt_amt.TextChanged

    End Sub

    Private Sub loan_assign_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown fires after Load, so this focus overrides the focus changes made during loading.
        Me.btn_add.Focus()
    End Sub
End Class
