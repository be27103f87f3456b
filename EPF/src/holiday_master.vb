' Maintains the holiday_master table (a name and a date per row) from a Windows form backed by
' MySQL. On load, bind_records fills ds_1 with only the ids and binds txt_code to them through
' bMgr. Each navigation button moves bMgr and then calls cell_click, which reads the full row for
' the shown id into the text boxes. Add and Edit set btn_status and unlock the fields; Save checks
' that the name is unique, then inserts or updates. All queries share the global conn and the cmd
' and reader fields, so each reader must be closed before the next command runs.
Imports MySql.Data.MySqlClient
Imports System.data
Imports System.text
Imports System
Imports System.Text.RegularExpressions

Public Class holiday_master
    Dim d As String
    ''' <summary>
    ''' Shared by every query and replaced with a new command each time, so cmd_parameter must run
    ''' only after cmd has been set to the insert or update.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Shared reader; a MySQL connection allows only one open reader, so every path that opens it
    ''' closes it before issuing another command.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")
    Dim a As Integer
    ''' <summary>
    ''' Holds "ADD" or "UPDATE", set by the Add and Edit buttons and read by Save to choose between
    ''' insert and update.
    ''' </summary>
    Dim btn_status As String
    ''' <summary>
    ''' Currency manager over ds_1's "emp" table; changing its Position changes the id shown in
    ''' txt_code, which the navigation handlers then load.
    ''' </summary>
    Public bMgr As BindingManagerBase
    Private Sub holiday_master_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub holiday_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; Enter moves focus to the next control as Tab would.
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            Me.ProcessTabKey(True)
        End If
    End Sub

    Private Sub holiday_master_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        set_theme_in_forms(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub holiday_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs before bind_records, which queries conn.
        connection()
        ' Starts in browse state: fields read-only and only Add available until a record is
        ' loaded.
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True
        btn_cancel.Enabled = False
        clr()
        enbl(True)
        bind_records(sender, e)

    End Sub
    ''' <summary>
    ''' Reloads the id list and resets navigation. With 0 rows all navigation is off and the fields
    ''' stay blank. With 1 row navigation is off and that row loads. With, say, 3 rows Next and Last
    ''' are enabled and the first row loads, then Last is clicked unless FINDVAR equals "Sale Bill
    ''' Entry".
    ''' </summary>
    Sub bind_records(ByVal sender As System.Object, ByVal e As System.Object)
        ' A fresh DataSet each time, so rows from an earlier load cannot remain after a delete.
        ds_1 = New DataSet
        ds_1.Clear()
        cmd = New MySqlCommand("SELECT  distinct id FROM holiday_master   ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds_1, "emp")
        ' Existing bindings are cleared first, because binding the Text property a second time
        ' raises an error.
        txt_code.DataBindings.Clear()
        txt_code.DataBindings.Add("text", ds_1, "emp.id")
        ' Taken from the same data source and member as the binding, so position changes drive
        ' txt_code.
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
        If FINDVAR <> "Sale Bill Entry" Then
            If btn_last.Enabled = True Then
                btn_last_Click(sender, e)
            End If
        End If
    End Sub

    Sub clr()
        txt_name.Text = ""
        txt_date.Text = ""
        txt_name.Focus()

    End Sub
    ''' <summary>
    ''' True puts the form in browse mode (read-only); False allows editing.
    ''' </summary>
    Sub enbl(ByVal p)
        txt_name.ReadOnly = p
        txt_date.ReadOnly = p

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
        ' Navigation is off while adding, so the current position cannot change under an unsaved
        ' entry.
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_last.Enabled = False
        btn_first.Enabled = False
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click

        ' Unlike Add, the fields are not cleared, so the loaded record is edited in place and
        ' txt_code keeps its id for the update.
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
        ' Edits are discarded by reloading from the database, which leaves the form on the last
        ' record.
        bind_records(sender, e)

        btn_add.Focus()

    End Sub

    ''' <summary>
    ''' Both branches reject a blank name and a name already used by another row before writing. An
    ''' exception from any step, such as a date that cannot be converted, is shown in a message box
    ''' and the form stays in edit mode.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        Try
            If btn_status = "ADD" Then
                If Trim(txt_name.Text) = "" Then
                    MsgBox("Please Enter Name", MsgBoxStyle.Critical)
                    txt_name.Focus()
                    Exit Sub
                Else

                    ' The name is trimmed both here and in cmd_parameter, so the check compares
                    ' the same value that will be stored.
                    cmd = New MySqlCommand("Select name from holiday_master where name=@name ", conn)
                    cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
                    reader = cmd.ExecuteReader
                    If reader.Read = True Then
                        MsgBox("Name Already Exist", MsgBoxStyle.Critical)
                        txt_name.Focus()
                        reader.Close()
                        Exit Sub
                    End If
                    reader.Close()
                    cmd = New MySqlCommand("insert into holiday_master(name, date1) values(@name, @date1)", conn)
                    cmd_parameter()

                    cmd.ExecuteNonQuery()
                    clr()
                    btn_save.Enabled = False
                    btn_add.Enabled = True
                    btn_cancel.Enabled = False
                    enbl(True)
                    ' Reloads so the new row joins the navigation list and the form moves to the
                    ' last record.
                    bind_records(sender, e)

                    btn_add.Focus()
                End If
            ElseIf btn_status = "UPDATE" Then
                If Trim(txt_name.Text) = "" Then
                    MsgBox("Please Enter Name", MsgBoxStyle.Critical)
                    txt_name.Focus()
                    Exit Sub
                Else
                    ' The current id is excluded, so saving a record with its own unchanged name
                    ' is not a duplicate.
                    cmd = New MySqlCommand("Select name from holiday_master where name=@name and id<>@id", conn)
                    cmd.Parameters.AddWithValue("@id", txt_code.Text)
                    cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
                    reader = cmd.ExecuteReader
                    If reader.Read = True Then
                        MsgBox("Bill Name Already Exist", MsgBoxStyle.Critical)
                        txt_name.Focus()
                        reader.Close()
                        Exit Sub
                    End If
                    reader.Close()
                    cmd = New MySqlCommand("update holiday_master set name=@name, date1=@date1 where id=@id", conn)
                    cmd_parameter()
                    cmd.Parameters.AddWithValue("@id", txt_code.Text)
                    cmd.ExecuteNonQuery()
                    btn_add.Enabled = True
                    btn_delete.Enabled = True
                    btn_edit.Enabled = True
                    btn_cancel.Enabled = False
                    btn_save.Enabled = False
                    ' The position is kept after an update, so the buttons are recomputed from it:
                    ' at position 2 of 5 rows, Next/Last and Previous/First are all enabled; at
                    ' position 4, only Previous/First are enabled.
                    btn_next.Enabled = bMgr.Position < bMgr.Count - 1
                    btn_last.Enabled = btn_next.Enabled
                    btn_pre.Enabled = bMgr.Position > 0
                    btn_first.Enabled = btn_pre.Enabled
                    enbl(True)
                    btn_add.Focus()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Adds name and date to whichever command is in cmd. Convert.ToDateTime throws on text that is
    ''' not a date, and .Date drops any time part.
    ''' </summary>
    Sub cmd_parameter()
        cmd.Parameters.AddWithValue("name", Trim(txt_name.Text))
        cmd.Parameters.AddWithValue("date1", Convert.ToDateTime(txt_date.Text).Date)

    End Sub

    ''' <summary>
    ''' Loads the row with the given id into the fields and returns the form to browse state. If no
    ''' row matches, the fields stay blank from clr.
    ''' </summary>
    Sub cell_click(ByVal id)
        clr()
        cmd = New MySqlCommand("Select b.* from holiday_master b where b.id=@id", conn)
        cmd.Parameters.AddWithValue("@id", id)
        reader = cmd.ExecuteReader
        If reader.Read = True Then
            txt_code.Text = reader("id").ToString
            txt_name.Text = Trim(reader("name").ToString)
            ' The date is shown as the reader's string form of date1, which Save later converts
            ' back with Convert.ToDateTime.
            txt_date.Text = Trim(reader("date1").ToString)

        End If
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
        ' The delete uses the id in txt_code only after the user answers Yes.
        Dim msg As Integer = MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If msg = vbYes Then

            cmd = New MySqlCommand("delete from holiday_master where id=@id", conn)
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

            ' Rebinding removes the deleted id from navigation and reloads the last remaining
            ' record.
            bind_records(sender, e)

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
    Private Sub dtg_emp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.KeyPreview = False
    End Sub
    Private Sub dtg_emp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(9) Then
            btn_edit.Focus()
        End If

    End Sub
    Private Sub dtg_emp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.KeyPreview = True
    End Sub
    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click
        ' Setting the position to the row count, one past the last index, is clamped by the
        ' currency manager to the last row.
        bMgr.Position = ds_1.Tables("emp").Rows.Count

        btn_next.Enabled = False
        btn_pre.Enabled = True
        btn_last.Enabled = False
        btn_first.Enabled = True
        btn_pre.Focus()
        cell_click(txt_code.Text)

    End Sub

    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click


        ' With 4 rows, moving from 1 to 2 gives 2 < 3, so all buttons stay enabled. Moving from 2
        ' to 3 reaches the last row, so Next and Last are turned off.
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
        bMgr.Position -= 1
        ' Reaching position 0 turns off Previous and First; any higher position leaves all four
        ' enabled.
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
        ' Position 0 is the first row, so Previous and First are turned off, and Next and Last are
        ' enabled.
        bMgr.Position = 0
        btn_next.Enabled = True
        btn_pre.Enabled = False
        btn_last.Enabled = True
        btn_first.Enabled = False
        btn_pre.Focus()
        cell_click(txt_code.Text)

    End Sub

    Private Sub txt_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_name.KeyDown
        ' Enter in the name box jumps to the date box, and Enter there jumps to Save, giving a
        ' keyboard path through the entry.
        If e.KeyData = Keys.Enter Then
            txt_date.Focus()
        End If
    End Sub

    Private Sub txt_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_name.TextChanged

    End Sub

    Private Sub holiday_master_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btn_add.Focus()
    End Sub

    Private Sub txt_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_date.KeyDown
        If e.KeyData = Keys.Enter Then
            btn_save.Focus()
        End If
    End Sub

    Private Sub txt_date_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_date.Leave
        ' When get_year_valid returns False for the date box, focus is returned to it so the user
        ' must correct the date before moving on.
        If get_year_valid(txt_date) = False Then
            MsgBox("Invalid Date", MsgBoxStyle.Critical)
            txt_date.Focus()
        End If
    End Sub

    Private Sub txt_date_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txt_date.MaskInputRejected

    End Sub
End Class
