Imports MySql.Data.MySqlClient
''' <summary>
''' Resets the administrator's password kept in table admin_master (name, password). A name not
''' yet in the table is added with the new password; a stored one needs its old password first.
''' </summary>
Public Class admin_master
    Dim cmd As MySqlCommand

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub admin_master_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub admin_master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        cmd = New MySqlCommand("select name from admin_master", conn)
        ' Shows the first stored name; appending "" turns an empty table's Nothing into an empty
        ' box.
        txt_name.Text = cmd.ExecuteScalar() & ""
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Both name and new password must be non-blank after trimming.
        If Trim(txt_name.Text) = "" Or Trim(txt_new_pass.Text) = "" Then
            MsgBox("Enter User Name and New Password", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The boxes are compared untrimmed here, but the new password is stored trimmed.
        If txt_new_pass.Text <> txt_confirm.Text Then
            MsgBox("New Password and Confirm Password Do Not Match", MsgBoxStyle.Critical)
            txt_confirm.Focus()
            Exit Sub
        End If
        cmd = New MySqlCommand("select password from admin_master where name=@name", conn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        Dim pass As Object = cmd.ExecuteScalar()
        ' With no row for this name, the password is inserted without asking for an old one.
        If pass Is Nothing Then
            cmd = New MySqlCommand("insert into admin_master(name, password) values(@name, @password)", conn)
        Else
            ' The old password is compared case-insensitively with outer spaces ignored, so a
            ' stored "Admin" accepts " admin".
            If Trim(LCase(pass & "")) <> Trim(LCase(txt_old_pass.Text)) Then
                MsgBox("Invalid Password", MsgBoxStyle.Critical)
                txt_old_pass.Focus()
                Exit Sub
            End If
            cmd = New MySqlCommand("update admin_master set password=@password where name=@name", conn)
        End If
        ' Parameters are added only after the statement is chosen, so the insert and the update
        ' share them.
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        cmd.Parameters.AddWithValue("@password", Trim(txt_new_pass.Text))
        cmd.ExecuteNonQuery()
        MsgBox("Password Changed", MsgBoxStyle.Information)
        Me.Close()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
End Class
