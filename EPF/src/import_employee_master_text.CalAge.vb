Partial Public Class import_employee_master_text
    Inherits System.Windows.Forms.Form


    Public Function cal_age(ByVal dob) As Integer
        Try
            Dim dob1 As String, d As Integer
            dob1 = dob
            ' Counts month boundaries, less one if the birth day of the month is not yet reached,
            ' then floors: born 20 Mar 2000, on 5 Mar 2024 gives Int(287/12) = 23.
            Dim m As Long = DateDiff(DateInterval.Month, DateValue(dob1), Now)
            If Now.Day < DateValue(dob1).Day Then m = m - 1
            d = Int(m / 12)
            cal_age = d
        Catch ex As Exception
            ' Null or unparseable dates return 0.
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
