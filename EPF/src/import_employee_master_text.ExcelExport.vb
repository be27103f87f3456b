' Exports the employee master to Excel, starting from the emp_master.xls template in the
' application folder, then saves a copy to the desktop and shows Excel. Allowance names with
' status 'User' are written across row 1 from column 47 first. Each employee row later matches its
' fixed allowance amounts against those header cells by name, so the header step must run before
' the employee loop. Employee fields fill columns 1 to 46 from row 2 down, one row per employee.
' The routine uses the form's shared conn, cmd, reader, adp and ds fields and closes its
' ProgressWaitForm before either normal return.
Imports MySql.Data.MySqlClient
Partial Public Class import_employee_master_text
    Inherits Form

    Public Sub Employee_List_to_excel()
        Dim t As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        Dim xlApp
        Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
        xlApp = create_excel()
        ' When create_excel gives Nothing, the wait form is closed before the message so it does
        ' not stay open after the early exit.
        If xlApp Is Nothing Then
            t.Close()
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim xlsheet
        ' xlsheet holds the Excel application itself, so its Cells and Worksheets calls address
        ' whatever workbook and sheet are active; the Activate and Select calls below make that
        ' the template's first sheet.
        xlsheet = xlApp
        ds = New DataSet
        ds.Clear()

        xlBook = xlApp.Workbooks.Open(Application.StartupPath & "\emp_master.xls")
        xlBook.Activate()
        xlsheet.Worksheets(1).Select()

        Dim i As Integer


        cmd = New MySqlCommand("select id, name from allowance_master where status='User' order by type, name", conn)

        reader = cmd.ExecuteReader

        ' Allowance headers start at column 47, right after the 46 fixed employee columns; after
        ' the loop i is one past the last header, e.g. 3 allowances fill 47 to 49 and leave i at
        ' 50.
        i = 47


        While reader.Read()
            xlsheet.Cells(1, i).Value = reader("name").ToString()
            i += 1
        End While
        ' The reader must be closed before the next command runs on the same MySQL connection,
        ' which allows only one open reader at a time.
        reader.Close()

        ds = New DataSet
        ds.Clear()
        ' Dates stored as 01/01/1900 come out as empty strings, and any other date as dd/mm/yyyy
        ' text. Rows are sorted by emp_code converted to a number, so code 10 follows code 9
        ' rather than 1.
        cmd = New MySqlCommand("SELECT lm.level,e.leave_reason_new,e.em_contact,e.time_to,e.time_from,e.blood_group,ifnull(st.station,'') as station,ifnull(br.name,'') as branch,epf_basic,ESI_GROSS,emp_id, emp_code, emp_name, f_name, m_name, nomi, e.address, city, state, sex, if(date_format(dob,'%d/%m/%Y')='01/01/1900','',date_format(dob,'%d/%m/%Y')) as dob, if(date_format(doj,'%d/%m/%Y')='01/01/1900','',date_format(doj,'%d/%m/%Y')) as doj, if(date_format(doc,'%d/%m/%Y')='01/01/1900','',date_format(doc,'%d/%m/%Y')) as doc, if(date_format(leave_date,'%d/%m/%Y')='01/01/1900','',date_format(leave_date,'%d/%m/%Y')) as leave_date, epf, esi,  pan, d.designation, dp.department, basic_pay, ctc, cate, bank, branch, acc_no, email, contact,uan  , documentnumber, if(date_format(expirydate,'%d/%m/%Y')='01/01/1900','',date_format(expirydate,'%d/%m/%Y')) as expirydate, Edu_qual, e.physicallyhandicap , e.phy_handicap_status, e.internationalworker , e.bank_ifs_code, e.pincode, e.documenttype FROM employee_detail e left join designation_master d on d.id=e.designation left join department_master dp on dp.id=e.department left join branch_master br on br.id=e.branch1 left join station_master st on st.id=e.station left join level_master lm on lm.id=e.level order by convert(e.emp_code,decimal)", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        Dim r As Integer
        Dim j As Integer
        Dim k As Integer
        Dim progress_value As Double = 5
        ' Progress starts at 5 and spreads the remaining 95 over the rows; with 20 rows div is
        ' 95/19 = 5, so the steps run 10, 15 and so on up to 100.
        Dim div As Double = 95 / Val(ds.Tables("emp").Rows.Count - 1)

        j = 2
        For k = 0 To ds.Tables("emp").Rows.Count - 1
            progress_value = progress_value + div
            ' Capping at 100 keeps the bar and its text from going past complete.
            If progress_value > 100 Then progress_value = 100
            t.UpdateProgress(Math.Round(progress_value), "Generating Excel " & Math.Round(progress_value) & "% complete...")
            xlsheet.Cells(j, 1).Value = ds.Tables("emp").Rows(k).Item("emp_code").ToString
            xlsheet.Cells(j, 2).Value = ds.Tables("emp").Rows(k).Item("emp_name").ToString
            xlsheet.Cells(j, 3).Value = ds.Tables("emp").Rows(k).Item("f_name").ToString
            xlsheet.Cells(j, 4).Value = ds.Tables("emp").Rows(k).Item("m_name").ToString
            xlsheet.Cells(j, 5).Value = ds.Tables("emp").Rows(k).Item("nomi").ToString
            xlsheet.Cells(j, 6).Value = ds.Tables("emp").Rows(k).Item("address").ToString
            xlsheet.Cells(j, 7).Value = ds.Tables("emp").Rows(k).Item("city").ToString
            xlsheet.Cells(j, 8).Value = ds.Tables("emp").Rows(k).Item("state").ToString
            xlsheet.Cells(j, 9).Value = ds.Tables("emp").Rows(k).Item("sex").ToString
            xlsheet.Cells(j, 10).Value = ds.Tables("emp").Rows(k).Item("dob").ToString
            xlsheet.Cells(j, 11).Value = ds.Tables("emp").Rows(k).Item("doj").ToString
            xlsheet.Cells(j, 12).Value = ds.Tables("emp").Rows(k).Item("doc").ToString
            xlsheet.Cells(j, 13).Value = ds.Tables("emp").Rows(k).Item("leave_date").ToString
            xlsheet.Cells(j, 14).Value = ds.Tables("emp").Rows(k).Item("leave_reason_new").ToString
            xlsheet.Cells(j, 15).Value = ds.Tables("emp").Rows(k).Item("em_contact").ToString
            xlsheet.Cells(j, 16).Value = ds.Tables("emp").Rows(k).Item("time_from").ToString
            xlsheet.Cells(j, 17).Value = ds.Tables("emp").Rows(k).Item("time_to").ToString
            xlsheet.Cells(j, 18).Value = ds.Tables("emp").Rows(k).Item("blood_group").ToString
            xlsheet.Cells(j, 19).Value = ds.Tables("emp").Rows(k).Item("branch").ToString
            xlsheet.Cells(j, 20).Value = ds.Tables("emp").Rows(k).Item("station").ToString
            xlsheet.Cells(j, 21).Value = ds.Tables("emp").Rows(k).Item("level").ToString
            xlsheet.Cells(j, 22).Value = ds.Tables("emp").Rows(k).Item("epf").ToString
            xlsheet.Cells(j, 23).Value = ds.Tables("emp").Rows(k).Item("epf_basic").ToString
            xlsheet.Cells(j, 24).Value = ds.Tables("emp").Rows(k).Item("esi").ToString
            xlsheet.Cells(j, 25).Value = ds.Tables("emp").Rows(k).Item("ESI_GROSS").ToString
            xlsheet.Cells(j, 26).Value = ds.Tables("emp").Rows(k).Item("pan").ToString
            xlsheet.Cells(j, 27).Value = ds.Tables("emp").Rows(k).Item("designation").ToString
            xlsheet.Cells(j, 28).Value = ds.Tables("emp").Rows(k).Item("department").ToString
            xlsheet.Cells(j, 29).Value = ds.Tables("emp").Rows(k).Item("basic_pay").ToString
            xlsheet.Cells(j, 30).Value = ds.Tables("emp").Rows(k).Item("ctc").ToString
            xlsheet.Cells(j, 31).Value = ds.Tables("emp").Rows(k).Item("cate").ToString
            xlsheet.Cells(j, 32).Value = ds.Tables("emp").Rows(k).Item("bank").ToString
            xlsheet.Cells(j, 33).Value = ds.Tables("emp").Rows(k).Item("branch1").ToString
            xlsheet.Cells(j, 34).Value = ds.Tables("emp").Rows(k).Item("acc_no").ToString
            xlsheet.Cells(j, 35).Value = ds.Tables("emp").Rows(k).Item("email").ToString
            xlsheet.Cells(j, 36).Value = ds.Tables("emp").Rows(k).Item("contact").ToString
            xlsheet.Cells(j, 37).Value = ds.Tables("emp").Rows(k).Item("uan").ToString
            xlsheet.Cells(j, 38).Value = ds.Tables("emp").Rows(k).Item("documentnumber").ToString
            xlsheet.Cells(j, 39).Value = ds.Tables("emp").Rows(k).Item("expirydate").ToString
            xlsheet.Cells(j, 40).Value = ds.Tables("emp").Rows(k).Item("Edu_qual").ToString
            xlsheet.Cells(j, 41).Value = ds.Tables("emp").Rows(k).Item("physicallyhandicap").ToString
            xlsheet.Cells(j, 42).Value = ds.Tables("emp").Rows(k).Item("phy_handicap_status").ToString
            xlsheet.Cells(j, 43).Value = ds.Tables("emp").Rows(k).Item("internationalworker").ToString
            xlsheet.Cells(j, 44).Value = ds.Tables("emp").Rows(k).Item("bank_ifs_code").ToString
            xlsheet.Cells(j, 45).Value = ds.Tables("emp").Rows(k).Item("pincode").ToString

            xlsheet.Cells(j, 46).Value = ds.Tables("emp").Rows(k).Item("documenttype").ToString


            ' Fixed allowance amounts are read per employee, with the employee id passed as a
            ' string parameter.
            cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
            cmd.Parameters.AddWithValue("@emp_id", ds.Tables("emp").Rows(k).Item("emp_id").ToString)
            reader = cmd.ExecuteReader
            While reader.Read()
                ' Every header column from 47 to i - 1 is compared by name, so an allowance whose
                ' name has no header cell is skipped, and a cell left blank means no fixed amount.
                For r = 47 To i - 1
                    If xlsheet.Cells(1, r).Value = reader("name").ToString() Then
                        ' The amount is rounded to a whole number with .NET's default half-to-even
                        ' rule, so 12.5 becomes 12 and 13.5 becomes 14.
                        xlsheet.Cells(j, r).Value = Math.Round(reader("amt"))

                    End If
                Next

            End While
            ' Closing here frees the connection for the next employee's ExecuteReader.
            reader.Close()
            j = j + 1
        Next
        t.Close()
        Dim file_name As String
        file_name = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' The name joins the desktop path, the employer text from the parent form, and a
        ' day-month-year_hour-minute-second stamp, so each export gets a new file.
        file_name = file_name + "\" + MDIParent1.txt_employer.Text + "_Employee_List_ " + Format(Now, "dd-MM-yyyy_HH-mm-ss") + ".xls"
        ' Saving under the new name leaves the emp_master.xls template on disk unchanged.
        xlApp.ActiveCell.Worksheet.SaveAs(file_name)
        MsgBox("Employee List Saved to Desktop", MsgBoxStyle.Information)

        xlsheet = Nothing
        ' Excel is made visible with the saved workbook still open and active, so the user sees
        ' the result and closes it.
        xlApp.Visible = True
        xlBook.Activate()
    End Sub
End Class
