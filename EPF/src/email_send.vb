' Mails a generated pay-slip PDF to each employee the user ticks in the grid, using a sender login
' that can be saved in the email_login table. Loading the form makes sure that table and its cc
' column exist, fills in the newest saved login, and lists the employees who have salary rows for
' the month chosen on Employee_Report. Sending runs three passes over the ticked rows in a fixed
' order: first export every PDF into grid column 5, then mail each one through send_mail, then
' save the grid emails and log the sends that succeeded. Grid columns are 0 emp_id, 1 tick, 2
' code, 3 name, 4 email and 5 PDF path. The cmd and reader fields are shared by every method, and
' each reader is closed before the next command runs on conn.
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text.RegularExpressions

Public Class email_send
    ''' <summary>
    ''' Shared command object: every step assigns a new MySqlCommand here, so parameters from one
    ''' query never carry over to the next.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim adp As New MySqlDataAdapter

    ''' <summary>
    ''' Shared reader: MySqlConnection allows only one open reader, so each method closes it before
    ''' the next command on conn.
    ''' </summary>
    Dim reader As MySqlDataReader

    Dim mycode As Integer

    Dim mail As New System.Net.Mail.MailMessage

    ''' <summary>
    ''' Applied only to the sender address in btn_send_Click; recipient cells in column 4 are only
    ''' checked for being blank.
    ''' </summary>
    Dim expression As Regex = New Regex("^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")

    Dim form As String
    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)

    End Sub
    Dim code As String

    'For Export to PDF'Start
    Dim rpt As New ReportDocument

    ''' <summary>
    ''' Temp folder where get_file_path writes each exported PDF; send_mail declares its own local
    ''' path that hides this field.
    ''' </summary>
    Dim path As String = Environment.GetEnvironmentVariable("Temp")
    'For Export to PDF'end
    '----------------------------------------------- form functions

    Private Sub email_send_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the connection helper reports failure, the form closes without touching the database.
        If Not connection() Then
            Me.Close()
        Else

            Try
                ' Probe query: any failure here is taken to mean the table is absent, and the
                ' catch creates it.
                cmd = New MySqlCommand("select * from email_login order by id desc", conn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                cmd = New MySqlCommand("CREATE TABLE `email_login` (" & _
                        "  `id` INTEGER UNSIGNED NOT NULL AUTO_INCREMENT," & _
                        "  `email` VARCHAR(100), `cc` VARCHAR(100), `password` VARCHAR(100)," & _
                        "  PRIMARY KEY (`id`)" & _
                        ")", conn)
                cmd.ExecuteNonQuery()
            End Try

            Try
                ' Second probe, for tables built without cc: selecting the column fails and the
                ' catch adds it. It runs after creation, so a freshly made table passes.
                cmd = New MySqlCommand("select cc from email_login", conn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                cmd = New MySqlCommand("alter table email_login add cc VARCHAR(100)", conn)
                cmd.ExecuteNonQuery()
            End Try


            fill_hint(txt_from, "email", "email_login")

            CheckBox1.Checked = False
            ' The row with the highest id supplies the default sender. Ticking CheckBox1 marks
            ' that a saved login exists, so the save at the end of sending keeps it.
            cmd = New MySqlCommand("select * from email_login order by id desc", conn)
            reader = cmd.ExecuteReader
            If reader.Read Then
                txt_from.Text = (reader("email")).ToString
                ' Passwords are stored through Encrypt when saved and reversed here.
                txt_pass.Text = Decrypt(reader("password").ToString)
                txt_cc.Text = (reader("cc")).ToString
                CheckBox1.Checked = True
            End If
            reader.Close()

            fill_Grid()

        End If

    End Sub
    '----------------------------------------------- save button and validations

    Private Sub btn_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_send.Click

        ' Validations run before any PDF is made; each failure focuses the field concerned and
        ' leaves the grid untouched.
        If Not check_internet_connection() Then
            MsgBox("Connect To Internet First", MsgBoxStyle.Critical)

            Exit Sub
        End If

        If Trim(txt_from.Text) = "" Then
            MsgBox("Enter Email Id", MsgBoxStyle.Critical)
            txt_from.Focus()
            Exit Sub
        End If

        If Not expression.IsMatch(Trim(txt_from.Text)) Then
            MsgBox("Invalid Email Id", MsgBoxStyle.Critical)
            txt_from.Focus()
            Exit Sub
        End If
        If Trim(txt_pass.Text) = "" Then
            MsgBox("Enter Password", MsgBoxStyle.Critical)
            txt_pass.Focus()
            Exit Sub
        End If
        ' Counts ticked rows and sets the progress step size. Example: 4 ticked rows give a slice
        ' of 25, so export progress shows 1, 26, 51 and 76.
        Dim extra_month As Integer = 0
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            ' A row counts as selected when its check cell holds True (-1, set by the links and
            ' the click) or 1.
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then
                extra_month += 1
                ' A single blank email among the ticked rows stops the whole send before any
                ' export, with the grid cursor moved to that cell.
                If Trim(dtg_cash.Rows(i).Cells(4).Value) = "" Then
                    MsgBox("Invalid Email Id of Employee " & Trim(dtg_cash.Rows(i).Cells(3).Value), MsgBoxStyle.Critical)
                    dtg_cash.CurrentCell = dtg_cash(4, i)
                    Exit Sub
                End If
            End If
        Next

        Dim progressForm As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        Dim w_i As Double = 1

        Dim w_slice As Double = 100 / Val(extra_month)

        tb_for_report = tb_for_report

        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then
                progressForm.UpdateProgress(CInt(Math.Round(w_i)), "Generating Salary of " & dtg_cash.Rows(i).Cells(3).Value & " is " & Math.Round(w_i) & "% complete...")
                ' Filters tb_for_report to this employee's rows and stores the exported PDF path
                ' in column 5 for send_mail. Each ticked emp_id needs at least one matching row,
                ' since CopyToDataTable throws on an empty selection.
                dtg_cash.Rows(i).Cells(5).Value = get_file_path(tb_for_report.Select("[emp_id]='" & dtg_cash.Rows(i).Cells(0).Value & "'").CopyToDataTable)
                ' File names are timestamps with one-second resolution, so this pause keeps two
                ' exports from getting the same name and overwriting each other.
                Threading.Thread.Sleep(1000)
                w_i += w_slice
                If w_i > 100 Then
                    w_i = 100
                End If
            End If
        Next

        progressForm.Close()


        progressForm = ProgressWaitForm.ShowProgress(Me)
        ' Send progress starts at 0, whereas export progress started at 1; it is capped at 100 the
        ' same way.
        Dim Current As Double = 0
        Dim not_sent As New List(Of Integer)

        Dim Slice As Double = 100 / Val(extra_month)


        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then
                progressForm.UpdateProgress(CInt(Math.Round(Current)), "Sending Mail To " & dtg_cash.Rows(i).Cells(3).Value & " is " & Math.Round(Current) & "% complete...")

                ' Connectivity is checked again before each row, because sending can run for a
                ' long time.
                If Not check_internet_connection() Then
                    MsgBox("Connect To Internet First", MsgBoxStyle.Critical)

                    Exit Sub
                End If

                ' A row whose send showed an error is not logged by the loop below.
                If Not send_mail(i) Then not_sent.Add(i)
                Current += Slice
                If Current > 100 Then
                    Current = 100
                End If
            End If
        Next

        ' Third pass: every ticked row's email is written back to employee_detail even if its send
        ' failed, so edits made in column 4 persist.
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            If dtg_cash.Rows(i).Cells(1).Value = -1 Or dtg_cash.Rows(i).Cells(1).Value = 1 Then


                cmd = New MySqlCommand("update employee_detail set email=@email where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("@email", dtg_cash.Rows(i).Cells(4).Value)
                cmd.Parameters.AddWithValue("@emp_id", dtg_cash.Rows(i).Cells(0).Value)
                cmd.ExecuteNonQuery()
                If not_sent.Contains(i) Then Continue For
                cmd = New MySqlCommand("insert into email_log(emp_id, cc, mon, date1, subject, body, from1) values(@emp_id, @cc, @mon, @date1, @subject, @body, @from1)", conn)
                cmd.Parameters.AddWithValue("@emp_id", dtg_cash.Rows(i).Cells(0).Value)
                cmd.Parameters.AddWithValue("@cc", txt_cc.Text)
                ' The month is stored as the selected index of Employee_Report's month combo, the
                ' same value fill_Grid filters sal_gen by.
                cmd.Parameters.AddWithValue("@mon", Employee_Report.cmb_month.SelectedIndex)
                cmd.Parameters.AddWithValue("@date1", DateTime.Now.Date)
                cmd.Parameters.AddWithValue("@subject", txt_subject.Text)
                cmd.Parameters.AddWithValue("@body", txt_body.Text)
                cmd.Parameters.AddWithValue("@from1", txt_from.Text)
                cmd.ExecuteNonQuery()


            End If
        Next

        progressForm.Close()

        ' Deletes every saved row for this address, then reinserts one only if CheckBox1 is
        ' ticked. Unticking therefore forgets the login, and an address never has more than one
        ' saved row after a send.
        cmd = New MySqlCommand("delete from email_login where email=@email", conn)
        cmd.Parameters.AddWithValue("@email", (txt_from.Text))

        cmd.ExecuteNonQuery()
        If CheckBox1.Checked Then
            cmd = New MySqlCommand("insert email_login (email, password, cc) values (@email, @password, @cc)", conn)
            cmd.Parameters.AddWithValue("@email", (txt_from.Text))
            cmd.Parameters.AddWithValue("@cc", (txt_cc.Text))
            cmd.Parameters.AddWithValue("@password", Encrypt((txt_pass.Text)))
            cmd.ExecuteNonQuery()
        End If


        Exit Sub
    End Sub
    ''' <summary>
    ''' Builds and sends one message for grid row i. It returns True after Send, or shows the
    ''' exception text and returns False, which puts the row in not_sent.
    ''' </summary>
    Function send_mail(ByVal i As Integer) As Boolean

        Try

            Dim t As String = ""
            t = (dtg_cash.Rows(i).Cells(4).Value)
            Dim path As String = (dtg_cash.Rows(i).Cells(5).Value)
            ' The Using block disposes the message, which also releases the attachment file
            ' handles.
            Using passer As MailMessage = New MailMessage(New System.Net.Mail.MailAddress(txt_from.Text), New System.Net.Mail.MailAddress(t))
                passer.Body = txt_body.Text
                passer.Subject = txt_subject.Text
                If Trim(txt_cc.Text) <> "" Then
                    passer.CC.Add(New System.Net.Mail.MailAddress(txt_cc.Text))
                End If
                Dim Smtp_Server As New SmtpClient
                Smtp_Server.Credentials = New System.Net.NetworkCredential(txt_from.Text, txt_pass.Text)
                Smtp_Server.Port = 587
                ' The part after @ picks the SMTP host; port 587 and SSL apply in every case.
                ' Example: an address ending in example.org falls to Case Else and gets host
                ' smtp.example.com.
                Dim t_name() As String = txt_from.Text.Split("@")
                Dim t1 As String = t_name(1)

                Select Case t1
                    Case "gmail.com"

                        Smtp_Server.Host = "smtp.gmail.com"

                        Smtp_Server.EnableSsl = True
                    Case "yahoo.com"

                        Smtp_Server.Host = "smtp.mail.yahoo.com"

                        Smtp_Server.EnableSsl = True

                    Case "hotmail.com"

                        Smtp_Server.Host = "smtp.live.com"

                        Smtp_Server.EnableSsl = True
                    Case "yahoo.in"

                        Smtp_Server.Host = "smtp.mail.yahoo.com"

                        Smtp_Server.EnableSsl = True
                    Case "aol.com"

                        Smtp_Server.Host = "smtp.aol.com"

                        Smtp_Server.EnableSsl = True
                    Case "live.com"

                        Smtp_Server.Host = "smtp.live.com"

                        Smtp_Server.EnableSsl = True
                    Case Else
                        Dim t2() As String = t_name(1).Split(".")

                        Smtp_Server.Host = "smtp." & t2(0) & ".com"
                        Smtp_Server.EnableSsl = True

                End Select


                ' The pay slip goes first, then each file from lst_att, so every employee receives
                ' the same extra attachments.
                passer.Attachments.Add(New System.Net.Mail.Attachment(path))
                If lst_att.Items.Count <> 0 Then
                    For j As Integer = 0 To lst_att.Items.Count - 1


                        passer.Attachments.Add(New System.Net.Mail.Attachment(lst_att.Items(j).ToString))

                    Next
                End If

                passer.IsBodyHtml = True

                ' Asks the server for a notice back to the sender only when delivery fails.
                passer.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure
                passer.ReplyTo = New MailAddress(txt_from.Text)
                Smtp_Server.Send(passer)

                Return True
            End Using


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Picks the report layout from Employee_Report.CheckBox1, binds the employee's rows, sets
    ''' report parameter pg to 1, and exports a PDF into the temp folder named by the current time.
    ''' The report is closed after each export, and the next call replaces the rpt field.
    ''' </summary>
    Function get_file_path(ByVal tbl As DataTable) As String
        If Employee_Report.CheckBox1.Checked Then
            rpt = New rpt_pay_slip_dynamic_all
        Else
            rpt = New rpt_pay_slip_dynamic
        End If

        rpt.SetDataSource(tbl)

        Dim currentParameterValues As New ParameterValues
        Dim myDiscreteValue As New ParameterDiscreteValue

        myDiscreteValue.Value = 1
        Dim myParameterFields As ParameterFieldDefinitions = rpt.DataDefinition.ParameterFields
        Dim myParameterField As ParameterFieldDefinition = myParameterFields.Item("pg")
        currentParameterValues = myParameterField.CurrentValues

        currentParameterValues.Clear()
        currentParameterValues.Add(myDiscreteValue)
        myParameterField.ApplyCurrentValues(currentParameterValues)

        ' Produces names such as day-month-year_hour-minute-second.pdf; two calls in the same
        ' second yield the same path.
        Dim File_path As String = path & "\" & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".pdf"
        rpt.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, File_path)
        rpt.Close()
        Return File_path
    End Function
    ''' <summary>
    ''' Esc closes the form; Alt+A ticks every row and Alt+U clears every row, matching the two link
    ''' labels.
    ''' </summary>
    Private Sub email_send_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = (Keys.Alt Or Keys.A) Then
            For i As Integer = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(i).Cells(1).Value = True

            Next
        ElseIf e.KeyData = (Keys.Alt Or Keys.U) Then
            For i As Integer = 0 To dtg_cash.Rows.Count - 1
                dtg_cash.Rows(i).Cells(1).Value = 0

            Next
        End If

    End Sub
    ''' <summary>
    ''' Fills a textbox's autocomplete list with the distinct non-blank values of one column. Column
    ''' and table names are joined into the SQL text, so they must be names supplied by the calling
    ''' code. Any error leaves the box without suggestions.
    ''' </summary>
    Sub fill_hint(ByVal txt As TextBox, ByVal col As String, ByVal tb As String)

        Try
            Dim list As List(Of String) = New List(Of String)()
            Dim source As AutoCompleteStringCollection = New AutoCompleteStringCollection
            Dim sqlq As String = ""
            sqlq = "select distinct " & col & " as name from " & tb & " where " & col & "<>'' and " & col & " is not null"
            cmd = New MySqlCommand(sqlq, conn)

            reader = cmd.ExecuteReader()

            While reader.Read()
                list.Add(reader("name"))
            End While

            reader.Close()
            source.AddRange(list.ToArray)

            txt.AutoCompleteCustomSource = source
            txt.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txt.AutoCompleteSource = AutoCompleteSource.CustomSource

        Catch ex As Exception

        End Try

    End Sub

    '----------------------------------------------- button: back
    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' When the sender field loses focus, a saved login for that exact address refills the password
    ''' and ticks the remember box. With no match, the fields stay as typed.
    ''' </summary>
    Private Sub txt_from_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_from.Leave

        cmd = New MySqlCommand("select * from email_login where email=@email order by id desc", conn)
        cmd.Parameters.AddWithValue("@email", (txt_from.Text))
        reader = cmd.ExecuteReader
        If reader.Read Then

            txt_pass.Text = Decrypt(reader("password").ToString)
            CheckBox1.Checked = True

        End If
        reader.Close()

    End Sub


    Private Sub txt_from_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_from.TextChanged

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(1).Value = True
        Next
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(1).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Lists employees with salary rows for the chosen month. Employee_Id_Report_new is placed
    ''' directly into the IN list, so it must already be a comma-separated id list. The left join
    ''' from sal_gen leaves code, name and email blank for ids that have no employee_detail row.
    ''' </summary>
    Public Sub fill_Grid()
        dtg_cash.Rows.Clear()
        cmd = New MySqlCommand("select e.emp_code, e.emp_name, e.emp_id, e.email from sal_gen s left join employee_detail e on e.emp_id=s.emp_id where s.emp_id in (" & Employee_Id_Report_new & ") and s.mon=@mon", conn)
        cmd.Parameters.AddWithValue("mon", Employee_Report.cmb_month.SelectedIndex)


        reader = cmd.ExecuteReader
        While reader.Read
            dtg_cash.Rows.Add()
            ' Column 0 keeps emp_id hidden from the layout widths set below; send and PDF
            ' filtering look rows up by it.
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(0).Value = (reader("emp_id")).ToString
            ' Every row starts unticked, so nothing is sent until the user selects rows.
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(1).Value = 0
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(2).Value = (reader("emp_code")).ToString
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(3).Value = (reader("emp_name")).ToString
            dtg_cash.Rows(dtg_cash.RowCount - 1).Cells(4).Value = (reader("email")).ToString
        End While
        reader.Close()


        dtg_cash.Columns(1).Width = 60

        dtg_cash.Columns(2).Width = 70

        dtg_cash.Columns(3).Width = 200
    End Sub
    Private Sub dtg_cash_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick
        If e.ColumnIndex = 1 Then
            ' The check column is ReadOnly, so the grid does not toggle it. The tick is a Boolean,
            ' which Mono's check box draws.
            dtg_cash.CurrentRow.Cells(1).Value = Not CBool(dtg_cash.CurrentRow.Cells(1).Value)
        End If
    End Sub
    Private Sub dtg_cash_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub
    '-------------------------------------------------------------------btn_brows
    Private Sub btn_brws_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_brws.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Select Attachments"
        ' Files picked here are only added to lst_att in the FileOk handler below; cancelling the
        ' dialog adds nothing.
        OpenFileDialog1.InitialDirectory = "c:\my documents\my pictures"
        OpenFileDialog1.Filter = "doc|*.doc;*.docx;*.xlsx;*.xls;*.ppt;*.pdf;*.zip;*.rar;*.jpg;*.jpeg;*.png;*.bmp;*.ico;"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub btn_rem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rem.Click
        ' Removes only the highlighted attachment; with nothing selected the index is -1 and the
        ' list is unchanged.
        If lst_att.SelectedIndex > -1 Then
            lst_att.Items.RemoveAt(lst_att.SelectedIndex)
        End If
    End Sub

    Private Sub btn_rem_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rem_all.Click
        lst_att.Items.Clear()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            ' Multiselect is on, so every chosen file is appended; picking a file twice lists it
            ' twice and attaches it twice.
            For Each Line As String In OpenFileDialog1.FileNames
                lst_att.Items.Add(Line)
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
