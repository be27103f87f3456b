''' <summary>
''' Loads the updater's SQL script from the source tree and leaves a single row in
''' updates.star_updater. It then checks that check_for_updates returns true only when both the date
''' and the software name match that row.
''' </summary>
Public Class StarUpdaterTests

    <Fact>
    Public Sub CheckForUpdates_FindsTheRowForSoftwareAndDate()
        Exec(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "StarUpdater", "src", "star_updater.sql")))
        Exec("delete from updates.star_updater; insert into updates.star_updater values('Star EPF Payroll','2024-01-01')")
        Dim f As New StarUpdater.Form1
        Assert.True(f.check_for_updates("2024-01-01", "Star EPF Payroll"))
        Assert.False(f.check_for_updates("2024-02-01", "Star EPF Payroll"))
        Assert.False(f.check_for_updates("2024-01-01", "Star Accounts"))
    End Sub

End Class
