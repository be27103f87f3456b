' Edits the bonus rate stored in system_setup and collects a month range before opening the
' all_employee dialog. Loading puts the saved rate in TextBox1, and Button3 writes it back, then
' sets from_date and to_date as dd/MM/yyyy text before calling ShowDialog.
Imports MySql.Data.MySqlClient


Public Class Employee_Report_bonus
    Dim cmd As New MySqlCommand


    Dim reader As MySqlDataReader


    Public from_date As String
    Public to_date As String

    Private Sub Employee_Report_bonus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            ' Enter works like Tab and moves focus to the next control.
            Me.ProcessTabKey(True)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        set_theme_in_forms(Me)

    End Sub

    Private Sub Employee_Report_bonus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The month number is used directly as the index, so index n is treated as month n, just
        ' as Button3 does when it builds the dates.
        cmb_mon_to.SelectedIndex = Now.Month
        cmb_month_from.SelectedIndex = 3
        cmd = New MySqlCommand("select bonus_rate from system_setup ", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            TextBox1.Text = Val(reader.Item(0).ToString)
        End If
        reader.Close()

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        cmd = New MySqlCommand("update system_setup set bonus_rate=@bonus_rate", conn)
        cmd.Parameters.AddWithValue("@bonus_rate", Val(TextBox1.Text))
        cmd.ExecuteNonQuery()
        ' For example, index 4 gives "01/04/" followed by the year that get_year_using_month
        ' returns for 4.
        from_date = "01/" & Format(cmb_month_from.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month_from.SelectedIndex)
        to_date = Format(cal_days(cmb_mon_to), "00") & "/" & Format(cmb_mon_to.SelectedIndex, "00") & "/" & get_year_using_month(cmb_mon_to.SelectedIndex)
        ' A visible instance is disposed first, so ShowDialog is not called on a form that is
        ' already shown.
        If all_employee.Visible Then all_employee.Dispose()
        all_employee.ShowDialog()
    End Sub
End Class
