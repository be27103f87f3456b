Partial Class employee_detail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(employee_detail))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_find = New System.Windows.Forms.Button
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.btn_add = New System.Windows.Forms.Button
        Me.btn_edit = New System.Windows.Forms.Button
        Me.btn_delete = New System.Windows.Forms.Button
        Me.btn_save = New System.Windows.Forms.Button
        Me.btn_exit = New System.Windows.Forms.Button
        Me.btn_last = New System.Windows.Forms.Button
        Me.btn_next = New System.Windows.Forms.Button
        Me.btn_pre = New System.Windows.Forms.Button
        Me.btn_first = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.pnl2 = New System.Windows.Forms.Panel
        Me.dtg_deduc = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.pnl1 = New System.Windows.Forms.Panel
        Me.dtg_allow = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmb_pay_mode = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txt_stop_sal_reason = New System.Windows.Forms.TextBox
        Me.chk_stop_salary = New System.Windows.Forms.CheckBox
        Me.txt_daily_wages = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.chk_epf_ded_no_pen_fund = New System.Windows.Forms.CheckBox
        Me.chk_epf_covid_sch = New System.Windows.Forms.CheckBox
        Me.txt_insurance_no = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.dt_doj_esi = New System.Windows.Forms.MaskedTextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.cmb_professional_tax = New System.Windows.Forms.ComboBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.lbl_refresh = New System.Windows.Forms.LinkLabel
        Me.txt_tds_doj = New System.Windows.Forms.MaskedTextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.cmb_level = New System.Windows.Forms.ComboBox
        Me.btn_level = New System.Windows.Forms.Button
        Me.lbl_leave_date = New System.Windows.Forms.Label
        Me.txt_leave_reson = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.cmb_branch = New System.Windows.Forms.ComboBox
        Me.btn_batch = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.txt_time_from = New System.Windows.Forms.MaskedTextBox
        Me.txt_time_to = New System.Windows.Forms.MaskedTextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.PIC = New System.Windows.Forms.PictureBox
        Me.txt_contact = New System.Windows.Forms.TextBox
        Me.txt_email = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txt_emg_cont = New System.Windows.Forms.TextBox
        Me.txt_blood = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.cmb_station = New System.Windows.Forms.ComboBox
        Me.btn_station = New System.Windows.Forms.Button
        Me.txt_tds_prev = New System.Windows.Forms.TextBox
        Me.txt_basic_prev = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.cmb_nominee = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_promotion2 = New System.Windows.Forms.MaskedTextBox
        Me.txt_promotion1 = New System.Windows.Forms.MaskedTextBox
        Me.txt_doc = New System.Windows.Forms.MaskedTextBox
        Me.cmb_rel = New System.Windows.Forms.ComboBox
        Me.chk_da = New System.Windows.Forms.CheckBox
        Me.chk_esi_gross = New System.Windows.Forms.CheckBox
        Me.txt_emp_code = New System.Windows.Forms.TextBox
        Me.txt_ctc = New System.Windows.Forms.TextBox
        Me.txt_emp_name = New System.Windows.Forms.TextBox
        Me.txt_t_address = New System.Windows.Forms.TextBox
        Me.txt_p_address = New System.Windows.Forms.TextBox
        Me.txt_basic = New System.Windows.Forms.TextBox
        Me.txt_f_name = New System.Windows.Forms.TextBox
        Me.txt_m_name = New System.Windows.Forms.TextBox
        Me.txt_city = New System.Windows.Forms.TextBox
        Me.txt_pan = New System.Windows.Forms.TextBox
        Me.txt_epf = New System.Windows.Forms.TextBox
        Me.txt_esi = New System.Windows.Forms.TextBox
        Me.txt_id = New System.Windows.Forms.TextBox
        Me.txt_emp_id = New System.Windows.Forms.TextBox
        Me.lbl_p_no = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.chk_cut_basic = New System.Windows.Forms.CheckBox
        Me.lbl_ctc = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.cmb_cate = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmb_leave_reson = New System.Windows.Forms.ComboBox
        Me.lbl_r = New System.Windows.Forms.Label
        Me.dt_leave = New System.Windows.Forms.MaskedTextBox
        Me.dt_doj = New System.Windows.Forms.MaskedTextBox
        Me.dt_dob = New System.Windows.Forms.MaskedTextBox
        Me.chk_esi = New System.Windows.Forms.CheckBox
        Me.chk_epf = New System.Windows.Forms.CheckBox
        Me.cmb_reason = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.chk_leave = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmb_status = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmb_state = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btn_dept = New System.Windows.Forms.Button
        Me.cmb_sex = New System.Windows.Forms.ComboBox
        Me.cmb_desi = New System.Windows.Forms.ComboBox
        Me.btn_desi = New System.Windows.Forms.Button
        Me.cmb_dept = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label70 = New System.Windows.Forms.Label
        Me.txt_branch_add = New System.Windows.Forms.TextBox
        Me.txt_bank = New System.Windows.Forms.TextBox
        Me.txt_branch = New System.Windows.Forms.TextBox
        Me.txt_acc_no = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txt_bank_ifs = New System.Windows.Forms.TextBox
        Me.txt_tmp_name = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txt_exp = New System.Windows.Forms.MaskedTextBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.cmb_phy_handi = New System.Windows.Forms.ComboBox
        Me.chk_handicaped = New System.Windows.Forms.CheckBox
        Me.cmb_education = New System.Windows.Forms.ComboBox
        Me.cmb_doc_type = New System.Windows.Forms.ComboBox
        Me.txt_uan = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txt_pin = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txt_doc_no = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dtg_80c = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmb_disability_80dd = New System.Windows.Forms.ComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txt_exempt_80dd = New System.Windows.Forms.TextBox
        Me.txt_expenditure = New System.Windows.Forms.TextBox
        Me.lbl_desc_80dd = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txt_amt_dep = New System.Windows.Forms.TextBox
        Me.txt_id_80dd = New System.Windows.Forms.TextBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.lbl_desc_80u = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.txt_exempt_80u = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.cmb_qual_80u = New System.Windows.Forms.ComboBox
        Me.cmb_disability_80u = New System.Windows.Forms.ComboBox
        Me.txt_id_80u = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.pnl2.SuspendLayout()
        CType(Me.dtg_deduc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.pnl1.SuspendLayout()
        CType(Me.dtg_allow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PIC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dtg_80c, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btn_find)
        Me.Panel1.Controls.Add(Me.btn_cancel)
        Me.Panel1.Controls.Add(Me.btn_add)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.btn_delete)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.btn_exit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 573)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1081, 52)
        Me.Panel1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageKey = "excel.png"
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(586, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Button1.Size = New System.Drawing.Size(80, 38)
        Me.Button1.TabIndex = 47
        Me.Button1.TabStop = False
        Me.Button1.Text = "Export"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.ImageList1.Images.SetKeyName(12, "excel.png")
        '
        'btn_find
        '
        Me.btn_find.BackColor = System.Drawing.Color.Transparent
        Me.btn_find.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_find.ImageKey = "mail_find.png"
        Me.btn_find.ImageList = Me.ImageList1
        Me.btn_find.Location = New System.Drawing.Point(100, 6)
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_find.Size = New System.Drawing.Size(80, 38)
        Me.btn_find.TabIndex = 35
        Me.btn_find.Text = "&Find"
        Me.btn_find.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_find.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_cancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.ImageKey = "undo icon.png"
        Me.btn_cancel.ImageList = Me.ImageList1
        Me.btn_cancel.Location = New System.Drawing.Point(262, 6)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_cancel.Size = New System.Drawing.Size(80, 38)
        Me.btn_cancel.TabIndex = 30
        Me.btn_cancel.Text = "&Undo"
        Me.btn_cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_add
        '
        Me.btn_add.BackColor = System.Drawing.Color.Transparent
        Me.btn_add.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ImageKey = "plus png.png"
        Me.btn_add.ImageList = Me.ImageList1
        Me.btn_add.Location = New System.Drawing.Point(343, 6)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_add.Size = New System.Drawing.Size(80, 38)
        Me.btn_add.TabIndex = 31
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
        Me.btn_edit.Location = New System.Drawing.Point(424, 6)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_edit.Size = New System.Drawing.Size(80, 38)
        Me.btn_edit.TabIndex = 32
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
        Me.btn_delete.Location = New System.Drawing.Point(505, 6)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_delete.Size = New System.Drawing.Size(80, 38)
        Me.btn_delete.TabIndex = 33
        Me.btn_delete.Text = "&Delete"
        Me.btn_delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.Transparent
        Me.btn_save.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ImageKey = "Save icon PNG.png"
        Me.btn_save.ImageList = Me.ImageList1
        Me.btn_save.Location = New System.Drawing.Point(181, 6)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_save.Size = New System.Drawing.Size(80, 38)
        Me.btn_save.TabIndex = 0
        Me.btn_save.Text = "&Save"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'btn_exit
        '
        Me.btn_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_exit.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_exit.ImageKey = "exit.png"
        Me.btn_exit.ImageList = Me.ImageList1
        Me.btn_exit.Location = New System.Drawing.Point(667, 6)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_exit.Size = New System.Drawing.Size(80, 38)
        Me.btn_exit.TabIndex = 34
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'btn_last
        '
        Me.btn_last.BackColor = System.Drawing.Color.Transparent
        Me.btn_last.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_last.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_last.ImageKey = "go_last.png"
        Me.btn_last.Location = New System.Drawing.Point(738, 9)
        Me.btn_last.Name = "btn_last"
        Me.btn_last.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_last.Size = New System.Drawing.Size(63, 28)
        Me.btn_last.TabIndex = 39
        Me.btn_last.Text = "Last"
        Me.btn_last.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_last.UseVisualStyleBackColor = False
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.Color.Transparent
        Me.btn_next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_next.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.ImageKey = "go_right.png"
        Me.btn_next.Location = New System.Drawing.Point(675, 9)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_next.Size = New System.Drawing.Size(63, 28)
        Me.btn_next.TabIndex = 38
        Me.btn_next.Text = "Next"
        Me.btn_next.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'btn_pre
        '
        Me.btn_pre.BackColor = System.Drawing.Color.Transparent
        Me.btn_pre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pre.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pre.ImageKey = "left.png"
        Me.btn_pre.Location = New System.Drawing.Point(612, 9)
        Me.btn_pre.Name = "btn_pre"
        Me.btn_pre.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_pre.Size = New System.Drawing.Size(63, 28)
        Me.btn_pre.TabIndex = 37
        Me.btn_pre.Text = "Prev"
        Me.btn_pre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_pre.UseVisualStyleBackColor = False
        '
        'btn_first
        '
        Me.btn_first.BackColor = System.Drawing.Color.Transparent
        Me.btn_first.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_first.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_first.ImageKey = "first.png"
        Me.btn_first.Location = New System.Drawing.Point(549, 9)
        Me.btn_first.Name = "btn_first"
        Me.btn_first.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_first.Size = New System.Drawing.Size(63, 28)
        Me.btn_first.TabIndex = 36
        Me.btn_first.Text = "First"
        Me.btn_first.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_first.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.btn_last)
        Me.Panel2.Controls.Add(Me.btn_first)
        Me.Panel2.Controls.Add(Me.btn_next)
        Me.Panel2.Controls.Add(Me.btn_pre)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1081, 49)
        Me.Panel2.TabIndex = 2
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Cambria", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(12, 6)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(243, 34)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "Employee Master"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pnl2)
        Me.TabPage3.Controls.Add(Me.pnl1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1073, 496)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Allownces"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl2.Controls.Add(Me.dtg_deduc)
        Me.pnl2.Controls.Add(Me.Panel8)
        Me.pnl2.Location = New System.Drawing.Point(399, 26)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(316, 363)
        Me.pnl2.TabIndex = 88
        '
        'dtg_deduc
        '
        Me.dtg_deduc.AllowUserToAddRows = False
        Me.dtg_deduc.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_deduc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_deduc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtg_deduc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_deduc.ColumnHeadersVisible = False
        Me.dtg_deduc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.dtg_deduc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg_deduc.Location = New System.Drawing.Point(0, 26)
        Me.dtg_deduc.MultiSelect = False
        Me.dtg_deduc.Name = "dtg_deduc"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_deduc.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtg_deduc.RowHeadersVisible = False
        Me.dtg_deduc.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_deduc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_deduc.Size = New System.Drawing.Size(314, 335)
        Me.dtg_deduc.TabIndex = 0
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Deduction Name"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn5.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(314, 26)
        Me.Panel8.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(2, 1)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(114, 20)
        Me.Label30.TabIndex = 104
        Me.Label30.Text = "DEDUCTIONS"
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl1.Controls.Add(Me.dtg_allow)
        Me.pnl1.Controls.Add(Me.Panel6)
        Me.pnl1.Location = New System.Drawing.Point(57, 26)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(306, 364)
        Me.pnl1.TabIndex = 87
        '
        'dtg_allow
        '
        Me.dtg_allow.AllowUserToAddRows = False
        Me.dtg_allow.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_allow.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_allow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtg_allow.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_allow.ColumnHeadersVisible = False
        Me.dtg_allow.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dtg_allow.Location = New System.Drawing.Point(1, 26)
        Me.dtg_allow.MultiSelect = False
        Me.dtg_allow.Name = "dtg_allow"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_allow.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtg_allow.RowHeadersVisible = False
        Me.dtg_allow.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_allow.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_allow.Size = New System.Drawing.Size(304, 336)
        Me.dtg_allow.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "id"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Allowance Name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(304, 26)
        Me.Panel6.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(2, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(117, 20)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "ALLOWANCES"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage2.Controls.Add(Me.cmb_pay_mode)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1073, 496)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bank Details"
        '
        'cmb_pay_mode
        '
        Me.cmb_pay_mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_pay_mode.FormattingEnabled = True
        Me.cmb_pay_mode.Items.AddRange(New Object() {"-- Select Any --", "A/c Trf.", "By Cash", "By Cheque", "Hold"})
        Me.cmb_pay_mode.Location = New System.Drawing.Point(407, 214)
        Me.cmb_pay_mode.Name = "cmb_pay_mode"
        Me.cmb_pay_mode.Size = New System.Drawing.Size(175, 23)
        Me.cmb_pay_mode.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(226, 217)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Payment Mode"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.txt_stop_sal_reason)
        Me.TabPage1.Controls.Add(Me.chk_stop_salary)
        Me.TabPage1.Controls.Add(Me.txt_daily_wages)
        Me.TabPage1.Controls.Add(Me.Label83)
        Me.TabPage1.Controls.Add(Me.chk_epf_ded_no_pen_fund)
        Me.TabPage1.Controls.Add(Me.chk_epf_covid_sch)
        Me.TabPage1.Controls.Add(Me.txt_insurance_no)
        Me.TabPage1.Controls.Add(Me.Label82)
        Me.TabPage1.Controls.Add(Me.Label81)
        Me.TabPage1.Controls.Add(Me.dt_doj_esi)
        Me.TabPage1.Controls.Add(Me.Label80)
        Me.TabPage1.Controls.Add(Me.cmb_professional_tax)
        Me.TabPage1.Controls.Add(Me.Label79)
        Me.TabPage1.Controls.Add(Me.lbl_refresh)
        Me.TabPage1.Controls.Add(Me.txt_tds_doj)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.cmb_level)
        Me.TabPage1.Controls.Add(Me.btn_level)
        Me.TabPage1.Controls.Add(Me.lbl_leave_date)
        Me.TabPage1.Controls.Add(Me.txt_leave_reson)
        Me.TabPage1.Controls.Add(Me.Label69)
        Me.TabPage1.Controls.Add(Me.cmb_branch)
        Me.TabPage1.Controls.Add(Me.btn_batch)
        Me.TabPage1.Controls.Add(Me.Label67)
        Me.TabPage1.Controls.Add(Me.Label66)
        Me.TabPage1.Controls.Add(Me.txt_time_from)
        Me.TabPage1.Controls.Add(Me.txt_time_to)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.PIC)
        Me.TabPage1.Controls.Add(Me.txt_contact)
        Me.TabPage1.Controls.Add(Me.txt_email)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txt_emg_cont)
        Me.TabPage1.Controls.Add(Me.txt_blood)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.Label65)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.cmb_station)
        Me.TabPage1.Controls.Add(Me.btn_station)
        Me.TabPage1.Controls.Add(Me.txt_tds_prev)
        Me.TabPage1.Controls.Add(Me.txt_basic_prev)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.cmb_nominee)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txt_promotion2)
        Me.TabPage1.Controls.Add(Me.txt_promotion1)
        Me.TabPage1.Controls.Add(Me.txt_doc)
        Me.TabPage1.Controls.Add(Me.cmb_rel)
        Me.TabPage1.Controls.Add(Me.chk_da)
        Me.TabPage1.Controls.Add(Me.chk_esi_gross)
        Me.TabPage1.Controls.Add(Me.txt_emp_code)
        Me.TabPage1.Controls.Add(Me.txt_ctc)
        Me.TabPage1.Controls.Add(Me.txt_emp_name)
        Me.TabPage1.Controls.Add(Me.txt_t_address)
        Me.TabPage1.Controls.Add(Me.txt_p_address)
        Me.TabPage1.Controls.Add(Me.txt_basic)
        Me.TabPage1.Controls.Add(Me.txt_f_name)
        Me.TabPage1.Controls.Add(Me.txt_m_name)
        Me.TabPage1.Controls.Add(Me.txt_city)
        Me.TabPage1.Controls.Add(Me.txt_pan)
        Me.TabPage1.Controls.Add(Me.txt_epf)
        Me.TabPage1.Controls.Add(Me.txt_esi)
        Me.TabPage1.Controls.Add(Me.txt_id)
        Me.TabPage1.Controls.Add(Me.txt_emp_id)
        Me.TabPage1.Controls.Add(Me.lbl_p_no)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.chk_cut_basic)
        Me.TabPage1.Controls.Add(Me.lbl_ctc)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.cmb_cate)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.cmb_leave_reson)
        Me.TabPage1.Controls.Add(Me.lbl_r)
        Me.TabPage1.Controls.Add(Me.dt_leave)
        Me.TabPage1.Controls.Add(Me.dt_doj)
        Me.TabPage1.Controls.Add(Me.dt_dob)
        Me.TabPage1.Controls.Add(Me.chk_esi)
        Me.TabPage1.Controls.Add(Me.chk_epf)
        Me.TabPage1.Controls.Add(Me.cmb_reason)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.chk_leave)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.cmb_status)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.cmb_state)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.btn_dept)
        Me.TabPage1.Controls.Add(Me.cmb_sex)
        Me.TabPage1.Controls.Add(Me.cmb_desi)
        Me.TabPage1.Controls.Add(Me.btn_desi)
        Me.TabPage1.Controls.Add(Me.cmb_dept)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1073, 496)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic Details"
        '
        'txt_stop_sal_reason
        '
        Me.txt_stop_sal_reason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_stop_sal_reason.Location = New System.Drawing.Point(893, 464)
        Me.txt_stop_sal_reason.Name = "txt_stop_sal_reason"
        Me.txt_stop_sal_reason.Size = New System.Drawing.Size(122, 23)
        Me.txt_stop_sal_reason.TabIndex = 95
        '
        'chk_stop_salary
        '
        Me.chk_stop_salary.AutoSize = True
        Me.chk_stop_salary.BackColor = System.Drawing.Color.Transparent
        Me.chk_stop_salary.Location = New System.Drawing.Point(799, 466)
        Me.chk_stop_salary.Name = "chk_stop_salary"
        Me.chk_stop_salary.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_stop_salary.Size = New System.Drawing.Size(88, 19)
        Me.chk_stop_salary.TabIndex = 94
        Me.chk_stop_salary.Text = "Stop Salary"
        Me.chk_stop_salary.UseVisualStyleBackColor = False
        '
        'txt_daily_wages
        '
        Me.txt_daily_wages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_daily_wages.Location = New System.Drawing.Point(842, 403)
        Me.txt_daily_wages.Name = "txt_daily_wages"
        Me.txt_daily_wages.Size = New System.Drawing.Size(173, 23)
        Me.txt_daily_wages.TabIndex = 92
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Location = New System.Drawing.Point(753, 408)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(76, 15)
        Me.Label83.TabIndex = 93
        Me.Label83.Text = "Daily Wages"
        '
        'chk_epf_ded_no_pen_fund
        '
        Me.chk_epf_ded_no_pen_fund.AutoSize = True
        Me.chk_epf_ded_no_pen_fund.BackColor = System.Drawing.Color.Transparent
        Me.chk_epf_ded_no_pen_fund.Location = New System.Drawing.Point(684, 426)
        Me.chk_epf_ded_no_pen_fund.Name = "chk_epf_ded_no_pen_fund"
        Me.chk_epf_ded_no_pen_fund.Size = New System.Drawing.Size(244, 19)
        Me.chk_epf_ded_no_pen_fund.TabIndex = 91
        Me.chk_epf_ded_no_pen_fund.Text = "No EPF Deduction in Pension Fund(8.33)"
        Me.chk_epf_ded_no_pen_fund.UseVisualStyleBackColor = False
        '
        'chk_epf_covid_sch
        '
        Me.chk_epf_covid_sch.AutoSize = True
        Me.chk_epf_covid_sch.BackColor = System.Drawing.Color.Transparent
        Me.chk_epf_covid_sch.Location = New System.Drawing.Point(635, 468)
        Me.chk_epf_covid_sch.Name = "chk_epf_covid_sch"
        Me.chk_epf_covid_sch.Size = New System.Drawing.Size(123, 19)
        Me.chk_epf_covid_sch.TabIndex = 90
        Me.chk_epf_covid_sch.Text = "EPF Covid Scheme"
        Me.chk_epf_covid_sch.UseVisualStyleBackColor = False
        '
        'txt_insurance_no
        '
        Me.txt_insurance_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_insurance_no.Location = New System.Drawing.Point(842, 377)
        Me.txt_insurance_no.Name = "txt_insurance_no"
        Me.txt_insurance_no.Size = New System.Drawing.Size(173, 23)
        Me.txt_insurance_no.TabIndex = 42
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Location = New System.Drawing.Point(753, 382)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(80, 15)
        Me.Label82.TabIndex = 89
        Me.Label82.Text = "Insurance No"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Location = New System.Drawing.Point(274, 361)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(31, 15)
        Me.Label81.TabIndex = 87
        Me.Label81.Text = "(ESI)"
        '
        'dt_doj_esi
        '
        Me.dt_doj_esi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dt_doj_esi.Location = New System.Drawing.Point(308, 359)
        Me.dt_doj_esi.Mask = "00/00/0000"
        Me.dt_doj_esi.Name = "dt_doj_esi"
        Me.dt_doj_esi.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dt_doj_esi.Size = New System.Drawing.Size(77, 23)
        Me.dt_doj_esi.TabIndex = 14
        Me.dt_doj_esi.ValidatingType = GetType(Date)
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Location = New System.Drawing.Point(142, 361)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(34, 15)
        Me.Label80.TabIndex = 85
        Me.Label80.Text = "(EPF)"
        '
        'cmb_professional_tax
        '
        Me.cmb_professional_tax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_professional_tax.FormattingEnabled = True
        Me.cmb_professional_tax.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmb_professional_tax.Location = New System.Drawing.Point(526, 380)
        Me.cmb_professional_tax.Name = "cmb_professional_tax"
        Me.cmb_professional_tax.Size = New System.Drawing.Size(175, 23)
        Me.cmb_professional_tax.TabIndex = 83
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Location = New System.Drawing.Point(360, 385)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(160, 15)
        Me.Label79.TabIndex = 84
        Me.Label79.Text = "Professional Tax Applicable"
        '
        'lbl_refresh
        '
        Me.lbl_refresh.AutoSize = True
        Me.lbl_refresh.Location = New System.Drawing.Point(975, 165)
        Me.lbl_refresh.Name = "lbl_refresh"
        Me.lbl_refresh.Size = New System.Drawing.Size(48, 15)
        Me.lbl_refresh.TabIndex = 82
        Me.lbl_refresh.TabStop = True
        Me.lbl_refresh.Text = "Refresh"
        '
        'txt_tds_doj
        '
        Me.txt_tds_doj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tds_doj.Location = New System.Drawing.Point(610, 63)
        Me.txt_tds_doj.Mask = "00/00/0000"
        Me.txt_tds_doj.Name = "txt_tds_doj"
        Me.txt_tds_doj.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_tds_doj.Size = New System.Drawing.Size(89, 23)
        Me.txt_tds_doj.TabIndex = 23
        Me.txt_tds_doj.ValidatingType = GetType(Date)
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(410, 249)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(34, 15)
        Me.Label68.TabIndex = 79
        Me.Label68.Text = "Level"
        '
        'cmb_level
        '
        Me.cmb_level.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_level.FormattingEnabled = True
        Me.cmb_level.Location = New System.Drawing.Point(525, 246)
        Me.cmb_level.Name = "cmb_level"
        Me.cmb_level.Size = New System.Drawing.Size(174, 23)
        Me.cmb_level.TabIndex = 30
        '
        'btn_level
        '
        Me.btn_level.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_level.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_level.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_level.ForeColor = System.Drawing.Color.White
        Me.btn_level.Location = New System.Drawing.Point(706, 243)
        Me.btn_level.Name = "btn_level"
        Me.btn_level.Size = New System.Drawing.Size(39, 26)
        Me.btn_level.TabIndex = 80
        Me.btn_level.TabStop = False
        Me.btn_level.Text = "+"
        Me.btn_level.UseVisualStyleBackColor = False
        '
        'lbl_leave_date
        '
        Me.lbl_leave_date.AutoSize = True
        Me.lbl_leave_date.BackColor = System.Drawing.Color.Transparent
        Me.lbl_leave_date.Location = New System.Drawing.Point(37, 472)
        Me.lbl_leave_date.Name = "lbl_leave_date"
        Me.lbl_leave_date.Size = New System.Drawing.Size(91, 15)
        Me.lbl_leave_date.TabIndex = 78
        Me.lbl_leave_date.Text = "Leaving Reason"
        '
        'txt_leave_reson
        '
        Me.txt_leave_reson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_leave_reson.Location = New System.Drawing.Point(182, 467)
        Me.txt_leave_reson.Name = "txt_leave_reson"
        Me.txt_leave_reson.Size = New System.Drawing.Size(175, 23)
        Me.txt_leave_reson.TabIndex = 19
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Location = New System.Drawing.Point(410, 168)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(46, 15)
        Me.Label69.TabIndex = 75
        Me.Label69.Text = "Branch"
        '
        'cmb_branch
        '
        Me.cmb_branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_branch.FormattingEnabled = True
        Me.cmb_branch.Location = New System.Drawing.Point(524, 165)
        Me.cmb_branch.Name = "cmb_branch"
        Me.cmb_branch.Size = New System.Drawing.Size(175, 23)
        Me.cmb_branch.TabIndex = 27
        '
        'btn_batch
        '
        Me.btn_batch.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_batch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_batch.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_batch.ForeColor = System.Drawing.Color.White
        Me.btn_batch.Location = New System.Drawing.Point(707, 162)
        Me.btn_batch.Name = "btn_batch"
        Me.btn_batch.Size = New System.Drawing.Size(39, 26)
        Me.btn_batch.TabIndex = 76
        Me.btn_batch.TabStop = False
        Me.btn_batch.Text = "+"
        Me.btn_batch.UseVisualStyleBackColor = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(918, 223)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(19, 15)
        Me.Label67.TabIndex = 72
        Me.Label67.Text = "To"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Location = New System.Drawing.Point(753, 223)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(72, 15)
        Me.Label66.TabIndex = 72
        Me.Label66.Text = "Shift Timing"
        '
        'txt_time_from
        '
        Me.txt_time_from.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_time_from.Location = New System.Drawing.Point(842, 219)
        Me.txt_time_from.Mask = "90:00"
        Me.txt_time_from.Name = "txt_time_from"
        Me.txt_time_from.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_time_from.Size = New System.Drawing.Size(72, 23)
        Me.txt_time_from.TabIndex = 35
        Me.txt_time_from.ValidatingType = GetType(Date)
        '
        'txt_time_to
        '
        Me.txt_time_to.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_time_to.Location = New System.Drawing.Point(945, 219)
        Me.txt_time_to.Mask = "90:00"
        Me.txt_time_to.Name = "txt_time_to"
        Me.txt_time_to.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_time_to.Size = New System.Drawing.Size(70, 23)
        Me.txt_time_to.TabIndex = 36
        Me.txt_time_to.ValidatingType = GetType(Date)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(880, 165)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(89, 15)
        Me.LinkLabel1.TabIndex = 69
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Browse Picture"
        '
        'PIC
        '
        Me.PIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC.Location = New System.Drawing.Point(883, 15)
        Me.PIC.Name = "PIC"
        Me.PIC.Size = New System.Drawing.Size(132, 147)
        Me.PIC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PIC.TabIndex = 68
        Me.PIC.TabStop = False
        '
        'txt_contact
        '
        Me.txt_contact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_contact.Location = New System.Drawing.Point(842, 323)
        Me.txt_contact.Name = "txt_contact"
        Me.txt_contact.Size = New System.Drawing.Size(173, 23)
        Me.txt_contact.TabIndex = 40
        '
        'txt_email
        '
        Me.txt_email.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_email.Location = New System.Drawing.Point(842, 298)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(173, 23)
        Me.txt_email.TabIndex = 39
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(753, 328)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 15)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "Mobile No."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(753, 304)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 15)
        Me.Label22.TabIndex = 66
        Me.Label22.Text = "Email Id"
        '
        'txt_emg_cont
        '
        Me.txt_emg_cont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emg_cont.Location = New System.Drawing.Point(842, 349)
        Me.txt_emg_cont.Name = "txt_emg_cont"
        Me.txt_emg_cont.Size = New System.Drawing.Size(173, 23)
        Me.txt_emg_cont.TabIndex = 41
        '
        'txt_blood
        '
        Me.txt_blood.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_blood.Location = New System.Drawing.Point(842, 272)
        Me.txt_blood.Name = "txt_blood"
        Me.txt_blood.Size = New System.Drawing.Size(173, 23)
        Me.txt_blood.TabIndex = 38
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(753, 276)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(76, 15)
        Me.Label64.TabIndex = 60
        Me.Label64.Text = "Blood Group"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(753, 354)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(86, 15)
        Me.Label65.TabIndex = 63
        Me.Label65.Text = "Emerg Cont No"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(753, 251)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(45, 15)
        Me.Label62.TabIndex = 57
        Me.Label62.Text = "Station"
        '
        'cmb_station
        '
        Me.cmb_station.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_station.FormattingEnabled = True
        Me.cmb_station.Location = New System.Drawing.Point(842, 246)
        Me.cmb_station.Name = "cmb_station"
        Me.cmb_station.Size = New System.Drawing.Size(174, 23)
        Me.cmb_station.TabIndex = 37
        '
        'btn_station
        '
        Me.btn_station.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_station.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_station.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_station.ForeColor = System.Drawing.Color.White
        Me.btn_station.Location = New System.Drawing.Point(1020, 244)
        Me.btn_station.Name = "btn_station"
        Me.btn_station.Size = New System.Drawing.Size(39, 26)
        Me.btn_station.TabIndex = 58
        Me.btn_station.TabStop = False
        Me.btn_station.Text = "+"
        Me.btn_station.UseVisualStyleBackColor = False
        '
        'txt_tds_prev
        '
        Me.txt_tds_prev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tds_prev.Location = New System.Drawing.Point(525, 63)
        Me.txt_tds_prev.Name = "txt_tds_prev"
        Me.txt_tds_prev.Size = New System.Drawing.Size(80, 23)
        Me.txt_tds_prev.TabIndex = 22
        '
        'txt_basic_prev
        '
        Me.txt_basic_prev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_basic_prev.Location = New System.Drawing.Point(525, 38)
        Me.txt_basic_prev.MaxLength = 10
        Me.txt_basic_prev.Name = "txt_basic_prev"
        Me.txt_basic_prev.Size = New System.Drawing.Size(175, 23)
        Me.txt_basic_prev.TabIndex = 21
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(411, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(76, 15)
        Me.Label41.TabIndex = 55
        Me.Label41.Text = "Previous Tds"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(411, 40)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(88, 15)
        Me.Label61.TabIndex = 56
        Me.Label61.Text = "Previous Basic"
        '
        'cmb_nominee
        '
        Me.cmb_nominee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_nominee.FormattingEnabled = True
        Me.cmb_nominee.Items.AddRange(New Object() {"-- Select Any --", "Staff", "Worker"})
        Me.cmb_nominee.Location = New System.Drawing.Point(182, 112)
        Me.cmb_nominee.Name = "cmb_nominee"
        Me.cmb_nominee.Size = New System.Drawing.Size(175, 23)
        Me.cmb_nominee.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(358, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(39, 26)
        Me.Button2.TabIndex = 9
        Me.Button2.TabStop = False
        Me.Button2.Text = "+"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(36, 115)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 15)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "Nominee Name"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Location = New System.Drawing.Point(37, 416)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(106, 15)
        Me.Label75.TabIndex = 51
        Me.Label75.Text = "Date of Promotion"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(37, 390)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 15)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "Date of Confirmation"
        '
        'txt_promotion2
        '
        Me.txt_promotion2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_promotion2.Location = New System.Drawing.Point(285, 416)
        Me.txt_promotion2.Mask = "00/00/0000"
        Me.txt_promotion2.Name = "txt_promotion2"
        Me.txt_promotion2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_promotion2.Size = New System.Drawing.Size(100, 23)
        Me.txt_promotion2.TabIndex = 17
        Me.txt_promotion2.ValidatingType = GetType(Date)
        '
        'txt_promotion1
        '
        Me.txt_promotion1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_promotion1.Location = New System.Drawing.Point(182, 414)
        Me.txt_promotion1.Mask = "00/00/0000"
        Me.txt_promotion1.Name = "txt_promotion1"
        Me.txt_promotion1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_promotion1.Size = New System.Drawing.Size(100, 23)
        Me.txt_promotion1.TabIndex = 16
        Me.txt_promotion1.ValidatingType = GetType(Date)
        '
        'txt_doc
        '
        Me.txt_doc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_doc.Location = New System.Drawing.Point(182, 388)
        Me.txt_doc.Mask = "00/00/0000"
        Me.txt_doc.Name = "txt_doc"
        Me.txt_doc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_doc.Size = New System.Drawing.Size(100, 23)
        Me.txt_doc.TabIndex = 15
        Me.txt_doc.ValidatingType = GetType(Date)
        '
        'cmb_rel
        '
        Me.cmb_rel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_rel.FormattingEnabled = True
        Me.cmb_rel.Items.AddRange(New Object() {"F", "S"})
        Me.cmb_rel.Location = New System.Drawing.Point(182, 61)
        Me.cmb_rel.Name = "cmb_rel"
        Me.cmb_rel.Size = New System.Drawing.Size(41, 23)
        Me.cmb_rel.TabIndex = 2
        '
        'chk_da
        '
        Me.chk_da.AutoSize = True
        Me.chk_da.BackColor = System.Drawing.Color.Transparent
        Me.chk_da.Checked = True
        Me.chk_da.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_da.Location = New System.Drawing.Point(526, 468)
        Me.chk_da.Name = "chk_da"
        Me.chk_da.Size = New System.Drawing.Size(103, 19)
        Me.chk_da.TabIndex = 46
        Me.chk_da.Text = "DA Applicable"
        Me.chk_da.UseVisualStyleBackColor = False
        '
        'chk_esi_gross
        '
        Me.chk_esi_gross.AutoSize = True
        Me.chk_esi_gross.BackColor = System.Drawing.Color.Transparent
        Me.chk_esi_gross.Location = New System.Drawing.Point(526, 447)
        Me.chk_esi_gross.Name = "chk_esi_gross"
        Me.chk_esi_gross.Size = New System.Drawing.Size(242, 19)
        Me.chk_esi_gross.TabIndex = 45
        Me.chk_esi_gross.Text = "Cut ESI When Gross Exceed From 21000"
        Me.chk_esi_gross.UseVisualStyleBackColor = False
        Me.chk_esi_gross.Visible = False
        '
        'txt_emp_code
        '
        Me.txt_emp_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_code.Location = New System.Drawing.Point(182, 11)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.Size = New System.Drawing.Size(175, 23)
        Me.txt_emp_code.TabIndex = 0
        '
        'txt_ctc
        '
        Me.txt_ctc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ctc.Location = New System.Drawing.Point(526, 298)
        Me.txt_ctc.Name = "txt_ctc"
        Me.txt_ctc.Size = New System.Drawing.Size(175, 23)
        Me.txt_ctc.TabIndex = 32
        '
        'txt_emp_name
        '
        Me.txt_emp_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_name.Location = New System.Drawing.Point(182, 36)
        Me.txt_emp_name.Name = "txt_emp_name"
        Me.txt_emp_name.Size = New System.Drawing.Size(175, 23)
        Me.txt_emp_name.TabIndex = 1
        '
        'txt_t_address
        '
        Me.txt_t_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_t_address.Location = New System.Drawing.Point(182, 179)
        Me.txt_t_address.Multiline = True
        Me.txt_t_address.Name = "txt_t_address"
        Me.txt_t_address.Size = New System.Drawing.Size(175, 40)
        Me.txt_t_address.TabIndex = 7
        '
        'txt_p_address
        '
        Me.txt_p_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_p_address.Location = New System.Drawing.Point(182, 139)
        Me.txt_p_address.Multiline = True
        Me.txt_p_address.Name = "txt_p_address"
        Me.txt_p_address.Size = New System.Drawing.Size(175, 37)
        Me.txt_p_address.TabIndex = 6
        '
        'txt_basic
        '
        Me.txt_basic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_basic.Location = New System.Drawing.Point(526, 273)
        Me.txt_basic.Name = "txt_basic"
        Me.txt_basic.Size = New System.Drawing.Size(173, 23)
        Me.txt_basic.TabIndex = 31
        '
        'txt_f_name
        '
        Me.txt_f_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_name.Location = New System.Drawing.Point(229, 61)
        Me.txt_f_name.Name = "txt_f_name"
        Me.txt_f_name.Size = New System.Drawing.Size(128, 23)
        Me.txt_f_name.TabIndex = 3
        '
        'txt_m_name
        '
        Me.txt_m_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_m_name.Location = New System.Drawing.Point(182, 86)
        Me.txt_m_name.Name = "txt_m_name"
        Me.txt_m_name.Size = New System.Drawing.Size(175, 23)
        Me.txt_m_name.TabIndex = 4
        '
        'txt_city
        '
        Me.txt_city.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_city.Location = New System.Drawing.Point(182, 222)
        Me.txt_city.Name = "txt_city"
        Me.txt_city.Size = New System.Drawing.Size(175, 23)
        Me.txt_city.TabIndex = 8
        '
        'txt_pan
        '
        Me.txt_pan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pan.Location = New System.Drawing.Point(525, 139)
        Me.txt_pan.Name = "txt_pan"
        Me.txt_pan.Size = New System.Drawing.Size(175, 23)
        Me.txt_pan.TabIndex = 26
        '
        'txt_epf
        '
        Me.txt_epf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_epf.Location = New System.Drawing.Point(525, 114)
        Me.txt_epf.Name = "txt_epf"
        Me.txt_epf.Size = New System.Drawing.Size(175, 23)
        Me.txt_epf.TabIndex = 25
        '
        'txt_esi
        '
        Me.txt_esi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_esi.Location = New System.Drawing.Point(525, 89)
        Me.txt_esi.MaxLength = 10
        Me.txt_esi.Name = "txt_esi"
        Me.txt_esi.Size = New System.Drawing.Size(175, 23)
        Me.txt_esi.TabIndex = 24
        '
        'txt_id
        '
        Me.txt_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_id.Location = New System.Drawing.Point(229, 11)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.Size = New System.Drawing.Size(84, 23)
        Me.txt_id.TabIndex = 2
        Me.txt_id.TabStop = False
        '
        'txt_emp_id
        '
        Me.txt_emp_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_id.Location = New System.Drawing.Point(256, 36)
        Me.txt_emp_id.Name = "txt_emp_id"
        Me.txt_emp_id.Size = New System.Drawing.Size(84, 23)
        Me.txt_emp_id.TabIndex = 4
        Me.txt_emp_id.TabStop = False
        '
        'lbl_p_no
        '
        Me.lbl_p_no.AutoSize = True
        Me.lbl_p_no.BackColor = System.Drawing.Color.Transparent
        Me.lbl_p_no.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_p_no.ForeColor = System.Drawing.Color.Blue
        Me.lbl_p_no.Location = New System.Drawing.Point(727, 3)
        Me.lbl_p_no.Name = "lbl_p_no"
        Me.lbl_p_no.Size = New System.Drawing.Size(58, 16)
        Me.lbl_p_no.TabIndex = 34
        Me.lbl_p_no.Text = "Label30"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(36, 181)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 15)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Temprary Address"
        '
        'chk_cut_basic
        '
        Me.chk_cut_basic.AutoSize = True
        Me.chk_cut_basic.BackColor = System.Drawing.Color.Transparent
        Me.chk_cut_basic.Location = New System.Drawing.Point(526, 426)
        Me.chk_cut_basic.Name = "chk_cut_basic"
        Me.chk_cut_basic.Size = New System.Drawing.Size(152, 19)
        Me.chk_cut_basic.TabIndex = 44
        Me.chk_cut_basic.Text = "Cut EPF To Basic Salary"
        Me.chk_cut_basic.UseVisualStyleBackColor = False
        '
        'lbl_ctc
        '
        Me.lbl_ctc.AutoSize = True
        Me.lbl_ctc.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ctc.Location = New System.Drawing.Point(412, 304)
        Me.lbl_ctc.Name = "lbl_ctc"
        Me.lbl_ctc.Size = New System.Drawing.Size(27, 15)
        Me.lbl_ctc.TabIndex = 42
        Me.lbl_ctc.Text = "CTC"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(28, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(98, 15)
        Me.Label29.TabIndex = 41
        Me.Label29.Text = "* Employee Code"
        '
        'cmb_cate
        '
        Me.cmb_cate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cate.FormattingEnabled = True
        Me.cmb_cate.Items.AddRange(New Object() {"-- Select Any --", "Staff", "Worker"})
        Me.cmb_cate.Location = New System.Drawing.Point(526, 352)
        Me.cmb_cate.Name = "cmb_cate"
        Me.cmb_cate.Size = New System.Drawing.Size(175, 23)
        Me.cmb_cate.TabIndex = 34
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(412, 353)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 15)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "Category"
        '
        'cmb_leave_reson
        '
        Me.cmb_leave_reson.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_leave_reson.FormattingEnabled = True
        Me.cmb_leave_reson.Location = New System.Drawing.Point(525, 12)
        Me.cmb_leave_reson.Name = "cmb_leave_reson"
        Me.cmb_leave_reson.Size = New System.Drawing.Size(175, 23)
        Me.cmb_leave_reson.TabIndex = 20
        '
        'lbl_r
        '
        Me.lbl_r.AutoSize = True
        Me.lbl_r.BackColor = System.Drawing.Color.Transparent
        Me.lbl_r.Location = New System.Drawing.Point(411, 14)
        Me.lbl_r.Name = "lbl_r"
        Me.lbl_r.Size = New System.Drawing.Size(105, 15)
        Me.lbl_r.TabIndex = 35
        Me.lbl_r.Text = "Reason of Leaving"
        '
        'dt_leave
        '
        Me.dt_leave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dt_leave.Location = New System.Drawing.Point(182, 440)
        Me.dt_leave.Mask = "00/00/0000"
        Me.dt_leave.Name = "dt_leave"
        Me.dt_leave.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dt_leave.Size = New System.Drawing.Size(100, 23)
        Me.dt_leave.TabIndex = 18
        Me.dt_leave.ValidatingType = GetType(Date)
        '
        'dt_doj
        '
        Me.dt_doj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dt_doj.Location = New System.Drawing.Point(182, 359)
        Me.dt_doj.Mask = "00/00/0000"
        Me.dt_doj.Name = "dt_doj"
        Me.dt_doj.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dt_doj.Size = New System.Drawing.Size(86, 23)
        Me.dt_doj.TabIndex = 13
        Me.dt_doj.ValidatingType = GetType(Date)
        '
        'dt_dob
        '
        Me.dt_dob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dt_dob.Location = New System.Drawing.Point(182, 330)
        Me.dt_dob.Mask = "00/00/0000"
        Me.dt_dob.Name = "dt_dob"
        Me.dt_dob.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dt_dob.Size = New System.Drawing.Size(100, 23)
        Me.dt_dob.TabIndex = 12
        Me.dt_dob.ValidatingType = GetType(Date)
        '
        'chk_esi
        '
        Me.chk_esi.AutoSize = True
        Me.chk_esi.BackColor = System.Drawing.Color.Transparent
        Me.chk_esi.Location = New System.Drawing.Point(610, 407)
        Me.chk_esi.Name = "chk_esi"
        Me.chk_esi.Size = New System.Drawing.Size(76, 19)
        Me.chk_esi.TabIndex = 43
        Me.chk_esi.Text = "Cover ESI"
        Me.chk_esi.UseVisualStyleBackColor = False
        '
        'chk_epf
        '
        Me.chk_epf.AutoSize = True
        Me.chk_epf.BackColor = System.Drawing.Color.Transparent
        Me.chk_epf.Checked = True
        Me.chk_epf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_epf.Location = New System.Drawing.Point(526, 407)
        Me.chk_epf.Name = "chk_epf"
        Me.chk_epf.Size = New System.Drawing.Size(79, 19)
        Me.chk_epf.TabIndex = 42
        Me.chk_epf.Text = "Cover EPF"
        Me.chk_epf.UseVisualStyleBackColor = False
        '
        'cmb_reason
        '
        Me.cmb_reason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_reason.FormattingEnabled = True
        Me.cmb_reason.Location = New System.Drawing.Point(526, 325)
        Me.cmb_reason.Name = "cmb_reason"
        Me.cmb_reason.Size = New System.Drawing.Size(220, 23)
        Me.cmb_reason.TabIndex = 33
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(412, 328)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(74, 15)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "Reason (ESI)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(411, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "EPF/UAN No."
        '
        'chk_leave
        '
        Me.chk_leave.AutoSize = True
        Me.chk_leave.BackColor = System.Drawing.Color.Transparent
        Me.chk_leave.Location = New System.Drawing.Point(35, 441)
        Me.chk_leave.Name = "chk_leave"
        Me.chk_leave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_leave.Size = New System.Drawing.Size(109, 19)
        Me.chk_leave.TabIndex = 16
        Me.chk_leave.Text = "Date of Leaving"
        Me.chk_leave.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(36, 333)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Date of Birth"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(36, 226)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 15)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "City"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(28, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "* Employee Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(411, 222)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 15)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Designation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(36, 361)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Date of Joining"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(411, 144)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 15)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "PAN"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(412, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Basic Pay"
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.FormattingEnabled = True
        Me.cmb_status.Items.AddRange(New Object() {"--Select Any--", "Widowers", "Married", "Remaried", "Unmarried", "Widow", "Divorcee"})
        Me.cmb_status.Location = New System.Drawing.Point(182, 274)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(175, 23)
        Me.cmb_status.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(36, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(139, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Husband/Father's Name"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(36, 277)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 15)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Status"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(36, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Permanent Address"
        '
        'cmb_state
        '
        Me.cmb_state.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_state.FormattingEnabled = True
        Me.cmb_state.Items.AddRange(New Object() {"--Select Any--", "Andra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chhattisgarh", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Madya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttaranchal", "Uttar Pradesh", "West Bengal", "Andaman and Nicobar Islands", "Chandigarh", "Dadar and Nagar Haveli", "Daman and Diu", "Delhi", "Lakshadeep", "Pondicherry"})
        Me.cmb_state.Location = New System.Drawing.Point(182, 248)
        Me.cmb_state.Name = "cmb_state"
        Me.cmb_state.Size = New System.Drawing.Size(176, 23)
        Me.cmb_state.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(410, 195)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 15)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Department"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(36, 253)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 15)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "State"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(411, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "ESI No"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(36, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 15)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Mother Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(36, 304)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Sex"
        '
        'btn_dept
        '
        Me.btn_dept.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_dept.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_dept.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dept.ForeColor = System.Drawing.Color.White
        Me.btn_dept.Location = New System.Drawing.Point(707, 189)
        Me.btn_dept.Name = "btn_dept"
        Me.btn_dept.Size = New System.Drawing.Size(39, 26)
        Me.btn_dept.TabIndex = 22
        Me.btn_dept.TabStop = False
        Me.btn_dept.Text = "+"
        Me.btn_dept.UseVisualStyleBackColor = False
        '
        'cmb_sex
        '
        Me.cmb_sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex.FormattingEnabled = True
        Me.cmb_sex.Items.AddRange(New Object() {" --Select Any-- ", "Male", "Female", "Transgender"})
        Me.cmb_sex.Location = New System.Drawing.Point(182, 302)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.Size = New System.Drawing.Size(175, 23)
        Me.cmb_sex.TabIndex = 11
        '
        'cmb_desi
        '
        Me.cmb_desi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_desi.FormattingEnabled = True
        Me.cmb_desi.Location = New System.Drawing.Point(525, 219)
        Me.cmb_desi.Name = "cmb_desi"
        Me.cmb_desi.Size = New System.Drawing.Size(175, 23)
        Me.cmb_desi.TabIndex = 29
        '
        'btn_desi
        '
        Me.btn_desi.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_desi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_desi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_desi.ForeColor = System.Drawing.Color.White
        Me.btn_desi.Location = New System.Drawing.Point(707, 216)
        Me.btn_desi.Name = "btn_desi"
        Me.btn_desi.Size = New System.Drawing.Size(39, 26)
        Me.btn_desi.TabIndex = 22
        Me.btn_desi.TabStop = False
        Me.btn_desi.Text = "+"
        Me.btn_desi.UseVisualStyleBackColor = False
        '
        'cmb_dept
        '
        Me.cmb_dept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_dept.FormattingEnabled = True
        Me.cmb_dept.Location = New System.Drawing.Point(525, 192)
        Me.cmb_dept.Name = "cmb_dept"
        Me.cmb_dept.Size = New System.Drawing.Size(174, 23)
        Me.cmb_dept.TabIndex = 28
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 49)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1081, 524)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label70)
        Me.TabPage4.Controls.Add(Me.txt_branch_add)
        Me.TabPage4.Controls.Add(Me.txt_bank)
        Me.TabPage4.Controls.Add(Me.txt_branch)
        Me.TabPage4.Controls.Add(Me.txt_acc_no)
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.TabPage4.Controls.Add(Me.Label72)
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.txt_bank_ifs)
        Me.TabPage4.Controls.Add(Me.txt_tmp_name)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.txt_exp)
        Me.TabPage4.Controls.Add(Me.RadioButton2)
        Me.TabPage4.Controls.Add(Me.RadioButton1)
        Me.TabPage4.Controls.Add(Me.cmb_phy_handi)
        Me.TabPage4.Controls.Add(Me.chk_handicaped)
        Me.TabPage4.Controls.Add(Me.cmb_education)
        Me.TabPage4.Controls.Add(Me.cmb_doc_type)
        Me.TabPage4.Controls.Add(Me.txt_uan)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.txt_pin)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.txt_doc_no)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.txt_name)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1073, 496)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "KYC Info"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(644, 216)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(131, 15)
        Me.Label70.TabIndex = 70
        Me.Label70.Text = "Full Address of Branch"
        '
        'txt_branch_add
        '
        Me.txt_branch_add.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_branch_add.Location = New System.Drawing.Point(824, 214)
        Me.txt_branch_add.Name = "txt_branch_add"
        Me.txt_branch_add.Size = New System.Drawing.Size(175, 23)
        Me.txt_branch_add.TabIndex = 14
        '
        'txt_bank
        '
        Me.txt_bank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_bank.Location = New System.Drawing.Point(824, 125)
        Me.txt_bank.Name = "txt_bank"
        Me.txt_bank.Size = New System.Drawing.Size(175, 23)
        Me.txt_bank.TabIndex = 11
        '
        'txt_branch
        '
        Me.txt_branch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_branch.Location = New System.Drawing.Point(824, 154)
        Me.txt_branch.Name = "txt_branch"
        Me.txt_branch.Size = New System.Drawing.Size(175, 23)
        Me.txt_branch.TabIndex = 12
        '
        'txt_acc_no
        '
        Me.txt_acc_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_acc_no.Location = New System.Drawing.Point(824, 183)
        Me.txt_acc_no.Name = "txt_acc_no"
        Me.txt_acc_no.Size = New System.Drawing.Size(175, 23)
        Me.txt_acc_no.TabIndex = 13
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(644, 126)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(34, 15)
        Me.Label71.TabIndex = 68
        Me.Label71.Text = "Bank"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Location = New System.Drawing.Point(644, 156)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(46, 15)
        Me.Label72.TabIndex = 67
        Me.Label72.Text = "Branch"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Location = New System.Drawing.Point(644, 185)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(174, 15)
        Me.Label73.TabIndex = 69
        Me.Label73.Text = "Bank Account No. / Cheque No."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(205, 185)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(83, 15)
        Me.Label31.TabIndex = 62
        Me.Label31.Text = "Bank IFS Code"
        '
        'txt_bank_ifs
        '
        Me.txt_bank_ifs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_bank_ifs.Location = New System.Drawing.Point(397, 183)
        Me.txt_bank_ifs.Name = "txt_bank_ifs"
        Me.txt_bank_ifs.Size = New System.Drawing.Size(175, 23)
        Me.txt_bank_ifs.TabIndex = 61
        '
        'txt_tmp_name
        '
        Me.txt_tmp_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tmp_name.Location = New System.Drawing.Point(397, 66)
        Me.txt_tmp_name.Name = "txt_tmp_name"
        Me.txt_tmp_name.ReadOnly = True
        Me.txt_tmp_name.Size = New System.Drawing.Size(175, 23)
        Me.txt_tmp_name.TabIndex = 60
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(205, 68)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(93, 15)
        Me.Label33.TabIndex = 59
        Me.Label33.Text = "Employee Name"
        '
        'txt_exp
        '
        Me.txt_exp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_exp.Location = New System.Drawing.Point(397, 242)
        Me.txt_exp.Mask = "00/00/0000"
        Me.txt_exp.Name = "txt_exp"
        Me.txt_exp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_exp.Size = New System.Drawing.Size(175, 23)
        Me.txt_exp.TabIndex = 5
        Me.txt_exp.ValidatingType = GetType(Date)
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(486, 336)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(40, 19)
        Me.RadioButton2.TabIndex = 9
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "No"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(426, 336)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(42, 19)
        Me.RadioButton1.TabIndex = 8
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Yes"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'cmb_phy_handi
        '
        Me.cmb_phy_handi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_phy_handi.FormattingEnabled = True
        Me.cmb_phy_handi.Items.AddRange(New Object() {"-- Select Any --", "Staff", "Worker"})
        Me.cmb_phy_handi.Location = New System.Drawing.Point(397, 301)
        Me.cmb_phy_handi.Name = "cmb_phy_handi"
        Me.cmb_phy_handi.Size = New System.Drawing.Size(175, 23)
        Me.cmb_phy_handi.TabIndex = 7
        '
        'chk_handicaped
        '
        Me.chk_handicaped.AutoSize = True
        Me.chk_handicaped.BackColor = System.Drawing.Color.Transparent
        Me.chk_handicaped.Location = New System.Drawing.Point(208, 303)
        Me.chk_handicaped.Name = "chk_handicaped"
        Me.chk_handicaped.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_handicaped.Size = New System.Drawing.Size(139, 19)
        Me.chk_handicaped.TabIndex = 58
        Me.chk_handicaped.Text = "Physically Handicap"
        Me.chk_handicaped.UseVisualStyleBackColor = False
        '
        'cmb_education
        '
        Me.cmb_education.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_education.FormattingEnabled = True
        Me.cmb_education.Items.AddRange(New Object() {"-- Select Any --", "Staff", "Worker"})
        Me.cmb_education.Location = New System.Drawing.Point(397, 272)
        Me.cmb_education.Name = "cmb_education"
        Me.cmb_education.Size = New System.Drawing.Size(175, 23)
        Me.cmb_education.TabIndex = 6
        '
        'cmb_doc_type
        '
        Me.cmb_doc_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_doc_type.FormattingEnabled = True
        Me.cmb_doc_type.Items.AddRange(New Object() {"-- Select Any --", "Staff", "Worker"})
        Me.cmb_doc_type.Location = New System.Drawing.Point(397, 124)
        Me.cmb_doc_type.Name = "cmb_doc_type"
        Me.cmb_doc_type.Size = New System.Drawing.Size(175, 23)
        Me.cmb_doc_type.TabIndex = 2
        '
        'txt_uan
        '
        Me.txt_uan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_uan.Location = New System.Drawing.Point(397, 95)
        Me.txt_uan.Name = "txt_uan"
        Me.txt_uan.Size = New System.Drawing.Size(175, 23)
        Me.txt_uan.TabIndex = 1
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(205, 97)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(60, 15)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "UAN Code"
        '
        'txt_pin
        '
        Me.txt_pin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pin.Location = New System.Drawing.Point(397, 362)
        Me.txt_pin.Name = "txt_pin"
        Me.txt_pin.Size = New System.Drawing.Size(175, 23)
        Me.txt_pin.TabIndex = 10
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(205, 370)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 15)
        Me.Label42.TabIndex = 16
        Me.Label42.Text = "Pincode"
        '
        'txt_doc_no
        '
        Me.txt_doc_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_doc_no.Location = New System.Drawing.Point(397, 154)
        Me.txt_doc_no.Name = "txt_doc_no"
        Me.txt_doc_no.Size = New System.Drawing.Size(175, 23)
        Me.txt_doc_no.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(205, 156)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(108, 15)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "Document Number"
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Location = New System.Drawing.Point(397, 214)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(175, 23)
        Me.txt_name.TabIndex = 4
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(205, 126)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(89, 15)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Document Type"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(205, 216)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(112, 15)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "Name As Document"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(205, 245)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 15)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Expiry Date"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(205, 274)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(153, 15)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Educational Qualifications"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(205, 340)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(122, 15)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "International Worker"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1073, 496)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Sec 80C & 80D"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.dtg_80c)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1067, 490)
        Me.Panel3.TabIndex = 88
        '
        'dtg_80c
        '
        Me.dtg_80c.AllowUserToAddRows = False
        Me.dtg_80c.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_80c.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_80c.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtg_80c.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_80c.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column11, Me.Column2, Me.Column3, Me.Column4, Me.Column7, Me.Column12, Me.Column13})
        Me.dtg_80c.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg_80c.Location = New System.Drawing.Point(0, 26)
        Me.dtg_80c.MultiSelect = False
        Me.dtg_80c.Name = "dtg_80c"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_80c.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dtg_80c.RowHeadersVisible = False
        Me.dtg_80c.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_80c.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_80c.Size = New System.Drawing.Size(1065, 462)
        Me.dtg_80c.TabIndex = 1
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "id"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.FillWeight = 351.1675!
        Me.DataGridViewTextBoxColumn7.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.FillWeight = 28.52431!
        Me.Column11.HeaderText = "Sen Citizen"
        Me.Column11.Name = "Column11"
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Column2
        '
        Me.Column2.FillWeight = 69.37005!
        Me.Column2.HeaderText = "Declare"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.FillWeight = 54.15276!
        Me.Column3.HeaderText = "Actual"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.FillWeight = 58.71432!
        Me.Column4.HeaderText = "Balance"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "limit"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "sen_limit"
        Me.Column12.Name = "Column12"
        Me.Column12.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Type"
        Me.Column13.Name = "Column13"
        Me.Column13.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1065, 26)
        Me.Panel4.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(310, 1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(159, 20)
        Me.Label24.TabIndex = 104
        Me.Label24.Text = "Deduction U/s 80 C"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label32)
        Me.TabPage6.Controls.Add(Me.cmb_disability_80dd)
        Me.TabPage6.Controls.Add(Me.Label74)
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.txt_exempt_80dd)
        Me.TabPage6.Controls.Add(Me.txt_expenditure)
        Me.TabPage6.Controls.Add(Me.lbl_desc_80dd)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.txt_amt_dep)
        Me.TabPage6.Controls.Add(Me.txt_id_80dd)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1073, 496)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Sec-80 DD"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(315, 242)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(61, 15)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Disability"
        '
        'cmb_disability_80dd
        '
        Me.cmb_disability_80dd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_disability_80dd.FormattingEnabled = True
        Me.cmb_disability_80dd.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmb_disability_80dd.Location = New System.Drawing.Point(445, 239)
        Me.cmb_disability_80dd.Name = "cmb_disability_80dd"
        Me.cmb_disability_80dd.Size = New System.Drawing.Size(173, 23)
        Me.cmb_disability_80dd.TabIndex = 2
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(315, 281)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(46, 15)
        Me.Label74.TabIndex = 3
        Me.Label74.Text = "Exempt"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(315, 200)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(117, 15)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Amount Expenditure"
        '
        'txt_exempt_80dd
        '
        Me.txt_exempt_80dd.Location = New System.Drawing.Point(445, 278)
        Me.txt_exempt_80dd.Name = "txt_exempt_80dd"
        Me.txt_exempt_80dd.ReadOnly = True
        Me.txt_exempt_80dd.Size = New System.Drawing.Size(173, 23)
        Me.txt_exempt_80dd.TabIndex = 4
        '
        'txt_expenditure
        '
        Me.txt_expenditure.Location = New System.Drawing.Point(445, 197)
        Me.txt_expenditure.Name = "txt_expenditure"
        Me.txt_expenditure.Size = New System.Drawing.Size(173, 23)
        Me.txt_expenditure.TabIndex = 1
        '
        'lbl_desc_80dd
        '
        Me.lbl_desc_80dd.AutoSize = True
        Me.lbl_desc_80dd.Location = New System.Drawing.Point(269, 103)
        Me.lbl_desc_80dd.Name = "lbl_desc_80dd"
        Me.lbl_desc_80dd.Size = New System.Drawing.Size(11, 15)
        Me.lbl_desc_80dd.TabIndex = 1
        Me.lbl_desc_80dd.Text = "-"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(315, 158)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(107, 15)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Amount Deposited"
        '
        'txt_amt_dep
        '
        Me.txt_amt_dep.Location = New System.Drawing.Point(445, 155)
        Me.txt_amt_dep.Name = "txt_amt_dep"
        Me.txt_amt_dep.Size = New System.Drawing.Size(173, 23)
        Me.txt_amt_dep.TabIndex = 0
        '
        'txt_id_80dd
        '
        Me.txt_id_80dd.Location = New System.Drawing.Point(445, 155)
        Me.txt_id_80dd.Name = "txt_id_80dd"
        Me.txt_id_80dd.Size = New System.Drawing.Size(55, 23)
        Me.txt_id_80dd.TabIndex = 13
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.lbl_desc_80u)
        Me.TabPage7.Controls.Add(Me.Label78)
        Me.TabPage7.Controls.Add(Me.txt_exempt_80u)
        Me.TabPage7.Controls.Add(Me.Label76)
        Me.TabPage7.Controls.Add(Me.Label77)
        Me.TabPage7.Controls.Add(Me.cmb_qual_80u)
        Me.TabPage7.Controls.Add(Me.cmb_disability_80u)
        Me.TabPage7.Controls.Add(Me.txt_id_80u)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1073, 496)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Sec-80 U"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'lbl_desc_80u
        '
        Me.lbl_desc_80u.AutoSize = True
        Me.lbl_desc_80u.Location = New System.Drawing.Point(302, 126)
        Me.lbl_desc_80u.Name = "lbl_desc_80u"
        Me.lbl_desc_80u.Size = New System.Drawing.Size(11, 15)
        Me.lbl_desc_80u.TabIndex = 13
        Me.lbl_desc_80u.Text = "-"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(302, 277)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(46, 15)
        Me.Label78.TabIndex = 11
        Me.Label78.Text = "Exempt"
        '
        'txt_exempt_80u
        '
        Me.txt_exempt_80u.Location = New System.Drawing.Point(459, 274)
        Me.txt_exempt_80u.Name = "txt_exempt_80u"
        Me.txt_exempt_80u.ReadOnly = True
        Me.txt_exempt_80u.Size = New System.Drawing.Size(173, 23)
        Me.txt_exempt_80u.TabIndex = 2
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(302, 180)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(151, 15)
        Me.Label76.TabIndex = 8
        Me.Label76.Text = "Whether Qualifies for 80U"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(302, 226)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(61, 15)
        Me.Label77.TabIndex = 9
        Me.Label77.Text = "Disability"
        '
        'cmb_qual_80u
        '
        Me.cmb_qual_80u.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_qual_80u.FormattingEnabled = True
        Me.cmb_qual_80u.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmb_qual_80u.Location = New System.Drawing.Point(459, 177)
        Me.cmb_qual_80u.Name = "cmb_qual_80u"
        Me.cmb_qual_80u.Size = New System.Drawing.Size(173, 23)
        Me.cmb_qual_80u.TabIndex = 0
        '
        'cmb_disability_80u
        '
        Me.cmb_disability_80u.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_disability_80u.FormattingEnabled = True
        Me.cmb_disability_80u.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmb_disability_80u.Location = New System.Drawing.Point(459, 223)
        Me.cmb_disability_80u.Name = "cmb_disability_80u"
        Me.cmb_disability_80u.Size = New System.Drawing.Size(173, 23)
        Me.cmb_disability_80u.TabIndex = 1
        '
        'txt_id_80u
        '
        Me.txt_id_80u.Location = New System.Drawing.Point(459, 177)
        Me.txt_id_80u.Name = "txt_id_80u"
        Me.txt_id_80u.Size = New System.Drawing.Size(55, 23)
        Me.txt_id_80u.TabIndex = 12
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(397, 287)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(175, 20)
        Me.TextBox10.TabIndex = 17
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(243, 289)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(91, 13)
        Me.Label43.TabIndex = 16
        Me.Label43.Text = "* Employee Name"
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(397, 258)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(175, 20)
        Me.TextBox11.TabIndex = 15
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(243, 260)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(91, 13)
        Me.Label44.TabIndex = 14
        Me.Label44.Text = "* Employee Name"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(397, 83)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(175, 20)
        Me.TextBox12.TabIndex = 13
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(243, 85)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(91, 13)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "* Employee Name"
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Location = New System.Drawing.Point(397, 53)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(175, 20)
        Me.TextBox13.TabIndex = 11
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(397, 112)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(175, 20)
        Me.TextBox14.TabIndex = 11
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(243, 55)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(91, 13)
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "* Employee Name"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(243, 114)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(91, 13)
        Me.Label47.TabIndex = 10
        Me.Label47.Text = "* Employee Name"
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(397, 141)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(175, 20)
        Me.TextBox15.TabIndex = 9
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(243, 143)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(91, 13)
        Me.Label48.TabIndex = 8
        Me.Label48.Text = "* Employee Name"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(397, 170)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(175, 20)
        Me.TextBox16.TabIndex = 9
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(243, 172)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(91, 13)
        Me.Label49.TabIndex = 8
        Me.Label49.Text = "* Employee Name"
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Location = New System.Drawing.Point(397, 228)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(175, 20)
        Me.TextBox17.TabIndex = 7
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(243, 228)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(91, 13)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "* Employee Name"
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Location = New System.Drawing.Point(397, 199)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(175, 20)
        Me.TextBox18.TabIndex = 5
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(243, 201)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(91, 13)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "* Employee Name"
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(397, 287)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(175, 20)
        Me.TextBox19.TabIndex = 17
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(243, 289)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(91, 13)
        Me.Label52.TabIndex = 16
        Me.Label52.Text = "* Employee Name"
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Location = New System.Drawing.Point(397, 258)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(175, 20)
        Me.TextBox20.TabIndex = 15
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(243, 260)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(91, 13)
        Me.Label53.TabIndex = 14
        Me.Label53.Text = "* Employee Name"
        '
        'TextBox21
        '
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Location = New System.Drawing.Point(397, 83)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(175, 20)
        Me.TextBox21.TabIndex = 13
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(243, 85)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(91, 13)
        Me.Label54.TabIndex = 12
        Me.Label54.Text = "* Employee Name"
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Location = New System.Drawing.Point(397, 53)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(175, 20)
        Me.TextBox22.TabIndex = 11
        '
        'TextBox23
        '
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Location = New System.Drawing.Point(397, 112)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(175, 20)
        Me.TextBox23.TabIndex = 11
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Location = New System.Drawing.Point(243, 55)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(91, 13)
        Me.Label55.TabIndex = 10
        Me.Label55.Text = "* Employee Name"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Location = New System.Drawing.Point(243, 114)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(91, 13)
        Me.Label56.TabIndex = 10
        Me.Label56.Text = "* Employee Name"
        '
        'TextBox24
        '
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Location = New System.Drawing.Point(397, 141)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(175, 20)
        Me.TextBox24.TabIndex = 9
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Location = New System.Drawing.Point(243, 143)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(91, 13)
        Me.Label57.TabIndex = 8
        Me.Label57.Text = "* Employee Name"
        '
        'TextBox25
        '
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Location = New System.Drawing.Point(397, 170)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(175, 20)
        Me.TextBox25.TabIndex = 9
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(243, 172)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(91, 13)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "* Employee Name"
        '
        'TextBox26
        '
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Location = New System.Drawing.Point(397, 228)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(175, 20)
        Me.TextBox26.TabIndex = 7
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(243, 228)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(91, 13)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "* Employee Name"
        '
        'TextBox27
        '
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Location = New System.Drawing.Point(397, 199)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(175, 20)
        Me.TextBox27.TabIndex = 5
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(243, 201)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(91, 13)
        Me.Label60.TabIndex = 4
        Me.Label60.Text = "* Employee Name"
        '
        'employee_detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1081, 625)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "employee_detail"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EMPLOYEE DETAIL"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.pnl2.ResumeLayout(False)
        CType(Me.dtg_deduc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.pnl1.ResumeLayout(False)
        CType(Me.dtg_allow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PIC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dtg_80c, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
