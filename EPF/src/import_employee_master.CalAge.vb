' Helpers for the employee master import form: an age calculation from a date of birth, a close
' action, and a link that starts the Excel employee list export.
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class import_employee_master
    Inherits System.Windows.Forms.Form

    Dim fromlabel As String

    Function cal_age(ByVal dob) As Integer

        Try
            Dim str As String
            Dim output As Integer
            Dim num As Integer
            str = dob

            ' Whole years come from calendar months crossed, less one when today's day precedes
            ' the birth day: 288 months crossed, day not yet reached, gives 287/12, floored to 23.
            num = Math.Floor((DateDiff(DateInterval.Month, DateValue(str), Now) - If(Now.Day < DateValue(str).Day, 1, 0)) / 12)

            output = num

            cal_age = (output)
        Catch ex As Exception
            ' Any date that cannot be parsed yields age 0.
            cal_age = 0
        End Try
    End Function
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Employee_List_to_excel()
    End Sub

End Class
