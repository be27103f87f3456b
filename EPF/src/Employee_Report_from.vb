''' <summary>
''' Date range for the Form 5 (joined between) and Form 10 (left between) reports. MDIParent1 sets
''' the heading and the two labels; selection_report reads txt_from and txt_to.
''' </summary>
Public Class Employee_Report_from
    Private Sub Employee_Report_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not get_year_valid(txt_from) Then
            MsgBox("Invalid From Date", MsgBoxStyle.Critical)
            txt_from.Focus()
            Exit Sub
        ElseIf Not get_year_valid(txt_to) Then
            MsgBox("Invalid To Date", MsgBoxStyle.Critical)
            txt_to.Focus()
            Exit Sub
        End If
        Dim all_employee As New all_employee
        all_employee.ShowDialog()
    End Sub
End Class
