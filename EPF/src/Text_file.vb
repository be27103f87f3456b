''' <summary>
''' Exports payroll data as '#~#'-delimited text files for EPF filing: a monthly contribution file,
''' a leavers file and an arrear file. Each export button queries MySQL through the shared conn for
''' the month picked in cmb_month and rewrites the working file ESI.txt row by row. It then copies
''' that file into a per-year, per-month folder and stores the copy's path in SYS_TEXT_FILE_PATH.
''' The leave and arrear exports set REPORTVAR so that Button1 opens the matching folder, and the
''' load handler resets it to "EPF". The form closes at load if connection() fails, so the handlers
''' run only after a successful connection.
''' </summary>
Public Class text_file
    Dim cmd, cmd1 As New MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' Replaced on every export click, because Fill into an existing "epf" table would add this
    ''' export's rows to the previous one's.
    ''' </summary>
    Dim ds As New DataSet
    Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' Working file that every export overwrites and then copies; each export refuses to run unless
    ''' it already exists in the startup folder.
    ''' </summary>
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As New RichTextBox
    Dim m_result As String
    Dim r, j, l As String
    Dim fn, sexx, rel, date_of_birth As String


    Private Sub text_file_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        ' The month index doubles as the @mon value in the queries, so January must sit at index
        ' 1; opening the form in May selects index 5.
        cmb_month.SelectedIndex = Date.Today.Date.Month
        REPORTVAR = "EPF"

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)

    End Sub

    Private Sub text_file_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyData carries the modifiers, so X closes the form only when Alt alone is held, and
        ' Escape only without modifiers.
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.X) Then
            Me.Close()
        End If
    End Sub
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click

        system_set()
        ' A fresh DataSet keeps the previous click's rows out of this export.
        ds = New DataSet
        ds.Clear()
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The StreamWriter below would create the file, but the export stops unless ESI.txt is
        ' already present.
        If System.IO.File.Exists(FILE_NAME) = True Then
        Else
            MsgBox("File Does Not Exist")
            Exit Sub
        End If

        ' Rows are matched on s.mon only. EDLI wages are capped, so 18000 becomes 15000; the ot
        ' column adds a null-safe vpf to s.ot; ncp is mon_days minus p_days, so 30 and 26 give 4.
        ' 'epf+0' makes MySQL sort the epf text as a number, so 9 comes before 10.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.emp_code,e.uan, e.emp_name, gross_sal , e.epf,  epf_sal, ett_sal, if(tss_sal>15000,15000,tss_sal) as tss_sal, vpf, s.ot+ifnull(s.vpf,0) as ot, ett, tss, s.mon_days-s.p_days as ncp FROM sal_gen s  left join employee_detail e on e.emp_id=s.emp_id where s.mon=@mon and e.epf_status='Yes' order by e.epf+0 ", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)

        adp.SelectCommand = cmd
        adp.Fill(ds, "epf")
        ' Opened without append, so each export replaces the previous content of ESI.txt.
        Dim sw As New System.IO.StreamWriter(FILE_NAME)
        Dim year As String
        ' For January to March the year is read from the end of the text, otherwise from the
        ' start. With "2023-2024", reversing gives "4202-3202", Val stops at the dash with 4202,
        ' and reversing back yields "2024"; other months get Val("2023-2024") = 2023.
        If cmb_month.SelectedIndex = 1 Or cmb_month.SelectedIndex = 2 Or cmb_month.SelectedIndex = 3 Then
            year = StrReverse(Val(StrReverse(MDIParent1.txt_year.Text)))
        Else
            year = Val(MDIParent1.txt_year.Text)
        End If

        Dim employer, UAN, emp_name, raw1, epf_wages, EPS_wages, EDLI_wages, EPF_cont_remitted, EPS_cont_remitted, EPF_EPS_diff_remitted, NCP, Refund_of_adv, emp_share As String

        ' Each row becomes one line of eleven '#~#'-separated fields, in query order, with the
        ' refund field fixed at 0.
        For i As Integer = 0 To ds.Tables("epf").Rows.Count - 1


            UAN = ds.Tables("epf").Rows(i)("uan").ToString
            emp_name = ds.Tables("epf").Rows(i)("emp_name").ToString
            raw1 = ds.Tables("epf").Rows(i)("gross_sal").ToString
            epf_wages = ds.Tables("epf").Rows(i)("epf_sal").ToString
            EPS_wages = ds.Tables("epf").Rows(i)("ett_sal").ToString
            EDLI_wages = ds.Tables("epf").Rows(i)("tss_sal").ToString
            EPF_cont_remitted = ds.Tables("epf").Rows(i)("ot").ToString
            EPS_cont_remitted = ds.Tables("epf").Rows(i)("ett").ToString
            EPF_EPS_diff_remitted = ds.Tables("epf").Rows(i)("tss").ToString
            NCP = ds.Tables("epf").Rows(i)("ncp").ToString
            Refund_of_adv = "0"

            ' Numeric fields pass through Val, so a null column (empty string) writes 0, and
            ' Math.Round rounds halves to even: 2.5 writes 2 and 3.5 writes 4.
            sw.Write(UAN & "#~#" & emp_name & "#~#" & Math.Round(Val(raw1)) & "#~#" & Math.Round(Val(epf_wages)) & "#~#" & Math.Round(Val(EPS_wages)) & "#~#" & Math.Round(Val(EDLI_wages)) & "#~#" & Math.Round(Val(EPF_cont_remitted)) & "#~#" & Math.Round(Val(EPS_cont_remitted)) & "#~#" & Math.Round(Val(EPF_EPS_diff_remitted)) & "#~#" & Math.Round(Val(NCP)) & "#~#" & Refund_of_adv)
            sw.WriteLine("")

        Next
        ' Disposing flushes and closes ESI.txt; the copy below needs the full content and the file
        ' released.
        sw.Dispose()

        Dim old As String
        Dim save_path As String
        Try
            ' The year folder is created before the month folder, which is named after cmb_month's
            ' text.
            If Not (System.IO.Directory.Exists(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text))) Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text))
            End If
            If Not (System.IO.Directory.Exists(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)) Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
            End If
            If Not (System.IO.Directory.Exists(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)) Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
            End If
            old = Application.StartupPath & "\ESI.txt"
            ' The timestamp has one-second resolution on a 24-hour clock, and File.Copy does not
            ' overwrite, so a repeated name throws.
            Dim sav As String = MDIParent1.txt_employer.Text & "_" & MDIParent1.txt_emp_code.Text & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".txt"
            ' Spaces and slashes are stripped from the file name only, so the target sits in the
            ' folders created above; if the copy fails, the Catch retries with the unstripped
            ' path inside those folders.
            save_path = Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & sav.Replace(" ", "").Replace("/", "_")
            System.IO.File.Copy(old, save_path)
            ' The archived copy's path, not ESI.txt, goes into the shared SYS_TEXT_FILE_PATH.
            SYS_TEXT_FILE_PATH = save_path
            MsgBox("File has been Saved in " & save_path, MsgBoxStyle.Information)
            FORMVAR = "Upload_ecr"
            ' The form is hidden rather than closed, and Upload_ecr_n opens as a child of
            ' MDIParent1 with FORMVAR already set to "Upload_ecr".
            Me.Hide()
            Upload_ecr_n.MdiParent = MDIParent1
            Upload_ecr_n.Show()


        Catch ex As Exception
            ' old is still Nothing when creating a folder failed, so that error is rethrown
            ' instead of retried.
            If old Is Nothing Then Throw
            ' The retry name leaves out the employee code and keeps spaces and slashes, and Now is
            ' read again, so its timestamp can differ from the failed attempt. A failure here is
            ' not caught. On this path the form stays visible and the upload form is not opened.
            save_path = Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".txt"
            System.IO.File.Copy(old, save_path)
            SYS_TEXT_FILE_PATH = save_path
            MsgBox("File has been Saved in " & save_path, MsgBoxStyle.Information)
            FORMVAR = "Upload_ecr"
        End Try

    End Sub

    Private Sub nud_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' REPORTVAR is "EPF" after load, "EPF_LEAVE" after the leave file and "EPF_ARREAR" after
        ' the arrear file is written.
        If REPORTVAR = "EPF" Then
            ' The month folder opens if it exists, else the year folder; if neither exists nothing
            ' happens. btn_show never sets REPORTVAR, so after a leave or arrear export this
            ' button keeps opening that export's folders until the form loads again.
            If System.IO.Directory.Exists(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text) = False Then


                If System.IO.Directory.Exists(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text)) = True Then
                    System.Diagnostics.Process.Start(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text))
                    Exit Sub
                End If
            Else
                System.Diagnostics.Process.Start(Application.StartupPath & " \EPF-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
                Exit Sub
            End If


        ElseIf REPORTVAR = "EPF_LEAVE" Then
            ' Same month-then-year fallback, under the EPF_LEAVE folders.
            If System.IO.Directory.Exists(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text) = False Then


                If System.IO.Directory.Exists(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text)) = True Then
                    System.Diagnostics.Process.Start(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text))
                    Exit Sub
                End If
            Else
                System.Diagnostics.Process.Start(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
                Exit Sub
            End If

        ElseIf REPORTVAR = "EPF_ARREAR" Then
            ' Same fallback again, under the EPF_ARREAR folders.
            If System.IO.Directory.Exists(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text) = False Then
                If System.IO.Directory.Exists(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text)) = True Then
                    System.Diagnostics.Process.Start(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text))
                    Exit Sub
                End If
            Else
                System.Diagnostics.Process.Start(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
                Exit Sub
            End If

        End If
        Exit Sub

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the leavers file: one line per EPF member whose leave date falls in the chosen month
    ''' and year and whose leave reason is non-empty.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        system_set()
        ds = New DataSet
        ds.Clear()
        If DEMO_Name = "DEMO" Then
            MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If System.IO.File.Exists(FILE_NAME) = True Then
        Else
            MsgBox("File Does Not Exist")
            Exit Sub
        End If

        Dim year As String
        ' Same year selection as the main export; here the result is bound to @year, so for a
        ' "2023-2024" text, February matches 2024 and May matches 2023.
        If cmb_month.SelectedIndex = 1 Or cmb_month.SelectedIndex = 2 Or cmb_month.SelectedIndex = 3 Then
            year = StrReverse(Val(StrReverse(MDIParent1.txt_year.Text)))
        Else
            year = Val(MDIParent1.txt_year.Text)
        End If

        ' Dates are formatted by MySQL as dd/mm/yyyy, so a leave on 5 March 2024 is written as
        ' 05/03/2024.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("select uan,date_format(leave_date,'%d/%m/%Y') as leave_date,leave_reason from employee_detail where month(leave_date)=@mon and year(leave_date)=@year and epf_status='Yes' and leave_reason is not null and  leave_reason<>'' order by epf+0 ", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@year", year)

        adp.SelectCommand = cmd
        adp.Fill(ds, "epf")
        Dim sw As New System.IO.StreamWriter(FILE_NAME)


        Dim UAN, emp_name, raw1 As String

        For i As Integer = 0 To ds.Tables("epf").Rows.Count - 1


            UAN = ds.Tables("epf").Rows(i)("uan").ToString
            ' emp_name holds the leave date here; each line is UAN, leave date and reason in that
            ' order.
            emp_name = ds.Tables("epf").Rows(i)("leave_date").ToString
            raw1 = ds.Tables("epf").Rows(i)("leave_reason").ToString

            sw.Write(UAN & "#~#" & emp_name & "#~#" & raw1)
            sw.WriteLine("")

        Next
        ' Closed before the copy below, for the same reason as in the main export.
        sw.Dispose()
        If Not (System.IO.Directory.Exists(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text))) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text))
        End If
        If Not (System.IO.Directory.Exists(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
        End If
        Dim old As String = Application.StartupPath & "\ESI.txt"
        ' Only slashes in the employer name are replaced and no employee code is added. There is
        ' no Try, so a failed folder creation or copy surfaces as an exception.
        Dim save_path As String = Application.StartupPath & " \EPF_LEAVE-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text.Replace("/", "_") & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".txt"
        System.IO.File.Copy(old, save_path)
        SYS_TEXT_FILE_PATH = save_path
        MsgBox("File has been Saved in " & save_path, MsgBoxStyle.Information)
        ' Points Button1 at the EPF_LEAVE folders.
        REPORTVAR = "EPF_LEAVE"

    End Sub

    ''' <summary>
    ''' Writes the arrear file, one line per EPF member with a positive arrear in the chosen month;
    ''' unlike the other two exports, it has no DEMO check.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        system_set()
        ds = New DataSet
        ds.Clear()
        If System.IO.File.Exists(FILE_NAME) = True Then
        Else
            MsgBox("File Does Not Exist")
            Exit Sub
        End If

        Dim year As String
        If cmb_month.SelectedIndex = 1 Or cmb_month.SelectedIndex = 2 Or cmb_month.SelectedIndex = 3 Then
            year = StrReverse(Val(StrReverse(MDIParent1.txt_year.Text)))
        Else
            year = Val(MDIParent1.txt_year.Text)
        End If

        ' The three wage fields are the rounded arrear. For an arrear of 1000, ee_wage is
        ' round(120) = 120, er_wage is round(83.3) = 83 and eps_share is 120 - 83 = 37. Rows are
        ' matched on the month only.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT e.uan,e.emp_name,round(s.arrear) as epf_wage,round(s.arrear) as eps_wage,round(s.arrear) as edli_wage,round(s.arrear*(12/100)) as ee_wage, round(s.arrear*(8.33/100)) as er_wage,round(s.arrear*(12/100))-round(s.arrear*(8.33/100)) as eps_share  FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id  where mon=@mon and arrear>0 and epf_status='Yes' order by epf+0 ", conn)
        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)
        cmd.Parameters.AddWithValue("@year", year)

        adp.SelectCommand = cmd
        adp.Fill(ds, "epf")
        Dim sw As New System.IO.StreamWriter(FILE_NAME)


        Dim uan, emp_name, epf_wage, epss_wage, edli_wage, ee_share, er_share, eps_share As String

        For i As Integer = 0 To ds.Tables("epf").Rows.Count - 1


            uan = ds.Tables("epf").Rows(i)("uan").ToString
            emp_name = ds.Tables("epf").Rows(i)("emp_name").ToString
            epf_wage = ds.Tables("epf").Rows(i)("epf_wage").ToString
            epss_wage = ds.Tables("epf").Rows(i)("eps_wage").ToString
            edli_wage = ds.Tables("epf").Rows(i)("edli_wage").ToString
            ee_share = ds.Tables("epf").Rows(i)("ee_wage").ToString
            er_share = ds.Tables("epf").Rows(i)("er_wage").ToString
            eps_share = ds.Tables("epf").Rows(i)("eps_share").ToString

            ' Eight fields, written as the query returned them with no Val or Math.Round, since
            ' MySQL has already rounded each value.
            sw.Write(uan & "#~#" & emp_name & "#~#" & epf_wage & "#~#" & epss_wage & "#~#" & edli_wage & "#~#" & ee_share & "#~#" & er_share & "#~#" & eps_share)
            sw.WriteLine("")

        Next
        sw.Dispose()
        If Not (System.IO.Directory.Exists(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text))) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text))
        End If
        If Not (System.IO.Directory.Exists(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
        End If
        Dim old As String = Application.StartupPath & "\ESI.txt"
        ' The file name carries the employer, with slashes replaced, and the employee code; as
        ' with the leave file, there is no Try.
        Dim save_path As String = Application.StartupPath & " \EPF_ARREAR-" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text.Replace("/", "_") & "_" & MDIParent1.txt_emp_code.Text & "_" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".txt"
        System.IO.File.Copy(old, save_path)
        SYS_TEXT_FILE_PATH = save_path
        MsgBox("File has been Saved in " & save_path, MsgBoxStyle.Information)
        ' Points Button1 at the EPF_ARREAR folders.
        REPORTVAR = "EPF_ARREAR"

    End Sub
End Class
