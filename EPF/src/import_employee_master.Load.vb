' Form part that wires its own Load event to a handler with an empty body.
Partial Public Class import_employee_master
    Inherits Form

    Private Sub import_employee_master_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

End Class
