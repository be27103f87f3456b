Partial Public Class import_employee_master
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports the first worksheet of the file chosen in opd1. Row 1 holds headings, data starts at
    ''' row 2, and columns 1 to 52 hold employee fields. Every branch is checked before any row is
    ''' written. Each row is then inserted or updated by emp_code, and its fixed allowances are
    ''' rebuilt.
    ''' </summary>
    Sub import_from_excel_employee_record()
        ' Excel is driven through a late-bound Object, so member names on it are resolved only at
        ' run time.
        Dim x = create_excel()
        If x Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
        Else
            Dim excel As Object
            Dim workbook As Microsoft.Office.Interop.Excel.Workbook
            excel = x
            ds = New DataSet
            ds.Clear()

            ' opd1.FileName must already hold the workbook path when this method runs.
            workbook = excel.Workbooks.Open(opd1.FileName)
            workbook.Activate()

            ' Cells on the Application object refers to the active sheet, so this selection makes
            ' every later excel.Cells call read worksheet 1.
            excel.Worksheets(1).select()

            ' i16 is the sheet row cursor and i15 ends up one past the last allowance heading
            ' column. x1 walks the allowance columns, da holds a heading's text, g holds the
            ' amount text from the current row, and v holds the matching allowance id.
            Dim i16 As Integer
            Dim i15 As Integer
            Dim da As String
            Dim g As String
            Dim x1 As Integer
            Dim v As Integer
            ' The row count walks column 1 starting at row 2. The empty-string test does not leave
            ' the loop. The loop ends when an empty cell's Value is Nothing and the ToString call
            ' throws. At that point row holds the last row before the first blank cell in column
            ' 1. If row 2 is already blank, row is not assigned here and keeps whatever value it
            ' held before.
            i16 = 2
            ' The Try wraps the whole loop, so the exception thrown at the first empty cell is the
            ' only way out of the While. Control then moves on to the branch check below.
            Try
                While True
                    If excel.Cells(i16, 1).Value.ToString = String.Empty Then
                    End If
                    ' row is not declared in this method, so its value outlives the call. Example:
                    ' codes in rows 2 to 11 and a blank row 12. The loop sets row to 11, moves i16
                    ' to 12, and the read at row 12 throws, leaving row at 11.
                    row = i16
                    i16 = i16 + 1
                End While
            Catch ex As Exception
            End Try
            ' This first pass runs before anything is written. Every data row's column 21 branch
            ' name must already exist in branch_master. If a row's column 21 cell is empty, the
            ' code throws inside the Try, and this check passes over that row instead of stopping
            ' the import.
            For i16 = 2 To row
                Try
                    Dim ki As String
                    ' Trim strips surrounding spaces before the lookup, so a cell holding " Head
                    ' Office " is compared as "Head Office". Whether letter case matters is left
                    ' to the database comparison.
                    ki = Trim(excel.Cells(i16, 21).value.ToString)
                    ' Only the existence of a matching branch_master row matters here, so all of
                    ' its columns are fetched but none is read.
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("Select * from branch_master where name=@name", conn)
                    cmd.Parameters.AddWithValue("@name", ki)
                    reader = cmd.ExecuteReader
                    ' A single matching row is enough for the branch to pass. Any further matches
                    ' are ignored.
                    If reader.Read Then

                    Else
                        ' The message ends with the branch name read from column 21, not with the
                        ' sheet row number.
                        MsgBox("Branch Not Exsist At Line " & Trim(excel.Cells(i16, 21).value.ToString), MsgBoxStyle.Critical)
                        ' The reader is closed before leaving, so the shared connection has no
                        ' open reader when other code uses it next.
                        reader.Close()
                        ' This exit happens before the progress form is shown and before the Excel
                        ' processes are ended at the bottom of the method. No employee, master or
                        ' allowance rows have been written at this point.
                        Exit Sub
                    End If
                    ' On the found path the reader is closed here instead, freeing the connection
                    ' for the next row's lookup.
                    reader.Close()
                Catch ex As Exception
                End Try
            Next
            ' Row 1 from column 53 onward is overwritten with the names of allowances whose status
            ' is 'User', sorted by type and then by name. Amounts are later read by column
            ' position under these headings, so the sheet's allowance columns must be in the same
            ' order as this query. Example: four such allowances fill columns 53 to 56 and leave
            ' i15 at 57.
            cmd = New MySql.Data.MySqlClient.MySqlCommand("select id, name from allowance_master where status='User' order by type, name", conn)
            reader = cmd.ExecuteReader
            ' Allowance headings start at column 53, right after the last employee field in column
            ' 52.
            i15 = 53
            ' Each write targets row 1 of the active sheet, which is worksheet 1 after the Select
            ' above. Any existing headings from column 53 onward are replaced in the open workbook
            ' only.
            While reader.Read
                excel.Cells(1, i15).Value = reader("name").ToString
                i15 = i15 + 1
            End While
            ' Closed before the progress form appears and before the per-row loop starts issuing
            ' its own commands on conn.
            reader.Close()

            ' The progress form appears only after every branch has passed the check above.
            Dim progBar As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)

            ' prog is the running percentage shown on the progress form. It starts at 5 and grows
            ' by incrementValue once per data row.
            Dim prog As Double = 5

            ' Spreads 95 percentage points evenly over the row - 1 data rows, on top of the
            ' starting 5. Example: row = 11 gives 10 data rows and 9.5 per row, reaching 100 on
            ' the last row. When row is 1 the divisor is 0.0, the Double result is infinite, and
            ' the loop below does not run.
            Dim incrementValue As Double = (95 / Val(row - 1))

            ' Walks the same range as the branch check, rows 2 through row, so the heading row is
            ' never imported.
            For i16 = 2 To row
                ' With row = 11 the increment is 9.5. After the first data row prog is 14.5, after
                ' the fifth it is 52.5, and after the tenth it reaches 100.
                prog += incrementValue
                ' Rounding can push the running total past 100 on the last rows, so it is held at
                ' 100.
                If prog > 100 Then prog = 100
                ' Math.Round uses round-half-to-even by default. A prog of 14.5 is shown as 14 and
                ' 52.5 as 52, while 23.5 is shown as 24.
                progBar.UpdateProgress(Math.Round(prog), "Process is " & Math.Round(prog) & "% complete...")

                ' com is recreated for each row and then reused within that row for the branch
                ' lookup and for the master-table inserts.
                Dim com As New MySql.Data.MySqlClient.MySqlCommand
                ' Column 1 (emp_code) is the match key. No existing row means an insert with a new
                ' emp_id. A match means an update of that employee.
                cmd = New MySql.Data.MySqlClient.MySqlCommand("Select * from employee_detail where emp_code=@emp_code ", conn)
                ' Only rows with a value in column 1 are inside the counted range, so this read
                ' normally finds text. It is not inside a Try, so an exception here is not caught
                ' in this method and stops the import.
                cmd.Parameters.AddWithValue("@emp_code", Trim(excel.Cells(i16, 1).Value.ToString))
                reader = cmd.ExecuteReader
                ' False means no employee_detail row carries this emp_code, so the insert branch
                ' runs. A match sends the row to the update branch.
                If reader.Read = False Then
                    ' Closed straight away because emp_id() and every later command in this branch
                    ' run with conn, which allows one open reader.
                    reader.Close()
                    ' mycode is used as the new employee's emp_id, both for the insert and for the
                    ' allowance rows that follow it.
                    Call emp_id()
                    ' Each @name placeholder is bound by one AddWithValue call below. Binding is
                    ' by name, so the calls can come in a different order from the column list.
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("insert into employee_detail(emp_id,emp_name,f_name,address,dob,doj,doj_esi,doc,epf,station,designation,department,basic_pay,emp_code,age,leave_date,esi_status,epf_status,leave_reason, nomi, pan, esi, bank, acc_no, ctc, m_name, city, state, sex, cate, branch, esi_gross,uan,documentnumber,expirydate,Edu_qual,physicallyhandicap,phy_handicap_status,internationalworker,bank_ifs_code,pincode,documenttype,epf_basic,blood_group,em_contact,time_from,time_to,branch1,leave_reason_new,email,contact,level,tds_date,promotion1,promotion2,rel1,insurance_no,epf_covid_sch,epf_no_pen_fund) values(@emp_id,@emp_name,@f_name,@address,@dob,@doj,@doj_esi,@doc,@epf,@station,@designation,@department,@basic_pay,@emp_code,@age,@leave_date,@esi_status,@epf_status,@leave_reason, @nomi, @pan, @esi, @bank, @acc_no, @ctc, @m_name, @city, @state, @sex, @cate, @branch, @esi_gross,@uan,@documentnumber,@expirydate,@Edu_qual,@physicallyhandicap,@phy_handicap_status,@internationalworker,@bank_ifs_code,@pincode,@documenttype,@epf_basic,@blood_group,@em_contact,@time_from,@time_to,@branch1,@leave_reason_new,@email,@contact,@level,@tds_date,@promotion1,@promotion2,@rel1,@insurance_no,@epf_covid_sch,@epf_no_pen_fund)", conn)
                    ' mycode is the value emp_id() left behind. The same value is bound again for
                    ' the allowance_fix delete and inserts, so those rows belong to this new
                    ' employee.
                    cmd.Parameters.AddWithValue("emp_id", mycode)
                    cmd.Parameters.AddWithValue("emp_code", Trim(excel.Cells(i16, 1).Value.ToString))
                    ' emp_code and emp_name are not wrapped in Try. An empty name cell throws out
                    ' of the method, and rows already processed stay written.
                    cmd.Parameters.AddWithValue("emp_name", Trim(excel.Cells(i16, 2).Value.ToString))
                    ' The relation code in column 3 is stored as F or S. "F" matches in any case,
                    ' but only an uppercase "S" gives S. Any other text gives F, and an empty cell
                    ' gives an empty string.
                    Try
                        Dim aq As String
                        ' Examples: "f" and "F" give F. "S" gives S, but "s" gives F because only
                        ' the F test uppercases. "X" gives F.
                        aq = Trim(excel.Cells(i16, 3).Value.ToString)
                        If UCase(aq) = "F" Then
                            cmd.Parameters.AddWithValue("rel1", "F")
                        ElseIf aq = "S" Then
                            cmd.Parameters.AddWithValue("rel1", "S")
                        Else
                            cmd.Parameters.AddWithValue("rel1", "F")
                        End If
                    Catch ex As Exception
                        ' Reached when column 3 is empty, because the Value of an empty cell is
                        ' Nothing and ToString throws.
                        cmd.Parameters.AddWithValue("rel1", "")
                    End Try

                    ' Pattern used for each optional text column. The value is trimmed. An empty
                    ' cell has no Value, so ToString throws, and the Catch binds an empty string
                    ' in its place.
                    Try
                        cmd.Parameters.AddWithValue("f_name", Trim(excel.Cells(i16, 4).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("f_name", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("m_name", Trim(excel.Cells(i16, 5).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("m_name", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("nomi", Trim(excel.Cells(i16, 6).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("nomi", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("address", Trim(excel.Cells(i16, 7).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("address", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("city", Trim(excel.Cells(i16, 8).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("city", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("state", Trim(excel.Cells(i16, 9).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("state", "")
                    End Try
                    Try
                        ' The sex text is stored trimmed, as typed. It is not checked against any
                        ' fixed set of values.
                        cmd.Parameters.AddWithValue("sex", Trim(excel.Cells(i16, 10).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("sex", "")
                    End Try
                    ' Date columns are parsed from the cell's text with Convert.ToDateTime under
                    ' the current culture, and the time part is dropped. Text that is empty or
                    ' cannot be parsed binds the placeholder string 1900-01-01 00:00:00.
                    Try
                        ' A cell that Excel holds as a date returns a DateTime, and its ToString
                        ' text in the current culture parses back. A date typed as plain text
                        ' parses only if it matches the current culture's day and month order.
                        cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(excel.Cells(i16, 11).Value.ToString).Date)
                    Catch ex As Exception
                        ' The placeholder is bound as a string, not a DateTime. The employee list
                        ' export shows 01/01/1900 as a blank cell, so such dates come back empty
                        ' on export.
                        cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(excel.Cells(i16, 12).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
                    End Try
                    ' tds_date is read from column 12, the same cell as doj, so both always
                    ' receive the same date.
                    Try
                        cmd.Parameters.AddWithValue("tds_date", Convert.ToDateTime(excel.Cells(i16, 12).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("tds_date", "1900-01-01 00:00:00")
                    End Try
                    Try
                        ' doj_esi follows the same date rule from column 13. A blank cell gives
                        ' the placeholder, not the doj value.
                        cmd.Parameters.AddWithValue("doj_esi", Convert.ToDateTime(excel.Cells(i16, 13).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("doj_esi", "1900-01-01 00:00:00")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("doc", Convert.ToDateTime(excel.Cells(i16, 14).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("doc", "1900-01-01 00:00:00")
                    End Try

                    ' The leave reason in column 16 is read only when the leave date in column 15
                    ' parses. Without a valid leave date, both fields fall back together to the
                    ' placeholder date and an empty reason.
                    Try
                        ' If column 15 parses, the leave date is bound and the nested Try then
                        ' reads the reason. An empty reason cell gives "" without disturbing the
                        ' date.
                        cmd.Parameters.AddWithValue("leave_date", Convert.ToDateTime(excel.Cells(i16, 15).Value.ToString).Date)
                        Try
                            cmd.Parameters.AddWithValue("leave_reason_new", Trim(excel.Cells(i16, 16).Value.ToString))
                        Catch ex As Exception
                            cmd.Parameters.AddWithValue("leave_reason_new", "")
                        End Try

                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
                        cmd.Parameters.AddWithValue("leave_reason_new", "")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("em_contact", Trim(excel.Cells(i16, 17).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("em_contact", "")
                    End Try
                    Try
                        ' time_from and time_to are stored as the trimmed cell text. No parsing or
                        ' format check is applied.
                        cmd.Parameters.AddWithValue("time_from", Trim(excel.Cells(i16, 18).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("time_from", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("time_to", Trim(excel.Cells(i16, 19).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("time_to", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("blood_group", Trim(excel.Cells(i16, 20).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("blood_group", "")
                    End Try
                    ' Looks up the id of the column 21 branch name, which the first pass has
                    ' already required to exist. Val turns the id into a number before binding.
                    Dim ni As String
                    Try
                        ' If column 21 is empty this throws and the Catch binds branch1 as 0.
                        ' Non-empty names were already confirmed by the first pass.
                        ni = Trim(excel.Cells(i16, 21).Value.ToString)
                        com = New MySql.Data.MySqlClient.MySqlCommand("Select * from branch_master where name=@name", conn)
                        com.Parameters.AddWithValue("@name", ni)
                        reader = com.ExecuteReader
                        If reader.Read Then
                            ' reader("id") is the branch_master id. Val turns its text into a
                            ' number, so an id of "7" is bound as 7.
                            cmd.Parameters.AddWithValue("branch1", Val(reader("id").ToString))
                        End If
                        reader.Close()
                    Catch ex As Exception
                        ' This Catch also covers failures after ExecuteReader, and closing here
                        ' frees conn before the station lookup.
                        cmd.Parameters.AddWithValue("branch1", 0)
                        reader.Close()
                    End Try
                    ' Find-or-create for the station in column 22. The text is trimmed and
                    ' uppercased and then looked up. If it is missing, it is inserted and selected
                    ' again, so the new row's first column can be bound as the station. The reader
                    ' is closed before ExecuteNonQuery because a MySQL connection allows only one
                    ' open reader at a time. stat only decides whether the second select runs. Any
                    ' exception, such as one from an empty cell, binds 0 instead.
                    Try
                        Dim com3 As New MySql.Data.MySqlClient.MySqlCommand("select * from station_master where station=@station", conn)
                        ' UCase(Trim(...)) normalizes the station, so " north " is searched and
                        ' stored as "NORTH". Different spellings of the same place become separate
                        ' rows.
                        com3.Parameters.AddWithValue("@station", UCase(Trim(excel.Cells(i16, 22).Value.ToString)))
                        reader = com3.ExecuteReader()
                        If reader.Read = True Then
                            ' stat is not declared in this method. It only carries the found or
                            ' not-found outcome across the reader.Close.
                            stat = True
                            ' reader.Item(0) is the first column of the matching station_master
                            ' row. That value, whatever its type, is what employee_detail.station
                            ' receives.
                            cmd.Parameters.AddWithValue("station", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into station_master(station) values(@station)", conn)
                            com.Parameters.AddWithValue("@station", UCase(Trim(excel.Cells(i16, 22).Value.ToString)))
                            reader.Close()
                            ' The new station row is written here. It is then read back below,
                            ' because this insert returns no id.
                            com.ExecuteNonQuery()
                            stat = False
                        End If
                        reader.Close()
                        If stat = False Then

                            ' The re-select uses the same normalized text that was just inserted,
                            ' so it finds the new row and binds its first column.
                            Dim com5 As New MySql.Data.MySqlClient.MySqlCommand("select * from station_master where station=@station", conn)
                            com5.Parameters.AddWithValue("@station", UCase(Trim(excel.Cells(i16, 22).Value.ToString)))
                            reader = com5.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("station", reader.Item(0))
                            End If
                        End If
                        ' The reader is closed in every path that reaches this point. If an
                        ' earlier step threw, the Catch binds 0.
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("station", 0)
                    End Try
                    ' Same find-or-create steps as the station block, applied to level_master with
                    ' column 23. An empty or failing cell binds level 0.
                    Try
                        Dim com4 As New MySql.Data.MySqlClient.MySqlCommand("select * from level_master where level=@level", conn)
                        ' Level text from column 23 is uppercased and trimmed the same way. For
                        ' example, " l2 " is looked up and stored as "L2".
                        com4.Parameters.AddWithValue("@level", UCase(Trim(excel.Cells(i16, 23).Value.ToString)))
                        reader = com4.ExecuteReader()
                        If reader.Read = True Then
                            ' level here is a Boolean flag for this block. It is distinct from the
                            ' "level" parameter bound on cmd.
                            level = True
                            cmd.Parameters.AddWithValue("level", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into level_master(level) values(@level)", conn)
                            com.Parameters.AddWithValue("@level", UCase(Trim(excel.Cells(i16, 23).Value.ToString)))
                            reader.Close()
                            com.ExecuteNonQuery()
                            level = False
                        End If
                        reader.Close()
                        If level = False Then

                            Dim com5 As New MySql.Data.MySqlClient.MySqlCommand("select * from level_master where level=@level", conn)
                            com5.Parameters.AddWithValue("@level", UCase(Trim(excel.Cells(i16, 23).Value.ToString)))
                            reader = com5.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("level", reader.Item(0))
                            End If
                        End If
                        reader.Close()
                    Catch ex As Exception
                        ' Station, level, designation and department all fall back to 0 through
                        ' their own Catch. A blank cell in one of them does not affect the others.
                        cmd.Parameters.AddWithValue("level", 0)
                    End Try
                    ' EPF is marked Yes whenever column 24 has any value. epf_basic is Yes only
                    ' when column 25 reads "yes" in any letter case. An empty column 24 sets the
                    ' EPF number to empty and both flags to No, whatever column 25 holds.
                    Try
                        ' Example: column 24 "ABC123" with column 25 "YES" binds epf "ABC123",
                        ' epf_status Yes and epf_basic Yes. Column 25 "Y" would give epf_basic No,
                        ' because only the full word matches.
                        cmd.Parameters.AddWithValue("epf", Trim(excel.Cells(i16, 24).Value.ToString))
                        cmd.Parameters.AddWithValue("epf_status", "Yes")
                        Try
                            If LCase(Trim(excel.Cells(i16, 25).Value.ToString)) = "yes" Then
                                cmd.Parameters.AddWithValue("epf_basic", "Yes")
                            Else
                                cmd.Parameters.AddWithValue("epf_basic", "No")
                            End If
                        Catch ex As Exception
                            cmd.Parameters.AddWithValue("epf_basic", "No")
                        End Try
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("epf", "")
                        cmd.Parameters.AddWithValue("epf_status", "No")
                        cmd.Parameters.AddWithValue("epf_basic", "No")
                    End Try
                    ' Same rules for ESI: column 26 present means esi_status Yes. esi_gross is Yes
                    ' only for a case-insensitive "yes" in column 27. An empty column 26 sets both
                    ' flags to No.
                    Try
                        ' Example: column 26 "9876" with an empty column 27 binds esi "9876" and
                        ' esi_status Yes. The inner Catch binds esi_gross No.
                        cmd.Parameters.AddWithValue("esi", Trim(excel.Cells(i16, 26).Value.ToString))
                        cmd.Parameters.AddWithValue("esi_status", "Yes")
                        Try
                            If LCase(Trim(excel.Cells(i16, 27).Value.ToString)) = "yes" Then
                                cmd.Parameters.AddWithValue("esi_gross", "Yes")
                            Else
                                cmd.Parameters.AddWithValue("esi_gross", "No")
                            End If
                        Catch ex As Exception
                            cmd.Parameters.AddWithValue("esi_gross", "No")
                        End Try
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("esi", "")
                        cmd.Parameters.AddWithValue("esi_status", "No")
                        cmd.Parameters.AddWithValue("esi_gross", "No")
                    End Try

                    Try
                        ' Unlike the other text columns, PAN is stored without trimming.
                        cmd.Parameters.AddWithValue("pan", excel.Cells(i16, 28).Value.ToString)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("pan", "")
                    End Try
                    ' Same find-or-create steps for designation_master with column 29. A new
                    ' designation is stored uppercased, and the first column of the matching row
                    ' is bound.
                    Try

                        Dim com2 As New MySql.Data.MySqlClient.MySqlCommand("select * from designation_master where designation=@designation", conn)
                        ' Example: " manager " becomes "MANAGER", matching an existing "MANAGER"
                        ' row or creating one.
                        com2.Parameters.AddWithValue("@designation", UCase(Trim(excel.Cells(i16, 29).Value.ToString)))
                        reader = com2.ExecuteReader()
                        If reader.Read = True Then
                            ' desi, like stat, level and dept, is a flag not declared here. Its
                            ' only job is to decide whether the re-select runs.
                            desi = True
                            cmd.Parameters.AddWithValue("designation", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into designation_master(designation) values(@designation)", conn)
                            com.Parameters.AddWithValue("@designation", UCase(Trim(excel.Cells(i16, 29).Value.ToString)))
                            reader.Close()
                            com.ExecuteNonQuery()
                            desi = False
                        End If
                        reader.Close()
                        If desi = False Then

                            Dim com3 As New MySql.Data.MySqlClient.MySqlCommand("select * from designation_master where designation=@designation", conn)
                            com3.Parameters.AddWithValue("@designation", UCase(Trim(excel.Cells(i16, 29).Value.ToString)))
                            reader = com3.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("designation", reader.Item(0))
                            End If
                        End If
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("designation", 0)
                    End Try


                    ' Same find-or-create steps for department_master with column 30. An empty or
                    ' failing cell binds department 0.
                    Try

                        Dim com3 As New MySql.Data.MySqlClient.MySqlCommand("select * from department_master where department=@department", conn)
                        ' Department text in column 30 is trimmed and uppercased before both the
                        ' lookup and the insert, so the lookup and the stored row always use the
                        ' same text.
                        com3.Parameters.AddWithValue("@department", UCase(Trim(excel.Cells(i16, 30).Value.ToString)))
                        reader = com3.ExecuteReader()
                        If reader.Read = True Then
                            dept = True
                            cmd.Parameters.AddWithValue("department", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into department_master(department) values(@department)", conn)
                            com.Parameters.AddWithValue("@department", UCase(Trim(excel.Cells(i16, 30).Value.ToString)))
                            reader.Close()
                            com.ExecuteNonQuery()
                            dept = False
                        End If
                        reader.Close()
                        If dept = False Then
                            Dim com4 As New MySql.Data.MySqlClient.MySqlCommand("select * from department_master where department=@department", conn)
                            com4.Parameters.AddWithValue("@department", UCase(Trim(excel.Cells(i16, 30).Value.ToString)))
                            reader = com4.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("department", reader.Item(0))
                            End If
                        End If
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("department", 0)
                    End Try
                    Try
                        ' Val reads only the leading numeric part of the text. Example: "12000"
                        ' gives 12000, "12,000" gives 12 because Val stops at the comma, and text
                        ' with no leading digits gives 0. An empty cell throws and binds 0.
                        cmd.Parameters.AddWithValue("basic_pay", Val((excel.Cells(i16, 31).Value.ToString)))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("basic_pay", 0)
                    End Try
                    Try
                        ' ctc follows the same Val rule as basic_pay. "45000.75" gives 45000.75,
                        ' and "Rs 45000" gives 0 because it starts with letters.
                        cmd.Parameters.AddWithValue("ctc", Val((excel.Cells(i16, 32).Value.ToString)))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("ctc", 0)
                    End Try
                    Try
                        ' The raw, untrimmed cell text is kept only when it is six characters or
                        ' fewer. Longer text is stored as an empty string. Example: "OBC" is kept,
                        ' and "GENERAL" (7 characters) becomes "".
                        cmd.Parameters.AddWithValue("cate", IIf(Len(excel.Cells(i16, 33).Value.ToString) > 6, "", excel.Cells(i16, 33).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("cate", "")
                    End Try
                    ' age and leave_reason are not taken from the sheet. The import always writes
                    ' 0 for both.
                    cmd.Parameters.AddWithValue("age", 0)
                    cmd.Parameters.AddWithValue("leave_reason", 0)
                    Try
                        ' bank, branch, acc_no, email, contact, uan and documentnumber below all
                        ' use the trim-or-empty pattern from columns 34 to 40.
                        cmd.Parameters.AddWithValue("bank", Trim(excel.Cells(i16, 34).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("bank", "")
                    End Try
                    Try
                        ' This branch parameter is free text from column 35. It is separate from
                        ' branch1, which is the branch_master id looked up from column 21.
                        cmd.Parameters.AddWithValue("branch", Trim(excel.Cells(i16, 35).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("branch", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("acc_no", Trim(excel.Cells(i16, 36).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("acc_no", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("email", Trim(excel.Cells(i16, 37).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("email", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("contact", Trim(excel.Cells(i16, 38).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("contact", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("uan", Trim(excel.Cells(i16, 39).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("uan", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("documentnumber", Trim(excel.Cells(i16, 40).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("documentnumber", "")
                    End Try
                    Try
                        ' expirydate from column 41 follows the same date-or-placeholder rule as
                        ' the other date columns.
                        cmd.Parameters.AddWithValue("expirydate", Convert.ToDateTime(excel.Cells(i16, 41).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("expirydate", "1900-01-01 00:00:00")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("Edu_qual", Trim(excel.Cells(i16, 42).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("Edu_qual", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("physicallyhandicap", Trim(excel.Cells(i16, 43).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("physicallyhandicap", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("phy_handicap_status", Trim(excel.Cells(i16, 44).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("phy_handicap_status", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("internationalworker", Trim(excel.Cells(i16, 45).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("internationalworker", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("bank_ifs_code", Trim(excel.Cells(i16, 46).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("bank_ifs_code", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("pincode", Trim(excel.Cells(i16, 47).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("pincode", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("documenttype", Trim(excel.Cells(i16, 48).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("documenttype", "")
                    End Try
                    Try
                        ' promotion1 from column 49 follows the same date-or-placeholder rule.
                        ' Column 49 is the only promotion column read from the sheet.
                        cmd.Parameters.AddWithValue("promotion1", Convert.ToDateTime(excel.Cells(i16, 49).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("promotion1", "1900-01-01 00:00:00")
                    End Try
                    ' The insert always sets promotion2 to the placeholder date. The update branch
                    ' leaves that column as it was.
                    cmd.Parameters.AddWithValue("promotion2", "1900-01-01 00:00:00")
                    Try
                        cmd.Parameters.AddWithValue("insurance_no", Trim(excel.Cells(i16, 50).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("insurance_no", "")
                    End Try
                    Try
                        ' Examples: " Yes " and "YES" give Yes. "Y", "1" or an empty cell give No.
                        If LCase(Trim(excel.Cells(i16, 51).Value.ToString)) = "yes" Then
                            cmd.Parameters.AddWithValue("epf_covid_sch", "Yes")
                        Else
                            cmd.Parameters.AddWithValue("epf_covid_sch", "No")
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("epf_covid_sch", "No")
                    End Try
                    Try
                        ' epf_no_pen_fund follows the same rule from column 52, the last employee
                        ' field before the allowance headings.
                        If LCase(Trim(excel.Cells(i16, 52).Value.ToString)) = "yes" Then
                            cmd.Parameters.AddWithValue("epf_no_pen_fund", "Yes")
                        Else
                            cmd.Parameters.AddWithValue("epf_no_pen_fund", "No")
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("epf_no_pen_fund", "No")
                    End Try
                    ' The employee row is written only after every parameter has been bound, so
                    ' the allowance rows that follow can refer to an emp_id that exists.
                    cmd.ExecuteNonQuery()

                    ' Fixed allowances are replaced, not merged. Every existing allowance_fix row
                    ' for this emp_id is deleted first, and then one row is inserted per
                    ' recognised allowance column. This order means a re-import never leaves
                    ' duplicates.
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
                    cmd.Parameters.AddWithValue("emp_id", mycode)
                    ' Runs even for a brand-new emp_id, where it normally finds nothing to delete.
                    cmd.ExecuteNonQuery()

                    ' Walks the allowance columns written into row 1 above, from 53 up to i15 - 1.
                    ' Each heading is looked up by name in allowance_master, whatever its status.
                    ' An empty amount cell becomes "0", so it still inserts a row with amount 0.
                    For x1 = 53 To i15 - 1
                        da = ""
                        g = ""
                        Try
                            ' Row 1 from column 53 holds the headings this method wrote earlier.
                            ' Reading them back ties each column to an allowance name.
                            da = excel.Cells(1, x1).Value.ToString
                        Catch ex As Exception
                            da = ""
                        End Try
                        Try
                            g = excel.Cells(i16, x1).Value.ToString
                        Catch ex As Exception
                            ' A blank amount becomes "0", which Val turns into 0, so the column
                            ' still produces an allowance_fix row.
                            g = "0"
                        End Try
                        ' A column is skipped when its heading is empty, or when no
                        ' allowance_master row has that name. The skip relies on v staying 0, so
                        ' it assumes stored ids are never 0.
                        If da = "" Then
                            GoTo line2
                        End If
                        v = 0
                        ' The name lookup ignores status. Because the headings came from 'User'
                        ' allowances, it normally finds the same rows.
                        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id from allowance_master where name=@name", conn)
                        cmd.Parameters.AddWithValue("name", da)
                        reader = cmd.ExecuteReader
                        If reader.Read Then
                            ' Only the first matching row's id is used if two allowances share a
                            ' name.
                            v = Val(reader("id").ToString)
                        End If
                        reader.Close()
                        If v = 0 Then
                            GoTo line2
                        End If
                        cmd = New MySql.Data.MySqlClient.MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                        cmd.Parameters.AddWithValue("emp_id", mycode)
                        cmd.Parameters.AddWithValue("a_id", v)
                        ' Val keeps the leading number. "1500.50" is stored as 1500.5, "1,500" as
                        ' 1, and "abc" as 0.
                        cmd.Parameters.AddWithValue("amt", Val(g))
                        cmd.ExecuteNonQuery()
' Target of both skips. Jumping here moves straight to the next allowance column.
line2:
                    Next
                Else

                    ' The lookup reader must be closed before the next command runs on the same
                    ' connection.
                    reader.Close()
                    ' emp_no starts empty and is filled from the re-read below. All later steps of
                    ' this branch key on it.
                    Dim emp_no As String = ""
                    ' The update and the allowance replacement are keyed by emp_id, so it is read
                    ' here for the matched emp_code.
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("select  emp_id from employee_detail where emp_code=@emp_code ", conn)
                    Dim bank_name As String = Trim(excel.Cells(i16, 1).Value.ToString)
                    cmd.Parameters.AddWithValue("@emp_code", Trim(excel.Cells(i16, 1).Value.ToString))
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        ' reader(0) is the emp_id column, assigned to a String. The update and the
                        ' allowance rows use this text.
                        emp_no = reader(0)

                    End If
                    ' The reader is closed before the long parameter binding, because the branch
                    ' and master lookups below open readers of their own.
                    reader.Close()
                    ' The update binds the same parameters from the same columns as the insert
                    ' branch and matches on the emp_id found above. promotion2 is not in the SET
                    ' list, so an existing employee keeps that value. emp_code is written back
                    ' with the value it was matched on.
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("Update employee_detail set doc=@doc, pan=@pan,rel1=@rel1, epf=@epf, emp_name=@emp_name,f_name=@f_name,address=@address,dob=@dob,doj=@doj,doj_esi=@doj_esi,designation=@designation,department=@department,basic_pay=@basic_pay,emp_code=@emp_code,age=@age,leave_date=@leave_date,esi_status=@esi_status,epf_status=@epf_status, leave_reason=@leave_reason, nomi=@nomi, esi=@esi, bank=@bank, acc_no=@acc_no, ctc=@ctc, m_name=@m_name, city=@city, state=@state, sex=@sex, cate=@cate, branch=@branch, esi_gross=@esi_gross ,uan=@uan,documentnumber=@documentnumber,expirydate=@expirydate,Edu_qual=@Edu_qual,physicallyhandicap=@physicallyhandicap,phy_handicap_status=@phy_handicap_status,internationalworker=@internationalworker,bank_ifs_code=@bank_ifs_code,pincode=@pincode,documenttype=@documenttype,epf_basic=@epf_basic,station=@station,blood_group=@blood_group,em_contact=@em_contact,time_to=@time_to,time_from=@time_from,branch1=@branch1,leave_reason_new=@leave_reason_new,email=@email,contact=@contact,level=@level,tds_date=@tds_date,promotion1=@promotion1,insurance_no=@insurance_no,epf_covid_sch=@epf_covid_sch,epf_no_pen_fund=@epf_no_pen_fund where emp_id=@emp_id", conn)
                    ' If the re-read found nothing, emp_no stays "" and the update's WHERE matches
                    ' on an empty emp_id.
                    cmd.Parameters.AddWithValue("emp_id", emp_no)
                    cmd.Parameters.AddWithValue("emp_code", Trim(excel.Cells(i16, 1).Value.ToString))
                    ' As in the insert branch, the code and the name are read without a Try, so an
                    ' empty name cell ends the method.
                    cmd.Parameters.AddWithValue("emp_name", Trim(excel.Cells(i16, 2).Value.ToString))
                    Try
                        Dim aq As String
                        ' Same relation rules as on insert. For example, "s" is stored as F and
                        ' "S" as S.
                        aq = Trim(excel.Cells(i16, 3).Value.ToString)
                        If UCase(aq) = "F" Then
                            cmd.Parameters.AddWithValue("rel1", "F")
                        ElseIf aq = "S" Then
                            cmd.Parameters.AddWithValue("rel1", "S")
                        Else
                            cmd.Parameters.AddWithValue("rel1", "F")
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("rel1", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("f_name", Trim(excel.Cells(i16, 4).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("f_name", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("m_name", Trim(excel.Cells(i16, 5).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("m_name", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("nomi", Trim(excel.Cells(i16, 6).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("nomi", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("address", Trim(excel.Cells(i16, 7).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("address", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("city", Trim(excel.Cells(i16, 8).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("city", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("state", Trim(excel.Cells(i16, 9).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("state", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("sex", Trim(excel.Cells(i16, 10).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("sex", "")
                    End Try
                    Try
                        ' Dates follow the insert rules. A blank dob cell overwrites the stored
                        ' dob with the placeholder, because every listed column is set.
                        cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(excel.Cells(i16, 11).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(excel.Cells(i16, 12).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
                    End Try
                    Try
                        ' tds_date again comes from column 12, so an update resets it to the
                        ' joining date from the sheet.
                        cmd.Parameters.AddWithValue("tds_date", Convert.ToDateTime(excel.Cells(i16, 12).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("tds_date", "1900-01-01 00:00:00")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("doj_esi", Convert.ToDateTime(excel.Cells(i16, 13).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("doj_esi", "1900-01-01 00:00:00")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("doc", Convert.ToDateTime(excel.Cells(i16, 14).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("doc", "1900-01-01 00:00:00")
                    End Try

                    Try
                        ' A blank leave date on update sets leave_date to the placeholder and
                        ' clears leave_reason_new, even if a reason is typed in column 16.
                        cmd.Parameters.AddWithValue("leave_date", Convert.ToDateTime(excel.Cells(i16, 15).Value.ToString).Date)
                        Try
                            cmd.Parameters.AddWithValue("leave_reason_new", Trim(excel.Cells(i16, 16).Value.ToString))
                        Catch ex As Exception
                            cmd.Parameters.AddWithValue("leave_reason_new", "")
                        End Try
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
                        cmd.Parameters.AddWithValue("leave_reason_new", "")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("em_contact", Trim(excel.Cells(i16, 17).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("em_contact", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("time_from", Trim(excel.Cells(i16, 18).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("time_from", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("time_to", Trim(excel.Cells(i16, 19).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("time_to", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("blood_group", Trim(excel.Cells(i16, 20).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("blood_group", "")
                    End Try
                    Dim ni As String
                    Try
                        ' branch1 is recomputed from column 21 on each update. A branch changed in
                        ' the sheet moves the employee to that branch's id.
                        ni = Trim(excel.Cells(i16, 21).Value.ToString)
                        com = New MySql.Data.MySqlClient.MySqlCommand("Select * from branch_master where name=@name", conn)
                        com.Parameters.AddWithValue("@name", ni)
                        reader = com.ExecuteReader
                        If reader.Read Then

                            cmd.Parameters.AddWithValue("branch1", Val(reader("id").ToString))
                        End If
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("branch1", 0)
                        reader.Close()
                    End Try
                    Try
                        Dim com3 As New MySql.Data.MySqlClient.MySqlCommand("select * from station_master where station=@station", conn)
                        ' Same find-or-create steps as on insert. A station new to station_master
                        ' is created during an update too.
                        com3.Parameters.AddWithValue("@station", UCase(Trim(excel.Cells(i16, 22).Value.ToString)))
                        reader = com3.ExecuteReader()
                        If reader.Read = True Then
                            stat = True
                            cmd.Parameters.AddWithValue("station", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into station_master(station) values(@station)", conn)
                            com.Parameters.AddWithValue("@station", UCase(Trim(excel.Cells(i16, 22).Value.ToString)))
                            reader.Close()
                            com.ExecuteNonQuery()
                            stat = False
                        End If
                        reader.Close()
                        If stat = False Then

                            Dim com5 As New MySql.Data.MySqlClient.MySqlCommand("select * from station_master where station=@station", conn)
                            com5.Parameters.AddWithValue("@station", UCase(Trim(excel.Cells(i16, 22).Value.ToString)))
                            reader = com5.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("station", reader.Item(0))
                            End If
                        End If
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("station", 0)
                    End Try
                    Try
                        ' Level lookup and creation match the insert branch, with column 23
                        ' uppercased and trimmed.
                        Dim com4 As New MySql.Data.MySqlClient.MySqlCommand("select * from level_master where level=@level", conn)
                        com4.Parameters.AddWithValue("@level", UCase(Trim(excel.Cells(i16, 23).Value.ToString)))
                        reader = com4.ExecuteReader()
                        If reader.Read = True Then
                            level = True
                            cmd.Parameters.AddWithValue("level", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into level_master(level) values(@level)", conn)
                            com.Parameters.AddWithValue("@level", UCase(Trim(excel.Cells(i16, 23).Value.ToString)))
                            reader.Close()
                            com.ExecuteNonQuery()
                            level = False
                        End If
                        reader.Close()
                        If level = False Then

                            Dim com5 As New MySql.Data.MySqlClient.MySqlCommand("select * from level_master where level=@level", conn)
                            com5.Parameters.AddWithValue("@level", UCase(Trim(excel.Cells(i16, 23).Value.ToString)))
                            reader = com5.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("level", reader.Item(0))
                            End If
                        End If
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("level", 0)
                    End Try
                    Try
                        ' Clearing column 24 on update sets epf to empty and both EPF flags to No
                        ' for the existing employee.
                        cmd.Parameters.AddWithValue("epf", Trim(excel.Cells(i16, 24).Value.ToString))
                        cmd.Parameters.AddWithValue("epf_status", "Yes")
                        Try
                            If LCase(Trim(excel.Cells(i16, 25).Value.ToString)) = "yes" Then
                                ' The name is given here with its @ prefix, while the Catch path
                                ' uses "epf_basic" without it. Either way it fills the @epf_basic
                                ' placeholder.
                                cmd.Parameters.AddWithValue("@epf_basic", "Yes")
                            Else
                                cmd.Parameters.AddWithValue("@epf_basic", "No")
                            End If
                        Catch ex As Exception
                            cmd.Parameters.AddWithValue("epf_basic", "No")
                        End Try
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("epf", "")
                        cmd.Parameters.AddWithValue("epf_status", "No")
                        cmd.Parameters.AddWithValue("epf_basic", "No")
                    End Try
                    Try
                        ' The ESI rules match the insert branch. An existing employee with an
                        ' empty column 26 ends up with esi_status No.
                        cmd.Parameters.AddWithValue("esi", Trim(excel.Cells(i16, 26).Value.ToString))
                        cmd.Parameters.AddWithValue("esi_status", "Yes")
                        Try
                            If LCase(Trim(excel.Cells(i16, 27).Value.ToString)) = "yes" Then
                                cmd.Parameters.AddWithValue("esi_gross", "Yes")
                            Else
                                cmd.Parameters.AddWithValue("esi_gross", "No")
                            End If
                        Catch ex As Exception
                            cmd.Parameters.AddWithValue("esi_gross", "No")
                        End Try
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("esi", "")
                        cmd.Parameters.AddWithValue("esi_status", "No")
                        cmd.Parameters.AddWithValue("esi_gross", "No")
                    End Try

                    Try
                        ' PAN is written untrimmed here too, so spaces around the cell text are
                        ' kept.
                        cmd.Parameters.AddWithValue("pan", excel.Cells(i16, 28).Value.ToString)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("pan", "")
                    End Try
                    Try

                        Dim com2 As New MySql.Data.MySqlClient.MySqlCommand("select * from designation_master where designation=@designation", conn)
                        ' A designation typed differently from the stored one, such as "Sr.
                        ' Manager" against "SENIOR MANAGER", creates a new designation row.
                        com2.Parameters.AddWithValue("@designation", UCase(Trim(excel.Cells(i16, 29).Value.ToString)))
                        reader = com2.ExecuteReader()
                        If reader.Read = True Then
                            desi = True
                            cmd.Parameters.AddWithValue("designation", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into designation_master(designation) values(@designation)", conn)
                            com.Parameters.AddWithValue("@designation", UCase(Trim(excel.Cells(i16, 29).Value.ToString)))
                            reader.Close()
                            com.ExecuteNonQuery()
                            desi = False
                        End If
                        reader.Close()
                        If desi = False Then

                            Dim com3 As New MySql.Data.MySqlClient.MySqlCommand("select * from designation_master where designation=@designation", conn)
                            com3.Parameters.AddWithValue("@designation", UCase(Trim(excel.Cells(i16, 29).Value.ToString)))
                            reader = com3.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("designation", reader.Item(0))
                            End If
                        End If
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("designation", 0)
                    End Try
                    Try

                        Dim com3 As New MySql.Data.MySqlClient.MySqlCommand("select * from department_master where department=@department", conn)
                        ' Department lookup and creation on update match the insert branch,
                        ' normalized from column 30.
                        com3.Parameters.AddWithValue("@department", UCase(Trim(excel.Cells(i16, 30).Value.ToString)))
                        reader = com3.ExecuteReader()
                        If reader.Read = True Then
                            dept = True
                            cmd.Parameters.AddWithValue("department", reader.Item(0))
                        Else
                            com = New MySql.Data.MySqlClient.MySqlCommand("insert into department_master(department) values(@department)", conn)
                            com.Parameters.AddWithValue("@department", UCase(Trim(excel.Cells(i16, 30).Value.ToString)))
                            reader.Close()
                            com.ExecuteNonQuery()
                            dept = False
                        End If
                        reader.Close()
                        If dept = False Then
                            Dim com4 As New MySql.Data.MySqlClient.MySqlCommand("select * from department_master where department=@department", conn)
                            com4.Parameters.AddWithValue("@department", UCase(Trim(excel.Cells(i16, 30).Value.ToString)))
                            reader = com4.ExecuteReader()
                            If reader.Read = True Then
                                cmd.Parameters.AddWithValue("department", reader.Item(0))
                            End If
                        End If
                        reader.Close()
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("department", 0)
                    End Try
                    Try
                        ' Example: "25000" updates basic_pay to 25000, while a blank cell sets it
                        ' to 0 instead of leaving it unchanged.
                        cmd.Parameters.AddWithValue("basic_pay", Val((excel.Cells(i16, 31).Value.ToString)))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("basic_pay", 0)
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("ctc", Val((excel.Cells(i16, 32).Value.ToString)))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("ctc", 0)
                    End Try
                    Try
                        ' Example: "SC" is kept, while "GENERAL" is longer than six characters and
                        ' clears the stored category.
                        cmd.Parameters.AddWithValue("cate", IIf(Len(excel.Cells(i16, 33).Value.ToString) > 6, "", excel.Cells(i16, 33).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("cate", "")
                    End Try
                    ' Every update resets age and leave_reason to 0, whatever they held before.
                    cmd.Parameters.AddWithValue("age", 0)
                    cmd.Parameters.AddWithValue("leave_reason", 0)
                    Try
                        cmd.Parameters.AddWithValue("bank", Trim(excel.Cells(i16, 34).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("bank", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("branch", Trim(excel.Cells(i16, 35).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("branch", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("acc_no", Trim(excel.Cells(i16, 36).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("acc_no", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("email", Trim(excel.Cells(i16, 37).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("email", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("contact", Trim(excel.Cells(i16, 38).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("contact", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("uan", Trim(excel.Cells(i16, 39).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("uan", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("documentnumber", Trim(excel.Cells(i16, 40).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("documentnumber", "")
                    End Try
                    Try
                        ' An empty expiry cell on update replaces any stored expiry date with the
                        ' placeholder.
                        cmd.Parameters.AddWithValue("expirydate", Convert.ToDateTime(excel.Cells(i16, 41).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("expirydate", "1900-01-01 00:00:00")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("Edu_qual", Trim(excel.Cells(i16, 42).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("Edu_qual", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("physicallyhandicap", Trim(excel.Cells(i16, 43).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("physicallyhandicap", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("phy_handicap_status", Trim(excel.Cells(i16, 44).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("phy_handicap_status", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("internationalworker", Trim(excel.Cells(i16, 45).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("internationalworker", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("bank_ifs_code", Trim(excel.Cells(i16, 46).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("bank_ifs_code", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("pincode", Trim(excel.Cells(i16, 47).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("pincode", "")
                    End Try
                    Try
                        cmd.Parameters.AddWithValue("documenttype", Trim(excel.Cells(i16, 48).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("documenttype", "")
                    End Try

                    Try
                        ' promotion1 is updated from column 49. promotion2 has no parameter in
                        ' this branch, and the SET list leaves it alone.
                        cmd.Parameters.AddWithValue("promotion1", Convert.ToDateTime(excel.Cells(i16, 49).Value.ToString).Date)
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("promotion1", "1900-01-01 00:00:00")
                    End Try

                    Try
                        cmd.Parameters.AddWithValue("insurance_no", Trim(excel.Cells(i16, 50).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("insurance_no", "")
                    End Try
                    Try
                        ' The Yes/No flags on update accept only "yes" in any letter case.
                        ' Anything else stores No.
                        If LCase(Trim(excel.Cells(i16, 51).Value.ToString)) = "yes" Then
                            cmd.Parameters.AddWithValue("epf_covid_sch", "Yes")
                        Else
                            cmd.Parameters.AddWithValue("epf_covid_sch", "No")
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("epf_covid_sch", "No")
                    End Try
                    Try
                        If LCase(Trim(excel.Cells(i16, 52).Value.ToString)) = "yes" Then
                            cmd.Parameters.AddWithValue("epf_no_pen_fund", "Yes")
                        Else
                            cmd.Parameters.AddWithValue("epf_no_pen_fund", "No")
                        End If
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("epf_no_pen_fund", "No")
                    End Try
                    ' The update runs before the allowance replacement, so the same emp_no keys
                    ' both.
                    cmd.ExecuteNonQuery()

                    ' Same replace-all step as the insert branch, applied to the existing
                    ' employee's emp_id.
                    cmd = New MySql.Data.MySqlClient.MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
                    cmd.Parameters.AddWithValue("emp_id", emp_no)
                    ' All existing fixed allowances for this employee are removed here. The loop
                    ' below then adds rows only for the columns it recognizes.
                    cmd.ExecuteNonQuery()
                    ' The loop walks from column 50 up to i15 - 1. A column yields an
                    ' allowance_fix row only when its row 1 heading matches an allowance_master
                    ' name.
                    For x1 = 50 To i15 - 1
                        da = ""
                        g = ""
                        Try
                            da = excel.Cells(1, x1).Value.ToString
                        Catch ex As Exception
                            da = ""
                        End Try
                        Try
                            ' The amount is read from the current data row in the same column as
                            ' the heading. A blank cell becomes "0".
                            g = excel.Cells(i16, x1).Value.ToString
                        Catch ex As Exception
                            g = "0"
                        End Try
                        If da = "" Then
                            GoTo line1
                        End If
                        v = 0
                        cmd = New MySql.Data.MySqlClient.MySqlCommand("select id from allowance_master where name=@name", conn)
                        cmd.Parameters.AddWithValue("name", da)
                        reader = cmd.ExecuteReader
                        If reader.Read Then
                            ' Val of the id text gives the numeric a_id. A lookup that finds
                            ' nothing leaves v at 0, which causes a skip.
                            v = Val(reader("id").ToString)
                        End If
                        reader.Close()
                        If v = 0 Then
                            GoTo line1
                        End If
                        cmd = New MySql.Data.MySqlClient.MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                        cmd.Parameters.AddWithValue("emp_id", emp_no)
                        cmd.Parameters.AddWithValue("a_id", v)
                        ' Amounts are parsed with Val the same way as on insert. For example,
                        ' "2000" is stored as 2000.
                        cmd.Parameters.AddWithValue("amt", Val(g))
                        cmd.ExecuteNonQuery()
' Target of both skips in this loop. Jumping here moves straight to the next column.
line1:
                    Next

                End If
            Next
            ' Closed once, after the last row has been processed.
            progBar.Close()

            ' Only the instance created above is ended. The workbook opened here is never saved,
            ' so the allowance headings written into row 1 last only for this run.
            quit_excel(excel)
        End If
    End Sub

End Class
