Imports MySql.Data.MySqlClient
''' <summary>
''' Loan summary: the loan and the layout (Month Wise or Employee Wise) that
''' selection_report.loan_report reads, for the employees picked next in all_employee.
''' </summary>
Public Class Employee_Report_loan
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Private Sub Employee_Report_loan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            Me.ProcessTabKey(True)
        End If
    End Sub
    Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    Private Sub Employee_Report_loan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connection()
        ' Preselecting the first layout means a layout is always chosen, so Button3 checks only
        ' the loan.
        cmb_type.SelectedIndex = 0
        ds = New DataSet
        ds.Clear()
        ' Loans are listed by name; the bound id column is the value, so SelectedValue gives the
        ' loan's id rather than its name.
        cmd = New MySqlCommand("select id, name from loan_master order by name", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "loan")
        cmb_loan.DataSource = ds.Tables("loan")
        cmb_loan.DisplayMember = "name"
        cmb_loan.ValueMember = "id"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' SelectedIndex is -1 when nothing is picked, for example when loan_master has no rows and
        ' the list stays empty.
        If cmb_loan.SelectedIndex < 0 Then
            MsgBox("Select Any Loan", MsgBoxStyle.Critical)
            cmb_loan.Focus()
            Exit Sub
        End If
        ' A new all_employee is built on each click and shown modally, so this form waits behind
        ' it until the selection closes.
        Dim all_employee As New all_employee
        all_employee.ShowDialog()
    End Sub
End Class
