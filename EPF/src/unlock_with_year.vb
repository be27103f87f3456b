' Records a paid full-version unlock for one assessment year. On load it reopens the shared
' connection, shows the drive serial, and takes the year and name from the Unlock form. The save
' handler checks the cheque number and amount, then compares the typed code with GenerateKey2 of
' the serial and year. Only when they match does it insert a row into unlock_soft and end the
' application. Alt+U runs the save handler, and Escape or Alt+X closes the form.
Imports MySql.Data.MySqlClient
Public Class unlock_with_year

    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim d1 As New DateTimePicker
    Dim d2 As New DateTimePicker
    Dim year1 As String

    Private Sub unlock_with_year_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.U Or Keys.Alt) Then
            Call btn_add_Click(sender, e)
        ElseIf e.KeyData = (Keys.X Or Keys.Alt) Then
            Me.Close()
        End If
    End Sub


    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call set_theme_in_forms(Me)

    End Sub

    Private Sub unlock_with_year_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' conn is closed before connection_unlock is called, and the later insert runs on conn, so
        ' it has to be open again by then.
        conn.Close()
        Call connection_unlock()
        txt_drive_no.Text = HD_Serial
        ' The year is read once here and used for both the title and the key check, so later
        ' changes on the Unlock form don't affect this form.
        year1 = Unlock.year
        Me.Text = "Enter Unlock Code for Asstt Year " & year1
        txt_name.Text = Unlock.txt_name.Text

    End Sub


    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_paid.KeyPress
        ' Y or N in either case sets the text to the upper-case letter, and other keys are left to
        ' the control.
        If e.KeyChar = "N" Or e.KeyChar = "n" Then
            txt_paid.Text = "N"
        ElseIf e.KeyChar = "Y" Or e.KeyChar = "y" Then
            txt_paid.Text = "Y"
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_paid.TextChanged

    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If Trim(txt_c_no.Text) = "" Then
            MsgBox("Please Enter Cheque No.", MsgBoxStyle.Critical)
            txt_c_no.Focus()
            Exit Sub
        End If
        ' Val gives 0 for text like "abc", so it is rejected, but "12abc" gives 12 and passes
        ' while the raw trimmed text is what gets stored.
        If Trim(txt_amount.Text) = "" Or Val(txt_amount.Text) <= 0 Then
            MsgBox("Please Enter Amount", MsgBoxStyle.Critical)
            txt_amount.Focus()
            Exit Sub
        End If
        Dim key1 As String = Trim(txt_unlock_code.Text)
        ' The trimmed code must equal the generated key exactly, and any mismatch stops before
        ' anything is written.
        If key1 <> GenerateKey2(txt_drive_no.Text, year1) Then
            MsgBox("Invalid Unlock Key", MsgBoxStyle.Critical)
            txt_unlock_code.Focus()
            Exit Sub
        Else
            cmd = New MySqlCommand("Insert into unlock_soft (drive_serial,license_type,name,from_date,to_date,c_date,c_no,amount,paid, verdet) values(@drive_serial,@license_type,@name,@from_date,@to_date,@c_date,@c_no,@amount,@paid, @verdet)", conn)

            cmd.Parameters.AddWithValue("drive_serial", HD_Serial)
            cmd.Parameters.AddWithValue("license_type", "FULL VERSION")
            cmd.Parameters.AddWithValue("name", Trim(UCase(txt_name.Text)))
            cmd.Parameters.AddWithValue("from_date", Date.Now.Date)
            ' Only the end date and the version text go through Encrypt, and the name is stored
            ' upper-cased.
            cmd.Parameters.AddWithValue("to_date", Encrypt(Unlock.to_date))
            cmd.Parameters.AddWithValue("C_date", dt_c_date.Value)
            cmd.Parameters.AddWithValue("c_no", Trim(txt_c_no.Text))
            cmd.Parameters.AddWithValue("amount", Trim(txt_amount.Text))
            cmd.Parameters.AddWithValue("paid", Trim(txt_paid.Text))
            cmd.Parameters.AddWithValue("verdet", Encrypt(Unlock.cmb_ver.Text))
            cmd.ExecuteNonQuery()
            ' Execution then reaches End, which terminates the whole application, not just this
            ' form.
            MsgBox("Unlock Successfull", MsgBoxStyle.Information)
            End
        End If
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
