Partial Public Class import_employee_master_text
    Inherits System.Windows.Forms.Form


    Public Function cal_age(ByVal dob) As Integer
        Try
            Dim dob1 As String, d As Integer
            dob1 = dob
            ' Counts month boundaries, ignoring the day, then floors: born 20 Mar 2000, on 5 Mar
            ' 2024 gives Int(288/12) = 24.
            d = Int(DateDiff(DateInterval.Month, DateValue(dob1), Now) / 12)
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
