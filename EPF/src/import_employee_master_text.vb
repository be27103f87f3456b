' Imports employee records from a text file chosen by the user into the employee_detail table,
' using the shared MySQL connection conn. Button1 only picks the file into opd1. Button2 then runs
' import_data_from_txt, which reads the file line by line and pulls fields by fixed offsets. For
' each line it either inserts a new employee or updates only the basic pay of one whose epf
' already exists. New rows get their emp_id from emp_id, which sets the form field mycode just
' before the insert command reads it.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class import_employee_master_text
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer-created component container is disposed only on an explicit dispose; the
        ' base form is disposed in every case through the Finally block.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(34, 55)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(185, 15)
        Me.LinkLabel1.TabIndex = 17
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click here to get excel file format"
        Me.LinkLabel1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(61, 91)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(132, 38)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Br&owse Excel File"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(61, 156)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(132, 38)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "&Save"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'import_employee_master_text
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(229, 231)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "import_employee_master_text"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Employee Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

    Dim d As String
    Dim cmd As New MySqlCommand
    Dim ds As New DataSet
    Dim adp As New MySqlDataAdapter
    ''' <summary>
    ''' Shared by import_data_from_txt and emp_id. Each closes it before the next command runs on
    ''' the same connection, because Connector/NET allows only one open reader per connection.
    ''' </summary>
    Private reader As MySqlDataReader
    Dim expression As New Regex("\S+@\S+\.\S+")
    ''' <summary>
    ''' Starts as a path under the startup folder, but import_data_from_txt overwrites it with the
    ''' chosen file, and Button2 tests that path afterwards.
    ''' </summary>
    Dim FILE_NAME As String = Application.StartupPath & "\ESI.txt"
    Dim a As Integer
    Dim rich As New RichTextBox
    Dim row As Integer
    Dim opd As New OpenFileDialog
    Dim opd1 As New OpenFileDialog
    Dim msg_result As String
    Dim desi As Boolean
    Dim dept As Boolean
    Dim stat As Boolean
    Dim level As Boolean
    Dim dup As String
    Private Sub import_employee_master_text_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' set_theme_in_forms runs after InitializeComponent so the buttons and link label already
    ''' exist when the theme is applied.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call set_theme_in_forms(Me)

    End Sub
    ''' <summary>
    ''' The dialog result is not checked; only opd1.FileName is read later, by Button2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            opd1.Title = "Select Excel File For Employee Records"
            opd1.Filter = "Text File| *.txt"
            opd1.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' FileName is empty until a file has been chosen, so saving before browsing does nothing.
        If opd1.FileName = "" Then
            Exit Sub
        Else
            Call import_data_from_txt()
            ' FILE_NAME now holds the chosen path. If the file was missing, import_data_from_txt
            ' returned early and this extra success message is not shown; otherwise it follows the
            ' import's own "Upload Sucessfully" message.
            If File.Exists(FILE_NAME) Then MsgBox("Employee Records Imported Successfully", MsgBoxStyle.Information)
        End If

    End Sub
    Sub import_data_from_txt()
        ds = New DataSet
        ds.Clear()
        FILE_NAME = opd1.FileName
        If File.Exists(FILE_NAME) = True Then
        Else
            MsgBox("File Does Not Exist")
            Exit Sub
        End If
        Dim id As Integer
        Dim data As String
        data = ""
        If File.Exists(FILE_NAME) = True Then
            Using objReader As New IO.StreamReader(FILE_NAME)
            Dim separator As String = "#~#"
            Dim line As String()

            Dim empCode As Integer = 0
            Dim line_counter As Integer = 0
            Dim records As Integer = 0
            Dim deli As String = ""
            Dim ss As String
            Dim bas As String
            Dim dob As String
            Dim doj As String
            Dim dob1 As String
            Dim miss As String
            Dim leave_date As String
            Dim emp_name As String
            Dim desig As String
            Dim gend As String
            Dim data1 As String
            Dim split_data1 As String()
            Dim temp As String

            ' Peek returns -1 at end of file, so every line is read once.
            While objReader.Peek() <> -1
                ' data keeps every line read so far, so the split below always covers the whole
                ' file up to this line, not just the new line.
                data = data & objReader.ReadLine & vbCrLf
                line = data.Split(separator)
                separator = separator
                line_counter += 1
                ' On the first line, piece 0 is the key itself. On later lines, the piece at
                ' records joins the previous line's last field with this line's first field, so
                ' the key is taken from after the deli character and its leading LF is trimmed.
                If line_counter <> 1 Then
                    data1 = line(records + 0)
                    split_data1 = data1.Split(deli)
                    ss = split_data1(1).TrimStart(ControlChars.Lf)
                Else
                    ss = line(records + 0)
                End If

                ' Fields are read at fixed offsets from records: +1 name, +4 basic pay, +10
                ' father's name, +12 rel1, +14 date of birth, +16 gender, +18 date of joining, +24
                ' leaving date, +48 the one-letter code.
                bas = line(records + 4)
                emp_name = line(records + 1)
                dob1 = line(records + 10)
                miss = line(records + 12)
                dob = line(records + 14)
                gend = line(records + 16)
                doj = line(records + 18)
                leave_date = line(records + 24)
                desig = line(records + 48)
                temp = ""
                ' Only the first character is kept as the code. The character after it becomes
                ' deli, which is used to split the merged piece on the next line.
                temp = Mid(desig, 1, 1)
                deli = Mid(desig, 2, 1)
                desig = temp
                ' Codes other than C, S, R, D or P are stored as an empty leave_reason.
                If desig = "C" Or desig = "S" Or desig = "R" Or desig = "D" Or desig = "P" Then
                    empCode = empCode + 1
                Else
                    desig = ""
                End If
                records = line.Length - 1
                records = records
                id = 0
                data1 = ""
                cmd = New MySqlCommand("select * from employee_detail where epf=@epf", conn)
                cmd.Parameters.AddWithValue("@epf", ss)
                reader = cmd.ExecuteReader
                ' A matching epf gives a non-zero id and selects the update; id 0 means the
                ' employee is new.
                If reader.Read Then
                    id = CInt(reader.Item("emp_id"))
                End If
                reader.Close()
                If id = 0 Then
                    ' Sets mycode to the next free emp_id; this runs only for inserts.
                    Call emp_id()
                    data1 = "insert into employee_detail(emp_id,emp_name,f_name,m_name,address,sex,dob,doj,esi,epf,designation,department,basic_pay,emp_code,age,state,status,pan,city,leave_date,esi_status,epf_status,email,contact,acc_no,branch,bank,leave_reason,pay_mode,type, cate, ctc, epf_basic, t_address, esi_gross, da_status,rel1,doc,bank_ifs_code,nomi,branch_address,uan,documenttype,documentnumber,name,expirydate,Edu_qual,physicallyhandicap,internationalworker,pincode,phy_handicap_status,basic_prev,tds_prev,station,blood_group,em_contact,time_from,time_to,branch1,leave_reason_new,level,tds_date,promotion1,promotion2) values(@emp_id,@emp_name,@f_name,@m_name,@address,@sex,@dob,@doj,@esi,@epf,@designation,@department,@basic_pay,@emp_code,@age,@state,@status,@pan,@city,@leave_date,@esi_status,@epf_status,@email,@contact,@acc_no,@branch,@bank,@leave_reason,@pay_mode,@type, @cate, @ctc, @epf_basic, @t_address, @esi_gross, @da_status,@rel1,@doc,@bank_ifs_code,@nomi,@branch_address,@uan,@documenttype,@documentnumber,@name,@expirydate,@Edu_qual,@physicallyhandicap,@internationalworker,@pincode,@phy_handicap_status,@basic_prev,@tds_prev,@station,@blood_group,@em_contact,@time_from,@time_to,@branch1,@leave_reason_new,@level,@tds_date,@promotion1,@promotion2)"
                Else
                    ' For an existing employee, only basic_pay changes. The other parameters added
                    ' below are not used by this statement.
                    data1 = "update employee_detail set basic_pay=@basic_pay where epf=@id"
                End If
                cmd = New MySqlCommand(data1, conn)
                ' emp_id, id and basic_pay are added before the Try. If a date conversion below
                ' fails for an existing employee, the update still has every value it needs and
                ' runs.
                cmd.Parameters.AddWithValue("emp_id", mycode)
                cmd.Parameters.AddWithValue("id", ss)
                cmd.Parameters.AddWithValue("basic_pay", bas)
                Try
                    cmd.Parameters.AddWithValue("emp_name", Trim(emp_name))
                    cmd.Parameters.AddWithValue("f_name", Trim(dob1))
                    cmd.Parameters.AddWithValue("m_name", "")
                    cmd.Parameters.AddWithValue("address", "")
                    cmd.Parameters.AddWithValue("basic_prev", 0)
                    cmd.Parameters.AddWithValue("tds_prev", 0)
                    cmd.Parameters.AddWithValue("blood_group", "")
                    cmd.Parameters.AddWithValue("em_contact", "")
                    cmd.Parameters.AddWithValue("time_from", "")
                    cmd.Parameters.AddWithValue("time_to", "")
                    cmd.Parameters.AddWithValue("leave_reason_new", "")
                    ' Gender is matched case-insensitively, so "f" or "F" gives Female; any other
                    ' value gives an empty sex.
                    If (UCase(gend)) = "F" Then
                        cmd.Parameters.AddWithValue("sex", "Female")
                    ElseIf UCase(gend) = "M" Then
                        cmd.Parameters.AddWithValue("sex", "Male")
                    Else
                        cmd.Parameters.AddWithValue("sex", "")
                    End If
                    cmd.Parameters.AddWithValue("level", 0)
                    cmd.Parameters.AddWithValue("branch1", 0)
                    ' A blank or "0" date is stored as the 1900-01-01 placeholder used throughout
                    ' this insert; any other text must parse with Convert.ToDateTime or the catch
                    ' below handles it.
                    If Trim(dob) = "" Or Trim(dob) = "0" Then
                        cmd.Parameters.AddWithValue("dob", "1900-01-01 00:00:00")
                    Else
                        cmd.Parameters.AddWithValue("dob", Convert.ToDateTime(Trim(dob)).Date)
                    End If
                    If Trim(doj) = "" Or Trim(doj) = "0" Then
                        cmd.Parameters.AddWithValue("doj", "1900-01-01 00:00:00")
                    Else
                        cmd.Parameters.AddWithValue("doj", Convert.ToDateTime(Trim(doj)).Date)
                    End If
                    cmd.Parameters.AddWithValue("tds_date", "1900-01-01 00:00:00")
                    cmd.Parameters.AddWithValue("branch_address", "")
                    cmd.Parameters.AddWithValue("esi", "")
                    cmd.Parameters.AddWithValue("pan", "")
                    cmd.Parameters.AddWithValue("epf", Trim(ss))
                    cmd.Parameters.AddWithValue("designation", 0)
                    cmd.Parameters.AddWithValue("station", 0)
                    cmd.Parameters.AddWithValue("department", 0)

                    ' emp_code is the 1-based line number in the file, not a value from the file.
                    cmd.Parameters.AddWithValue("emp_code", line_counter)
                    cmd.Parameters.AddWithValue("age", 0)
                    cmd.Parameters.AddWithValue("state", "")
                    cmd.Parameters.AddWithValue("status", "")
                    cmd.Parameters.AddWithValue("city", "")
                    If Trim(leave_date) <> "" And Trim(leave_date) <> "0" Then
                        cmd.Parameters.AddWithValue("leave_date", Convert.ToDateTime(Trim(leave_date)).Date)
                    Else

                        cmd.Parameters.AddWithValue("leave_date", "1900-01-01 00:00:00")
                    End If
                    cmd.Parameters.AddWithValue("leave_reason", desig)
                    cmd.Parameters.AddWithValue("esi_status", "No")
                    cmd.Parameters.AddWithValue("epf_status", "Yes")
                    cmd.Parameters.AddWithValue("epf_basic", "No")
                    cmd.Parameters.AddWithValue("email", "")
                    cmd.Parameters.AddWithValue("acc_no", "")
                    cmd.Parameters.AddWithValue("contact", "")
                    cmd.Parameters.AddWithValue("branch", "")
                    cmd.Parameters.AddWithValue("bank", "")
                    cmd.Parameters.AddWithValue("pay_mode", "")
                    cmd.Parameters.AddWithValue("type", "")
                    cmd.Parameters.AddWithValue("nomi", "")
                    cmd.Parameters.AddWithValue("cate", "")
                    cmd.Parameters.AddWithValue("ctc", 0)
                    cmd.Parameters.AddWithValue("t_address", "")
                    cmd.Parameters.AddWithValue("uan", "")
                    cmd.Parameters.AddWithValue("documenttype", "")
                    cmd.Parameters.AddWithValue("@documentnumber", "")
                    cmd.Parameters.AddWithValue("@name", Trim(emp_name))
                    cmd.Parameters.AddWithValue("@expirydate", "1900-01-01 00:00:00")
                    cmd.Parameters.AddWithValue("@Edu_qual", "")
                    cmd.Parameters.AddWithValue("phy_handicap_status", "No")
                    cmd.Parameters.AddWithValue("physicallyhandicap", "")
                    cmd.Parameters.AddWithValue("@internationalworker", "No")
                    cmd.Parameters.AddWithValue("@pincode", "")
                    cmd.Parameters.AddWithValue("esi_gross", "No")
                    cmd.Parameters.AddWithValue("da_status", "No")
                    cmd.Parameters.AddWithValue("rel1", miss)
                    cmd.Parameters.AddWithValue("doc", "1900-01-01 00:00:00")
                    cmd.Parameters.AddWithValue("promotion1", "1900-01-01 00:00:00")
                    cmd.Parameters.AddWithValue("promotion2", "1900-01-01 00:00:00")
                    cmd.Parameters.AddWithValue("@bank_ifs_code", "")
                Catch ex As Exception
                    ' A bad value on a new record shows the error and skips that line without
                    ' inserting it. For an existing record the error is silent and the update
                    ' still runs.
                    If id = 0 Then
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                        Continue While
                    End If
                End Try
                cmd.ExecuteNonQuery()
            End While
            End Using
            MsgBox("Upload Sucessfully", MsgBoxStyle.Information)
        Else
            MsgBox("File Does Not Exist")
        End If
    End Sub
    ''' <summary>
    ''' Written by emp_id and read as the emp_id parameter of the insert; it keeps its last value
    ''' between lines.
    ''' </summary>
    Dim mycode As String
    Sub emp_id()
        ' emp_id is converted to Decimal so the maximum is numeric. For example, "10" beats "9",
        ' which it would not do as text.
        Dim cmd As New MySqlCommand("select max(convert(emp_id,Decimal)) from employee_detail ", conn)
        reader = cmd.ExecuteReader
        If reader.Read Then
            ' An empty table gives NULL, so numbering starts at 1. Otherwise the maximum plus one
            ' is used, for example 57 becomes 58.
            If IsDBNull(reader(0)) Then
                a = 1
            Else
                a = Convert.ToInt32(reader(0)) + 1
            End If
        End If
        mycode = a
        reader.Close()
    End Sub
End Class
