' Maintains the department_master table through a grid, adding, renaming and deleting departments
' with InputBox prompts and a confirmation dialog over the shared connection conn. Each add or
' rename trims and upper-cases the name, checks for a duplicate with a reader, then writes it,
' reloads the grid through datagrid_data and, when FORMVAR is "employee_dept", refreshes
' employee_detail's department list. The enabled state of the buttons works as a mode: clicking a
' row enables edit and delete, while cancel or a finished edit or delete returns to add mode.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Public Class Department_master
    ''' <summary>
    ''' Holds the latest InputBox text, shared by the add and edit handlers.
    ''' </summary>
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' One reader field is reused. Each path closes it before the next command runs on the same
    ''' connection, because the MySQL connector allows only one open reader per connection.
    ''' </summary>
    Dim reader As MySqlDataReader

    Private Sub Department_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()

        ElseIf e.KeyData = (Keys.A Or Keys.Alt) Then
            If btn_add.Enabled = True Then
                btn_add_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.E Or Keys.Alt) Then
            If btn_edit.Enabled = True Then
                btn_edit_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.D Or Keys.Alt) Then
            If btn_delete.Enabled = True Then
                btn_delete_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.U Or Keys.Alt) Then
            If btn_cancel.Enabled = True Then
                btn_cancel_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.X Or Keys.Alt) Then
            ' Unlike the other shortcuts, Alt+X does not check a button's enabled state.
            btn_exit_Click(sender, e)
        End If
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Module1.set_theme_in_forms(Me)
    End Sub


    Private Sub Department_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If connection() returns False, the form closes before any query runs.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        datagrid_data()
        btn_add.Enabled = True
        btn_delete.Enabled = False
        btn_edit.Enabled = False

    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        d = InputBox("Enter department")
        ' A Cancel, empty or blank entry leaves the table unchanged.
        If Trim(d) <> "" Then
            'check department is present or not

            cmd = New MySqlCommand("Select * from department_master where department=@department", conn)
            ' The name is checked and stored in the same form, so " sales " becomes "SALES" in
            ' both places and the duplicate check compares like with like.
            cmd.Parameters.AddWithValue("@department", UCase(Trim(d)))
            reader = cmd.ExecuteReader
            If (reader.Read) Then
                MsgBox("Department Name Already Exist", vbCritical)
                reader.Close()
                Exit Sub
            End If
            reader.Close()
            'save department

            cmd = New MySqlCommand("insert into department_master(department) values(@department)", conn)
            cmd.Parameters.AddWithValue("@department", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            If FORMVAR = "employee_dept" Then
                employee_detail.Fill_dept()
            End If
            datagrid_data()
        End If
    End Sub

    Sub datagrid_data()
        ' A fresh DataSet keeps rows from a previous load from piling up. The column aliases
        ' become the grid headers, and column 0 (id) and column 1 (name) are read by index in edit
        ' and delete.
        ds = New DataSet
        cmd = New MySqlCommand("select id as 'Serial No',department as 'Department' from department_master order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "department_master")
        dtg_desi.DataSource = ds
        dtg_desi.DataMember = "department_master"
        cmd.Dispose()

        ' With no rows the grid is disabled, so it cannot be clicked into edit mode.
        If dtg_desi.Rows.Count = 0 Then
            dtg_desi.Enabled = False
        Else
            dtg_desi.Enabled = True
            ' Clears the selection so no row looks chosen while the buttons are in add mode.
            dtg_desi.ClearSelection()
        End If

    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' The current name is the default text. CurrentRow is set by the cell click that enabled
        ' this button.
        d = InputBox("Update department", "TDS", dtg_desi.CurrentRow.Cells(1).Value)
        If Trim(d) <> "" Then
            ' id<>@id leaves out the row being edited, so saving its own name again (for example,
            ' only changing the case) does not count as a duplicate.
            cmd = New MySqlCommand("Select * from department_master where department=@department and id<>@id", conn)
            cmd.Parameters.AddWithValue("@department", UCase(Trim(d)))
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            reader = cmd.ExecuteReader
            If (reader.Read) Then
                MsgBox("Department Name Already Exist", vbCritical)
                reader.Close()
                Exit Sub
            End If
            reader.Close()
            'update department

            cmd = New MySqlCommand("update department_master set department=@department where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.Parameters.AddWithValue("@department", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            
            If FORMVAR = "employee_dept" Then
                employee_detail.Fill_dept()
            End If
        End If
    End Sub


    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim a As MsgBoxResult
        a = MsgBox("Do You Want To Delete Selected department?", vbYesNo + vbQuestion)
        If a = vbYes Then
            cmd = New MySqlCommand("delete from department_master where id=@id", conn)
            ' Deletes the row whose id is in the grid's current row, only after the user answers
            ' Yes.
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.ExecuteNonQuery()
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "employee_dept" Then
                employee_detail.Fill_dept()
            End If
        End If
    End Sub
    Private Sub dtg_desi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellClick
        ' A row index of -1 is a header click and is ignored, so it cannot enable edit or delete.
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
        ' Returns to add mode without touching the database.
        dtg_desi.ClearSelection()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

   
End Class
