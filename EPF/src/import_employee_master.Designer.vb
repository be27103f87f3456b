Imports MySql.Data.MySqlClient

Partial Public Class import_employee_master
    Inherits System.Windows.Forms.Form

    Friend WithEvents LinkLabel1 As New System.Windows.Forms.LinkLabel
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim opd1 As New OpenFileDialog
    Dim row As Integer
    Dim stat As Boolean
    Dim level As Boolean
    Dim desi As Boolean
    Dim dept As Boolean
    Dim mycode As String

    Sub emp_id()
        Dim cmd1 As MySqlCommand = New MySqlCommand("select max(convert(emp_id,Decimal)) from employee_detail ", conn)
        reader = cmd1.ExecuteReader
        mycode = 1
        If reader.Read AndAlso Not IsDBNull(reader.Item(0)) Then mycode = Convert.ToInt32(reader.Item(0)) + 1
        reader.Close()
    End Sub

End Class
