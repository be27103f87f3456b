Imports System.IO
Imports MySql.Data.MySqlClient
Imports Ionic.Zip

''' <summary>
''' Backs up the open company's database (BAKVAR "Company") or every company database of the open
''' year (BAKVAR "Year") into one zip in "Star Accounts Backup" beside the program, where restore
''' looks. Each dump is named "company_~_database.sql", and the zip name carries the date at
''' character 14 and the time at character 25, which is where restore reads them.
''' </summary>
Public Class backup
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub

    Private Sub backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If BAKVAR = "Year" Then
            Label1.Text = "Backup of all companies of the year " & MDIParent1.txt_year.Text
        Else
            Label1.Text = "Backup of " & MDIParent1.txt_employer.Text
        End If
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim server As String = "server=" & connect_database.txt_Server.Text & ";port=" & MyPort & ";user id=" & connect_database.txt_user.Text & ";password=" & connect_database.txt_pass.Text & ";pooling=false;"
        Dim dbs As New List(Of String)
        If BAKVAR = "Year" Then
            ' Company databases are named payrollXXX_yyyy_yyyy_nnn, so characters 12 to 20 hold
            ' the year.
            Using c As New MySqlConnection(server)
                c.Open()
                Dim r As MySqlDataReader = New MySqlCommand("show databases like 'payroll%'", c).ExecuteReader
                While r.Read
                    If Mid(r(0), 12, 9) = MDIParent1.txt_year.Text.Replace("-", "_") Then dbs.Add(r(0))
                End While
                r.Close()
            End Using
        Else
            dbs.Add(CURRENT_DATABASE)
        End If

        Dim progress As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        Try
            Dim fol As String = Path.Combine(Path.GetTempPath(), Format(Now, "dd-MM-yyyy_HH-mm-ss"))
            Directory.CreateDirectory(fol)
            For i As Integer = 0 To dbs.Count - 1
                Dim c_name As String
                Using c As New MySqlConnection(server & "database=" & dbs(i))
                    c.Open()
                    c_name = Convert.ToString(New MySqlCommand("select c_name from firm_detail", c).ExecuteScalar)
                End Using
                For Each ch As Char In Path.GetInvalidFileNameChars
                    c_name = c_name.Replace(ch, " ")
                Next
                Dim bak As New MySqlBackup(server & "database=" & dbs(i))
                bak.ExportInfo.FileName = Path.Combine(fol, c_name & "_~_" & dbs(i) & ".sql")
                bak.Export()
                progress.UpdateProgress(Math.Round((i + 1) * 100 / dbs.Count), "Backup is " & Math.Round((i + 1) * 100 / dbs.Count) & "% Complete...")
            Next

            Dim folder As String = Path.Combine(Application.StartupPath, "Star Accounts Backup")
            Directory.CreateDirectory(folder)
            Dim zip_name As String = Path.Combine(folder, "StarAccounts" & Format(Now, "_dd-MM-yyyy_HH-mm-ss") & ".zip")
            Using zip As New ZipFile()
                zip.AddDirectory(fol)
                zip.Save(zip_name)
            End Using
            Directory.Delete(fol, True)
            progress.Close()
            MsgBox("Backup Completed" & vbCrLf & zip_name, MsgBoxStyle.Information)
            Me.Close()
        Catch ex As Exception
            progress.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
