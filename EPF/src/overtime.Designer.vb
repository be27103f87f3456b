<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class overtime
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(overtime))
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.cmb_month = New System.Windows.Forms.ComboBox()
        Me.txt_emp_id = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lbl_days = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_dept = New System.Windows.Forms.TextBox()
        Me.txt_f_name = New System.Windows.Forms.TextBox()
        Me.txt_desi = New System.Windows.Forms.TextBox()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.txt_ot_rate = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txt_ot_days = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txt_ot_hour = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txt_ot_amt = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt_esi = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_net_pay = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btn_last = New System.Windows.Forms.Button()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.btn_pre = New System.Windows.Forms.Button()
        Me.btn_first = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_p_no = New System.Windows.Forms.Label()
        Me.txt_id = New System.Windows.Forms.TextBox()
        Me.txt_basic = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_da = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_find = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk_delete = New System.Windows.Forms.CheckBox()
        Me.chk_update = New System.Windows.Forms.CheckBox()
        Me.chk_insert = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_emp_code
        '
        Me.txt_emp_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_code.Location = New System.Drawing.Point(179, 90)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.ReadOnly = True
        Me.txt_emp_code.Size = New System.Drawing.Size(103, 23)
        Me.txt_emp_code.TabIndex = 93
        Me.txt_emp_code.TabStop = False
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.FormattingEnabled = True
        Me.cmb_month.Items.AddRange(New Object() {"--Select Any--", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmb_month.Location = New System.Drawing.Point(179, 64)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(103, 23)
        Me.cmb_month.TabIndex = 1
        '
        'txt_emp_id
        '
        Me.txt_emp_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_id.Location = New System.Drawing.Point(223, 90)
        Me.txt_emp_id.Name = "txt_emp_id"
        Me.txt_emp_id.ReadOnly = True
        Me.txt_emp_id.Size = New System.Drawing.Size(39, 23)
        Me.txt_emp_id.TabIndex = 84
        Me.txt_emp_id.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(368, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 15)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Department"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(75, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 15)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "Father"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(367, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 15)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "Designation"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(75, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 15)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Name"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(75, 93)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 15)
        Me.Label27.TabIndex = 76
        Me.Label27.Text = "Employee Code"
        '
        'lbl_days
        '
        Me.lbl_days.AutoSize = True
        Me.lbl_days.Location = New System.Drawing.Point(482, 91)
        Me.lbl_days.Name = "lbl_days"
        Me.lbl_days.Size = New System.Drawing.Size(11, 15)
        Me.lbl_days.TabIndex = 79
        Me.lbl_days.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(367, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 15)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "Month Days"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(75, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 15)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Month"
        '
        'txt_dept
        '
        Me.txt_dept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_dept.Location = New System.Drawing.Point(472, 142)
        Me.txt_dept.Name = "txt_dept"
        Me.txt_dept.ReadOnly = True
        Me.txt_dept.Size = New System.Drawing.Size(163, 23)
        Me.txt_dept.TabIndex = 69
        Me.txt_dept.TabStop = False
        '
        'txt_f_name
        '
        Me.txt_f_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_name.Location = New System.Drawing.Point(179, 142)
        Me.txt_f_name.Name = "txt_f_name"
        Me.txt_f_name.ReadOnly = True
        Me.txt_f_name.Size = New System.Drawing.Size(183, 23)
        Me.txt_f_name.TabIndex = 71
        Me.txt_f_name.TabStop = False
        '
        'txt_desi
        '
        Me.txt_desi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_desi.Location = New System.Drawing.Point(472, 116)
        Me.txt_desi.Name = "txt_desi"
        Me.txt_desi.ReadOnly = True
        Me.txt_desi.Size = New System.Drawing.Size(163, 23)
        Me.txt_desi.TabIndex = 73
        Me.txt_desi.TabStop = False
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Location = New System.Drawing.Point(179, 116)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.ReadOnly = True
        Me.txt_name.Size = New System.Drawing.Size(183, 23)
        Me.txt_name.TabIndex = 72
        Me.txt_name.TabStop = False
        '
        'txt_ot_rate
        '
        Me.txt_ot_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_rate.Location = New System.Drawing.Point(178, 278)
        Me.txt_ot_rate.Name = "txt_ot_rate"
        Me.txt_ot_rate.Size = New System.Drawing.Size(50, 23)
        Me.txt_ot_rate.TabIndex = 4
        Me.txt_ot_rate.Text = "0"
        Me.txt_ot_rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(74, 281)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(49, 15)
        Me.Label44.TabIndex = 109
        Me.Label44.Text = "OT Rate"
        '
        'txt_ot_days
        '
        Me.txt_ot_days.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_days.Location = New System.Drawing.Point(179, 252)
        Me.txt_ot_days.Name = "txt_ot_days"
        Me.txt_ot_days.Size = New System.Drawing.Size(103, 23)
        Me.txt_ot_days.TabIndex = 3
        Me.txt_ot_days.Text = "0"
        Me.txt_ot_days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(75, 255)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 15)
        Me.Label47.TabIndex = 108
        Me.Label47.Text = "OT Days"
        '
        'txt_ot_hour
        '
        Me.txt_ot_hour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_hour.Location = New System.Drawing.Point(179, 226)
        Me.txt_ot_hour.Name = "txt_ot_hour"
        Me.txt_ot_hour.Size = New System.Drawing.Size(103, 23)
        Me.txt_ot_hour.TabIndex = 2
        Me.txt_ot_hour.Text = "1"
        Me.txt_ot_hour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(75, 229)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(58, 15)
        Me.Label42.TabIndex = 104
        Me.Label42.Text = "OT Hours"
        '
        'txt_ot_amt
        '
        Me.txt_ot_amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_amt.Location = New System.Drawing.Point(472, 227)
        Me.txt_ot_amt.Name = "txt_ot_amt"
        Me.txt_ot_amt.ReadOnly = True
        Me.txt_ot_amt.Size = New System.Drawing.Size(103, 23)
        Me.txt_ot_amt.TabIndex = 110
        Me.txt_ot_amt.TabStop = False
        Me.txt_ot_amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(367, 228)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(80, 15)
        Me.Label38.TabIndex = 111
        Me.Label38.Text = "Overtime Amt"
        '
        'txt_esi
        '
        Me.txt_esi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_esi.Location = New System.Drawing.Point(472, 253)
        Me.txt_esi.Name = "txt_esi"
        Me.txt_esi.ReadOnly = True
        Me.txt_esi.Size = New System.Drawing.Size(103, 23)
        Me.txt_esi.TabIndex = 113
        Me.txt_esi.TabStop = False
        Me.txt_esi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(369, 253)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 15)
        Me.Label22.TabIndex = 112
        Me.Label22.Text = "ESI"
        '
        'txt_net_pay
        '
        Me.txt_net_pay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_net_pay.Location = New System.Drawing.Point(472, 279)
        Me.txt_net_pay.Name = "txt_net_pay"
        Me.txt_net_pay.ReadOnly = True
        Me.txt_net_pay.Size = New System.Drawing.Size(103, 23)
        Me.txt_net_pay.TabIndex = 115
        Me.txt_net_pay.TabStop = False
        Me.txt_net_pay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(369, 280)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 15)
        Me.Label18.TabIndex = 114
        Me.Label18.Text = "Net Pay"
        '
        'btn_last
        '
        Me.btn_last.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_last.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_last.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_last.ForeColor = System.Drawing.Color.White
        Me.btn_last.Location = New System.Drawing.Point(574, 59)
        Me.btn_last.Name = "btn_last"
        Me.btn_last.Size = New System.Drawing.Size(35, 28)
        Me.btn_last.TabIndex = 119
        Me.btn_last.TabStop = False
        Me.btn_last.Text = ">|"
        Me.btn_last.UseVisualStyleBackColor = False
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_next.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_next.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.ForeColor = System.Drawing.Color.White
        Me.btn_next.Location = New System.Drawing.Point(540, 59)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(35, 28)
        Me.btn_next.TabIndex = 118
        Me.btn_next.TabStop = False
        Me.btn_next.Text = ">"
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'btn_pre
        '
        Me.btn_pre.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_pre.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_pre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pre.ForeColor = System.Drawing.Color.White
        Me.btn_pre.Location = New System.Drawing.Point(506, 59)
        Me.btn_pre.Name = "btn_pre"
        Me.btn_pre.Size = New System.Drawing.Size(35, 28)
        Me.btn_pre.TabIndex = 117
        Me.btn_pre.TabStop = False
        Me.btn_pre.Text = "<"
        Me.btn_pre.UseVisualStyleBackColor = False
        '
        'btn_first
        '
        Me.btn_first.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_first.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_first.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_first.ForeColor = System.Drawing.Color.White
        Me.btn_first.Location = New System.Drawing.Point(472, 59)
        Me.btn_first.Name = "btn_first"
        Me.btn_first.Size = New System.Drawing.Size(35, 28)
        Me.btn_first.TabIndex = 116
        Me.btn_first.TabStop = False
        Me.btn_first.Text = "|<"
        Me.btn_first.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "delete icon.png")
        Me.ImageList1.Images.SetKeyName(1, "editPNG.png")
        Me.ImageList1.Images.SetKeyName(2, "exit.png")
        Me.ImageList1.Images.SetKeyName(3, "plus png.png")
        Me.ImageList1.Images.SetKeyName(4, "undo icon.png")
        Me.ImageList1.Images.SetKeyName(5, "Save icon PNG.png")
        Me.ImageList1.Images.SetKeyName(6, "mail_find.png")
        Me.ImageList1.Images.SetKeyName(7, "first.png")
        Me.ImageList1.Images.SetKeyName(8, "go_last.png")
        Me.ImageList1.Images.SetKeyName(9, "go_right.png")
        Me.ImageList1.Images.SetKeyName(10, "left.png")
        Me.ImageList1.Images.SetKeyName(11, "pages-brown-icon.png")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_find)
        Me.Panel1.Controls.Add(Me.btn_cancel)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.btn_add)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.btn_delete)
        Me.Panel1.Controls.Add(Me.btn_exit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 327)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(721, 49)
        Me.Panel1.TabIndex = 5
        '
        'lbl_p_no
        '
        Me.lbl_p_no.AutoSize = True
        Me.lbl_p_no.Location = New System.Drawing.Point(652, 11)
        Me.lbl_p_no.Name = "lbl_p_no"
        Me.lbl_p_no.Size = New System.Drawing.Size(50, 15)
        Me.lbl_p_no.TabIndex = 121
        Me.lbl_p_no.Text = "Label30"
        '
        'txt_id
        '
        Me.txt_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_id.Location = New System.Drawing.Point(223, 90)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.ReadOnly = True
        Me.txt_id.Size = New System.Drawing.Size(39, 23)
        Me.txt_id.TabIndex = 122
        Me.txt_id.TabStop = False
        '
        'txt_basic
        '
        Me.txt_basic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_basic.Location = New System.Drawing.Point(179, 169)
        Me.txt_basic.Name = "txt_basic"
        Me.txt_basic.Size = New System.Drawing.Size(134, 23)
        Me.txt_basic.TabIndex = 124
        Me.txt_basic.TabStop = False
        Me.txt_basic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(75, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 15)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = "Basic Salary"
        '
        'txt_da
        '
        Me.txt_da.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_da.Location = New System.Drawing.Point(179, 198)
        Me.txt_da.Name = "txt_da"
        Me.txt_da.ReadOnly = True
        Me.txt_da.Size = New System.Drawing.Size(134, 23)
        Me.txt_da.TabIndex = 126
        Me.txt_da.TabStop = False
        Me.txt_da.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(75, 201)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 15)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "DA"
        '
        'btn_find
        '
        Me.btn_find.BackColor = System.Drawing.Color.Transparent
        Me.btn_find.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_find.ImageKey = "mail_find.png"
        Me.btn_find.ImageList = Me.ImageList1
        Me.btn_find.Location = New System.Drawing.Point(75, 6)
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_find.Size = New System.Drawing.Size(119, 35)
        Me.btn_find.TabIndex = 60
        Me.btn_find.Text = "Select Emp."
        Me.btn_find.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_find.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_cancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.ImageKey = "undo icon.png"
        Me.btn_cancel.ImageList = Me.ImageList1
        Me.btn_cancel.Location = New System.Drawing.Point(194, 6)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_cancel.Size = New System.Drawing.Size(75, 35)
        Me.btn_cancel.TabIndex = 61
        Me.btn_cancel.Text = "&Undo"
        Me.btn_cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.Transparent
        Me.btn_save.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ImageKey = "Save icon PNG.png"
        Me.btn_save.ImageList = Me.ImageList1
        Me.btn_save.Location = New System.Drawing.Point(269, 6)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_save.Size = New System.Drawing.Size(75, 35)
        Me.btn_save.TabIndex = 55
        Me.btn_save.Text = "&Save"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'btn_add
        '
        Me.btn_add.BackColor = System.Drawing.Color.Transparent
        Me.btn_add.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ImageKey = "plus png.png"
        Me.btn_add.ImageList = Me.ImageList1
        Me.btn_add.Location = New System.Drawing.Point(344, 6)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_add.Size = New System.Drawing.Size(75, 35)
        Me.btn_add.TabIndex = 56
        Me.btn_add.Text = "&Add"
        Me.btn_add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_add.UseVisualStyleBackColor = False
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.Transparent
        Me.btn_edit.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.ImageKey = "editPNG.png"
        Me.btn_edit.ImageList = Me.ImageList1
        Me.btn_edit.Location = New System.Drawing.Point(419, 6)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_edit.Size = New System.Drawing.Size(75, 35)
        Me.btn_edit.TabIndex = 57
        Me.btn_edit.Text = "&Edit"
        Me.btn_edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_edit.UseVisualStyleBackColor = False
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.Color.Transparent
        Me.btn_delete.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.ImageKey = "delete icon.png"
        Me.btn_delete.ImageList = Me.ImageList1
        Me.btn_delete.Location = New System.Drawing.Point(494, 6)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_delete.Size = New System.Drawing.Size(75, 35)
        Me.btn_delete.TabIndex = 58
        Me.btn_delete.Text = "&Delete"
        Me.btn_delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'btn_exit
        '
        Me.btn_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_exit.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_exit.ImageKey = "exit.png"
        Me.btn_exit.ImageList = Me.ImageList1
        Me.btn_exit.Location = New System.Drawing.Point(569, 6)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_exit.Size = New System.Drawing.Size(75, 35)
        Me.btn_exit.TabIndex = 59
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(721, 45)
        Me.Panel2.TabIndex = 127
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Cambria", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(4, 8)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(246, 29)
        Me.Label37.TabIndex = 81
        Me.Label37.Text = "Overtime Calculation"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox2.Controls.Add(Me.chk_delete)
        Me.GroupBox2.Controls.Add(Me.chk_update)
        Me.GroupBox2.Controls.Add(Me.chk_insert)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(533, 22)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(9, 9)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Authentication"
        Me.GroupBox2.Visible = False
        '
        'chk_delete
        '
        Me.chk_delete.AutoSize = True
        Me.chk_delete.Location = New System.Drawing.Point(79, 20)
        Me.chk_delete.Name = "chk_delete"
        Me.chk_delete.Size = New System.Drawing.Size(68, 20)
        Me.chk_delete.TabIndex = 7
        Me.chk_delete.Text = "Delete"
        Me.chk_delete.UseVisualStyleBackColor = True
        '
        'chk_update
        '
        Me.chk_update.AutoSize = True
        Me.chk_update.Location = New System.Drawing.Point(157, 20)
        Me.chk_update.Name = "chk_update"
        Me.chk_update.Size = New System.Drawing.Size(72, 20)
        Me.chk_update.TabIndex = 8
        Me.chk_update.Text = "Update"
        Me.chk_update.UseVisualStyleBackColor = True
        '
        'chk_insert
        '
        Me.chk_insert.AutoSize = True
        Me.chk_insert.Location = New System.Drawing.Point(11, 20)
        Me.chk_insert.Name = "chk_insert"
        Me.chk_insert.Size = New System.Drawing.Size(62, 20)
        Me.chk_insert.TabIndex = 6
        Me.chk_insert.Text = "Insert"
        Me.chk_insert.UseVisualStyleBackColor = True
        '
        'overtime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(721, 376)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txt_da)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_emp_code)
        Me.Controls.Add(Me.txt_basic)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txt_id)
        Me.Controls.Add(Me.lbl_p_no)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_last)
        Me.Controls.Add(Me.btn_next)
        Me.Controls.Add(Me.btn_pre)
        Me.Controls.Add(Me.btn_first)
        Me.Controls.Add(Me.txt_net_pay)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txt_esi)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txt_ot_amt)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txt_ot_rate)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.txt_ot_days)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txt_ot_hour)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.cmb_month)
        Me.Controls.Add(Me.txt_emp_id)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lbl_days)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_dept)
        Me.Controls.Add(Me.txt_f_name)
        Me.Controls.Add(Me.txt_desi)
        Me.Controls.Add(Me.txt_name)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "overtime"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Overtime Calculation"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_emp_code As System.Windows.Forms.TextBox
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents txt_emp_id As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lbl_days As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_dept As System.Windows.Forms.TextBox
    Friend WithEvents txt_f_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_desi As System.Windows.Forms.TextBox
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_ot_rate As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txt_ot_days As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txt_ot_hour As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txt_ot_amt As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txt_esi As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txt_net_pay As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btn_last As System.Windows.Forms.Button
    Friend WithEvents btn_next As System.Windows.Forms.Button
    Friend WithEvents btn_pre As System.Windows.Forms.Button
    Friend WithEvents btn_first As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_find As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents lbl_p_no As System.Windows.Forms.Label
    Friend WithEvents txt_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_basic As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_da As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_delete As System.Windows.Forms.CheckBox
    Friend WithEvents chk_update As System.Windows.Forms.CheckBox
    Friend WithEvents chk_insert As System.Windows.Forms.CheckBox
End Class
