Public Class CompanyTests

    <Fact>
    Public Sub NewEmployer_CreatesItsDatabaseAndPickingItSetsTheCompany()
        Dim db = EpfApp.NewCompany("Alpha Traders")
        Assert.Matches("^payroll.{3}_2024_2025_\d{3}$", db)
        Assert.Equal("Alpha Traders", Scalar("select c_name from firm_detail"))
        Assert.Equal("Alpha Traders", Forms.MDIParent1.txt_employer.Text)
        Assert.Equal("31/03/2025", Global.EPF.Module1.SYS_TO_DATE)
    End Sub

End Class
