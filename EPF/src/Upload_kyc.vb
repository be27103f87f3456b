Imports System.IO
Imports MySql.Data.MySqlClient
Imports mshtml
Partial Public Class Upload_kyc
    ''' <summary>
    ''' Each database handler replaces this command with a new MySqlCommand on the shared connection
    ''' conn, so it holds no parameters from one query to the next.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Shared by every query that reads the saved login and by the password check. Each handler
    ''' closes it before it returns, because the MySQL connector lets a connection have only one
    ''' open reader at a time.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath + "\ESI.txt"
    Dim rich As New RichTextBox

    Public Sub New()
        InitializeComponent()
        ' WebBrowser1_DocumentComplete has no Handles clause, so it is wired here. Without this
        ' line the portal login and the change to the upload or listing page never happen.
        AddHandler WebBrowser1.DocumentComplete, AddressOf WebBrowser1_DocumentComplete
    End Sub

    ''' <summary>
    ''' Set by Load when the database connection cannot be opened. FormClosing then skips the
    ''' logout, because logout reads the saved login from the database.
    ''' </summary>
    Dim conn_failed As Boolean = False
    Private Sub Upload_kyc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' On every close after a good connection, the form signs out of the portal and resets the
        ' login screen, the same as pressing Logout.
        If Not conn_failed Then btn_logout_Click(sender, e)
    End Sub

    Private Sub Upload_kyc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is a shared property, so it turns off the cross-thread check for every control in
        ' the process, not only this form.
        Control.CheckForIllegalCrossThreadCalls = False
        If connection() = False Then
            conn_failed = True
            ' Closing here raises FormClosing, which sees conn_failed set and does no logout.
            Me.Close()
        Else

            ' REPORTVAR picks the mode. Both modes build the same compact login screen with Login
            ' as the button text, and differ only in the window title.
            If REPORTVAR = "employee's_uan_no" Then
                Me.Text = "Listing The Emoployees's UAN Number"
                cmd = New MySqlCommand("select * from login where type=@type", conn)
                cmd.Parameters.AddWithValue("type", "KYC")
                reader = cmd.ExecuteReader
                ' Only the first saved KYC row is read. With no row, the name, password and
                ' remember box keep their current values.
                If reader.Read Then
                    TextBox1.Text = reader.Item("name")
                    ' The stored value goes through saved_pass before it is shown. btn_show_Click
                    ' stores it through Encrypt, so the two must stay matched.
                    TextBox2.Text = saved_pass(reader.Item("pass"))
                    CheckBox1.Checked = True
                End If
                reader.Close()
                TextBox2.UseSystemPasswordChar = True
                ' Loading about:blank makes DocumentComplete clear login_sent, so the next load of
                ' the portal's home page submits the login.
                WebBrowser1.Navigate("about:blank")
                Panel2.Visible = False
                TextBox3.Text = ""

                btn_show.Text = "Login"
                btn_logout.Visible = False
                Me.Size = New System.Drawing.Size(526, 285)
                LinkLabel1.Visible = False
            End If

            If REPORTVAR = "Upload_kyc" Then
                Me.Text = "Upload KYC"
                cmd = New MySqlCommand("select * from login where type=@type  ", conn)
                cmd.Parameters.AddWithValue("@type", "KYC")
                reader = cmd.ExecuteReader
                If reader.Read Then
                    TextBox1.Text = reader.Item("name")
                    TextBox2.Text = saved_pass(reader.Item("pass"))
                    CheckBox1.Checked = True
                End If
                reader.Close()
                LinkLabel1.Visible = False
                Me.Size = New System.Drawing.Size(526, 285)
                TextBox2.UseSystemPasswordChar = True
                WebBrowser1.Navigate("about:blank")
                Panel2.Visible = False
                TextBox3.Text = ""

                btn_show.Text = "Login"
                btn_logout.Visible = False
                Me.Size = New System.Drawing.Size(526, 285)
            End If
        End If
    End Sub

    Private Sub btn_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_browse.Click
        Try
            If REPORTVAR = "Upload_kyc" Then
                ' Acts only while the browser is on the upload page. On any other page, the button
                ' does nothing.
                If WebBrowser1.LocationURL = "https://employerclaims.epfoservices.in/upload_kyc_text_file.php" Then

                    'Click the page's own file button so its file dialog opens
                    WebBrowser1.Document.GetElementById("kyc").click()
                    ' The path is read back from the page's own file field, so TextBox3 shows the
                    ' file the page's form will send.
                    Me.TextBox3.Text = WebBrowser1.Document.GetElementById("kyc").GetAttribute("Value").ToString
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub open_dialog1()
        ' Works on the first form of the loaded page, found through GetCurrentWebForm, and on its
        ' field named kyc.
        Dim kyc As HTMLInputElement = ((CType(GetCurrentWebForm(), DispHTMLFormElement)).item("kyc", 0))
        kyc.click()
        Me.TextBox3.Text = CType(GetCurrentWebForm(), DispHTMLFormElement).item("kyc").value
    End Sub

    Private Sub open_path1()
        ' Label4 and Label5 take the time just before and just after the run of keystrokes.
        Me.Label4.Text = Date.Now
        ' The keys go to whichever window has focus, expected to be the file dialog's name box.
        ' The backspaces clear what is there, Ctrl+V pastes the clipboard, and Alt+O confirms.
        ' SendWait waits until each sequence has been processed before the page's upload button is
        ' clicked.
        SendKeys.SendWait("{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}{BS}")
        Me.Label5.Text = Date.Now
        SendKeys.SendWait("^v")
        SendKeys.SendWait("%(o)")
        WebBrowser1.Document.GetElementById("upload").click()
    End Sub

    Private Function GetCurrentWebForm() As HTMLFormElement
        Dim currentwebform As HTMLFormElement
        Try
            ' A failed cast or a missing document raises an error here. The Catch turns it into
            ' Nothing, as it does when the page has no form.
            If CType(GetCurrentWebDoc(), DispHTMLDocument).forms.length > 0 Then
                currentwebform = CType(GetCurrentWebDoc(), DispHTMLDocument).forms.item(0)
            Else
                currentwebform = Nothing
            End If
        Catch ex As Exception
            currentwebform = Nothing
        End Try
        Return currentwebform
    End Function

    ''' <summary>
    ''' Returns the control's current document, or Nothing if reading it fails. GetCurrentWebForm
    ''' and LinkLabel1_LinkClicked build on it.
    ''' </summary>
    Private Function GetCurrentWebDoc() As HTMLDocument
        Dim currentwebdoc As HTMLDocument
        Try
            currentwebdoc = WebBrowser1.Document
        Catch ex As Exception
            currentwebdoc = Nothing
        End Try
        Return currentwebdoc
    End Function

    ''' <summary>
    ''' The button's text holds the state. Login saves or clears the stored login and opens the
    ''' portal, and DocumentComplete then signs in. Upload, set once the upload page loads, submits
    ''' that page.
    ''' </summary>
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        If REPORTVAR = "employee's_uan_no" Then
            ' The internet check runs before anything is saved or any page is loaded.
            If check_internet_connection() = False Then
                MessageBox.Show("Please Connect To Internet First")
                Exit Sub
            End If
            If btn_show.Text = "Login" Then
                ' With Remember checked, the old KYC row is deleted before the new one is
                ' inserted, so this code never leaves more than one. With it unchecked, the delete
                ' alone drops any saved login.
                If CheckBox1.Checked = True Then
                    cmd = New MySqlCommand("delete from login where type=@type  ", conn)
                    cmd.Parameters.AddWithValue("@type", "KYC")
                    cmd.ExecuteNonQuery()

                    cmd = New MySqlCommand("insert into login (name,pass,type) values (@name,@pass,@type)", conn)
                    cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
                    cmd.Parameters.AddWithValue("@pass", Encrypt(Trim(TextBox2.Text)))
                    cmd.Parameters.AddWithValue("@type", "KYC")
                    cmd.ExecuteNonQuery()
                Else
                    cmd = New MySqlCommand("delete from login where type=@type  ", conn)
                    cmd.Parameters.AddWithValue("@type", "KYC")
                    cmd.ExecuteNonQuery()
                End If
                ' Only starts the load. The name and password are entered by
                ' WebBrowser1_DocumentComplete once the home page has loaded.
                WebBrowser1.Navigate("https://employerclaims.epfoservices.in/")
                Label6.Text = "https://employerclaims.epfoservices.in/"
            End If
        End If


        ' Only this mode has an Upload state. In the UAN mode, the button does nothing once its
        ' text is no longer Login.
        If REPORTVAR = "Upload_kyc" Then
            If check_internet_connection() = False Then
                MessageBox.Show("Please Connect To Internet First")
                Exit Sub
            End If
            If btn_show.Text = "Login" Then
                If CheckBox1.Checked = True Then
                    cmd = New MySqlCommand("delete from login where type=@type ", conn)
                    cmd.Parameters.AddWithValue("@type", "KYC")
                    cmd.ExecuteNonQuery()

                    cmd = New MySqlCommand("insert into login (name,pass,type) values (@name,@pass,@type)", conn)
                    cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
                    cmd.Parameters.AddWithValue("@pass", Encrypt(Trim(TextBox2.Text)))
                    cmd.Parameters.AddWithValue("@type", "KYC")
                    cmd.ExecuteNonQuery()
                Else
                    cmd = New MySqlCommand("delete from login where type=@type ", conn)
                    cmd.Parameters.AddWithValue("@type", "KYC")
                    cmd.ExecuteNonQuery()
                End If
                WebBrowser1.Navigate("https://employerclaims.epfoservices.in/")
                Label6.Text = "https://employerclaims.epfoservices.in/"

            Else
                If btn_show.Text = "Upload" Then
                    ' The page's upload button is clicked only while the upload page is the one
                    ' loaded.
                    If WebBrowser1.LocationURL = "https://employerclaims.epfoservices.in/upload_kyc_text_file.php" Then
                        WebBrowser1.Document.GetElementById("upload").click()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Logging out loads the portal's logout address and waits for it through wait_for_browser. It
    ''' then returns to about:blank, which clears login_sent for the next login.
    ''' </summary>
    Private Sub btn_logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logout.Click
        If REPORTVAR = "employee's_uan_no" Then
            Label6.Text = "https://employerclaims.epfoservices.in/upload_kyc_text_file.php?doLogout=true"
            WebBrowser1.Navigate("https://employerclaims.epfoservices.in/upload_kyc_text_file.php?doLogout=true")
            wait_for_browser(WebBrowser1)
            WebBrowser1.Navigate("about:blank")
        End If
        If REPORTVAR = "Upload_kyc" Then
            Label6.Text = "https://employerclaims.epfoservices.in/upload_kyc_text_file.php?doLogout=true"
            WebBrowser1.Navigate("https://employerclaims.epfoservices.in/upload_kyc_text_file.php?doLogout=true")
            wait_for_browser(WebBrowser1)
            WebBrowser1.Navigate("about:blank")
        End If
        ' After logout, the form returns to the same compact login state that Load sets up.
        Panel2.Visible = False
        TextBox3.Text = ""

        btn_show.Text = "Login"
        btn_logout.Visible = False
        cmd = New MySqlCommand("select * from login where type=@type  ", conn)
        cmd.Parameters.AddWithValue("@type", "KYC")
        reader = cmd.ExecuteReader
        ' The saved login is read again so the fields show it for the next Login. If nothing is
        ' saved, what the user typed stays in place.
        If reader.Read Then
            TextBox1.Text = reader.Item("name")
            TextBox2.Text = saved_pass(reader.Item("pass"))
            CheckBox1.Checked = True
        End If
        reader.Close()
        Me.Size = New System.Drawing.Size(526, 285)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Checking the box asks for the program user's own password before the portal password is
        ' shown. The name is taken from the login form's txt_name.
        If CheckBox2.Checked = True Then
            pnl_pass.Visible = True
            pnl_pass.Dock = DockStyle.Fill

            txt_name.Text = login.txt_name.Text
        Else
            ' Unchecking masks the portal password again. This also runs when Button2 unchecks the
            ' box on cancel.
            TextBox2.UseSystemPasswordChar = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pnl_pass.Visible = False
        CheckBox2.Checked = False
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cmd = New MySqlCommand("select password from paydyn.create_user where name=@name", conn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        reader = cmd.ExecuteReader
        ' An unknown user (no row) and a wrong password both fail. The comparison trims both
        ' values and ignores case, so "Abc " matches "abc".
        If Not reader.Read OrElse Trim(LCase(reader(0))) <> Trim(LCase(txt_pre_pass.Text)) Then
            MsgBox("Invalid Password", MsgBoxStyle.Critical)
            txt_pre_pass.Focus()
            TextBox2.UseSystemPasswordChar = True
            reader.Close()
            Exit Sub
        End If
        reader.Close()
        pnl_pass.Visible = False
        ' The portal password is unmasked only after the check passes. The typed password is then
        ' cleared from the panel.
        TextBox2.UseSystemPasswordChar = False
        txt_pre_pass.Text = ""
    End Sub

    Private Sub WebBrowser1_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles WebBrowser1.ProgressChange
        ' Negative progress values, and values above the reported maximum, are skipped. A
        ' ProgressBar throws if Value falls outside its range, so Maximum is set before Value.
        If e.progress >= 0 AndAlso e.progressMax >= e.progress Then
            pbar.Maximum = e.progressMax
            pbar.Value = e.progress
        End If
    End Sub

    ' Set when the portal's login form has been sent, until the next page shows the outcome.
    Dim login_sent As Boolean = False

    ''' <summary>
    ''' Runs once a page has loaded. The portal's login page gets the user name and password above
    ''' and is sent; when it comes back instead of the next page the login was refused, and Login
    ''' starts over. Signed in, the browser goes on to the page this mode works on, which turns on
    ''' its buttons: the browse panel and Upload for KYC, the Download link for the UAN list.
    ''' </summary>
    Private Sub WebBrowser1_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent)
        Label6.Text = WebBrowser1.LocationURL
        Select Case WebBrowser1.LocationURL
            Case "about:blank"
                login_sent = False
            Case "https://employerclaims.epfoservices.in/"
                ' On the first load of the home page, login_sent is False, so portal_login runs
                ' and its result is kept. If the home page loads again while login_sent is True,
                ' Not login_sent is False, AndAlso skips portal_login, and login_sent becomes
                ' False. The refused login is then not sent again until Login is pressed.
                login_sent = Not login_sent AndAlso portal_login(GetCurrentWebForm(), Trim(TextBox1.Text), Trim(TextBox2.Text))
            Case "https://employerclaims.epfoservices.in/upload_kyc_text_file.php"
                Panel2.Visible = True
                ' Changing the text to Upload sends the next btn_show click to the page's upload
                ' button instead of to the login.
                btn_show.Text = "Upload"
                btn_logout.Visible = True
            Case "https://employerclaims.epfoservices.in/uan_listing.php"
                LinkLabel1.Visible = True
                btn_logout.Visible = True
            Case Else
                ' Any other page that loads after the login form was sent is taken as a successful
                ' sign-in. The flag is cleared first, so later unrelated pages do not redirect
                ' again.
                If login_sent Then
                    login_sent = False
                    If REPORTVAR = "Upload_kyc" Then
                        WebBrowser1.Navigate("https://employerclaims.epfoservices.in/upload_kyc_text_file.php")
                    ElseIf REPORTVAR = "employee's_uan_no" Then
                        WebBrowser1.Navigate("https://employerclaims.epfoservices.in/uan_listing.php")
                    End If
                End If
        End Select
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If REPORTVAR = "employee's_uan_no" Then
            ' The link is shown only once the UAN listing page has loaded, and it acts only while
            ' that page is still current.
            If WebBrowser1.LocationURL = "https://employerclaims.epfoservices.in/uan_listing.php" Then
                WebBrowser1.Navigate("https://employerclaims.epfoservices.in/download_uan_pdf.php")
                wait_for_browser(WebBrowser1)
                ' After the download page has loaded, a script on that page sets the location with
                ' the download flag, so the browser itself fetches the file. The window is then
                ' enlarged to show the browser.
                CType(GetCurrentWebDoc(), DispHTMLDocument).parentWindow.execScript("window.location.href='https://employerclaims.epfoservices.in/download_uan_pdf.php?download_file=t';", "javascript")
                Me.Size = New System.Drawing.Size(1100, 700)
            End If
        End If
    End Sub

    Private Sub WebBrowser1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser1.Enter

    End Sub
End Class
