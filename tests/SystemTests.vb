Imports System.Net

' Menu System: Backup / Restore through the zip in "Star Accounts Backup", and Upload Data To Server /
' Receive Data From Server through the local FTP server that tests/run.sh starts (127.0.0.1:2121, epf/epf).
Public Class SystemTests

    <Fact>
    Public Sub BackupCompany_ThenRestoreFromItsZip_BringsTheEmployeesBack()
        ' NewCompany returns the database name, which is used below to drop the database and to
        ' check the restored row.
        Dim db = EpfApp.NewCompany("Backup Traders")
        AddTwoEmployees()
        Messages.Clear()
        Dim main = EpfApp.Main()
        ' ToolStripMenuItem14 opens the backup form, and its Button1 starts the backup.
        main.ToolStripMenuItem14.PerformClick()
        Pump()
        Forms.backup.Button1.PerformClick()
        Pump()
        ' The completion message has two lines, split on a line feed: the status first, then the
        ' zip's path.
        Dim done = LastMessage().Split(ChrW(10))
        Assert.Equal("Backup Completed", done(0).Trim())
        Dim zip = done(1).Trim()
        ' With the database dropped, the employee count below can only come from the restore.
        TestDb.Exec("drop database " & db)

        main.s5.PerformClick()
        Pump()
        Dim r = Forms.restore
        ' This is set up before Browse is clicked, because the file dialog is modal and the click
        ' does not return until it is answered.
        AnswerFileDialog(zip)
        r.btn_brs.PerformClick()
        Pump()
        Assert.Equal(db, r.dtg_cash.Rows(0).Cells(1).Value)
        Assert.Equal("Backup Traders", r.dtg_cash.Rows(0).Cells(3).Value)
        ' The date column is cut from the zip's own name, after its folder.
        Assert.Equal(Mid(IO.Path.GetFileName(zip), 14, 10), r.dtg_cash.Rows(0).Cells(5).Value)
        ' Column 0 is the tick box that selects the backup to restore.
        r.dtg_cash.Rows(0).Cells(0).Value = 1
        r.Button1.PerformClick()
        Pump()
        Assert.Equal("Database Restore Completed", LastMessage())
        Assert.Equal(2L, Scalar("select count(*) from employee_detail"))
        ' The restore leaves select_employer open, so it is closed here before the next test.
        Forms.select_employer.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub UploadToServer_ThenReceiveIntoAnEmptyDatabase_BringsTheEmployeesBack()
        ' The key's folder and its year folder are the server owner's: the program makes neither.
        Dim key = "K" & Now.Ticks
        ' Ticks make the key different on every run, so folders left by earlier runs never collide
        ' with it. The year folder is then made inside it.
        FtpMakeDirectory(key)
        FtpMakeDirectory(key & "/2024-2025")
        ' With a key, picking the company (system_set) enables Upload and Receive.
        Forms.connect_database.txt_online_id.Text = key
        Try
            Dim db = EpfApp.NewCompany("Server Traders")
            AddTwoEmployees()
            Messages.Clear()
            Dim main = EpfApp.Main()
            main.s9.PerformClick()
            Pump()
            Assert.Equal("Data Uploaded Successfully", LastMessage())
            ' The database is dropped and created again empty, so the two employees can only come
            ' back from the server.
            TestDb.Exec("drop database " & db & "; create database " & db)

            main.s10.PerformClick()
            Pump()
            ' The availability notice is the second-to-last message, just before the success
            ' message.
            Assert.StartsWith("New Backup File Available From", Messages(Messages.Count - 2))
            Assert.Equal("Data Received Successfully", LastMessage())
            Assert.Equal(2L, Scalar("select count(*) from employee_detail"))
        Finally
            ' Clearing the key in Finally keeps Upload and Receive off for the tests that follow.
            Forms.connect_database.txt_online_id.Text = ""
        End Try
    End Sub

    ' Without the year folder the upload fails: it is not called a success and no backup is recorded.
    <Fact>
    Public Sub UploadToServer_WithoutTheYearFolder_NeitherSaysUploadedNorRecordsTheBackup()
        Dim key = "K" & Now.Ticks
        ' Only the key folder is made here, not the year folder.
        FtpMakeDirectory(key)
        Forms.connect_database.txt_online_id.Text = key
        Try
            EpfApp.NewCompany("Server Misses")
            Messages.Clear()
            EpfApp.Main().s9.PerformClick()
            Pump()
            Assert.DoesNotContain("Data Uploaded Successfully", Messages)
            ' backup_info stays empty when the upload fails.
            Assert.Equal(0L, Scalar("select count(*) from backup_info"))
        Finally
            Forms.connect_database.txt_online_id.Text = ""
        End Try
    End Sub

    <Fact>
    Public Sub Restore_WithNoFileChosen_SaysNothingAndStaysAtTheFileStep()
        EpfApp.Main().s5.PerformClick()
        Pump()
        Messages.Clear()
        Dim r = Forms.restore
        ' An empty path makes the dialog helper cancel the dialog.
        AnswerFileDialog("")
        r.btn_brs.PerformClick()
        Pump()
        Assert.Empty(Messages)
        ' The file step's panel stays shown and the second panel stays hidden.
        Assert.True(r.pnl1.Visible)
        Assert.False(r.pnl2.Visible)
        r.Close()
        Pump()
    End Sub

    Private Sub AddTwoEmployees()
        Scalar("insert into employee_detail(emp_id, emp_name) values('1','Asha Rao'),('2','Ravi Kumar')")
    End Sub

    Private Sub FtpMakeDirectory(ByVal dir As String)
        ' Makes one folder on the local FTP server. GetResponse throws a WebException if the
        ' server refuses, for example when the folder already exists.
        Dim request = DirectCast(WebRequest.Create("ftp://127.0.0.1:2121/" & dir), FtpWebRequest)
        request.Method = WebRequestMethods.Ftp.MakeDirectory
        request.Credentials = New NetworkCredential("epf", "epf")
        request.GetResponse().Close()
    End Sub

    ' Answers the next file dialog the program opens: types path and opens it, or cancels when path is "".
    Private Sub AnswerFileDialog(ByVal path As String)
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing while the program's
        ' modal dialog runs its own message loop.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot first, because answering the dialog
                               ' closes it while the loop is still running.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If f.Visible AndAlso f.Text = "Open Database Backup" Then
                                       ' The timer stops at the first matching dialog, so each
                                       ' call answers exactly one dialog.
                                       t.Stop()
                                       If path = "" Then
                                           f.DialogResult = DialogResult.Cancel
                                       Else
                                           Dim all = AllControls(f)
                                           ' The file name box is found by its name or, failing
                                           ' that, as the first drop-down combo. The path is typed
                                           ' into it.
                                           all.OfType(Of ComboBox)().First(Function(c) c.Name = "fileNameComboBox" OrElse c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                           ' The Open button is matched with its ampersand
                                           ' mnemonic stripped from the text.
                                           all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                       End If
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Collects every descendant control depth-first, each parent before its children, because the
    ''' dialog's boxes sit inside nested containers.
    ''' </summary>
    Private Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In parent.Controls
            list.Add(c)
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function

End Class
