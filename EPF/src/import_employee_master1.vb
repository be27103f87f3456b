' Copies employee master records between the MySQL employee_detail table and an Excel sheet with a
' fixed layout: 25 employee fields in columns 1 to 25 and one allowance amount per column from
' column 26 on. Button1 stores the chosen workbook path in opd1, and Button2 runs the import. The
' import inserts employees whose emp_code is new and updates the rest. It also adds any missing
' designation or department master rows and rebuilds each employee's allowance_fix rows. The link
' label exports every employee into a copy of the emp_master.xls template, using the same layout
' the import reads. Both directions drive Excel through late-bound COM calls and share the
' form-level cmd, reader, ds and adp objects on the one connection conn, so each reader must be
' closed before the next command runs on that connection.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports System.IO

Public Class import_employee_master1
    Dim d As String
    ''' <summary>
    ''' Shared by both directions and reassigned for almost every query; only the latest command
    ''' survives a method call.
    ''' </summary>
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter()
    ''' <summary>
    ''' Shared reader on conn. MySql.Data allows one open reader per connection, so each method
    ''' closes it before running another command, and emp_id() reuses it too.
    ''' </summary>
    Dim reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    Dim FILE_NAME As String = Application.StartupPath + "\ESI.txt"
    Dim a As Integer
    Dim rich As New RichTextBox
    ''' <summary>
    ''' Last sheet row holding an employee code, found by the scan in
    ''' import_from_excel_employee_record; it stays 1 when row 2 is already empty.
    ''' </summary>
    Dim row As Integer
    Dim opd As New OpenFileDialog()
    ''' <summary>
    ''' Keeps the path chosen in Button1_Click until Button2_Click reads FileName, so the two clicks
    ''' must happen in that order.
    ''' </summary>
    Dim opd1 As New OpenFileDialog()
    Dim msg_result As String
    Dim desi As Boolean
    Dim dept As Boolean
    Dim dup As String
    ''' <summary>
    ''' Text form of the emp_id computed by emp_id(), used for the new employee row and for its
    ''' allowance_fix rows.
    ''' </summary>
    Dim mycode As String
    Private Sub import_employee_master1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        set_theme_in_forms(Me)
    End Sub

    ''' <summary>
    ''' Only records the chosen workbook path in opd1; nothing is read until Button2 is clicked.
    ''' Cancelling the dialog leaves the previous FileName in place.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            opd1.Title = "Select Excel File For Employee Records"
            opd1.Filter = "EXCEL File| *.xls"
            opd1.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the import and reports success. Any exception that escapes the import ends up in the
    ''' message box, and rows already written before the failure stay written because no transaction
    ''' is opened.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' An empty FileName means no file was picked yet, so the click does nothing.
        If (opd1.FileName = "") Then Exit Sub
        Try
            import_from_excel_employee_record()
            MsgBox("Employee Records Imported Successfully", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Computes the next numeric employee id as one more than the largest existing emp_id and
    ''' stores it in the field a and, as text, in mycode.
    ''' </summary>
    Sub emp_id()
        ' emp_id is converted to a number so that, for example, "10" ranks above "9", which a text
        ' MAX would not do.
        Dim cmd1 As MySqlCommand = New MySqlCommand("select max(convert(emp_id,Decimal)) from employee_detail ", conn)
        reader = cmd1.ExecuteReader
        If reader.Read Then
            ' An empty table gives NULL, so the first id is 1; otherwise a maximum of 41 gives 42.
            If IsDBNull(reader.Item(0)) Then a = 1 Else a = Convert.ToInt32(reader.Item(0)) + 1
        End If
        ' The assignment converts the integer to a string, so the insert and the allowance rows
        ' receive "42" rather than 42.
        mycode = a
        reader.Close()
    End Sub

    ''' <summary>
    ''' Reads sheet 1 of the chosen workbook row by row from row 2. For each row it inserts or
    ''' updates employee_detail by emp_code and then replaces that employee's allowance_fix rows.
    ''' The progress form and Excel are closed in the Finally block whether or not a row fails.
    ''' </summary>
    Sub import_from_excel_employee_record()

        Dim excel_app As Object
        Dim my_app As Object
        Dim my_workbook As Microsoft.Office.Interop.Excel.Workbook

        ' create_excel yields Nothing when no Excel instance can be made, and the import stops
        ' before touching the database.
        excel_app = create_excel()
        If excel_app Is Nothing Then
            MsgBox("It appears that Excel is not installed on this " & _
                  "machine. This operation requires MS Excel to be " & _
                  "installed on this machine.",
                  MsgBoxStyle.Critical)
            Exit Sub
        End If

        my_app = excel_app
        ds = New DataSet
        ds.Clear()
        my_workbook = excel_app.Workbooks.Open(opd1.FileName)
        my_workbook.Activate()
        my_app.Worksheets(1).Select()
        ' Row 1 holds headers, so data starts at row 2.
        Dim k As Integer = 2

        row = 1
        Try
            While 1
                ' A blank cell returns Nothing for Value, and calling ToString on it throws. The
                ' empty Catch turns that throw, like an empty string, into the end of the scan, so
                ' row ends as the last row before the first gap in column 1.
                If my_app.Cells(k, 1).Value.ToString = String.Empty Then Exit While
                row = k

                k += 1
            End While
        Catch ex As Exception
        End Try
        ' Overwrites the header row from column 26 onward with the current allowance names in
        ' type, name order. The amounts read below are paired with these names by column, so the
        ' sheet's allowance columns must follow the same order as this query.
        cmd = New MySqlCommand("select id, name from allowance_master where status='User' order by type, name", conn)
        reader = cmd.ExecuteReader
        ' After this loop, i is one past the last allowance column. For example, with 3
        ' allowances, i ends at 29 and columns 26 to 28 are processed per employee.
        Dim i As Integer = 26
        While reader.Read
            my_app.Cells(1, i).Value = reader.Item("name").ToString
            i += 1
        End While
        reader.Close()

        Dim pg As ProgressWaitForm
        pg = ProgressWaitForm.ShowProgress(Me)
        Dim pgs As Double = 5
        ' Progress starts at 5 and gains an equal share of 95 per data row. For example, row = 11
        ' gives 10 rows of 9.5 each, reaching 100 on the last row; the clamp below caps any
        ' overshoot.
        Dim pgs1 As Double = 95 / Val(row - 1)

        Try
        ' j walks data rows 2 to row; when row is 1, the loop body never runs.
        For j = 2 To row
            pgs = pgs + pgs1
            If pgs > 100 Then pgs = 100
            pg.UpdateProgress(Math.Round(pgs), "Process is " & Math.Round(pgs) & "% complete...")

            ' Finds whether this emp_code already exists; the result chooses between the insert
            ' branch and the update branch.
            cmd = New MySqlCommand("Select * from employee_detail where emp_code=@emp_code ", conn)
            cmd.Parameters.AddWithValue("emp_code", Trim(my_app.Cells(j, 1).Value.ToString))
            reader = cmd.ExecuteReader

            ' The reader is closed before emp_id() runs because emp_id() opens its own reader on
            ' the same connection.
            If reader.Read = False Then
                reader.Close()
                emp_id()
                ' email and contact are the last two columns in this list.
                cmd = New MySqlCommand("insert into employee_detail(emp_id,emp_name,f_name,address,dob,doj,epf,designation,department,basic_pay,emp_code,age,leave_date,esi_status,epf_status,leave_reason, nomi, pan, esi, bank, acc_no, ctc, m_name, city, state, sex, cate, branch, esi_gross, email, contact) values(@emp_id,@emp_name,@f_name,@address,@dob,@doj,@epf,@designation,@department,@basic_pay,@emp_code,@age,@leave_date,@esi_status,@epf_status,@leave_reason, @nomi, @pan, @esi, @bank, @acc_no, @ctc, @m_name, @city, @state, @sex, @cate, @branch, @esi_gross, @email, @contact)", conn)
                ' The new employee gets the id just computed by emp_id(), not a value from the
                ' sheet.
                cmd.Parameters.AddWithValue("emp_id", mycode)
                cmd.Parameters.AddWithValue("emp_code", Trim(my_app.Cells(j, 1).Value.ToString))
                cmd.Parameters.AddWithValue("emp_name", Trim(my_app.Cells(j, 2).Value.ToString))
                ' Each optional text column is wrapped in its own Try, so a blank cell (Value
                ' Nothing) stores an empty string instead of aborting the row. Columns 1 and 2,
                ' code and name, have no such guard, so a blank name raises an exception that ends
                ' the whole import.
                Try
                    cmd.Parameters.AddWithValue("f_name", Trim(my_app.Cells(j, 3).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("f_name", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("m_name", Trim(my_app.Cells(j, 4).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("m_name", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("nomi", Trim(my_app.Cells(j, 5).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("nomi", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("address", Trim(my_app.Cells(j, 6).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("address", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("city", Trim(my_app.Cells(j, 7).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("city", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("state", Trim(my_app.Cells(j, 8).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("state", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("sex", Trim(my_app.Cells(j, 9).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("sex", "")
                End Try

                ' A blank or unparseable date falls back to the placeholder date that the export
                ' turns back into an empty cell.
                Try
                    cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(my_app.Cells(j, 10).Value.ToString).Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
                End Try

                Try
                    cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(my_app.Cells(j, 11).Value.ToString).Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
                End Try
                Try
                    cmd.Parameters.AddWithValue("leave_date", Convert.ToDateTime(my_app.Cells(j, 12).Value.ToString).Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
                End Try
                ' A PF number is marked "Yes" whenever the cell has a value and "No" when it is
                ' blank. The ESI block below sets both ESI flags the same way.
                Try
                    cmd.Parameters.AddWithValue("epf", Trim(my_app.Cells(j, 13).Value.ToString))
                    cmd.Parameters.AddWithValue("epf_status", "Yes")
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("epf", "")
                    cmd.Parameters.AddWithValue("epf_status", "No")
                End Try
                Try
                    cmd.Parameters.AddWithValue("esi", Trim(my_app.Cells(j, 14).Value.ToString))
                    cmd.Parameters.AddWithValue("esi_status", "Yes")
                    cmd.Parameters.AddWithValue("esi_gross", "Yes")
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("esi", "")
                    cmd.Parameters.AddWithValue("esi_status", "No")
                    cmd.Parameters.AddWithValue("esi_gross", "No")
                End Try
                Try
                    cmd.Parameters.AddWithValue("pan", my_app.Cells(j, 15).Value.ToString)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("pan", "")
                End Try

                ' Designation text is trimmed and upper-cased, so " clerk" and "CLERK" match the
                ' same master row. The first column of that row is stored in
                ' employee_detail.designation.
                Try

                    Dim cmd1 As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                    cmd1.Parameters.AddWithValue("@designation", UCase(Trim(my_app.Cells(j, 16).Value.ToString)))
                    reader = cmd1.ExecuteReader
                    If reader.Read = True Then
                        desi = True
                        cmd.Parameters.AddWithValue("designation", reader.Item(0))

                    Else
                        ' An unknown designation is added to the master table, and the second
                        ' lookup below then reads the new row.
                        Dim cmd2 As New MySqlCommand("insert into designation_master(designation) values(@designation)", conn)
                        cmd2.Parameters.AddWithValue("@designation", UCase(Trim(my_app.Cells(j, 16).Value.ToString)))
                        ' The reader from the lookup must be closed before cmd2 can execute on the
                        ' same connection.
                        reader.Close()
                        cmd2.ExecuteNonQuery()
                        desi = False
                    End If
                    reader.Close()

                    If desi = False Then
                        Dim cmd0 As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                        cmd0.Parameters.AddWithValue("@designation", UCase(Trim(my_app.Cells(j, 16).Value.ToString)))
                        reader = cmd0.ExecuteReader
                        If reader.Read = True Then
                            cmd.Parameters.AddWithValue("designation", reader.Item(0))
                        End If
                    End If
                    reader.Close()
                Catch ex As Exception
                    ' A blank designation cell, or any failure in the lookup, stores 0.
                    cmd.Parameters.AddWithValue("designation", 0)
                End Try
                ' Same lookup-or-create sequence as for designation, applied to column 17 and
                ' department_master; a blank cell stores 0.
                Try
                    Dim cmd1 As New MySqlCommand("select * from department_master where department=@department", conn)
                    cmd1.Parameters.AddWithValue("@department", UCase(Trim(my_app.Cells(j, 17).Value.ToString)))
                    reader = cmd1.ExecuteReader
                    If reader.Read = True Then
                        dept = True
                        cmd.Parameters.AddWithValue("department", reader.Item(0))

                    Else
                        Dim cmd2 As New MySqlCommand("insert into department_master(department) values(@department)", conn)
                        cmd2.Parameters.AddWithValue("@department", UCase(Trim(my_app.Cells(j, 17).Value.ToString)))
                        reader.Close()
                        cmd2.ExecuteNonQuery()
                        dept = False
                    End If
                    reader.Close()
                    If dept = False Then
                        Dim cmd0 As New MySqlCommand("select * from department_master where department=@department", conn)
                        cmd0.Parameters.AddWithValue("@department", UCase(Trim(my_app.Cells(j, 17).Value.ToString)))
                        reader = cmd0.ExecuteReader
                        If reader.Read = True Then
                            cmd.Parameters.AddWithValue("department", reader.Item(0))
                        End If
                    End If
                    reader.Close()
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("department", 0)
                End Try
                Try
                    ' Val reads leading digits only. For example, "25000.50" gives 25000.5, while
                    ' "12,500" stops at the comma and gives 12.
                    cmd.Parameters.AddWithValue("basic_pay", Val(my_app.Cells(j, 18).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("basic_pay", 0)
                End Try
                Try
                    cmd.Parameters.AddWithValue("ctc", Val(my_app.Cells(j, 19).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("ctc", 0)
                End Try
                Try
                    ' Category text longer than 6 characters is replaced with an empty string. For
                    ' example, "GEN" is kept and "GENERAL" is dropped.
                    cmd.Parameters.AddWithValue("cate", IIf(Len(my_app.Cells(j, 20).Value.ToString) > 6, "", my_app.Cells(j, 20).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("cate", "")
                End Try
                ' age and leave_reason are always written as 0 on import; cal_age is not used
                ' here.
                cmd.Parameters.AddWithValue("age", 0)
                cmd.Parameters.AddWithValue("leave_reason", 0)

                Try
                    cmd.Parameters.AddWithValue("bank", Trim(my_app.Cells(j, 21).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("bank", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("branch", Trim(my_app.Cells(j, 22).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("branch", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("acc_no", Trim(my_app.Cells(j, 23).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("acc_no", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("email", Trim(my_app.Cells(j, 24).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("email", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("contact", Trim(my_app.Cells(j, 25).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("contact", "")
                End Try
                cmd.ExecuteNonQuery()

                ' Existing allowance rows for this id are removed first, so the rows inserted
                ' below fully replace the employee's allowances.
                cmd = New MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", mycode)
                cmd.ExecuteNonQuery()

                ' This loop variable a is local to the loop and hides the form field a set by
                ' emp_id().
                For a As Integer = 26 To i - 1
                    Dim al_name As String = ""
                    Dim al_amt As String = ""
                    Try
                        al_name = my_app.Cells(1, a).Value.ToString
                    Catch ex As Exception
                        al_name = ""
                    End Try
                    Try
                        ' A blank amount cell becomes "0", so that allowance is still stored with
                        ' an amount of 0.
                        al_amt = my_app.Cells(j, a).Value.ToString
                    Catch ex As Exception
                        al_amt = "0"
                    End Try
                    ' Columns without a header name are skipped.
                    If al_name = "" Then Continue For
                    Dim aid As Integer = 0
                    cmd = New MySqlCommand("select id from allowance_master where name=@name", conn)
                    cmd.Parameters.AddWithValue("name", al_name)
                    reader = cmd.ExecuteReader
                    ' The header name is mapped back to its allowance id; a name with no match
                    ' leaves aid at 0, and that column is skipped on the next line.
                    If reader.Read Then aid = Val(reader.Item("id").ToString)
                    reader.Close()
                    If aid = 0 Then Continue For
                    cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                    cmd.Parameters.AddWithValue("emp_id", mycode)
                    cmd.Parameters.AddWithValue("a_id", aid)
                    cmd.Parameters.AddWithValue("amt", Val(al_amt))
                    cmd.ExecuteNonQuery()
                Next


            Else
                ' Update branch: the employee already exists, so its emp_id is fetched from
                ' emp_code and used as the key for both the update and the allowance rows.
                reader.Close()
                Dim cc As String = ""
                cmd = New MySqlCommand("select  emp_id from employee_detail where emp_code=@emp_code ", conn)
                cmd.Parameters.AddWithValue("emp_code", Trim(my_app.Cells(j, 1).Value.ToString))
                reader = cmd.ExecuteReader
                If reader.Read = True Then
                    cc = reader(0)
                End If
                reader.Close()
                ' Every column is overwritten from the sheet, so a blank cell clears the stored
                ' value to the same default the insert would use.
                cmd = New MySqlCommand("Update employee_detail set pan=@pan, epf=@epf, emp_name=@emp_name,f_name=@f_name,address=@address,dob=@dob,doj=@doj,designation=@designation,department=@department,basic_pay=@basic_pay,emp_code=@emp_code,age=@age,leave_date=@leave_date,esi_status=@esi_status,epf_status=@epf_status, leave_reason=@leave_reason, nomi=@nomi, esi=@esi, bank=@bank, acc_no=@acc_no, ctc=@ctc, m_name=@m_name, city=@city, state=@state, sex=@sex, cate=@cate, branch=@branch, esi_gross=@esi_gross, email=@email, contact=@contact where emp_id=@emp_id ", conn)
                cmd.Parameters.AddWithValue("emp_id", cc)
                cmd.Parameters.AddWithValue("emp_code", Trim(my_app.Cells(j, 1).Value.ToString))
                cmd.Parameters.AddWithValue("emp_name", Trim(my_app.Cells(j, 2).Value.ToString))
                Try
                    cmd.Parameters.AddWithValue("f_name", Trim(my_app.Cells(j, 3).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("f_name", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("m_name", Trim(my_app.Cells(j, 4).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("m_name", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("nomi", Trim(my_app.Cells(j, 5).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("nomi", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("address", Trim(my_app.Cells(j, 6).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("address", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("city", Trim(my_app.Cells(j, 7).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("city", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("state", Trim(my_app.Cells(j, 8).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("state", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("sex", Trim(my_app.Cells(j, 9).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("sex", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(my_app.Cells(j, 10).Value.ToString).Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
                End Try

                Try
                    cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(my_app.Cells(j, 11).Value.ToString).Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
                End Try
                Try
                    cmd.Parameters.AddWithValue("leave_date", Convert.ToDateTime(my_app.Cells(j, 12).Value.ToString).Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
                End Try
                Try
                    cmd.Parameters.AddWithValue("epf", Trim(my_app.Cells(j, 13).Value.ToString))
                    cmd.Parameters.AddWithValue("epf_status", "Yes")
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("epf", "")
                    cmd.Parameters.AddWithValue("epf_status", "No")
                End Try
                Try
                    cmd.Parameters.AddWithValue("esi", Trim(my_app.Cells(j, 14).Value.ToString))
                    cmd.Parameters.AddWithValue("esi_status", "Yes")
                    cmd.Parameters.AddWithValue("esi_gross", "Yes")
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("esi", "")
                    cmd.Parameters.AddWithValue("esi_status", "No")
                    cmd.Parameters.AddWithValue("esi_gross", "No")
                End Try
                Try
                    cmd.Parameters.AddWithValue("pan", my_app.Cells(j, 15).Value.ToString)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("pan", "")
                End Try

                Try

                    Dim cmd1 As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                    cmd1.Parameters.AddWithValue("@designation", UCase(Trim(my_app.Cells(j, 16).Value.ToString)))
                    reader = cmd1.ExecuteReader
                    If reader.Read = True Then
                        desi = True
                        cmd.Parameters.AddWithValue("designation", reader.Item(0))

                    Else
                        Dim cmd2 As New MySqlCommand("insert into designation_master(designation) values(@designation)", conn)
                        cmd2.Parameters.AddWithValue("@designation", UCase(Trim(my_app.Cells(j, 16).Value.ToString)))
                        reader.Close()
                        cmd2.ExecuteNonQuery()
                        desi = False
                    End If
                    reader.Close()

                    If desi = False Then
                        Dim cmd0 As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                        cmd0.Parameters.AddWithValue("@designation", UCase(Trim(my_app.Cells(j, 16).Value.ToString)))
                        reader = cmd0.ExecuteReader
                        If reader.Read = True Then
                            cmd.Parameters.AddWithValue("designation", reader.Item(0))
                        End If
                    End If
                    reader.Close()
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("designation", 0)
                End Try
                Try
                    Dim cmd1 As New MySqlCommand("select * from department_master where department=@department", conn)
                    cmd1.Parameters.AddWithValue("@department", UCase(Trim(my_app.Cells(j, 17).Value.ToString)))
                    reader = cmd1.ExecuteReader
                    If reader.Read = True Then
                        dept = True
                        cmd.Parameters.AddWithValue("department", reader.Item(0))

                    Else
                        Dim cmd2 As New MySqlCommand("insert into department_master(department) values(@department)", conn)
                        cmd2.Parameters.AddWithValue("@department", UCase(Trim(my_app.Cells(j, 17).Value.ToString)))
                        reader.Close()
                        cmd2.ExecuteNonQuery()
                        dept = False
                    End If
                    reader.Close()
                    If dept = False Then
                        Dim cmd0 As New MySqlCommand("select * from department_master where department=@department", conn)
                        cmd0.Parameters.AddWithValue("@department", UCase(Trim(my_app.Cells(j, 17).Value.ToString)))
                        reader = cmd0.ExecuteReader
                        If reader.Read = True Then
                            cmd.Parameters.AddWithValue("department", reader.Item(0))
                        End If
                    End If
                    reader.Close()
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("department", 0)
                End Try
                Try
                    cmd.Parameters.AddWithValue("basic_pay", Val(my_app.Cells(j, 18).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("basic_pay", 0)
                End Try
                Try
                    cmd.Parameters.AddWithValue("ctc", Val(my_app.Cells(j, 19).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("ctc", 0)
                End Try
                Try
                    cmd.Parameters.AddWithValue("cate", IIf(Len(my_app.Cells(j, 20).Value.ToString) > 6, "", my_app.Cells(j, 20).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("cate", "")
                End Try
                cmd.Parameters.AddWithValue("age", 0)
                cmd.Parameters.AddWithValue("leave_reason", 0)
                Try
                    cmd.Parameters.AddWithValue("bank", Trim(my_app.Cells(j, 21).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("bank", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("branch", Trim(my_app.Cells(j, 22).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("branch", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("acc_no", Trim(my_app.Cells(j, 23).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("acc_no", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("email", Trim(my_app.Cells(j, 24).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("email", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("contact", Trim(my_app.Cells(j, 25).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("contact", "")
                End Try
                cmd.ExecuteNonQuery()

                ' Same replacement of allowance rows as in the insert branch, keyed by the
                ' existing emp_id in cc.
                cmd = New MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", cc)
                cmd.ExecuteNonQuery()

                For a As Integer = 26 To i - 1
                    Dim al_name As String = ""
                    Dim al_amt As String = ""
                    Try
                        al_name = my_app.Cells(1, a).Value.ToString
                    Catch ex As Exception
                        al_name = ""
                    End Try
                    Try
                        al_amt = my_app.Cells(j, a).Value.ToString
                    Catch ex As Exception
                        al_amt = "0"
                    End Try
                    If al_name = "" Then Continue For
                    Dim aid As Integer = 0
                    cmd = New MySqlCommand("select id from allowance_master where name=@name", conn)
                    cmd.Parameters.AddWithValue("name", al_name)
                    reader = cmd.ExecuteReader
                    If reader.Read Then aid = Val(reader.Item("id").ToString)
                    reader.Close()
                    If aid = 0 Then Continue For
                    cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                    cmd.Parameters.AddWithValue("emp_id", cc)
                    cmd.Parameters.AddWithValue("a_id", aid)
                    cmd.Parameters.AddWithValue("amt", Val(al_amt))
                    cmd.ExecuteNonQuery()
                Next

            End If

        Next
        Finally
        ' Runs even when a row throws, so the progress form closes and the exception still reaches
        ' Button2_Click.
        pg.Close()
        ' The workbook is never saved here, so the headers written at column 26 stay out of the
        ' file. The Excel instance started by this method is then closed.
        my_app = Nothing
        ' The reader may still be open if an exception struck in the middle of a lookup; closing
        ' it leaves conn free for later commands.
        If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
        ' False discards changes, including the header names written from column 26 onward.
        my_workbook.Close(False)
        excel_app.Quit()
        End Try
    End Sub
    ''' <summary>
    ''' Returns whole years since dob as the month difference divided by 12 and truncated. For
    ''' example, 29 months gives 2. Any unparseable value returns 0.
    ''' </summary>
    Public Function cal_age(ByVal dob) As Integer
        Try
            Dim a As String
            a = dob
            Return Int(DateDiff(DateInterval.Month, DateValue(a), Now) / 12)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Employee_List_to_excel()
    End Sub
    ''' <summary>
    ''' Exports all employees into the emp_master.xls template in the import layout. It saves the
    ''' result to the desktop under a timestamped name and leaves Excel visible on the new file.
    ''' </summary>
    Sub Employee_List_to_excel()
        Dim pg As ProgressWaitForm
        pg = ProgressWaitForm.ShowProgress(Me)

        Dim excel_app As Object
        Dim my_app As Object
        Dim my_workbook As Microsoft.Office.Interop.Excel.Workbook


        ' When Excel cannot be created, the progress form is closed before the message so it does
        ' not stay on screen.
        excel_app = create_excel()
        If excel_app Is Nothing Then
            pg.Close()
            MsgBox("It appears that Excel is not installed on this " & _
                  "machine. This operation requires MS Excel to be " & _
                  "installed on this machine.",
                  MsgBoxStyle.Critical)
            Exit Sub
        End If

        my_app = excel_app
        ds = New DataSet
        ds.Clear()
        ' The template is opened from the program folder; SaveAs below writes to a new path, so
        ' the template itself is not overwritten.
        my_workbook = excel_app.Workbooks.Open(Application.StartupPath + "\emp_master.xls")
        my_workbook.Activate()
        my_app.Worksheets(1).Select()
        ' Writes the allowance headers in the same order the import expects, so an exported sheet
        ' lines up with a later import.
        cmd = New MySqlCommand("select id, name from allowance_master where status='User' order by type, name", conn)
        reader = cmd.ExecuteReader
        Dim i As Integer = 26
        While reader.Read
            my_app.Cells(1, i).Value = reader.Item("name").ToString
            i += 1
        End While
        reader.Close()

        ds = New DataSet
        ds.Clear()
        ' Placeholder dates come back as empty strings, so cells left blank on import stay blank
        ' on export. Designation and department are joined to their names, and rows are sorted by
        ' numeric code, then by text code.
        cmd = New MySqlCommand("SELECT emp_id, emp_code, emp_name, f_name, m_name, nomi, address, city, state, sex, " _
        & " if(date_format(dob,'%d/%m/%Y')='01/01/1900','',date_format(dob,'%d/%m/%Y')) as dob, " _
        & " if(date_format(doj,'%d/%m/%Y')='01/01/1900','',date_format(doj,'%d/%m/%Y')) as doj," _
        & "if(date_format(doc,'%d/%m/%Y')='01/01/1900','',date_format(doc,'%d/%m/%Y')) as doc,   " _
        & " if(date_format(leave_date,'%d/%m/%Y')='01/01/1900','',date_format(leave_date,'%d/%m/%Y')) as leave_date, epf, esi, " _
        & " pan, d.designation, dp.department, basic_pay, ctc, cate, bank, branch, acc_no, email, contact FROM employee_detail e left join designation_master d on d.id=e.designation left join department_master dp on dp.id=e.department order by convert(e.emp_code,decimal), e.emp_code", conn)
        adp.SelectCommand = cmd
        adp.Fill(ds, "emp")
        Dim pgs As Double = 5
        ' Same 5-to-100 progress scheme as the import. With a single employee the divisor is 0,
        ' the Double step becomes infinite, and the clamp sets progress to 100.
        Dim pgs1 As Double = 95 / Val(ds.Tables("emp").Rows.Count - 1)
        Dim s As Integer
        Dim a As Integer

        Dim k As Integer = 2
        For s = 0 To ds.Tables("emp").Rows.Count - 1
            pgs = pgs + pgs1
            If pgs > 100 Then pgs = 100
            pg.UpdateProgress(Math.Round(pgs), "Generating Excel " & Math.Round(pgs) & "% complete...")
            ' Columns 1 to 25 follow exactly the order the import reads them in.
            my_app.Cells(k, 1).Value = ds.Tables("emp").Rows(s).Item("emp_code").ToString
            my_app.Cells(k, 2).Value = ds.Tables("emp").Rows(s).Item("emp_name").ToString
            my_app.Cells(k, 3).Value = ds.Tables("emp").Rows(s).Item("f_name").ToString
            my_app.Cells(k, 4).Value = ds.Tables("emp").Rows(s).Item("m_name").ToString
            my_app.Cells(k, 5).Value = ds.Tables("emp").Rows(s).Item("nomi").ToString
            my_app.Cells(k, 6).Value = ds.Tables("emp").Rows(s).Item("address").ToString
            my_app.Cells(k, 7).Value = ds.Tables("emp").Rows(s).Item("city").ToString
            my_app.Cells(k, 8).Value = ds.Tables("emp").Rows(s).Item("state").ToString
            my_app.Cells(k, 9).Value = ds.Tables("emp").Rows(s).Item("sex").ToString
            my_app.Cells(k, 10).Value = ds.Tables("emp").Rows(s).Item("dob").ToString
            my_app.Cells(k, 11).Value = ds.Tables("emp").Rows(s).Item("doj").ToString
            my_app.Cells(k, 12).Value = ds.Tables("emp").Rows(s).Item("leave_date").ToString
            my_app.Cells(k, 13).Value = ds.Tables("emp").Rows(s).Item("epf").ToString
            my_app.Cells(k, 14).Value = ds.Tables("emp").Rows(s).Item("esi").ToString
            my_app.Cells(k, 15).Value = ds.Tables("emp").Rows(s).Item("pan").ToString
            my_app.Cells(k, 16).Value = ds.Tables("emp").Rows(s).Item("designation").ToString
            my_app.Cells(k, 17).Value = ds.Tables("emp").Rows(s).Item("department").ToString
            my_app.Cells(k, 18).Value = ds.Tables("emp").Rows(s).Item("basic_pay").ToString
            my_app.Cells(k, 19).Value = ds.Tables("emp").Rows(s).Item("ctc").ToString
            my_app.Cells(k, 20).Value = ds.Tables("emp").Rows(s).Item("cate").ToString
            my_app.Cells(k, 21).Value = ds.Tables("emp").Rows(s).Item("bank").ToString
            my_app.Cells(k, 22).Value = ds.Tables("emp").Rows(s).Item("branch").ToString
            my_app.Cells(k, 23).Value = ds.Tables("emp").Rows(s).Item("acc_no").ToString
            my_app.Cells(k, 24).Value = ds.Tables("emp").Rows(s).Item("email").ToString
            my_app.Cells(k, 25).Value = ds.Tables("emp").Rows(s).Item("contact").ToString

            'allowance
            cmd = New MySqlCommand("select a.id, a.name, f.amt as amt, a.type from allowance_fix f left join allowance_master a on a.id=f.a_id where f.emp_id=@emp_id order by a.type, a.name ", conn)
            ' emp_id is passed as text and matched against allowance_fix.emp_id, which the import
            ' fills from mycode or cc.
            cmd.Parameters.AddWithValue("@emp_id", ds.Tables("emp").Rows(s).Item("emp_id").ToString)
            reader = cmd.ExecuteReader
            While reader.Read
                For a = 26 To i - 1
                    ' Each allowance row is placed in the header column with the same name;
                    ' allowances missing from the header row are not written.
                    If my_app.Cells(1, a).Value = reader.Item("name").ToString Then
                        ' Math.Round uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4;
                        ' fractional amounts are not kept in the sheet.
                        my_app.Cells(k, a).Value = Math.Round(reader.Item("amt"))
                    End If
                Next
            End While
            reader.Close()
            k += 1
        Next

        pg.Close()

        Dim o = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' HH is the 24-hour hour, so 21:15:00 gives 21-15-00 in the file name.
        Dim c As String = o & "\Employee_List_ " & Format(Now, "dd-MM-yyyy_HH-mm-ss") & ".xls"
        ' Saves the workbook under the new desktop name while Excel keeps running.
        my_app.ActiveCell.Worksheet.SaveAs(c)
        MsgBox("Employee List Saved to Desktop", MsgBoxStyle.Information)
        my_app = Nothing
        ' Excel is shown rather than closed, so the user sees the saved file and closes Excel
        ' themselves.
        excel_app.Visible = True
        my_workbook.Activate()

    End Sub
End Class
