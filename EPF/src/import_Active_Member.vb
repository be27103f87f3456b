' Runs a form that updates existing employee_detail rows from a spreadsheet and exports every
' employee to an Excel workbook on the desktop. Button1 lets the user pick a file into opd1.
' Button2 then runs the import, which opens that file through Excel automation, finds the last
' filled row of column 1, and for each data row looks up one employee by date of birth and name
' before updating that employee's record. The link label runs the export, which fills the
' emp_master.xls template with employee columns and per-allowance amounts while a progress form
' advances. All methods share the class-level cmd, reader, ds and adp and issue their commands on
' conn, so each reader is closed before the next command runs on that connection.
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Public Class import_Active_Member

    ''' <summary>
    ''' Class-level data objects are reused by several methods. Each method replaces cmd and reader
    ''' before use, so no method relies on the values another left behind.
    ''' </summary>
    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    Dim reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    ''' <summary>
    ''' Holds the next numeric employee id computed by emp_id. The For loop in
    ''' Employee_List_to_excel declares its own local a and does not touch this field.
    ''' </summary>
    Dim a As Integer
    Dim rich As New RichTextBox
    ''' <summary>
    ''' Set by the import scan to the last spreadsheet row whose column 1 had a value. It stays 1
    ''' when no data rows are found, so the update loop from 2 to row then runs zero times.
    ''' </summary>
    Dim row As Integer
    ''' <summary>
    ''' opd1 holds the spreadsheet path chosen in Button1_Click, which
    ''' import_from_excel_employee_record later opens.
    ''' </summary>
    Dim opd As New OpenFileDialog
    Dim opd1 As New OpenFileDialog

    Private Sub import_Active_Member_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' The theme is applied after InitializeComponent so that the designer-created controls already
    ''' exist when set_theme_in_forms walks the form.
    ''' </summary>
    Sub New()
        InitializeComponent()
        set_theme_in_forms(Me)
    End Sub

    ''' <summary>
    ''' The dialog's result is not inspected. Only opd1.FileName carries the choice forward to
    ''' Button2_Click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            opd1.Title = "Select Excel File For Employee Records"
            opd1.Filter = "EXCEL File| *.csv"
            opd1.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The import runs only once a path is present in opd1. The success message is shown after
    ''' import_from_excel_employee_record returns, and exceptions that the import does not catch
    ''' propagate out of this handler.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If opd1.FileName <> "" Then

            import_from_excel_employee_record()

            MsgBox("Employee Records Imported Successfully", MsgBoxStyle.Information)

        End If


    End Sub
    Dim msg_result As String
    Dim desi As Boolean
    Dim dept As Boolean
    Dim stat As Boolean
    Dim level As Boolean


    Dim dup As String
    Dim mycode As String
    ''' <summary>
    ''' Finds the largest emp_id after numeric conversion and stores that value plus one in both a
    ''' and mycode. For example, ids "7", "12" and "9" give 13, because the comparison is numeric
    ''' rather than text. An empty table returns a single NULL row, which sets a to 1.
    ''' </summary>
    Sub emp_id()
        Dim cmd As New MySqlCommand("select max(convert(emp_id,Decimal)) from employee_detail ", conn)
        reader = cmd.ExecuteReader
        If (reader.Read()) Then
            If IsDBNull(reader(0)) Then
                a = 1
            Else
                a = Convert.ToInt32(reader(0)) + 1
            End If
        End If
        ' The integer is implicitly converted to its string form for mycode.
        mycode = a
        ' The shared reader is closed here so that later commands can run on conn.
        reader.Close()
    End Sub
    ''' <summary>
    ''' Only updates employees who already exist and never inserts new ones. A row matches when the
    ''' date of birth in column 5 and the trimmed name in column 3 both equal a stored record. Any
    ''' cell that fails to read, including an empty cell whose Value is Nothing, falls back to the
    ''' stored value or to empty, depending on the column.
    ''' </summary>
    Sub import_from_excel_employee_record()
        Dim appXL As Object

        ' create_excel returns Nothing when Excel automation is unavailable, and this method
        ' checks for that before any workbook is opened.
        appXL = create_excel()

        If appXL Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
        Else
            ' musers and appXL refer to the same late-bound Excel application object, so Cells and
            ' Worksheets resolve against the active sheet of the opened workbook.
            Dim musers As Object = appXL
            ds = New DataSet
            ds.Clear()
            Dim theWorkbook As Excel.Workbook = appXL.Workbooks.Open(opd1.FileName)
            theWorkbook.Activate()
            musers.Worksheets(1).Select()
            Dim i As Integer
            i = 2
            row = 1
            Try
                ' The loop has no exit statement of its own. It ends when a column 1 cell's Value
                ' is Nothing, because ToString then throws a NullReferenceException, and row keeps
                ' the last index that held a value. A cell that holds an empty string does not
                ' stop the scan.
                Do While True

                    If musers.Cells(i, 1).Value.ToString = String.Empty Then
                    End If
                    row = i
                    i = i + 1
                Loop
            Catch ex As NullReferenceException

            Catch ex As Exception
                row = 1
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
            ' Rows are processed in sheet order from row 2. The columns are read as follows: 1
            ' uan, 3 name, 4 sex, 5 dob, 6 doj, 7 father's name, 8 relation, 9 status, 10 contact
            ' and 11 email.
            For i = 2 To row
                Dim empid As String = ""
                Dim dob As String = ""
                Dim doj As String = ""
                Dim fathername As String = ""
                Dim relrel1 As String = ""
                Dim relstat As String = ""
                Dim relcontact As String = ""
                Dim relemail As String = ""
                Dim relcode As String = ""


                Dim dobv As String = ""

                Dim empname As String = ""

                ' Both the lookup and the match depend on the dd/mm/yyyy text form of dob and the
                ' exact stored emp_name. An unparseable birth date becomes an empty string, which
                ' matches no formatted date, so such a row is skipped.
                cmd = New MySqlCommand("select emp_id,date_format(dob,'%d/%m/%Y') as dob, date_format(doj,'%d/%m/%Y') as doj, f_name, rel1, status, contact,email from employee_detail where date_format(dob,'%d/%m/%Y')=@dob and emp_name=@emp_name", conn)

                Try
                    ' The Date is written as dd/MM/yyyy text so that it can equal the dd/mm/yyyy
                    ' form that date_format produces in the query.
                    dobv = Convert.ToDateTime(Trim(musers.Cells(i, 5).Value.ToString)).Date.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                Catch ex As Exception
                    dobv = ""
                End Try

                Try
                    empname = Trim(musers.Cells(i, 3).Value.ToString)
                Catch ex As Exception
                    empname = ""
                End Try

                cmd.Parameters.AddWithValue("@dob", dobv)
                cmd.Parameters.AddWithValue("@emp_name", empname)

                ' Only the first matching record is used, and its current values are kept as
                ' fallbacks for the update.
                reader = cmd.ExecuteReader
                If reader.Read Then
                    empid = reader(0)
                    dob = reader("dob").ToString
                    doj = reader("doj").ToString
                    fathername = reader("f_name").ToString
                    relrel1 = reader("rel1").ToString
                    relstat = reader("status").ToString
                    relcontact = reader("contact").ToString
                    relemail = reader("email").ToString
                End If
                reader.Close()
                ' An empty empid means no employee matched, and the row is ignored.
                If empid <> "" Then

                    cmd = New MySqlCommand("Update employee_detail set uan=@uan, name=@name,sex=@sex,dob=@dob,doj=@doj,f_name=@f_name,rel1=@rel1,status=@status,contact=@contact,email=@email where emp_id=@emp_id", conn)
                    ' Parameter names are given without the @ prefix, which MySqlCommand still
                    ' binds to the @-named placeholders in the query.
                    cmd.Parameters.AddWithValue("emp_id", empid)

                    Try
                        ' An empty or unreadable UAN cell writes an empty string over the stored
                        ' UAN rather than keeping it.
                        cmd.Parameters.AddWithValue("uan", Trim(musers.Cells(i, 1).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("uan", "")
                    End Try
                    Try
                        ' An unreadable name cell blanks the stored name. This can only happen
                        ' when empname was empty, and that case already failed the lookup.
                        cmd.Parameters.AddWithValue("name", Trim(musers.Cells(i, 3).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("name", "")
                    End Try

                    Try
                        ' "NOT AVAILABLE" (case sensitive) clears the gender, "FEMALE" and "MALE"
                        ' are mapped in any case, and any other text becomes Transgender. An
                        ' empty cell clears it.
                        If Trim(musers.Cells(i, 4).Value.ToString) = "NOT AVAILABLE" Then
                            cmd.Parameters.AddWithValue("sex", "")
                        Else
                            If UCase(Trim(musers.Cells(i, 4).Value.ToString)) = "FEMALE" Then
                                cmd.Parameters.AddWithValue("sex", "Female")
                            Else
                                If UCase(Trim(musers.Cells(i, 4).Value.ToString)) = "MALE" Then
                                    cmd.Parameters.AddWithValue("sex", "MALE")
                                Else
                                    cmd.Parameters.AddWithValue("sex", "Transgender")
                                End If

                            End If
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("sex", "")
                    End Try

                    Try
                        ' If the cell can't be parsed, the stored dd/mm/yyyy value is kept by
                        ' parsing it again as dd/MM/yyyy, and a stored null stays null.
                        cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(Trim(musers.Cells(i, 5).Value.ToString)).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("dob", If(dob = "", CObj(DBNull.Value), DateTime.ParseExact(dob, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)))
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(Trim(musers.Cells(i, 6).Value.ToString)).Date)
                    Catch ex As Exception
                        ' The joining date follows the same rule as the date of birth: it is
                        ' parsed from column 6 if possible, otherwise the stored value is kept or
                        ' NULL is written.
                        cmd.Parameters.AddWithValue("doj", If(doj = "", CObj(DBNull.Value), DateTime.ParseExact(doj, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)))
                    End Try


                    Try
                        ' An empty father's-name cell keeps the stored name. Any readable text,
                        ' including "NOT AVAILABLE", replaces it.
                        cmd.Parameters.AddWithValue("f_name", Trim(musers.Cells(i, 7).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("f_name", fathername)
                    End Try


                    ' "FATHER" maps to F and "HUSBAND" maps to S, both matched case-sensitively.
                    ' Any other text clears the relation, and an empty cell keeps the stored code.
                    Try
                        If Trim(musers.Cells(i, 8).Value.ToString) = "FATHER" Then
                            cmd.Parameters.AddWithValue("rel1", "F")
                        Else
                            If Trim(musers.Cells(i, 8).Value.ToString) = "HUSBAND" Then
                                cmd.Parameters.AddWithValue("rel1", "S")
                            Else

                                cmd.Parameters.AddWithValue("rel1", "")
                            End If

                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("rel1", relrel1)
                    End Try

                    Try
                        ' In the status, contact and email columns, the exact text "NOT AVAILABLE"
                        ' or an empty cell keeps the stored value. Any other text replaces it.
                        If Trim(musers.Cells(i, 9).Value.ToString) = "NOT AVAILABLE" Then
                            cmd.Parameters.AddWithValue("status", relstat)
                        Else
                            cmd.Parameters.AddWithValue("status", Trim(musers.Cells(i, 9).Value.ToString))
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("status", relstat)
                    End Try

                    Try


                        If Trim(musers.Cells(i, 10).Value.ToString) = "NOT AVAILABLE" Then

                            cmd.Parameters.AddWithValue("contact", relcontact)
                        Else
                            cmd.Parameters.AddWithValue("contact", Trim(musers.Cells(i, 10).Value.ToString))
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("contact", relcontact)
                    End Try

                    Try
                        If Trim(musers.Cells(i, 11).Value.ToString) = "NOT AVAILABLE" Then

                            cmd.Parameters.AddWithValue("email", relemail)
                        Else
                            cmd.Parameters.AddWithValue("email", Trim(musers.Cells(i, 11).Value.ToString))
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("email", relemail)

                    End Try

                    cmd.ExecuteNonQuery()
                End If

            Next

            ' The workbook is closed without saving and Excel is quit, so the chosen file on disk
            ' is left unchanged.
            musers = Nothing
            theWorkbook.Close(False)
            appXL.Quit()

        End If

    End Sub

    ''' <summary>
    ''' Returns whole years as floor of elapsed months divided by 12. DateDiff counts month
    ''' boundaries and ignores the day of the month. For example, a dob of 15/06/1990 on 10/03/2024
    ''' gives 405 months, 405 / 12 = 33.75, and the result is 33. Text that DateValue cannot parse
    ''' returns 0.
    ''' </summary>
    Function cal_age(ByVal dob) As Integer
        Try
            Dim onlyDate As String
            Dim age As Integer

            onlyDate = dob

            age = Math.Floor(DateDiff(DateInterval.Month, DateValue(onlyDate), Now) / 12)

            cal_age = age
        Catch ex As Exception
            cal_age = 0
        End Try
    End Function
    ''' <summary>
    ''' Closes the form. No Handles clause links it to a control here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Employee_List_to_excel()
    End Sub
    ''' <summary>
    ''' Fills the emp_master.xls template from the startup folder: row 1 from column 50 onward holds
    ''' the user allowance names, and each later row holds one employee. The workbook is saved to
    ''' the desktop and then left open and visible in Excel.
    ''' </summary>
    Sub Employee_List_to_excel()
        Dim progress As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        Dim appXL As Object
        Dim folder As String

        appXL = create_excel()


        If appXL Is Nothing Then
            ' The progress form is closed before the message box so it does not stay on screen
            ' when Excel is missing.
            progress.Close()
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
        Else

            Dim musers As Object = appXL
            ds = New DataSet
            ds.Clear()

            Dim theWorkbook As Excel.Workbook = appXL.Workbooks.Open(Application.StartupPath & "\emp_master.xls")
            theWorkbook.Activate()
            musers.Worksheets(1).Select()
            cmd = New MySqlCommand("select id, name from allowance_master where status='User' order by type, name", conn)
            reader = cmd.ExecuteReader

            ' Allowance headers start at column 50, just after the 49 fixed employee columns.
            ' After the loop, x is one past the last header, which bounds the per-employee
            ' matching loop further on.
            Dim x As Integer = 50
            Do While (reader.Read())
                musers.Cells(1, x).Value = reader("name").ToString
                x = x + 1
            Loop
            reader.Close()

            ds = New DataSet
            ds.Clear()


            ' Dates are returned as dd/mm/yyyy text. Any stored 01/01/1900 is exported as an empty
            ' string. Left joins keep employees whose designation, department, branch, station or
            ' level has no match, and rows are ordered by the numeric value of emp_code.
            cmd = New MySqlCommand("SELECT e.rel1,lm.level,e.leave_reason_new,e.em_contact,e.time_to,e.time_from,e.blood_group,ifnull(st.station,'') as station,ifnull(br.name,'') as branch,epf_basic,ESI_GROSS,emp_id, emp_code, emp_name, f_name, m_name, nomi, e.address, city, state, sex, if(date_format(dob,'%d/%m/%Y')='01/01/1900','',date_format(dob,'%d/%m/%Y')) as dob, if(date_format(doj,'%d/%m/%Y')='01/01/1900','',date_format(doj,'%d/%m/%Y')) as doj, if(date_format(doc,'%d/%m/%Y')='01/01/1900','',date_format(doc,'%d/%m/%Y')) as doc, if(date_format(leave_date,'%d/%m/%Y')='01/01/1900','',date_format(leave_date,'%d/%m/%Y')) as leave_date, epf, esi,  pan, d.designation, dp.department, basic_pay, ctc, cate, bank, branch, acc_no, email, contact,uan  , documentnumber, if(date_format(expirydate,'%d/%m/%Y')='01/01/1900','',date_format(expirydate,'%d/%m/%Y')) as expirydate, Edu_qual, e.physicallyhandicap , e.phy_handicap_status, e.internationalworker , e.bank_ifs_code, e.pincode, e.documenttype,if(date_format(promotion1,'%d/%m/%Y')='01/01/1900','',date_format(promotion1,'%d/%m/%Y')) as promotion1,if(date_format(promotion2,'%d/%m/%Y')='01/01/1900','',date_format(promotion2,'%d/%m/%Y')) as promotion2 FROM employee_detail e left join designation_master d on d.id=e.designation left join department_master dp on dp.id=e.department left join branch_master br on br.id=e.branch1 left join station_master st on st.id=e.station left join level_master lm on lm.id=e.level order by convert(e.emp_code,decimal)", conn)
            adp.SelectCommand = cmd
            adp.Fill(ds, "emp")

            Dim pp As Double
            pp = 5
            Dim p As Double
            ' The progress starts at 5% and adds an equal share of the remaining 95% per employee,
            ' capped at 100. For example, with 21 employees p is 4.75, so the first row shows 10%
            ' (9.75 rounded) and the twenty-first would reach 104.75 and is capped at 100.
            p = 95 / Val(ds.Tables("emp").Rows.Count - 1)
            Dim j As Integer
            j = 2
            For i = 0 To ds.Tables("emp").Rows.Count - 1
                pp = pp + p
                If pp > 100 Then
                    pp = 100
                End If
                progress.UpdateProgress(Math.Round(pp), "Generating Excel " + CType(Math.Round(pp), String) + "% complete...")

                ' Sheet row j runs one ahead of table index i, because row 1 holds the headers.
                musers.Cells(j, 1).Value = ds.Tables("emp").Rows(i).Item("emp_code").ToString()
                musers.Cells(j, 2).Value = ds.Tables("emp").Rows(i).Item("emp_name").ToString()
                musers.Cells(j, 3).Value = ds.Tables("emp").Rows(i).Item("rel1").ToString()
                musers.Cells(j, 4).Value = ds.Tables("emp").Rows(i).Item("f_name").ToString()
                musers.Cells(j, 5).Value = ds.Tables("emp").Rows(i).Item("m_name").ToString()
                musers.Cells(j, 6).Value = ds.Tables("emp").Rows(i).Item("nomi").ToString()
                musers.Cells(j, 7).Value = ds.Tables("emp").Rows(i).Item("address").ToString()
                musers.Cells(j, 8).Value = ds.Tables("emp").Rows(i).Item("city").ToString()
                musers.Cells(j, 9).Value = ds.Tables("emp").Rows(i).Item("state").ToString()
                musers.Cells(j, 10).Value = ds.Tables("emp").Rows(i).Item("sex").ToString()
                musers.Cells(j, 11).Value = ds.Tables("emp").Rows(i).Item("dob").ToString()
                musers.Cells(j, 12).Value = ds.Tables("emp").Rows(i).Item("doj").ToString()
                musers.Cells(j, 13).Value = ds.Tables("emp").Rows(i).Item("doc").ToString()
                musers.Cells(j, 14).Value = ds.Tables("emp").Rows(i).Item("leave_date").ToString()
                musers.Cells(j, 15).Value = ds.Tables("emp").Rows(i).Item("leave_reason_new").ToString()
                musers.Cells(j, 16).Value = ds.Tables("emp").Rows(i).Item("em_contact").ToString()
                musers.Cells(j, 17).Value = ds.Tables("emp").Rows(i).Item("time_from").ToString()
                musers.Cells(j, 18).Value = ds.Tables("emp").Rows(i).Item("time_to").ToString()
                musers.Cells(j, 19).Value = ds.Tables("emp").Rows(i).Item("blood_group").ToString()
                musers.Cells(j, 20).Value = ds.Tables("emp").Rows(i).Item("branch").ToString()
                musers.Cells(j, 21).Value = ds.Tables("emp").Rows(i).Item("station").ToString()
                musers.Cells(j, 22).Value = ds.Tables("emp").Rows(i).Item("level").ToString()

                musers.Cells(j, 23).Value = ds.Tables("emp").Rows(i).Item("epf").ToString()

                musers.Cells(j, 24).Value = ds.Tables("emp").Rows(i).Item("epf_basic").ToString()
                musers.Cells(j, 25).Value = ds.Tables("emp").Rows(i).Item("esi").ToString()
                musers.Cells(j, 26).Value = ds.Tables("emp").Rows(i).Item("ESI_GROSS").ToString()

                musers.Cells(j, 27).Value = ds.Tables("emp").Rows(i).Item("pan").ToString()
                musers.Cells(j, 28).Value = ds.Tables("emp").Rows(i).Item("designation").ToString()
                musers.Cells(j, 29).Value = ds.Tables("emp").Rows(i).Item("department").ToString()

                musers.Cells(j, 30).Value = ds.Tables("emp").Rows(i).Item("basic_pay").ToString()
                musers.Cells(j, 31).Value = ds.Tables("emp").Rows(i).Item("ctc").ToString()
                musers.Cells(j, 32).Value = ds.Tables("emp").Rows(i).Item("cate").ToString()
                musers.Cells(j, 33).Value = ds.Tables("emp").Rows(i).Item("bank").ToString()
                musers.Cells(j, 34).Value = ds.Tables("emp").Rows(i).Item("branch1").ToString()
                musers.Cells(j, 35).Value = ds.Tables("emp").Rows(i).Item("acc_no").ToString()
                musers.Cells(j, 36).Value = ds.Tables("emp").Rows(i).Item("email").ToString()
                musers.Cells(j, 37).Value = ds.Tables("emp").Rows(i).Item("contact").ToString()
                musers.Cells(j, 38).Value = ds.Tables("emp").Rows(i).Item("uan").ToString()
                musers.Cells(j, 39).Value = ds.Tables("emp").Rows(i).Item("documentnumber").ToString()
                musers.Cells(j, 40).Value = ds.Tables("emp").Rows(i).Item("expirydate").ToString()
                musers.Cells(j, 41).Value = ds.Tables("emp").Rows(i).Item("Edu_qual").ToString()
                musers.Cells(j, 42).Value = ds.Tables("emp").Rows(i).Item("physicallyhandicap").ToString()
                musers.Cells(j, 43).Value = ds.Tables("emp").Rows(i).Item("phy_handicap_status").ToString()
                musers.Cells(j, 44).Value = ds.Tables("emp").Rows(i).Item("internationalworker").ToString()
                musers.Cells(j, 45).Value = ds.Tables("emp").Rows(i).Item("bank_ifs_code").ToString()
                musers.Cells(j, 46).Value = ds.Tables("emp").Rows(i).Item("pincode").ToString()
                musers.Cells(j, 47).Value = ds.Tables("emp").Rows(i).Item("documenttype").ToString()
                musers.Cells(j, 48).Value = ds.Tables("emp").Rows(i).Item("promotion1").ToString()
                musers.Cells(j, 49).Value = ds.Tables("emp").Rows(i).Item("promotion2").ToString()
                ' Fetches this employee's fixed allowance amounts. Each amount is written under
                ' the header whose text equals the allowance name, so an allowance without a
                ' matching header is not written.
                cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
                cmd.Parameters.AddWithValue("@emp_id", ds.Tables("emp").Rows(i).Item("emp_id").ToString())
                reader = cmd.ExecuteReader
                Do While reader.Read
                    For a As Integer = 50 To x - 1

                        If musers.Cells(1, a).Value = reader("name").ToString Then
                            ' Amounts are rounded to whole numbers before being written to the
                            ' cell.
                            musers.Cells(j, a).Value = Math.Round(reader("amt"))
                        End If
                    Next
                Loop
                reader.Close()
                j = j + 1
            Next
            progress.Close()
            folder = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

            ' The name uses a 24-hour clock. Example: "ABC_Employee_List_
            ' 03-04-2024_14-15-09.xls".
            Dim sfdia As String = folder & "\" & MDIParent1.txt_employer.Text & "_Employee_List_ " & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
            ' The file is saved through the active sheet with SaveAs, so the template in the
            ' startup folder keeps its original contents.
            musers.ActiveCell.Worksheet.SaveAs(sfdia)
            MsgBox("Employee List Saved to Desktop", MsgBoxStyle.Information)


            musers = Nothing
            ' Unlike the import, Excel is not quit here. The application is made visible and the
            ' saved workbook stays open for the user.
            appXL.Visible = True
            theWorkbook.Activate()
        End If

    End Sub
End Class
