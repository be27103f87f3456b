' Exports every employee record into a copy of the emp_master.xls template and saves it to the
' desktop. Employee_List_to_excel starts Excel through create_excel and writes the names of user
' allowances as headers from column 53 onward. It then fills one row per employee with 52 fixed
' fields and places each employee's fixed allowance amounts under the header with the same name.
' It relies on the shared conn, cmd, reader, ds and adp members, with conn already open, and
' reports progress through a ProgressWaitForm that is closed before the file is saved.
Imports EPF.clsFunctions

Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Partial Public Class import_employee_master
    Inherits System.Windows.Forms.Form

    Public Sub Employee_List_to_excel()
        Dim pb As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        Dim xlsApp, xlsSheet
        Dim xlsBook As Excel.Workbook
        Dim c, iCol, iRow, noofemp, j As Integer
        Dim str_file, o As String
        Dim amt, noofemp1, value, prec As Double
        Dim style1 As Excel.Style
        ' A Nothing result is treated as Excel being unavailable; the progress form is closed
        ' first so it does not stay on screen behind the message box.
        xlsApp = create_excel()
        Dim i, k As Integer
        If xlsApp Is Nothing Then
            pb.Close()
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
        Else
            ' xlsSheet actually holds the Excel application object, so Cells, Worksheets and
            ' ActiveCell below are late-bound calls that act on whichever sheet is active. That is
            ' why the first worksheet is selected right after the template is opened.
            xlsSheet = xlsApp
            ds = New DataSet
            ds.Clear()

            ' The template is read from the program folder and later written out under a new name,
            ' so this method leaves the template file itself unchanged.
            xlsBook = xlsApp.Workbooks.Open(Application.StartupPath & "\emp_master.xls")
            xlsBook.Activate()
            xlsSheet.Worksheets(1).Select()
            cmd = New MySqlCommand("select id, name from allowance_master where status='User' order by type, name", conn)
            reader = cmd.ExecuteReader

            ' Allowance headers start just past the 52 fixed employee columns. After the loop, c
            ' is one past the last header: for example, 4 allowances fill columns 53 to 56 and
            ' leave c = 57, which bounds the per-employee lookup below.
            c = 53

            While reader.Read
                xlsSheet.Cells(1, c).Value = reader("name").ToString
                c = c + 1
            End While
            ' The reader is closed before any other command runs, because a MySqlConnection allows
            ' only one open data reader at a time.
            reader.Close()

            ds = New DataSet
            ds.Clear()
            ' Dates come back as dd/mm/yyyy text, and any date equal to 01/01/1900 is turned into
            ' an empty string. Rows are ordered by emp_code converted to a number, so code 10
            ' sorts after 9 rather than after 1.
            cmd = New MySqlCommand("SELECT e.insurance_no,e.rel1,lm.level,e.leave_reason_new,e.em_contact,e.time_to,e.time_from,e.blood_group,ifnull(st.station,'') as station,ifnull(br.name,'') as branch,epf_basic,ESI_GROSS,emp_id, emp_code, emp_name, f_name, m_name, nomi, e.address, city, state, sex, if(date_format(dob,'%d/%m/%Y')='01/01/1900','',date_format(dob,'%d/%m/%Y')) as dob, if(date_format(doj,'%d/%m/%Y')='01/01/1900','',date_format(doj,'%d/%m/%Y')) as doj,if(date_format(doj_esi,'%d/%m/%Y')='01/01/1900','',date_format(doj_esi,'%d/%m/%Y')) as doj_esi, if(date_format(doc,'%d/%m/%Y')='01/01/1900','',date_format(doc,'%d/%m/%Y')) as doc, if(date_format(leave_date,'%d/%m/%Y')='01/01/1900','',date_format(leave_date,'%d/%m/%Y')) as leave_date, epf, esi,  pan, d.designation, dp.department, basic_pay, ctc, cate, bank, branch, acc_no, email, contact,uan  , documentnumber, if(date_format(expirydate,'%d/%m/%Y')='01/01/1900','',date_format(expirydate,'%d/%m/%Y')) as expirydate, Edu_qual, e.physicallyhandicap , e.phy_handicap_status, e.internationalworker , e.bank_ifs_code, e.pincode, e.documenttype,if(date_format(promotion1,'%d/%m/%Y')='01/01/1900','',date_format(promotion1,'%d/%m/%Y')) as promotion1,if(date_format(promotion2,'%d/%m/%Y')='01/01/1900','',date_format(promotion2,'%d/%m/%Y')) as promotion2,e.epf_covid_sch,e.epf_no_pen_fund FROM employee_detail e left join designation_master d on d.id=e.designation left join department_master dp on dp.id=e.department left join branch_master br on br.id=e.branch1 left join station_master st on st.id=e.station left join level_master lm on lm.id=e.level order by convert(e.emp_code,decimal)", conn)

            adp.SelectCommand = cmd
            adp.Fill(ds, "emp")

            noofemp1 = 5
            ' Progress starts at 5% and rises by an equal share of the remaining 95% for each row.
            ' For example, with 20 employees the step is 95/19 = 5, so the first row shows 10% and
            ' the last would reach 105, which the cap clamps to 100. With a single employee the
            ' divisor is 0, Double division gives infinity, and the cap again holds it at 100.
            prec = 95 / Val(ds.Tables("emp").Rows.Count - 1)
            iRow = 2

            For i = 0 To ds.Tables("emp").Rows.Count - 1

                noofemp1 = noofemp1 + prec
                If noofemp1 > 100 Then
                    noofemp1 = 100
                End If

                pb.UpdateProgress(Math.Round(noofemp1), "Generating Excel " & Math.Round(noofemp1) & "% complete...")

                ' Data rows start at row 2, below the header row of the template.
                xlsSheet.Cells(iRow, 1).Value = ds.Tables("emp").Rows(i).Item("emp_code").ToString
                xlsSheet.Cells(iRow, 2).Value = ds.Tables("emp").Rows(i).Item("emp_name").ToString
                xlsSheet.Cells(iRow, 3).Value = ds.Tables("emp").Rows(i).Item("rel1").ToString
                xlsSheet.Cells(iRow, 4).Value = ds.Tables("emp").Rows(i).Item("f_name").ToString
                xlsSheet.Cells(iRow, 5).Value = ds.Tables("emp").Rows(i).Item("m_name").ToString
                xlsSheet.Cells(iRow, 6).Value = ds.Tables("emp").Rows(i).Item("nomi").ToString
                xlsSheet.Cells(iRow, 7).Value = ds.Tables("emp").Rows(i).Item("address").ToString
                xlsSheet.Cells(iRow, 8).Value = ds.Tables("emp").Rows(i).Item("city").ToString
                xlsSheet.Cells(iRow, 9).Value = ds.Tables("emp").Rows(i).Item("state").ToString
                xlsSheet.Cells(iRow, 10).Value = ds.Tables("emp").Rows(i).Item("sex").ToString
                xlsSheet.Cells(iRow, 11).Value = ds.Tables("emp").Rows(i).Item("dob").ToString
                xlsSheet.Cells(iRow, 12).Value = ds.Tables("emp").Rows(i).Item("doj").ToString
                xlsSheet.Cells(iRow, 13).Value = ds.Tables("emp").Rows(i).Item("doj_esi").ToString
                xlsSheet.Cells(iRow, 14).Value = ds.Tables("emp").Rows(i).Item("doc").ToString
                xlsSheet.Cells(iRow, 15).Value = ds.Tables("emp").Rows(i).Item("leave_date").ToString
                xlsSheet.Cells(iRow, 16).Value = ds.Tables("emp").Rows(i).Item("leave_reason_new").ToString
                xlsSheet.Cells(iRow, 17).Value = ds.Tables("emp").Rows(i).Item("em_contact").ToString
                xlsSheet.Cells(iRow, 18).Value = ds.Tables("emp").Rows(i).Item("time_from").ToString
                xlsSheet.Cells(iRow, 19).Value = ds.Tables("emp").Rows(i).Item("time_to").ToString
                xlsSheet.Cells(iRow, 20).Value = ds.Tables("emp").Rows(i).Item("blood_group").ToString
                xlsSheet.Cells(iRow, 21).Value = ds.Tables("emp").Rows(i).Item("branch").ToString
                xlsSheet.Cells(iRow, 22).Value = ds.Tables("emp").Rows(i).Item("station").ToString
                xlsSheet.Cells(iRow, 23).Value = ds.Tables("emp").Rows(i).Item("level").ToString
                xlsSheet.Cells(iRow, 24).Value = ds.Tables("emp").Rows(i).Item("epf").ToString
                xlsSheet.Cells(iRow, 25).Value = ds.Tables("emp").Rows(i).Item("epf_basic").ToString
                xlsSheet.Cells(iRow, 26).Value = ds.Tables("emp").Rows(i).Item("esi").ToString
                xlsSheet.Cells(iRow, 27).Value = ds.Tables("emp").Rows(i).Item("ESI_GROSS").ToString
                xlsSheet.Cells(iRow, 28).Value = ds.Tables("emp").Rows(i).Item("pan").ToString
                xlsSheet.Cells(iRow, 29).Value = ds.Tables("emp").Rows(i).Item("designation").ToString
                xlsSheet.Cells(iRow, 30).Value = ds.Tables("emp").Rows(i).Item("department").ToString
                xlsSheet.Cells(iRow, 31).Value = ds.Tables("emp").Rows(i).Item("basic_pay").ToString
                xlsSheet.Cells(iRow, 32).Value = ds.Tables("emp").Rows(i).Item("ctc").ToString
                xlsSheet.Cells(iRow, 33).Value = ds.Tables("emp").Rows(i).Item("cate").ToString
                xlsSheet.Cells(iRow, 34).Value = ds.Tables("emp").Rows(i).Item("bank").ToString
                ' The query returns two columns named branch, and DataAdapter.Fill renames the
                ' second one to branch1. Column 21 therefore gets the branch_master name, while
                ' this column gets the plain branch column from employee_detail.
                xlsSheet.Cells(iRow, 35).Value = ds.Tables("emp").Rows(i).Item("branch1").ToString
                xlsSheet.Cells(iRow, 36).Value = ds.Tables("emp").Rows(i).Item("acc_no").ToString
                xlsSheet.Cells(iRow, 37).Value = ds.Tables("emp").Rows(i).Item("email").ToString
                xlsSheet.Cells(iRow, 38).Value = ds.Tables("emp").Rows(i).Item("contact").ToString
                xlsSheet.Cells(iRow, 39).Value = ds.Tables("emp").Rows(i).Item("uan").ToString
                xlsSheet.Cells(iRow, 40).Value = ds.Tables("emp").Rows(i).Item("documentnumber").ToString
                xlsSheet.Cells(iRow, 41).Value = ds.Tables("emp").Rows(i).Item("expirydate").ToString
                xlsSheet.Cells(iRow, 42).Value = ds.Tables("emp").Rows(i).Item("Edu_qual").ToString
                xlsSheet.Cells(iRow, 43).Value = ds.Tables("emp").Rows(i).Item("physicallyhandicap").ToString
                xlsSheet.Cells(iRow, 44).Value = ds.Tables("emp").Rows(i).Item("phy_handicap_status").ToString
                xlsSheet.Cells(iRow, 45).Value = ds.Tables("emp").Rows(i).Item("internationalworker").ToString
                xlsSheet.Cells(iRow, 46).Value = ds.Tables("emp").Rows(i).Item("bank_ifs_code").ToString
                xlsSheet.Cells(iRow, 47).Value = ds.Tables("emp").Rows(i).Item("pincode").ToString
                xlsSheet.Cells(iRow, 48).Value = ds.Tables("emp").Rows(i).Item("documenttype").ToString
                xlsSheet.Cells(iRow, 49).Value = ds.Tables("emp").Rows(i).Item("promotion1").ToString
                xlsSheet.Cells(iRow, 50).Value = ds.Tables("emp").Rows(i).Item("insurance_no").ToString
                xlsSheet.Cells(iRow, 51).Value = ds.Tables("emp").Rows(i).Item("epf_covid_sch").ToString
                xlsSheet.Cells(iRow, 52).Value = ds.Tables("emp").Rows(i).Item("epf_no_pen_fund").ToString

                ' Fixed allowance amounts are read per employee through a parameterised emp_id.
                ' The order of the rows does not matter, because placement is done by header name.
                cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
                cmd.Parameters.AddWithValue("@emp_id", ds.Tables("emp").Rows(i).Item("emp_id").ToString)
                reader = cmd.ExecuteReader()
                While reader.Read()
                    ' Each allowance row is compared against every header cell. An allowance whose
                    ' name has no header, such as one without status 'User', is skipped. A name
                    ' that appears in more than one header fills every matching column.
                    For k = 53 To c - 1
                        If xlsSheet.Cells(1, k).Value = reader("name").ToString Then
                            ' Math.Round uses round-half-to-even by default, so 2.5 becomes 2 and
                            ' 3.5 becomes 4.
                            xlsSheet.Cells(iRow, k).Value = Math.Round(reader("amt"))
                        End If
                    Next

                End While
                ' The reader is closed after each employee so the next iteration's ExecuteReader
                ' can run on the same connection.
                reader.Close()
                iRow = iRow + 1
            Next
            pb.Close()
            o = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
            ' The file name combines the employer name from the main form with a timestamp down to
            ' the second. Each save therefore gets a new file unless two exports happen within the
            ' same second.
            str_file = o & "\" & MDIParent1.txt_employer.Text & "_Employee_List_ " & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            xlsSheet.ActiveCell.Worksheet.SaveAs(str_file)
            MsgBox("Employee List Saved to Desktop", MsgBoxStyle.Information)
            xlsSheet = Nothing
            ' Excel is shown only after saving, leaving the filled workbook open in front of the
            ' user.
            xlsApp.Visible = True
            xlsBook.Activate()
        End If
    End Sub
End Class
