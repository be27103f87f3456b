Imports System.Windows.Forms
Imports MySql.Data

Public Class Upload_epf_e_pay
    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
    Dim cmd1 As New MySql.Data.MySqlClient.MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As RichTextBox = New RichTextBox
    Dim adrs, tot_len As String
    Dim idx As Integer
    Dim w1, w2, w3, w4 As String
    Dim stp As Integer = 0
    Private Sub Upload_epf_e_pay_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub Upload_epf_e_pay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Upload_epf_e_pay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Sub fill_month()


    End Sub
    ''' <summary>
    ''' Opens the portal page only when connection() reports success; otherwise the form closes at
    ''' once, so no browser session starts without the database link that the login button writes
    ''' to.
    ''' </summary>
    Private Sub Upload_epf_e_pay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
        Else
            WebBrowser1.Navigate("https://www.onlinesbi.com/prelogin/epfohome.htm")
        End If
    End Sub
    ''' <summary>
    ''' Reads the captcha by selecting the element with id imgCaptcha in a control range of the
    ''' browser's DOM, copying it to the clipboard and loading the clipboard image into PictureBox1.
    ''' This replaces whatever the user had on the clipboard, and it needs the loaded page to
    ''' contain that element.
    ''' </summary>
    Sub get_captcha()
        Dim img As HtmlElement = WebBrowser1.Document.GetElementById("imgCaptcha")
        Dim body = WebBrowser1.Document.DomDocument.bOdy.createControlRange
        body.Add(img.DomElement)
        body.execCommand("Copy")
        PictureBox1.Visible = True
        PictureBox1.BackgroundImage = My.Computer.Clipboard.GetImage
        PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    ''' <summary>
    ''' The checks match the full absolute URL as an exact string, so a page reached with a
    ''' different query string or fragment runs none of the automation below.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        txt_uri.Text = WebBrowser1.Url.AbsoluteUri
        If WebBrowser1.Url.AbsoluteUri = "https://www.onlinesbi.com/prelogin/epfohome.htm" Then
            ' On the home page it clicks the elements with ids ob and checkbox, then queues
            ' changeView through setTimeout with zero delay so the page's script runs it after the
            ' current script turn.
            WebBrowser1.Document.GetElementById("ob").InvokeMember("click")
            WebBrowser1.Document.GetElementById("checkbox").InvokeMember("click")
            WebBrowser1.Document.Window.DomWindow.execscript("javascript:setTimeout('changeView()', 0)", "JavaScript")
        End If
        If WebBrowser1.Url.AbsoluteUri = "https://www.onlinesbi.com/prelogin/epfoinputdisplay.htm" Then
        End If
    End Sub

    ''' <summary>
    ''' The internet check runs first and stops everything, including the login save, when there is
    ''' no connection.
    ''' </summary>
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        If check_internet_connection() = False Then
            MessageBox.Show("Please Connect To Internet First")
            Exit Sub
        End If
        ' The sign-in fields are filled and submitted only while the browser shows that exact
        ' login URL; the saving or clearing of the EPF login below runs whatever page is shown.
        If WebBrowser1.Url.AbsoluteUri = "https://www.esic.in/ESICInsurance1/ESICInsurancePortal/Portal_Login.aspx" Then
            WebBrowser1.Document.GetElementById("txtUserName").InnerText = TextBox1.Text
            ' The password is trimmed before it goes into the form, but the user name is sent as
            ' typed.
            WebBrowser1.Document.GetElementById("txtPassword").InnerText = Trim(TextBox2.Text)
            WebBrowser1.Document.GetElementById("btnLogin").InvokeMember("click")
            stp = 1
        End If
        If CheckBox1.Checked = True Then
            ' Deleting before inserting means each save replaces any earlier rows of type EPF
            ' rather than adding to them. The password is stored after passing through Encrypt.
            cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from login where type=@type ", conn)
            cmd.Parameters.AddWithValue("@type", "EPF")
            cmd.ExecuteNonQuery()
            cmd = New MySql.Data.MySqlClient.MySqlCommand("insert into login (name,pass,type) values (@name,@pass,@type)", conn)
            cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
            cmd.Parameters.AddWithValue("@pass", Encrypt(Trim(TextBox2.Text)))
            cmd.Parameters.AddWithValue("@type", "EPF")
            cmd.ExecuteNonQuery()
        Else
            ' With the box unchecked, any remembered EPF login is removed.
            cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from login where type=@type ", conn)
            cmd.Parameters.AddWithValue("@type", "EPF")
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter moves focus from the user name to the password, then on to the login button
        ' without clicking it.
        If e.KeyData = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyData = Keys.Enter Then
            btn_show.Focus()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Logout only closes this form; nothing is sent to the portal.
    ''' </summary>
    Private Sub btn_logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logout.Click
        Me.Close()
    End Sub
End Class
