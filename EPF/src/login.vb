Imports MySql.Data.MySqlClient
''' <summary>
''' Checks the entered name and password against create_user and reports success or cancel through
''' DialogResult, hiding the form instead of closing it.
''' </summary>
Public Class login

    ' The signed-in user stays in txt_name: the Upload_* forms read it.
    Private Sub btn_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_login.Click
        If connection_cmp() = False Then Exit Sub
        Dim cmd As New MySqlCommand("select password from create_user where name=@name", conn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        Dim pass As Object = cmd.ExecuteScalar()
        conn.Close()
        ' Both values are trimmed and lowercased, so letter case and outer spaces are ignored; an
        ' unknown name returns Nothing and fails.
        If pass Is Nothing OrElse Not (Trim(LCase(pass)) = Trim(LCase(txt_pass.Text))) Then
            MsgBox("Invalid User Name or Password", MsgBoxStyle.Critical)
            txt_pass.Focus()
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

End Class
