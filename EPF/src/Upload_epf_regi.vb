Imports MySql.Data.MySqlClient
''' <summary>
''' Windows form that hosts a web browser on one of several public provident-fund pages, chosen by
''' FORMVAR, and fills or clicks page fields from the firm_detail table as each page finishes
''' loading.
''' </summary>
Public Class Upload_epf_regi

    Dim cmd As New MySqlCommand        'sql command
    Dim cmd1 As New MySqlCommand        'sql command

    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"

    Dim rich As New RichTextBox
    Dim adrs As String


    Dim tot_len As String
    Dim idx As Integer
    Dim w1, w2, w3, w4 As String
    ''' <summary>
    ''' Step counter for the registration flow: DocumentCompleted raises it after submitting the
    ''' first page so that the next page load fills in the establishment details.
    ''' </summary>
    Dim stp As Integer = 0

    Private Sub Upload_epf_regi_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub Upload_epf_regi_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Upload_epf_regi_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyData = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    Sub fill_month()
    End Sub
    Private Sub Upload_epf_regi_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' The form needs a database connection for its queries, so it closes at once if
        ' connection() fails.
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If

        ' FORMVAR picks the starting page; the same value later picks which automation
        ' DocumentCompleted runs. Any other value leaves the browser blank.
        If FORMVAR = "epf_registraion" Then
            WebBrowser1.Navigate("http://olre.epfoservices.in/")

        ElseIf FORMVAR = "estabishment_search" Then
            WebBrowser1.Navigate("http://search.epfoservices.in/est_search.php")

        ElseIf FORMVAR = "epf_balance" Then
            WebBrowser1.Navigate("http://www.epfindia.com/site_en/KYEPFB.php")
        ElseIf FORMVAR = "uan_registraion" Then
            WebBrowser1.Navigate("https://uanmembers.epfoservices.in/uan_reg_form.php")
        End If
    End Sub

    ''' <summary>
    ''' Copies the captcha image by selecting it in an IE control range and running the Copy
    ''' command, then reads it back from the clipboard into PictureBox1. This replaces whatever was
    ''' on the user's clipboard, and the page must already contain an element with id imgCaptcha.
    ''' </summary>
    Sub get_captcha()
        Dim img As HtmlElement
        img = WebBrowser1.Document.GetElementById("imgCaptcha")
        Dim selectedText = WebBrowser1.Document.DomDocument.bOdy.createControlRange()
        selectedText.Add(img.DomElement)
        selectedText.execCommand("Copy")
        PictureBox1.Visible = True
        PictureBox1.BackgroundImage = My.Computer.Clipboard.GetImage()
        PictureBox1.BackgroundImageLayout = ImageLayout.Stretch

    End Sub
    ''' <summary>
    ''' Runs after every page load, including frames and redirects, so each branch checks the URL or
    ''' stp before touching elements that only exist on one page.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        txt_uri.Text = WebBrowser1.Url.AbsoluteUri

        If FORMVAR = "epf_registraion" Then
            ' This check comes before the landing-page check below. Trace from stp 0: the landing
            ' page submits and sets stp to 1; the next load sees 1, raises it to 2 and fills the
            ' fields. Because stp is then 2, later loads of that page do not fill the fields
            ' again.
            If stp = 1 Then
                stp = stp + 1
                Dim ds_epf As New DataSet
                ds_epf.Clear()
                ' Only the first row of firm_detail is used, so the table must hold at least one
                ' row.
                cmd = New MySqlCommand("select fax,email_id,phone,pin_code,address,c_name,pan,city from firm_detail ", conn)
                adp.SelectCommand = cmd
                adp.Fill(ds_epf)
                WebBrowser1.Document.GetElementById("establisment_name").InnerText = ds_epf.Tables(0).Rows(0)("c_name")
                WebBrowser1.Document.GetElementById("address_line1").InnerText = ds_epf.Tables(0).Rows(0)("address")
                WebBrowser1.Document.GetElementById("zip_pin").InnerText = ds_epf.Tables(0).Rows(0)("pin_code")
                WebBrowser1.Document.GetElementById("phone_no").InnerText = ds_epf.Tables(0).Rows(0)("phone")
                WebBrowser1.Document.GetElementById("email_id").InnerText = ds_epf.Tables(0).Rows(0)("email_id")
                WebBrowser1.Document.GetElementById("fax_no").InnerText = ds_epf.Tables(0).Rows(0)("fax")
                ' The state field is always set to this fixed text, whatever firm_detail holds.
                WebBrowser1.Document.GetElementById("state_value").InnerText = "Punjab"

            End If
            If WebBrowser1.Url.AbsoluteUri = "http://olre.epfoservices.in/" Then
                Dim ds_epf As New DataSet
                ds_epf.Clear()
                cmd = New MySqlCommand("select c_name,pan from firm_detail ", conn)
                adp.SelectCommand = cmd
                adp.Fill(ds_epf)

                ' The two inst elements are clicked before the PAN is written, and the form is
                ' then submitted in the same load.
                WebBrowser1.Document.GetElementById("inst1").InvokeMember("click")
                WebBrowser1.Document.GetElementById("inst2").InvokeMember("click")
                WebBrowser1.Document.GetElementById("pan_issued").InnerText = ds_epf.Tables(0).Rows(0)("pan")

                WebBrowser1.Document.GetElementById("submit").InvokeMember("click")
                stp = stp + 1

            End If

        ElseIf FORMVAR = "estabishment_search" Then
            If WebBrowser1.Url.AbsoluteUri = "http://search.epfoservices.in/est_search.php" Then
                ' Clicks both search checkboxes so that code and name inputs are available to the
                ' user; no data is filled here.
                WebBrowser1.Document.GetElementById("estb_code_chk").InvokeMember("click")

                WebBrowser1.Document.GetElementById("estb_name_chk").InvokeMember("click")

            End If

        ElseIf FORMVAR = "epf_balance" Then
            If WebBrowser1.Url.AbsoluteUri = "http://www.epfindia.com/site_en/KYEPFB.php" Then

                WebBrowser1.Document.GetElementById("para2").InvokeMember("click")
            End If
        ElseIf FORMVAR = "uan_registraion" Then
            If WebBrowser1.Url.AbsoluteUri = "https://uanmembers.epfoservices.in/uan_reg_form.php" Then

                WebBrowser1.Document.GetElementById("check").InvokeMember("click")
            End If

        End If

    End Sub

    Private Sub btn_show_Click(sender As System.Object, e As System.EventArgs) Handles btn_show.Click
        ' An internet check comes first, so with no connection neither the login nor the saved
        ' credentials are changed.
        If check_internet_connection() = False Then
            MessageBox.Show("Please Connect To Internet First")
            Exit Sub
        End If
        ' Fills and submits the login form only when the browser is on that exact login URL. It
        ' also sets stp to 1, which the registration branch of DocumentCompleted reads.
        If WebBrowser1.Url.AbsoluteUri = "https://www.esic.in/ESICInsurance1/ESICInsurancePortal/Portal_Login.aspx" Then
            WebBrowser1.Document.GetElementById("txtUserName").InnerText = TextBox1.Text
            WebBrowser1.Document.GetElementById("txtPassword").InnerText = Trim(TextBox2.Text)
            WebBrowser1.Document.GetElementById("btnLogin").InvokeMember("click")
            stp = 1

        End If

        ' Both branches delete the stored row of type ESIC first, so this code keeps at most one
        ' such login row. The saved name is trimmed, and the password is trimmed and passed
        ' through Encrypt before storing.
        If CheckBox1.Checked = True Then
            cmd = New MySqlCommand("delete from login where type=@type ", conn)
            cmd.Parameters.AddWithValue("@type", "ESIC")

            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("insert into login (name,pass,type) values (@name,@pass,@type)", conn)
            cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
            cmd.Parameters.AddWithValue("@pass", Encrypt(Trim(TextBox2.Text)))
            cmd.Parameters.AddWithValue("@type", "ESIC")
            cmd.ExecuteNonQuery()

        Else
            cmd = New MySqlCommand("delete from login where type=@type ", conn)
            cmd.Parameters.AddWithValue("@type", "ESIC")
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub btn_exit_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' Enter moves focus from the user name to the password, and then on to the show button.
        If (e.KeyData = (Keys.Enter)) Then
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If (e.KeyData = (Keys.Enter)) Then
            btn_show.Focus()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub btn_logout_Click(sender As System.Object, e As System.EventArgs) Handles btn_logout.Click
        Me.Close()
    End Sub
End Class
