' Lets the user pick one employee by name from an auto-complete combo, by employee code, or by UAN
' number, and keeps the three fields in step by looking each entry up in employee_detail.
' connection() must run before fill_grid because every query goes through conn. All lookups share
' the cmd and reader fields, and each closes its reader before the next query runs, because a
' MySqlConnection allows only one open DataReader at a time. On Next, the code is checked against
' the table, its emp_id is stored in the public field, and selection_report is shown modally. On
' load, REPORTVAR decides which of the public tables tb, dd or tb1 gets an empty column schema.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Public Class selectemployee_uan

    Private d As String

    ''' <summary>
    ''' Reused by every handler; each one replaces it with a fresh command rather than clearing
    ''' parameters.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim ds_1 As New DataSet
    Dim ds1 As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' The form-wide reader must be closed before anything that can trigger another query, such as
    ''' setting ComboBox1.SelectedValue.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim email_id As New Regex("\S+@\S+\.\S+")
    Dim website As New Regex("www+.\S+\.\S+")
    Dim a As Integer
    Dim btn_status As String
    Public bMgr As BindingManagerBase
    ''' <summary>
    ''' Public tables that this class only shapes with columns and never fills with rows.
    ''' </summary>
    Public tb As New DataTable
    Public dd As New DataTable
    Public tb1 As New DataTable
    ''' <summary>
    ''' Set only by btn_next_Click from the row matching the typed employee code, just before
    ''' selection_report opens.
    ''' </summary>
    Public emp_id As Integer
    ''' <summary>
    ''' Holds emp_id as text after Val, so an emp_id of 42 is stored as "42".
    ''' </summary>
    Dim id As String
    ''' <summary>
    ''' Runs two queries: one builds the combo's auto-complete names, the other fills the DataSet it
    ''' binds to. Both sort by emp_name, so suggestions and list items come in the same order.
    ''' </summary>
    Public Sub fill_grid()
        Dim nameCollection As New List(Of String)
        Dim autoCollection As New AutoCompleteStringCollection()
        ' Only emp_name is read from this result; the other columns are ignored.
        cmd = New MySqlCommand("select emp_id,epf, emp_code, emp_name from employee_detail  order by emp_name ", conn)
        reader = cmd.ExecuteReader()
        While reader.Read
            nameCollection.Add(reader("emp_name"))
        End While
        reader.Close()
        ' Duplicate names stay in the suggestion list as they are.
        autoCollection.AddRange(nameCollection.ToArray())
        ComboBox1.AutoCompleteCustomSource = autoCollection
        ComboBox1.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ComboBox1.AutoCompleteSource = AutoCompleteSource.CustomSource

        'fill data in combo with data set
        ds = New DataSet
        ds.Clear()

        cmd = New MySqlCommand("select emp_id, emp_code,epf, emp_name from employee_detail  order by emp_name ", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "std")

        ComboBox1.DisplayMember = "emp_name"
        ComboBox1.ValueMember = "emp_id"
        ' DisplayMember and ValueMember are set before DataSource, so SelectedValue is emp_id from
        ' the first bind onward. Binding raises SelectedValueChanged, which runs textfill; the
        ' reader above is already closed by then.
        ComboBox1.DataSource = ds.Tables("std")

    End Sub

    ''' <summary>
    ''' Escape closes the form the same way btn_exist does.
    ''' </summary>
    Private Sub selectemployee_uan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Applies the theme after InitializeComponent, so the controls passed in as part of Me already
    ''' exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call set_theme_in_forms(Me)
    End Sub

    ''' <summary>
    ''' Binds the combo, then builds the column schema for the one report named by REPORTVAR. If
    ''' none of the three names matches, no table gets columns.
    ''' </summary>
    Private Sub selectemployee_uan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        connection()
        Call fill_grid()

        ' An exact string comparison, so "Form_20", "form_19" and "Form_10D" must be spelled and
        ' cased exactly as REPORTVAR holds them.
        If REPORTVAR = "Form_20" Then

            ' Columns are cleared before being re-added, so adding the same names again cannot
            ' raise a DuplicateNameException if the table already has a schema.
            tb1.Columns.Clear()
            tb1.Rows.Clear()
            tb1.Columns.Add("emp_name", GetType(System.String))
            tb1.Columns.Add("f_name", GetType(System.String))
            tb1.Columns.Add("address", GetType(System.String))
            tb1.Columns.Add("nomine1", GetType(System.String))
            tb1.Columns.Add("employer_address", GetType(System.String))
            tb1.Columns.Add("acc_no", GetType(System.String))
            tb1.Columns.Add("contact_no", GetType(System.String))
            tb1.Columns.Add("esi_no", GetType(System.String))
            tb1.Columns.Add("reason", GetType(System.String))


            tb1.Columns.Add("branch_address", GetType(System.String))
            tb1.Columns.Add("bank_name", GetType(System.String))
            tb1.Columns.Add("bank1", GetType(System.String))
            tb1.Columns.Add("bank_ifs", GetType(System.String))
            tb1.Columns.Add("doj", GetType(System.String))
            tb1.Columns.Add("dol", GetType(System.String))
            tb1.Columns.Add("leave_reason", GetType(System.String))
            tb1.Columns.Add("dob", GetType(System.String))
            tb1.Columns.Add("nominee_name", GetType(System.String))

            tb1.Columns.Add("nominee_address", GetType(System.String))
            tb1.Columns.Add("nominee_reltion", GetType(System.String))
            tb1.Columns.Add("nominee_dob", GetType(System.String))
            ' age is the only Int32 column here; every other Form_20 column, including
            ' climant_age, is String.
            tb1.Columns.Add("age", GetType(System.Int32))
            tb1.Columns.Add("climant_name", GetType(System.String))
            tb1.Columns.Add("climant_dob", GetType(System.String))
            tb1.Columns.Add("climant_rel", GetType(System.String))
            tb1.Columns.Add("climant_add", GetType(System.String))
            tb1.Columns.Add("climant_sex", GetType(System.String))
            tb1.Columns.Add("climant_age", GetType(System.String))

            tb1.Columns.Add("epf_no", GetType(System.String))
            tb1.Columns.Add("sex", GetType(System.String))
            tb1.Columns.Add("status", GetType(System.String))

        End If

        ' Most columns come in pairs with and without a trailing 1 (pf/pf1, wages/wages1,
        ' month/month1), plus totals for each set. Unlike the other two schemas, esi_no is Int64
        ' and doj/dob are DateTime.
        If REPORTVAR = "form_19" Then
            dd.Rows.Clear()
            dd.Columns.Clear()
            dd.Rows.Clear()
            dd.Columns.Add("pf", GetType(System.Double))
            dd.Columns.Add("firm_pf", GetType(System.Double))
            dd.Columns.Add("fp", GetType(System.Double))
            dd.Columns.Add("firm_fp", GetType(System.Double))
            dd.Columns.Add("wages", GetType(System.Double))
            dd.Columns.Add("month", GetType(System.String))
            dd.Columns.Add("pf1", GetType(System.Double))
            dd.Columns.Add("firm_pf1", GetType(System.Double))
            dd.Columns.Add("fp1", GetType(System.Double))
            dd.Columns.Add("wages1", GetType(System.Double))
            dd.Columns.Add("month1", GetType(System.String))
            dd.Columns.Add("firm_fp1", GetType(System.Double))
            dd.Columns.Add("emp_name", GetType(System.String))
            dd.Columns.Add("f_name", GetType(System.String))
            dd.Columns.Add("address", GetType(System.String))
            dd.Columns.Add("employer_address", GetType(System.String))
            dd.Columns.Add("acc_no", GetType(System.String))
            dd.Columns.Add("contact_no", GetType(System.String))
            dd.Columns.Add("esi_no", GetType(System.Int64))
            dd.Columns.Add("reason", GetType(System.String))
            dd.Columns.Add("branch_address", GetType(System.String))
            dd.Columns.Add("bank_name", GetType(System.String))
            dd.Columns.Add("bank1", GetType(System.String))
            dd.Columns.Add("bank_ifs", GetType(System.String))
            dd.Columns.Add("doj", GetType(System.DateTime))
            dd.Columns.Add("dol", GetType(System.String))
            dd.Columns.Add("leave_reason", GetType(System.String))
            dd.Columns.Add("dob", GetType(System.DateTime))
            dd.Columns.Add("tot_Pf", GetType(System.Double))
            dd.Columns.Add("tot_fp", GetType(System.Double))
            dd.Columns.Add("tot_Pf1", GetType(System.Double))
            dd.Columns.Add("tot_fp1", GetType(System.Double))
            dd.Columns.Add("comp_name", GetType(System.String))
            dd.Columns.Add("comp_phone", GetType(System.String))
            dd.Columns.Add("comp_state", GetType(System.String))
            dd.Columns.Add("status", GetType(System.String))
            dd.Columns.Add("epf_no", GetType(System.String))
            dd.Columns.Add("p_aadress", GetType(System.String))

        End If
        ' Same columns as the Form_20 schema, except that climant_age is Int32 here instead of
        ' String.
        If REPORTVAR = "Form_10D" Then

            tb.Columns.Clear()
            tb.Rows.Clear()
            tb.Columns.Add("emp_name", GetType(System.String))
            tb.Columns.Add("f_name", GetType(System.String))
            tb.Columns.Add("address", GetType(System.String))
            tb.Columns.Add("nomine1", GetType(System.String))
            tb.Columns.Add("employer_address", GetType(System.String))
            tb.Columns.Add("acc_no", GetType(System.String))
            tb.Columns.Add("contact_no", GetType(System.String))
            tb.Columns.Add("esi_no", GetType(System.String))
            tb.Columns.Add("reason", GetType(System.String))


            tb.Columns.Add("branch_address", GetType(System.String))
            tb.Columns.Add("bank_name", GetType(System.String))
            tb.Columns.Add("bank1", GetType(System.String))
            tb.Columns.Add("bank_ifs", GetType(System.String))

            tb.Columns.Add("doj", GetType(System.String))
            tb.Columns.Add("dol", GetType(System.String))
            tb.Columns.Add("leave_reason", GetType(System.String))
            tb.Columns.Add("dob", GetType(System.String))
            tb.Columns.Add("nominee_name", GetType(System.String))

            tb.Columns.Add("nominee_address", GetType(System.String))
            tb.Columns.Add("nominee_reltion", GetType(System.String))
            tb.Columns.Add("nominee_dob", GetType(System.String))
            tb.Columns.Add("age", GetType(System.Int32))
            tb.Columns.Add("climant_name", GetType(System.String))
            tb.Columns.Add("climant_dob", GetType(System.String))
            tb.Columns.Add("climant_rel", GetType(System.String))
            tb.Columns.Add("climant_add", GetType(System.String))
            tb.Columns.Add("climant_sex", GetType(System.String))
            tb.Columns.Add("climant_age", GetType(System.Int32))
            tb.Columns.Add("epf_no", GetType(System.String))
            tb.Columns.Add("sex", GetType(System.String))
            tb.Columns.Add("status", GetType(System.String))

        End If
    End Sub
    ''' <summary>
    ''' The code and the UAN must both be non-empty, but only the code is looked up. The UAN is
    ''' never checked against the found row.
    ''' </summary>
    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click

        If txt_empcode.Text = "" Then
            MsgBox("Please Enter the Employee Code", MsgBoxStyle.Critical)
            txt_empcode.Focus()
        ElseIf txt_uanno.Text = "" Then
            MsgBox("Please Enter the Uan Number", MsgBoxStyle.Critical)
            txt_uanno.Focus()
        Else
            cmd = New MySqlCommand("select * from employee_detail where emp_code=@emp_code", conn)
            cmd.Parameters.AddWithValue("emp_code", txt_empcode.Text)
            Dim found As Boolean = False
            ' Using closes this local reader even if reading emp_id fails. It shadows the
            ' form-wide reader field.
            Using reader As MySqlDataReader = cmd.ExecuteReader()
                If reader.Read() Then
                    emp_id = reader("emp_id")
                    found = True
                End If
            End Using
            ' When the code is unknown, emp_id keeps whatever value it had before and the report
            ' form is not opened.
            If Not found Then
                MsgBox("Employee Code not found", MsgBoxStyle.Critical)
                txt_empcode.Focus()
                Exit Sub
            End If
            ' ShowDialog cannot be called on a form that is already shown, so a visible instance
            ' is disposed first.
            If selection_report.Visible Then selection_report.Dispose()
            selection_report.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Copies the code and UAN of the combo's selected emp_id into the two text boxes. If no row
    ''' matches, both boxes keep their previous text.
    ''' </summary>
    Sub textfill()
        cmd = New MySqlCommand("select emp_id,emp_code,uan,emp_name from employee_detail where  emp_id=@emp_id   order by id", conn)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            txt_empcode.Text = reader("emp_code").ToString
            txt_uanno.Text = reader("uan").ToString
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Runs the same lookup as textfill when focus leaves the combo, so text typed and
    ''' auto-completed there also refreshes the code and UAN boxes.
    ''' </summary>
    Private Sub ComboBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.Leave

        cmd = New MySqlCommand("select emp_id,emp_code,uan,emp_name from employee_detail where  emp_id=@emp_id   order by id", conn)
        cmd.Parameters.AddWithValue("@emp_id", ComboBox1.SelectedValue)
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            txt_empcode.Text = reader("emp_code").ToString
            txt_uanno.Text = reader("uan").ToString
        End If
        reader.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Runs for every change of the selected value, including the one caused by binding in
    ''' fill_grid and by code that sets SelectedValue.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedValueChanged
        Call textfill()
    End Sub

    Private Sub txt_empcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_empcode.KeyDown
    End Sub

    Private Sub txt_empcode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_empcode.KeyPress
        ' Character 13 is Enter. Only Enter triggers the lookup; other keys are typed normally.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True ' howler sound avoid
            ' The typed code is trimmed, so " E01 " matches a stored "E01". Only the first row is
            ' used if several share the code.
            cmd = New MySqlCommand("select emp_id,emp_code,uan,emp_name from employee_detail where  emp_code=@emp_code   order by id", conn)
            cmd.Parameters.AddWithValue("@emp_code", Trim(Me.txt_empcode.Text))
            Dim found As Boolean = False
            reader = cmd.ExecuteReader()
            If reader.Read() Then
                id = Val(reader("emp_id").ToString)
                txt_uanno.Text = reader("uan").ToString
                found = True
            End If
            reader.Close()
            ' The reader is closed before SelectedValue is set, because that assignment runs
            ' textfill and opens another reader. On a miss the combo and the UAN box are left
            ' unchanged.
            If found Then ComboBox1.SelectedValue = id
            ' Moving focus to the combo raises txt_empcode_Leave, which runs the same lookup once
            ' more.
            ComboBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the Enter lookup whenever the code box loses focus, so tabbing out also syncs the
    ''' UAN and the combo.
    ''' </summary>
    Private Sub txt_empcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_empcode.Leave
        cmd = New MySqlCommand("select emp_id,emp_code,uan,emp_name from employee_detail where  emp_code=@emp_code   order by id", conn)
        cmd.Parameters.AddWithValue("@emp_code", Trim(Me.txt_empcode.Text))
        Dim found As Boolean = False
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            id = Val(reader("emp_id").ToString)
            txt_uanno.Text = reader("uan").ToString
            found = True
        End If
        reader.Close()
        If found Then ComboBox1.SelectedValue = id
    End Sub

    Private Sub txt_empcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_empcode.TextChanged

    End Sub

    ''' <summary>
    ''' Mirrors the employee code lookup, but searches by the trimmed UAN and fills the code box. It
    ''' does not move focus afterwards.
    ''' </summary>
    Private Sub txt_uanno_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_uanno.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True ' howler sound avoid
            cmd = New MySqlCommand("select emp_id,emp_code,uan,emp_name from employee_detail where  uan=@uan   order by id", conn)
            cmd.Parameters.AddWithValue("@uan", Trim(Me.txt_uanno.Text))
            Dim found As Boolean = False
            reader = cmd.ExecuteReader()
            If reader.Read() Then
                id = Val(reader("emp_id").ToString)
                txt_empcode.Text = reader("emp_code").ToString
                found = True
            End If
            reader.Close()
            ' On a match, this assignment runs textfill, which rewrites both boxes from the
            ' combo's row.
            If found Then ComboBox1.SelectedValue = id

        End If
    End Sub

    ''' <summary>
    ''' Runs the UAN lookup again whenever focus leaves the UAN box. An unknown UAN leaves the code
    ''' box and the combo as they were.
    ''' </summary>
    Private Sub txt_uanno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_uanno.Leave
        cmd = New MySqlCommand("select emp_id,emp_code,uan,emp_name from employee_detail where  uan=@uan   order by id", conn)
        cmd.Parameters.AddWithValue("@uan", Trim(Me.txt_uanno.Text))
        Dim found As Boolean = False
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            id = Val(reader("emp_id").ToString)
            txt_empcode.Text = reader("emp_code").ToString
            found = True
        End If
        reader.Close()
        If found Then ComboBox1.SelectedValue = id

    End Sub

    Private Sub txt_uanno_TextChanged(sender As Object, e As System.EventArgs) Handles txt_uanno.TextChanged

    End Sub

    Private Sub btn_exist_Click(sender As Object, e As System.EventArgs) Handles btn_exist.Click
        Me.Close()
    End Sub
End Class
