Imports MySql.Data.MySqlClient

''' <summary>
''' UAN activation for the employees ticked in all_employee: lists the first 15 of them with what
''' the activation asks for, beside the EPFO UAN registration page, where each is entered by hand.
''' </summary>
Public Class Upload_uan_sign
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    Private Sub Upload_uan_sign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        ' Employee_Id_Report_new is the comma list of ticked emp_id values; only the first 15 count.
        Dim ids() As String = Employee_Id_Report_new.Split(",")
        Dim names As New List(Of String)
        cmd = New MySqlCommand("", conn)
        For i As Integer = 0 To Math.Min(ids.Length, 15) - 1
            names.Add("@e" & i)
            cmd.Parameters.AddWithValue("@e" & i, ids(i))
        Next
        cmd.CommandText = "select emp_code as Code, emp_name as Name, uan as UAN, date_format(dob,'%d/%m/%Y') as DOB, contact as Mobile from employee_detail where emp_id in (" & String.Join(",", names) & ") order by emp_name"
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        dtg_emp.DataSource = ds.Tables("emp")
        WebBrowser1.Navigate("https://uanmembers.epfoservices.in/uan_reg_form.php")
    End Sub

End Class
