Imports System.Net
Imports System.IO
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports mshtml

Public Class Upload_ecr
    ''' <summary>
    ''' Every database method in this form replaces this shared command before running it, and the
    ''' reader field below holds that command's open result until it is closed.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath + "\ESI.txt"
    Dim rich As New RichTextBox

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
        set_theme_in_forms(Panel2)
    End Sub

    ''' <summary>
    ''' Set only when the database connection fails on load, so that closing the form then skips the
    ''' logout routine, which queries the database.
    ''' </summary>
    Dim conn_failed As Boolean = False
    ''' <summary>
    ''' Closing the form runs the same reset as Logout, unless the connection failed on load.
    ''' </summary>
    Private Sub Upload_ecr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not conn_failed Then btn_logout_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Either closes the form when no connection can be made, or prefills the saved portal
    ''' credentials and puts the form into its logged-out state.
    ''' </summary>
    Private Sub Upload_ecr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False
        If connection() = False Then
            conn_failed = True
            Me.Close()
        Else
            ' The year limits are set before the month index changes, because changing the index
            ' runs cmb_from_month_SelectedIndexChanged, which assigns nud_year.Value, and that
            ' value must fall within this range.
            nud_year.Maximum = Today.Date.Year
            nud_year.Minimum = 2000
            ' The selected index is used as the month number: in April the index becomes 4, and
            ' btn_browse_Click later sends it as "04".
            cmb_from_month.SelectedIndex = Today.Date.Month
            ' Portal credentials are kept in the login table as a single row of type PF, which
            ' this form reads, deletes and re-inserts.
            cmd = New MySqlCommand("select * from login where type=@type", conn)
            cmd.Parameters.AddWithValue("@type", "PF")
            ' When the form is opened from text_file, its month choice overrides today's month.
            If FORMVAR = "Upload_ecr" Then
                cmb_from_month.Text = text_file.cmb_month.Text
            End If

            reader = cmd.ExecuteReader
            If reader.Read = True Then
                TextBox1.Text = reader("name")
                ' The stored password is encrypted by btn_show_Click and read back through
                ' saved_pass.
                TextBox2.Text = saved_pass(reader("pass"))
                CheckBox1.Checked = True
            End If
            reader.Close()
            ' These settings match the reset in btn_logout_Click: the small window, a masked
            ' password, a blank page and a Login button.
            Me.Size = New Size(526, 285)
            TextBox2.UseSystemPasswordChar = True
            WebBrowser1.Navigate("about:blank")
            Panel2.Visible = False
            TextBox3.Text = ""
            btn_show.Text = "Login"
            btn_logout.Visible = False
            Me.Size = New Size(526, 285)
        End If
    End Sub


    ''' <summary>
    ''' Works only on the ECR upload page: it writes the two-digit month and the year into the page
    ''' fields, clicks the file input so the user can pick a file, and copies the chosen path into
    ''' TextBox3.
    ''' </summary>
    Private Sub btn_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_browse.Click
        Try
            If WebBrowser1.LocationURL = "http://esewa.epfoservices.in/upload_ecr_latest.php" Then
                WebBrowser1.Document.GetElementById("month").SetAttribute("Value", Format(cmb_from_month.SelectedIndex, "00"))
                WebBrowser1.Document.GetElementById("year").SetAttribute("Value", nud_year.Value)
                WebBrowser1.Document.GetElementById("ecr").InvokeMember("Click")
                TextBox3.Text = WebBrowser1.Document.GetElementById("ecr").GetAttribute("Value")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        
    End Sub
    ''' <summary>
    ''' Clicks the "ecr" input of the page's first form through the mshtml object model, as
    ''' btn_browse_Click does through the managed document.
    ''' </summary>
    Private Sub open_dialog1()
        Dim form As HTMLFormElement = GetCurrentWebForm()
        Dim element As HTMLInputElement = form.item("ecr", 0)
        element.click()
    End Sub
    Private Sub open_path1()

    End Sub

    ''' <summary>
    ''' Returns the first form of the loaded page, or Nothing when the page has no form or its
    ''' document cannot be read as an mshtml document.
    ''' </summary>
    Private Function GetCurrentWebForm() As HTMLFormElement
        Dim form As HTMLFormElement
        Try
            If GetCurrentWebDoc.forms.length > 0 Then
                form = DirectCast(GetCurrentWebDoc.forms.item(0), HTMLFormElement)
            Else
                form = Nothing
            End If
        Catch ex As Exception
            form = Nothing
        End Try
        Return form
    End Function
    ''' <summary>
    ''' Any failure to cast the browser document gives Nothing rather than an exception.
    ''' </summary>
    Private Function GetCurrentWebDoc() As mshtml.HTMLDocument
        Dim doc As mshtml.HTMLDocument
        Try
            doc = DirectCast(WebBrowser1.Document, mshtml.HTMLDocument)
        Catch ex As Exception
            doc = Nothing
        End Try
        Return doc
    End Function

    ''' <summary>
    ''' The button caption picks the action. Login stores or clears the PF credentials according to
    ''' CheckBox1 and then opens the portal home page, where the DocumentComplete handler fills in
    ''' and submits the form. Upload clicks the page's upload element.
    ''' </summary>
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        Try
            If check_internet_connection() = False Then
                MessageBox.Show("Please Connect To Internet First")
                Exit Sub
            End If
            If btn_show.Text = "Login" Then
                If CheckBox1.Checked = True Then
                    ' The old row is deleted first, so at most one PF row exists after saving.
                    cmd = New MySqlCommand("delete from login where type=@type", conn)
                    cmd.Parameters.AddWithValue("@type", "PF")
                    cmd.ExecuteNonQuery()
                    cmd = New MySqlCommand("insert into login (name,pass,type) values (@name,@pass,@type)", conn)
                    cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
                    cmd.Parameters.AddWithValue("@pass", Encrypt(Trim(TextBox2.Text)))
                    cmd.Parameters.AddWithValue("@type", "PF")
                    cmd.ExecuteNonQuery()
                Else
                    cmd = New MySqlCommand("delete from login where type=@type", conn)
                    cmd.Parameters.AddWithValue("@type", "PF")
                    cmd.ExecuteNonQuery()
                End If
                WebBrowser1.Navigate("http://esewa.epfoservices.in/")
                Label6.Text = "http://esewa.epfoservices.in/"
            ElseIf btn_show.Text = "Upload" Then
                If WebBrowser1.LocationURL = "http://esewa.epfoservices.in/upload_ecr_latest.php" Then
                    WebBrowser1.Document.GetElementById("upload").click()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns to the logged-out state and reloads any stored credentials. It is also called from
    ''' FormClosing.
    ''' </summary>
    Private Sub btn_logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logout.Click
        WebBrowser1.Navigate("about:blank")
        Label6.Text = "about:blank"
        Panel2.Visible = False
        TextBox3.Text = ""
        btn_show.Text = "Login"
        btn_logout.Visible = False
        cmd = New MySqlCommand("select * from login where type=@type ", conn)
        cmd.Parameters.AddWithValue("@type", "PF")
        reader = cmd.ExecuteReader
        If reader.Read = True Then
            TextBox1.Text = reader("name")
            TextBox2.Text = saved_pass(reader("pass"))
            CheckBox1.Checked = True
        End If
        reader.Close()
        Me.Size = New Size(526, 285)
    End Sub

    ''' <summary>
    ''' Reports a connection as available when a request to a public website gets any response; any
    ''' exception, such as a timeout or DNS failure, gives False.
    ''' </summary>
    Private Function InternetConnection() As Boolean
        Dim myWebRequest As WebRequest

        myWebRequest = WebRequest.Create("http://www.google.com/")

        Try
            Dim myWebResponse As WebResponse = myWebRequest.GetResponse()
            myWebResponse.Close()
            myWebRequest = Nothing
            Return True
        Catch ex As System.Exception
            myWebRequest = Nothing
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checking this opens the panel that asks for the application user's password before TextBox2
    ''' may be shown unmasked. The user name is taken from the login form.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            pnl_pass.Visible = True
            pnl_pass.Dock = DockStyle.Fill
            txt_name.Text = login.txt_name.Text
        Else
            TextBox2.UseSystemPasswordChar = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        

  
    End Sub

    ''' <summary>
    ''' Cancels the password check. Unchecking CheckBox2 then masks TextBox2 again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pnl_pass.Visible = False
        CheckBox2.Checked = False
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The password is compared case-insensitively and with surrounding spaces ignored, so "
        ' Secret" matches "secret".
        cmd = New MySqlCommand("select password from paydyn.create_user where name=@name", conn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        reader = cmd.ExecuteReader
        If Not reader.Read OrElse Trim(LCase(reader(0))) <> Trim(LCase(txt_pre_pass.Text)) Then
            MsgBox("Invalid Password", MsgBoxStyle.Critical)
            txt_pre_pass.Focus()
            TextBox2.UseSystemPasswordChar = True
            ' The reader is closed on both paths because the shared connection allows only one
            ' open reader, and the next query on it would fail otherwise.
            reader.Close()
            Exit Sub
        End If
        reader.Close()
        pnl_pass.Visible = False
        ' Unmasks the portal password only after the check has passed.
        TextBox2.UseSystemPasswordChar = False
        txt_pre_pass.Text = ""
       
    End Sub

    Private Sub WebBrowser1_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles WebBrowser1.ProgressChange
        pbar.Maximum = e.progressMax
        ' The value is clamped to the bar's range, because assigning a value outside it throws.
        ' With a maximum of 100, a progress of 150 shows as 100 and a negative progress shows as
        ' the minimum.
        pbar.Value = Math.Max(pbar.Minimum, Math.Min(e.progress, pbar.Maximum))
    End Sub

    ' Set when the portal's login form has been sent, until the next page shows the outcome.
    Dim login_sent As Boolean = False

    ''' <summary>
    ''' Runs once a page has loaded. The portal's login page gets the user name and password above
    ''' and is sent; when it comes back instead of the next page the login was refused, and Login
    ''' starts over. Signed in, the browser goes on to the ECR upload page, which turns on the
    ''' browse panel, Upload and Logout.
    ''' </summary>
    Private Sub WebBrowser1_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBrowser1.DocumentComplete
        Label6.Text = WebBrowser1.LocationURL
        Select Case WebBrowser1.LocationURL
            Case "about:blank"
                login_sent = False
            Case "http://esewa.epfoservices.in/"
                ' AndAlso skips portal_login when a login was already sent, so a returning login
                ' page clears the flag instead of submitting again. The flag then records whether
                ' portal_login reported a submit.
                login_sent = Not login_sent AndAlso portal_login(GetCurrentWebForm(), Trim(TextBox1.Text), Trim(TextBox2.Text))
            Case "http://esewa.epfoservices.in/upload_ecr_latest.php"
                Panel2.Visible = True
                btn_show.Text = "Upload"
                btn_logout.Visible = True
            Case Else
                ' Any other page after a submitted login counts as a successful sign-in.
                If login_sent Then
                    login_sent = False
                    WebBrowser1.Navigate("http://esewa.epfoservices.in/upload_ecr_latest.php")
                End If
        End Select
    End Sub

    Private Sub cmb_from_month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_from_month.SelectedIndexChanged
        ' The year text is split on "-": months 4 to 12 take the first part and months 0 to 3 take
        ' the second. With "2019-2020", index 5 gives 2019 and index 2 gives 2020.
        Dim year() As String = MDIParent1.txt_year.Text.Split("-")
        If cmb_from_month.SelectedIndex > 3 And cmb_from_month.SelectedIndex <= 12 Then
            nud_year.Value = CDec(year(0))
        Else
            nud_year.Value = CDec(year(1))
        End If
    End Sub
    ''' <summary>
    ''' Counts timer ticks. It is never reset, so if the timer is enabled again later it skips
    ''' straight to the upload click.
    ''' </summary>
    Dim tick As Integer = 0

    ''' <summary>
    ''' The first tick pastes the clipboard with Ctrl+V and sends Alt+O to the active window. The
    ''' next tick clicks the page's upload element and stops the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If tick = 0 Then
            SendKeys.SendWait("^v")
            SendKeys.SendWait("%(o)")
            tick += 1
        Else
            WebBrowser1.Document.GetElementById("upload").click()
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub WebBrowser1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser1.Enter

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        
    End Sub
End Class
