' Exports employees' KYC details as a "#~#"-delimited text file for one joining-date range and one
' document type, then files a timestamped copy under a per-year KYC folder. On load, the form
' checks the database connection and presets both month lists to the current month. The export
' button builds the date range from the month lists, queries employee_detail, rewrites the ESI.txt
' scratch file and copies it out. It records the copy's path in SYS_TEXT_FILE_PATH and sets
' REPORTVAR. Another button opens the output folder.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows
Imports CrystalDecisions.ReportSource
Public Class kyc_text_file
    Dim cmd, cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' Scratch file that each export overwrites and then copies. It must already exist, because
    ''' btn_show_Click stops when it is missing.
    ''' </summary>
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim m_result, r, j, l, fn As String
    Dim rich As New RichTextBox
    Dim sexx As String
    Dim rel As String
    Dim date_of_birth As String
    ''' <summary>
    ''' Set by btn_show_Click as dd/MM/yyyy strings before they are parsed into query parameters.
    ''' </summary>
    Public from_date, to_date As String
    Private Sub kyc_text_file_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        ' SelectedIndex is used as the month number everywhere, so the list's item order must
        ' match the months. For example, April gives index 4.
        cmb_month_from.SelectedIndex = DateAndTime.Today.Date.Month
        cmb_mon_to.SelectedIndex = DateAndTime.Today.Date.Month
        fill_type()
    End Sub
    Public Sub fill_type()
        Dim dt1 As New DataTable()
        dt1.Columns.Add("Name", GetType(String))
        dt1.Columns.Add("code", GetType(String))
        dt1.Rows.Add("All", "All")
        dt1.Rows.Add("Bank", "B")
        dt1.Rows.Add("PAN", "P")
        dt1.Rows.Add("AADHAAR", "A")
        dt1.Rows.Add("Passport", "T")
        dt1.Rows.Add("Driving License", "D")
        dt1.Rows.Add("Election Card", "E")
        dt1.Rows.Add("Ration Card", "R")
        dt1.Rows.Add("National Population Register", "N")
        cmb_type.DataSource = dt1
        cmb_type.DisplayMember = "Name"
        cmb_type.ValueMember = "code"
    End Sub
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub
    Private Sub kyc_text_file_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            Me.Close()
        End If
    End Sub

    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        ' Index 4 with the year from get_year_using_month gives "01/04/<year>". Format(4,"00")
        ' pads the month to two digits.
        from_date = "01/" & Format(cmb_month_from.SelectedIndex, "00") & "/" & get_year_using_month(cmb_month_from.SelectedIndex)
        ' The end date uses the day returned by cal_days for the chosen "to" month, so the range
        ' covers that month up to that day.
        to_date = Format(cal_days(cmb_mon_to), "00") & "/" & Format(cmb_mon_to.SelectedIndex, "00") & "/" & get_year_using_month(cmb_mon_to.SelectedIndex)
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        system_set()
        ds = New DataSet
        ds.Clear()
        ' This check runs after system_set, so DEMO_Name is read only after that call.
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If System.IO.File.Exists(FILE_NAME) = True Then
        Else
            MsgBox("File Does Not Exist")
            Exit Sub
        End If
        Dim file As System.IO.StreamWriter
        ' Opening the StreamWriter without append truncates ESI.txt, so earlier contents are lost
        ' even when the query returns no rows.
        file = New System.IO.StreamWriter(FILE_NAME)
        Try
        ' With "All", the query drops the documenttype condition. The @documenttype parameter is
        ' still added below but goes unused.
        If cmb_type.Text = "All" Then
            ' The IN list is concatenated from Employee_Id_Report_new, so that value must already
            ' be a comma-separated id list. The query blanks expiry dates of 01/01/1900 and
            ' substitutes pan when a type "P" row has an empty documentnumber. Only rows with
            ' epf_status 'Yes' and doj inside the range are returned.
            cmd = New MySqlCommand("SELECT  e.acc_no,e.uan,if((e.phy_handicap_status='No'or e.phy_handicap_status='no' or e.phy_handicap_status=''),'N','Y')as phy_handicap_status, if((e.documenttype='SA'),'',e.documenttype)as documenttype,if((e.documenttype='P'),if((e.documentnumber=''),e.pan,e.documentnumber),e.documentnumber) as documentnumber ,e.bank_ifs_code,e.name, if(date_format(e.expirydate,'%d/%m/%Y')='01/01/1900','', date_format(e.expirydate,'%d/%m/%Y'))as expirydate,if((e.Edu_qual='SA'),'', e.Edu_qual)as Edu_qual,if((e.physicallyhandicap='SA'),'', e.physicallyhandicap)as physicallyhandicap,if((e.internationalworker='No'or e.internationalworker='no'),'N','Y')as internationalworker,e.sex,e.status, e.epf,e.epf_status,e.leave_date,f.epf as employerepf FROM employee_detail e left join firm_detail f on f.c_id=f.c_id where e.emp_id in (" & Employee_Id_Report_new & ") and  e.epf_status='Yes' and e.doj between @fromdate and @todate  order by e.emp_id", conn)
        Else
            cmd = New MySqlCommand("SELECT  e.acc_no,e.uan,if((e.phy_handicap_status='No'or e.phy_handicap_status='no' or e.phy_handicap_status=''),'N','Y')as phy_handicap_status, if((e.documenttype='SA'),'',e.documenttype)as documenttype,if((e.documenttype='P'),if((e.documentnumber=''),e.pan,e.documentnumber),e.documentnumber) as documentnumber ,e.bank_ifs_code,e.name, if(date_format(e.expirydate,'%d/%m/%Y')='01/01/1900','', date_format(e.expirydate,'%d/%m/%Y'))as expirydate,if((e.Edu_qual='SA'),'', e.Edu_qual)as Edu_qual,if((e.physicallyhandicap='SA'),'', e.physicallyhandicap)as physicallyhandicap,if((e.internationalworker='No'or e.internationalworker='no'),'N','Y')as internationalworker,e.sex,e.status, e.epf,e.epf_status,e.leave_date,f.epf as employerepf FROM employee_detail e left join firm_detail f on f.c_id=f.c_id where e.emp_id in (" & Employee_Id_Report_new & ") and  e.epf_status='Yes' and documenttype=@documenttype and e.doj between @fromdate and @todate  order by e.emp_id", conn)
        End If
        cmd.Parameters.AddWithValue("@documenttype", cmb_type.SelectedValue)
        ' Convert.ToDateTime parses with the current culture, so "01/04/<year>" is read as 1 April
        ' only where that culture puts the day first.
        cmd.Parameters.AddWithValue("@fromdate", Convert.ToDateTime(from_date).Date)
        cmd.Parameters.AddWithValue("@todate", Convert.ToDateTime(to_date).Date)
        adp.SelectCommand = cmd
        adp.Fill(ds, "epf")
        Dim i As Integer

        ' Each row becomes one line of six "#~#"-separated fields: UAN, type, number, name, IFSC
        ' and expiry.
        For i = 0 To ds.Tables("epf").Rows.Count - 1
            Dim un As String = ds.Tables("epf").Rows(i)("uan").ToString
            Dim dt As String = ds.Tables("epf").Rows(i)("documenttype").ToString
            Dim dn As String = ds.Tables("epf").Rows(i)("documentnumber").ToString
            Dim an As String = ds.Tables("epf").Rows(i)("acc_no").ToString

            Dim bc As String = ds.Tables("epf").Rows(i)("bank_ifs_code").ToString
            Dim name As String = ds.Tables("epf").Rows(i)("name").ToString

            Dim ed As String = Trim(ds.Tables("epf").Rows(i)("expirydate").ToString)
            Dim st As String = ds.Tables("epf").Rows(i)("Edu_qual").ToString
            Dim le As String = ds.Tables("epf").Rows(i)("physicallyhandicap").ToString
            Dim iw As String = ds.Tables("epf").Rows(i)("internationalworker").ToString
            Dim sx As String = ds.Tables("epf").Rows(i)("sex").ToString
            Dim ms As String = ds.Tables("epf").Rows(i)("status").ToString
            Dim SEX_SMALL, STATUS_SMALL As String
            If sx = "Male" Then
                SEX_SMALL = "M"
            ElseIf sx = "Female" Then
                SEX_SMALL = "F"
            Else
                SEX_SMALL = ""
            End If
            If ms = "Widowers" Then
                STATUS_SMALL = "W"
            ElseIf ms = "Married" Then
                STATUS_SMALL = "M"
            ElseIf ms = "Remaried" Then
                STATUS_SMALL = "R"
            ElseIf ms = "Unmarried" Then
                STATUS_SMALL = "U"
            ElseIf ms = "Widow" Then
                STATUS_SMALL = "W"
            ElseIf ms = "Divorcee" Then
                STATUS_SMALL = "D"
            Else
                STATUS_SMALL = ""
            End If

            Dim nm As String = ds.Tables("epf").Rows(i)("employerepf").ToString
            Dim chra As String = ds.Tables("epf").Rows(i)("phy_handicap_status").ToString
            ' This tests each row's document type, so only bank rows are written with the IFSC
            ' code.
            If dt = "B" Then
                file.Write(un & "#~#" & dt & "#~#" & dn & "#~#" & name & "#~#" & bc & "#~#" & ed)
            Else

                ' The three separators leave the IFSC field empty, so non-bank lines keep the same
                ' field count as bank lines.
                file.Write(un & "#~#" & dt & "#~#" & dn & "#~#" & name & "#~##~##~#" & ed)
            End If
            file.WriteLine("")
        Next
        Finally
            ' Disposing flushes and closes ESI.txt. This must happen before File.Copy reads it, or
            ' the copy could be incomplete or locked.
            file.Dispose()
        End Try
        ' Both folder levels are created on demand. CreateDirectory on the inner path would also
        ' create the outer one.
        If System.IO.Directory.Exists(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text)) = False Then
            IO.Directory.CreateDirectory(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text))
        End If
        If System.IO.Directory.Exists(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text) & "\kyc") = False Then
            IO.Directory.CreateDirectory(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text) & "\kyc")
        End If
        Dim sourceName As String = Application.StartupPath & "\ESI.txt"
        ' Spaces are removed from the employer name and "/" becomes "_", so "A B/C" gives "AB_C".
        ' A dd-MM-yyyy_HH-mm-ss stamp is appended to that name.
        Dim destName As String = Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text) & "\kyc\" & MDIParent1.txt_employer.Text.Replace(" ", "").Replace("/", "_") & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".txt"

        ' File.Copy without overwrite throws if destName already exists, so two exports for the
        ' same employer within one second fail; HH is the 24-hour clock.
        IO.File.Copy(sourceName, destName)
        ' The copy's path and REPORTVAR are stored in shared variables after a successful copy. If
        ' File.Copy throws, neither is set.
        SYS_TEXT_FILE_PATH = destName
        MsgBox("File has been Saved in " & destName, MsgBoxStyle.Information)
        If all_employee.Visible Then
            all_employee.Close()
        End If
        REPORTVAR = "Upload_kyc"
    End Sub

    Private Sub nud_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Opens the subfolder named after the selected document type when it exists. Otherwise it
        ' opens the year folder, and does nothing if that folder is missing too.
        If System.IO.Directory.Exists(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_type.Text) = False Then
            If System.IO.Directory.Exists(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text)) = True Then
                System.Diagnostics.Process.Start(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text))
            End If
        Else
            ' Process.Start on a directory path opens it in the shell's file browser.
            System.Diagnostics.Process.Start(Application.StartupPath & " \ KYC-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_type.Text)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
