' Lets the user pick one employee by name in a combo box, by employee code or by EPF number, then
' builds rows for the report named in REPORTVAR and opens selection_report as a dialog. On load,
' the combo is bound to every employee_detail row and one of the public tables tb1, dd or tb gets
' its columns. Next checks that both text boxes are filled and dispatches to form_20, form_19 or
' form_10d. Those methods query MySQL through the shared conn, cmd and adp fields and add rows by
' position into the table built at load. The lookup handlers keep the combo, code box and EPF box
' on the same employee by setting ComboBox1.SelectedValue, whose change event calls textfill.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Public Class selectemployee
    Dim d As String
    ''' <summary>
    ''' Shared by every query in the form and replaced with a new command before each one, so no
    ''' parameters carry over between calls.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim ds1 As New DataSet
    ''' <summary>
    ''' One adapter is reused throughout; its SelectCommand is swapped for the current cmd just
    ''' before each Fill.
    ''' </summary>
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Every method that opens this reader closes it before the next command runs on conn, because
    ''' a MySQL connection cannot run another command while a reader is still open.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")
    Dim a As Integer
    Dim btn_status As String
    Public bMgr As BindingManagerBase
    ''' <summary>
    ''' Each of the three names gets its own New DataTable. Load gives one of them its columns
    ''' according to REPORTVAR, and the matching report method fills its rows before the dialog
    ''' opens.
    ''' </summary>
    Public tb, dd, tb1 As New DataTable
    ''' <summary>
    ''' Holds the emp_id found by a code or EPF lookup, turned to text through Val, and is then used
    ''' to select the matching combo entry.
    ''' </summary>
    Dim id As String
    ''' <summary>
    ''' Runs two queries on conn. A reader pass collects every emp_name for the combo's
    ''' suggest-append list. An adapter fill into table std then becomes the combo's data source,
    ''' showing emp_name and using emp_id as the value.
    ''' </summary>
    Public Sub fill_grid()
        Dim versionList As New List(Of String)
        Dim versionCollection As New AutoCompleteStringCollection()
        cmd = New MySqlCommand("select emp_id,epf, emp_code, emp_name from employee_detail  order by emp_name ", conn)
        reader = cmd.ExecuteReader()
        While (reader.Read())
            versionList.Add(reader.Item("emp_name"))
        End While
        ' Closed before the adapter fill below, which needs the connection free.
        reader.Close()
        versionCollection.AddRange(versionList.ToArray())
        ComboBox1.AutoCompleteCustomSource = versionCollection
        Me.ComboBox1.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        Me.ComboBox1.AutoCompleteSource = AutoCompleteSource.CustomSource


        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("select emp_id, emp_code,epf, emp_name from employee_detail  order by emp_name ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")
        ComboBox1.DisplayMember = "emp_name"
        ComboBox1.ValueMember = "emp_id"
        ' DataSource is set after DisplayMember and ValueMember. Binding selects the first row and
        ' raises SelectedValueChanged, so textfill fills the code and EPF boxes for that employee.
        ' With no employees the list stays empty and the boxes stay blank.
        ComboBox1.DataSource = ds.Tables("std")
    End Sub
    Private Sub selectemployee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' InitializeComponent must run first so the controls exist when set_theme_in_forms receives
    ''' the form.
    ''' </summary>
    Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    ''' <summary>
    ''' connection() runs before fill_grid because fill_grid queries conn at once. The three
    ''' REPORTVAR strings tested here, case included, must equal those in btn_next_Click. Otherwise
    ''' a report method adds rows to a table that has no columns.
    ''' </summary>
    Private Sub selectemployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        connection()
        fill_grid()

        If REPORTVAR = "Form_20" Then

            ' These column orders must match the positional Rows.Add calls in form_20 (tb1), form_19
            ' (dd) and form_10d (tb).
            tb1.Columns.Clear()
            ' Columns are cleared first, so adding the same names again cannot raise a
            ' duplicate-column error.
            tb1.Rows.Clear()
            tb1.Columns.Add("emp_name", GetType(String))
            tb1.Columns.Add("f_name", GetType(String))
            tb1.Columns.Add("address", GetType(String))
            tb1.Columns.Add("nomine1", GetType(String))
            tb1.Columns.Add("employer_address", GetType(String))
            tb1.Columns.Add("acc_no", GetType(String))
            tb1.Columns.Add("contact_no", GetType(String))
            tb1.Columns.Add("esi_no", GetType(String))
            tb1.Columns.Add("reason", GetType(String))
            tb1.Columns.Add("branch_address", GetType(String))
            tb1.Columns.Add("bank_name", GetType(String))
            tb1.Columns.Add("bank1", GetType(String))
            tb1.Columns.Add("bank_ifs", GetType(String))
            tb1.Columns.Add("doj", GetType(String))
            tb1.Columns.Add("dol", GetType(String))
            tb1.Columns.Add("leave_reason", GetType(String))
            tb1.Columns.Add("dob", GetType(String))
            tb1.Columns.Add("nominee_name", GetType(String))
            tb1.Columns.Add("nominee_address", GetType(String))
            tb1.Columns.Add("nominee_reltion", GetType(String))
            tb1.Columns.Add("nominee_dob", GetType(String))
            ' Receives the whole-year age that the SQL computes as a decimal. In tb1, climant_age
            ' is a String, while the same column in tb is Int32.
            tb1.Columns.Add("age", GetType(Int32))
            tb1.Columns.Add("climant_name", GetType(String))
            tb1.Columns.Add("climant_dob", GetType(String))
            tb1.Columns.Add("climant_rel", GetType(String))
            tb1.Columns.Add("climant_add", GetType(String))
            tb1.Columns.Add("climant_sex", GetType(String))
            tb1.Columns.Add("climant_age", GetType(String))
            tb1.Columns.Add("epf_no", GetType(String))
            tb1.Columns.Add("sex", GetType(String))
            tb1.Columns.Add("status", GetType(String))

        End If


        ' dd starts with twelve per-month columns: the first six for the left month and the six
        ' ending in 1 for the paired right month. Employee fields, four totals and company fields
        ' follow. Unlike tb1 and tb, esi_no is Int64 and doj and dob are Date here.
        If REPORTVAR = "form_19" Then
            dd.Rows.Clear()
            dd.Columns.Clear()
            dd.Rows.Clear()
            dd.Columns.Add("pf", GetType(Double))
            dd.Columns.Add("firm_pf", GetType(Double))
            dd.Columns.Add("fp", GetType(Double))

            dd.Columns.Add("firm_fp", GetType(Double))

            dd.Columns.Add("wages", GetType(Double))
            dd.Columns.Add("month", GetType(String))
            dd.Columns.Add("pf1", GetType(Double))
            dd.Columns.Add("firm_pf1", GetType(Double))
            dd.Columns.Add("fp1", GetType(Double))
            dd.Columns.Add("wages1", GetType(Double))
            dd.Columns.Add("month1", GetType(String))

            dd.Columns.Add("firm_fp1", GetType(Double))
            dd.Columns.Add("emp_name", GetType(String))
            dd.Columns.Add("f_name", GetType(String))
            dd.Columns.Add("address", GetType(String))
            dd.Columns.Add("employer_address", GetType(String))
            dd.Columns.Add("acc_no", GetType(String))
            dd.Columns.Add("contact_no", GetType(String))
            ' Receives the Double g, which form_19 gets from Val. For example, "12345" becomes
            ' 12345.
            dd.Columns.Add("esi_no", GetType(Int64))
            dd.Columns.Add("reason", GetType(String))
            dd.Columns.Add("branch_address", GetType(String))
            dd.Columns.Add("bank_name", GetType(String))
            dd.Columns.Add("bank1", GetType(String))
            dd.Columns.Add("bank_ifs", GetType(String))
            ' form_19 supplies these dates as dd/mm/YYYY strings converted to Date, so the
            ' conversion follows the current culture's date order.
            dd.Columns.Add("doj", GetType(Date))
            dd.Columns.Add("dol", GetType(String))
            dd.Columns.Add("leave_reason", GetType(String))
            dd.Columns.Add("dob", GetType(Date))
            dd.Columns.Add("tot_Pf", GetType(Double))
            dd.Columns.Add("tot_fp", GetType(Double))
            dd.Columns.Add("tot_Pf1", GetType(Double))

            dd.Columns.Add("tot_fp1", GetType(Double))
            dd.Columns.Add("comp_name", GetType(String))
            dd.Columns.Add("comp_phone", GetType(String))
            dd.Columns.Add("comp_state", GetType(String))
            dd.Columns.Add("status", GetType(String))
            dd.Columns.Add("epf_no", GetType(String))
            dd.Columns.Add("p_aadress", GetType(String))


        End If

        ' Same layout as tb1, except that climant_age is Int32 here.
        If REPORTVAR = "Form_10D" Then
            tb.Columns.Clear()
            tb.Rows.Clear()
            tb.Columns.Add("emp_name", GetType(String))
            tb.Columns.Add("f_name", GetType(String))
            tb.Columns.Add("address", GetType(String))
            tb.Columns.Add("nomine1", GetType(String))
            tb.Columns.Add("employer_address", GetType(String))
            tb.Columns.Add("acc_no", GetType(String))
            tb.Columns.Add("contact_no", GetType(String))
            tb.Columns.Add("esi_no", GetType(String))
            tb.Columns.Add("reason", GetType(String))
            tb.Columns.Add("branch_address", GetType(String))
            tb.Columns.Add("bank_name", GetType(String))
            tb.Columns.Add("bank1", GetType(String))
            tb.Columns.Add("bank_ifs", GetType(String))
            tb.Columns.Add("doj", GetType(String))
            tb.Columns.Add("dol", GetType(String))
            tb.Columns.Add("leave_reason", GetType(String))
            tb.Columns.Add("dob", GetType(String))
            tb.Columns.Add("nominee_name", GetType(String))
            tb.Columns.Add("nominee_address", GetType(String))
            tb.Columns.Add("nominee_reltion", GetType(String))
            tb.Columns.Add("nominee_dob", GetType(String))
            tb.Columns.Add("age", GetType(Int32))
            tb.Columns.Add("climant_name", GetType(String))
            tb.Columns.Add("climant_dob", GetType(String))
            tb.Columns.Add("climant_rel", GetType(String))
            tb.Columns.Add("climant_add", GetType(String))
            tb.Columns.Add("climant_sex", GetType(String))
            tb.Columns.Add("climant_age", GetType(Int32))
            tb.Columns.Add("epf_no", GetType(String))
            tb.Columns.Add("sex", GetType(String))
            tb.Columns.Add("status", GetType(String))


        End If

    End Sub

    ''' <summary>
    ''' Only checks that both boxes hold some text, not that they name the same or any employee.
    ''' Each known report exits after its method, so only an unlisted REPORTVAR reaches the final
    ''' two lines, which open the dialog without building any table here.
    ''' </summary>
    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click
        If txt_empcode.Text = "" Then
            MsgBox("Please Enter the Employee Code", MsgBoxStyle.Critical)
            txt_empcode.Focus()
            Exit Sub
        End If
        If txt_epfno.Text = "" Then
            MsgBox("Please Enter the EPF Number", MsgBoxStyle.Critical)
            txt_epfno.Focus()
            Exit Sub
        End If


        If REPORTVAR = "Form_20" Then
            form_20()
            Exit Sub
        End If

        If REPORTVAR = "form_19" Then
            form_19()
            Exit Sub
        End If

        If REPORTVAR = "Form_10D" Then
            form_10d()
            Exit Sub
        End If
        ' ShowDialog cannot be called on a form that is already visible, so a visible default
        ' instance is disposed first, and the next reference to selection_report yields a fresh
        ' one.
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()


    End Sub
    ''' <summary>
    ''' Reads one employee's details into locals, then loads that employee's monthly salary rows. It
    ''' builds exactly six dd rows, each pairing one month from March to August with one from
    ''' September to February, and adds totals before opening the report dialog.
    ''' </summary>
    Public Sub form_19()
        ds = New DataSet
        ds.Clear()

        ' acc_no and epf_no are both 'PN/' plus seven characters of the firm's epf from the sixth
        ' character, then '/' and the employee's epf. For example, 'ABCDE0012345' and '678' give
        ' 'PN/0012345/678'. A leave_date of 01/01/1900 becomes '', and leave_reason letters
        ' outside C, S, R, D and P become ''.
        cmd = New MySqlCommand("SELECT  e.pincode as p_aadress,e.bank_ifs_code as p_aadress,concat('PN/',substring(f.epf,6,7),'/',e.epf)  as epf_no,e.uan as status,e.email as comp_state,e.acc_no as bank_acc,ucase(e.emp_name) as emp_name,ucase(e.f_name) as f_name,ucase(e.Address) as address ,f.address as employer_address,concat('PN/',substring(f.epf,6,7),'/',e.epf) as acc_no,convert(ifnull(e.contact,0),char) as contact_no ,e.esi as esi_no,e.reason as reason,e.branch_address as branch_address,e.bank as bank_name,e.branch as bank1,e.bank_ifs_code as bank_ifs,date_format(e.doj,'%d/%m/%Y') as doj,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as dol ,CASE e.leave_reason    WHEN  'C' THEN  'Cessation'  WHEN  'S' THEN  'Superannuation' WHEN  'R' THEN  'Retirement' WHEN  'D' THEN  'Death in Service' WHEN  'P' THEN  'Permanent Disablement' else ''  END AS leave_reason,date_format(e.dob,'%d/%m/%Y') as dob,f.c_name as comp_name from employee_detail e  left join firm_detail f on f.c_id=f.c_id   where e.emp_id in (@emp_id) or e.emp_code in (@emp_code ) ", conn)
        ' Here the two WHERE tests are joined by OR, so a row matching either the selected name or
        ' the typed code is returned. form_20 and form_10d use AND in their main query.
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
        adp.SelectCommand = cmd
        adp.Fill(ds, "data")

        Dim d, e, f, i, j, l, o, p, r, s As String
        Dim bd, ba As Date
        Dim name, emp_name1, acn, contact, esi_no1, emp_ifs As String
        Dim g As Double
        ' Only Rows(0) is read, so the query must return at least one row. When the selected id
        ' and the typed code belong to different employees, the OR returns both, and whichever
        ' comes first is used.
        name = ds.Tables("data").Rows(0).Item("emp_name")
        acn = ds.Tables("data").Rows(0).Item("acc_no")
        contact = ds.Tables("data").Rows(0).Item("contact_no")
        ' Val keeps only the leading number, so "12AB" gives 12 and non-numeric text gives 0.
        g = Val(ds.Tables("data").Rows(0).Item("esi_no"))

        emp_ifs = ds.Tables("data").Rows(0).Item("bank_ifs")
        emp_name1 = ds.Tables("data").Rows(0).Item("f_name")
        e = ds.Tables("data").Rows(0).Item("address")
        esi_no1 = ds.Tables("data").Rows(0).Item("employer_address")
        Dim firm_pf, firmt_f, t_f, e_p_f, firm_fp, fp1 As Double
        Dim month, month1 As String
        Dim firm_pf1, wages1, firm_fp1 As Double
        ' reason and branch_address go through ToString, so a DBNull becomes "". The other fields
        ' are assigned directly and need non-null values.
        Dim leave_reson As String = ds.Tables("data").Rows(0).Item("reason").ToString
        o = ds.Tables("data").Rows(0).Item("branch_address").ToString
        l = ds.Tables("data").Rows(0).Item("bank_name")
        f = ds.Tables("data").Rows(0).Item("bank1")
        Dim leave_type As String = ds.Tables("data").Rows(0).Item("leave_reason")
        ' The dd/mm/YYYY text is converted to Date here using the current culture.
        ba = ds.Tables("data").Rows(0).Item("doj")
        d = ds.Tables("data").Rows(0).Item("dol")

        bd = ds.Tables("data").Rows(0).Item("dob")
        p = ds.Tables("data").Rows(0).Item("comp_name")
        r = ds.Tables("data").Rows(0).Item("bank_acc")
        s = ds.Tables("data").Rows(0).Item("comp_state")
        Dim t_p, t_f1, t_pf, t_fp1 As Double
        ' status holds the uan value, s the email and r the bank account. By position, they reach
        ' the dd columns status, comp_state and comp_phone.
        Dim status As String = ds.Tables("data").Rows(0).Item("status")
        Dim epf_no As String = ds.Tables("data").Rows(0).Item("epf_no")
        i = ds.Tables("data").Rows(0).Item("p_aadress")
        Dim n_ame As String = ds.Tables("data").Rows(0).Item("p_aadress")
        ' Clear removes the rows but keeps table data's columns. The next Fill adds its own
        ' missing columns to the same table, so tb ends up holding only salary rows under the
        ' union of both column sets.
        ds.Clear()
        ' Returns per-month salary rows for employees whose epf_status is 'Yes'. The columns ot,
        ' tss and ett are renamed pf, firm_pf and firm_fp, and mon carries the month number that
        ' the loop compares through Val.
        cmd = New MySqlCommand("SELECT e.pincode as p_aadress,e.bank_ifs_code as p_aadress,e.uan as status,e.email as comp_state,e.emp_code,s.epf_sal as wages , cal_basic, ot as pf,tss as firm_pf, ett as firm_fp,mon FROM sal_gen s left join employee_detail e on e.emp_id=s.emp_id  where e.epf_status='Yes' and   (e.emp_id in (@emp_id) or e.emp_code in (@emp_code )) ", conn)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
        adp.SelectCommand = cmd
        adp.Fill(ds, "data")
        tb = ds.Tables("data")
        ' m1 walks the left months 3 to 8, and m_10_m walks the right months 9 to 12 and then 1 to
        ' 2.
        Dim m1, m_10_m As Integer
        m1 = 3
        m_10_m = 9

        Dim month_10_1 As String = ""
        Dim month_10_2 As String = ""
        Dim m_10_p As Double
        dd.Rows.Clear()
        ' The six passes pair March with September, April with October, May with November, June
        ' with December, July with January and August with February.
        For k = 0 To 5
            Try
                month_10_1 = month_form19(m1)
                ' All salary rows are scanned for month m1. On a match the values are taken and
                ' control jumps to ly. With no match, the left side is zeroed. The month name is
                ' still filled in either way.
                For j2 = 0 To tb.Rows.Count - 1
                    ' Val("3") is 3. A mon that does not start with a digit gives 0 and never
                    ' matches.
                    If Val(tb.Rows(j2).Item("mon")) = m1 Then
                        firm_pf = tb.Rows(j2).Item("pf")
                        firmt_f = tb.Rows(j2).Item("firm_pf")
                        m_10_p = tb.Rows(j2).Item("wages")
                        month_10_1 = month_form19(m1)
                        firm_fp = tb.Rows(j2).Item("firm_fp")
                        ' t_f is 0 on every match, so the fp column is 0 and tot_fp equals
                        ' firm_fp.
                        t_f = 0
                        GoTo ly
                    Else
                        ' Nothing assigned to a Double gives 0. A later matching row still
                        ' overwrites these values before the jump.
                        firm_pf = Nothing
                        firmt_f = Nothing
                        m_10_p = Nothing
                        month_10_1 = month_form19(m1)
                        firm_fp = Nothing
                        t_f = Nothing
                    End If
                Next j2

            Catch
                ' A DBNull in a matched row fails the Double conversion and lands here. That side
                ' is zeroed, and control falls through to ly.
                firm_pf = Nothing
                firmt_f = Nothing
                m_10_p = Nothing
                month_10_1 = month_form19(m1)
                firm_fp = Nothing
                t_f = Nothing
            End Try
ly:

            m1 = m1 + 1
            ' After December, m_10_m is 13 and is reset to 1 before the lookup, so the fifth pass
            ' reads January and the sixth February.
            If m_10_m > 12 Then
                m_10_m = 1
            End If
            month1 = month_form19(m_10_m)
            Try
                For j2 = 0 To tb.Rows.Count - 1
                    If Val(tb.Rows(j2).Item("mon")) = m_10_m Then
                        fp1 = tb.Rows(j2).Item("pf")
                        firm_pf1 = tb.Rows(j2).Item("firm_pf")
                        wages1 = tb.Rows(j2).Item("wages")
                        month1 = month_form19(m_10_m)
                        firm_fp1 = tb.Rows(j2).Item("firm_fp")
                        ' e_p_f stays 0, so the fp1 column is 0 and tot_fp1 equals firm_fp1.
                        e_p_f = Nothing
                        GoTo aq
                    Else
                        fp1 = Nothing
                        firm_pf1 = Nothing
                        wages1 = Nothing
                        month1 = month_form19(m_10_m)
                        firm_fp1 = Nothing
                        e_p_f = Nothing
                    End If
                Next j2

            Catch
                fp1 = Nothing
                firm_pf1 = Nothing
                wages1 = Nothing
                month1 = month_form19(m_10_m)
                firm_fp1 = Nothing
                e_p_f = Nothing
            End Try
aq:
            m_10_m = m_10_m + 1
            ' For example, pf 1800 and firm_pf 550 give tot_Pf 2350. The right-month totals are
            ' built the same way from fp1 and firm_pf1.
            t_p = firm_pf + firmt_f
            t_f1 = t_f + firm_fp
            t_pf = fp1 + firm_pf1
            t_fp1 = e_p_f + firm_fp1
            ' There are 38 values in dd column order: the left month, the right month, employee
            ' fields, the four totals, then comp_name, comp_phone, comp_state, status, epf_no and
            ' p_aadress. Reordering either this list or the columns in Load shifts every later
            ' value.
            dd.Rows.Add(firm_pf, firmt_f, t_f, firm_fp, m_10_p, month_10_1, fp1, firm_pf1, e_p_f, wages1, month1, firm_fp1, name, emp_name1, e, esi_no1, acn, contact, g, leave_reson, o, l, f, emp_ifs, ba, d, leave_type, bd, t_p, t_f1, t_pf, t_fp1, p, r, s, status, epf_no, i)
        Next k
        dd = dd
        ' dd is emptied before the loop, so every Next press on this form holds only these six
        ' rows when the viewer opens.
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()
    End Sub
    ''' <summary>
    ''' Maps 1 to 12 to English month names. Any other value, such as 0 or 13, returns "".
    ''' </summary>
    Public Function month_form19(ByVal month As Object)
        Dim temp As String = ""

        Select Case month
            Case 1
                temp = "January"
            Case 2
                temp = "February"
            Case 3
                temp = "March"
            Case 4
                temp = "April"
            Case 5
                temp = "May"
            Case 6
                temp = "June"
            Case 7
                temp = "July"
            Case 8
                temp = "August"
            Case 9
                temp = "September"
            Case 10
                temp = "October"
            Case 11
                temp = "November"
            Case 12
                temp = "December"
        End Select
        Return temp
    End Function

    ''' <summary>
    ''' Fills table std twice: first with the employee query, whose two tests are both required,
    ''' then with the claimant query, which accepts either test. The claimant values are copied onto
    ''' every employee row added to tb1.
    ''' </summary>
    Public Sub form_20()
        ds = New DataSet
        ds.Clear()
        ' The age is the year part of FROM_DAYS applied to the day gap. A gap of 12,000 days falls
        ' in year 0032, giving 32. A dob of 01/01/1900 gives 0.
        cmd = New MySqlCommand(" SELECT  e.sex as sex ,e.epf as epf_no,ucase(e.emp_name) as emp_name,ucase(e.f_name )as f_name,ucase(e.Address) as address ,e.status as status ,em.nom_sex as nomine1,f.address as employer_address,e.acc_no as acc_no,ifnull(e.contact,0) as contact_no ,e.esi as esi_no,e.reason as reason,e.branch_address as branch_address,e.bank as bank_name,e.branch as bank1,e.bank_ifs_code as bank_ifs,date_format(e.doj,'%d/%m/%Y') as doj,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as dol ,CASE e.leave_reason    WHEN  'C' THEN  'Cessation'  WHEN 'S' THEN  'Superannuation' WHEN  'R' THEN  'Retirement' WHEN  'D' THEN  'Death in Service' WHEN  'P' THEN  'Permanent Disablement' else ''  END AS leave_reason,date_format(e.dob,'%d/%m/%Y') as dob,em.nom_name as nominee_name,em.nom_address as nominee_address, em.nom_relation as nominee_reltion,date_format(em.nom_dob,'%d/%m/%Y') as  nominee_dob, convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal)   as age from employee_detail e left join firm_detail f on f.c_id=f.c_id left join emp_nominee_master em   on em.emp_id=e.emp_id  where e.emp_id in (@emp_id) and e.emp_code in (@emp_code )  ", conn)
        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")
        ' Its rows land in the same std table, so they carry only climant columns, with emp_name
        ' as DBNull. The employee rows have climant_name as DBNull. The two loops below rely on
        ' this split.
        cmd = New MySqlCommand("SELECT n.nom_name as climant_name,n.nom_dob as climant_dob,n.nom_relation as climant_rel,n.nom_address as climant_add,n.nom_sex as climant_sex, convert( if(date_format(n.nom_dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(n.nom_dob)), '%Y')),decimal)   as climant_age FROM emp_nominee_master n left join employee_detail e on e.nomi=n.id  where e.emp_id in (@emp_id) or e.emp_code in (@emp_code )", conn)
        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")

        ' This empties whichever table dd referred to before, then points dd at std. After this
        ' call, dd no longer refers to the table Load built.
        dd.Rows.Clear()
        dd = ds.Tables("std")

        Dim name As String
        Dim r As String
        Dim age As Integer
        Dim r3 As String
        name = ""
        Dim rel As String = ""
        r = ""
        age = 0
        r3 = ""
        Dim da As Date

        Dim i As Integer

        ' Every row with a non-empty claimant name overwrites the locals, so the last one wins.
        ' With none, name, rel, r and r3 stay "", age stays 0 and da keeps the default Date.
        For i = 0 To dd.Rows.Count - 1
            If IsDBNull(dd.Rows(i).Item("climant_name")) = True Then
            Else
                If dd.Rows(i).Item("climant_name") <> "" Then
                    name = dd.Rows(i).Item("climant_name")

                    ' climant_dob comes back as an unformatted date here. It goes into tb1's
                    ' String column as that Date's text form.
                    da = dd.Rows(i).Item("climant_dob")

                    rel = dd.Rows(i).Item("climant_rel")
                    r = dd.Rows(i).Item("climant_add")
                    r3 = dd.Rows(i).Item("climant_sex")
                    age = dd.Rows(i).Item("climant_age")
                End If
            End If
        Next

        tb1.Rows.Clear()
        ' Adds one tb1 row per employee row from the first query. Rows from the claimant query are
        ' skipped by the DBNull test.
        For i = 0 To dd.Rows.Count - 1
            If IsDBNull(dd.Rows(i).Item("emp_name")) = True Then

            Else
                ' Values are placed by position, so this argument list must stay in the same order
                ' as the tb1 columns built in Load. tb1 is emptied before this loop, so each Next
                ' press starts afresh.
                tb1.Rows.Add(dd.Rows(i).Item("emp_name"), dd.Rows(i).Item("f_name"), dd.Rows(i).Item("address"), dd.Rows(i).Item("nomine1"), dd.Rows(i).Item("employer_address"), dd.Rows(i).Item("acc_no"), dd.Rows(i).Item("contact_no"), dd.Rows(i).Item("esi_no"), dd.Rows(i).Item("reason"), dd.Rows(i).Item("branch_address"), dd.Rows(i).Item("bank_name"), dd.Rows(i).Item("bank1"), dd.Rows(i).Item("bank_ifs"), dd.Rows(i).Item("doj"), dd.Rows(i).Item("dol"), dd.Rows(i).Item("leave_reason"), dd.Rows(i).Item("dob"), dd.Rows(i).Item("nominee_name"), dd.Rows(i).Item("nominee_address"), dd.Rows(i).Item("nominee_reltion"), dd.Rows(i).Item("nominee_dob"), dd.Rows(i).Item("age"), name, da, rel, r, r3, age, dd.Rows(i).Item("epf_no"), dd.Rows(i).Item("sex"), dd.Rows(i).Item("status"))

            End If
        Next
        tb1 = tb1
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()

    End Sub
    ''' <summary>
    ''' This is the same flow as form_20, but the date of birth and claimant date of birth come back as
    ''' '' for the 01/01/1900 value, and the result goes into tb.
    ''' </summary>
    Public Sub form_10d()
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand(" SELECT  e.sex as sex ,e.epf as epf_no,ucase(e.emp_name) as emp_name,ucase(e.f_name )as f_name,ucase(e.Address) as address ,e.status as status ,em.nom_sex as nomine1,f.address as employer_address,e.acc_no as acc_no,ifnull(e.contact,0) as contact_no ,e.esi as esi_no,e.reason as reason,e.branch_address as branch_address,e.bank as bank_name,e.branch as bank1,e.bank_ifs_code as bank_ifs,date_format(e.doj,'%d/%m/%Y') as doj,if(date_format(e.leave_date,'%d/%m/%Y')='01/01/1900','',date_format(e.leave_date,'%d/%m/%Y')) as dol ,CASE e.leave_reason    WHEN  'C' THEN  'Cessation'  WHEN 'S' THEN  'Superannuation' WHEN  'R' THEN  'Retirement' WHEN  'D' THEN  'Death in Service' WHEN  'P' THEN  'Permanent Disablement' else ''  END AS leave_reason,if(date_format(e.dob ,'%d/%m/%Y')='01/01/1900','',date_format(e.dob ,'%d/%m/%Y')) as dob,em.nom_name as nominee_name,em.nom_address as nominee_address, em.nom_relation as nominee_reltion,date_format(em.nom_dob,'%d/%m/%Y') as  nominee_dob, convert( if(date_format(e.dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(e.dob)), '%Y')),decimal)   as age from employee_detail e left join firm_detail f on f.c_id=f.c_id left join emp_nominee_master em   on em.emp_id=e.emp_id  where e.emp_id in (@emp_id) and e.emp_code in (@emp_code )  ", conn)
        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")


        ' Unlike form_20, climant_dob comes back as dd/mm/YYYY text, or '' for 01/01/1900, so it
        ' is held in a String.
        cmd = New MySqlCommand("SELECT n.nom_name as climant_name,if(date_format(n.nom_dob,'%d/%m/%Y')='01/01/1900','',date_format(n.nom_dob,'%d/%m/%Y')) as climant_dob,n.nom_relation as climant_rel,n.nom_address as climant_add,n.nom_sex as climant_sex, convert( if(date_format(n.nom_dob,'%d/%m/%Y')='01/01/1900',0,DATE_FORMAT(FROM_DAYS(TO_DAYS(@now) - TO_DAYS(n.nom_dob)), '%Y')),decimal)   as climant_age FROM emp_nominee_master n left join employee_detail e on e.nomi=n.id  where e.emp_id in (@emp_id) or e.emp_code in (@emp_code )", conn)
        cmd.Parameters.AddWithValue("@now", Date.Now.Date)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")
        dd.Rows.Clear()
        dd = ds.Tables("std")


        Dim age As Integer
        Dim name As String = ""
        Dim rel As String = ""
        Dim add As String = ""
        Dim s As String = ""
        age = 0
        ' Stays unassigned when no claimant row has a name, and the tb row then gets Nothing for
        ' climant_dob.
        Dim dob As String

        Dim i As Integer

        ' As in form_20, the last claimant row with a non-empty name supplies the values for every
        ' employee row.
        For i = 0 To dd.Rows.Count - 1
            If IsDBNull(dd.Rows(i).Item("climant_name")) = True Then
            Else
                If dd.Rows(i).Item("climant_name") <> "" Then
                    name = dd.Rows(i).Item("climant_name")
                    dob = dd.Rows(i).Item("climant_dob")
                    rel = dd.Rows(i).Item("climant_rel")
                    add = dd.Rows(i).Item("climant_add")
                    s = dd.Rows(i).Item("climant_sex")
                    age = dd.Rows(i).Item("climant_age")
                End If
            End If
        Next

        ' tb is a shared field that form_19 also reassigns, so it is cleared here before any
        ' employee rows are added.
        tb.Rows.Clear()
        For i = 0 To dd.Rows.Count - 1
            If IsDBNull(dd.Rows(i).Item("emp_name")) = True Then
            Else
                dd = dd
                ' Values are placed by position, so this must follow the tb column order built in
                ' Load.
                tb.Rows.Add(dd.Rows(i).Item("emp_name"), dd.Rows(i).Item("f_name"), dd.Rows(i).Item("address"), dd.Rows(i).Item("nomine1"), dd.Rows(i).Item("employer_address"), dd.Rows(i).Item("acc_no"), dd.Rows(i).Item("contact_no"), dd.Rows(i).Item("esi_no"), dd.Rows(i).Item("reason"), dd.Rows(i).Item("branch_address"), dd.Rows(i).Item("bank_name"), dd.Rows(i).Item("bank1"), dd.Rows(i).Item("bank_ifs"), dd.Rows(i).Item("doj"), dd.Rows(i).Item("dol"), dd.Rows(i).Item("leave_reason"), dd.Rows(i).Item("dob"), dd.Rows(i).Item("nominee_name"), dd.Rows(i).Item("nominee_address"), dd.Rows(i).Item("nominee_reltion"), dd.Rows(i).Item("nominee_dob"), dd.Rows(i).Item("age"), name, dob, rel, add, s, age, dd.Rows(i).Item("epf_no"), dd.Rows(i).Item("sex"), dd.Rows(i).Item("status"))
            End If
        Next
        tb = tb
        If selection_report.Visible Then selection_report.Dispose()
        selection_report.ShowDialog()
    End Sub
    ''' <summary>
    ''' Looks up the employee by the combo's selected id and copies its code and EPF number into the
    ''' text boxes. When no row matches, both boxes keep their text.
    ''' </summary>
    Public Sub textfill()
        cmd = New MySqlCommand("select emp_id,emp_code,epf,emp_name from employee_detail where  emp_id=@emp_id   order by id", conn)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            txt_empcode.Text = reader.Item("emp_code").ToString
            txt_epfno.Text = reader.Item("epf").ToString
        End If
        reader.Close()
    End Sub


    ''' <summary>
    ''' Runs the same lookup as textfill, so the boxes are refreshed from the selected id when focus
    ''' leaves the combo.
    ''' </summary>
    Private Sub ComboBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.Leave
        cmd = New MySqlCommand("select emp_id,emp_code,epf,emp_name from employee_detail where  emp_id=@emp_id   order by id", conn)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            txt_empcode.Text = reader.Item("emp_code").ToString
            txt_epfno.Text = reader.Item("epf").ToString
        End If
        reader.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' This is how every change to ComboBox1.SelectedValue, including those made by the lookups
    ''' below, rewrites both text boxes.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedValueChanged
        textfill()
    End Sub

    Private Sub txt_empcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_empcode.KeyDown

    End Sub

    ''' <summary>
    ''' Enter (character 13) is marked handled so the key is not processed further. The first
    ''' employee with this trimmed code, by id order, is looked up, and focus moves to the combo
    ''' whether or not one is found.
    ''' </summary>
    Private Sub txt_empcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_empcode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            cmd = New MySqlCommand("select emp_id,emp_code,epf,emp_name from employee_detail where  emp_code=@emp_code   order by id", conn)
            cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
            Dim found As Boolean = False
            reader = cmd.ExecuteReader()
            If reader.Read() Then
                id = Val(reader.Item("emp_id").ToString)

                txt_epfno.Text = reader.Item("epf").ToString
                found = True
            End If

            reader.Close()
            ' Selection is made only after the reader is closed, because the resulting
            ' SelectedValueChanged runs textfill, which opens another reader on conn. With no
            ' match, the combo and the typed code stay as they are.
            If found Then ComboBox1.SelectedValue = id
            ComboBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as pressing Enter, run when focus leaves the code box, without moving focus.
    ''' </summary>
    Private Sub txt_empcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_empcode.Leave
        cmd = New MySqlCommand("select emp_id,emp_code,epf,emp_name from employee_detail where  emp_code=@emp_code   order by id", conn)
        cmd.Parameters.AddWithValue("@emp_code", Trim(txt_empcode.Text))
        Dim found As Boolean = False
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            id = Val(reader.Item("emp_id").ToString)

            txt_epfno.Text = reader.Item("epf").ToString
            found = True
        End If

        reader.Close()
        If found Then ComboBox1.SelectedValue = id
    End Sub

    Private Sub txt_empcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_empcode.TextChanged

    End Sub

    ''' <summary>
    ''' Enter looks up the first employee with this trimmed EPF number, copies its code and selects
    ''' it in the combo. The combo change then refreshes both boxes through textfill.
    ''' </summary>
    Private Sub txt_epfno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_epfno.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            cmd = New MySqlCommand("select emp_id,emp_code,epf,emp_name from employee_detail where  epf=@epf   order by id", conn)
            cmd.Parameters.AddWithValue("@epf", Trim(txt_epfno.Text))
            Dim found As Boolean = False
            reader = cmd.ExecuteReader()
            If reader.Read() Then
                id = Val(reader.Item("emp_id").ToString)
                txt_empcode.Text = reader.Item("emp_code").ToString
                found = True
            End If

            reader.Close()
            If found Then ComboBox1.SelectedValue = id
        End If
    End Sub

    ''' <summary>
    ''' Same EPF lookup as pressing Enter, run when focus leaves the EPF box.
    ''' </summary>
    Private Sub txt_epfno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_epfno.Leave
        cmd = New MySqlCommand("select emp_id,emp_code,epf,emp_name from employee_detail where  epf=@epf   order by id", conn)
        cmd.Parameters.AddWithValue("@epf", Trim(txt_epfno.Text))
        Dim found As Boolean = False
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            id = Val(reader.Item("emp_id").ToString)
            txt_empcode.Text = reader.Item("emp_code").ToString
            found = True
        End If

        reader.Close()
        If found Then ComboBox1.SelectedValue = id
    End Sub

    Private Sub txt_epfno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_epfno.TextChanged

    End Sub

    Private Sub btn_exist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exist.Click
        Me.Close()
    End Sub
End Class
