' Restores MySQL schemas from a zipped backup that the user picks. The browse handler extracts the
' zip into a time-named folder under Temp. It lists each extracted .sql file in the grid, using
' values cut from the entry and zip names, and swaps the compact first panel for the grid panel.
' The restore button sends each ticked row to restoreDB_2, which creates the schema and imports
' the file with MySqlBackup using settings read from connect_database. Afterwards the form closes
' and select_employer is reopened inside MDIParent1.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient
Imports Ionic
Imports Ionic.Zip

Public Class restore
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
        ' The theme is applied to both panels as well as to the form itself.
        set_theme_in_forms(pnl1)
        set_theme_in_forms(pnl2)
    End Sub

    Private Sub restore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        dtg_cash.Visible = True
        btn_brs.Text = "Select .zip File"
        pnl1.Visible = True
        pnl2.Visible = False
        ' A height of 118 shows only pnl1; the grid view uses 550 and Button2 returns to this
        ' height.
        Me.Size = New Size(800, 118)
        dtg_cash.Columns(0).Width = 100
        dtg_cash.Columns(3).Width = 400

    End Sub

    Private Sub btn_brs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_brs.Click
        Dim OpenFile As New OpenFileDialog
        OpenFile.Title = "Open Database Backup"
        OpenFile.Filter = "Zip File| *.zip"
        OpenFile.InitialDirectory = Application.StartupPath & "/Star Accounts Backup"
        ' The dialog result is not checked, so a cancelled dialog leaves FileName empty and any
        ' resulting exception is swallowed by the empty Catch below.
        OpenFile.ShowDialog()
        TextBox1.Text = OpenFile.FileName
        ' If there is no separator the index is -1, and Mid then starts at 1 and keeps the whole
        ' text.
        Dim lastSlashIndex As Integer = TextBox1.Text.LastIndexOf(Path.DirectorySeparatorChar)
        ' Mid is 1-based, so +2 starts just after the last path separator.
        Dim result As String = Mid$(TextBox1.Text, lastSlashIndex + 2)

        Try

            dtg_cash.Visible = True
            Dim folderPath As String = Environment.GetEnvironmentVariable("Temp")
            folderPath = folderPath & "\" & Format(Now, "dd-MM-yyyy_hh-mm-ss")
            Using zip As ZipFile = ZipFile.Read(TextBox1.Text)
                Directory.CreateDirectory(folderPath)
                ' The trailing separator keeps the prefix test from matching a sibling folder
                ' whose name merely starts the same way.
                Dim baseFull As String = Path.GetFullPath(folderPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
                For Each entry As ZipEntry In zip
                    Dim targetPath As String = Path.GetFullPath(Path.Combine(folderPath, entry.FileName))
                    ' Entries whose resolved path falls outside the extraction folder are skipped,
                    ' not extracted.
                    If Not targetPath.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) Then
                        Continue For
                    End If
                    entry.Extract(folderPath)
                Next
            End Using
            Dim folder As New DirectoryInfo(folderPath)
            ' The pattern also matches names with text after ".sql".
            Dim fileList As FileInfo() = folder.GetFiles("*.sql*")
            dtg_cash.Rows.Clear()
            For Each file As FileInfo In fileList
                Dim filename As String = file.Name
                ' sc is 0-based, so Mid(filename, 1, sc) returns exactly the text before "_~_":
                ' for "abc_~_x.sql", sc is 3 and the result is "abc". Without the marker sc is -1,
                ' Mid raises, and listing stops in the Catch.
                Dim sc As Integer = filename.IndexOf("_~_")
                Dim sc_name As String = Mid(filename, 1, sc)
                Dim rev As String = StrReverse(filename)
                ' In the reversed name the first "_" is the original's last one, and starting two
                ' past it takes the 9 characters just before that underscore. Reversing them back
                ' and changing "_" to "-" turns "..._01_02_03_tail.sql" into "-01-02-03".
                Dim filename1 As String = StrReverse(Mid(rev, rev.IndexOf("_") + 2, 9)).Replace("_", "-")
                ' Both values come from the zip's own name, so every row gets the same ones.
                Dim svalue As String = Mid(result, 14, 10)
                Dim tvalue As String = Mid(result, 25, 5).Replace("-", ":")
                dtg_cash.Rows.Add()
                ' For sc = 3 the 1-based start is 7, the first character after "_~_", and at most
                ' 24 characters are taken.
                Dim f_name As String = Mid(filename, sc + 4, 24)
                ' Button1 later passes this column-1 value, not the column-3 prefix, as the schema
                ' name.
                dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(1).Value = f_name
                dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(2).Value = folderPath & "\" & filename
                dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(3).Value = sc_name
                dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(4).Value = filename1
                dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(5).Value = svalue
                dtg_cash.Rows(dtg_cash.Rows.Count - 1).Cells(6).Value = tvalue
            Next
            pnl1.Visible = False
            pnl2.Visible = True
            Me.Size = New Size(800, 550)
            ' The form is moved to the top so that the 550-pixel height fits.
            Me.Location = New Point(Me.Location.X, 0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub dtg_cash_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellClick
        If e.ColumnIndex = 0 Then
            ' CBool of an unset cell is False, so the first click ticks the row.
            dtg_cash.CurrentCell.Value = Not CBool(dtg_cash.CurrentCell.Value)
        End If
    End Sub

    Private Sub dtg_cash_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_cash.CellContentClick

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            dtg_cash.Rows(i).Cells(0).Value = True
        Next

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            ' Setting 0 instead of False still compares unequal to -1 and 1, so the restore loop
            ' skips these rows.
            dtg_cash.Rows(i).Cells(0).Value = 0
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pnl1.Visible = True
        pnl2.Visible = False
        Me.Size = New Size(800, 118)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim formProgress As ProgressWaitForm
        formProgress = ProgressWaitForm.ShowProgress(Me)
        Dim progress_iteration As Double
        Dim progress_value As Double = 5
        ' With 5 rows each step is 95/4 = 23.75, so progress reaches 100 at the fourth row and is
        ' clamped after that. With one row the divisor is 0, the Double step becomes infinity, and
        ' the clamp caps it at 100.
        progress_iteration = 95 / (Val(dtg_cash.Rows.Count - 1))

        ' The shared conn is used by restoreDB_2's CREATE SCHEMA and is closed after the loop.
        connection_cmp()
        For i As Integer = 0 To dtg_cash.Rows.Count - 1
            ' Select All stores True (-1) in the cell, so both -1 and 1 count as ticked.
            If dtg_cash.Rows(i).Cells(0).Value = -1 Or dtg_cash.Rows(i).Cells(0).Value = 1 Then
                Dim filename As String = dtg_cash.Rows(i).Cells(2).Value
                Dim sc_name As String = dtg_cash.Rows(i).Cells(1).Value
                restoreDB_2(filename, sc_name)
            End If
            ' The bar advances for every row, whether or not it is ticked.
            progress_value += progress_iteration
            If progress_value > 100 Then progress_value = 100
            formProgress.UpdateProgress(CInt(Math.Round(progress_value)), "Restoring Database is " & Math.Round(progress_value) & "% Complete...")
        Next

        conn.Close()
        formProgress.Close()
        MsgBox("Database Restore Completed", MsgBoxStyle.Information)
        Me.Close()
        ' select_employer is closed and shown again as an MDI child, with the employer text
        ' cleared.
        select_employer.Close()
        MDIParent1.txt_employer.Text = ""
        select_employer.MdiParent = MDIParent1
        select_employer.Show()
    End Sub

    Sub restoreDB_2(ByVal file1 As String, ByVal sc1 As String)
        ' Backticks are doubled so the name stays a single quoted identifier, and Nothing becomes
        ' an empty name.
        Dim b As New MySqlCommand("CREATE SCHEMA IF NOT EXISTS `" & If(sc1, "").Replace("`", "``") & "`", conn)
        b.ExecuteNonQuery()
        Dim csb As New MySqlConnectionStringBuilder()
        csb("server") = connect_database.txt_Server.Text
        csb("port") = MyPort
        csb("user id") = connect_database.txt_user.Text
        csb("password") = connect_database.txt_pass.Text
        csb("database") = If(sc1, "")
        ' The shared BAKCONNSTRING is overwritten on every call, so it holds the last schema
        ' restored.
        BAKCONNSTRING = csb.ConnectionString
        Dim conStr As String = BAKCONNSTRING
        Dim bk As New MySqlBackup(conStr)
        bk.ImportInfo.FileName = file1
        ' The file's statements run against the schema named in the connection string.
        bk.Import()
    End Sub

End Class
