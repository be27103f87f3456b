Imports MySql.Data.MySqlClient
Public Class connect_database

    ' The form stays alive, hidden, after it connects: every connection in Module1 reads its boxes.
    Private Sub btn_connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_connect.Click
        Try
            Dim c As New MySqlConnection("server=" & txt_Server.Text & ";port=" & MyPort & ";user id=" & txt_user.Text & ";password=" & txt_pass.Text & ";pooling=false;")
            c.Open()
            ' The fixed databases the start needs (paydyn, paylog) are created when missing.
            Dim script As New MySqlScript(c, IO.File.ReadAllText(Application.StartupPath & "\setup.sql"))
            script.Execute()
            c.Close()
        Catch ex As Exception
            MsgBox(" Check Your Network Connection or Call Your Network Administrator !!!!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

End Class
