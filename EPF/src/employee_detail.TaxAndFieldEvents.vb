' Handles control events on the employee detail form. It checks typed dates when a masked box
' loses focus, sends amount keystrokes through the shared num filter, and opens the station,
' branch and level masters after setting FORMVAR. It also loads a photo and fills the branch
' combo. It keeps the deduction figures current: changes to the 80DD or 80U inputs rewrite the
' matching exemption box, and finishing a cell edit in the 80C grid recomputes column 5 on every
' row.
Option Strict Off
Imports System.Data.OleDb
Imports System.Math
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient

Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    Private Sub cmb_nominee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_nominee.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Runs fill_physically_handicaped on every toggle, whether the box is being checked or
    ''' cleared.
    ''' </summary>
    Private Sub chk_handicaped_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_handicaped.CheckedChanged
        fill_physically_handicaped()
    End Sub

    ''' <summary>
    ''' Validation works only through the exception: the parsed date is thrown away. Text that trims
    ''' to "/  /" counts as blank and is skipped. Text that Convert.ToDateTime cannot parse shows
    ''' the message and puts focus back in the box.
    ''' </summary>
    Private Sub txt_exp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_exp.Leave
        Dim d As String
        Try
            If Trim(txt_exp.Text) <> "/  /" Then
                d = Convert.ToDateTime(txt_exp.Text).Date
            End If
        Catch ex As Exception
            MsgBox("Invalid Date", MsgBoxStyle.Critical)
            txt_exp.Focus()
        End Try
    End Sub
    Private Sub txt_exp_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txt_exp.MaskInputRejected

    End Sub

    Private Sub txt_pan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pan.TextChanged

    End Sub

    Private Sub TabPage4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Click

    End Sub

    ''' <summary>
    ''' When the form first appears, focus goes to the add button rather than to the first tab-order
    ''' control.
    ''' </summary>
    Private Sub employee_detail_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btn_add.Focus()
    End Sub

    ''' <summary>
    ''' Copies the typed name into txt_tmp_name each time the name box is left, so the copy reflects
    ''' the last edit.
    ''' </summary>
    Private Sub txt_emp_name_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emp_name.Leave
        txt_tmp_name.Text = txt_emp_name.Text
    End Sub

    Private Sub txt_emp_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_emp_name.TextChanged

    End Sub

    Private Sub cmb_leave_reson_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_leave_reson.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Keystrokes pass through the shared num routine, the same filter used for txt_tds_prev below.
    ''' </summary>
    Private Sub txt_basic_prev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_basic_prev.KeyPress
        num(e)
    End Sub

    Private Sub txt_basic_prev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_basic_prev.TextChanged

    End Sub

    Private Sub txt_tds_prev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_tds_prev.KeyPress
        num(e)
    End Sub

    Private Sub txt_tds_prev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tds_prev.TextChanged

    End Sub

    ''' <summary>
    ''' FORMVAR is set before the dialog opens. A form that is already visible cannot be shown
    ''' modally, so a visible station_master is disposed first and ShowDialog then uses a fresh
    ''' default instance.
    ''' </summary>
    Private Sub btn_station_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_station.Click
        FORMVAR = "employee_station"
        If station_master.Visible Then station_master.Dispose()
        station_master.ShowDialog()
    End Sub

    ''' <summary>
    ''' If the dialog is cancelled, FileName stays empty and Image.FromFile throws. A file that is
    ''' not an image, such as a PDF allowed by the filter, also throws. The empty catch swallows
    ''' both, so PIC keeps its current picture.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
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
    ''' Replaces the shared ds, cmd and adp objects on each call. It loads id and name from
    ''' branch_master into a table named "batch_master", adds a placeholder row in memory only, and
    ''' binds a name-sorted view. Picking the placeholder makes cmb_branch.SelectedValue equal 0.
    ''' </summary>
    Public Sub fill_branch()
        ds = New DataSet
        ds.Clear()
        cmd = New MySqlCommand("Select id,name from branch_master", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "batch_master")
        Dim dr As DataRow
        dr = ds.Tables("batch_master").NewRow
        dr.Item("name") = " --Select Any-- "
        dr.Item("id") = 0
        ds.Tables("batch_master").Rows.Add(dr)
        Dim dv As DataView
        dv = New DataView
        dv = New DataView(ds.Tables("batch_master"))
        dv.Sort = "name"
        cmb_branch.DataSource = dv
        cmb_branch.DisplayMember = "name"
        cmb_branch.ValueMember = "id"
    End Sub

    ''' <summary>
    ''' Same pattern as the station button: set FORMVAR, dispose a visible instance, then open it
    ''' modally.
    ''' </summary>
    Private Sub btn_batch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_batch.Click
        FORMVAR = "employee_batch"
        If branch_master.Visible Then branch_master.Dispose()
        branch_master.ShowDialog()
    End Sub

    Private Sub txt_time_from_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_time_from.Leave

    End Sub
    Private Sub txt_time_from_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txt_time_from.MaskInputRejected

    End Sub

    Private Sub cmb_level_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_level.SelectedIndexChanged

    End Sub

    Private Sub btn_level_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_level.Click
        FORMVAR = "employee_level"
        If level_master.Visible Then level_master.Dispose()
        level_master.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same date check as txt_exp: "/  /" is treated as blank, and unparsable text shows the
    ''' message and returns focus.
    ''' </summary>
    Private Sub txt_tds_doj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tds_doj.Leave
        Dim d As String
        Try
            If Trim(txt_tds_doj.Text) <> "/  /" Then
                d = Convert.ToDateTime(txt_tds_doj.Text).Date
            End If
        Catch ex As Exception
            MsgBox("Invalid Date", MsgBoxStyle.Critical)
            txt_tds_doj.Focus()
        End Try
    End Sub
    Private Sub txt_tds_doj_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txt_tds_doj.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Reloads logo.png from the startup folder. There is no handler here, so a missing file raises
    ''' an exception.
    ''' </summary>
    Private Sub lbl_refresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_refresh.LinkClicked
        PIC.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "logo.png"))
    End Sub

    Private Sub cmb_disability_80dd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_disability_80dd.SelectedIndexChanged
        cal_80_dd()
    End Sub

    ''' <summary>
    ''' Val turns blank or non-numeric text into 0. For example, expenditure 20000 plus deposit 0
    ''' gives 20000, so disability "Yes" yields 125000. Any other combo text, including empty,
    ''' yields 75000. Both boxes blank gives 0.
    ''' </summary>
    Sub cal_80_dd()
        If Val(txt_expenditure.Text) + Val(txt_amt_dep.Text) > 0 Then
            If cmb_disability_80dd.Text = "Yes" Then
                txt_exempt_80dd.Text = "125000"
            Else
                txt_exempt_80dd.Text = "75000"
            End If
        Else
            txt_exempt_80dd.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' The qualification combo decides first: only when it reads exactly "Yes" does the disability
    ''' combo choose between 125000 and 75000.
    ''' </summary>
    Sub cal_80u()
        If cmb_qual_80u.Text = "Yes" Then
            If cmb_disability_80u.Text = "Yes" Then
                txt_exempt_80u.Text = "125000"
            Else
                txt_exempt_80u.Text = "75000"
            End If
        Else
            txt_exempt_80u.Text = "0"
        End If
    End Sub

    Private Sub cmb_qual_80u_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_qual_80u.SelectedIndexChanged
        cal_80u()
    End Sub

    Private Sub txt_amt_dep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_dep.TextChanged
        cal_80_dd()
    End Sub

    Private Sub txt_expenditure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_expenditure.TextChanged
        cal_80_dd()
    End Sub

    Private Sub cmb_disability_80u_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_disability_80u.SelectedIndexChanged
        cal_80u()
    End Sub


    Private Sub dtg_80c_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg_80c.CellEndEdit
        cal_grid_80()
    End Sub
    ''' <summary>
    ''' For each row, column 5 becomes column 3 minus column 4, floored at zero. For example, 150000
    ''' and 20000 give 130000, while 10000 and 25000 give 0. An empty column 4 makes ToString throw,
    ''' and the fallback copies column 3 unchanged. An empty column 3 makes the fallback throw too,
    ''' leaving column 5 as it was, as on the blank new row.
    ''' </summary>
    Sub cal_grid_80()
        Dim s As String
        For k = 0 To dtg_80c.Rows.Count - 1
            Try
                s = Val(dtg_80c.Rows(k).Cells(3).Value.ToString) - Val(dtg_80c.Rows(k).Cells(4).Value.ToString)
                If s > 0 Then
                    dtg_80c.Rows(k).Cells(5).Value = s
                Else
                    dtg_80c.Rows(k).Cells(5).Value = 0
                End If
            Catch ex As Exception
                Try
                    dtg_80c.Rows(k).Cells(5).Value = dtg_80c.Rows(k).Cells(3).Value.ToString
                Catch x As Exception

                End Try
            End Try
        Next
    End Sub
    Private Sub dtg_80c_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtg_80c.KeyDown

    End Sub

    Private Sub cmb_dept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_dept.SelectedIndexChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txt_leave_reson_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_leave_reson.TextChanged

    End Sub

    Private Sub cmb_professional_tax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_professional_tax.SelectedIndexChanged
        If cmb_professional_tax.Text = "Yes" Then
        End If
    End Sub


    Private Sub chk_da_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_da.CheckedChanged

    End Sub
End Class
