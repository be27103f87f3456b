' Handles the employee form's cancel, edit and delete buttons, numeric-only basic pay entry, the
' designation and department picker buttons, and turning the photo into PNG bytes. The buttons
' follow a simple mode cycle: edit locks navigation and enables save and cancel, while cancel and
' delete return the form to its add-ready state and reload the records through bind_records.
' Delete works through the shared open connection conn and the shared cmd object. FORMVAR is set
' just before each picker opens.
Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears and unlocks the fields, leaves only add enabled, and resets the edit caption before
    ''' rebinding the records.
    ''' </summary>
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        enbl(True)
        Call clr()

        btn_edit.Enabled = False
        btn_delete.Enabled = False


        btn_add.Enabled = True
        btn_edit.Text = "Edit"
        btn_save.Enabled = False
        btn_cancel.Enabled = False
        Call bind_records(sender, e)
    End Sub

    Private Sub btn_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        ' Nothing is deleted unless the user answers Yes.
        Dim ans = MsgBox("Do You Want To Delete Selected Record?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If ans = vbYes Then
            cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("emp_id", txt_emp_id.Text)
            cmd.ExecuteNonQuery()
            ' The semicolon-separated statements run as one batch, and every statement reads the
            ' same @emp_id value.
            cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from employee_detail where emp_id=@emp_id ; delete from sal_gen where emp_id=@emp_id ;  delete from form3a where emp_id=@emp_id ;  delete from holiday_sal where emp_id=@emp_id", conn)
            cmd.Parameters.AddWithValue("@emp_id", Trim(txt_emp_id.Text))
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Call clr()
            btn_add.Enabled = True
            btn_delete.Enabled = False
            btn_edit.Enabled = False
            btn_cancel.Enabled = False
            enbl(True)
            Call bind_records(sender, e)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' Sets the mode to UPDATE, and turns off every navigation button so the current record
        ' cannot change until save or cancel.
        btn_status = "UPDATE"
        enbl(False)
        btn_delete.Enabled = False
        btn_edit.Enabled = False
        btn_save.Enabled = True
        btn_cancel.Enabled = True
        btn_add.Enabled = False
        btn_next.Enabled = False
        btn_pre.Enabled = False
        btn_last.Enabled = False
        btn_first.Enabled = False
    End Sub

    Private Sub dtg_emp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' KeyPreview stays off while the grid has focus so form-level key handling does not catch
        ' grid keys; LostFocus turns it back on.
        Me.KeyPreview = False
    End Sub

    Private Sub dtg_emp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Tab in the grid moves focus to the edit button.
        If e.KeyChar = Chr(Keys.Tab) Then
            btn_edit.Focus()
        End If
    End Sub

    Private Sub dtg_emp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.KeyPreview = True
    End Sub

    Private Sub txt_basic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_basic.KeyDown

    End Sub

    Private Sub txt_basic_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_basic.KeyPress
        Call num(e)
    End Sub

    Private Sub txt_basic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_basic.TextChanged

    End Sub

    Private Sub btn_desi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_desi.Click
        FORMVAR = "employee_desi"
        ' A visible picker is disposed first so ShowDialog opens a fresh modal instance.
        If designation_master.Visible Then designation_master.Dispose()
        designation_master.ShowDialog()
    End Sub

    Private Sub btn_dept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_dept.Click
        FORMVAR = "employee_dept"
        If Department_master.Visible Then Department_master.Dispose()
        Department_master.ShowDialog()
    End Sub

    ''' <summary>
    ''' PIC must hold an image. It is saved as PNG into memory, the stream is rewound to 0 because
    ''' Save leaves it at the end, and the length goes into pic_size.
    ''' </summary>
    Public Function pictobytes() As Byte()
        Dim ms As New IO.MemoryStream
        PIC.Image.Save(ms, Imaging.ImageFormat.Png)
        Dim xdata(CInt(ms.Length) - 1) As Byte

        ms.Position = 0
        ms.Read(xdata, 0, CInt(ms.Length))
        pic_size = ms.Length

        Return xdata
    End Function
End Class
