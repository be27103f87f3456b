' Exports the employee register to Excel and handles a few input events on the employee form. The
' export opens the emp_list.xls template from the startup folder. It writes each allowance head
' that has fixed amounts as a heading from column 21 onwards, recording each head's id with its
' column in tb1. It then writes one row per employee from row 4, placing each fixed allowance
' amount under its heading by looking it up in tb1. The class members cmd, adp, ds, tb, tb1 and
' conn are reused for every query, and the workbook is saved to the desktop before Excel is shown.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Partial Public Class employee_detail
    Inherits System.Windows.Forms.Form

    Public Sub Employee_List_to_excel()
        Dim xlapp As Object = Nothing
        Try
            Dim i As Integer
            Dim row As Integer
            ' Allowance headings start at column 21, just after the 20 columns filled for each
            ' employee below.
            i = 21
            xlapp = CreateObject("Excel.Application")
            If xlapp Is Nothing Then
                MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim xlbook As Excel.Workbook
            With xlapp
                ' The template has to sit beside the executable; if Open fails, the Catch block
                ' reports the error.
                xlbook = .Workbooks.Open(Application.StartupPath & "\emp_list.xls")
                xlbook.Activate()
                .Worksheets(1).Select()

                ' Cell A1 takes the employer name from the MDI parent's text box.
                .Cells(1, 1).Value = MDIParent1.txt_employer.Text
                ds = New DataSet
                ds.Clear()

                ' The inner join keeps only heads that appear in allowance_fix, and grouping by id
                ' lists each head once. Ordering by type and then name fixes the left-to-right
                ' column order.
                cmd = New MySqlCommand("select a.id,a.name,a.type from allowance_master a inner join allowance_fix f  on a.id=f.a_id group by id order by type,name", conn)
                adp.SelectCommand = cmd
                adp.Fill(ds, "sal")
                tb1 = New DataTable
                ' tb1 holds allowance id, name, assigned Excel column and type, so later rows can
                ' find each head's column.
                tb1.Columns.Add("col1", GetType(Integer))
                tb1.Columns.Add("col2", GetType(String))
                tb1.Columns.Add("col3", GetType(Integer))
                tb1.Columns.Add("col4", GetType(String))
                For s = 0 To ds.Tables("sal").Rows.Count - 1
                    .Cells(3, i).Value = ds.Tables("sal").Rows(s).Item("name")
                    ' Each head is paired with its column, so the first head gets 21 and the third
                    ' gets 23.
                    tb1.Rows.Add(ds.Tables("sal").Rows(s).Item("id"), ds.Tables("sal").Rows(s).Item("name"), i, ds.Tables("sal").Rows(s).Item("type"))
                    i = i + 1
                Next
                ds = New DataSet
                ds.Clear()

                ' A date stored as 01/01/1900 is shown blank, and that value in leave_date also
                ' marks the employee Active. Sorting by the numeric value of emp_code first puts
                ' "2" before "10".
                cmd = New MySqlCommand("SELECT  pan,emp_id,if(date_format(doc,'%d/%m/%Y')='01/01/1900','', date_format(doc,'%d/%m/%Y')) as doc,e.ctc, e.epf, e.esi, e.emp_code, e.emp_name, e.f_name, d.designation, dp.department, basic_pay, if(date_format(dob,'%d/%m/%Y')='01/01/1900','', date_format(dob,'%d/%m/%Y')) as dob, if(date_format(doj,'%d/%m/%Y')='01/01/1900','', date_format(doj,'%d/%m/%Y')) as doj, nomi , if(date_format(leave_date,'%d/%m/%Y')='01/01/1900','Active', 'Inactive') as leave_status, if(date_format(leave_date,'%d/%m/%Y')='01/01/1900','', date_format(leave_date,'%d/%m/%Y')) as leave_date, contact, address, leave_reason  FROM  employee_detail e left join designation_master d on d.id=e.designation left join department_master dp on dp.id=e.department  order by convert(e.emp_code,decimal), e.emp_code ", conn)
                adp.SelectCommand = cmd
                adp.Fill(ds, "std")
                ' Rows 1 to 3 hold the employer name and headings, so employee data starts at row
                ' 4.
                row = 4
                For j = 0 To ds.Tables("std").Rows.Count - 1
                    ' The serial number is derived from the row, so row 4 shows 1.
                    .Cells(row, 1).Value = row - 3
                    .Cells(row, 2).Value = ds.Tables("std").Rows(j).Item("emp_code").ToString
                    .Cells(row, 3).Value = ds.Tables("std").Rows(j).Item("emp_name").ToString
                    .Cells(row, 4).Value = ds.Tables("std").Rows(j).Item("f_name").ToString
                    .Cells(row, 5).Value = ds.Tables("std").Rows(j).Item("designation").ToString
                    .Cells(row, 6).Value = ds.Tables("std").Rows(j).Item("department").ToString
                    .Cells(row, 7).Value = ds.Tables("std").Rows(j).Item("epf").ToString
                    .Cells(row, 8).Value = ds.Tables("std").Rows(j).Item("esi").ToString
                    .Cells(row, 9).Value = ds.Tables("std").Rows(j).Item("pan").ToString
                    .Cells(row, 10).Value = ds.Tables("std").Rows(j).Item("basic_pay").ToString
                    .Cells(row, 11).Value = ds.Tables("std").Rows(j).Item("ctc").ToString
                    .Cells(row, 12).Value = ds.Tables("std").Rows(j).Item("dob").ToString
                    .Cells(row, 13).Value = ds.Tables("std").Rows(j).Item("doj").ToString
                    .Cells(row, 14).Value = ds.Tables("std").Rows(j).Item("doc").ToString
                    .Cells(row, 15).Value = ds.Tables("std").Rows(j).Item("nomi").ToString
                    .Cells(row, 16).Value = ds.Tables("std").Rows(j).Item("leave_status").ToString
                    .Cells(row, 17).Value = ds.Tables("std").Rows(j).Item("leave_date").ToString
                    .Cells(row, 18).Value = ds.Tables("std").Rows(j).Item("contact").ToString
                    .Cells(row, 19).Value = ds.Tables("std").Rows(j).Item("address").ToString
                    .Cells(row, 20).Value = ds.Tables("std").Rows(j).Item("leave_reason").ToString

                    Dim emp_id As Integer = Val(ds.Tables("std").Rows(j).Item("emp_id"))

                    Dim ds1 As New DataSet
                    ds1 = New DataSet
                    ds1.Clear()

                    ' This runs once per employee with a parameter, returning only that employee's
                    ' fixed allowance amounts.
                    cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.name ", conn)
                    cmd.Parameters.AddWithValue("@emp_id", emp_id)
                    adp.SelectCommand = cmd
                    adp.Fill(ds1, "sal1")
                    tb = New DataTable
                    tb.Clear()
                    tb = ds1.Tables("sal1")
                    For k = 0 To ds1.Tables("sal1").Rows.Count - 1
                        Dim total As Integer = ds1.Tables("sal1").Rows.Count - 1
                        Dim res As String = k
                        ' Each id appears once in tb1, so summing col3 over the matching rows
                        ' gives that head's column. For example, an id recorded with column 23
                        ' yields 23.
                        Dim tot As Integer = tb1.Compute("Sum(col3)", "[col1] = '" & tb.Rows(k).Item("id") & "'")
                        .Cells(row, tot).Value = ds1.Tables("sal1").Rows(k).Item("amt").ToString
                    Next

                    row = row + 1
                Next
                Dim strfolder As String
                strfolder = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                Dim FileToSave As String
                ' The timestamp runs down to seconds, so repeated exports produce separate files.
                FileToSave = strfolder & "\Employee_List_ " & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
                .ActiveCell.Worksheet.SaveAs(FileToSave)
            End With
            ' Excel is made visible only after saving; the Catch block treats a still-hidden
            ' instance as a failed export.
            xlapp.Visible = True
            xlbook.Activate()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' A hidden Excel left by a failed export is closed without prompting.
            If xlapp IsNot Nothing AndAlso Not CBool(xlapp.Visible) Then quit_excel(xlapp)
        End Try
    End Sub

    ''' <summary>
    ''' The ESI gross option is shown only while ESI is ticked.
    ''' </summary>
    Private Sub chk_esi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_esi.CheckedChanged
        If chk_esi.Checked = True Then
            chk_esi_gross.Visible = True
        Else
            chk_esi_gross.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' One handler checks the three masked date boxes. "/  /" is the empty mask, and an empty box
    ''' is left alone.
    ''' </summary>
    Private Sub txt_doc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_doc.Leave, txt_promotion1.Leave, txt_promotion2.Leave
        Try
            If (Trim(CType(sender, Control).Text) <> "/  /") Then
                Dim dob As String
                ' Parsing is used only as validation: Convert.ToDateTime throws on bad text, and
                ' the result is discarded.
                dob = Convert.ToDateTime(CType(sender, Control).Text).Date
            End If
        Catch ex As Exception
            MsgBox("Invalid Date", MsgBoxStyle.Critical)
            ' Focus goes back to the box with the bad date so it can be corrected.
            CType(sender, Control).Focus()
        End Try
    End Sub
    Private Sub txt_doc_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txt_doc.MaskInputRejected, txt_promotion1.MaskInputRejected, txt_promotion2.MaskInputRejected

    End Sub

    Private Sub TabPage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txt_nom_dob_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' This sets the shared FORMVAR value and opens nominee_master as a child of MDIParent1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FORMVAR = "nominee_master"
        nominee_master.MdiParent = MDIParent1
        nominee_master.Show()
    End Sub


    Private Sub cmb_desi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_desi.SelectedIndexChanged

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

End Class
