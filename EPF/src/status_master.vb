Imports MySql.Data.MySqlClient
''' <summary>
''' Maintains the status list through input boxes rather than grid edits, since the grid is
''' read-only, and refreshes the firm details status list after every change when FORMVAR is
''' "firm_status".
''' </summary>
Public Class status_master
    Dim d As String
    '' object of mysqlcommand class
    Dim cmd As New MySqlCommand
    '' object of dataset class
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' This fires only because KeyPreview is set on the form. Each Alt shortcut runs only while its
    ''' button is enabled, so keys and buttons keep the same rules.
    ''' </summary>
    Private Sub status_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.A) Then
            If btn_add.Enabled = True Then
                btn_add_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.E) Then
            If btn_edit.Enabled = True Then
                btn_edit_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.D) Then
            If btn_delete.Enabled = True Then
                btn_delete_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.U) Then
            If btn_cancel.Enabled = True Then
                btn_cancel_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            btn_exit_Click(sender, e)
        End If
    End Sub
    Public Sub New()
        InitializeComponent()

        ''set theme /style in form 
        set_theme_in_forms(Me)
    End Sub

    Private Sub status_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''connecting to database
        If connection() = False Then
            ' Closing inside Load stops the grid fill from running without a connection.
            Me.Close()
            Exit Sub
        End If
        ''fill dgrid when form load
        datagrid_data()
        ''enable and disable buttons of form
        btn_add.Enabled = True
        btn_delete.Enabled = False
        btn_edit.Enabled = False

    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        ''input box 
        d = InputBox("Enter status", "")
        ''check inputbox is empty or not
        If Trim(d) <> "" Then
            ''command to insert record in table 
            cmd = New MySqlCommand("insert into status_master(status) values(@status)", conn)
            ' Stored trimmed and upper-cased, so " active " is saved as "ACTIVE". Blank input, or
            ' Cancel on the input box, adds nothing.
            cmd.Parameters.AddWithValue("@status", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            MsgBox("Record Added", MsgBoxStyle.Information)
            If FORMVAR = "firm_status" Then
                firm_detail.Fill_status() ''fill status combobox 
            End If
            ''fill data from table to dgrid
            datagrid_data()
        End If
    End Sub
    Sub datagrid_data()
        ' A fresh DataSet on each refresh keeps Fill from adding the rows again to the old table.
        ds = New DataSet
        ''command to select data from table and showing into dgrid in order by id
        cmd = New MySqlCommand("select id as 'Serial No',status as 'status' from status_master order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "status_master")
        dtg_desi.DataSource = ds
        dtg_desi.DataMember = "status_master"
        cmd.Dispose()
        '' check dgrid has data or not ,if no data then disabled dgrid
        If dtg_desi.Rows.Count = 0 Then
            ' With no rows the grid is disabled, so CellClick cannot enable edit or delete with
            ' nothing to act on.
            dtg_desi.Enabled = False
        Else
            dtg_desi.Enabled = True
            ' No row shows as selected while edit and delete start disabled.
            dtg_desi.ClearSelection()
        End If
    End Sub
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' Cells(1) is status and Cells(0) is id, following the column order of the select in
        ' datagrid_data. Changing that query changes what edit and delete read.
        d = InputBox("Update status", "TDS", dtg_desi.CurrentRow.Cells(1).Value)
        ''to check inputbox is empty or not
        If Trim(d) <> "" Then
            ''command to update record of selected in table 
            cmd = New MySqlCommand("update status_master set status=@status where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.Parameters.AddWithValue("@status", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            MsgBox("Record Updated", MsgBoxStyle.Information)
            ''fill data from table to dgrid
            datagrid_data()
            ''enabled and disabled buttons
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            ''fill status combobox 
            If FORMVAR = "firm_status" Then
                firm_detail.Fill_status()
            End If
        End If
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim msgresult As MsgBoxResult
        ''show msgbox for confirmation
        msgresult = MsgBox("Do You Want To Delete Selected status?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If msgresult = MsgBoxResult.Yes Then
            ''command to delete record from table 
            cmd = New MySqlCommand("delete from status_master where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.ExecuteNonQuery()
            MsgBox("Record Deleted", MsgBoxStyle.Information)
            ''fill data from table to dgrid
            datagrid_data()
            ''enabled and disabled buttons
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "firm_status" Then
                firm_detail.Fill_status()
            End If
        End If
    End Sub
    Private Sub dtg_desi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ''enabled and disabled buttons
        btn_add.Enabled = False
        btn_delete.Enabled = True
        btn_edit.Enabled = True

    End Sub

    Private Sub dtg_desi_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellContentClick

    End Sub
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ''cancel the select row
        btn_add.Enabled = True
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        dtg_desi.ClearSelection()
    End Sub
    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
