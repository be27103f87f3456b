' Keeps a single bank and deposit record in the bank_detail table, using the shared connection
' that connection() opens as conn. On load, the first row of the table is copied into the text
' boxes and the payment combo box. Saving swaps every stored row for one row built from the
' trimmed control values inside a single transaction, then opens selection_report modally. Enter
' moves focus to the next control and Escape closes the form, while several fields send their key
' presses through num or alpha.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions

Public Class bank_detail
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    Dim a As Integer
    Dim Age As String
    Dim btn_status As String

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click

        ' The delete and the insert share transaction tr, so the table is left holding just the
        ' new row only if both commands succeed. If either throws, Using disposes the uncommitted
        ' transaction, which rolls it back and leaves the old row in place.
        Using tr As MySqlTransaction = conn.BeginTransaction()
        cmd = New MySqlCommand("Delete From bank_detail", conn, tr)
        cmd.ExecuteNonQuery()
        ' Dates and numbers are bound as the trimmed text the user typed, with no conversion. For
        ' example, a cheque number entered as " 123 " is stored as "123".
        cmd = New MySqlCommand("Insert into bank_detail (bank_name,address,re_date,paid_by,che_no,che_date,d_bank_name,d_name,d_date,mob_no) values(@bank_name,@address,@re_date,@paid_by,@che_no,@che_date,@d_bank_name,@d_name,@d_date,@mob_no)", conn, tr)
        cmd.Parameters.AddWithValue("bank_name", Trim(txt_bank_name.Text))
        cmd.Parameters.AddWithValue("address", Trim(txt_address.Text))
        cmd.Parameters.AddWithValue("re_date", Trim(txt_re_date.Text))
        cmd.Parameters.AddWithValue("paid_by", Trim(cmb_paid.Text))
        cmd.Parameters.AddWithValue("che_no", Trim(txt_che_no.Text))
        cmd.Parameters.AddWithValue("che_date", Trim(txt_che_date.Text))
        cmd.Parameters.AddWithValue("d_bank_name", Trim(txt_d_bank_name.Text))
        cmd.Parameters.AddWithValue("d_name", Trim(txt_d_name.Text))
        cmd.Parameters.AddWithValue("d_date", Trim(txt_d_date.Text))
        cmd.Parameters.AddWithValue("mob_no", Trim(txt_mob_no.Text))
        cmd.ExecuteNonQuery()
        tr.Commit()
        End Using
        ' Calling ShowDialog on a form that is already visible throws. Disposing the visible
        ' instance first makes My.Forms create a fresh default instance for the next line.
        If My.Forms.selection_report.Visible Then My.Forms.selection_report.Dispose()
        ' ShowDialog is modal, so this handler does not return until the report form is closed.
        My.Forms.selection_report.ShowDialog()

    End Sub
    Sub fill_datatable()
    End Sub

    Private Sub bank_detail_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub bank_detail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(13) is the carriage return that Enter produces. ProcessTabKey(True) moves focus
        ' forward, just as Tab would.
        If e.KeyChar = CType(ChrW(13), Char) Then
            Me.ProcessTabKey(True)
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The theme is applied after InitializeComponent, once the designer controls exist.
        set_theme_in_forms(Me)
    End Sub

    Private Sub bank_detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the connection cannot be opened, the form closes before any command touches conn.
        If connection() = False Then
            Me.Close()
        Else
            ' The combo box is given a default selection first, so it still has a value when the
            ' table is empty. A stored paid_by value overwrites that default.
            cmb_paid.SelectedIndex = 0
            cmd = New MySqlCommand("select * from bank_detail", conn)
            reader = cmd.ExecuteReader
            ' Only the first row is read, which matches saving always leaving one row. On an empty
            ' table the fields keep their designer values.
            If reader.Read Then
                txt_bank_name.Text = Trim(reader("bank_name").ToString)
                txt_address.Text = Trim(reader("address").ToString)
                ' Date columns are shown through ToString without Trim, unlike the text columns.
                txt_re_date.Text = reader("re_date").ToString
                cmb_paid.Text = Trim(reader("paid_by").ToString)
                txt_che_no.Text = Trim(reader("che_no").ToString)
                txt_che_date.Text = reader("che_date").ToString
                txt_d_bank_name.Text = Trim(reader("d_bank_name").ToString)
                txt_d_name.Text = Trim(reader("d_name").ToString)
                txt_d_date.Text = reader("d_date").ToString
                txt_mob_no.Text = Trim(reader("mob_no").ToString)
            End If
            ' The reader is closed because conn is shared, and a MySQL connection cannot run other
            ' commands while a reader on it is still open.
            reader.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txt_mob_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_mob_no.KeyPress
        num(e)
    End Sub

    Private Sub txt_mob_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_mob_no.TextChanged

    End Sub

    Private Sub txt_d_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_d_name.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_d_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_d_name.TextChanged

    End Sub

    Private Sub txt_d_bank_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_d_bank_name.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_d_bank_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_d_bank_name.TextChanged

    End Sub

    Private Sub txt_che_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_che_no.KeyPress
        num(e)
    End Sub

    Private Sub txt_che_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_che_no.TextChanged

    End Sub

    Private Sub txt_bank_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_bank_name.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_bank_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_bank_name.TextChanged

    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmb_paid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_paid.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

    End Sub
End Class
