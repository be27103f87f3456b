' Wraps CrystalReportViewer1 in a form that closes on Escape and prints the shown report on
' Ctrl+P.
Imports MySql.Data.MySqlClient

Public Class show_report
    Private cmd As New MySqlCommand
    Private adp As New MySqlDataAdapter
    Private ds As New DataSet
    Private reader As MySqlDataReader

    Private Sub show_report_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub show_report_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
        ' = binds tighter than And, so this reads e.Control And (e.KeyCode = Keys.P). The Escape
        ' test does not return, so both tests run on every key.
        If e.Control And e.KeyCode = Keys.P Then
            CrystalReportViewer1.PrintReport()
        End If
    End Sub

    Private Sub show_report_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub show_report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
