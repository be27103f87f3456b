Imports MySql.Data.MySqlClient

''' <summary>
''' Signs in to the EPFO employer claims portal in the embedded browser with a name and password
''' that can be remembered as the 'PF' row of table login, then offers the UAN list PDF once the
''' listing page is reached.
''' </summary>
Public Class Upload_claim_approve
    Dim cmd As New MySqlCommand
    Dim cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"

    Dim rich As New RichTextBox

    Public Sub New()
        InitializeComponent()
        ' DocumentComplete drives the automatic sign-in, so it is attached here, before Load
        ' navigates to about:blank.
        AddHandler WebBrowser1.DocumentComplete, AddressOf WebBrowser1_DocumentComplete
    End Sub

    ''' <summary>
    ''' Set only when Load cannot connect, so that FormClosing skips btn_logout_Click, which queries
    ''' conn.
    ''' </summary>
    Dim conn_failed As Boolean = False
    Private Sub Upload_claim_approve_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not conn_failed Then btn_logout_Click(sender, e)
    End Sub

    Private Sub Upload_claim_approve_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False


        ' conn_failed is set before Close, because closing runs FormClosing right away.
        If connection() = False Then
            conn_failed = True
            Me.Close()
            Exit Sub
        End If
        Me.Text = "Listing The Emoployees's UAN Number"
        ' Only the first 'PF' row is read; with none, both boxes stay empty and CheckBox1 stays
        ' unticked. The stored password passes through saved_pass before it is shown.
        cmd = New MySqlCommand("select * from login where type=@type", conn)
        cmd.Parameters.AddWithValue("type", "PF")
        reader = cmd.ExecuteReader
        If reader.Read = True Then
            TextBox1.Text = reader("name")
            TextBox2.Text = saved_pass(reader("pass"))
            CheckBox1.Checked = True
        End If
        reader.Close()
        TextBox2.UseSystemPasswordChar = True
        ' about:blank makes DocumentComplete clear login_sent, so no sign-in is pending at start.
        WebBrowser1.Navigate("about:blank")
        btn_show.Text = "Login"
        ' The small size shows only the login controls; DocumentComplete grows the form to
        ' 1100x700 after a sign-in.
        Me.Size = New Size(526, 285)
        LinkLabel1.Visible = False


    End Sub

    Private Sub btn_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            If REPORTVAR = "Upload_kyc" Then
                If WebBrowser1.LocationURL = "https://employerclaims.epfoservices.in/upload_kyc_text_file.php" Then
                    WebBrowser1.Document.GetElementById("kyc").click()
                    Exit Sub
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns the page's first form, or Nothing when the page has none or the document cannot be
    ''' read; DocumentComplete hands it to portal_login.
    ''' </summary>
    Private Function GetCurrentWebForm() As mshtml.HTMLFormElement
        Try
            If Me.GetCurrentWebDoc.forms.length > 0 Then
                Return CType(Me.GetCurrentWebDoc.forms.item(0), mshtml.HTMLFormElement)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Private Function GetCurrentWebDoc() As mshtml.HTMLDocument
        Try
            Return CType(WebBrowser1.Document, mshtml.HTMLDocument)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Nothing happens without a connection, and no remembered row is touched in that case.
    ''' </summary>
    Private Sub btn_show_Click(sender As Object, e As System.EventArgs) Handles btn_show.Click
        If check_internet_connection() = False Then
            MessageBox.Show("Please Connect To Internet First")
            Exit Sub
        End If

        If btn_show.Text = "Login" Then

            ' Ticked, the old 'PF' row is deleted and the trimmed name and the password passed
            ' through Encrypt are inserted; unticked, the row is only deleted. Either way this
            ' method leaves at most one 'PF' row.
            If CheckBox1.Checked = True Then
                cmd = New MySqlCommand("delete from login where type=@type  ", conn)
                cmd.Parameters.AddWithValue("@type", "PF")
                cmd.ExecuteNonQuery()


                cmd = New MySqlCommand("insert into login (name,pass,type) values (@name,@pass,@type)", conn)
                cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
                cmd.Parameters.AddWithValue("@pass", Encrypt(Trim(TextBox2.Text)))
                cmd.Parameters.AddWithValue("@type", "PF")
                cmd.ExecuteNonQuery()

            Else
                cmd = New MySqlCommand("delete from login where type=@type  ", conn)
                cmd.Parameters.AddWithValue("@type", "PF")
                cmd.ExecuteNonQuery()
            End If

            ' Loading the portal root fires DocumentComplete, which fills and sends the login
            ' form.
            WebBrowser1.Navigate("https://employerclaims.epfoservices.in/")
            Label6.Text = "https://employerclaims.epfoservices.in/"

        End If

    End Sub
    Private Sub btn_exit_Click(sender As System.Object, e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Called from FormClosing, not from a Handles clause; it reloads the remembered credentials
    ''' the same way Load does and shrinks the form.
    ''' </summary>
    Private Sub btn_logout_Click(sender As System.Object, e As System.EventArgs)
        btn_show.Text = "Login"

        cmd = New MySqlCommand("select * from login where type=@type  ", conn)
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

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            pnl_pass.Visible = True
            pnl_pass.Dock = DockStyle.Fill
            ' Revealing the portal password first asks for the app password of the user signed in
            ' on login.
            txt_name.Text = login.txt_name.Text
        Else
            TextBox2.UseSystemPasswordChar = True
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        pnl_pass.Visible = False
        CheckBox2.Checked = False
    End Sub


    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        cmd = New MySqlCommand("select password from paydyn.create_user where name=@name", conn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        reader = cmd.ExecuteReader
        ' The app password from paydyn.create_user is compared case-insensitively with outer
        ' spaces ignored, so " Abc " matches "abc". An unknown name also counts as invalid.
        If Not reader.Read OrElse Trim(LCase(reader(0))) <> Trim(LCase(txt_pre_pass.Text)) Then
            MsgBox("Invalid Password", MsgBoxStyle.Critical)
            txt_pre_pass.Focus()
            TextBox2.UseSystemPasswordChar = True
            reader.Close()
            Exit Sub
        End If
        reader.Close()

        pnl_pass.Visible = False

        ' TextBox2 is unmasked only after a matching password.
        TextBox2.UseSystemPasswordChar = False
        txt_pre_pass.Text = ""
    End Sub

    Private Sub WebBrowser1_ProgressChange(sender As System.Object, e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles WebBrowser1.ProgressChange
        ' Values outside 0 to progressMax, such as -1 when loading ends, are skipped, because a
        ' ProgressBar throws on a Value outside its range.
        If e.progressMax < 0 OrElse e.progress < 0 OrElse e.progress > e.progressMax Then
            Exit Sub
        End If
        pbar.Maximum = e.progressMax
        pbar.Value = e.progress
    End Sub

    ' Set when the portal's login form has been sent, until the next page shows the outcome.
    Dim login_sent As Boolean = False

    ''' <summary>
    ''' Runs once a page has loaded. The portal's login page gets the user name and password above
    ''' and is sent; when it comes back instead of the next page the login was refused, and Login
    ''' starts over. Signed in, the form grows to show the portal, where the claims are handled. The
    ''' UAN list page turns on the Download link.
    ''' </summary>
    Private Sub WebBrowser1_DocumentComplete(sender As Object, e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent)
        Label6.Text = WebBrowser1.LocationURL
        Select Case WebBrowser1.LocationURL
            Case "about:blank"
                login_sent = False
            Case "https://employerclaims.epfoservices.in/"
                ' With no login pending, portal_login fills and sends the form, and its result
                ' marks a login pending. If the root page loads again while one is pending, the
                ' login was refused: Not login_sent is False, so login_sent becomes False and
                ' portal_login is not called. Trace: the first load gives False, then True after
                ' sending; a second root load gives False.
                login_sent = Not login_sent AndAlso portal_login(GetCurrentWebForm(), Trim(TextBox1.Text), Trim(TextBox2.Text))
            Case "https://employerclaims.epfoservices.in/uan_listing.php"
                LinkLabel1.Visible = True
            Case Else
                ' Any other page after a sent login counts as signed in; clearing the flag keeps
                ' later pages from resizing again.
                If login_sent Then
                    login_sent = False
                    Me.Size = New Size(1100, 700)
                End If
        End Select
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Acts only for REPORTVAR "employee's_uan_no" and while the listing page is shown.
        If REPORTVAR = "employee's_uan_no" Then
            If WebBrowser1.LocationURL = "https://employerclaims.epfoservices.in/uan_listing.php" Then
                WebBrowser1.Navigate("https://employerclaims.epfoservices.in/download_uan_pdf.php")
                wait_for_browser(WebBrowser1)
                ' After wait_for_browser returns, script inside the loaded page moves it to the
                ' same address with download_file=t.
                CType(GetCurrentWebDoc(), mshtml.HTMLDocument).parentWindow.execScript("window.location.href='https://employerclaims.epfoservices.in/download_uan_pdf.php?download_file=t';", "javascript")
                Me.Size = New Size(1100, 700)
                Exit Sub
            End If
        End If
      
    End Sub
    Private Sub WebBrowser1_Enter(sender As Object, e As System.EventArgs) Handles WebBrowser1.Enter

    End Sub

   
End Class
