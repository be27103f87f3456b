Imports MySql.Data.MySqlClient
Imports System.Net
Imports System.IO
Imports OpenQA
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Html5
Imports mshtml

Partial Public Class Upload_ecr_n
    ''' <summary>
    ''' Every query in the form reassigns this shared command, so it only ever holds the most recent
    ''' statement; cmd1 is also created here.
    ''' </summary>
    Dim cmd, cmd1 As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' The shared reader is closed after each use, before the next command runs on conn, because a
    ''' MySQL connection allows only one open data reader at a time.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim rich As New RichTextBox
    ''' <summary>
    ''' Used by Timer1_Tick: 0 means the paste-and-open keystrokes have not been sent yet, and after
    ''' the first tick it is 1, so the next tick clicks upload.
    ''' </summary>
    Dim tick As Integer = 0


    ''' <summary>
    ''' Set when Load cannot connect, so that FormClosing skips the logout routine, which would
    ''' query the database through conn.
    ''' </summary>
    Dim conn_failed As Boolean = False
    Private Sub Upload_ecr_n_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form goes through the logout handler so that any running Chrome session is
        ' quit and not left open.
        If Not conn_failed Then btn_logout_Click(sender, e)
    End Sub

    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
        set_theme_in_forms(Panel2)
        ' DocumentComplete is wired by hand here rather than with a Handles clause.
        AddHandler WebBrowser1.DocumentComplete, AddressOf WebBrowser1_DocumentComplete
    End Sub
    ''' <summary>
    ''' driver1 is the Chrome instance and driver wraps it so that it raises Navigated events.
    ''' quit_driver clears both together, and service is rebuilt on every login.
    ''' </summary>
    Dim service As OpenQA.Selenium.Chrome.ChromeDriverService = OpenQA.Selenium.Chrome.ChromeDriverService.CreateDefaultService()
    Dim driver1 As OpenQA.Selenium.Chrome.ChromeDriver = Nothing
    Dim driver As OpenQA.Selenium.Support.Events.EventFiringWebDriver
    Dim htXpath As Hashtable
    Dim wait As WebDriverWait

    Private Sub Upload_ecr_n_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off the WinForms check that raises an error when a control is touched from a
        ' thread other than the UI thread.
        CheckForIllegalCrossThreadCalls = False
        If Not connection() Then
            conn_failed = True
            Me.Close()
            Exit Sub
        End If
        ' The year box is limited to the range from 2000 to the current year.
        ' cmb_from_month_SelectedIndexChanged writes into it, and it throws if the value falls
        ' outside that range.
        nud_year.Maximum = Today.Date.Year()
        nud_year.Minimum = 2000
        ' The month number becomes the index, so in May the index is 5. Setting it raises
        ' cmb_from_month_SelectedIndexChanged, which fills nud_year.
        cmb_from_month.SelectedIndex = Today.Date.Month()
        cmd = New MySqlCommand("select * from login where type=@type", conn)
        cmd.Parameters.AddWithValue("@type", "PF")
        ' When the form is opened from the ECR text-file screen, the month shown there is carried
        ' over.
        If FORMVAR = "Upload_ecr" Then
            cmb_from_month.Text = text_file.cmb_month.Text
        End If
        reader = cmd.ExecuteReader
        ' At most one saved PF login is read back. If it exists, the name, the stored password
        ' passed through saved_pass and the remember box are restored.
        If reader.Read Then
            TextBox1.Text = reader.Item("name")
            TextBox2.Text = saved_pass(reader.Item("pass"))
            CheckBox1.Checked = True
        End If
        reader.Close()
        ' Puts the form in its logged-out layout, the same state that btn_logout_Click restores.
        Me.Size = New System.Drawing.Size(526, 285)
        TextBox2.UseSystemPasswordChar = True
        Panel2.Visible = False
        TextBox3.Text = ""
        btn_show.Text = "Login"
        btn_logout.Visible = False
        Me.Size = New System.Drawing.Size(526, 285)
    End Sub

    Private Sub btn_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_browse.Click
        Try
            ' Acts only when the embedded browser is on the ECR upload page. The month is sent as
            ' a two-digit index, so index 4 becomes "04", and clicking the "ecr" input opens its
            ' file picker before the chosen path is copied to TextBox3.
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
    Private Sub open_dialog1()
        Dim ecr As HTMLInputElement
        ' Clicks the same "ecr" input through the mshtml interfaces of the first form on the page.
        ecr = (DirectCast(GetCurrentWebForm(), DispHTMLFormElement)).item("ecr", 0)
        DirectCast(ecr, DispHTMLInputElement).click()
    End Sub


    Private Sub open_path1()

    End Sub
    ''' <summary>
    ''' Returns the first form of the current document, or Nothing when there are no forms or when
    ''' any step throws.
    ''' </summary>
    Private Function GetCurrentWebForm() As HTMLFormElement
        Try
            If (DirectCast(GetCurrentWebDoc(), DispHTMLDocument)).forms.length > 0 Then
                Return DirectCast((DirectCast(GetCurrentWebDoc(), DispHTMLDocument)).forms.item(0, System.Reflection.Missing.Value), HTMLFormElement)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Private Function GetCurrentWebDoc() As HTMLDocument
        Try
            ' TryCast gives Nothing when the document is not an mshtml HTMLDocument.
            Return TryCast(WebBrowser1.Document, HTMLDocument)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The button's caption picks the action: "Login" starts the Chrome sign-in, and "Upload"
    ''' submits on the embedded browser's ECR page. The internet check runs first for both.
    ''' </summary>
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click
        Try
            If Not check_internet_connection() Then
                MessageBox.Show("Please Connect To Internet First")
                Exit Sub
            End If
            If btn_show.Text = "Login" Then
                ' When remember is ticked, any saved PF row is deleted and a new one is inserted,
                ' so this path leaves exactly one row. When it is not ticked, the row is only
                ' deleted.
                If CheckBox1.Checked Then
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
                Try
                    Dim chromeOptions As New OpenQA.Selenium.Chrome.ChromeOptions()
                    chromeOptions.AddExcludedArgument("ignore-certifcate-errors")
                    chromeOptions.AddArgument("test-type")
                    service = OpenQA.Selenium.Chrome.ChromeDriverService.CreateDefaultService()
                    service.HideCommandPromptWindow = True
                    ' Any earlier Chrome session is quit before a new one starts, so each form has
                    ' at most one.
                    quit_driver()
                    driver1 = New OpenQA.Selenium.Chrome.ChromeDriver(service, chromeOptions)
                    driver = New OpenQA.Selenium.Support.Events.EventFiringWebDriver(driver1)
                    ' Once GoToUrl completes, the Navigated event runs OnNavigated, which performs
                    ' the whole sign-in and navigation sequence.
                    AddHandler driver.Navigated, AddressOf OnNavigated
                    driver.Navigate().GoToUrl("https://unifiedportal-emp.epfindia.gov.in/epfo/")
                Catch ex As Exception
                    MsgBox("Problem In GST Portel", MsgBoxStyle.Information)
                End Try


            ElseIf btn_show.Text = "Upload" Then
                If WebBrowser1.LocationURL = "http://esewa.epfoservices.in/upload_ecr_latest.php" Then
                    WebBrowser1.Document.GetElementById("upload").click()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Runs synchronously inside the GoToUrl call from btn_show_Click, so the form blocks until the
    ''' sequence ends or throws. It fills in the credentials from TextBox1 and TextBox2, submits,
    ''' and then clicks through menu, table row and tab elements that are located by position-based
    ''' XPaths.
    ''' </summary>
    Protected Sub OnNavigated(ByVal sender As Object, ByVal e As OpenQA.Selenium.Support.Events.WebDriverNavigationEventArgs)
        htXpath = New Hashtable
        ' Each wait polls for up to 2000 seconds, about 33 minutes, before it throws. The fixed
        ' sleeps give the page time to render between clicks.
        wait = New WebDriverWait(driver, TimeSpan.FromSeconds(2000))
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='username']")))
        driver.FindElement(By.Id("username")).Clear()
        driver.FindElement(By.Id("username")).SendKeys(TextBox1.Text)

        driver.FindElement(By.Id("password")).Clear()
        driver.FindElement(By.Id("password")).SendKeys(TextBox2.Text)

        ' These XPaths depend on element positions, so any change to the page layout makes the
        ' wait time out.
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='AuthenticationForm']/div[4]/div[1]/button")))
        driver.FindElement(By.XPath("//*[@id='AuthenticationForm']/div[4]/div[1]/button")).Click()

        Threading.Thread.Sleep(5000)
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='menu']/li[4]/a")))
        driver.FindElement(By.XPath("//*[@id='menu']/li[4]/a")).Click()

        Threading.Thread.Sleep(1000)
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='menu']/li[4]/ul/li[1]/a")))
        driver.FindElement(By.XPath("//*[@id='menu']/li[4]/ul/li[1]/a")).Click()

        Threading.Thread.Sleep(2000)
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='dataTable']/tbody/tr[1]/td[1]/b/a")))
        driver.FindElement(By.XPath("//*[@id='dataTable']/tbody/tr[1]/td[1]/b/a")).Click()


        Threading.Thread.Sleep(2000)
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='ui-id-3']")))
        driver.FindElement(By.XPath("//*[@id='ui-id-3']")).Click()

        Threading.Thread.Sleep(2000)
        Dim js As OpenQA.Selenium.IJavaScriptExecutor = driver
        ' Scrolls 300 pixels down the page so that the file input is in view before it is clicked.
        js.ExecuteScript("window.scrollBy(0,300)", "")

        Threading.Thread.Sleep(2000)
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='multiFile']")))
        ' Clicking the file input opens the operating system's file dialog, which Selenium cannot
        ' drive. The path is therefore put on the clipboard and pasted with Ctrl+V, and Alt+O
        ' presses Open. This works only if the dialog has focus within the 3-second pause.
        driver.FindElement(By.XPath("//*[@id='multiFile']")).Click()

        Clipboard.SetDataObject(SYS_TEXT_FILE_PATH)
        System.Threading.Thread.Sleep(3000)
        SendKeys.SendWait("^v")
        SendKeys.SendWait("%(o)")
        Dim temp As String = get_mon_name(text_file.cmb_month.SelectedIndex) & " " & get_year_using_month(text_file.cmb_month.SelectedIndex)

        Threading.Thread.Sleep(1000)
        ' After the wage-month field appears, only the remarks box is filled in. Nothing further
        ' is submitted from here.
        wait.Until(ExpectedConditions.ElementExists(By.XPath("//*[@id='wageMonth']")))
        driver.FindElement(By.Id("ecrFileUploadRemarks")).SendKeys("Monthly Challan")

    End Sub
    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
    Private Sub quit_driver()
        If driver1 IsNot Nothing Then
            ' Errors from Quit are ignored so that both fields are always cleared afterwards.
            Try
                driver1.Quit()
            Catch ex As Exception
            End Try
            driver1 = Nothing
            driver = Nothing
        End If
    End Sub
    Private Sub btn_logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logout.Click
        ' Quits Chrome, blanks the embedded browser, restores the logged-out layout and reloads
        ' the saved credentials the same way Load does.
        quit_driver()
        WebBrowser1.Navigate("about:blank")
        Label6.Text = "about:blank"
        Panel2.Visible = False
        TextBox3.Text = ""
        btn_show.Text = "Login"
        btn_logout.Visible = False
        cmd = New MySqlCommand("select * from login where type=@type ", conn)
        cmd.Parameters.AddWithValue("@type", "PF")
        reader = cmd.ExecuteReader
        If reader.Read Then
            TextBox1.Text = reader.Item("name")
            TextBox2.Text = saved_pass(reader.Item("pass"))
            CheckBox1.Checked = True
        End If
        reader.Close()
        Me.Size = New System.Drawing.Size(526, 285)
    End Sub

    Private Function InternetConnection() As Boolean
        ' Returns True only if a GET request to a fixed public site gets a response. Any
        ' exception, including a timeout, gives False.
        Dim request As WebRequest = WebRequest.Create("http://www.google.com/")
        Try
            Dim response As WebResponse = request.GetResponse()
            response.Close()
            request = Nothing
            Return True
        Catch ex As Exception
            request = Nothing
            Return False
        End Try

    End Function
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Ticking the box opens the password-check panel, filled with the user name from the login
        ' form. Unticking it only masks TextBox2 again.
        If CheckBox2.Checked = True Then
            pnl_pass.Visible = True
            pnl_pass.Dock = DockStyle.Fill
            txt_name.Text = login.txt_name.Text
        Else
            TextBox2.UseSystemPasswordChar = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancels the check and unticks CheckBox2, which masks the password again.
        pnl_pass.Visible = False
        CheckBox2.Checked = False
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cmd = New MySqlCommand("select password from paydyn.create_user where name=@name", conn)
        cmd.Parameters.AddWithValue("@name", Trim(txt_name.Text))
        reader = cmd.ExecuteReader
        ' The comparison ignores case and surrounding spaces, and an unknown user name counts as
        ' an invalid password. Only a match unmasks TextBox2.
        If Not reader.Read OrElse Trim(LCase(reader.Item(0))) <> Trim(LCase(txt_pre_pass.Text)) Then
            MsgBox("Invalid Password", MsgBoxStyle.Critical)
            txt_pre_pass.Focus()
            TextBox2.UseSystemPasswordChar = True
            reader.Close()
            Exit Sub
        End If
        reader.Close()
        pnl_pass.Visible = False
        TextBox2.UseSystemPasswordChar = False
        txt_pre_pass.Text = ""
    End Sub


    Private Sub WebBrowser1_ProgressChange(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles WebBrowser1.ProgressChange
        pbar.Maximum = e.progressMax
        ' The value is clamped because setting Value outside the range throws. For example, a
        ' progress of 150 with a maximum of 100 shows 100, and a negative progress shows the
        ' minimum.
        pbar.Value = Math.Max(pbar.Minimum, Math.Min(e.progress, pbar.Maximum))
    End Sub

    ''' <summary>
    ''' Runs once a page has loaded: shows its address, and the ECR upload page turns on the browse
    ''' panel, Upload and Logout. Signing in is done in Chrome (OnNavigated), not in this browser.
    ''' </summary>
    Private Sub WebBrowser1_DocumentComplete(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent)
        Label6.Text = WebBrowser1.LocationURL
        If WebBrowser1.LocationURL = "http://esewa.epfoservices.in/upload_ecr_latest.php" Then
            Panel2.Visible = True
            btn_show.Text = "Upload"
            btn_logout.Visible = True
        End If
    End Sub

    Private Sub cmb_from_month_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_from_month.SelectedIndexChanged
        ' The year text is split on "-". Months at index 4 to 12 take the first part and the rest
        ' take the second, so "2023-2024" gives 2023 for index 5 and 2024 for index 2. For indexes
        ' 0 to 3, the text needs two parts.
        Dim temp() As String = MDIParent1.txt_year.Text.Split("-")
        If cmb_from_month.SelectedIndex > 3 And cmb_from_month.SelectedIndex <= 12 Then
            nud_year.Value = temp(0)
        Else
            nud_year.Value = temp(1)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The first tick pastes the clipboard path into the open file dialog and presses Open. The
        ' next tick clicks upload on the embedded page and stops the timer.
        If tick = 0 Then
            SendKeys.SendWait("^v")
            SendKeys.SendWait("%(o)")
            tick = tick + 1
        Else
            WebBrowser1.Document.GetElementById("upload").click()
            Timer1.Enabled = False

        End If

    End Sub

    Private Sub WebBrowser1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser1.Enter

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub
End Class
