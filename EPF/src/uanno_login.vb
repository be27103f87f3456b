' Helps the user pick an employee by name from the employee_detail table, then opens one of two
' web pages in the default browser. Typing in cmb_name re-runs a prefix search and binds the
' results to lst_firm, a list shown under the box. The Down or Enter key moves into that list, and
' Enter or a click copies the chosen name back into the box. The show button confirms that the
' name exists before opening a page, and REPORTVAR decides which page.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop

Public Class uanno_login
    Private cmd As New MySqlCommand
    Private cmd1 As New MySqlCommand
    Private ds As New DataSet
    Private adp As New MySqlDataAdapter
    Private reader As MySqlDataReader
    Private FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As New RichTextBox
    Private Sub uanno_login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyData = Keys.Escape Then 'escape key for Close the Form
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            Me.Close()
        End If
    End Sub

    Private Sub uanno_login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown handler see Escape and Alt+X before the focused control does.
        Me.KeyPreview = True

        ' Stops before any query can run on the shared conn if connection() reports failure.
        If connection() = False Then Me.Close() : Exit Sub
        ' Setting the text fires cmb_name_TextChanged, which runs a search and makes the list
        ' visible, so the list is hidden only after this line.
        cmb_name.Text = MDIParent1.txt_employee.Text
        lst_firm.Visible = False
    End Sub

    Private Sub txt_firm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txt_firm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyData = Keys.Down Then lst_firm.Focus()
    End Sub

    Private Sub txt_firm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub txt_firm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ds = New DataSet
        ds.Clear()
        lst_firm.Visible = True
        cmd = New MySqlCommand("select emp_id,emp_name  from employee_detail where emp_name like @p order by emp_id", conn)
        cmd.Parameters.AddWithValue("@p", UCase(Trim(cmb_name.Text & "%")))
        adp.SelectCommand = cmd
        adp.Fill(ds, "employee")
        lst_firm.DataSource = ds.Tables("employee")
        lst_firm.DisplayMember = "c_name"
        lst_firm.ValueMember = "c_id"
    End Sub

    Private Sub lst_firm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_firm.KeyDown
        If e.KeyData = Keys.Up Then
            ' Pressing Up on the first item sends focus back to the name box.
            If lst_firm.SelectedIndex = 0 Then
                cmb_name.Focus()
            End If
        End If
    End Sub

    Private Sub lst_firm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lst_firm.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim id As String
            ' Copying the text into cmb_name fires TextChanged, which rebinds the list, so the
            ' selected id is saved first and restored afterwards.
            id = lst_firm.SelectedValue
            cmb_name.Text = lst_firm.Text
            lst_firm.SelectedValue = id
            lst_firm.Visible = False

        End If
    End Sub

    Private Sub lst_firm_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lst_firm.MouseClick
        Dim id As String
        id = lst_firm.SelectedValue
        cmb_name.Text = lst_firm.Text
        lst_firm.SelectedValue = id
        lst_firm.Visible = False

    End Sub

    Private Sub lst_firm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_firm.SelectedIndexChanged


    End Sub

    Private Sub txt_emp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        lst_firm.Visible = False
    End Sub

    Private Sub lst_emp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub nud_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A blank or spaces-only name is rejected before any query runs.
        If Trim(cmb_name.Text) = "" Then MsgBox("Please Enter Employee Name", MsgBoxStyle.Critical) : cmb_name.Focus() : Exit Sub

        cmd = New MySqlCommand("select emp_id,emp_name  from employee_detail where emp_name like @emp_name order by emp_id", conn)
        ' No "%" is appended here, so the text must match a whole stored name, not just its start.
        cmd.Parameters.AddWithValue("@emp_name", Trim(cmb_name.Text))
        reader = cmd.ExecuteReader
        If reader.Read = False Then
            MsgBox("Incorrect Employee Name", MsgBoxStyle.Critical)
            cmb_name.Focus()
            ' The reader is closed on both paths so later commands on the same connection can run.
            reader.Close()
            Exit Sub
        End If
        reader.Close()
        ' Only the value "view_uan_no" opens the first page; any other value of REPORTVAR opens
        ' the second.
        If REPORTVAR = "view_uan_no" Then
            System.Diagnostics.Process.Start("http://uanmembers.epfoservices.in/")
        Else
            System.Diagnostics.Process.Start("https://employerclaims.epfoservices.in/")
        End If

        Exit Sub
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmb_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_name.KeyDown
        If e.KeyData = Keys.Down Then
            lst_firm.Focus()
        End If
    End Sub

    Private Sub cmb_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_name.KeyPress
        If e.KeyChar = Chr(13) Then lst_firm.Focus()
    End Sub

    Private Sub cmb_name_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_name.SelectedIndexChanged
        lst_firm.Focus()
    End Sub

    Private Sub cmb_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_name.TextChanged
        ' A fresh DataSet is made on each keystroke, so Fill never adds rows to the previous
        ' results.
        ds = New DataSet
        ds.Clear()
        lst_firm.Visible = True
        cmd = New MySqlCommand("select emp_id,emp_name  from employee_detail where emp_name like @emp_name order by emp_id", conn)
        ' "%" is appended before trimming and upper-casing, so only leading spaces are removed:
        ' typing " ra" gives "RA%", while "ra " gives "RA %", which matches only names that have a
        ' space after RA.
        cmd.Parameters.AddWithValue("@emp_name", UCase(Trim(cmb_name.Text & "%")))
        adp.SelectCommand = cmd
        adp.Fill(ds, "employee")
        lst_firm.DataSource = ds.Tables("employee")
        ' The list shows emp_name, and SelectedValue returns emp_id, which the Enter and click
        ' handlers rely on.
        lst_firm.DisplayMember = "emp_name"
        lst_firm.ValueMember = "emp_id"
    End Sub

    Private Sub Button1_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.DockChanged

    End Sub
End Class
