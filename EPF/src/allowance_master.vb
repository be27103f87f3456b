' Maintains the allowance_master table through a single record form: it lists the ids of rows
' whose status is 'User', steps through them with first, previous, next and last buttons, and
' loads each full record into the fields. bind_records fills ds_1 and binds txt_code to the id
' column, so each move of bMgr changes txt_code, and cell_click then reads that id's row. Add and
' Edit set btn_status and unlock the fields; Save checks for a duplicate name and runs an insert
' or an update. Delete refuses any id still referenced in sal_gen_dtg. The shared cmd and reader
' fields are reused by every query, so each reader is closed before the next command runs on conn.
Imports MySql.Data.MySqlClient
Public Class allowance_master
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
    ''' Holds "ADD" or "UPDATE" and tells btn_save_Click which branch to run. No other value is
    ''' handled, so Save does nothing until Add or Edit has been pressed.
    ''' </summary>
    Dim btn_status As String
    ''' <summary>
    ''' Position manager for the "emp" table in ds_1. Every navigation handler moves it, and moving
    ''' it rewrites txt_code through the data binding.
    ''' </summary>
    Public bMgr As BindingManagerBase

    Private Sub allowance_master_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter acts like Tab through ProcessTabKey(True), which moves
    ''' focus forward in tab order. The form sees these keys before its controls only while
    ''' KeyPreview is on.
    ''' </summary>
    Private Sub allowance_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            Me.ProcessTabKey(True)
        End If
    End Sub

    Private Sub allowance_master_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub allowance_master_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' connection() comes first because every later step, including bind_records, queries conn.
        connection()
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        esi()
        btn_add.Enabled = True
        btn_cancel.Enabled = False
        clr()
        cmb_cal.SelectedIndex = 0
        cmb_type.SelectedIndex = 0
        cmb_link.SelectedIndex = 0
        enbl(True)
        bind_records(sender, e)

    End Sub
    ''' <summary>
    ''' Rebuilds ds_1 from scratch, so any earlier binding and position are dropped. Only ids are
    ''' fetched, and cell_click loads the other columns one row at a time. With zero rows nothing is
    ''' loaded and every navigation button stays disabled. With one row that row is loaded. With
    ''' more rows the first is loaded, and then, unless FINDVAR equals "Sale Bill Entry",
    ''' btn_last_Click jumps to the highest id.
    ''' </summary>
    Sub bind_records(ByVal sender As Object, ByVal e As Object)


        ds_1 = New DataSet
        ds_1.Clear()
        cmd = New MySqlCommand("SELECT  distinct    s.id FROM            allowance_master AS s where s.status='User' order by s.id  ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_1, "emp")
        ' Old bindings are cleared before the new one is added, because binding the Text property
        ' of the same control twice throws.
        txt_code.DataBindings.Clear()
        txt_code.DataBindings.Add("text", ds_1, "emp.id")
        bMgr = Me.BindingContext(ds_1, "emp")



        btn_pre.Enabled = False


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
            cell_click(txt_code.Text)
        ElseIf ds_1.Tables("emp").Rows.Count > 1 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_first.Enabled = False
            btn_last.Enabled = True
            cell_click(txt_code.Text)
        End If
        ' btn_last is enabled only in the more-than-one-row branch, so the jump to the last record
        ' happens only when there are at least two rows.
        If FINDVAR <> "Sale Bill Entry" Then
            If btn_last.Enabled = True Then
                btn_last_Click(sender, e)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Empties only the name, amount and rate boxes. The combos and check boxes keep their values
    ''' until cell_click or esi sets them.
    ''' </summary>
    Sub clr()
        txt_name.Text = ""
        txt_amt.Text = ""
        txt_rate.Text = ""
        txt_name.Focus()
    End Sub

    ''' <summary>
    ''' p = True makes the form view-only: text boxes read-only and combos and check boxes disabled.
    ''' p = False opens them for editing.
    ''' </summary>
    Sub enbl(ByVal p)
        txt_name.ReadOnly = p
        txt_amt.ReadOnly = p
        txt_rate.ReadOnly = p
        cmb_cal.Enabled = Not p
        chk_esi.Enabled = Not p
        chk_epf.Enabled = Not p
        cmb_type.Enabled = Not p
        cmb_link.Enabled = Not p
        cmb_cal_type.Enabled = Not p
        txt_name.Focus()
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        btn_status = "ADD"


        enbl(False)
        clr()
        btn_find.Enabled = False
        btn_add.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_last.Enabled = False
        btn_first.Enabled = False


    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        btn_status = "UPDATE"
        enbl(False)
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_add.Enabled = False
        btn_find.Enabled = False
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_last.Enabled = False
        btn_first.Enabled = False
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        enbl(True)
        clr()
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True
        btn_edit.Text = "&Edit"
        btn_find.Enabled = True
        btn_save.Enabled = False
        btn_cancel.Enabled = False
        bind_records(sender, e)
        btn_add.Focus()


    End Sub

    ''' <summary>
    ''' All database errors are caught and shown in a message box. If an insert or update fails, the
    ''' buttons stay in edit mode so the user can retry or cancel.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        Try
            If btn_status = "ADD" Then
                If Trim(txt_name.Text) = "" Then
                    MsgBox("Please Enter Name", MsgBoxStyle.Critical)
                    txt_name.Focus()
                    Exit Sub
                End If
                ' The name is trimmed the same way when checking and when storing, so "Food " and
                ' "Food" count as the same name.
                cmd = New MySqlCommand("Select name from allowance_master where name=@name ", conn)
                cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
                reader = cmd.ExecuteReader
                If reader.Read Then
                    MsgBox("Name Already Exist", MsgBoxStyle.Critical)
                    txt_name.Focus()
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
                cmd = New MySqlCommand("insert into allowance_master(name, type, cal, amt, rate, status, esi,link,cal_type,epf) values(@name, @type, @cal, @amt, @rate, @status, @esi,@link,@cal_type,@epf)", conn)
                cmd_parameter()
                cmd.ExecuteNonQuery()
                clr()
                btn_save.Enabled = False
                btn_add.Enabled = True
                btn_cancel.Enabled = False
                enbl(True)
                ' Rebinding refreshes the id list so the new row can be reached by navigation.
                ' When there are at least two rows it also moves to the last id.
                bind_records(sender, e)
                btn_add.Focus()

            ElseIf btn_status = "UPDATE" Then
                If Trim(txt_name.Text) = "" Then
                    MsgBox("Please Enter Name", MsgBoxStyle.Critical)
                    txt_name.Focus()
                    Exit Sub
                End If

                ' Leaving out the record's own id lets it be saved with its unchanged name while
                ' still blocking a name that another row uses.
                cmd = New MySqlCommand("Select name from allowance_master where name=@name and id<>@id", conn)
                cmd.Parameters.AddWithValue("@id", txt_code.Text)
                cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
                reader = cmd.ExecuteReader
                If reader.Read Then
                    MsgBox("Bill Name Already Exist", MsgBoxStyle.Critical)
                    txt_name.Focus()
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()

                ' Status is not part of this update, so an edited row keeps the status it was
                ' inserted with.
                cmd = New MySqlCommand("update allowance_master set name=@name, type=@type, cal=@cal, amt=@amt, rate=@rate, esi=@esi, link=@link,cal_type=@cal_type,epf=@epf where id=@id", conn)
                cmd_parameter()
                cmd.Parameters.AddWithValue("@id", txt_code.Text)
                cmd.ExecuteNonQuery()

                btn_add.Enabled = True
                btn_delete.Enabled = True
                btn_edit.Enabled = True
                btn_cancel.Enabled = False
                btn_save.Enabled = False
                ' ds_1 is not rebuilt after an update because the id list is unchanged, so the
                ' navigation buttons are recomputed from the current position. Example: Count 5
                ' and Position 4 give Previous and First on and Next and Last off.
                btn_pre.Enabled = bMgr.Position > 0
                btn_first.Enabled = bMgr.Position > 0
                btn_next.Enabled = bMgr.Position < bMgr.Count - 1
                btn_last.Enabled = bMgr.Position < bMgr.Count - 1
                enbl(True)
                btn_add.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub
    ''' <summary>
    ''' Adds values to whatever command is in cmd at the time, so the insert or update command must
    ''' be created before this is called. Val turns the amount text into a number from its leading
    ''' numeric part: "" gives 0 and "12.5x" gives 12.5.
    ''' </summary>
    Sub cmd_parameter()
        cmd.Parameters.AddWithValue("name", Trim(txt_name.Text))
        cmd.Parameters.AddWithValue("type", cmb_type.Text)
        cmd.Parameters.AddWithValue("cal", cmb_cal.Text)
        cmd.Parameters.AddWithValue("amt", Val(txt_amt.Text))
        cmd.Parameters.AddWithValue("rate", Val(txt_rate.Text))
        cmd.Parameters.AddWithValue("status", "User")
        ' The check boxes are stored as the strings "Yes" and "No", and cell_click compares
        ' against exactly "Yes" when reading them back.
        If chk_esi.Checked = True Then
            cmd.Parameters.AddWithValue("esi", "Yes")
        Else
            cmd.Parameters.AddWithValue("esi", "No")
        End If
        If chk_epf.Checked = True Then
            cmd.Parameters.AddWithValue("epf", "Yes")
        Else
            cmd.Parameters.AddWithValue("epf", "No")
        End If

        cmd.Parameters.AddWithValue("link", cmb_link.Text)
        cmd.Parameters.AddWithValue("cal_type", cmb_cal_type.Text)
    End Sub
    ''' <summary>
    ''' Loads one record by id into the fields and puts the buttons in view mode. If no row matches,
    ''' the fields stay cleared but Edit and Delete are still enabled.
    ''' </summary>
    Sub cell_click(ByVal id)

        clr()
        cmd = New MySql.Data.MySqlClient.MySqlCommand("Select b.* from allowance_master b where b.id=@id", conn)
        cmd.Parameters.AddWithValue("@id", id)
        reader = cmd.ExecuteReader
        Dim d As String
        If reader.Read Then
            txt_code.Text = reader("id").ToString
            txt_name.Text = Trim(reader("name").ToString)
            ' The type is set before the check boxes. If it changes the selected item, esi runs
            ' and resets both boxes, and the assignments below then restore the stored values.
            cmb_type.Text = reader("type").ToString
            cmb_cal.Text = reader("cal").ToString
            ' Val drops anything that is not numeric, so a stored "250.00" is shown as 250.
            txt_amt.Text = Val(reader("amt").ToString)
            txt_rate.Text = Val(reader("rate").ToString)
            If reader("esi").ToString = "Yes" Then
                chk_esi.Checked = True
            Else
                chk_esi.Checked = False
            End If
            If reader("epf").ToString = "Yes" Then
                chk_epf.Checked = True
            Else
                chk_epf.Checked = False
            End If
            cmb_link.Text = reader("link").ToString
            cmb_cal_type.Text = reader("cal_type").ToString
            d = reader("link").ToString
        End If
        ' The reader must be closed before any other command runs on conn, because the connection
        ' allows only one open reader at a time.
        reader.Close()
        enbl(True)
        btn_add.Enabled = True
        btn_delete.Enabled = True
        btn_edit.Enabled = True
        btn_edit.Text = "&Edit"
        btn_save.Enabled = False
        btn_cancel.Enabled = False
        btn_find.Enabled = True
    End Sub
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim a As MsgBoxResult = MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If a = vbYes Then
            ' Any row in sal_gen_dtg whose a_id matches blocks the delete, so allowances already
            ' used there cannot be removed.
            cmd = New MySqlCommand("select * from sal_gen_dtg where a_id=@id", conn)
            cmd.Parameters.AddWithValue("@id", txt_code.Text)
            reader = cmd.ExecuteReader
            If reader.Read = True Then
                MsgBox("Can Not Delete This Record, Becouse It is Exist in Other Files", MsgBoxStyle.Critical)
                reader.Close()
                Exit Sub
            Else
                reader.Close()
                ' The master row is deleted first and then its allowance_fix rows with the same
                ' a_id. The two statements are run separately, not as one transaction.
                cmd = New MySqlCommand("delete from allowance_master where id=@id", conn)
                cmd.Parameters.AddWithValue("@id", txt_code.Text)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                cmd = New MySqlCommand("delete from  allowance_fix where a_id=@id", conn)
                cmd.Parameters.AddWithValue("@id", txt_code.Text)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                enbl(False)
                clr()
                btn_add.Enabled = True
                btn_delete.Enabled = False
                btn_edit.Enabled = False
                btn_cancel.Enabled = False
                enbl(True)
                ' Rebinding drops the deleted id from the list and loads the first or last
                ' remaining record, as bind_records decides.
                bind_records(sender, e)
                btn_add.Focus()
            End If
        Else
            btn_add.Focus()
        End If


    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub dtg_emp_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub dtg_emp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Turning KeyPreview off while the grid has focus lets the grid handle Enter and Escape
        ' itself instead of the form's KeyDown handler.
        KeyPreview = False
    End Sub

    Private Sub dtg_emp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Tab) Then
            btn_edit.Focus()
        End If
    End Sub

    Private Sub dtg_emp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        KeyPreview = True
    End Sub

    Private Sub cmb_type_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_type.GotFocus

    End Sub
    ''' <summary>
    ''' Only the "Allowance" type shows the ESI and EPF boxes, and it ticks both by default. Any
    ''' other type hides and unticks them, so cmd_parameter saves "No" for both.
    ''' </summary>
    Sub esi()
        If cmb_type.Text = "Allowance" Then
            chk_esi.Visible = True
            chk_esi.Checked = True
            chk_epf.Visible = True
            chk_epf.Checked = True
        Else
            chk_esi.Visible = False
            chk_esi.Checked = False
            chk_epf.Visible = False
            chk_epf.Checked = False
        End If

    End Sub
    Private Sub cmb_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_type.SelectedIndexChanged
        esi()
    End Sub

    Private Sub txt_rate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        num(e)
    End Sub

    Private Sub txt_rate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Setting Position to Rows.Count is one past the end. The binding manager moves to the last
    ''' row instead. Example: with 4 rows, Position becomes 3.
    ''' </summary>
    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click
        bMgr.Position = ds_1.Tables("emp").Rows.Count
        btn_next.Enabled = False
        btn_pre.Enabled = True
        btn_last.Enabled = False
        btn_first.Enabled = True
        btn_pre.Focus()
        cell_click(txt_code.Text)
    End Sub

    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        ' The button states are decided after the move. Example: Count 5, moving from 2 to 3 gives
        ' 3 < 4, so all buttons stay on. Moving from 3 to 4 fails the test, so Next and Last are
        ' turned off.
        bMgr.Position += 1
        If bMgr.Position < bMgr.Count - 1 Then
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_next.Focus()
            cell_click(txt_code.Text)
        Else
            btn_next.Enabled = False
            btn_pre.Enabled = True
            btn_last.Enabled = False
            btn_first.Enabled = True
            btn_pre.Focus()
            cell_click(txt_code.Text)
        End If
    End Sub

    Private Sub btn_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pre.Click
        ' Reaching position 0 turns off Previous and First. Any other position leaves all four
        ' buttons on, because Previous is only reachable when a next row exists.
        bMgr.Position -= 1
        If bMgr.Position = 0 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_last.Enabled = True
            btn_first.Enabled = False
            btn_next.Focus()
            cell_click(txt_code.Text)
        Else
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_pre.Focus()
            cell_click(txt_code.Text)
        End If
    End Sub

    Private Sub btn_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_first.Click
        ' cell_click runs after the move so that it reads the id the binding has just written into
        ' txt_code.
        bMgr.Position = 0
        btn_next.Enabled = True
        btn_pre.Enabled = False
        btn_last.Enabled = True
        btn_first.Enabled = False
        btn_pre.Focus()
        cell_click(txt_code.Text)
    End Sub

    Private Sub txt_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_name.TextChanged

    End Sub

    Private Sub allowance_master_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btn_add.Focus()

    End Sub
End Class
