' Lets the user pick a month of the financial year and run the report chosen by the global
' REPORTVAR. The professional-tax report is built here in Excel. On load, the month list is filled
' from the year span in MDIParent1.txt_year and the firm's to1 date, and each month's position in
' the list doubles as its month number. professional_tax queries that month's salary rows over
' conn, writes them into the professional.xlsx template, saves a copy under a PTax folder and
' reopens it in a visible Excel window.
Imports MySql.Data.MySqlClient

Public Class Employer_Report
    ''' <summary>
    ''' Shared by Load and professional_tax; each reassigns cmd before use, so no command state
    ''' carries between calls.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds, ds_1 As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader

    Private Sub Employer_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            ' Enter acts like Tab, moving focus to the next control in tab order.
            Call ProcessTabKey(True)
        End If
    End Sub

    Private Sub Employer_Report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmb_gender.SelectedIndex = 0
        ' The placeholder at index 0 keeps each month's index equal to its calendar number, which
        ' the Now.Month preselection and the @mon parameter both rely on.
        cmb_month.Items.Add("--Select Any--")
        Dim mon_str, year_str As String
        Dim mon As Integer

        mon_str = ""
        Dim due_dt As DateTime

        Dim mon_1 As String = MDIParent1.txt_year.Text
        ' The year text must be two years joined by a hyphen: for "X-Y", y2 is X and year_str is
        ' Y; without a hyphen, arr(1) throws.
        Dim arr() As String = mon_1.Split("-")
        Dim y2 As String = arr(0)
        year_str = arr(1)
        'select from firm the generation date of epf

        cmd = New MySqlCommand("select to1 from firm_detail", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            mon_str = reader(0).ToString

        End If
        reader.Close()
        ' Only the first firm_detail row is read; if there is none, or to1 does not parse, mon_str
        ' is empty or invalid and this conversion throws.
        due_dt = Convert.ToDateTime(mon_str)
        mon = Format((due_dt.Month), "")

        ' January and February belong to the later year of the span, April to December to the
        ' earlier.
        cmb_month.Items.Add("January-" & year_str)
        cmb_month.Items.Add("February-" & year_str)

        ' March takes the later year only when the firm's to1 date falls in month 3; for "X-Y"
        ' that gives "March-Y", and any other month gives "March-X".
        If mon = 3 Then
            cmb_month.Items.Add("March-" & year_str)

        Else
            cmb_month.Items.Add("March-" & y2)

        End If

        cmb_month.Items.Add("April-" & y2)
        cmb_month.Items.Add("May-" & y2)
        cmb_month.Items.Add("June-" & y2)
        cmb_month.Items.Add("July-" & y2)
        cmb_month.Items.Add("August-" & y2)
        cmb_month.Items.Add("September-" & y2)
        cmb_month.Items.Add("October-" & y2)
        cmb_month.Items.Add("November-" & y2)
        cmb_month.Items.Add("December-" & y2)
        ' Preselects the current calendar month, since index n holds month n.
        cmb_month.SelectedIndex = Now.Month

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call set_theme_in_forms(Me) 'call theme

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Sub professional_tax()
        Dim year As String = MDIParent1.txt_year.Text
        Dim arr() As String = year.Split("-")
        Dim mon As String
        ' Index 0 is the placeholder and -1 means nothing is selected; both stop the report.
        If cmb_month.SelectedIndex < 1 Then
            MsgBox("Please select a month.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Index 3 and up takes the earlier year of the span, and January and February the later.
        ' For example, February with "X-Y" parses "01/02/Y", read in the current culture's date
        ' order.
        If cmb_month.SelectedIndex >= 3 Then
            Dim dt_mon As DateTime = Convert.ToDateTime("01/" & Format((cmb_month.SelectedIndex), "00") & "/" & arr(0))
            mon = dt_mon.Date
        Else
            Dim dt_mon As DateTime = Convert.ToDateTime("01/" & Format((cmb_month.SelectedIndex), "00") & "/" & arr(1))
            mon = dt_mon.Date
        End If

        ' A Nothing result from create_excel is taken to mean Excel could not be started.
        Dim t8 As Object = create_excel()
        If t8 Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim oXlApp As Object

        oXlApp = t8
        ds = New DataSet
        ds.Clear()
        ' The template must sit beside the executable; its first worksheet receives the data.
        Dim oXlBook As Microsoft.Office.Interop.Excel.Workbook = oXlApp.Workbooks.Open(Application.StartupPath & "\professional.xlsx")
        oXlBook.Activate()
        oXlApp.Worksheets(1).Select()

        ' Takes each salary row of the month with its Professional Tax deduction amount, for
        ' employees flagged professional_tax = 'Yes'. firm_detail is cross joined to supply the
        ' company name and address on every row, and the 1900 placeholder birth and joining dates
        ' come back as empty text.
        cmd = New MySqlCommand("SELECT e.emp_code,e.emp_name,e.f_name,if(date_format(dob,'%d/%m/%Y')='01/01/1900','', date_format(dob,'%d/%m/%Y')) as dob,if(date_format(doj,'%d/%m/%Y')='01/01/1900','', date_format(doj,'%d/%m/%Y')) as doj,d.designation,dept.department,e.pan,e.documentnumber,e.contact,e.email,e.address, s.p_days, s.gross_sal, s_dtg.amt,c.c_name,c.address as c_address FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id left join designation_master d on d.id=e.designation left join department_master dept on dept.id=e.department left join sal_gen_dtg s_dtg on s_dtg.emp_id=s.emp_id left join allowance_master al on al.id=s_dtg.a_id cross join firm_detail c where s.mon=@mon and al.link='Professional Tax' and e.professional_tax='Yes'", conn)
        ' Only the month number is bound, so rows are matched by month alone, not by year.
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        adp.SelectCommand = cmd
        adp.Fill(ds, "master")
        Dim j As Int32
        ' Data rows start at row 7, below the template's header area.
        Dim k As Integer = 7
        For j = 0 To ds.Tables("master").Rows.Count - 1

            ' Title cells are rewritten on every row with the same values; when there are no rows
            ' they keep the template's text.
            oXlApp.Cells(1, 1).Value = (ds.Tables("master").Rows(j).Item("c_name")) & vbCrLf & (ds.Tables("master").Rows(j).Item("c_address"))
            oXlApp.Cells(4, 1).Value = "Professional Tax Report of " & cmb_month.Text
            oXlApp.Cells(k, 1).Value = ds.Tables("master").Rows(j)("emp_code")
            oXlApp.Cells(k, 2).Value = ds.Tables("master").Rows(j)("emp_name")
            oXlApp.Cells(k, 3).Value = ds.Tables("master").Rows(j)("f_name")
            oXlApp.Cells(k, 4).Value = ds.Tables("master").Rows(j)("dob")
            oXlApp.Cells(k, 5).Value = ds.Tables("master").Rows(j)("doj")
            oXlApp.Cells(k, 6).Value = ds.Tables("master").Rows(j)("designation")
            oXlApp.Cells(k, 7).Value = ds.Tables("master").Rows(j)("department")
            oXlApp.Cells(k, 8).Value = ds.Tables("master").Rows(j)("pan")
            ' The leading apostrophe makes Excel store the value as text, keeping leading zeros
            ' and long digit runs intact.
            oXlApp.Cells(k, 9).Value = "'" & ds.Tables("master").Rows(j)("documentnumber")
            oXlApp.Cells(k, 10).Value = ds.Tables("master").Rows(j)("contact")
            oXlApp.Cells(k, 11).Value = ds.Tables("master").Rows(j)("email")
            oXlApp.Cells(k, 12).Value = ds.Tables("master").Rows(j)("address")
            oXlApp.Cells(k, 13).Value = ds.Tables("master").Rows(j)("p_days")
            oXlApp.Cells(k, 14).Value = ds.Tables("master").Rows(j)("gross_sal")
            oXlApp.Cells(k, 15).Value = ds.Tables("master").Rows(j)("amt")
            k = k + 1
        Next

        Dim tempDir As String = Environment.GetEnvironmentVariable("Temp")
        Dim TmpFile As String = tempDir & "\" & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".xls"
        ' Output goes to StartupPath\PTax-<year text>\<month item>, e.g. PTax-X-Y\April-X, with
        ' each folder created if missing.
        If Not System.IO.Directory.Exists(Application.StartupPath & "\PTax-" & Trim(MDIParent1.txt_year.Text)) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\PTax-" & Trim(MDIParent1.txt_year.Text))
        End If
        If Not System.IO.Directory.Exists(Application.StartupPath & "\PTax-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\PTax-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
        End If

        ' The timestamp in the name keeps each run's file separate from earlier ones in the same
        ' folder.
        Dim file_name As String = Application.StartupPath & "\PTax-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text & "_" & Format(Now(), "dd-MM-yyyy_HH-mm-ss") & ".xls"
        oXlApp.ActiveCell.Worksheet.SaveAs(file_name)
        ' Only the hidden instance that wrote the file is ended, before a new visible instance
        ' opens the saved copy; other Excel windows stay open.
        oXlApp.Quit()
        oXlApp = Nothing
        ' A fresh visible instance shows the saved workbook to the user.
        Dim excelApp As New Microsoft.Office.Interop.Excel.ApplicationClass()
        oXlBook = excelApp.Workbooks.Open(file_name)
        excelApp.Visible = True
        oXlBook.Activate()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' REPORTVAR, set elsewhere, picks what Button3 runs; of these choices, only "professional"
        ' is built in this form.
        If REPORTVAR = "Challan_ECR" Then
            bank_detail.ShowDialog()
        ElseIf REPORTVAR = "ESI_Challan" Then
            bank_detail_new.ShowDialog()
        ElseIf REPORTVAR = "Mc_Templates" Then
            mc_template_gen()
        ElseIf REPORTVAR = "professional" Then
            professional_tax()
        Else
            ' A visible default instance is disposed first so that ShowDialog works on a new
            ' instance, since ShowDialog fails on a form that is already shown.
            If selection_report.Visible Then selection_report.Dispose()
            selection_report.ShowDialog()
        End If
    End Sub
End Class
