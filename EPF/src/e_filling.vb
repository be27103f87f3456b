' Lets the user pick an employer from the firm_detail table and then opens a web page in the
' default browser. On load it checks the database connection through connection() and fills the
' firm box from the parent window's employer text. Each edit in txt_firm runs a prefix search
' whose matches appear in lst_firm. Down moves into the list, Up on the first item returns to the
' box, and Enter or a click copies the choice back and hides the list. Button3 confirms the exact
' name exists before launching the browser.
Imports MySql.Data.MySqlClient

Public Class e_filling
    Dim cmd As New MySqlCommand
    Dim cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As New System.Windows.Forms.RichTextBox


    ''' <summary>
    ''' KeyPreview is set in the constructor, so Escape or Alt+X closes the form whichever control
    ''' has focus.
    ''' </summary>
    Private Sub e_filling_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            Me.Close()
        End If
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer. 
        InitializeComponent()
        set_theme_in_forms(Me)
        ' Without this, the form-level KeyDown handler would not fire while a child control holds
        ' focus.
        Me.KeyPreview = True
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub e_filling_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form closes at once if connection() reports failure, so no query below runs against
        ' a dead conn.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        txt_firm.Text = MDIParent1.txt_employer.Text
        lst_firm.Visible = False
    End Sub

    Private Sub txt_firm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_firm.GotFocus
    End Sub

    Private Sub txt_firm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_firm.KeyDown
        If e.KeyData = Keys.Down Then lst_firm.Focus()
    End Sub

    Private Sub txt_firm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_firm.KeyPress
    End Sub

    Private Sub txt_firm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_firm.TextChanged
        ' A fresh DataSet on every edit drops the previous matches before the list is rebound.
        ds = New DataSet
        ds.Clear()
        lst_firm.Visible = True
        cmd = New MySqlCommand("select c_id ,c_name  from firm_detail where c_name like @p order by id", conn)
        ' The "%" is appended before trimming and uppercasing, so " ab" becomes "AB%" and matches
        ' names starting with AB.
        cmd.Parameters.AddWithValue("@p", UCase(Trim(txt_firm.Text & "%")))
        adp.SelectCommand = cmd
        adp.Fill(ds, "firm")

        lst_firm.DataSource = ds.Tables("firm")
        lst_firm.DisplayMember = "c_name"
        lst_firm.ValueMember = "c_id"
    End Sub
    Private Sub lst_firm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_firm.KeyDown
        If e.KeyData = Keys.Up Then
            ' Up moves focus back to the text box only from the first row; on other rows it keeps
            ' normal list movement.
            If lst_firm.SelectedIndex = 0 Then
                txt_firm.Focus()
            End If
        End If
    End Sub
    Private Sub lst_firm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lst_firm.KeyPress
        If AscW(e.KeyChar) = 13 Then
            ' Setting txt_firm.Text fires TextChanged, which rebinds the list. Saving and
            ' restoring SelectedValue keeps the chosen c_id selected.
            Dim temp As String = lst_firm.SelectedValue
            txt_firm.Text = lst_firm.Text
            lst_firm.SelectedValue = temp
            lst_firm.Visible = False
        End If
    End Sub

    Private Sub lst_firm_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lst_firm.MouseClick
        ' Mirrors the Enter path in lst_firm_KeyPress for mouse selection.
        Dim temp As String = lst_firm.SelectedValue
        txt_firm.Text = lst_firm.Text
        lst_firm.SelectedValue = temp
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
        If Trim(txt_firm.Text) = "" Then
            MsgBox("Please Enter Employer Name", vbCritical)
            txt_firm.Focus()
            Exit Sub
        Else
            ' Unlike the prefix search, this needs an exact match on the trimmed name. No row
            ' means the name is rejected.
            cmd = New MySqlCommand("select c_id ,c_name  from firm_detail where c_name =@c_name order by id", conn)

            cmd.Parameters.AddWithValue("@c_name", Trim(txt_firm.Text))
            reader = cmd.ExecuteReader
            If reader.Read = False Then
                MsgBox("Incorrect Employer Name", vbCritical)
                txt_firm.Focus()
                ' The reader is closed on both branches so the shared conn is free for the next
                ' command.
                reader.Close()
                Exit Sub
            Else
                reader.Close()
                ' TextBox1 picks the page. If its text equals this address exactly, that page
                ' opens; any other text, including empty, opens the login page.
                If TextBox1.Text = "https://www.esic.in/ESICInsurance1/RevenueOne/Monthly%20Contribution/eChallan.aspx" Then
                    Process.Start("https://www.esic.in/ESICInsurance1/RevenueOne/Monthly%20Contribution/eChallan.aspx")
                Else
                    Process.Start("http://www.esic.in/ESICInsurance1/ESICInsurancePortal/PortalLogin.aspx")
                End If
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
