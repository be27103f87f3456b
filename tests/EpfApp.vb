
' Starts EPF once, as its MyApplication does (MDIParent1 as the main form), against the local MariaDB.
Friend Module EpfApp
    ''' <summary>
    ''' These are EPF's own default form instances, so what a test sets on a form is what the
    ''' program sees.
    ''' </summary>
    Public ReadOnly Property Forms As Global.EPF.My.MyProject.MyForms
        Get
            Return Global.EPF.My.MyProject.Forms
        End Get
    End Property

    ' The program reads its files beside its exe (Application.StartupPath, here the test host's folder):
    ' put EPF's there as its build does.
    Public Sub PlaceProgramFiles()
        Dim from As String = AppDomain.CurrentDomain.BaseDirectory
        For Each f As String In IO.Directory.GetFiles(from, "*", IO.SearchOption.AllDirectories)
            ' The path is taken relative to BaseDirectory, so a file in a subfolder there is
            ' copied into the same subfolder under StartupPath.
            Dim name As String = f.Substring(from.Length).TrimStart("/"c)
            ' Like is VB pattern matching here, so *.xls* takes both .xls and .xlsx files.
            If name Like "*.sql" OrElse name Like "*.xls*" OrElse name = "logo.png" OrElse name = "ESI.txt" Then
                Dim dest As String = IO.Path.Combine(Application.StartupPath, name)
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(dest))
                IO.File.Copy(f, dest, True)
            End If
        Next
    End Sub

    Public Function Main() As Global.EPF.MDIParent1
        ' MDIParent1 being visible marks that the start has already run, so later calls only
        ' return the window.
        If Not Forms.MDIParent1.Visible Then
            PlaceProgramFiles()
            ' The answers are registered before Show, so they are in place for the connection and
            ' login forms the start brings up.
            WhenShown(Forms.connect_database, Sub()
                                                  Forms.connect_database.txt_Server.Text = "127.0.0.1"
                                                  Forms.connect_database.txt_user.Text = "epf"
                                                  Forms.connect_database.txt_pass.Text = "epf"
                                                  Forms.connect_database.btn_connect.PerformClick()
                                                  ' If Connect leaves the form open, Exit is clicked
                                                  ' so the start does not wait on it.
                                                  If Forms.connect_database.Visible Then Forms.connect_database.btn_exit.PerformClick()
                                              End Sub)
            WhenShown(Forms.login, Sub()
                                       Forms.login.txt_name.Text = "admin"
                                       Forms.login.txt_pass.Text = "admin"
                                       Forms.login.btn_login.PerformClick()
                                       If Forms.login.Visible Then Forms.login.btn_exit.PerformClick()
                                   End Sub)
            Forms.MDIParent1.Show()
            Pump()
        End If
        Return Forms.MDIParent1
    End Function

    ' Creates an employer for the year through Employer Detail, then picks it in select_employer as a
    ' user does; returns its database (CURRENT_DATABASE).
    Public Function NewCompany(ByVal name As String, Optional ByVal year As String = "2024-2025") As String
        Dim main = EpfApp.Main()
        main.txt_year.Text = year
        Dim f = Forms.firm_detail
        f.MdiParent = main
        f.Show()
        Pump()
        f.btn_add.PerformClick()
        f.txt_c_name.Text = name
        ' For 2024-2025 this gives the span 01/04/2024 to 31/03/2025.
        f.txt_from.Text = "01/04/" & year.Split("-")(0)
        f.txt_to.Text = "31/03/" & year.Split("-")(1)
        f.btn_save.PerformClick()
        Pump()
        f.Close()
        Pump()
        Dim pick = Forms.select_employer
        For Each r As DataGridViewRow In pick.dtg_emp.Rows
            ' The row is chosen by name in column 1; with a repeated name, the last matching row
            ' is the one picked.
            If r.Cells(1).Value = name Then pick.dtg_emp.CurrentCell = r.Cells(1)
        Next
        Global.EPF.Module1.STATUSVAR = ""
        ' cell_click is called directly instead of raising a double-click. Its pick leaves
        ' CURRENT_DATABASE set, and that value is returned.
        pick.cell_click()
        Pump()
        Return Global.EPF.Module1.CURRENT_DATABASE
    End Function

    Public Function Scalar(ByVal sql As String) As Object
        ' Each call opens its own connection on whichever employer is current, so it follows the
        ' latest pick.
        Using c As New MySqlConnection(ConnString & "database=" & Global.EPF.Module1.CURRENT_DATABASE)
            c.Open()
            Return New MySqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function
End Module
