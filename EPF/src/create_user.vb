Imports MySql.Data.MySqlClient
''' <summary>
''' Keeps the application users in table paydyn.create_user (name, password), the users the sign-in
''' (login) checks. The form keeps its own connection to paydyn (cn) and leaves conn on the company.
''' </summary>
Public Class create_user
    Dim cmd As MySqlCommand
    Dim ds As DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Holds the connection left in conn by connection_cmp, used for every create_user query.
    ''' </summary>
    Dim cn As MySqlConnection

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub create_user_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub create_user_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection_cmp() = False Then
            Me.Close()
            Exit Sub
        End If
        ' conn is copied into cn between connection_cmp and connection(), so cn keeps the
        ' connection connection_cmp left.
        cn = conn
        connection()
        datagrid_data()
    End Sub

    Sub datagrid_data()
        ds = New DataSet
        ' Only names are loaded, so passwords never reach the grid.
        cmd = New MySqlCommand("select name as 'User Name' from create_user order by name", cn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "create_user")
        dtg_user.DataSource = ds
        dtg_user.DataMember = "create_user"
        dtg_user.ClearSelection()
    End Sub

    ''' <summary>
    ''' A name already listed gets the new password; any other name is added.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        If Trim(txt_name.Text) = "" Or Trim(txt_pass.Text) = "" Then
            MsgBox("Enter User Name and Password", MsgBoxStyle.Critical)
            txt_name.Focus()
            Exit Sub
        End If
        Dim msg As String
        ' The trimmed name decides the action: ExecuteScalar gives Nothing when no row matches,
        ' which leads to an insert.
        cmd = New MySqlCommand("select name from create_user where name=@name", cn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        If cmd.ExecuteScalar() Is Nothing Then
            cmd = New MySqlCommand("insert into create_user(name, password) values(@name, @password)", cn)
            msg = "Record Added"
        Else
            cmd = New MySqlCommand("update create_user set password=@password where name=@name", cn)
            msg = "Record Updated"
        End If
        ' Both statements take the same two parameters, so they are added once after the choice.
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        cmd.Parameters.AddWithValue("@password", Trim(txt_pass.Text))
        cmd.ExecuteNonQuery()
        MsgBox(msg, MsgBoxStyle.Information)
        ' The boxes are cleared and the grid is reloaded, so the list shows the change at once.
        txt_name.Text = ""
        txt_pass.Text = ""
        datagrid_data()
    End Sub

    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        ' The name comes from the box, normally filled by clicking a grid row.
        If Trim(txt_name.Text) = "" Then
            MsgBox("Select Any User", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Do You Want To Delete Selected User?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Every row with this trimmed name is removed.
            cmd = New MySqlCommand("delete from create_user where name=@name", cn)
            cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
            cmd.ExecuteNonQuery()
            MsgBox("Record Deleted", MsgBoxStyle.Information)
            txt_name.Text = ""
            txt_pass.Text = ""
            datagrid_data()
        End If
    End Sub

    Private Sub dtg_user_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_user.CellClick
        ' A header click gives row index -1, which has no cell to read.
        If e.RowIndex < 0 Then Exit Sub
        txt_name.Text = dtg_user.Rows(e.RowIndex).Cells(0).Value.ToString
        ' The password box is cleared, so picking a user and saving sets a new password for that
        ' user.
        txt_pass.Text = ""
        txt_pass.Focus()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
