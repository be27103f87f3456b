Imports System.Data
Imports System
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports EXCEL = Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control here is declared WithEvents, so handlers bound with a Handles clause follow
    ''' the field. Assigning a new object to one of these fields detaches those handlers from the
    ''' old object and attaches them to the new one. Renaming a field breaks each Handles clause
    ''' that names it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EPFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents e1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EFillingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents f1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' The status strip shows the current employer, year and date. Code that switches employer or
    ''' year must also update these labels, or the bar keeps showing the previous selection.
    ''' </summary>
    Friend WithEvents Employee As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txt_employee As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txt_year As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txt_date As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ESIFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EPFFORMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ep1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txt_employer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sep As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sep3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents m3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r6444 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents f2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ep4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ep2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ep5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ep3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents e3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents r2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rj1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Holds the reader for the licence lookup in the Load handler. It is closed there before the
    ''' connection it reads from is closed.
    ''' </summary>
    Dim reader As MySqlDataReader

    Private m_result As String
    Private r As String
    Private j As String
    Private l As String
    Private fn As String
    Private sexx As String
    Private rel As String
    Private date_of_birth As String
    Dim scma_tmp As String
    Dim File As String
    Dim fol As String
    ''' <summary>
    ''' These four values are copied from the application settings when the form instance is built,
    ''' so a setting changed later is seen only by a new instance.
    ''' </summary>
    Dim ftp_path As String = My.Settings.FtpPath
    Dim ftp_path_main As String = My.Settings.FtpPathMain
    Dim ftp_username As String = My.Settings.FtpUser
    Dim ftp_password As String = My.Settings.FtpPassword

    ''' <summary>
    ''' Both startup dialogs must return OK before anything else runs. After that the handler sets
    ''' the licence defaults, looks up this machine's licence, applies the menu rules and opens the
    ''' two starting child windows.
    ''' </summary>
    Private Sub MDIParent1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' OrElse stops at the first dialog that is not OK, so the login dialog appears only after
        ' the database dialog succeeds. Closing here runs FormClosing, which then skips the exit
        ' question because a dialog result is not OK.
        If connect_database.ShowDialog() <> DialogResult.OK OrElse login.ShowDialog() <> DialogResult.OK Then
            Me.Close()
            Exit Sub
        End If
        ' The licence recorded by unlock_with_year for this machine; without one the program runs as DEMO.
        ShowDriveInfo()
        ' The defaults are set before the lookup, so a failed connection or a missing licence row
        ' leaves the program as DEMO with SYS_VerDet at "Full Version".
        ' version_detail_disable_menu then enables every dropdown item.
        Licensed_To = "DEMO"
        DEMO_Name = "DEMO"
        SYS_VerDet = "Full Version"
        ' connection_unlock replaces the shared conn with one on the paylog database. On failure
        ' it shows its own messages and returns False, and the defaults above stay.
        If connection_unlock() Then
            ' The rows are ordered by from_date descending and only the first is read, so the
            ' newest licence row for this drive serial is the one used.
            cmd = New MySqlCommand("select name, to_date, verdet from unlock_soft where drive_serial=@drive_serial order by from_date desc", conn)
            cmd.Parameters.AddWithValue("@drive_serial", HD_Serial)
            reader = cmd.ExecuteReader
            If reader.Read Then
                Licensed_To = reader("name").ToString
                DEMO_Name = Licensed_To
                ' to_date and verdet are stored encrypted. Decrypt returns "cannotencript" for
                ' text it cannot read. That marker is not a date, so the conversion on this line
                ' throws. As a verdet value it falls into the Case Else of
                ' version_detail_disable_menu, which disables every dropdown item.
                d2.Value = Convert.ToDateTime(Decrypt(reader("to_date").ToString))
                SYS_VerDet = Decrypt(reader("verdet").ToString)
            End If
            ' The reader must be closed before its connection. conn is left closed, so later code
            ' has to open one of the connection functions again before it queries.
            reader.Close()
            conn.Close()
        End If
        ' This must run after Licensed_To and SYS_VerDet are set, because it reads both to decide
        ' which menu items are enabled.
        version_detail_disable_menu()
        ' The date is written as day, short month name and four-digit year, for example
        ' 05/Mar/2024.
        txt_date.Text = Format(Now, "dd/MMM/yyyy")
        tool_strip_from.MdiParent = Me
        tool_strip_from.Show()
        select_year.MdiParent = Me
        select_year.Show()
    End Sub

    ''' <summary>
    ''' The exit question is asked only when both startup dialogs returned OK, so a close caused by
    ''' a cancelled dialog exits at once. Exit Sub comes before conn.Close, so answering No leaves
    ''' the connection as it was.
    ''' </summary>
    Private Sub MDIParent1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If connect_database.DialogResult = DialogResult.OK AndAlso login.DialogResult = DialogResult.OK Then
            If MsgBox("Do You Want To Exit ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        conn.Close()
    End Sub

    ''' <summary>
    ''' Rewrites the date label each time the parent gets focus, so a session that runs past
    ''' midnight shows the new day.
    ''' </summary>
    Private Sub MDIParent1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        txt_date.Text = Format(Now, "dd/MMM/yyyy")
    End Sub

    ''' <summary>
    ''' KeyData is the whole key combination. Escape with a modifier held does not match, and Alt+X
    ''' needs exactly Alt with X. Alt+X goes through Me.Close, so the FormClosing question still
    ''' applies.
    ''' </summary>
    Private Sub MDIParent1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape AndAlso Me.ActiveMdiChild IsNot Nothing Then
            ' Only the active child window is closed; with no child open, Escape does nothing
            ' here.
            Me.ActiveMdiChild.Close()
        ElseIf e.KeyData = (Keys.X Or Keys.Alt) Then
            Me.Close()
        End If
    End Sub

End Class
