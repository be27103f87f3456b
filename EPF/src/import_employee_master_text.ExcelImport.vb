' Reads employee rows from an Excel sheet and writes each one into employee_detail. New emp_codes
' are inserted and existing ones are updated. The one method first counts the data rows in column
' 1. It then rejects the whole import if any branch name in column 19 is missing from
' branch_master, and writes the names of user allowances into header row 1 from column 47 on. Each
' row then becomes one insert or update, with station, level, designation and department names
' turned into ids and added to their master tables when absent. The employee's allowance_fix rows
' are then rebuilt from the allowance columns, while the command, reader, row count and flags live
' in class-level fields.
Imports MySql.Data.MySqlClient

Partial Public Class import_employee_master_text
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sheet layout is fixed. Row 1 holds headers and data starts in row 2. Column 1 is the
    ''' emp_code, columns 2 to 46 are fixed employee fields, and columns from 47 on are overwritten
    ''' with allowance names. Every query runs on the class-level conn, which must already be open,
    ''' and reuses the one class-level reader. Each reader is therefore closed before the next
    ''' command runs on that connection.
    ''' </summary>
    Public Sub import_from_excel_employee_record()
        ' A Nothing result from create_excel is treated as Excel being unavailable. The import
        ' then ends before any sheet cell is read or any table is touched.
        Dim xlapp As Object = create_excel()
        If xlapp Is Nothing Then
            MsgBox("It appears that Excel is not installed on this machine. This operation requires MS Excel to be installed on this machine.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' xlsheet is the same late-bound object that create_excel returned. Every Cells read and
        ' write below is resolved at run time through it, so a bad cell or an empty Value shows up
        ' as an exception in the surrounding Try blocks.
        Dim xlsheet As Object = xlapp
        ds = New DataSet
        ds.Clear()
        Dim varchar As String

        ' i starts at 2 because row 1 holds the column headers, both for the employee fields and
        ' for the allowance names written further down.
        Dim i As Integer = 2

        Try
            ' The loop has no exit test of its own. It ends only when reading column 1 throws, as
            ' a late-bound ToString does when an empty cell's Value is Nothing. The empty Catch
            ' then leaves row at the last index that was read. Example: data in rows 2 to 11 and a
            ' blank row 12 gives row = 11. A blank cell partway down column 1 ends the count at
            ' that point, and later rows are ignored.
            While True
                If xlsheet.Cells(i, 1).Value.ToString = String.Empty Then
                End If
                row = i
                i = i + 1
            End While
        Catch ex As Exception

        End Try


        ' Validation runs before any write. Each row's trimmed column 19 must match a
        ' branch_master name exactly. The first miss shows a message and leaves the method, so one
        ' bad branch anywhere rejects the whole sheet. The per-row Try swallows read errors, so a
        ' row whose column 19 is empty passes this check.
        For i = 2 To row
            Try

                varchar = Trim(xlsheet.Cells(i, 19).Value.ToString)
                cmd = New MySqlCommand("Select * from branch_master where name=@name", conn)
                cmd.Parameters.AddWithValue("@name", varchar)
                reader = cmd.ExecuteReader
                If reader.Read = False Then
                    ' The text after "At Line" is the branch name read from column 19, not the row
                    ' index i.
                    MsgBox("Branch Not Exsist At Line " & Trim(xlsheet.Cells(i, 19).Value.ToString), MsgBoxStyle.Critical)
                    ' The shared reader is closed before leaving, so conn is not left with an open
                    ' reader for the next command the form runs.
                    reader.Close()

                    Exit Sub
                End If
                reader.Close()

            Catch ex As Exception

            End Try
        Next
        ' Only allowances whose status is 'User' get columns, sorted by type and then name. That
        ' sort order fixes which sheet column each allowance occupies, so amount columns in the
        ' sheet must follow the same order.
        cmd = New MySqlCommand("select id, name from allowance_master where status='User' order by type, name", conn)
        reader = cmd.ExecuteReader
        ' q is the next free column. After this loop it is one past the last header written, so
        ' the allowance columns are 47 to q-1. Example: three user allowances fill columns 47, 48
        ' and 49 and leave q = 50. With none, q stays at 47 and both allowance loops below run
        ' zero times.
        Dim q As Integer = 47
        While reader.Read = True
            ' This overwrites row 1 of the sheet. The per-employee loops later read these same
            ' headers back to find each allowance id by name.
            xlsheet.Cells(1, q).Value = reader("name").ToString ' add col head
            q = q + 1
        End While
        reader.Close()


        ' The progress form opens only after validation, so the early exits above never show it.
        Dim progress_wait_form As ProgressWaitForm = ProgressWaitForm.ShowProgress(Me)
        Dim progress_value As Double = 5
        ' Progress starts at 5% and spreads the other 95% evenly over the data rows. Example: row
        ' = 11 means 10 data rows, so each row adds 9.5. The bar reads 14.5% after the first row
        ' and 100% after the tenth. The clamp below keeps accumulated floating-point error from
        ' going past 100.
        Dim progress_iteration As Double = (95 / Val(row - 1))

        ' Main pass. Each data row becomes either an insert or an update, depending on whether
        ' employee_detail already has its trimmed column 1 as emp_code.
        For i = 2 To row
            progress_value += progress_iteration
            If progress_value > 100 Then progress_value = 100
            progress_wait_form.UpdateProgress(CInt(Math.Round(progress_value)), "Process is " & Math.Round(progress_value) & "% complete...")
            ' cmd1 carries the secondary lookups and master-table inserts, so cmd can keep
            ' collecting parameters for the main statement while those queries run in between.
            Dim cmd1 As New MySqlCommand

            cmd = New MySqlCommand("Select * from employee_detail where emp_code=@emp_code ", conn)
            cmd.Parameters.AddWithValue("@emp_code", Trim(xlsheet.Cells(i, 1).Value.ToString))
            reader = cmd.ExecuteReader
            ' No record with this emp_code exists, so a new employee is inserted.
            If reader.Read = False Then ' not read then insert
                reader.Close()

                ' emp_id() runs before the insert. The value it leaves in mycode becomes the new
                ' row's emp_id and the key for its allowance_fix rows further down.
                emp_id()

                ' The blocks below fill the placeholders from columns 1 to 46. Each optional field
                ' uses the same pattern: read and trim the cell, and on any exception (typically
                ' an empty cell whose Value is Nothing) store an empty string, 0, or the
                ' 1900-01-01 date instead.
                cmd = New MySqlCommand("insert into employee_detail(emp_id,emp_name,f_name,address,dob,doj,doc,epf,station,designation,department,basic_pay,emp_code,age,leave_date,esi_status,epf_status,leave_reason, nomi, pan, esi, bank, acc_no, ctc, m_name, city, state, sex, cate, branch, esi_gross,uan,documentnumber,expirydate,Edu_qual,physicallyhandicap,phy_handicap_status,internationalworker,bank_ifs_code,pincode,documenttype,epf_basic,blood_group,em_contact,time_from,time_to,branch1,leave_reason_new,email,contact,level,tds_date) values(@emp_id,@emp_name,@f_name,@address,@dob,@doj,@doc,@epf,@station,@designation,@department,@basic_pay,@emp_code,@age,@leave_date,@esi_status,@epf_status,@leave_reason, @nomi, @pan, @esi, @bank, @acc_no, @ctc, @m_name, @city, @state, @sex, @cate, @branch, @esi_gross,@uan,@documentnumber,@expirydate,@Edu_qual,@physicallyhandicap,@phy_handicap_status,@internationalworker,@bank_ifs_code,@pincode,@documenttype,@epf_basic,@blood_group,@em_contact,@time_from,@time_to,@branch1,@leave_reason_new,@email,@contact,@level,@tds_date)", conn)

                cmd.Parameters.AddWithValue("emp_id", mycode)
                cmd.Parameters.AddWithValue("emp_code", Trim(xlsheet.Cells(i, 1).Value.ToString))
                ' Column 2 is read outside any Try, so an empty name cell raises out of the whole
                ' method instead of getting a default. Column 1 cannot be empty here because the
                ' row count stopped at the first empty one.
                cmd.Parameters.AddWithValue("emp_name", Trim(xlsheet.Cells(i, 2).Value.ToString))
                Try
                    cmd.Parameters.AddWithValue("f_name", Trim(xlsheet.Cells(i, 3).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("f_name", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("m_name", Trim(xlsheet.Cells(i, 4).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("m_name", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("nomi", Trim(xlsheet.Cells(i, 5).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("nomi", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("address", Trim(xlsheet.Cells(i, 6).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("address", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("city", Trim(xlsheet.Cells(i, 7).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("city", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("state", Trim(xlsheet.Cells(i, 8).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("state", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("sex", Trim(xlsheet.Cells(i, 9).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("sex", "")
                End Try
                Try
                    ' Dates are parsed from the cell's text with Convert.ToDateTime under the
                    ' current culture, and .Date drops any time part. An empty or unparsable cell
                    ' falls back to the text 1900-01-01 00:00:00, which stands for no date.
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 10).Value.ToString)
                    cmd.Parameters.AddWithValue("dob", d1.Date)

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
                End Try
                Try
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 11).Value.ToString)
                    cmd.Parameters.AddWithValue("doj", d1.Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
                End Try
                Try
                    ' tds_date reads column 11, the same cell as doj, so both columns receive the
                    ' same date.
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 11).Value.ToString)
                    cmd.Parameters.AddWithValue("tds_date", d1.Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("tds_date", "1900-01-01 00:00:00")
                End Try

                Try
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 12).Value.ToString)
                    cmd.Parameters.AddWithValue("doc", d1.Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("doc", "1900-01-01 00:00:00")
                End Try
                Try
                    ' The leave reason in column 14 is read only when column 13 holds a parseable
                    ' date. Without a leave date, both leave_date and leave_reason_new get their
                    ' defaults.
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 13).Value.ToString)
                    cmd.Parameters.AddWithValue("leave_date", d1.Date)
                    Try
                        cmd.Parameters.AddWithValue("leave_reason_new", Trim(xlsheet.Cells(i, 14).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("leave_reason_new", "")
                    End Try

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
                    cmd.Parameters.AddWithValue("leave_reason_new", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("em_contact", Trim(xlsheet.Cells(i, 15).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("em_contact", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("time_from", Trim(xlsheet.Cells(i, 16).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("time_from", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("time_to", Trim(xlsheet.Cells(i, 17).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("time_to", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("blood_group", Trim(xlsheet.Cells(i, 18).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("blood_group", "")
                End Try

                Try

                    ' The branch from column 19 is matched by exact trimmed name, without the
                    ' uppercasing used for the other masters. Its id column, converted with Val,
                    ' goes into branch1. A read or query failure stores 0.
                    varchar = Trim(xlsheet.Cells(i, 19).Value.ToString)
                    cmd1 = New MySqlCommand("Select * from branch_master where name=@name", conn)
                    cmd1.Parameters.AddWithValue("@name", varchar)
                    reader = cmd1.ExecuteReader
                    If reader.Read Then
                        cmd.Parameters.AddWithValue("branch1", Val(reader.Item("id").ToString))
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("branch1", 0)
                    ' The reader is closed in the Catch as well, so a failure after ExecuteReader
                    ' does not leave it open for the station query below.
                    reader.Close()
                End Try

                Try
                    ' Station uses a lookup-or-create pattern. The trimmed, uppercased name from
                    ' column 20 is matched in station_master, and the first column of the matching
                    ' row becomes the station value. An unknown name is inserted first and then
                    ' selected again to get that value. New stations therefore appear in the
                    ' master table as a side effect of the import.
                    Dim select_cmd As New MySqlCommand("select * from station_master where station=@station", conn)
                    select_cmd.Parameters.AddWithValue("@station", UCase(Trim(xlsheet.Cells(i, 20).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        ' stat records whether the first lookup found the station. It decides
                        ' below whether the re-select after the insert is needed.
                        stat = True
                        cmd.Parameters.AddWithValue("station", reader.Item(0))
                    Else
                        cmd1 = New MySqlCommand("insert into station_master(station) values(@station)", conn)
                        cmd1.Parameters.AddWithValue("@station", UCase(Trim(xlsheet.Cells(i, 20).Value.ToString)))
                        ' The reader is closed before cmd1 runs, because the connection cannot
                        ' execute another command while a reader is still open on it.
                        reader.Close()

                        cmd1.ExecuteNonQuery()
                        stat = False
                    End If
                    reader.Close()
                    If stat = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from station_master where station=@station", conn)
                        select_cmd1.Parameters.AddWithValue("@station", UCase(Trim(xlsheet.Cells(i, 20).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("station", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    ' Any failure in the lookup, including an empty column 20, stores 0 for
                    ' station.
                    cmd.Parameters.AddWithValue("station", 0)
                End Try



                Try
                    ' Level follows the same lookup-or-create pattern as station, using the
                    ' uppercased column 21 against level_master with the level flag. An empty cell
                    ' gives 0.
                    Dim select_cmd As New MySqlCommand("select * from level_master where level=@level", conn)
                    select_cmd.Parameters.AddWithValue("@level", UCase(Trim(xlsheet.Cells(i, 21).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        level = True
                        cmd.Parameters.AddWithValue("level", reader.Item(0))
                    Else
                        cmd1 = New MySqlCommand("insert into level_master(level) values(@level)", conn)
                        cmd1.Parameters.AddWithValue("@level", UCase(Trim(xlsheet.Cells(i, 21).Value.ToString)))
                        reader.Close()

                        cmd1.ExecuteNonQuery()
                        level = False
                    End If
                    reader.Close()
                    If level = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from level_master where level=@level", conn)
                        select_cmd1.Parameters.AddWithValue("@level", UCase(Trim(xlsheet.Cells(i, 21).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("level", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("level", 0)
                End Try

                Try
                    ' EPF status depends on whether column 22 can be read at all. A readable cell,
                    ' even one that trims to empty, sets epf_status to Yes. Only a read failure,
                    ' such as an empty cell, sets No with an empty number. epf_basic is Yes only
                    ' when column 23 reads "yes" in any letter case after trimming; anything else
                    ' gives No.
                    cmd.Parameters.AddWithValue("epf", Trim(xlsheet.Cells(i, 22).Value.ToString))
                    cmd.Parameters.AddWithValue("epf_status", "Yes")
                    Try
                        If LCase(Trim(xlsheet.Cells(i, 23).Value.ToString)) = "yes" Then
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
                Try
                    ' ESI follows the EPF rule. Column 24 decides esi and esi_status, and column
                    ' 25 must read "yes" for esi_gross to be Yes.
                    cmd.Parameters.AddWithValue("esi", Trim(xlsheet.Cells(i, 24).Value.ToString))
                    cmd.Parameters.AddWithValue("esi_status", "Yes")
                    Try
                        If LCase(Trim(xlsheet.Cells(i, 25).Value.ToString)) = "yes" Then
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
                    ' The PAN in column 26 is stored exactly as read, without trimming, unlike the
                    ' other text fields.
                    cmd.Parameters.AddWithValue("pan", (xlsheet.Cells(i, 26).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("pan", "")
                End Try
                Try
                    ' Designation uses the same lookup-or-create pattern on the uppercased column
                    ' 27 against designation_master, with desi as the found flag. Any failure
                    ' stores 0.
                    Dim select_cmd As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                    select_cmd.Parameters.AddWithValue("@designation", UCase(Trim(xlsheet.Cells(i, 27).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        desi = True
                        cmd.Parameters.AddWithValue("designation", reader.Item(0))
                    Else
                        cmd1 = New MySqlCommand("insert into designation_master(designation) values(@designation)", conn)
                        cmd1.Parameters.AddWithValue("@designation", UCase(Trim(xlsheet.Cells(i, 27).Value.ToString)))
                        reader.Close()

                        cmd1.ExecuteNonQuery()
                        desi = False
                    End If
                    reader.Close()
                    If desi = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                        select_cmd1.Parameters.AddWithValue("@designation", UCase(Trim(xlsheet.Cells(i, 27).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("designation", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("designation", 0)
                End Try

                Try
                    ' Department uses the same lookup-or-create pattern on the uppercased column
                    ' 28 against department_master, with dept as the found flag. Any failure
                    ' stores 0.
                    Dim select_cmd As New MySqlCommand("select * from department_master where department=@department", conn)
                    select_cmd.Parameters.AddWithValue("@department", UCase(Trim(xlsheet.Cells(i, 28).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        dept = True
                        cmd.Parameters.AddWithValue("department", reader.Item(0))
                    Else
                        cmd1 = New MySqlCommand("insert into department_master(department) values(@department)", conn)
                        cmd1.Parameters.AddWithValue("@department", UCase(Trim(xlsheet.Cells(i, 28).Value.ToString)))
                        reader.Close()

                        cmd1.ExecuteNonQuery()
                        dept = False
                    End If
                    reader.Close()
                    If dept = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from department_master where department=@department", conn)
                        select_cmd1.Parameters.AddWithValue("@department", UCase(Trim(xlsheet.Cells(i, 28).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("department", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("department", 0)
                End Try
                Try
                    ' Val reads the leading number of the cell text and ignores the rest. So
                    ' "15000" gives 15000, "12,500" gives 12, and non-numeric text gives 0. An
                    ' empty cell goes to the Catch and also gives 0.
                    cmd.Parameters.AddWithValue("basic_pay", Val(xlsheet.Cells(i, 29).Value.ToString))

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("basic_pay", 0)
                End Try
                Try
                    cmd.Parameters.AddWithValue("ctc", Val((xlsheet.Cells(i, 30).Value.ToString)))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("ctc", 0)
                End Try
                Try
                    ' Category text longer than six characters is replaced by an empty string. For
                    ' example, "GEN" is kept but "GENERAL" (seven characters) is stored empty. The
                    ' length test uses the untrimmed text, so surrounding spaces count toward the
                    ' limit.
                    cmd.Parameters.AddWithValue("cate", IIf(Len((xlsheet.Cells(i, 31).Value.ToString)) > 6, "", (xlsheet.Cells(i, 31).Value.ToString)))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("cate", "")
                End Try
                ' age and leave_reason are always stored as 0 by this import, whatever the sheet
                ' holds.
                cmd.Parameters.AddWithValue("age", 0)
                cmd.Parameters.AddWithValue("leave_reason", 0)
                Try
                    cmd.Parameters.AddWithValue("bank", Trim(xlsheet.Cells(i, 32).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("bank", "")
                End Try
                Try
                    ' Column 33 is stored as plain text in branch. It is separate from the branch1
                    ' id that was resolved from column 19.
                    cmd.Parameters.AddWithValue("branch", Trim(xlsheet.Cells(i, 33).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("branch", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("acc_no", Trim(xlsheet.Cells(i, 34).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("acc_no", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("email", Trim(xlsheet.Cells(i, 35).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("email", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("contact", Trim(xlsheet.Cells(i, 36).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("contact", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("uan", Trim(xlsheet.Cells(i, 37).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("uan", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("documentnumber", Trim(xlsheet.Cells(i, 38).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("documentnumber", "")
                End Try
                Try
                    ' expirydate follows the same parse-or-1900 rule as the other dates.
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 39).Value.ToString)
                    cmd.Parameters.AddWithValue("expirydate", d1.Date)
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("expirydate", "1900-01-01 00:00:00")
                End Try
                Try
                    cmd.Parameters.AddWithValue("Edu_qual", Trim(xlsheet.Cells(i, 40).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("Edu_qual", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("physicallyhandicap", Trim(xlsheet.Cells(i, 41).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("physicallyhandicap", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("phy_handicap_status", Trim(xlsheet.Cells(i, 42).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("phy_handicap_status", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("internationalworker", Trim(xlsheet.Cells(i, 43).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("internationalworker", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("bank_ifs_code", Trim(xlsheet.Cells(i, 44).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("bank_ifs_code", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("pincode", Trim(xlsheet.Cells(i, 45).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("pincode", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("documenttype", Trim(xlsheet.Cells(i, 46).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("documenttype", "")
                End Try


                ' Nothing guards the main insert, and no transaction wraps the rows. A database
                ' error here ends the import, and the rows already processed, plus any master
                ' entries created for this row, stay written.
                cmd.ExecuteNonQuery()

                ' Allowances are replaced, not merged. The employee's allowance_fix rows are
                ' removed first, then one row is written for each recognised allowance column.
                cmd = New MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", mycode)
                cmd.ExecuteNonQuery()

                ' This loop walks the allowance columns set up earlier. A header that reads as
                ' empty is skipped. An empty amount cell becomes "0", so every recognised
                ' allowance gets a row, with amount 0 when the cell is blank.
                For k As Integer = 47 To q - 1
                    Dim name1 As String = ""
                    Dim amt As String = ""
                    Try
                        name1 = (xlsheet.Cells(1, k).Value.ToString)
                    Catch ex As Exception
                        name1 = ""
                    End Try
                    Try
                        amt = (xlsheet.Cells(i, k).Value.ToString)
                    Catch ex As Exception
                        amt = "0"
                    End Try

                    If name1 = "" Then Continue For
                    Dim a_id As Integer = 0
                    ' The id is looked up by exact header name, without the status filter used
                    ' when the headers were written. A name with no match leaves a_id at 0, and
                    ' that column is skipped.
                    cmd = New MySqlCommand("select id from allowance_master where name=@name", conn)
                    cmd.Parameters.AddWithValue("name", name1)
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        a_id = Val(reader.Item("id").ToString)
                    End If
                    reader.Close()
                    If a_id = 0 Then Continue For
                    cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                    cmd.Parameters.AddWithValue("emp_id", mycode)
                    cmd.Parameters.AddWithValue("a_id", a_id)
                    ' Val takes the leading number again, so "2,000" stores 2 and text stores 0.
                    cmd.Parameters.AddWithValue("amt", Val(amt))
                    cmd.ExecuteNonQuery()

                Next
            Else
                ' The emp_code already exists, so the stored record is updated in place, keyed by
                ' its emp_id.
                reader.Close()

                Dim emp_id As String = ""
                ' The code was just found, so this select returns that record's emp_id. It is held
                ' as a String and used both as the update key and as the key for the rebuilt
                ' allowance rows.
                cmd = New MySqlCommand("select  emp_id from employee_detail where emp_code=@emp_code ", conn)
                Dim emp_code As String = Trim(xlsheet.Cells(i, 1).Value.ToString)
                cmd.Parameters.AddWithValue("@emp_code", Trim(xlsheet.Cells(i, 1).Value.ToString))
                reader = cmd.ExecuteReader
                If reader.Read Then
                    emp_id = reader.Item(0)
                End If
                reader.Close()

                ' The update writes the same columns as the insert, including emp_code, except
                ' emp_id, which is the WHERE key. The parameters are filled from the same sheet
                ' columns with the same defaults. A blank cell therefore overwrites the stored
                ' value with its default rather than leaving it unchanged.
                cmd = New MySqlCommand("Update employee_detail set doc=@doc, pan=@pan, epf=@epf, emp_name=@emp_name,f_name=@f_name,address=@address,dob=@dob,doj=@doj,designation=@designation,department=@department,basic_pay=@basic_pay,emp_code=@emp_code,age=@age,leave_date=@leave_date,esi_status=@esi_status,epf_status=@epf_status, leave_reason=@leave_reason, nomi=@nomi, esi=@esi, bank=@bank, acc_no=@acc_no, ctc=@ctc, m_name=@m_name, city=@city, state=@state, sex=@sex, cate=@cate, branch=@branch, esi_gross=@esi_gross ,uan=@uan,documentnumber=@documentnumber,expirydate=@expirydate,Edu_qual=@Edu_qual,physicallyhandicap=@physicallyhandicap,phy_handicap_status=@phy_handicap_status,internationalworker=@internationalworker,bank_ifs_code=@bank_ifs_code,pincode=@pincode,documenttype=@documenttype,epf_basic=@epf_basic,station=@station,blood_group=@blood_group,em_contact=@em_contact,time_to=@time_to,time_from=@time_from,branch1=@branch1,leave_reason_new=@leave_reason_new,email=@email,contact=@contact,level=@level,tds_date=@tds_date where emp_id=@emp_id", conn)

                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.Parameters.AddWithValue("emp_code", Trim(xlsheet.Cells(i, 1).Value.ToString))
                ' As in the insert path, the name in column 2 has no Try, so an empty name cell
                ' ends the import.
                cmd.Parameters.AddWithValue("emp_name", Trim(xlsheet.Cells(i, 2).Value.ToString))

                Try
                    cmd.Parameters.AddWithValue("f_name", Trim(xlsheet.Cells(i, 3).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("f_name", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("m_name", Trim(xlsheet.Cells(i, 4).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("m_name", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("nomi", Trim(xlsheet.Cells(i, 5).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("nomi", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("address", Trim(xlsheet.Cells(i, 6).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("address", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("city", Trim(xlsheet.Cells(i, 7).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("city", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("state", Trim(xlsheet.Cells(i, 8).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("state", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("sex", Trim(xlsheet.Cells(i, 9).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("sex", "")
                End Try
                Try
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 10).Value.ToString)
                    cmd.Parameters.AddWithValue("dob", d1.Date)

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
                End Try
                Try
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 11).Value.ToString)
                    cmd.Parameters.AddWithValue("doj", d1.Date)

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
                End Try
                Try
                    ' tds_date again reads column 11, the same cell as doj.
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 11).Value.ToString)
                    cmd.Parameters.AddWithValue("tds_date", d1.Date)

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("tds_date", "1900-01-01 00:00:00")
                End Try
                Try
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 12).Value.ToString)
                    cmd.Parameters.AddWithValue("doc", d1.Date)

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("doc", "1900-01-01 00:00:00")
                End Try
                Try
                    ' The leave reason is taken only when column 13 parses as a date. Otherwise an
                    ' existing leave date and reason are reset to their defaults.
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 13).Value.ToString)
                    cmd.Parameters.AddWithValue("leave_date", d1.Date)

                    Try
                        cmd.Parameters.AddWithValue("leave_reason_new", Trim(xlsheet.Cells(i, 14).Value.ToString))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("leave_reason_new", "")
                    End Try

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
                    cmd.Parameters.AddWithValue("leave_reason_new", "")
                End Try

                Try
                    cmd.Parameters.AddWithValue("em_contact", Trim(xlsheet.Cells(i, 15).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("em_contact", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("time_from", Trim(xlsheet.Cells(i, 16).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("time_from", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("time_to", Trim(xlsheet.Cells(i, 17).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("time_to", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("blood_group", Trim(xlsheet.Cells(i, 18).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("blood_group", "")
                End Try

                Try
                    ' The branch match and branch1 rules are the same as in the insert path.
                    ' varchar1 is local, so the class-level varchar is left untouched.
                    Dim varchar1 As String = Trim(xlsheet.Cells(i, 19).Value.ToString)
                    cmd1 = New MySqlCommand("Select * from branch_master where name=@name", conn)
                    cmd1.Parameters.AddWithValue("@name", varchar1)
                    reader = cmd1.ExecuteReader
                    If reader.Read Then
                        cmd.Parameters.AddWithValue("branch1", Val(reader.Item("id").ToString))
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("branch1", 0)
                    reader.Close()
                End Try

                Try
                    ' Station uses the same lookup-or-create as the insert path. A station first
                    ' seen in an updated row is also added to station_master.
                    Dim select_cmd As New MySqlCommand("select * from station_master where station=@station", conn)
                    select_cmd.Parameters.AddWithValue("@station", UCase(Trim(xlsheet.Cells(i, 20).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        stat = True
                        cmd.Parameters.AddWithValue("station", reader.Item(0))
                    Else
                        cmd1 = New MySqlCommand("insert into station_master(station) values(@station)", conn)
                        cmd1.Parameters.AddWithValue("@station", UCase(Trim(xlsheet.Cells(i, 20).Value.ToString)))
                        reader.Close()

                        cmd1.ExecuteNonQuery()
                        stat = False
                    End If
                    reader.Close()
                    If stat = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from station_master where station=@station", conn)
                        select_cmd1.Parameters.AddWithValue("@station", UCase(Trim(xlsheet.Cells(i, 20).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("station", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("station", 0)
                End Try

                Try
                    ' Level lookup-or-create on column 21, as in the insert path. An empty cell
                    ' resets the stored level to 0.
                    Dim select_cmd As New MySqlCommand("select * from level_master where level=@level", conn)
                    select_cmd.Parameters.AddWithValue("@level", UCase(Trim(xlsheet.Cells(i, 21).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        level = True
                        cmd.Parameters.AddWithValue("level", reader.Item(0))
                    Else
                        cmd1 = New MySqlCommand("insert into level_master(level) values(@level)", conn)
                        cmd1.Parameters.AddWithValue("@level", UCase(Trim(xlsheet.Cells(i, 21).Value.ToString)))
                        reader.Close()

                        cmd1.ExecuteNonQuery()
                        level = False
                    End If
                    reader.Close()
                    If level = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from level_master where level=@level", conn)
                        select_cmd1.Parameters.AddWithValue("@level", UCase(Trim(xlsheet.Cells(i, 21).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("level", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("level", 0)
                End Try

                Try
                    ' EPF number, status and epf_basic follow the same rules as in the insert
                    ' path, driven by columns 22 and 23.
                    cmd.Parameters.AddWithValue("epf", Trim(xlsheet.Cells(i, 22).Value.ToString))
                    cmd.Parameters.AddWithValue("epf_status", "Yes")
                    Try
                        If LCase(Trim(xlsheet.Cells(i, 23).Value.ToString)) = "yes" Then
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
                    ' ESI number, status and esi_gross follow the same rules as in the insert
                    ' path, driven by columns 24 and 25.
                    cmd.Parameters.AddWithValue("esi", Trim(xlsheet.Cells(i, 24).Value.ToString))
                    cmd.Parameters.AddWithValue("esi_status", "Yes")
                    Try
                        If LCase(Trim(xlsheet.Cells(i, 25).Value.ToString)) = "yes" Then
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
                    cmd.Parameters.AddWithValue("pan", (xlsheet.Cells(i, 26).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("pan", "")
                End Try
                Try
                    ' Designation lookup-or-create on column 27. An empty cell resets the stored
                    ' designation to 0.
                    Dim select_cmd As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                    select_cmd.Parameters.AddWithValue("@designation", UCase(Trim(xlsheet.Cells(i, 27).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        desi = True
                        cmd.Parameters.AddWithValue("designation", reader.Item(0))
                    Else
                        cmd1 = New MySqlCommand("insert into designation_master(designation) values(@designation)", conn)
                        cmd1.Parameters.AddWithValue("@designation", UCase(Trim(xlsheet.Cells(i, 27).Value.ToString)))
                        reader.Close()

                        cmd1.ExecuteNonQuery()
                        desi = False
                    End If
                    reader.Close()
                    If desi = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from designation_master where designation=@designation", conn)
                        select_cmd1.Parameters.AddWithValue("@designation", UCase(Trim(xlsheet.Cells(i, 27).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("designation", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("designation", 0)
                End Try

                Try
                    ' Department lookup-or-create on column 28. Here the insert uses its own
                    ' insert_cmd, and the behaviour is the same as with cmd1.
                    Dim select_cmd As New MySqlCommand("select * from department_master where department=@department", conn)
                    select_cmd.Parameters.AddWithValue("@department", UCase(Trim(xlsheet.Cells(i, 28).Value.ToString)))

                    reader = select_cmd.ExecuteReader

                    If reader.Read Then
                        dept = True
                        cmd.Parameters.AddWithValue("department", reader.Item(0))
                    Else
                        Dim insert_cmd As New MySqlCommand("insert into department_master(department) values(@department)", conn)
                        insert_cmd.Parameters.AddWithValue("@department", UCase(Trim(xlsheet.Cells(i, 28).Value.ToString)))
                        reader.Close()

                        insert_cmd.ExecuteNonQuery()
                        dept = False
                    End If
                    reader.Close()
                    If dept = False Then
                        Dim select_cmd1 As New MySqlCommand("select * from department_master where department=@department", conn)
                        select_cmd1.Parameters.AddWithValue("@department", UCase(Trim(xlsheet.Cells(i, 28).Value.ToString)))

                        reader = select_cmd1.ExecuteReader

                        If reader.Read Then
                            cmd.Parameters.AddWithValue("department", reader.Item(0))
                        End If
                    End If
                    reader.Close()

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("department", 0)
                End Try
                Try
                    ' basic_pay and ctc below use the same Val rule as the insert path, so
                    ' formatted numbers such as "12,500" become 12.
                    cmd.Parameters.AddWithValue("basic_pay", Val(xlsheet.Cells(i, 29).Value.ToString))

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("basic_pay", 0)
                End Try
                Try
                    cmd.Parameters.AddWithValue("ctc", Val((xlsheet.Cells(i, 30).Value.ToString)))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("ctc", 0)
                End Try
                Try
                    ' The same six-character limit on category applies here, so a long category
                    ' clears the stored one.
                    cmd.Parameters.AddWithValue("cate", IIf(Len((xlsheet.Cells(i, 31).Value.ToString)) > 6, "", (xlsheet.Cells(i, 31).Value.ToString)))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("cate", "")
                End Try
                ' Every update resets age and leave_reason to 0.
                cmd.Parameters.AddWithValue("age", 0)

                cmd.Parameters.AddWithValue("leave_reason", 0)

                Try
                    cmd.Parameters.AddWithValue("bank", Trim(xlsheet.Cells(i, 32).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("bank", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("branch", Trim(xlsheet.Cells(i, 33).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("branch", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("acc_no", Trim(xlsheet.Cells(i, 34).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("acc_no", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("email", Trim(xlsheet.Cells(i, 35).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("email", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("contact", Trim(xlsheet.Cells(i, 36).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("contact", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("uan", Trim(xlsheet.Cells(i, 37).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("uan", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("documentnumber", Trim(xlsheet.Cells(i, 38).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("documentnumber", "")
                End Try
                Try
                    Dim d1 As Date = Convert.ToDateTime(xlsheet.Cells(i, 39).Value.ToString)
                    cmd.Parameters.AddWithValue("expirydate", d1.Date)

                Catch ex As Exception
                    cmd.Parameters.AddWithValue("expirydate", "1900-01-01 00:00:00")
                End Try
                Try
                    cmd.Parameters.AddWithValue("Edu_qual", Trim(xlsheet.Cells(i, 40).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("Edu_qual", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("physicallyhandicap", Trim(xlsheet.Cells(i, 41).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("physicallyhandicap", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("phy_handicap_status", Trim(xlsheet.Cells(i, 42).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("phy_handicap_status", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("internationalworker", Trim(xlsheet.Cells(i, 43).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("internationalworker", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("bank_ifs_code", Trim(xlsheet.Cells(i, 44).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("bank_ifs_code", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("pincode", Trim(xlsheet.Cells(i, 45).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("pincode", "")
                End Try
                Try
                    cmd.Parameters.AddWithValue("documenttype", Trim(xlsheet.Cells(i, 46).Value.ToString))
                Catch ex As Exception
                    cmd.Parameters.AddWithValue("documenttype", "")
                End Try

                ' Nothing guards this update either. A database error ends the import, and the
                ' rows done before it stay written.
                cmd.ExecuteNonQuery()

                ' The allowances of the existing employee are cleared and rebuilt from the sheet.
                ' An allowance missing from the sheet's headers is therefore dropped from
                ' allowance_fix.
                cmd = New MySqlCommand("delete from allowance_fix where emp_id=@emp_id", conn)
                cmd.Parameters.AddWithValue("emp_id", emp_id)
                cmd.ExecuteNonQuery()

                ' Same column walk as the insert path: blank headers are skipped and blank amounts
                ' are stored as 0.
                For k As Integer = 47 To q - 1
                    Dim name1 As String = ""
                    Dim amt As String = ""
                    Try
                        name1 = (xlsheet.Cells(1, k).Value.ToString)
                    Catch ex As Exception
                        name1 = ""
                    End Try
                    Try
                        amt = (xlsheet.Cells(i, k).Value.ToString)
                    Catch ex As Exception
                        amt = "0"
                    End Try

                    If name1 = "" Then Continue For
                    Dim a_id As Integer = 0
                    cmd = New MySqlCommand("select id from allowance_master where name=@name", conn)
                    cmd.Parameters.AddWithValue("name", name1)
                    reader = cmd.ExecuteReader
                    If reader.Read Then
                        a_id = Val(reader.Item("id").ToString)
                    End If
                    reader.Close()
                    ' A header name not found in allowance_master gets no allowance_fix row.
                    If a_id = 0 Then Continue For
                    cmd = New MySqlCommand("insert into allowance_fix (emp_id, a_id, amt) values(@emp_id, @a_id, @amt)", conn)
                    cmd.Parameters.AddWithValue("emp_id", emp_id)
                    cmd.Parameters.AddWithValue("a_id", a_id)
                    cmd.Parameters.AddWithValue("amt", Val(amt))
                    cmd.ExecuteNonQuery()

                Next

            End If
        Next
        ' This is reached only when every row completes. An exception from an unguarded call such
        ' as the main insert or update leaves the method before the form is closed.
        progress_wait_form.Close()


        xlsheet = Nothing
        ' Only the instance this method started is ended; its workbook is not saved.
        quit_excel(xlapp)
    End Sub
End Class
