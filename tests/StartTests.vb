<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub Start_ConnectsSignsInAndOpensTheMainWindow()
        Dim app As New StartApp
        ' The main form created at start is the default MDIParent1 instance.
        Assert.Same(Forms.MDIParent1, app.MakeMainForm())
        Messages.Clear()
        Dim main = EpfApp.Main()
        Assert.Equal("", String.Join("|", Messages))
        Assert.True(main.Visible)
        ' The start writes dd/MMM/yyyy; Salary Generation and Employee Detail later write dd/MMMM/yyyy.
        Assert.Contains(Format(Now, "dd/MMM"), main.txt_date.Text)
        Assert.Equal("admin", Forms.login.txt_name.Text)
        ' No licence recorded for this machine: the program runs as DEMO.
        Assert.Equal("DEMO", Global.EPF.Module1.DEMO_Name)
        Assert.True(main.s6.Enabled)
    End Sub

    <Fact>
    Public Sub Closing_AsksFirstAndStaysOpenOnNo()
        Dim main = EpfApp.Main()
        Messages.Clear()
        ' Answering No to the exit question should cancel the close. Finally puts back Yes so that
        ' later tests' questions are accepted.
        UI.Answer = DialogResult.No
        Try
            main.Close()
            Pump()
        Finally
            UI.Answer = DialogResult.Yes
        End Try
        Assert.Equal("Do You Want To Exit ?", LastMessage())
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub Connect_WithAWrongPassword_GivesTheCodesMessageAndStaysOpen()
        Hook()
        PlaceProgramFiles()
        Dim f As New Global.EPF.connect_database
        f.Show()
        f.txt_Server.Text = "127.0.0.1"
        f.txt_user.Text = "epf"
        f.txt_pass.Text = "wrong"
        f.btn_connect.PerformClick()
        Pump()
        Assert.Equal("Check Your Network Connection or Call Your Network Administrator !!!!", LastMessage())
        ' The connect form stays open after the failed attempt.
        Assert.True(f.Visible)
        f.Close()
    End Sub

    ''' <summary>
    ''' Subclasses the program's application class only to reach its protected OnCreateMainForm.
    ''' </summary>
    Private Class StartApp
        Inherits Global.EPF.My.MyApplication
        Public Function MakeMainForm() As Form
            ' OnCreateMainForm sets MainForm, which is returned so the test can compare it with
            ' Forms.MDIParent1.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

End Class
