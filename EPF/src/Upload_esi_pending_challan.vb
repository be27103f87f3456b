Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports excel = Microsoft.Office.Interop.Excel
Imports System
Imports System.Threading.Thread
Imports System.Windows.Forms
''' <summary>
''' Drives an embedded web browser through the contribution portal's login and challan pages, so
''' that pending challans can be viewed inside the application. On load the form opens the challan
''' page. The show button fills in and submits the login form. After that, each DocumentCompleted
''' event advances the step counter stp: it closes a popup, opens the payment page, then clicks its
''' View button. The show button also saves or clears the stored portal login in the MySQL login
''' table, depending on CheckBox1.
''' </summary>
Public Class Upload_esi_pending_challan
    Dim cmd As New MySqlCommand
    Dim cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath + "\" + "ESI" + ".txt"
    Dim rich As New RichTextBox
    Dim adrs As String
    Dim tot_len As String
    Dim idx As Int32
    Dim w1 As String
    Dim w2 As String
    Dim w3 As String
    Dim w4 As String
    ''' <summary>
    ''' Page-sequence step: 0 before login is submitted, 1 after the login click, 2 after moving to
    ''' the payment page, and 3 once View has been clicked, after which page loads trigger no more
    ''' clicks.
    ''' </summary>
    Dim stp As Integer = 0

#Region "Methods"
    Private Sub Upload_esi_pending_challan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Private Sub Upload_esi_pending_challan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Upload_esi_pending_challan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Sub fill_month()

    End Sub
#End Region

#Region "Form Events"

    ''' <summary>
    ''' If connection() returns False the form closes before any navigation, so the portal is never
    ''' opened without a database connection.
    ''' </summary>
    Private Sub Upload_esi_pending_challan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        fill_month()
        Me.Size = New Size(1097, 653)
        WebBrowser1.Navigate("https://www.esic.in/ESICInsurance1/RevenueOne/Monthly%20Contribution/eChallan.aspx")
    End Sub
    ''' <summary>
    ''' Selects the captcha image through the document's control range and copies it, so the image
    ''' reaches PictureBox1 by way of the clipboard, replacing whatever the clipboard held.
    ''' </summary>
    Sub get_captcha()
        Dim captcha As HtmlElement
        captcha = WebBrowser1.Document.GetElementById("imgCaptcha")

        Dim rsc As Object = WebBrowser1.Document.DomDocument.bOdy.createControlRange()
        rsc.Add(captcha.DomElement)
        rsc.execCommand("Copy")
        PictureBox1.Visible = True
        PictureBox1.BackgroundImage = My.Computer.Clipboard.GetImage()
        PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    ''' <summary>
    ''' Runs after each page load and mirrors the current address into txt_uri; on the portal
    ''' landing page it clicks linkLogin and Label1 to bring up the login form.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        txt_uri.Text = WebBrowser1.Url.AbsoluteUri
        If WebBrowser1.Url.AbsoluteUri = "http://www.esic.in/ESICInsurance1/ESICInsurancePortal/PortalLogin.aspx" Then

            WebBrowser1.Document.GetElementById("linkLogin").InvokeMember("click")
            WebBrowser1.Document.GetElementById("Label1").InvokeMember("click")
        End If

        ' Step 1 acts only once the browser is off the login page after submitting; while it stays
        ' there, stp remains 1 and nothing is clicked.
        If stp = 1 And WebBrowser1.Url.AbsoluteUri <> "https://www.esic.in/ESICInsurance1/ESICInsurancePortal/Portal_Login.aspx" Then

            WebBrowser1.Document.GetElementById("div1_close").InvokeMember("click")
            WebBrowser1.Navigate("https://www.esic.in/ESICInsurance1/RevenueOne/Monthly%20Contribution/MonthlyContributionPayment.aspx?EmployeeCode=EMPLOYER_CODE_PLACEHOLDER")
            stp += 1
        ElseIf stp = 2 Then

            ' Step 2 runs when the payment page finishes loading; raising stp to 3 stops any
            ' further automatic clicks.
            WebBrowser1.Document.GetElementById("ctl00_HomePageContent_btnView").InvokeMember("click")
            stp += 1
        End If

    End Sub
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click

        ' With no connection nothing is submitted and the saved login is left untouched.
        If check_internet_connection() = False Then
            MessageBox.Show("Please Connect To Internet First")
            Exit Sub
        End If
        If WebBrowser1.Url.AbsoluteUri = "https://www.esic.in/ESICInsurance1/ESICInsurancePortal/Portal_Login.aspx" Then
            ' The password is trimmed here but the user name is not, while the saved row below
            ' trims both.
            WebBrowser1.Document.GetElementById("txtUserName").InnerText = TextBox1.Text
            WebBrowser1.Document.GetElementById("txtPassword").InnerText = Trim(TextBox2.Text)
            WebBrowser1.Document.GetElementById("btnLogin").InvokeMember("click")
            stp = 1
        End If

        ' The ESIC row is deleted in both branches, so this path keeps at most one saved ESIC
        ' login; the password is stored only after passing through Encrypt.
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

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter moves focus from user name to password, and from password to the show button.
        If e.KeyData = Keys.Return Then
            TextBox2.Focus()
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyData = Keys.Return Then
            btn_show.Focus()
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub btn_logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logout.Click
        Me.Close()
    End Sub

#End Region

End Class
