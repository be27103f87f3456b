' Keeps the designation_master table in step with a grid on this form. Add, edit and delete each
' run parameterised MySQL commands on the shared conn connection, then reload the grid through
' datagrid_data. The enabled state of the buttons acts as a mode: with no row picked only Add
' works, clicking a row enables Edit and Delete instead, and Cancel or a finished edit or delete
' switches back. Add and edit store the trimmed, upper-cased name and first query for an existing
' match, stopping if one is found. When FORMVAR is "employee_desi", every change also calls
' employee_detail.Fill_desi so that form sees the new list.
Imports MySql.Data.MySqlClient
Public Class designation_master
    ''' <summary>
    ''' Holds the raw InputBox text, shared by add and edit.
    ''' </summary>
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Each reader must be closed before the next command runs on conn, because a connection can
    ''' have only one open reader.
    ''' </summary>
    Dim reader As MySqlDataReader

    Private Sub designation_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.A) Then
            If btn_add.Enabled Then
                btn_add_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.E) Then
            If btn_edit.Enabled Then
                btn_edit_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.D) Then
            If btn_delete.Enabled Then
                btn_delete_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.U) Then
            If btn_cancel.Enabled Then
                btn_cancel_Click(sender, e)
            End If
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            btn_exit_Click(sender, e)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)

    End Sub

    Private Sub designation_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the connection cannot be made, the form closes before the grid is queried.
        If connection() = False Then
            Me.Close()
            Exit Sub
        Else
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
        End If
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        d = InputBox("Enter Designation")
        ' InputBox returns an empty string on Cancel, so cancelling and blank or space-only input
        ' both do nothing.
        If Trim(d) <> "" Then
            cmd = New MySqlCommand("Select * from designation_master where designation=@designation", conn)
            ' The value is trimmed and upper-cased, so typing " clerk " checks for and then stores
            ' "CLERK".
            cmd.Parameters.AddWithValue("@designation", UCase(Trim(d)))
            reader = cmd.ExecuteReader
            If reader.Read Then
                MsgBox("Designation Name Already Exist", MsgBoxStyle.Critical)
                reader.Close()
                Exit Sub
            Else
                reader.Close()
            End If
            cmd = New MySqlCommand("insert into designation_master(designation) values(@designation)", conn)
            cmd.Parameters.AddWithValue("@designation", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            If FORMVAR = "employee_desi" Then
                employee_detail.Fill_desi()
            End If
            datagrid_data()
        End If
    End Sub

    Sub datagrid_data()
        ' A new DataSet is made on each call so Fill does not add rows to the table from the last
        ' load.
        ds = New DataSet
        cmd = New MySqlCommand("select id as 'Serial No',designation as 'Designation' from designation_master order by id", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "designation_master")
        dtg_desi.DataSource = ds
        dtg_desi.DataMember = "designation_master"
        cmd.Dispose()
        ' An empty grid is disabled so CellClick cannot enable Edit and Delete with no row under
        ' them.
        If dtg_desi.Rows.Count = 0 Then
            dtg_desi.Enabled = False
        Else
            dtg_desi.Enabled = True
            dtg_desi.ClearSelection()
        End If
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' Cells(1) is the Designation column and Cells(0) is the id, following the column order of
        ' the select in datagrid_data.
        d = InputBox("Update Designation", "TDS", dtg_desi.CurrentRow.Cells(1).Value)
        If Trim(d) <> "" Then
            ' The id<>@id condition leaves out the row being edited, so saving it unchanged or
            ' with only a case change is not reported as a duplicate.
            cmd = New MySqlCommand("Select * from designation_master where designation=@designation and id<>@id", conn)
            cmd.Parameters.AddWithValue("@designation", UCase(Trim(d)))
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            reader = cmd.ExecuteReader
            If reader.Read Then
                MsgBox("Designation Name Already Exist", MsgBoxStyle.Critical)
                reader.Close()
                Exit Sub
            Else
                reader.Close()
            End If
            cmd = New MySqlCommand("update designation_master set designation=@designation where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.Parameters.AddWithValue("@designation", UCase(Trim(d)))
            cmd.ExecuteNonQuery()
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "employee_desi" Then
                employee_detail.Fill_desi()
            End If
        End If

    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim a As MsgBoxResult
        a = MsgBox("Do You Want To Delete Selected Designation?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If a = MsgBoxResult.Yes Then
            cmd = New MySqlCommand("delete from designation_master where id=@id", conn)
            ' The row is deleted by the id in the current row's first column.
            cmd.Parameters.AddWithValue("@id", dtg_desi.CurrentRow.Cells(0).Value)
            cmd.ExecuteNonQuery()
            datagrid_data()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            If FORMVAR = "employee_desi" Then
                employee_detail.Fill_desi()
            End If
        End If
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    Private Sub dtg_desi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellClick
        ' A RowIndex of -1 means a header was clicked, which must not switch to edit mode.
        If e.RowIndex < 0 Then Exit Sub
        btn_add.Enabled = False
        btn_delete.Enabled = True
        btn_edit.Enabled = True
    End Sub

    Private Sub dtg_desi_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_desi.CellContentClick

    End Sub

    Private Sub btn_cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_cancel.Click
        btn_add.Enabled = True
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        ' Clearing the selection matches the reset state that datagrid_data leaves.
        dtg_desi.ClearSelection()
    End Sub
End Class
