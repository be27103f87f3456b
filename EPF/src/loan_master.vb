' Maintains the list of loan names in the loan_master table through a grid and input boxes. The
' grid is reloaded from the database after every add, edit or delete. Selecting a row turns on
' Edit and Delete and turns off Add; saving, deleting or Cancel switch them back. Edit and delete
' read the selected row's id from a hidden first column. Keyboard shortcuts on the form call the
' same handlers as the buttons.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Public Class loan_master
    ''' <summary>
    ''' Holds the text last typed into an input box, used by both add and edit.
    ''' </summary>
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Each Alt shortcut fires its handler only while that button is enabled, so the keyboard
    ''' follows the same selection rules as the mouse. Alt+X and Escape both close the form.
    ''' </summary>
    Private Sub loan_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.A) Then
            If btn_add.Enabled = True Then
                Call btn_add_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.E) Then
            If btn_edit.Enabled = True Then
                Call btn_edit_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.D) Then
            If btn_delete.Enabled = True Then
                Call btn_delete_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.U) Then
            If btn_cancel.Enabled = True Then
                Call btn_cancel_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            Call btn_exit_Click(sender, e)
        End If
    End Sub



    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub

    Private Sub loan_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If connection() returns False the form closes before any query runs.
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
        d = InputBox("Enter Loan Name")
        ' Blank or whitespace-only input, including a cancelled prompt, saves nothing. The name is
        ' trimmed and upper-cased, so " home loan " is stored as "HOME LOAN".
        If Trim(d) <> "" Then
            cmd = New MySqlCommand("insert into loan_master(name) values(@name)", conn)
            cmd.Parameters.AddWithValue("@name", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            datagrid_data()
        End If

    End Sub
    Sub datagrid_data()
        ' A new DataSet on each reload stops Fill from adding rows to a table that is already
        ' loaded.
        ds = New DataSet
        cmd = New MySqlCommand("select id as 'Serial No',name as 'name' from loan_master order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "loan_master")
        dtg_desi.DataSource = ds
        dtg_desi.DataMember = "loan_master"
        cmd.Dispose()
        ' An empty grid is disabled so no row can be clicked, which keeps Edit and Delete off.
        If dtg_desi.Rows.Count = 0 Then
            dtg_desi.Enabled = False
        Else
            dtg_desi.Enabled = True
            dtg_desi.ClearSelection()
        End If
        ' The id column is hidden but stays in the grid, because edit and delete read it as the
        ' row key.
        dtg_desi.Columns.Item(0).Visible = False
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' The prompt is filled in with the current row's name from column 1.
        d = InputBox("Update Loan Name", "TDS", dtg_desi.CurrentRow.Cells(1).Value)
        If Trim(d) <> "" Then
            cmd = New MySqlCommand("update loan_master set name=@name where id=@id", conn)
            ' The row is matched by the id in hidden column 0, so renaming leaves the id
            ' unchanged.
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.Parameters.AddWithValue("@name", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            MsgBox("Record Updated", MsgBoxStyle.Information)
            datagrid_data()
            ' The buttons go back to the no-selection state to match the reloaded grid, whose
            ' selection has been cleared.
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
        End If

    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim ans As MsgBoxResult
        ans = MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If ans = MsgBoxResult.Yes Then
            cmd = New MySqlCommand("delete from loan_master where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.ExecuteNonQuery()
            MsgBox("Record Deleted", MsgBoxStyle.Information)
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
        End If

    End Sub

    Private Sub dtg_desi_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellClick
        ' A click on the column header gives a RowIndex of -1 and is ignored, so the buttons stay
        ' as they are.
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
        ' Clearing the selection only changes the grid's highlight. The buttons above control
        ' which actions can be used.
        dtg_desi.ClearSelection()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
