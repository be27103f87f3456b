Public Class MenuTests

    ' A menu item joined to its handler opens its form inside the main window.
    <Fact>
    Public Sub JoinedMenuItem_OpensItsForm()
        Dim main = EpfApp.Main()
        EpfApp.NewCompany("Menu Co")
        main.AssignLoanToolStripMenuItem.PerformClick()
        Pump(3)
        Dim f = Forms.loan_assign
        Assert.True(f.Visible)
        Assert.Same(main, f.MdiParent)
        f.Close()
    End Sub

End Class
