' Keeps a table of level names through a grid and add, edit, delete and cancel buttons. Each
' change runs a parameterized command on the shared connection `conn` and then reloads the grid
' through datagrid_data. When FORMVAR is "employee_level", each change also refreshes the level
' list in employee_detail. Clicking a grid row puts the buttons into edit/delete mode, and saving,
' deleting or cancelling puts them back into add mode. Input is trimmed and upper-cased, and the
' same value is used for both the duplicate lookup and the write.
Imports MySql.Data.MySqlClient
Public Class level_master
    ''' <summary>
    ''' Holds the text last typed into an input box, shared by the add and edit handlers.
    ''' </summary>
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' The reader is reused and must be closed before the next command runs on the same MySQL
    ''' connection, which allows only one open reader at a time.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Each Alt shortcut fires only while its button is enabled, so the keyboard follows the same
    ''' add/edit mode as the mouse, while Escape and Alt+X always close the form.
    ''' </summary>
    Private Sub level_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()

        ElseIf e.KeyData = Keys.Alt + Keys.A Then
            If btn_add.Enabled = True Then
                btn_add_Click(sender, e)
            End If

        ElseIf e.KeyData = Keys.Alt + Keys.E Then
            If btn_edit.Enabled = True Then
                btn_edit_Click(sender, e)
            End If

        ElseIf e.KeyData = Keys.Alt + Keys.D Then
            If btn_delete.Enabled = True Then
                btn_delete_Click(sender, e)
            End If

        ElseIf e.KeyData = Keys.Alt + Keys.U Then
            If btn_cancel.Enabled = True Then
                btn_cancel_Click(sender, e)
            End If

        ElseIf e.KeyData = Keys.Alt + Keys.X Then
            btn_exit_Click(sender, e)
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub level_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If no database connection can be made, the form closes before it tries to load the grid.
        If connection() = False Then
            Me.Close()
        Else
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
        End If
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        d = InputBox("Enter Level", "")
        ' Blank or whitespace-only input does nothing, and this includes pressing Cancel, for
        ' which InputBox returns an empty string.
        If Not Trim(d) = "" Then
            cmd = New MySqlCommand("Select * from level_master where level=@level", conn)
            cmd.Parameters.AddWithValue("@level", UCase(Trim(d)))
            reader = cmd.ExecuteReader
            ' Any returned row means the name already exists, and the reader is closed before
            ' leaving so the connection stays usable.
            If reader.Read = True Then
                MsgBox("Level Name Already Exist", vbCritical)
                reader.Close()
                Exit Sub
            End If
            reader.Close()
            cmd = New MySqlCommand("insert into level_master(level) values(@level)", conn)
            cmd.Parameters.AddWithValue("@level", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            If FORMVAR = "employee_level" Then
                employee_detail.Fill_level()
            End If
            datagrid_data()
        End If
    End Sub
    Sub datagrid_data()
        ' A new DataSet is used on each reload so that Fill does not add rows to the previous
        ' table.
        ds = New DataSet
        cmd = New MySqlCommand("select id as 'Serial No',level as 'level' from level_master order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "level_master")
        dtg_desi.DataSource = (ds)
        dtg_desi.DataMember = "level_master"
        cmd.Dispose()
        ' An empty table disables the grid, so CellClick cannot turn on edit or delete when there
        ' is no row.
        If dtg_desi.Rows.Count = 0 Then
            dtg_desi.Enabled = False
        Else
            dtg_desi.Enabled = True
            ' The selection is cleared so that no row looks chosen while the buttons are in add
            ' mode.
            dtg_desi.ClearSelection()
        End If
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' Cells(1) is the level and Cells(0) is the id, in the same column order as the select in
        ' datagrid_data.
        d = InputBox("Update level", "TDS", CStr(dtg_desi.CurrentRow.Cells(1).Value))
        If Not Trim(d) = "" Then
            ' The id<>@id condition leaves out the row being edited, so saving it with its current
            ' name is not counted as a duplicate.
            cmd = New MySqlCommand("Select * from level_master where level=@level and id<>@id", conn)
            cmd.Parameters.AddWithValue("@level", UCase(Trim(d)))
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            reader = cmd.ExecuteReader
            If reader.Read = True Then
                MsgBox("level Name Already Exist", vbCritical)
                reader.Close()
                Exit Sub
            End If
            reader.Close()
            cmd = New MySqlCommand("update level_master set level=@level where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.Parameters.AddWithValue("@level", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "employee_level" Then
                employee_detail.Fill_level()
            End If
        End If
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim result As MsgBoxResult
        result = MsgBox("Do You Want To Delete Selected level?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If result = MsgBoxResult.Yes Then
            cmd = New MySqlCommand("delete from level_master where id=@id", conn)
            ' The current row's id decides which record is deleted, so a row must have been
            ' clicked first, which is the only way the delete button becomes enabled.
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.ExecuteNonQuery()
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "employee_level" Then
                employee_detail.Fill_level()
            End If
        End If
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub dtg_desi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellClick
        ' A click on a column header gives a RowIndex of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        btn_add.Enabled = False
        btn_delete.Enabled = True
        btn_edit.Enabled = True
    End Sub

    Private Sub dtg_desi_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellContentClick

    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        btn_add.Enabled = True
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        dtg_desi.ClearSelection()
    End Sub
End Class
