Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports WebDriverBackedSelenium
Imports Selenium
Imports OpenQA.Selenium.Firefox
Imports System.Windows.Forms
Imports mshtml
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Management
Imports Microsoft.Office.Core
''' <summary>
''' Form that drives the portal website inside WebBrowser1: it signs in with credentials kept in the
''' login table, then steps through later pages by reacting to each finished page load, and can fill
''' an employee registration form from the employee_detail table.
''' </summary>
Public Class Upload_ecr_icc_sale
    Dim cmd As New MySqlCommand
    Dim cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath + "\ESI.txt"
    Dim rich As New RichTextBox
    Dim adrs As String
    Dim tot_len As String
    Dim idx As Integer
    Dim w1 As String
    Dim w2 As String
    Dim w3 As String
    Dim w4 As String
    ''' <summary>
    ''' Progress counter for the steps after sign-in: 0 until btn_show_Click sets it to 1, then
    ''' raised by WebBrowser1_DocumentCompleted as each expected page finishes loading.
    ''' </summary>
    Dim stp As Integer = 0
    Private Sub Upload_ecr_icc_sale_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub Upload_ecr_icc_sale_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub Upload_ecr_icc_sale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Sub fill_month()
    End Sub
    ''' <summary>
    ''' If the database connection fails, the form closes before any query or navigation runs.
    ''' </summary>
    Private Sub Upload_ecr_icc_sale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If connection() = False Then
            Me.Close()
            Exit Sub
        End If
        fill_month()
        ' Only the first row of type ESIC is read; btn_show_Click deletes before inserting, so it
        ' keeps at most one such row.
        cmd = New MySqlCommand("select * from login where type=@type ", conn)
        cmd.Parameters.AddWithValue("@type", "ESIC")
        reader = cmd.ExecuteReader()
        If reader.Read Then
            TextBox1.Text = reader("name")
            ' The stored password goes through saved_pass before display, matching the Encrypt
            ' call used when saving it in btn_show_Click.
            TextBox2.Text = saved_pass(reader("pass"))
            CheckBox1.Checked = True
        End If
        reader.Close()
        Me.Size = New Size(1097, 653)
        WebBrowser1.Navigate("http://www.esic.in/ESICInsurance1/ESICInsurancePortal/PortalLogin.aspx")
    End Sub
    ''' <summary>
    ''' Gets the captcha image by selecting the imgCaptcha element in a control range and copying
    ''' it, then reads it back from the clipboard. The user's clipboard contents are replaced, and a
    ''' page without that element leaves cap as Nothing, so the next call fails.
    ''' </summary>
    Sub get_captcha()
        Dim cap As HtmlElement = WebBrowser1.Document.GetElementById("imgCaptcha")
        Dim tdr = WebBrowser1.Document.DomDocument.bOdy.createControlRange()
        tdr.Add(cap.DomElement)
        tdr.execCommand("Copy")
        PictureBox1.Visible = True
        PictureBox1.BackgroundImage = My.Computer.Clipboard.GetImage()
        PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    ''' <summary>
    ''' Runs after every completed load and acts as the step machine. The stp = 3 check comes before
    ''' the stp = 2 block, so a value raised to 3 is acted on only at the next load. Trace: the
    ''' login click sets 1; the next page closes the popup, navigates and sets 2; the page after
    ''' that sets 3; for Esi_Register the next load clicks Continue and sets 4.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        txt_uri.Text = WebBrowser1.Url.AbsoluteUri
        ' On the public landing page, these clicks open the login form, which btn_show_Click then
        ' expects at its own address.
        If WebBrowser1.Url.AbsoluteUri = "http://www.esic.in/ESICInsurance1/ESICInsurancePortal/PortalLogin.aspx" Then
            WebBrowser1.Document.GetElementById("linkLogin").InvokeMember("click")
            WebBrowser1.Document.GetElementById("Label1").InvokeMember("click")
        End If
        If stp = 3 Then
            If REPORTVAR = "Esi_Register" Then
                stp += 1
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_btnContinue").InvokeMember("click")
                ' The postback script is also run directly for the Continue button, after the
                ' InvokeMember click.
                WebBrowser1.Document.Window.DomWindow.execscript("javascript:return SubmitContinue();WebForm_DoPostBackWithOptions(new WebForm_PostBackOptions('ctl00$HomePageContent$btnContinue', """", true, """", """", false, false))", "JavaScript")
            End If
        End If

        ' Checking that the address is not the login page itself means a login page shown again
        ' after a failed attempt does not advance the step. Exit Sub stops the stp = 2 block from
        ' running in the same call.
        If stp = 1 And WebBrowser1.Url.AbsoluteUri <> "https://www.esic.in/ESICInsurance1/ESICInsurancePortal/Portal_Login.aspx" Then
            WebBrowser1.Document.GetElementById("div1_close").InvokeMember("click")
            If REPORTVAR = "Esi_Payment" Then
                WebBrowser1.Navigate("https://www.esic.in/ESICInsurance1/RevenueOne/Monthly%20Contribution/MonthlyContributionPayment.aspx?EmployeeCode=EMPLOYER_CODE_PLACEHOLDER")
            Else
                WebBrowser1.Navigate("http://www.esic.in/ESICInsurance1/Employee/RegisteredEmployees.aspx?userPk=EMPLOYER_CODE_PLACEHOLDER")
            End If
            stp += 1
            Exit Sub
        End If

        If stp = 2 Then
            If REPORTVAR = "Esi_Payment" Then
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_btnView").InvokeMember("click")
            Else
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_rbtnlistIsregistered_1").InvokeMember("click")
                ' The postback for the chosen radio option is also queued with a zero-delay
                ' timeout, as well as the click above.
                WebBrowser1.Document.Window.DomWindow.execscript("javascript:setTimeout('__doPostBack(\'ctl00$HomePageContent$rbtnlistIsregistered$1\',\'\')', 0)", "JavaScript")
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_rbtnlistIsregistered_1").SetAttribute("value", 1)
            End If
            stp += 1
        End If

        ' Filling happens only when the registration form's address matches this exact string,
        ' including its query values.
        If WebBrowser1.Url.AbsoluteUri = "http://www.esic.in/ESICInsurance1/Employee/EmployeeCounterFoilRegistration.aspx?emprMasterPk=5vmQrXZYNNo=&emprTmpPK=5vmQrXZYNNo=&subUnitCode=&subunitMasterPk=5vmQrXZYNNo=&Flag=5vmQrXZYNNo=&emprCode=EMPLOYER_CODE_PLACEHOLDER&isdisable=yes" Then
            ds = New DataSet
            ds.Clear()
            ' The three address columns start at characters 1, 51 and 101 of address. adhar holds
            ' documentnumber only when documenttype is 'A', and is otherwise an empty string.
            cmd = New MySqlCommand("Select *,substring(address,1,50) as address1,substring(address,51,100) as address2,substring(address,101,150) as address3,if(documenttype='A',documentnumber,'') as adhar from employee_detail where id=@id", conn)
            cmd.Parameters.AddWithValue("@id", E_ID)
            adp.SelectCommand = cmd
            adp.Fill(ds)
            ' With no row for E_ID nothing is filled. With several rows, only the first is used.
            If ds.Tables(0).Rows.Count > 0 Then
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextEmpName").InnerText = ds.Tables(0).Rows(0).Item("emp_name")
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_txtAadhaarID").InnerText = ds.Tables(0).Rows(0).Item("adhar")
                ' For "F" the father's name box is filled as it is. Any other value first selects
                ' the second option of the father/husband control, sets its value to Husband, and
                ' then puts f_name in the same name box.
                If ds.Tables(0).Rows(0).Item("rel1") = "F" Then
                    WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextFatherHusName").InnerText = ds.Tables(0).Rows(0).Item("f_name")
                Else
                    WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlFatherOrHus_1").InvokeMember("click")
                    WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlFatherOrHus_1").SetAttribute("value", "Husband")
                    WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextFatherHusName").InnerText = ds.Tables(0).Rows(0).Item("f_name")
                End If
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextPresentAddress1").InnerText = ds.Tables(0).Rows(0).Item("address1")
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextPresentAddress2").InnerText = ds.Tables(0).Rows(0).Item("address2")
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextPresentAddress3").InnerText = ds.Tables(0).Rows(0).Item("address3")
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTxtPresentPinCode").InnerText = ds.Tables(0).Rows(0).Item("pincode")
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextPresentMobileNo").InnerText = ds.Tables(0).Rows(0).Item("contact")
                WebBrowser1.Document.GetElementById("ctl00_HomePageContent_ctrlTextPresentEmail").InnerText = ds.Tables(0).Rows(0).Item("email")
            End If

        End If
    End Sub
    ''' <summary>
    ''' The login fields are filled and submitted only when the browser is already on the login
    ''' form, and stp = 1 hands control to WebBrowser1_DocumentCompleted.
    ''' </summary>
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        If check_internet_connection() = False Then
            MessageBox.Show("Please Connect To Internet First")
            Exit Sub
        End If
        If WebBrowser1.Url.AbsoluteUri = "https://www.esic.in/ESICInsurance1/ESICInsurancePortal/Portal_Login.aspx" Then
            WebBrowser1.Document.GetElementById("txtUserName").InnerText = TextBox1.Text
            WebBrowser1.Document.GetElementById("txtPassword").InnerText = Trim(TextBox2.Text)
            WebBrowser1.Document.GetElementById("btnLogin").InvokeMember("click")
            stp = 1
        End If
        ' The saved credentials are updated on every click, even when no login was submitted.
        ' Checked deletes and then inserts the current pair, so one row remains. Unchecked only
        ' deletes it.
        If CheckBox1.Checked = True Then
            cmd = New MySqlCommand("delete from login where type=@type ", conn)
            cmd.Parameters.AddWithValue("@type", "ESIC")
            cmd.ExecuteNonQuery()
            cmd = New MySqlCommand("insert into login (name,pass,type) values (@name,@pass,@type)", conn)
            cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
            ' The password is stored through Encrypt, and the form load reverses this with
            ' saved_pass.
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
    ''' <summary>
    ''' Enter moves focus from the user name to the password box, and from there to btn_show.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyData = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyData = Keys.Enter Then
            btn_show.Focus()
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
    End Sub
    ''' <summary>
    ''' Logging out only closes this form; no sign-out is sent to the site.
    ''' </summary>
    Private Sub btn_logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logout.Click
        Me.Close()
    End Sub
End Class
