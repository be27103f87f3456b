' Windows form for viewing and editing the single ESI bank payment record held in the bank_detail
' table. On load it reads the first row with status 'ESI' into the controls. On save it deletes
' every ESI row, inserts one new row built from the controls, and then opens selection_report as a
' dialog. One shared MySqlCommand field is replaced for each query, and all queries run on the
' shared conn. Enter advances focus like Tab, and Escape closes the form.
Imports MySql.Data.MySqlClient

Public Class bank_detail_new
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim expression As New System.Text.RegularExpressions.Regex("\S+@\S+\.\S+")
    Dim a As Integer
    Dim Age As String
    Dim btn_status As String

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click


        ' All ESI rows are cleared first, so the insert below becomes the only ESI row and Load
        ' shows this save's values next time.
        cmd = New MySqlCommand("Delete From bank_detail where status='ESI'", conn)
        cmd.ExecuteNonQuery()
        cmd = New MySqlCommand("Insert into bank_detail (paid_by,che_no,che_date,d_bank_name,status) values(@paid_by,@che_no,@che_date,@d_bank_name,@status)", conn)
        cmd.Parameters.AddWithValue("paid_by", Trim(cmb_paid.Text))
        cmd.Parameters.AddWithValue("che_no", Trim(txt_che_no.Text))
        ' The cheque date is stored as the typed text, trimmed, with no date parsing.
        cmd.Parameters.AddWithValue("che_date", Trim(txt_che_date.Text))
        cmd.Parameters.AddWithValue("d_bank_name", Trim(txt_d_bank_name.Text))
        cmd.Parameters.AddWithValue("status", "ESI")
        cmd.ExecuteNonQuery()

        ' ShowDialog throws on a form that is already visible, so an open report instance is
        ' disposed before being shown modally.
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()
    End Sub
    Private Sub bank_detail_new_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub bank_detail_new_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is turned into a Tab step, moving focus to the next control in tab order.
        If e.KeyChar = Chr(Keys.Enter) Then
            Me.ProcessTabKey(True)
        End If
    End Sub
    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)

    End Sub

    Private Sub bank_detail_new_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If connection() returns False, the form closes before any query touches conn.
        If Not connection() Then
            Me.Close()
            Exit Sub
        End If
        ' Index 0 is only the default; a stored paid_by value overwrites it below.
        cmb_paid.SelectedIndex = 0
        cmd = New MySqlCommand("select * from bank_detail where status='ESI'", conn)
        reader = cmd.ExecuteReader
        ' Only the first matching row is read; with no ESI row, the controls keep their defaults.
        If reader.Read Then
            cmb_paid.Text = Trim(reader("paid_by").ToString)
            txt_che_no.Text = Trim(reader("che_no").ToString)
            txt_che_date.Text = reader("che_date").ToString
            txt_d_bank_name.Text = Trim(reader("d_bank_name").ToString)
        End If
        ' The reader must be closed before the shared connection can run another command, such as
        ' the save's delete.
        reader.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()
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

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmb_paid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_paid.SelectedIndexChanged


    End Sub
End Class
