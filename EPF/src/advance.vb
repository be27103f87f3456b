' Shows the instalment history of one loan for the employee chosen on the Salary_generation form,
' then adds a highlighted balance row. On load it reads each instalment with its month name and
' the loan's assigned amount in year and month order, fills the grid and totals the instalments.
' Escape or Button1 closes the form.
Imports MySql.Data.MySqlClient
Public Class advance

    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Private Sub advance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyData = Keys.Escape) Then Me.Close()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub

    Private Sub advance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If connection() returns False, the form closes before any query runs.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If

        ds = New DataSet
        ds.Clear()

        dtg_loan.Rows.Clear()
        cmd = New MySqlCommand("select MONTHNAME(STR_TO_DATE(s.mon, '%m')) as mon, s.ins, l.amt from sal_gen_loan s left join loan_assign l on l.lid=s.lid and l.emp_id=s.emp_id where s.emp_id=@emp_id and s.lid=@lid order by s.year1, s.mon ", conn)
        cmd.Parameters.AddWithValue("emp_id", Salary_generation.txt_emp_id.Text)
        ' Salary_generation.dtg_loan needs a current row, because its first cell supplies the loan
        ' id.
        cmd.Parameters.AddWithValue("lid", Salary_generation.dtg_loan.CurrentRow.Cells(0).Value)
        reader = cmd.ExecuteReader
        Dim tot As Double = Nothing
        ' amt keeps the amount from the last row read. With no matching loan_assign row the amount
        ' is empty, and Val turns that into 0. With no rows at all, both stay 0 and the balance is
        ' 0.
        Dim amt As Double = 0
        While (reader.Read)
            lbl_amt.Text = "Amt: " + reader("amt").ToString
            amt = Val(reader("amt").ToString)
            dtg_loan.Rows.Add()
            dtg_loan.Rows(dtg_loan.Rows.Count - 1).Cells(0).Value = reader("mon").ToString
            dtg_loan.Rows(dtg_loan.Rows.Count - 1).Cells(1).Value = reader("ins").ToString
            tot += Val(reader("ins").ToString)


        End While

        reader.Close()

        dtg_loan.Rows.Add()
        dtg_loan.Rows(dtg_loan.Rows.Count - 1).Cells(0).Value = "Balance"
        ' For example, an amount of 10000 with instalments of 2000 and 1500 gives a balance of
        ' 6500.
        dtg_loan.Rows(dtg_loan.Rows.Count - 1).Cells(1).Value = amt - tot
        ' Black with white text in both normal and selected styles sets the balance row apart from
        ' the instalment rows.
        dtg_loan.Rows(dtg_loan.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Black

        dtg_loan.Rows(dtg_loan.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.Black
        dtg_loan.Rows(dtg_loan.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
        dtg_loan.Rows(dtg_loan.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.White

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
