''' <summary>
''' Keeps a table of branch records (name, abbreviation, address, phone) with browsing, adding,
''' editing and deleting, all through MySQL commands on the shared connection `conn`. bind_records
''' loads every row into ds_1 and binds only the id text box to it, so bMgr's position decides the
''' current id. After each move, cell_click looks that id up again and fills the detail boxes.
''' btn_status, set by the Add or Edit button, tells btn_save_Click whether to insert or update.
''' Navigation buttons are turned off during entry so the current id stays put until Save or Cancel.
''' </summary>
Public Class branch_master


    Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' ds_1 holds the full list as table "emp" for navigation; ds is refilled for one record at a
    ''' time.
    ''' </summary>
    Dim ds, ds_1 As DataSet
    Dim adp As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' Tracks the current row of ds_1's "emp" table; it is replaced on every bind_records call,
    ''' which starts it back at the first row.
    ''' </summary>
    Public bMgr As BindingManagerBase

    ''' <summary>
    ''' Holds "ADD" or "UPDATE"; any other value makes Save do nothing but move focus.
    ''' </summary>
    Dim btn_status As String
    Sub New()
        MyBase.New()
        ds = New DataSet
        ds_1 = New DataSet
        adp = New MySql.Data.MySqlClient.MySqlDataAdapter
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub


    Private Sub branch_master_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the form was opened with FORMVAR set to "employee_batch", the employee form's
        ' branch list is refilled so it shows changes made here.
        If FORMVAR = "employee_batch" Then
            employee_detail.fill_branch()
        End If
    End Sub

    Private Sub branch_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
            Exit Sub
        ElseIf e.KeyData = Keys.Enter Then
            ' Enter and Down both move focus forward, and Up sends Shift+Tab to move it back, so
            ' the keyboard can walk the fields.
            Me.ProcessTabKey(True)
        ElseIf e.KeyData = Keys.Down Then
            Me.ProcessTabKey(True)
        ElseIf e.KeyData = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If
    End Sub

    Private Sub branch_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If the connection cannot be opened, the form closes before any query runs.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True

        btn_cancel.Enabled = False

        ' cell_click, reached through bind_records, turns Edit and Delete back on whether or not a
        ' row was found.
        clr()
        enbl(True)
        bind_records(sender, e)
    End Sub
    ''' <summary>
    ''' Reloads the whole table and resets navigation to the first row; sender and e are not used.
    ''' </summary>
    Sub bind_records(ByVal sender As Object, ByVal e As Object)
        ds_1 = New DataSet
        ds_1.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select b.* FROM branch_master b", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_1, "emp")


        ' Old bindings are cleared first because each call binds to a new DataSet.
        txt_id.DataBindings.Clear()
        txt_id.DataBindings.Add("text", ds_1, "emp.id")

        bMgr = Me.BindingContext.Item(ds_1, "emp")
        btn_pre.Enabled = False
        ' Position starts at 0, so with zero or one row every navigation button is off, and with
        ' two or more only Next and Last are on.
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
        ' The other fields are not bound, so this query fills them for the id now shown.
        cell_click(txt_id.Text)
    End Sub


    Private Sub btn_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_first.Click
        ' Each navigation handler moves bMgr, sets the buttons for the new position, then reloads
        ' the details for the new id.
        bMgr.Position = 0
        btn_next.Enabled = True

        btn_pre.Enabled = False
        btn_last.Enabled = True
        btn_first.Enabled = False
        btn_pre.Focus()
        cell_click(txt_id.Text)
    End Sub


    Private Sub btn_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pre.Click
        ' For example, going back from position 1 reaches 0, so Previous and First turn off.
        bMgr.Position = bMgr.Position - 1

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

        cell_click(txt_id.Text)
    End Sub

    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        bMgr.Position = bMgr.Position + 1

        ' With 3 rows, Next from 0 reaches 1 and all buttons stay on; Next again reaches 2, which
        ' is not below 2, so Next and Last turn off.
        If bMgr.Position < bMgr.Count - 1 Then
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

        cell_click(txt_id.Text)
    End Sub

    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click
        ' Setting the position to the row count goes past the last index; the binding manager
        ' clamps it to the last row.
        bMgr.Position = ds_1.Tables("emp").Rows.Count
        btn_next.Enabled = False

        btn_pre.Enabled = True
        btn_last.Enabled = False
        btn_first.Enabled = True
        btn_pre.Focus()
        cell_click(txt_id.Text)

    End Sub


    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Typed values are discarded: fields are locked and cleared, then the list reloads at the
        ' first record.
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
    ''' True locks the four detail boxes, False unlocks them; txt_id is never touched.
    ''' </summary>
    Sub enbl(ByVal p)
        txt_name.ReadOnly = p
        txt_abb.ReadOnly = p
        txt_address.ReadOnly = p
        txt_phone.ReadOnly = p
    End Sub
    ''' <summary>
    ''' Blanks the detail boxes but leaves txt_id, which still holds the bound id.
    ''' </summary>
    Sub clr()
        txt_name.Text = ""
        txt_abb.Text = ""
        txt_address.Text = ""
        txt_phone.Text = ""
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        clr()
        enbl(False)
        btn_status = "ADD"
        btn_add.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_first.Enabled = False
        btn_last.Enabled = False
        txt_name.Focus()
        ' Navigation is off so the user cannot move bMgr while a new record is being typed.
        ds.Clear()

    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' Field values and txt_id stay as loaded, and Save uses txt_id as the key. Navigation is
        ' off so that id cannot change before saving.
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

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim ans As MsgBoxResult = MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If ans = MsgBoxResult.Yes Then
            ' Deletes the record whose id is in txt_id, then reloads, which lands on the first
            ' remaining row.
            cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from branch_master where id=@id", conn)
            cmd.Parameters.AddWithValue("id", txt_id.Text)
            cmd.ExecuteNonQuery()
            clr()

            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            btn_cancel.Enabled = False
            enbl(True)
            bind_records(sender, e)
        End If

    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        If btn_status = "ADD" Then
            ' The name is required after trimming, and no other row may have the same name.
            If Trim(txt_name.Text) = "" Then MsgBox("Please Fill Batch Name", MsgBoxStyle.Critical) : Exit Sub
            cmd = New MySql.Data.MySqlClient.MySqlCommand("Select * from branch_master where name=@name", conn)
            cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
            reader = cmd.ExecuteReader()
            If reader.Read() Then
                MsgBox("Batch name is Already Enter", MsgBoxStyle.Critical)
                ' The reader is closed on both branches before the next command runs on the same
                ' connection.
                reader.Close()
                Exit Sub
            Else
                reader.Close()
                ' id is not supplied; only the four trimmed text values are written.
                cmd = New MySql.Data.MySqlClient.MySqlCommand("insert into branch_master(name,address,abb,phone) values(@name,@address,@abb,@phone)", conn)
                cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
                cmd.Parameters.AddWithValue("@address", Trim(txt_address.Text))
                cmd.Parameters.AddWithValue("@abb", Trim(txt_abb.Text))
                cmd.Parameters.AddWithValue("@phone", Trim(txt_phone.Text))
                cmd.ExecuteNonQuery()
                clr()

                btn_save.Enabled = False
                btn_add.Enabled = True
                btn_edit.Enabled = True
                btn_cancel.Enabled = False

                enbl(True)
                bind_records(sender, e)
                ' After reloading, the view jumps to the last row of the list.
                btn_last_Click(sender, e)
            End If
        ElseIf btn_status = "UPDATE" Then

            If Trim(txt_name.Text) = "" Then MsgBox("Please Fill Batch Name", MsgBoxStyle.Critical) : Exit Sub
            ' Excluding the record's own id lets a record keep its current name.
            cmd = New MySql.Data.MySqlClient.MySqlCommand("Select * from branch_master where name=@name and  id<>@id", conn)
            cmd.Parameters.AddWithValue("id", txt_id.Text)
            cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
            reader = cmd.ExecuteReader()
            If reader.Read() Then
                MsgBox("Batch name is Already Enter", MsgBoxStyle.Critical)
                reader.Close()
                Exit Sub
            Else
                reader.Close()
                cmd = New MySql.Data.MySqlClient.MySqlCommand("Update branch_master set name=@name,address=@address,abb=@abb,phone=@phone where id=@id", conn)
                cmd.Parameters.AddWithValue("id", txt_id.Text)
                cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
                cmd.Parameters.AddWithValue("@address", Trim(txt_address.Text))
                cmd.Parameters.AddWithValue("@abb", Trim(txt_abb.Text))
                cmd.Parameters.AddWithValue("@phone", Trim(txt_phone.Text))
                cmd.ExecuteNonQuery()

                btn_edit.Text = "Edit"
                btn_add.Enabled = True
                btn_delete.Enabled = False
                btn_edit.Enabled = False
                btn_cancel.Enabled = False
                btn_edit.Enabled = True
                btn_save.Enabled = False
                ' The list is not reloaded after an update, so the buttons are set from the
                ' current position. For example, position 0 of 3 rows turns Previous and First off
                ' and Next and Last on.
                btn_pre.Enabled = bMgr.Position > 0
                btn_first.Enabled = bMgr.Position > 0
                btn_next.Enabled = bMgr.Position < bMgr.Count - 1
                btn_last.Enabled = bMgr.Position < bMgr.Count - 1
                enbl(True)

            End If
        End If
        btn_add.Focus()
    End Sub

    ''' <summary>
    ''' Shows one record by id in view mode. If no row matches, the reader reads nothing and the
    ''' fields stay blank after clr.
    ''' </summary>
    Sub cell_click(ByVal id)
        clr()
        ds = New DataSet
        ds.Clear()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT  * from branch_master where id=@id  ", conn)
        cmd.Parameters.AddWithValue("@id", id)
        adp.SelectCommand = cmd
        adp.Fill(ds)
        reader = cmd.ExecuteReader
        If reader.Read Then
            ' id is passed ByVal, so this only changes the local copy.
            id = reader("id")
            ' ToString turns a database null into an empty string instead of failing.
            txt_name.Text = reader("name").ToString
            txt_address.Text = reader("address").ToString
            txt_abb.Text = reader("abb").ToString
            txt_phone.Text = reader("phone").ToString
        End If
        reader.Close()



        ' Every lookup ends in view mode: fields locked, Add, Edit and Delete on, Save and Cancel
        ' off.
        enbl(True)
        btn_add.Enabled = True
        btn_delete.Enabled = True
        btn_edit.Enabled = True
        btn_edit.Text = "Edit"
        btn_save.Enabled = False
        btn_cancel.Enabled = False
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub branch_master_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set once the form is visible, so Add starts as the active control.
        btn_add.Focus()
    End Sub
End Class
