' Supports the employee form with record numbering, uniqueness checks, date checks and record
' navigation. It proposes the next employee code and id from the table maximums. It checks EPF,
' ESI and employee codes for duplicates when their boxes lose focus, and it steps a binding
' position through the loaded employee rows. Duplicate queries branch on btn_status: in ADD mode
' any match is a conflict, otherwise the row with the current id is excluded. All queries share
' the form's conn, cmd and reader, and each navigation button refreshes button states, the
' position label, cell_click and the parent window.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Data.OleDb
Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Puts the next free employee code into txt_emp_code, working from the largest code stored so
    ''' far.
    ''' </summary>
    Sub emp_code()
        ' Codes are converted to Decimal inside SQL so the maximum is numeric rather than textual.
        ' For example, "9" and "10" give 10 instead of "9".
        Dim cmd As New MySqlCommand("select max(convert(emp_code,Decimal)) from employee_detail ", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            ' MAX over an empty table returns NULL, so numbering starts at 1. If Read returns
            ' False, a keeps whatever value it held before.
            If IsDBNull(reader(0)) Then
                a = 1
            Else
                ' Adds one to the stored maximum. A table whose highest code is 41 proposes 42.
                a = Convert.ToInt32(reader(0)) + 1
            End If
        End If
        ' The reader is closed only after the text box is set. On the shared connection it must be
        ' closed before any other query runs.
        txt_emp_code.Text = a
        reader.Close()

    End Sub

    ''' <summary>
    ''' Works like emp_code but on emp_id, and also copies the proposed value into mycode.
    ''' </summary>
    Sub emp_id()
        Dim cmd As New MySqlCommand("select max(convert(emp_id,Decimal)) from employee_detail ", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            If IsDBNull(reader(0)) Then
                a = 1
            Else
                a = Convert.ToInt32(reader(0)) + 1
            End If
        End If
        txt_emp_id.Text = a
        mycode = a
        reader.Close()

    End Sub

    Private Sub txt_epf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_epf.KeyPress

    End Sub

    ''' <summary>
    ''' Warns and returns focus when the EPF number typed in is already used by another row with the
    ''' same fixed leave_date. The check only runs while chk_epf is ticked.
    ''' </summary>
    Private Sub txt_epf_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_epf.Leave
        ' Read-only or empty boxes skip the check, so the focus can move on without a database
        ' query.
        If txt_epf.ReadOnly = True Or txt_epf.Text = "" Then
            Exit Sub
        End If
        ' In ADD mode no row belongs to this employee yet, so any match is a conflict. Otherwise
        ' the query below excludes the row with the current id.
        If btn_status = "ADD" Then

            If chk_epf.Checked = True Then
                If Trim(txt_epf.Text) = "" Then
                    NotificationManager.Show(Me, "Enter EPF No.", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_epf.Focus()
                    Exit Sub
                End If
                ' Only rows whose leave_date equals the fixed date below are compared. Rows with
                ' any other leave_date never block a number.
                cmd = New MySqlCommand("Select epf from employee_detail where epf=@epf and  leave_date=@leave_date", conn)

                ' The string gives 1 January 1900 under both day-first and month-first culture
                ' settings, so the parameter does not depend on the locale.
                cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                cmd.Parameters.AddWithValue("@epf", Trim(txt_epf.Text))
                reader = cmd.ExecuteReader
                If reader.Read Then
                    NotificationManager.Show(Me, "EPF No. Already Exist", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_epf.Focus()
                    ' The reader is closed before Exit Sub. The connection is shared and a MySQL
                    ' connection allows only one open reader at a time.
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
            End If


        Else
            If chk_epf.Checked = True Then

                If Trim(txt_epf.Text) = "" Then
                    NotificationManager.Show(Me, "Enter EPF No.", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_epf.Focus()
                    Exit Sub
                End If
                cmd = New MySqlCommand("Select epf from employee_detail where epf=@epf and  id<>@id and leave_date=@leave_date", conn)
                cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)

                cmd.Parameters.AddWithValue("@epf", Trim(txt_epf.Text))
                ' Excluding the form's current id lets a record keep its own EPF number when it is
                ' saved again.
                cmd.Parameters.AddWithValue("@id", id)
                reader = cmd.ExecuteReader

                If reader.Read Then
                    NotificationManager.Show(Me, "EPF No. Already Exist", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_epf.Focus()
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()

            End If
        End If

    End Sub

    Private Sub txt_epf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_epf.TextChanged

    End Sub

    Private Sub txt_city_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_city.KeyPress
        alpha(e)
    End Sub

    Private Sub txt_city_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_city.TextChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows or hides the five leave-related controls together, depending on chk_leave. When they
    ''' appear, focus moves to the leave date.
    ''' </summary>
    Sub leave_date()
        If chk_leave.Checked = True Then
            dt_leave.Visible = True
            lbl_r.Visible = True
            cmb_leave_reson.Visible = True
            txt_leave_reson.Visible = True
            lbl_leave_date.Visible = True
            dt_leave.Focus()
        Else
            dt_leave.Visible = False
            lbl_r.Visible = False
            cmb_leave_reson.Visible = False
            txt_leave_reson.Visible = False
            lbl_leave_date.Visible = False
        End If

    End Sub

    Private Sub chk_leave_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_leave.CheckedChanged
        leave_date()
    End Sub

    ''' <summary>
    ''' Checks the typed birth date only for validity. The parsed value in doj is never used
    ''' afterwards.
    ''' </summary>
    Private Sub dt_dob_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt_dob.Leave
        Dim doj As String
        Try
            ' Trimming a fully blank mask leaves "/  /", so an untouched date box is accepted
            ' without parsing.
            If Trim(dt_dob.Text) <> "/  /" Then
                ' A partly filled mask such as "12/  /" makes Convert.ToDateTime throw, which
                ' leads to the message below.
                doj = Convert.ToDateTime(dt_dob.Text).Date
            End If
        Catch ex As Exception
            MsgBox("Invalid Date", MsgBoxStyle.Critical)

            ' Putting focus back in the box keeps the user on the bad date until it is corrected
            ' or cleared.
            dt_dob.Focus()

        End Try

    End Sub

    Private Sub dt_dob_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles dt_dob.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Applies the same blank-mask skip and parse check to the joining date.
    ''' </summary>
    Private Sub dt_doj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt_doj.Leave
        Dim doj As String
        Try
            If Trim(dt_doj.Text) <> "/  /" Then
                doj = Convert.ToDateTime(dt_doj.Text).Date
            End If
        Catch ex As Exception
            MsgBox("Invalid Date", MsgBoxStyle.Critical)

            dt_doj.Focus()

        End Try
    End Sub

    Private Sub dt_doj_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles dt_doj.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Applies the same blank-mask skip and parse check to the leave date.
    ''' </summary>
    Private Sub dt_leave_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt_leave.Leave
        Dim doj As String
        Try
            If Trim(dt_leave.Text) <> "/  /" Then
                doj = Convert.ToDateTime(dt_leave.Text).Date
            End If
        Catch ex As Exception
            MsgBox("Invalid Date", MsgBoxStyle.Critical)

            dt_leave.Focus()

        End Try
    End Sub

    Private Sub dt_leave_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles dt_leave.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Sets the shared FINDVAR before opening find_record modally. ShowDialog blocks until that
    ''' dialog closes.
    ''' </summary>
    Private Sub btn_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_find.Click
        FINDVAR = "employee"
        find_record.ShowDialog()


    End Sub


    ''' <summary>
    ''' Jumps to the last loaded employee, disables forward movement and refreshes the label and
    ''' parent window.
    ''' </summary>
    Private Sub btn_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_last.Click

        ' Rows.Count is one past the last index (5 rows means indexes 0 to 4). The record that
        ' ends up current therefore depends on how bMgr treats a position past the end.
        bMgr.Position = ds_1.Tables("emp").Rows.Count


        btn_next.Enabled = False
        btn_pre.Enabled = True
        btn_last.Enabled = False
        btn_first.Enabled = True
        btn_pre.Focus()
        ' The position is zero-based, so position 0 of 5 rows reads "1 of 5".
        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        ' txt_id is read after the move, so cell_click gets whatever id the box holds for the
        ' newly current record.
        cell_click(txt_id.Text)
        mdi_txt()

    End Sub


    ''' <summary>
    ''' Steps one record forward, then enables or disables buttons depending on whether the end has
    ''' been reached.
    ''' </summary>
    Private Sub btn_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_next.Click

        bMgr.Position += 1

        ' With 5 rows, moving from 3 to 4 gives 4 < 4 = False, so Next and Last are disabled on
        ' the final record.
        If bMgr.Position < bMgr.Count - 1 Then
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_next.Focus()

        Else
            btn_next.Enabled = False
            btn_pre.Enabled = True
            btn_last.Enabled = False
            btn_first.Enabled = True
            btn_pre.Focus()
        End If

        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        cell_click(txt_id.Text)
        mdi_txt()

    End Sub
    ''' <summary>
    ''' Copies the current employee's name to MDIParent1, stores its id in the shared E_ID, and
    ''' writes today's date with the full month name.
    ''' </summary>
    Sub mdi_txt()
        MDIParent1.txt_employee.Text = txt_emp_name.Text
        E_ID = txt_id.Text
        ' The leading spaces push the date text to the right inside the parent's text box.
        MDIParent1.txt_date.Text = "                              " & Format(Date.Now.Date, "dd/MMMM/yyyy")
    End Sub

    ''' <summary>
    ''' Steps one record back. Reaching index 0 disables Previous and First.
    ''' </summary>
    Private Sub btn_pre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pre.Click

        bMgr.Position -= 1


        If bMgr.Position = 0 Then
            btn_next.Enabled = True
            btn_pre.Enabled = False
            btn_last.Enabled = True
            btn_first.Enabled = False
            btn_next.Focus()
        Else
            btn_next.Enabled = True
            btn_pre.Enabled = True
            btn_last.Enabled = True
            btn_first.Enabled = True
            btn_pre.Focus()
        End If
        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        cell_click(txt_id.Text)
        mdi_txt()
    End Sub


    ''' <summary>
    ''' Moves to the first record. Previous and First are disabled there because nothing lies before
    ''' index 0.
    ''' </summary>
    Private Sub btn_first_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_first.Click

        bMgr.Position = 0


        btn_next.Enabled = True
        btn_pre.Enabled = False
        btn_last.Enabled = True
        btn_first.Enabled = False
        btn_pre.Focus()
        lbl_p_no.Text = (bMgr.Position + 1) & " of " & bMgr.Count
        cell_click(txt_id.Text)
        mdi_txt()
    End Sub

    ''' <summary>
    ''' Limits both id boxes to letters, digits, space, underscore and hyphen.
    ''' </summary>
    Private Sub txt_emp_id_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_emp_id.KeyPress, txt_id.KeyPress
        Dim allowedCharacters As String = "1234567890qwertyui oplkjhgfdsazxcvbnm_-"


        ' Backspace is let through before the lookup, because its character is not in the allowed
        ' list.
        If e.KeyChar = ChrW(Keys.Back) Then
            Exit Sub
        End If

        ' LCase lets capitals pass, since "A" is looked up as "a". A character such as "." is not
        ' found and is swallowed by setting Handled.
        If allowedCharacters.IndexOf(LCase(e.KeyChar)) = -1 Then
            e.Handled = True
        Else
        End If
    End Sub

    Private Sub txt_emp_id_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emp_id.Leave, txt_id.Leave


    End Sub

    Private Sub txt_emp_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_emp_id.TextChanged, txt_id.TextChanged

    End Sub

    Private Sub txt_emp_code_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        num(e)

    End Sub

    Private Sub txt_emp_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' The chk_cut_basic option is shown only while chk_epf is ticked.
    ''' </summary>
    Private Sub chk_epf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_epf.CheckedChanged
        If chk_epf.Checked = True Then
            chk_cut_basic.Visible = True
        Else
            chk_cut_basic.Visible = False

        End If
    End Sub

    Private Sub txt_esi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_esi.KeyDown

    End Sub

    ''' <summary>
    ''' Checks ESI numbers for duplicates by the same rules as the EPF check. It compares only rows
    ''' with the 1900 leave_date, and in edit mode it excludes the current id.
    ''' </summary>
    Private Sub txt_esi_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_esi.Leave
        If txt_esi.ReadOnly = True Or txt_esi.Text = "" Then
            Exit Sub
        End If
        If btn_status = "ADD" Then

            If chk_esi.Checked = True Then
                If Trim(txt_esi.Text) = "" Then
                    NotificationManager.Show(Me, "Enter ESI No.", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_esi.Focus()
                    Exit Sub
                End If
                cmd = New MySqlCommand("Select esi from employee_detail where esi=@esi and  leave_date=@leave_date", conn)

                cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                cmd.Parameters.AddWithValue("@esi", Trim(txt_esi.Text))
                reader = cmd.ExecuteReader
                If reader.Read Then
                    NotificationManager.Show(Me, "ESI No. Already Exist", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_esi.Focus()
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
            End If


        Else
            If chk_esi.Checked = True Then

                If Trim(txt_esi.Text) = "" Then
                    NotificationManager.Show(Me, "Enter ESI No.", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_esi.Focus()
                    Exit Sub
                End If
                cmd = New MySqlCommand("Select esi from employee_detail where esi=@esi  and id<>@id and leave_date=@leave_date", conn)
                cmd.Parameters.AddWithValue("@leave_date", Convert.ToDateTime("01/01/1900").Date)
                cmd.Parameters.AddWithValue("@esi", Trim(txt_esi.Text))
                cmd.Parameters.AddWithValue("@id", id)
                reader = cmd.ExecuteReader
                If reader.Read Then
                    NotificationManager.Show(Me, "ESI No. Already Exist", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                    txt_esi.Focus()
                    reader.Close()
                    Exit Sub
                End If
                reader.Close()
            End If
        End If

    End Sub

    Private Sub txt_esi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_esi.TextChanged

    End Sub

    ''' <summary>
    ''' Checks that the employee code is unique. Unlike the EPF and ESI checks, it compares rows
    ''' with any leave_date and does not depend on a checkbox.
    ''' </summary>
    Private Sub txt_emp_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emp_code.Leave
        If txt_emp_code.ReadOnly = True Then
            Exit Sub
        End If
        If btn_status = "ADD" Then

            cmd = New MySqlCommand("Select emp_code from employee_detail where emp_code=@emp_code ", conn)

            cmd.Parameters.AddWithValue("@emp_code", Trim(txt_emp_code.Text))
            reader = cmd.ExecuteReader
            If reader.Read Then
                NotificationManager.Show(Me, "Employee Code Already Exist", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                txt_emp_code.Focus()
                reader.Close()
                Exit Sub
            End If

            reader.Close()

        Else

            ' Outside ADD mode, the current record's own id is excluded so that saving it
            ' unchanged does not report its own code as a duplicate.
            cmd = New MySqlCommand("Select emp_code from employee_detail where emp_code=@emp_code  and id<>@id", conn)

            cmd.Parameters.AddWithValue("@emp_code", Trim(txt_emp_code.Text))

            cmd.Parameters.AddWithValue("@id", id)

            reader = cmd.ExecuteReader

            If reader.Read Then
                NotificationManager.Show(Me, "Employee Code Already Exist", SYS_NOTI_CLR, SYS_NOTI_DELAY)
                txt_emp_code.Focus()
                reader.Close()
                Exit Sub
            End If
            reader.Close()
        End If


    End Sub

    Private Sub txt_emp_code_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_emp_code.TextChanged

    End Sub

    ''' <summary>
    ''' Hands the export entirely to Employee_List_to_excel.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Employee_List_to_excel()

    End Sub
End Class
