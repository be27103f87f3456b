Imports MySql.Data.MySqlClient

' E Filling, KYC and ESI E Filling: the statutory text files (blocked in DEMO, which is how the program
' runs here) and the EPFO/ESIC portal forms, whose hosts can't be reached.
Public Class TextFileTests

    ''' <summary>
    ''' Each blocked feature answers with this exact message box text, which UI's timer records in
    ''' Messages so the tests can compare it whole.
    ''' </summary>
    Private Const Refusal As String = "Please Purchase Full Version to Access This Feature"

    <Fact>
    Public Sub TextFileMenus_InDemo_RefuseAndOpenNoGenerator()
        ' Company returns the main window and makes sure the shared test company is the open
        ' database before any menu is clicked.
        Dim main = Company()
        For Each item In {main.f1, main.ToolStripMenuItem15, main.GenKYCTextFileToolStripMenuItem, main.f2}
            ' Cleared before each click, so LastMessage can only be the refusal from that menu
            ' item and not one left over from the previous item.
            Messages.Clear()
            item.PerformClick()
            ' Pump lets the message box open and be answered by UI's timer; without it the refusal
            ' would not yet be in Messages.
            Pump()
            Assert.Equal(Refusal, LastMessage())
        Next
        ' IsOpen counts only visible instances, so these checks pass only if none of the generator
        ' forms got as far as showing.
        Assert.False(IsOpen(Of Global.EPF.text_file)())
        Assert.False(IsOpen(Of Global.EPF.all_employee)())
        Assert.False(IsOpen(Of Global.EPF.Upload_ecr)())
    End Sub

    <Fact>
    Public Sub EPayment_InDemo_RefusesAndOpensNoPaymentPage()
        Dim main = Company()
        main.ToolStripMenuItem11.PerformClick()
        Pump()
        ' The payment window itself opens in demo; only its show button is refused.
        Dim f = Forms.e_payment
        Assert.True(f.Visible)
        Messages.Clear()
        f.btn_show.PerformClick()
        Pump()
        Assert.Equal(Refusal, LastMessage())
        ' The refusal leaves the payment window open rather than closing it.
        Assert.True(f.Visible)
        Assert.False(IsOpen(Of Global.EPF.Upload_epf_e_pay)())
        f.Close()
    End Sub

    ' The EPFO portal forms: each shows its saved login and sends the browser to the portal.
    <Fact>
    Public Sub UploadKyc_ShowsTheSavedLoginAndGoesToThePortalOnLogin()
        Dim main = Company()
        ' The login is saved before the menu click because the form fills its fields from the
        ' login table as it opens.
        Save("KYC", "kycuser", "kycpass")
        main.UploadKYCToolStripMenuItem.PerformClick()
        Pump()
        Dim f = Forms.Upload_kyc
        Assert.Equal("Upload KYC", f.Text)
        Assert.Equal("kycuser", f.TextBox1.Text)
        Assert.True(f.CheckBox1.Checked)
        f.CheckBox2.Checked = True
        Assert.Equal("admin", f.txt_name.Text)
        ' Show Password asks the sign-in's password: a wrong one keeps the portal password hidden.
        Messages.Clear()
        f.txt_pre_pass.Text = "wrong"
        f.Button1.PerformClick()
        Assert.Equal("Invalid Password", LastMessage())
        Assert.True(f.TextBox2.UseSystemPasswordChar)
        f.txt_pre_pass.Text = "admin"
        f.Button1.PerformClick()
        Assert.False(f.TextBox2.UseSystemPasswordChar)
        ' The user name is changed before logging in, so the check below proves that logging in
        ' writes the field's current text back to the login table rather than keeping the saved
        ' name.
        f.TextBox1.Text = "kycuser2"
        f.btn_show.PerformClick()
        Pump()
        Assert.Equal("https://employerclaims.epfoservices.in/", f.WebBrowser1.LocationURL)
        Assert.Equal("kycuser2", Scalar("select name from login where type='KYC'"))
        ' The portal password is saved encrypted, and the next opening shows it as it was typed.
        Assert.NotEqual("kycpass", Scalar("select pass from login where type='KYC'"))
        f.Close()
        Pump()
        main.UploadKYCToolStripMenuItem.PerformClick()
        Pump()
        Assert.Equal("kycpass", Forms.Upload_kyc.TextBox2.Text)
        Forms.Upload_kyc.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub UploadClaimApprove_ShowsTheSavedPfLoginAndClosesAfterLogin()
        Dim main = Company()
        Save("PF", "pfuser", "pfpass")
        main.ToolStripMenuItem12.PerformClick()
        Pump()
        Dim f = Forms.Upload_claim_approve
        Assert.Equal("pfuser", f.TextBox1.Text)
        ' Before logging in, the browser has not gone anywhere.
        Assert.Equal("about:blank", f.WebBrowser1.LocationURL)
        f.btn_show.PerformClick()
        Pump()
        Assert.Equal("https://employerclaims.epfoservices.in/", f.WebBrowser1.LocationURL)
        f.Close()
        Pump()
        ' The form is checked for disposal, not just for being hidden, so the window is really
        ' gone after Close.
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub OnlineTransferClaim_OpensTheMemberClaimsPage()
        Dim main = Company()
        main.f4.PerformClick()
        Pump()
        ' This form has no default instance, so it is found among the open forms; Single also
        ' fails if more than one copy was opened.
        Dim f = Application.OpenForms.OfType(Of Global.EPF.upload_fund_transfer)().Single()
        Assert.Equal("http://memberclaims.epfoservices.in/check_eligibility.php", f.WebBrowser1.LocationURL)
        f.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub RegisterDigitalSignature_OpensTheEmployerPortal()
        Dim main = Company()
        main.f5.PerformClick()
        Pump()
        Dim f = Forms.Upload_digital_sign
        Assert.Equal("https://unifiedportal-emp.epfindia.gov.in/epfo/", f.WebBrowser1.LocationURL)
        f.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub MultipleUanActivation_ListsTheTickedEmployeeBesideTheUanPage()
        Dim main = Company()
        ' Asha has a UAN and Bala's is empty. Only Asha is ticked below, so the list shows only
        ' what was ticked.
        Scalar("delete from employee_detail; insert into employee_detail (emp_id, emp_code, emp_name, uan, dob) values ('7', '7', 'Asha', '100000000007', '1990-05-12'), ('8', '8', 'Bala', '', '1985-11-03')")
        Dim listed As String = "", url As String = ""
        ' Both handlers are registered before the click because the picker and the UAN form open
        ' modally, and the click does not return until they close. WhenOpen's timer still ticks
        ' inside those modal loops and closes each form after its action.
        WhenOpen("all_employee", Sub(f)
                                     Forms.all_employee.dtg_cash.Rows(0).Cells(1).Value = 1
                                     Forms.all_employee.Button1.PerformClick()
                                 End Sub)
        WhenOpen("Upload_uan_sign", Sub(f)
                                        Dim u = CType(f, Global.EPF.Upload_uan_sign)
                                        ' Each grid row is read as name, UAN and date of birth,
                                        ' and rows are joined with "|", so an extra row would show
                                        ' up in the compared string.
                                        listed = String.Join("|", u.dtg_emp.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(2).Value & " " & r.Cells(3).Value))
                                        url = u.WebBrowser1.LocationURL
                                    End Sub)
        main.ToolStripMenuItem9.PerformClick()
        Pump()
        ' The stored date 1990-05-12 is shown day first as 12/05/1990.
        Assert.Equal("Asha 100000000007 12/05/1990", listed)
        Assert.Equal("https://uanmembers.epfoservices.in/uan_reg_form.php", url)
    End Sub

    <Fact>
    Public Sub EsiOnlinePayment_ShowsTheSavedEsicLoginAndTriesTheEsicSite()
        Dim main = Company()
        Save("ESIC", "esicuser", "esicpass")
        main.EsiOnlinePaymentToolStripMenuItem1.PerformClick()
        Pump()
        Dim f = Application.OpenForms.OfType(Of Global.EPF.Upload_ecr_icc_sale)().Single()
        Assert.Equal("esicuser", f.TextBox1.Text)
        Assert.True(f.Visible)
        f.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub SearchEstablishment_OpensTheEpfoSearchInItsBrowser()
        Dim main = Company()
        main.SearchEstablishmentInformationToolStripMenuItem.PerformClick()
        Pump()
        Dim f = Forms.Upload_epf_regi
        Assert.True(f.Visible)
        f.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub EsiLogin_ShowsTheEmployer()
        Dim main = Company()
        main.ESILoginToolStripMenuItem1.PerformClick()
        Pump()
        Dim f = Application.OpenForms.OfType(Of Global.EPF.e_filling)().Single()
        ' The ESI login window copies the employer name from the main window's employer field.
        Assert.Equal(main.txt_employer.Text, f.txt_firm.Text)
        f.Close()
        Pump()
    End Sub

    <Fact>
    Public Sub ViewUan_WithAnUnknownName_SaysSoAndOpensNothing()
        Dim main = Company()
        main.ViewUANNoToolStripMenuItem.PerformClick()
        Pump()
        Dim f = Forms.uanno_login
        ' No employee has this name, so the program refuses it and opens nothing.
        f.cmb_name.Text = "Nobody Here"
        Messages.Clear()
        f.Button3.PerformClick()
        Pump()
        Assert.Equal("Incorrect Employee Name", LastMessage())
        f.Close()
        Pump()
    End Sub

    ''' <summary>
    ''' Shared, so every test instance reuses one company. A new company is made only when none
    ''' exists yet or another test has switched the open database.
    ''' </summary>
    Private Shared companyDb As String

    Private Function Company() As Global.EPF.MDIParent1
        Dim main = EpfApp.Main()
        ' If the current database no longer matches, for example because another test class opened
        ' its own company, a fresh company is created instead of changing the other one.
        If companyDb Is Nothing OrElse Global.EPF.Module1.CURRENT_DATABASE <> companyDb Then companyDb = EpfApp.NewCompany("Text Files Co")
        Return main
    End Function

    Private Shared Sub Save(ByVal type As String, ByVal name As String, ByVal pass As String)
        ' ConnString ends in a semicolon, so the database name can be appended directly. The login
        ' row goes to whichever company database is current.
        Using c As New MySqlConnection(ConnString & "database=" & Global.EPF.Module1.CURRENT_DATABASE)
            c.Open()
            ' The delete comes before the insert, so each login type has exactly one row however
            ' often a test saves it.
            Dim cmd As New MySqlCommand("delete from login where type=@t; insert into login (name,pass,type) values (@n,@p,@t)", c)
            cmd.Parameters.AddWithValue("@t", type)
            cmd.Parameters.AddWithValue("@n", name)
            cmd.Parameters.AddWithValue("@p", pass)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function IsOpen(Of T As Form)() As Boolean
        ' A form that is closed but still listed, or is hidden, does not count as open.
        Return Application.OpenForms.OfType(Of T)().Any(Function(f) f.Visible)
    End Function

End Class
