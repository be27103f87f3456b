' Exports the employees listed in the shared Employee_Id_Report_new, limited to those with
' epf_status 'Yes', as '#~#'-separated lines into ESI.txt beside the executable. It then copies
' that file into a folder per year, month and employer. Loading needs a working connection or the
' form closes. The show button fills a DataSet and rewrites ESI.txt, then stores the copy's path
' in SYS_TEXT_FILE_PATH and passes control to Upload_epf_new. Button1 opens one of the export
' folders in the shell.
Imports MySql.Data.MySqlClient
Imports System.IO
Public Class text_file_epf

    Dim cmd As New MySqlCommand()
    Dim cmd1 As New MySqlCommand()
    Dim ds As DataSet = New DataSet()
    Dim adp As MySqlDataAdapter = New MySqlDataAdapter()
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' btn_show_Click both checks for this file and overwrites it, so it must already exist before
    ''' an export can run.
    ''' </summary>
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As New RichTextBox
    Dim m_result As String
    Dim r As String
    Dim j As String
    Dim l As String
    Dim fn As String
    Dim sexx As String
    Dim rel As String
    Dim date_of_birth As String
    Private Sub text_file_epf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not connection() Then Me.Close() : Exit Sub
        ' The month number 1–12 is used directly as the list index, so in March index 3 is
        ' selected.
        cmb_month.SelectedIndex = Today.Date.Month


    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub

    Private Sub text_file_epf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If

        ' Alt combined with X equals KeyData only when exactly Alt+X is pressed, with no other
        ' modifier.
        If e.KeyData = (Keys.Alt + Keys.X) Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        system_set()
        ds = New DataSet
        ds.Clear()

        ' The demo check runs after system_set but before any file is touched, so in demo mode
        ' ESI.txt keeps its earlier contents.
        If DEMO_Name = "DEMO" Then MsgBox("Please Purchase Full Version to Access This Feature", MsgBoxStyle.Critical) : Exit Sub

        Dim newFileName As String
        ' The StreamWriter below would create a missing file, but this check stops the export
        ' instead.
        If Not System.IO.File.Exists(FILE_NAME) Then
            MsgBox("File Does Not Exist")

            Exit Sub
        End If

        ' The writer truncates ESI.txt. The Finally block disposes it so every line is flushed
        ' before File.Copy reads the file.
        Dim tmpSw As New StreamWriter(FILE_NAME)
        Try

        ' The SQL itself maps internationalworker Yes/No to Y/N and sex Male/Female to M/F, giving
        ' an empty string otherwise, and formats dates as dd/mm/yyyy. The id list is spliced in as
        ' text, so an empty list yields "in ()" and Fill throws.
        cmd = New MySqlCommand("SELECT epf,emp_name,if(internationalworker='No','N',if(internationalworker='Yes','Y','')) as int_worker,contact,email,f_name,rel1, date_format(dob,'%d/%m/%Y') as dob,if(sex='Male','M',if(sex='Female','F','')) as sex,date_format(doj,'%d/%m/%Y') as doj,  date_format(leave_date,'%d/%m/%Y') as leave_date,leave_reason FROM employee_detail where emp_id in (" + Employee_Id_Report_new + ") and  epf_status='Yes'  order by emp_id ", conn)

        cmd.Parameters.AddWithValue("@mon", cmb_month.SelectedIndex)

        adp.SelectCommand = cmd

        adp.Fill(ds, "epf")

        Dim epf_no, emp_name, int_worker, contact, email, father_name, relation, dob, gender, doj, leave_date, leave_reason As String
        Dim i As Integer
        ' Rows come out in emp_id order, and each row produces exactly one line of output.
        For i = 0 To ds.Tables("epf").Rows.Count - 1
            epf_no = ds.Tables("epf").Rows(i)("epf").ToString
            emp_name = ds.Tables("epf").Rows(i)("emp_name").ToString
            int_worker = ds.Tables("epf").Rows(i)("int_worker").ToString
            contact = ds.Tables("epf").Rows(i)("contact").ToString
            email = ds.Tables("epf").Rows(i)("email").ToString
            father_name = ds.Tables("epf").Rows(i)("f_name").ToString
            relation = ds.Tables("epf").Rows(i)("rel1").ToString
            dob = ds.Tables("epf").Rows(i)("dob").ToString
            gender = ds.Tables("epf").Rows(i)("sex").ToString
            doj = ds.Tables("epf").Rows(i)("doj").ToString
            leave_date = ds.Tables("epf").Rows(i)("leave_date").ToString
            leave_reason = ds.Tables("epf").Rows(i)("leave_reason").ToString


            ' Each line has 14 fields, with the joining date and the leaving date each written
            ' twice in a row. A NULL column becomes an empty field, because DBNull.ToString gives
            ' "".
            tmpSw.Write(epf_no + "#~#" & emp_name & "#~#" & int_worker & "#~#" & contact & "#~#" & email & "#~#" & father_name & "#~#" & relation & "#~#" & dob & "#~#" & gender & "#~#" & doj & "#~#" & doj & "#~#" & leave_date & "#~#" & leave_date & "#~#" & leave_reason)

            ' Every record, the last one included, ends with a line break.
            tmpSw.WriteLine("")
        Next
        Finally
            tmpSw.Dispose()
        End Try

        ' These three checks build the folder layout year, then month name, then employer, one
        ' level at a time.
        If Not System.IO.Directory.Exists(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text)) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text))
        End If
        If Not System.IO.Directory.Exists(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)

        End If

        If Not System.IO.Directory.Exists(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text) Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text)
        End If

        Dim sourceFileName As String = Application.StartupPath & "\ESI.txt"
        ' The name uses a 12-hour clock with AM/PM, to the minute. For example, 5 March 2024 at
        ' 2:30 PM gives "Anx050320240230PM.txt". A second run in the same minute overwrites the
        ' file from the earlier run.
        newFileName = Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text & "\Anx" & (Format((Now), "ddMMyyyyhhmmtt")) + ".txt"
        ' Copy the file.
        File.Copy(sourceFileName, newFileName, True)
        ' The upload form reads the copied file's path from here, not from ESI.txt.
        SYS_TEXT_FILE_PATH = newFileName

        MsgBox("File has been Saved in " & newFileName, MsgBoxStyle.Information)
        FORMVAR = "Upload_ecr"
        ' The form is hidden rather than closed, so its fields keep their values while
        ' Upload_epf_new is shown.
        Me.Hide()
        Upload_epf_new.MdiParent = MDIParent1
        Upload_epf_new.Show()
    End Sub

    Private Sub nud_year_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' When the employer folder exists, the month folder is opened. When both the employer and
        ' month folders are missing, the year folder is opened if it exists. If only the employer
        ' folder is missing, nothing opens.
        If Not System.IO.Directory.Exists(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text & "\" & MDIParent1.txt_employer.Text) Then

            If Not System.IO.Directory.Exists(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text) Then
                If System.IO.Directory.Exists(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text)) Then
                    System.Diagnostics.Process.Start(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text))
                End If
            End If
        Else
            System.Diagnostics.Process.Start(Application.StartupPath & " \Anx" & Trim(MDIParent1.txt_year.Text) & "\" & cmb_month.Text)
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
