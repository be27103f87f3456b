Imports System.Reflection
Imports System.Linq

Public Class MasterTests

    ' The one-field masters: Add and Edit ask the name in an InputBox, Delete asks to confirm.
    <Theory>
    <InlineData("m5", "designation_master", "designation")>
    <InlineData("m6", "department_master", "department")>
    <InlineData("ToolStripMenuItem4", "station_master", "station")>
    <InlineData("ToolStripMenuItem6", "level_master", "level")>
    <InlineData("m3", "status_master", "status")>
    <InlineData("LoanMasterToolStripMenuItem", "loan_master", "name")>
    Public Sub ListMaster_AddsEditsAndDeletesRows(ByVal item As String, ByVal table As String, ByVal column As String)
        ' Each case starts from its own new company named after the table, so the group_concat at
        ' the end sees only the rows this test added.
        EpfApp.NewCompany("List " & table)
        ' Open matches the form type by name ignoring case, so the table name doubles as the form
        ' name; department_master, for example, finds Department_master.
        Dim f = Open(item, table)
        Dim grid = CType(Find(f, "dtg_desi"), DataGridView)
        For Each v In {"one", "two", "three"}
            ' Typing must be set up before the click: the InputBox is modal, so the click only
            ' returns once the timer has answered it.
            Typing(v)
            Click(f, "btn_add")
        Next
        ' After one, two and three are added, row 0 is "one" and row 2 is "three"; the edit
        ' renames row 0 and the delete removes row 2.
        ClickCell(grid, 0)
        Typing("first")
        Click(f, "btn_edit")
        ClickCell(grid, 2)
        Click(f, "btn_delete")
        f.Close()
        ' The names come back upper-cased, so one, two and three, with one renamed to first and
        ' three deleted, read FIRST,TWO in id order.
        Assert.Equal("FIRST,TWO", Scalar("select group_concat(" & column & " order by id) from " & table))
    End Sub

    ' The record masters: Add, fill, Save; browse to a record, Edit, Save; Delete. Save with no name
    ' gives the form's own message.
    <Theory>
    <InlineData("ToolStripMenuItem5", "branch_master", "Please Fill Batch Name")>
    <InlineData("ToolStripMenuItem7", "holiday_master", "Please Enter Name")>
    <InlineData("AllowanceDeductionMasterToolStripMenuItem", "allowance_master", "Please Enter Name")>
    Public Sub RecordMaster_AddsEditsAndDeletesAndNeedsAName(ByVal item As String, ByVal table As String, ByVal empty As String)
        EpfApp.NewCompany("Rec " & table)
        Dim f = Open(item, table)
        ' Cleared first so that LastMessage can only return what the empty Save raised.
        Messages.Clear()
        Click(f, "btn_add")
        Click(f, "btn_save")
        Assert.Equal(empty, LastMessage())
        For Each v In {"One", "Two", "Three"}
            ' Add is pressed only while enabled, since the form may still be in add mode after the
            ' failed empty Save.
            If Find(f, "btn_add").Enabled Then Click(f, "btn_add")
            Find(f, "txt_name").Text = v
            ' Only forms that have a date box get a date; on the others Find returns Nothing.
            If Find(f, "txt_date") IsNot Nothing Then Find(f, "txt_date").Text = "25/12/2024"
            Click(f, "btn_save")
        Next
        Click(f, "btn_first")
        Click(f, "btn_edit")
        Find(f, "txt_name").Text = "First"
        Click(f, "btn_save")
        Click(f, "btn_last")
        Click(f, "btn_delete")
        f.Close()
        ' Only the four names used are counted, so other rows in the table stay out of the result;
        ' First replaced One, and Three, the last record, was deleted.
        Assert.Equal("First,Two", Scalar("select group_concat(name order by id) from " & table & " where name in ('First','One','Two','Three')"))
    End Sub

    <Fact>
    Public Sub AllowanceRate_SavesTheAmountAndRateOfEachHead()
        EpfApp.NewCompany("Rate Co")
        AddAllowance("HRA")
        Dim f = Open("ToolStripMenuItem3", "allowance_rate_master")
        Dim grid = Forms.allowance_rate_master.dtg_rate
        ' HRA, the only allowance this company has, is expected in the first row.
        grid.Rows(0).Cells("Amount").Value = 500
        grid.Rows(0).Cells("Rate").Value = 10
        Click(f, "btn_save")
        f.Close()
        ' The rate grid writes back to allowance_master, so amount and rate are read from the HRA
        ' row there.
        Assert.Equal("500.00/10.00", Scalar("select concat(amt,'/',rate) from allowance_master where name='HRA'"))
    End Sub

    ' The users are the sign-in's (paydyn.create_user); the company stays the current database.
    <Fact>
    Public Sub CreateUser_ManagesTheUsersTheSignInChecks()
        Dim db = EpfApp.NewCompany("User Co")
        ' The user table is in the shared paydyn database, not the company's, so leftovers from an
        ' earlier run are removed here and again at the end.
        TestDb.Exec("delete from paydyn.create_user where name like 'clerk%'")
        Dim f = Open("m8", "create_user")
        Dim u = Forms.create_user
        Messages.Clear()
        Click(f, "btn_save")
        Assert.Equal("Enter User Name and Password", LastMessage())
        For Each n In {"clerk1", "clerk2"}
            u.txt_name.Text = n
            u.txt_pass.Text = "pw"
            Click(f, "btn_save")
        Next
        u.txt_name.Text = "clerk1"
        u.txt_pass.Text = "new"
        ' Saving a name that already exists is expected to change its password, not add a second
        ' row.
        Click(f, "btn_save")
        u.txt_name.Text = "clerk2"
        ' Delete takes the user named in the box.
        Click(f, "btn_delete")
        f.Close()
        ' UsersScalar reads paydyn on its own connection and leaves the application's connection
        ' alone.
        Assert.Equal("clerk1=new", UsersScalar("select group_concat(name,'=',password) from paydyn.create_user where name like 'clerk%'"))
        ' Managing users must not move the application's connection away from the company's
        ' database.
        Assert.Equal(db, Global.EPF.Module1.conn.Database)
        TestDb.Exec("delete from paydyn.create_user where name like 'clerk%'")
    End Sub

    ' admin_master opens only from ResetPasswordToolStripMenuItem_Click, which no item joins.
    <Fact>
    Public Sub AdminMaster_SetsThenChangesThePassword()
        Dim main = EpfApp.Main()
        EpfApp.NewCompany("Admin Co")
        ' The handler is private, so it is reached through reflection and invoked with main as
        ' both target and sender.
        Dim reset = GetType(Global.EPF.MDIParent1).GetMethod("ResetPasswordToolStripMenuItem_Click", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim f = Forms.admin_master
        Messages.Clear()
        ' Each round holds old, new and confirm: first set a password with an empty old one, then
        ' try a wrong old one, then change boss to chief.
        For Each p In {New String() {"", "boss", "boss"}, New String() {"wrong", "x", "x"}, New String() {"boss", "chief", "chief"}}
            reset.Invoke(main, {main, EventArgs.Empty})
            Pump(2)
            ' Read again on each round, because the default instance of a closed form is a new
            ' object.
            f = Forms.admin_master
            f.txt_name.Text = "admin"
            f.txt_old_pass.Text = p(0)
            f.txt_new_pass.Text = p(1)
            f.txt_confirm.Text = p(2)
            f.btn_save.PerformClick()
            Pump(2)
        Next
        ' A round can leave the form open, so it is closed only if still visible.
        If f.Visible Then f.Close()
        Assert.Equal("Password Changed|Invalid Password|Password Changed", String.Join("|", Messages))
        Assert.Equal("chief", Scalar("select password from admin_master where name='admin'"))
    End Sub

    ' Employee Detail: two employees with an allowance, a nominee for the first, the first edited
    ' twice (its nominee and branch kept), the second deleted; Save with no name gives the form's own message.
    <Fact>
    Public Sub Employee_AddsWithAllowanceAndNomineeEditsAndDeletes()
        EpfApp.NewCompany("Staff Co")
        AddAllowance("HRA")
        ' Inserted straight into the table so that Pune is in the branch combo when the employee
        ' form opens.
        Scalar("insert into branch_master (name) values ('Pune')")
        Dim f = Open("m2", "employee_detail")
        Dim e = Forms.employee_detail
        Messages.Clear()
        Click(f, "btn_add")
        Click(f, "btn_save")
        Assert.Equal("Please Enter Employee Name", LastMessage())
        For Each p In {New String() {"Ravi", "101"}, New String() {"Sita", "102"}}
            If e.btn_add.Enabled Then Click(f, "btn_add")
            e.txt_emp_name.Text = p(0)
            e.chk_epf.Checked = True
            e.txt_epf.Text = p(1)
            ' Column 2 of the first allowance row holds the amount for HRA, the only allowance.
            e.dtg_allow.Rows(0).Cells(2).Value = 1500
            e.cmb_branch.SelectedIndex = e.cmb_branch.FindStringExact("Pune")
            Click(f, "btn_save")
        Next
        Click(f, "btn_first")
        ' Kept so that the nominee can be checked against Ravi's id after Sita is gone.
        Dim ravi = e.txt_emp_id.Text
        ' Button2 brings up nominee_master for the employee on screen.
        e.Button2.PerformClick()
        Pump(3)
        Dim n = Forms.nominee_master
        n.btn_add.PerformClick()
        n.txt_nominee.Text = "Asha"
        n.txt_nom_rel.Text = "Wife"
        n.btn_save.PerformClick()
        Pump(3)
        n.Close()
        Click(f, "btn_edit")
        e.txt_emp_name.Text = "Ravi Kumar"
        Click(f, "btn_save")
        Click(f, "btn_last")
        ' btn_last lands on Sita, who was saved second, so she is the one deleted.
        Click(f, "btn_delete")
        Click(f, "btn_first")
        ' This second edit saves without changing anything; the assertions then show that Save
        ' keeps the stored nominee and branch.
        Click(f, "btn_edit")
        Click(f, "btn_save")
        f.Close()
        Assert.Equal("Ravi Kumar/101", Scalar("select group_concat(emp_name,'/',epf) from employee_detail"))
        Assert.Equal("Asha|Pune", Scalar("select concat_ws('|', n.nom_name, b.name) from employee_detail e join emp_nominee_master n on n.id = e.nomi join branch_master b on b.id = e.branch1"))
        Assert.Equal("Asha", Scalar("select group_concat(nom_name) from emp_nominee_master where emp_id=" & ravi))
        ' Each employee got 1500, so 1500 rather than 3000 shows that Sita's allowance rows went
        ' with her.
        Assert.Equal(1500D, CDec(Scalar("select sum(f.amt) from allowance_fix f join allowance_master a on a.id=f.a_id where a.name='HRA'")))
    End Sub

    ' A duplicate EPF number: leaving the box shows the notice, Save gives the message.
    <Fact>
    Public Sub Employee_DuplicateEpfNumberShowsTheNoticeAndIsNotSaved()
        EpfApp.NewCompany("Dup Co")
        Dim f = Open("m2", "employee_detail")
        Dim e = Forms.employee_detail
        For Each n In {"Ravi", "Sita"}
            If e.btn_add.Enabled Then Click(f, "btn_add")
            e.txt_emp_name.Text = n
            e.chk_epf.Checked = True
            ' Focusing the EPF box and then the name box makes the EPF box lose focus, and that is
            ' what raises the notice.
            e.txt_epf.Focus()
            e.txt_epf.Text = "101"
            e.txt_emp_name.Focus()
            ' Cleared on each pass, so LastMessage after the loop belongs to Sita's Save.
            Messages.Clear()
            Click(f, "btn_save")
        Next
        ' The notice is found among the open forms by its type name, and its text is read from its
        ' first control.
        Dim notice = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "NoticeForm").Select(Function(x) x.Controls(0).Text)
        Assert.Contains("EPF No. Already Exist", notice)
        Assert.Equal("EPF No. Already Exist", LastMessage())
        f.Close()
        Assert.Equal(1L, Scalar("select count(*) from employee_detail"))
    End Sub

    ' The employee's sub-dialogs add to its lists; find_record brings an employee up by code; the
    ' Excel button writes the employee list on the Desktop.
    <Fact>
    Public Sub Employee_SubDialogsFindRecordAndExcelList()
        EpfApp.NewCompany("Sub Co")
        Dim f = Open("m2", "employee_detail")
        Dim e = Forms.employee_detail
        Click(f, "btn_add")
        ' Each entry pairs a button on the employee form with the dialog it opens and the combo
        ' that should then list the new entry.
        For Each d In {New With {.Btn = e.btn_desi, .Dlg = CType(Forms.designation_master, Form), .Cmb = e.cmb_desi},
                       New With {.Btn = e.btn_dept, .Dlg = CType(Forms.Department_master, Form), .Cmb = e.cmb_dept},
                       New With {.Btn = e.btn_station, .Dlg = CType(Forms.station_master, Form), .Cmb = e.cmb_station},
                       New With {.Btn = e.btn_level, .Dlg = CType(Forms.level_master, Form), .Cmb = e.cmb_level},
                       New With {.Btn = e.btn_batch, .Dlg = CType(Forms.branch_master, Form), .Cmb = e.cmb_branch}}
            Dim dlg = d.Dlg
            WhenShown(dlg, Sub()
                               ' The list masters have no Save button, take the name in an
                               ' InputBox and store it upper-cased; the record masters take it in
                               ' txt_name, so it is given there already upper-cased.
                               If Find(dlg, "btn_save") Is Nothing Then
                                   Typing("Works")
                                   Click(dlg, "btn_add")
                               Else
                                   Click(dlg, "btn_add")
                                   Find(dlg, "txt_name").Text = "WORKS"
                                   Click(dlg, "btn_save")
                               End If
                               dlg.Close()
                           End Sub)
            d.Btn.PerformClick()
            Pump(2)
            d.Cmb.SelectedIndex = d.Cmb.FindStringExact("WORKS")
            ' FindStringExact returns -1 when nothing matches, so a missing entry fails here, and
            ' the dialog's name tells which one.
            Assert.True(d.Cmb.SelectedIndex > 0, d.Dlg.Name)
        Next
        e.txt_emp_name.Text = "Ravi"
        Click(f, "btn_save")
        Click(f, "btn_add")
        e.txt_emp_name.Text = "Sita"
        Click(f, "btn_save")
        Assert.Equal("WORKS", Scalar("select d.designation from employee_detail e join designation_master d on d.id=e.designation where e.emp_name='Ravi'"))

        WhenShown(Forms.find_record, Sub()
                                         ' Sita was saved second, so code 2 must bring her up.
                                         Forms.find_record.txt_code.Text = "2"
                                         Forms.find_record.btn_show.PerformClick()
                                     End Sub)
        Click(f, "btn_find")
        Assert.Equal("Sita", e.txt_emp_name.Text)

        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        IO.Directory.CreateDirectory(desktop)
        ' The Desktop's files are noted first, so that Single below finds exactly the one file
        ' this click wrote.
        Dim before = IO.Directory.GetFiles(desktop, "Employee_List_*")
        Messages.Clear()
        e.Button1.PerformClick()
        Pump(2)
        f.Close()
        Assert.Equal("", String.Join("|", Messages))
        Dim file = IO.Directory.GetFiles(desktop, "Employee_List_*").Except(before).Single()
        Dim xl As New Global.Microsoft.Office.Interop.Excel.Application
        xl.Workbooks.Open(file)
        Dim cell = Function(r As Integer, c As Integer) CStr(xl.Cells(r, c).Value)
        ' Row 1, column 1 holds the company name; employees start on row 4, with the code in
        ' column 2, the name in column 3 and the designation in column 5.
        Assert.Equal({"Sub Co", "1", "Ravi", "WORKS", "2", "Sita"}, {cell(1, 1), cell(4, 2), cell(4, 3), cell(4, 5), cell(5, 2), cell(5, 3)})
        IO.File.Delete(file)
    End Sub

    Private Shared Sub AddAllowance(ByVal name As String)
        Dim a = Open("AllowanceDeductionMasterToolStripMenuItem", "allowance_master")
        Click(a, "btn_add")
        Find(a, "txt_name").Text = name
        Click(a, "btn_save")
        a.Close()
    End Sub

    ''' <summary>
    ''' Clicks the named item under the Master menu, pumps until the form has opened, and returns
    ''' the first visible MDI child whose type name matches, ignoring case; hidden instances are
    ''' skipped.
    ''' </summary>
    Private Shared Function Open(ByVal item As String, ByVal form As String) As Form
        Dim main = EpfApp.Main()
        main.MasterToolStripMenuItem.DropDownItems(item).PerformClick()
        Pump(5)
        Return main.MdiChildren.First(Function(c) String.Equals(c.GetType().Name, form, StringComparison.OrdinalIgnoreCase) AndAlso c.Visible)
    End Function

    ''' <summary>
    ''' Searches the whole control tree; a missing name gives Nothing, which the tests use to tell
    ''' forms with optional controls apart.
    ''' </summary>
    Private Shared Function Find(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True).FirstOrDefault()
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal button As String)
        CType(Find(f, button), Button).PerformClick()
        ' Pumps so that the handler's work, including any forms it opens, is done before the next
        ' step.
        Pump(3)
    End Sub

    ' Answers the next InputBox (a plain Form with a TextBox) with text and OK.
    Private Shared Sub Typing(ByVal text As String)
        ' Polls every 50 ms until a visible form whose type is exactly Form appears; the
        ' application's own forms are subclasses and never match.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType() Is GetType(Form) AndAlso x.Visible).ToArray()
                                   t.Stop()
                                   ' Setting DialogResult on a modal form closes it and ends its
                                   ' ShowDialog with OK.
                                   box.Controls.OfType(Of TextBox)().First().Text = text
                                   box.DialogResult = DialogResult.OK
                               Next
                           End Sub
        t.Start()
    End Sub

    Private Shared Function UsersScalar(ByVal sql As String) As Object
        Using c As New MySqlConnection(ConnString & "database=paydyn")
            c.Open()
            Return New MySqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

End Class
