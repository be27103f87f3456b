' Extends the typed dataset's Payslip_new table with a handler that runs before each row change is
' committed.
Partial Class DataSet1
    Partial Class Payslip_newDataTable

        ''' <summary>
        ''' With an empty body, row changes pass through unaltered.
        ''' </summary>
        Private Sub Payslip_newDataTable_Payslip_newRowChanging(ByVal sender As Object, ByVal e As Payslip_newRowChangeEvent) Handles Me.Payslip_newRowChanging

        End Sub

    End Class
End Class
