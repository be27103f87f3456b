' Maintains the nominee rows of the employee whose id is in employee_detail.txt_emp_id.
' bind_records loads that employee's emp_nominee_master rows into ds_1 and binds their id column
' to txt_id. The navigation buttons move bMgr, and each move calls cell_click, which reads the row
' for txt_id again and fills the edit controls. Add and Edit set btn_status and unlock the fields
' with enbl. btn_save then inserts (after a duplicate-name check) or updates by id and emp_id,
' rebinds, jumps to the last row and refreshes employee_detail's nominee list. Every command runs
' on the shared conn, and ExecuteReader and ExecuteNonQuery need it to be open already.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions

Public Class nominee_master
    Dim d As String
    Dim cmd As New MySqlCommand
    ''' <summary>
    ''' ds receives the single-row result on each cell_click; ds_1 holds the employee's nominee list
    ''' that bMgr and txt_id are bound to, and bind_records replaces it on every reload.
    ''' </summary>
    Dim ds, ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    Dim a As Integer
    Dim Age As String
    ''' <summary>
    ''' Set to "ADD" by btn_add_Click and to "UPDATE" by btn_edit_Click; btn_save_Click treats any
    ''' value other than "ADD" as an update.
    ''' </summary>
    Dim btn_status As String
    Public id As Integer
    ''' <summary>
    ''' Currency manager over ds_1's "emp" table; its Position decides which row's id appears in
    ''' txt_id, and every navigation handler reads and moves it.
    ''' </summary>
    Public bMgr As BindingManagerBase
    Dim mycode As String

    ''' <summary>
    ''' Esc closes the form, Enter and Down move focus to the next control with ProcessTabKey, and
    ''' Up sends Shift+Tab to move focus back.
    ''' </summary>
    Private Sub nominee_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyData = Keys.Enter Then
            Me.ProcessTabKey(True)
        End If
        If e.KeyData = Keys.Down Then
            Me.ProcessTabKey(True)
        End If
        If e.KeyData = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Character 13 is Enter; marking it handled stops the default key processing, and focus
    ''' returns to the nominee name box.
    ''' </summary>
    Private Sub nominee_master_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            txt_nominee.Focus()
        End If
    End Sub

    Private Sub nominee_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clr()
        ' enbl inverts its argument, so True here locks the edit fields for browsing.
        enbl(True)
        bind_records(sender, e)
        btn_edit.Enabled = True
        btn_delete.Enabled = True
        btn_add.Enabled = True
        btn_cancel.Enabled = False
        btn_save.Enabled = False
        txt_nominee.Focus()
    End Sub

    Public Sub bind_records(ByVal sender, ByVal e)
        ' A fresh DataSet on each call means the list reflects rows just saved or deleted. The old
        ' txt_id binding is cleared first because adding a second binding for the same Text
        ' property throws.
        ds_1 = New DataSet
        ds_1.Clear()
        Dim iid As String = employee_detail.txt_emp_id.Text
        cmd = New MySqlCommand("select e.* FROM emp_nominee_master e where emp_id=@emp_id  order by e.id", conn)
        cmd.Parameters.AddWithValue("emp_id", employee_detail.txt_emp_id.Text)
        adp.SelectCommand = cmd
        adp.Fill(ds_1, "emp")
        txt_id.DataBindings.Clear()

        txt_id.DataBindings.Add("text", ds_1, "emp.id")

        ' ds_1 is a new object, so BindingContext hands back a new manager that starts at the
        ' first row.
        bMgr = Me.BindingContext(ds_1, "emp")
        btn_pre.Enabled = False

        ' With zero or one row there is nowhere to move, so all navigation stays off; with more
        ' rows the position is 0, so only Next and Last are enabled.
        If ds_1.Tables("emp").Rows.Count = 0 Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf ds_1.Tables("emp").Rows.Count = 1 Then
            btn_next.Enabled = False
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = False
        ElseIf ds_1.Tables("emp").Rows.Count > 1 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = True
        End If
        ' At position 0 of 3 rows this shows "1 of 3"; with no rows Position is -1, which gives "0
        ' of 0".
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        ' txt_id now holds the bound row's id. If no row matches, reader.Read returns false and
        ' the fields stay as clr left them.
        cell_click(txt_id.Text)
    End Sub

    ''' <summary>
    ''' Clears the fields, then runs the id query twice: once through the adapter into ds, and once
    ''' as a reader whose single row fills the controls. The reader must be closed before the next
    ''' command can use conn.
    ''' </summary>
    Public Sub cell_click(ByVal id)
        clr()
        Dim ii As String = employee_detail.txt_emp_id.Text
        cmd = New MySqlCommand("SELECT  en.id,en.emp_id,en.nom_name,en.nom_dob,en.nom_relation,en.nom_sex,en.nom_address,guardian_name,guardian_rel,bank_name,bank_ifsc,bank_branch,bank_address,bank_acc_no FROM emp_nominee_master en where en.id=@id   ", conn)
        cmd.Parameters.AddWithValue("@id", id)
        adp.SelectCommand = cmd
        adp.Fill(ds)
        reader = cmd.ExecuteReader
        If reader.Read Then
            id = reader.Item("id")
            txt_id.Text = Trim(reader.Item("id").ToString)
            txt_nominee.Text = Trim(reader.Item("nom_name").ToString)
            ' btn_save_Click stores 1900-01-01 when the date box is blank, and this shows that
            ' value as an empty box again. The DateTime is compared as text, so the match depends
            ' on how the current culture formats it.
            If Trim(reader.Item("nom_dob")) = "01/01/1900" Then
                txt_nom_dob.Text = ""
            Else
                txt_nom_dob.Text = Trim(reader.Item("nom_dob"))
            End If

            txt_nom_rel.Text = Trim(reader.Item("nom_relation").ToString)
            txt_nom_add.Text = Trim(reader.Item("nom_address").ToString)
            cmb_sex.Text = reader.Item("nom_sex").ToString
            txt_guardian.Text = reader.Item("guardian_name").ToString
            txt_guardian_rel.Text = reader.Item("guardian_rel").ToString
            txt_bank.Text = reader.Item("bank_name").ToString
            txt_acc_no.Text = reader.Item("bank_acc_no").ToString
            txt_bank_ifs.Text = reader.Item("bank_ifsc").ToString
            txt_branch.Text = reader.Item("bank_branch").ToString
            txt_branch_add.Text = reader.Item("bank_address").ToString
        End If
        reader.Close()
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Taken before the save because bind_records and btn_last_Click run afterwards; Val
        ' returns 0 for non-numeric text.
        Dim dd As Integer = Val(employee_detail.txt_emp_id.Text)
        If btn_status = "ADD" Then
            ' Any existing row with the same trimmed name for the same employee aborts the insert,
            ' and the reader is closed on both paths so conn is free.
            cmd = New MySqlCommand("select * from emp_nominee_master where nom_name=@nom_name and emp_id=@emp_id ", conn)
            cmd.Parameters.AddWithValue("nom_name", Trim(txt_nominee.Text))
            cmd.Parameters.AddWithValue("emp_id", Trim(employee_detail.txt_emp_id.Text))
            reader = cmd.ExecuteReader
            If reader.Read Then
                MsgBox("Nominee name is already ext try with different name ", MsgBoxStyle.Critical)
                reader.Close()
                Exit Sub
            End If
            reader.Close()
            cmd = New MySqlCommand("insert into emp_nominee_master ( emp_id,nom_name,nom_dob,nom_relation,nom_address,nom_sex,guardian_name,guardian_rel,bank_name,bank_ifsc,bank_branch,bank_address,bank_acc_no) values(@emp_id,@nom_name,@nom_dob,@nom_relation,@nom_address,@nom_sex,@guardian_name,@guardian_rel,@bank_name,@bank_ifsc,@bank_branch,@bank_address,@bank_acc_no)", conn)

            cmd.Parameters.AddWithValue("emp_id", Trim(employee_detail.txt_emp_id.Text))
            cmd.Parameters.AddWithValue("nom_name", Trim(txt_nominee.Text))
            ' An unfilled date mask trims to just its separators, "/  /". That case stores the
            ' 1900-01-01 placeholder. A partly filled or invalid date makes Convert.ToDateTime
            ' throw here; txt_nom_dob_Leave runs the same conversion when focus leaves the box.
            If Trim(txt_nom_dob.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("nom_dob", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("nom_dob", Convert.ToDateTime(Trim(txt_nom_dob.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("nom_relation", Trim(txt_nom_rel.Text))
            cmd.Parameters.AddWithValue("nom_address", Trim(txt_nom_add.Text))
            ' Index 0 of cmb_sex counts as "not chosen" and is saved as an empty string; clr
            ' resets the box to that index.
            If cmb_sex.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("nom_sex", "")
            Else
                cmd.Parameters.AddWithValue("nom_sex", cmb_sex.Text)
            End If
            cmd.Parameters.AddWithValue("guardian_name", Trim(txt_guardian.Text))
            cmd.Parameters.AddWithValue("guardian_rel", Trim(txt_guardian_rel.Text))
            cmd.Parameters.AddWithValue("bank_name", Trim(txt_bank.Text))
            cmd.Parameters.AddWithValue("bank_ifsc", Trim(txt_bank_ifs.Text))
            cmd.Parameters.AddWithValue("bank_branch", Trim(txt_branch.Text))
            cmd.Parameters.AddWithValue("bank_address", Trim(txt_branch_add.Text))
            cmd.Parameters.AddWithValue("bank_acc_no", Trim(txt_acc_no.Text))
            cmd.ExecuteNonQuery()

        Else
            ' The update matches both id and emp_id, so only a nominee of the current employee can
            ' change. An empty txt_id gives Val 0, which matches no row.
            Dim mm As String = ""
            mm = "update emp_nominee_master set nom_name=@nom_name,nom_dob=@nom_dob,nom_relation=@nom_relation,nom_address=@nom_address,nom_sex=@nom_sex,guardian_name=@guardian_name,guardian_rel=@guardian_rel,bank_name=@bank_name,bank_ifsc=@bank_ifsc,bank_branch=@bank_branch,bank_address=@bank_address,bank_acc_no=@bank_acc_no where id=@id and emp_id=@emp_id "
            cmd = New MySqlCommand(mm, conn)
            cmd.Parameters.AddWithValue("emp_id", Trim(employee_detail.txt_emp_id.Text))
            cmd.Parameters.AddWithValue("@id", Val(txt_id.Text))
            cmd.Parameters.AddWithValue("nom_name", Trim(txt_nominee.Text))
            If Trim(txt_nom_dob.Text) = "/  /" Then
                cmd.Parameters.AddWithValue("nom_dob", "1900-01-01 00:00:00")
            Else
                cmd.Parameters.AddWithValue("nom_dob", Convert.ToDateTime(Trim(txt_nom_dob.Text)).Date)
            End If
            cmd.Parameters.AddWithValue("nom_relation", Trim(txt_nom_rel.Text))
            cmd.Parameters.AddWithValue("nom_address", Trim(txt_nom_add.Text))
            If cmb_sex.SelectedIndex = 0 Then
                cmd.Parameters.AddWithValue("nom_sex", "")
            Else
                cmd.Parameters.AddWithValue("nom_sex", cmb_sex.Text)
            End If
            cmd.Parameters.AddWithValue("guardian_name", Trim(txt_guardian.Text))
            cmd.Parameters.AddWithValue("guardian_rel", Trim(txt_guardian_rel.Text))
            cmd.Parameters.AddWithValue("bank_name", Trim(txt_bank.Text))
            cmd.Parameters.AddWithValue("bank_ifsc", Trim(txt_bank_ifs.Text))
            cmd.Parameters.AddWithValue("bank_branch", Trim(txt_branch.Text))
            cmd.Parameters.AddWithValue("bank_address", Trim(txt_branch_add.Text))
            cmd.Parameters.AddWithValue("bank_acc_no", Trim(txt_acc_no.Text))

            cmd.ExecuteNonQuery()
        End If
        ' Locks the form and reloads the list, then jumps to the last row. The list is ordered by
        ' id, so that row has the highest id.
        clr()
        btn_save.Enabled = False
        btn_add.Enabled = True
        btn_edit.Enabled = True
        btn_cancel.Enabled = False
        enbl(True)
        bind_records(sender, e)
        btn_last_Click(sender, e)
        ' Refreshes the nominee list on employee_detail, then selects the id now in txt_id,
        ' converted to UInteger; an empty txt_id gives 0.
        employee_detail.fill_nom(dd)
        employee_detail.cmb_nominee.SelectedValue = CUInt(Val(txt_id.Text))
    End Sub

    ''' <summary>
    ''' Leaves txt_id untouched, so the id of the current row survives for Edit, Save and Delete.
    ''' </summary>
    Sub clr()
        txt_nom_add.Text = ""
        txt_nom_dob.Text = ""
        txt_nom_rel.Text = ""
        txt_nominee.Text = ""
        ' Needs cmb_sex to hold at least one item, or setting index 0 throws.
        cmb_sex.SelectedIndex = 0
        txt_guardian.Text = ""
        txt_guardian_rel.Text = ""
        txt_bank.Text = ""
        txt_bank_ifs.Text = ""
        txt_branch.Text = ""
        txt_branch_add.Text = ""
        txt_acc_no.Text = ""
    End Sub

    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        ' The currency manager keeps Position in range. With 3 rows, moving from 0 to 1 keeps
        ' everything enabled because 1 < 2; moving from 1 to 2 fails that test, which turns Next
        ' and Last off.
        bMgr.Position += 1
        If bMgr.Position < (bMgr.Count - 1) Then
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_next.Focus()
        Else
            btn_next.Enabled = False
            btn_pre.Enabled = True
            btn_last.Enabled = False
            btn_first.Enabled = True
            btn_pre.Focus()
        End If
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        cell_click(txt_id.Text)
    End Sub

    Private Sub btn_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pre.Click
        ' When the new position is 0 (the first row), First and Previous are turned off; any other
        ' position keeps all four buttons on.
        bMgr.Position -= 1
        If bMgr.Position = 0 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_last.Enabled = True
            btn_first.Enabled = False
            btn_next.Focus()
        Else
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_pre.Focus()
        End If
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        cell_click(txt_id.Text)
    End Sub

    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click
        ' Rows.Count is one past the last index, and the currency manager clamps it to Count - 1.
        ' With 4 rows it lands on 3 and the label reads "4 of 4".
        bMgr.Position = ds_1.Tables("emp").Rows.Count
        btn_next.Enabled = False
        btn_pre.Enabled = True
        btn_last.Enabled = False
        btn_first.Enabled = True
        btn_pre.Focus()
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        cell_click(txt_id.Text)
    End Sub

    Private Sub btn_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_first.Click
        bMgr.Position = 0
        btn_next.Enabled = True
        btn_pre.Enabled = False
        btn_last.Enabled = True
        btn_first.Enabled = False
        btn_pre.Focus()
        lbl_p_no.Text = bMgr.Position + 1 & " of " & bMgr.Count
        cell_click(txt_id.Text)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike Load, this leaves Edit and Delete disabled, so only Add is usable until the form is
    ''' loaded again. It then rebinds to the first row.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        enbl(True)
        clr()
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True
        btn_edit.Text = "Edit"
        btn_save.Enabled = False
        btn_cancel.Enabled = False
        bind_records(sender, e)
    End Sub

    ''' <summary>
    ''' Navigation is switched off so the bound position, and with it txt_id, cannot change while a
    ''' new nominee is being typed.
    ''' </summary>
    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        btn_status = "ADD"
        clr()
        enbl(False)
        btn_add.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_first.Enabled = False
        btn_last.Enabled = False

    End Sub

    ''' <summary>
    ''' p = True disables every edit field and p = False enables them; cmb_sex and the text boxes
    ''' all follow the same flag.
    ''' </summary>
    Sub enbl(ByVal p)
        txt_nom_add.Enabled = Not p
        txt_nom_dob.Enabled = Not p
        txt_nom_rel.Enabled = Not p
        txt_nominee.Enabled = Not p
        cmb_sex.Enabled = Not p
        txt_guardian.Enabled = Not p
        txt_guardian_rel.Enabled = Not p
        txt_bank.Enabled = Not p
        txt_bank_ifs.Enabled = Not p
        txt_branch.Enabled = Not p
        txt_branch_add.Enabled = Not p
        txt_acc_no.Enabled = Not p
    End Sub

    ''' <summary>
    ''' Keeps the values shown by cell_click; the save then updates the row whose id is in txt_id.
    ''' </summary>
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        btn_status = "UPDATE"
        enbl(False)
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_add.Enabled = False
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_last.Enabled = False
        btn_first.Enabled = False
    End Sub
    ''' <summary>
    ''' Deletes the row whose id is in txt_id after a Yes answer. It refreshes employee_detail's
    ''' nominee list, then rebinds, which loads the first remaining row.
    ''' </summary>
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim d As Integer
        d = MsgBox("Do You Want To Delete Selected Record?", vbQuestion + vbYesNo)
        If d = vbYes Then
            cmd = New MySqlCommand("delete from emp_nominee_master where id=@id", conn)
            cmd.Parameters.AddWithValue("id", txt_id.Text)
            cmd.ExecuteNonQuery()
            clr()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            btn_cancel.Enabled = False
            enbl(True)
            employee_detail.fill_nom(employee_detail.txt_emp_id.Text)
            bind_records(sender, e)
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Sets the shared FINDVAR to this form's name, then opens find_record as a modal dialog.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        FINDVAR = "nominee_master"
        find_record.ShowDialog()
    End Sub

    Sub New()

        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Runs after InitializeComponent because the theme is applied to controls that must
        ' already exist.
        set_theme_in_forms(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Enter in the date box, the last field in the Enter chain, moves straight to Save.
    ''' </summary>
    Private Sub txt_nom_dob_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_nom_dob.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            btn_save.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks the date by trying the conversion and discarding the result in tmp. A blank mask is
    ''' skipped; on failure the user is warned and focus goes back to the box.
    ''' </summary>
    Private Sub txt_nom_dob_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nom_dob.Leave
        Dim tmp As String
        Try
            If Trim(txt_nom_dob.Text) <> "/  /" Then
                tmp = Convert.ToDateTime(txt_nom_dob.Text).Date
            End If
        Catch ex As Exception
            MsgBox("Invalid Date", vbCritical)
            txt_nom_dob.Focus()
        End Try
    End Sub

    Private Sub txt_nom_dob_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txt_nom_dob.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Enter moves on in the order name, address, relation, date, Save.
    ''' </summary>
    Private Sub txt_nominee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_nominee.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            txt_nom_add.Focus()
        End If
    End Sub

    Private Sub txt_nom_add_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_nom_add.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True

            txt_nom_rel.Focus()
        End If

    End Sub

    Private Sub txt_nom_add_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_nom_add.TextChanged

    End Sub

    Private Sub txt_nom_rel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_nom_rel.KeyDown

    End Sub

    ''' <summary>
    ''' Enter moves to the date box. Except for backspace (8), keys with codes under 65 are
    ''' swallowed: '5' (53) and space (32) are rejected, while 'a' (97) passes.
    ''' </summary>
    Private Sub txt_nom_rel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_nom_rel.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            txt_nom_dob.Focus()
        End If
        If Not Asc(e.KeyChar) = 8 Then
            If Asc(e.KeyChar) < 65 Or Asc(e.KeyChar) < 65 Then
                e.Handled = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' Whenever the Edit button receives focus, focus is passed on to the nominee name box.
    ''' </summary>
    Private Sub btn_edit_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_edit.Enter
        txt_nominee.Focus()
    End Sub

    Private Sub btn_edit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btn_edit.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            txt_nominee.Focus()
        End If
    End Sub

    Private Sub cmb_sex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            txt_nominee.Focus()
        End If
    End Sub

    Private Sub cmb_sex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_nom_rel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_nom_rel.TextChanged

    End Sub

    Private Sub txt_nominee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_nominee.TextChanged

    End Sub

    ''' <summary>
    ''' Load's focus call runs before the form is visible; Shown runs afterwards, so Add ends up
    ''' focused.
    ''' </summary>
    Private Sub nominee_master_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btn_add.Focus()
    End Sub


End Class
