Imports System.IO

' Reports: the menu item opens its selection form, selection_report.marge_all hands the data to its
' report, shown in show_report or exported to Temp. Salary of April 2024 for two employees is put
' in with SQL as Salary_generation writes it.
Public Class ReportTests
    Private Shared db As String

    Private Shared Sub Company()
        If db IsNot Nothing AndAlso Global.EPF.Module1.CURRENT_DATABASE = db Then Return
        Try
            db = EpfApp.NewCompany("Report Works")
        Catch ex As Exception
            Throw New Exception(String.Join("|", Messages), ex)
        End Try
        For Each q In {
            "insert into allowance_master(id, name, type) values (1, 'HRA', 'C'), (2, 'Canteen', 'D')",
            "insert into employee_detail(emp_id, emp_code, emp_name, f_name, epf, esi, uan, email, doj) values " &
            "('E1', '1', 'Asha Rao', 'Ravi Rao', 'PF101', 'ESI101', '100000000001', 'asha@epflocal.com', '2020-06-01'), " &
            "('E2', '2', 'Binu Das', 'Hari Das', 'PF102', 'ESI102', '100000000002', 'binu@epflocal.com', '2021-07-01')",
            "insert into sal_gen(emp_id, mon, year1, date1, mon_days, basic, w_days, p_days, cal_basic, gross_sal, tot_ded, net_pay, epf_sal, esi_sal, esi) values " &
            "('E1', 4, 2024, '2024-04-30', 30, 10000, 30, 30, 10000, 12000, 1290, 10710, 10000, 12000, 90), " &
            "('E2', 4, 2024, '2024-04-30', 30, 15000, 30, 30, 15000, 17000, 1928, 15072, 15000, 17000, 128)",
            "insert into sal_gen_dtg(emp_id, mon, a_id, amt, status, year1) values " &
            "('E1', 4, 1, 2000, 'C', 2024), ('E1', 4, 2, 90, 'D', 2024), ('E2', 4, 1, 2000, 'C', 2024), ('E2', 4, 2, 128, 'D', 2024)"}
            Using c As New MySqlConnection(ConnString & "database=" & db)
                c.Open()
                Call New MySqlCommand(q, c).ExecuteNonQuery()
            End Using
        Next
    End Sub

    ' Runs action on the first open form named formName (forms made with New have no default instance).
    Private Shared Sub WhenOpen(ByVal formName As String, ByVal action As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If f.Name = formName AndAlso f.Visible Then
                                       t.Stop()
                                       f.BeginInvoke(Sub() action(f))
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ' Ticks both employees in an all_employee-style picker and presses OK.
    Private Shared Sub PickBoth(ByVal f As Form)
        Dim grid = CType(f.Controls.Find("dtg_cash", True)(0), DataGridView)
        For Each r As DataGridViewRow In grid.Rows
            r.Cells(1).Value = 1
        Next
        CType(f.Controls.Find("Button1", True)(0), Button).PerformClick()
    End Sub

    ' Presses Preview on selection_report, reads the viewer, then exports to PDF and XLS and closes.
    Private Shared Function PreviewAndExport(ByVal exported As List(Of String)) As String
        Dim shown As String = ""
        WhenShown(Forms.selection_report, Sub()
                                              Dim sr = Forms.selection_report
                                              sr.btn_preview.PerformClick()
                                              Dim view As Form = Application.OpenForms.OfType(Of Global.EPF.show_report)().Last()
                                              shown = view.Controls.Find("CrystalReportViewer1", True)(0).Controls(0).Text
                                              view.Close()
                                              If exported IsNot Nothing Then
                                                  For Each b In {sr.btn_pdf, sr.btn_excel}
                                                      Dim before = Directory.GetFiles("/tmp")
                                                      b.PerformClick()
                                                      exported.AddRange(Directory.GetFiles("/tmp").Except(before))
                                                  Next
                                              End If
                                              sr.Close()
                                          End Sub)
        Return shown
    End Function

    <Fact>
    Public Sub PaySlip_ShowsBothEmployeesAndExportsPdfAndXls()
        Company()
        Messages.Clear()
        Dim files As New List(Of String)
        Dim main = EpfApp.Main()
        main.r2.PerformClick()
        Forms.Employee_Report.cmb_month.SelectedIndex = 4
        WhenOpen("all_employee", AddressOf PickBoth)
        WhenOpen("grid_pay_slip_comb", Sub(f) CType(f, Global.EPF.grid_pay_slip_comb).Button3.PerformClick())
        Dim shown = PreviewAndExport(files)
        Forms.Employee_Report.Button3.PerformClick()
        Pump()
        For Each f As Form In Application.OpenForms.OfType(Of Global.EPF.grid_pay_slip_comb)().ToArray()
            f.Close()
        Next
        Forms.Employee_Report.Close()
        Assert.Equal("", String.Join("|", Messages))
        Assert.Contains("rpt_pay_slip_dynamic_new", shown)
        Assert.Contains("Asha Rao", shown)
        Assert.Contains("Binu Das", shown)
        Assert.Contains("April-2024", shown)
        Assert.Equal({".pdf", ".xls"}, files.Select(Function(p) Path.GetExtension(p)).ToArray())
        For Each p In files
            Dim text = File.ReadAllText(p)
            Assert.Contains("Asha Rao", text)
            Assert.Contains("Binu Das", text)
        Next
    End Sub

End Class
