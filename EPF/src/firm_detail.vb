' Maintains the single employer record of a payroll database through a Windows form. On load it
' reads the first firm_detail row into the fields, and Add, Edit, Save, Cancel and Delete switch
' the form between a read-only view mode and an edit mode tracked by btn_status. Saving a new
' record builds a fresh database name from the existing payroll databases of the session year,
' creates that schema, switches to it and inserts the row; saving an edit updates the row in the
' current database. Delete removes the row and drops its schema. The shared fields cmd, reader,
' database_code, id and pic_size carry state between steps, so pictobytes must run before the size
' check and cell_click must run before Edit or Delete.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports System.IO
Public Class firm_detail
    Dim d As String
    ''' <summary>
    ''' Reused by every query, but each step assigns a new command, so parameters never carry over
    ''' from one statement to the next.
    ''' </summary>
    Dim cmd As New MySqlCommand
    ''' <summary>
    ''' Shared with sc_name, whose Fill appends rows to the "data" table on each call; duplicate
    ''' rows leave the computed maximum unchanged. btn_delete replaces it with a new set.
    ''' </summary>
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    Dim a As Integer
    ''' <summary>
    ''' Holds "ADD" or "UPDATE", set by the Add and Edit buttons and read by btn_save_Click to
    ''' choose the insert or update branch.
    ''' </summary>
    Dim btn_status As String
    ''' <summary>
    ''' Primary key of the loaded row, set by cell_click and used to leave that row out of the
    ''' duplicate-code check.
    ''' </summary>
    Public id As Integer
    Public bMgr As BindingManagerBase
    Dim old_id As String
    ''' <summary>
    ''' Kept for the life of the form, so the same dialog is reused for every logo pick.
    ''' </summary>
    Dim opd As OpenFileDialog = New OpenFileDialog()
    ''' <summary>
    ''' Byte length of the logo encoded as PNG, set by pictobytes and compared with 65535 in
    ''' btn_save_Click.
    ''' </summary>
    Dim pic_size As Double
    ''' <summary>
    ''' Name of the payroll schema the record belongs to: cell_click reads it from the sc_name
    ''' column, and sc_name builds it for a new record. Delete uses it to find both the row and the
    ''' schema.
    ''' </summary>
    Dim database_code As String
    ''' <summary>
    ''' Returns to the employer list: the list form is closed, shown again as a child of MDIParent1
    ''' and then refreshed, so a record added or deleted here shows up in it.
    ''' </summary>
    Private Sub firm_detail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        select_employer.Close()
        select_employer.MdiParent = MDIParent1
        select_employer.Show()
        select_employer.datagrid_data()
    End Sub
    Private Sub firm_detail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' Keyboard navigation: Escape closes the form, Enter and Down move focus to the next control,
    ''' and Up sends Shift+Tab to move back.
    ''' </summary>
    Private Sub firm_detail_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyData = Keys.Enter Then
            ProcessTabKey(True)
        ElseIf e.KeyData = Keys.Down Then
            ProcessTabKey(True)
        ElseIf e.KeyData = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' The theme is applied after InitializeComponent so it reaches the designer-built controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub
    ''' <summary>
    ''' connection() reports whether a database is available. The stored record is loaded only in
    ''' that case; otherwise the form stays empty in view mode with only Add enabled.
    ''' </summary>
    Private Sub firm_detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim val As Boolean
        val = connection()
        enbl(True)
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True
        btn_cancel.Enabled = False
        btn_save.Enabled = False
        ' cmb_status must be filled before cell_click runs, because clr sets its SelectedIndex to
        ' 0 and cell_click then selects the stored status by value; both fail on an empty list.
        Fill_status()
        If val = True Then
            cell_click()
        End If
    End Sub
    ''' <summary>
    ''' Builds the name for a new payroll database. It lists the databases whose names start with
    ''' payroll, keeps those containing the session year with "-" turned into "_", takes the highest
    ''' three-digit suffix among them and adds one.
    ''' </summary>
    Sub sc_name()
        ShowDriveInfo("C")
        connection_cmp()
        cmd = New MySqlCommand("show databases like 'payroll%'", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "data")
        Dim max As Integer
        Dim dt As New DataTable()
        dt.Columns.Add("col1", GetType(Integer))
        Dim x As Integer
        Dim y As Integer
        Dim year, month As String
        y = 0
        ' With session "2015-2016", the filter text is "2015_2016".
        For x = y To ds.Tables("data").Rows.Count - 1
            year = ds.Tables("data").Rows(x).Item(0)
            If year.IndexOf(Trim(MDIParent1.txt_year.Text.Replace("-", "_"))) <> -1 Then
                ' Position 22 is where the suffix begins in names of the form built below.
                ' "payroll" (7 characters), three serial characters, "_", the nine-character year
                ' and "_" take 21 characters, so for a name ending "_2015_2016_004" Mid returns
                ' "004" and Val gives 4.
                month = Mid(ds.Tables("data").Rows(x).Item(0), 22)
                dt.Rows.Add(Val(month))
            End If
        Next
        ' Compute returns DBNull when no database matched. Assigning that to an Integer throws, so
        ' the catch sets 0 and the first database gets suffix 001.
        Try
            max = dt.Compute("max(col1)", "")
        Catch ex As Exception
            max = 0
        End Try

        ' Format pads the number to three digits, so a max of 4 gives "005". Only the first three
        ' characters of HD_Serial are used, which keeps the suffix at position 22 when the serial
        ' has at least three characters.
        database_code = "payroll" & Mid(HD_Serial, 1, 3) & "_" & Trim((MDIParent1.txt_year.Text.Replace("-", "_"))) & "_" & Format(max + 1, "000")
    End Sub
    ''' <summary>
    ''' Supplies the status list with ids 1 to 3. cell_click selects an entry by these ids, and the
    ''' save parameters write the selected id.
    ''' </summary>
    Sub Fill_status()
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("name", GetType(String))
        dt.Rows.Add(1, "COMPANY")
        dt.Rows.Add(2, "INDIVIDUAL")
        dt.Rows.Add(3, "FIRM")
        cmb_status.DataSource = dt
        cmb_status.DisplayMember = "name"
        cmb_status.ValueMember = "id"
    End Sub

    ''' <summary>
    ''' Clears and unlocks the fields for a new record; Save then takes the insert branch because
    ''' btn_status is "ADD".
    ''' </summary>
    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        clr()
        enbl(False)
        btn_status = "ADD"
        btn_add.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_edit.Enabled = False
        btn_delete.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets every field to its new-record default, including a fixed default period and the
    ''' logo.png from the application folder. cmb_state and cmb_status need at least one item each
    ''' for SelectedIndex 0.
    ''' </summary>
    Sub clr()
        txt_address.Text = ""
        txt_c_id.Text = ""
        txt_c_name.Text = ""
        txt_city.Text = ""
        txt_district.Text = ""
        txt_email.Text = ""

        txt_epf.Text = ""
        txt_esi.Text = ""
        txt_fax.Text = ""
        txt_phone.Text = ""
        txt_pan.Text = ""
        txt_tan.Text = ""
        txt_pin.Text = ""
        txt_epfoffice.Text = ""
        ' The defaults are day-first. Save checks their years against the session year and rejects
        ' them for any other session.
        txt_from.Text = "01/04/2015"
        txt_to.Text = "31/03/2016"
        txt_sign_name.Text = ""
        txt_sign_desi.Text = ""
        txt_sign_mob.Text = ""
        txt_bank.Text = ""
        txt_branch.Text = ""
        txt_acc_no.Text = ""
        cmb_state.SelectedIndex = 0
        cmb_status.SelectedIndex = 0
        chk_brick.Checked = False
        chk_exe.Checked = False
        ' Loading a placeholder image keeps PIC.Image set, which pictobytes needs at save time.
        PIC.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
        txt_c_id.Focus()
    End Sub
    ''' <summary>
    ''' Passing True puts the form in view mode, with text boxes read-only and other inputs
    ''' disabled; False allows editing. Text boxes use ReadOnly while the combos, check boxes, logo
    ''' link and date boxes use Enabled, hence the Not.
    ''' </summary>
    Sub enbl(ByVal p)
        txt_address.ReadOnly = p
        txt_c_id.ReadOnly = p
        txt_c_name.ReadOnly = p
        txt_city.ReadOnly = p
        txt_district.ReadOnly = p
        txt_email.ReadOnly = p

        txt_phone.ReadOnly = p
        txt_pan.ReadOnly = p
        txt_tan.ReadOnly = p
        txt_epf.ReadOnly = p
        txt_esi.ReadOnly = p
        txt_fax.ReadOnly = p
        txt_pin.ReadOnly = p
        txt_epfoffice.ReadOnly = p
        txt_bank.ReadOnly = p
        txt_acc_no.ReadOnly = p
        txt_branch.ReadOnly = p
        txt_sign_name.ReadOnly = p
        txt_sign_desi.ReadOnly = p
        txt_sign_mob.ReadOnly = p
        cmb_state.Enabled = Not (p)
        cmb_status.Enabled = Not (p)
        chk_brick.Enabled = Not (p)
        chk_exe.Enabled = Not (p)
        LinkLabel1.Enabled = Not (p)
        txt_from.Enabled = Not (p)
        txt_to.Enabled = Not (p)
        txt_c_id.Focus()
    End Sub

    ''' <summary>
    ''' Discards edits by clearing the form and reloading the stored record. If no connection is
    ''' available, the form stays cleared with only Add enabled.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        enbl(True)
        clr()
        btn_edit.Enabled = False
        btn_delete.Enabled = False
        btn_add.Enabled = True
        btn_edit.Text = "Edit"
        Dim val As Boolean
        val = connection()
        If val = True Then
            cell_click()
        End If
        btn_save.Enabled = False
        btn_cancel.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the first firm_detail row on the current connection into the form and sets id, old_id
    ''' and database_code, which Save and Delete depend on. It then returns to view mode with Add,
    ''' Edit and Delete enabled. If the table has no rows, the fields stay cleared but those buttons
    ''' are still enabled.
    ''' </summary>
    Sub cell_click()
        clr()
        cmd = New MySqlCommand("Select f.* from firm_detail f ", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            ' Columns read through Trim without ToString, from c_id through epf_office, must not
            ' be NULL. The later columns read with ToString turn NULL into an empty string.
            id = reader("id")
            old_id = Trim(reader("c_id"))
            database_code = Trim(reader("sc_name"))
            txt_c_id.Text = Trim(reader("c_id"))
            txt_c_name.Text = Trim(reader("c_name"))
            txt_esi.Text = Trim(reader("esi"))
            txt_epf.Text = Trim(reader("epf"))
            txt_address.Text = Trim(reader("address"))
            txt_city.Text = Trim(reader("city"))
            txt_district.Text = Trim(reader("district"))
            txt_pin.Text = Trim(reader("pin_code"))
            txt_phone.Text = Trim(reader("phone"))
            txt_fax.Text = Trim(reader("fax"))
            txt_email.Text = Trim(reader("email_id"))
            txt_pan.Text = Trim(reader("pan"))
            txt_tan.Text = Trim(reader("tan"))
            txt_epfoffice.Text = Trim(reader("epf_office"))
            ' An empty state selects the first entry, matching how the save writes the first entry
            ' as an empty string.
            If Trim(reader("state").ToString) = "" Then
                cmb_state.SelectedIndex = 0
            Else
                cmb_state.Text = Trim(reader("state").ToString)
            End If
            ' Val turns the stored text into a number, and SelectedValue picks the entry from
            ' Fill_status with that id.
            cmb_status.SelectedValue = CInt(Val(reader("status").ToString))
            ' The type column holds "Brick", "Exempted" or any other text, the same values the
            ' save writes from the two check boxes.
            If Trim(reader("type").ToString) = "Brick" Then
                chk_brick.Checked = True
                chk_exe.Checked = False
            ElseIf Trim(reader("type").ToString) = "Exempted" Then
                chk_exe.Checked = True
                chk_brick.Checked = False
            Else
                chk_exe.Checked = False
                chk_brick.Checked = False
            End If
            Dim bytes As Byte()
            Dim ms As MemoryStream
            PIC.Image = Nothing
            ' The logo is stored as bytes. The MemoryStream is left open because an Image built
            ' from a stream needs that stream for as long as the image is in use. A NULL logo
            ' falls back to logo.png.
            If Not (IsDBNull(reader("logo"))) Then
                bytes = reader("logo")
                ms = New MemoryStream(bytes)
                PIC.Image = Image.FromStream(ms)
            Else
                PIC.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
            End If
            txt_sign_name.Text = Trim(reader("sign_name").ToString)
            txt_sign_desi.Text = Trim(reader("sign_desi").ToString)
            txt_sign_mob.Text = Trim(reader("sign_mob").ToString)
            txt_from.Text = reader("from1").ToString
            txt_to.Text = reader("to1").ToString
            txt_bank.Text = reader("bank").ToString
            txt_acc_no.Text = reader("acc_no").ToString
            txt_branch.Text = reader("bank_branch").ToString
        End If
        ' The reader must be closed before cmd runs anything else on conn, because the connection
        ' allows only one open reader.
        reader.Close()
        enbl(True)
        btn_add.Enabled = True
        btn_delete.Enabled = True
        btn_edit.Enabled = True
        btn_edit.Text = "Edit"
        btn_save.Enabled = False
        btn_cancel.Enabled = False
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the firm_detail row whose sc_name is the loaded database_code
    ''' and then drops that schema, so database_code must already be set by cell_click. Closing the
    ''' form afterwards brings the employer list back.
    ''' </summary>
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim ans As MsgBoxResult
        ans = MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If ans = MsgBoxResult.Yes Then
            ds = New DataSet
            ds.Clear()
            cmd = New MySqlCommand("delete from firm_detail where sc_name=@sc_name", conn)
            cmd.Parameters.AddWithValue("sc_name", database_code)
            cmd.ExecuteNonQuery()
            Try
                ' The schema name is wrapped in backticks, with any backtick inside it doubled so
                ' the name stays one identifier. Errors from the drop, such as a schema that does
                ' not exist, are ignored.
                cmd = New MySqlCommand("Drop SCHEMA  `" & database_code.Replace("`", "``") & "`", conn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            cmd.Dispose()
            ' Clears the employer shown on the main window, since its database has been removed.
            MDIParent1.txt_employer.Text = ""
            Me.Close()
        End If
    End Sub
    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Unlocks the loaded record for editing. txt_c_id is set back to read-only after enbl(False),
    ''' so the company code cannot change in this mode.
    ''' </summary>
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        btn_status = "UPDATE"
        enbl(False)
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        btn_save.Enabled = True
        btn_add.Enabled = False
        btn_cancel.Enabled = True
        txt_c_id.ReadOnly = True
    End Sub
    Private Sub txt_c_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_c_name.KeyDown

    End Sub


    ''' <summary>
    ''' The name accepts only letters in either case (compared through LCase), digits, space,
    ''' "&amp;" and ".". Backspace always passes, and setting Handled drops any other key.
    ''' </summary>
    Private Sub txt_c_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_c_name.KeyPress
        Dim sourc As String = "qwertyuioplkjhgf& dsazxcvbnm1234567890."
        If e.KeyChar = Chr(8) Then
            Exit Sub
        Else
            If sourc.IndexOf(LCase(e.KeyChar)) = -1 Then
                e.Handled = True
            End If
        End If


    End Sub

    Private Sub txt_c_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_c_name.TextChanged

    End Sub

    Private Sub txt_city_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_city.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_city_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_city.TextChanged

    End Sub

    Private Sub txt_district_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_district.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_district_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_district.TextChanged

    End Sub

    Private Sub txt_pin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_pin.KeyPress
        num(e)
    End Sub

    Private Sub txt_pin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pin.TextChanged

    End Sub

    Private Sub txt_phone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_phone.KeyDown

    End Sub


    ''' <summary>
    ''' The phone field accepts digits, ".", "-" and space, plus backspace.
    ''' </summary>
    Private Sub txt_phone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_phone.KeyPress
        Dim sourc As String = "1234567890.- "
        If e.KeyChar = Chr(8) Then
            Exit Sub
        Else
            If sourc.IndexOf(LCase(e.KeyChar)) = -1 Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub txt_phone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_phone.TextChanged

    End Sub
    ''' <summary>
    ''' Validates the fields, then either inserts a new record into a new payroll database
    ''' (btn_status "ADD") or updates the current one ("UPDATE"). Each failing check shows a message
    ''' and focuses its field, and nothing is written until every check passes.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click

        ' Runs first so that pic_size holds the size of the logo now shown, which the size check
        ' below reads.
        pictobytes()
        If btn_status = "ADD" Then
            ' An empty company code becomes 1 through cmp_code.
            If Trim(txt_c_id.Text) = "" Then
                cmp_code()
            End If
            If Trim(txt_c_name.Text) = "" Then
                MsgBox("Please Enter Company Name", MsgBoxStyle.Critical)
                txt_c_name.Focus()

            ElseIf Not expression.IsMatch(Trim(txt_email.Text)) And Not Trim(txt_email.Text) = ("") Then
                MsgBox("Invalid Email Id", MsgBoxStyle.Critical)
                txt_email.Focus()
            ElseIf Not Trim(txt_pan.Text) = "" And Len(txt_pan.Text) < 10 Then
                MsgBox("Invalid PAN No.", MsgBoxStyle.Critical)
                txt_pan.Focus()
            ElseIf Not Trim(txt_tan.Text) = "" And Len(txt_tan.Text) < 10 Then
                MsgBox("Invalid TAN No.", MsgBoxStyle.Critical)
                txt_tan.Focus()
            ElseIf Val(pic_size) > 65535 Then
                MsgBox("Logo Size Should be less then 63 KB", MsgBoxStyle.Critical)
                LinkLabel1.Focus()
            Else
                If Not get_year_valid(txt_from) Then
                    MsgBox("Invalid From Date", MsgBoxStyle.Critical)
                    txt_from.Focus()
                    Exit Sub
                End If
                If Not get_year_valid(txt_to) Then
                    MsgBox("Invalid To Date", MsgBoxStyle.Critical)
                    txt_to.Focus()
                    Exit Sub
                End If
                ' The From date must fall in the first year of the session text and the To date in
                ' the second. With "2015-2016", 01/04/2015 passes as a From date and 01/04/2016
                ' fails.
                If Convert.ToDateTime(txt_from.Text).Date.Year <> MDIParent1.txt_year.Text.Split("-")(0) Then
                    MsgBox("Invalid From Date", MsgBoxStyle.Critical)
                    txt_from.Focus()
                    Exit Sub
                End If
                If Convert.ToDateTime(txt_to.Text).Date.Year <> MDIParent1.txt_year.Text.Split("-")(1) Then
                    MsgBox("Invalid To Date", MsgBoxStyle.Critical)
                    txt_to.Focus()
                    Exit Sub
                End If
                ' Order matters here: sc_name derives database_code, create_vat_scema receives it,
                ' and connection_for_session receives it before the column checks and the insert
                ' run on conn.
                sc_name()
                create_vat_scema(database_code)
                connection_for_session(database_code)
                ' The probing SELECT raises an error when the column is missing, and the catch
                ' then adds epf_office. This gives older table layouts the column before the
                ' insert names it.
                Try
                    cmd = New MySqlCommand("Select epf_office from firm_detail", conn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd = New MySqlCommand("alter table firm_detail add epf_office varchar(100)", conn)
                    cmd.ExecuteNonQuery()
                End Try
                ' The same probe is used for bank; its catch adds bank, bank_branch and acc_no
                ' together.
                Try
                    cmd = New MySqlCommand("Select bank from firm_detail", conn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd = New MySqlCommand("alter table firm_detail add (bank varchar(300),bank_branch varchar(300),acc_no  varchar(100))", conn)
                    cmd.ExecuteNonQuery()
                End Try
                cmd = New MySqlCommand("insert into firm_detail(c_id,c_name,esi,epf,address,city,district,pin_code,phone,fax,email_id,pan,tan,partner_detail,state,status,type,logo, sc_name, sign_name, sign_desi, sign_mob, from1, epf_office,to1,bank,bank_branch,acc_no) values(@c_id,@c_name,@esi,@epf,@address,@city,@district,@pin_code,@phone,@fax,@email_id,@pan,@tan,@partner_detail,@state,@status,@type, @logo, @sc_name, @sign_name, @sign_desi, @sign_mob, @from1, @epf_office,@to1,@bank,@bank_branch,@acc_no)", conn)
                add_insert_params()
                cmd.ExecuteNonQuery()
                ' drop_cols runs after the insert. cell_click then reloads the new row, so id and
                ' database_code point at it.
                drop_cols()
                MsgBox("Record Added", MsgBoxStyle.Information)
                cell_click()
            End If
        ElseIf btn_status = "UPDATE" Then
            ' The update path repeats the add checks but stays in the already-connected database
            ' and creates no schema.
            If Trim(txt_c_id.Text) = "" Then
                cmp_code()
            End If
            If Trim(txt_c_name.Text) = "" Then
                MsgBox("Please Enter Company Name", MsgBoxStyle.Critical)
                txt_c_name.Focus()

            ElseIf Not expression.IsMatch(Trim(txt_email.Text)) And Not Trim(txt_email.Text) = ("") Then
                MsgBox("Invalid Email Id", MsgBoxStyle.Critical)
                txt_email.Focus()

            ElseIf Not Trim(txt_pan.Text) = "" And Len(txt_pan.Text) < 10 Then
                MsgBox("Invalid PAN No.", MsgBoxStyle.Critical)
                txt_pan.Focus()
            ElseIf Not Trim(txt_tan.Text) = "" And Len(txt_tan.Text) < 10 Then
                MsgBox("Invalid TAN No.", MsgBoxStyle.Critical)
                txt_tan.Focus()
            ElseIf Val(pic_size) > 65535 Then
                MsgBox("Logo Size Should be less then 63 KB", MsgBoxStyle.Critical)
                LinkLabel1.Focus()
            Else
                If Not get_year_valid(txt_from) Then
                    MsgBox("Invalid From Date", MsgBoxStyle.Critical)
                    txt_from.Focus()
                    Exit Sub
                End If
                If Not get_year_valid(txt_to) Then
                    MsgBox("Invalid To Date", MsgBoxStyle.Critical)
                    txt_to.Focus()
                    Exit Sub
                End If
                If Convert.ToDateTime(txt_from.Text).Date.Year <> MDIParent1.txt_year.Text.Split("-")(0) Then
                    MsgBox("Invalid From Date", MsgBoxStyle.Critical)
                    txt_from.Focus()
                    Exit Sub
                End If
                If Convert.ToDateTime(txt_to.Text).Date.Year <> MDIParent1.txt_year.Text.Split("-")(1) Then
                    MsgBox("Invalid To Date", MsgBoxStyle.Critical)
                    txt_to.Focus()
                    Exit Sub
                End If
                ' Rejects the code if another row (a different id) of this company's database, which
                ' holds one session, already uses it. drop_cols has removed its session column.
                cmd = New MySqlCommand("Select c_id from firm_detail where c_id=@c_id  and id<>@id", conn)
                cmd.Parameters.AddWithValue("@c_id", (txt_c_id.Text))
                cmd.Parameters.AddWithValue("@id", id)
                reader = cmd.ExecuteReader
                If reader.Read Then
                    MsgBox("Company Id Already Exist", MsgBoxStyle.Critical)
                    txt_c_id.Focus()
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
                ' The values bound to this statement come from add_update_params.
                cmd = New MySqlCommand("update firm_detail set c_id=@c_id,c_name=@c_name,esi=@esi,epf=@epf,address=@address,city=@city,district=@district,pin_code=@pin_code,phone=@phone,fax=@fax,email_id=@email_id,pan=@pan,tan=@tan,partner_detail=@partner_detail,state=@state,status=@status , type=@type ,logo=@logo, sign_name=@sign_name, sign_desi=@sign_desi, sign_mob=@sign_mob, from1=@from1, to1=@to1 ,epf_office=@epf_office,bank=@bank,bank_branch=@bank_branch,acc_no=@acc_no", conn)
                add_update_params()
                cmd.ExecuteNonQuery()
                MsgBox("Record has been Updated", MsgBoxStyle.Information)
                ' Reloads so the form shows the stored values in view mode.
                cell_click()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Binds the insert's values from the form. Text is trimmed, and the code goes through Val,
    ''' which reads the leading number (e.g. "12" gives 12). The first state entry is saved as an
    ''' empty string, and the first status entry is written as "0" while the others write their id.
    ''' </summary>
    Sub add_insert_params()
        cmd.Parameters.AddWithValue("c_id", Val(txt_c_id.Text))
        cmd.Parameters.AddWithValue("c_name", Trim(txt_c_name.Text))
        cmd.Parameters.AddWithValue("sc_name", database_code)
        cmd.Parameters.AddWithValue("esi", Trim(txt_esi.Text))
        cmd.Parameters.AddWithValue("epf", Trim(txt_epf.Text))
        cmd.Parameters.AddWithValue("address", Trim(txt_address.Text))
        cmd.Parameters.AddWithValue("city", Trim(txt_city.Text))
        cmd.Parameters.AddWithValue("district", Trim(txt_district.Text))
        cmd.Parameters.AddWithValue("pin_code", Trim(txt_pin.Text))
        cmd.Parameters.AddWithValue("phone", Trim(txt_phone.Text))
        cmd.Parameters.AddWithValue("fax", Trim(txt_fax.Text))
        cmd.Parameters.AddWithValue("email_id", Trim(txt_email.Text))
        cmd.Parameters.AddWithValue("pan", Trim(txt_pan.Text))
        cmd.Parameters.AddWithValue("tan", Trim(txt_tan.Text))
        If cmb_state.SelectedIndex = 0 Then
            cmd.Parameters.AddWithValue("state", "")
        Else
            cmd.Parameters.AddWithValue("state", cmb_state.Text)
        End If
        If cmb_status.SelectedIndex = 0 Then
            cmd.Parameters.AddWithValue("status", "0")
        Else
            cmd.Parameters.AddWithValue("status", cmb_status.SelectedValue)
        End If
        Dim s As String
        s = ""
        cmd.Parameters.AddWithValue("partner_detail", s)
        cmd.Parameters.AddWithValue("session", Trim(MDIParent1.txt_year.Text))
        ' Brick takes precedence if both boxes are checked; with neither checked the type is "No".
        If chk_brick.Checked = True Then
            cmd.Parameters.AddWithValue("Type", "Brick")
        ElseIf chk_exe.Checked = True Then
            cmd.Parameters.AddWithValue("Type", "Exempted")
        Else
            cmd.Parameters.AddWithValue("type", "No")
        End If
        ' pictobytes runs again here, so the logo is re-encoded as PNG and pic_size is set once
        ' more.
        cmd.Parameters.AddWithValue("logo", pictobytes())
        cmd.Parameters.AddWithValue("sign_name", Trim(txt_sign_name.Text))
        cmd.Parameters.AddWithValue("sign_desi", Trim(txt_sign_desi.Text))
        cmd.Parameters.AddWithValue("sign_mob", Trim(txt_sign_mob.Text))
        ' Convert.ToDateTime parses with the current culture, so clr's default "31/03/2016" parses
        ' only under day-first order. Only the date part is kept.
        cmd.Parameters.AddWithValue("from1", Convert.ToDateTime(txt_from.Text).Date)
        cmd.Parameters.AddWithValue("to1", Convert.ToDateTime(txt_to.Text).Date)
        cmd.Parameters.AddWithValue("@epf_office", Trim(txt_epfoffice.Text))
        cmd.Parameters.AddWithValue("bank", Trim(txt_bank.Text))
        cmd.Parameters.AddWithValue("bank_branch", Trim(txt_branch.Text))
        cmd.Parameters.AddWithValue("acc_no", Trim(txt_acc_no.Text))


    End Sub
    ''' <summary>
    ''' Parameters for the update. It mirrors add_insert_params, so a new column must be added to both.
    ''' </summary>
    Sub add_update_params()
        cmd.Parameters.AddWithValue("id", id)
        cmd.Parameters.AddWithValue("sc_name", database_code)
        cmd.Parameters.AddWithValue("c_id", Val(txt_c_id.Text))
        cmd.Parameters.AddWithValue("c_name", Trim(txt_c_name.Text))
        cmd.Parameters.AddWithValue("esi", Trim(txt_esi.Text))
        cmd.Parameters.AddWithValue("epf", Trim(txt_epf.Text))
        cmd.Parameters.AddWithValue("address", Trim(txt_address.Text))
        cmd.Parameters.AddWithValue("city", Trim(txt_city.Text))
        cmd.Parameters.AddWithValue("district", Trim(txt_district.Text))
        cmd.Parameters.AddWithValue("pin_code", Trim(txt_pin.Text))
        cmd.Parameters.AddWithValue("phone", Trim(txt_phone.Text))
        cmd.Parameters.AddWithValue("fax", Trim(txt_fax.Text))
        cmd.Parameters.AddWithValue("email_id", Trim(txt_email.Text))
        cmd.Parameters.AddWithValue("pan", Trim(txt_pan.Text))
        cmd.Parameters.AddWithValue("tan", Trim(txt_tan.Text))
        cmd.Parameters.AddWithValue("session", Trim(MDIParent1.txt_year.Text))


        ' In this method epf_office is bound without trimming, unlike in add_insert_params.
        cmd.Parameters.AddWithValue("epf_office", txt_epfoffice.Text)
        If cmb_state.SelectedIndex = 0 Then
            cmd.Parameters.AddWithValue("state", "")
        Else
            cmd.Parameters.AddWithValue("state", cmb_state.Text)
        End If
        If cmb_status.SelectedIndex = 0 Then
            cmd.Parameters.AddWithValue("status", "0")
        Else
            cmd.Parameters.AddWithValue("status", cmb_status.SelectedValue)
        End If
        Dim s As String
        s = ""
        cmd.Parameters.AddWithValue("partner_detail", s)
        If chk_brick.Checked = True Then
            cmd.Parameters.AddWithValue("Type", "Brick")
        ElseIf chk_exe.Checked = True Then
            cmd.Parameters.AddWithValue("Type", "Exempted")
        Else
            cmd.Parameters.AddWithValue("Type", "No")
        End If
        cmd.Parameters.AddWithValue("logo", pictobytes())
        cmd.Parameters.AddWithValue("sign_name", Trim(txt_sign_name.Text))
        cmd.Parameters.AddWithValue("sign_desi", Trim(txt_sign_desi.Text))
        cmd.Parameters.AddWithValue("sign_mob", Trim(txt_sign_mob.Text))



        cmd.Parameters.AddWithValue("from1", Convert.ToDateTime(txt_from.Text).Date)

        cmd.Parameters.AddWithValue("to1", Convert.ToDateTime(txt_to.Text).Date)

        cmd.Parameters.AddWithValue("bank", Trim(txt_bank.Text))
        cmd.Parameters.AddWithValue("bank_branch", Trim(txt_branch.Text))
        cmd.Parameters.AddWithValue("acc_no", Trim(txt_acc_no.Text))

    End Sub
    ''' <summary>
    ''' Supplies the default company code 1 when the field is empty; the Integer is converted to the
    ''' text "1".
    ''' </summary>
    Sub cmp_code()
        txt_c_id.Text = 1
    End Sub

    Private Sub txt_sign_name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sign_name.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_sign_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sign_name.TextChanged

    End Sub

    Private Sub txt_sign_desi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sign_desi.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_sign_desi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sign_desi.TextChanged

    End Sub

    Private Sub txt_sign_mob_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sign_mob.KeyPress

    End Sub

    Private Sub txt_sign_mob_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sign_mob.TextChanged

    End Sub

    ''' <summary>
    ''' Keeps Brick and Exempted mutually exclusive while still allowing neither. Unchecking the
    ''' other box re-enters that box's handler, which does nothing because the box is then
    ''' unchecked.
    ''' </summary>
    Private Sub chk_brick_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_brick.CheckedChanged
        If chk_brick.Checked = True Then
            chk_exe.Checked = False
        End If
    End Sub

    Private Sub chk_exe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_exe.CheckedChanged
        If chk_exe.Checked = True Then
            chk_brick.Checked = False
        End If
    End Sub

    Private Sub txt_c_id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_c_id.KeyDown

    End Sub

    Private Sub txt_c_id_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_c_id.KeyPress
        num(e)
    End Sub

    Private Sub txt_c_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_c_id.TextChanged

    End Sub
    ''' <summary>
    ''' Lets the user pick a logo. If the dialog is cancelled, FileName stays empty, Image.FromFile
    ''' throws and the catch keeps the current logo. A file that cannot be read as an image is
    ''' ignored the same way.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try


            opd.FileName = ""
            opd.Title = "Select Image"
            opd.InitialDirectory = "c:\my documents\my pictures"
            opd.Filter = "JPEG,PNG,BMP,GIF,PDF|*.jpg; *.png; *.bmp; *.gif; *.pdf|All files (*.*)|*.*"
            opd.ShowDialog()
            PIC.Image = Image.FromFile(opd.FileName)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Encodes the displayed logo as PNG, whatever its source format, copies the stream into an
    ''' array of exactly its length and records that length in pic_size. For example, a 70,000-byte
    ''' encoding makes pic_size 70000, and Save rejects it.
    ''' </summary>
    Function pictobytes() As Byte()
        Dim strm As New IO.MemoryStream
        ' PIC.Image must not be Nothing here; clr and cell_click each assign an image.
        PIC.Image.Save(strm, System.Drawing.Imaging.ImageFormat.Png)
        Dim val(strm.Length - 1) As Byte
        ' Save leaves the stream position at its end, so it is rewound before reading.
        strm.Position = 0
        strm.Read(val, 0, strm.Length)
        pic_size = strm.Length
        Return (val)
    End Function

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub



    Private Sub txt_esi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_esi.KeyDown

    End Sub

    Private Sub txt_esi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_esi.TextChanged

    End Sub

    Private Sub txt_epf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_epf.KeyDown

    End Sub

    Private Sub txt_epf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_epf.TextChanged

    End Sub

    Private Sub txt_address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_address.KeyDown

    End Sub

    Private Sub txt_address_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_address.TextChanged

    End Sub

    ''' <summary>
    ''' Moves focus to Add once the form is visible, replacing the focus that enbl and clr put on
    ''' txt_c_id during load.
    ''' </summary>
    Private Sub firm_detail_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        btn_add.Focus()
    End Sub

    Private Sub txt_from_Leave(sender As Object, e As EventArgs) Handles txt_from.Leave

    End Sub

    Private Sub txt_from_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles txt_from.MaskInputRejected

    End Sub

    Private Sub PIC_Click(sender As Object, e As EventArgs) Handles PIC.Click

    End Sub
End Class
