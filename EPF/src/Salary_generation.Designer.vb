Partial Class Salary_generation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle19 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle21 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Salary_generation))
        DataGridViewCellStyle27 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle32 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle34 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle33 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle36 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle35 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle29 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle31 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_f_name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_desi = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmb_month = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnl6 = New System.Windows.Forms.Panel()
        Me.txt_lic_amount = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lbl_ctc = New System.Windows.Forms.Label()
        Me.txt_ctc = New System.Windows.Forms.TextBox()
        Me.pnl5 = New System.Windows.Forms.Panel()
        Me.txt_exp = New System.Windows.Forms.TextBox()
        Me.lbl_ex = New System.Windows.Forms.Label()
        Me.txt_sp = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_adv_bonus = New System.Windows.Forms.TextBox()
        Me.txt_net_pay = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_ot_amt = New System.Windows.Forms.TextBox()
        Me.txt_gross_sal = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl_gross = New System.Windows.Forms.Label()
        Me.txt_tot_ded = New System.Windows.Forms.TextBox()
        Me.pnl3 = New System.Windows.Forms.Panel()
        Me.dtg_deduc = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.dtg_allow = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.txt_lic = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_fl = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_remarks = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txt_el = New System.Windows.Forms.TextBox()
        Me.txt_ot_hour = New System.Windows.Forms.TextBox()
        Me.txt_ot_rate = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_cl = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txt_w_off = New System.Windows.Forms.TextBox()
        Me.txt_ot_days = New System.Windows.Forms.TextBox()
        Me.txt_p_days = New System.Windows.Forms.TextBox()
        Me.lbl_lwi = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_lwi = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lnk1 = New System.Windows.Forms.LinkLabel()
        Me.txt_w_days = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txt_sl = New System.Windows.Forms.TextBox()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.txt_epf_tmp = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_find = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.lbl_t_emp = New System.Windows.Forms.Label()
        Me.lbl_leave = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.pnl7 = New System.Windows.Forms.Panel()
        Me.txt_daily_salary = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btn_last = New System.Windows.Forms.Button()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.btn_pre = New System.Windows.Forms.Button()
        Me.btn_first = New System.Windows.Forms.Button()
        Me.txt_emp_id = New System.Windows.Forms.TextBox()
        Me.txt_chk_epf_status = New System.Windows.Forms.TextBox()
        Me.txt_chk_esi_status = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lbl_days = New System.Windows.Forms.Label()
        Me.txt_dept = New System.Windows.Forms.TextBox()
        Me.txt_basic = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_dol = New System.Windows.Forms.TextBox()
        Me.txt_epf_no = New System.Windows.Forms.TextBox()
        Me.txt_type = New System.Windows.Forms.TextBox()
        Me.txt_id = New System.Windows.Forms.TextBox()
        Me.txt_emp_type = New System.Windows.Forms.TextBox()
        Me.txt_epf_basic = New System.Windows.Forms.TextBox()
        Me.txt_cate = New System.Windows.Forms.TextBox()
        Me.txt_da_st = New System.Windows.Forms.TextBox()
        Me.txt_op_loan_pb_inst = New System.Windows.Forms.TextBox()
        Me.txt_op_adv_pb = New System.Windows.Forms.TextBox()
        Me.txt_op_loan_inst = New System.Windows.Forms.TextBox()
        Me.txt_op_adv = New System.Windows.Forms.TextBox()
        Me.txt_pan = New System.Windows.Forms.TextBox()
        Me.txt_Esi_gross = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnl4 = New System.Windows.Forms.Panel()
        Me.dtg_loan = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbl_p_no = New System.Windows.Forms.Label()
        Me.txt_age = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_tds_prev = New System.Windows.Forms.TextBox()
        Me.txt_tds_less = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnl8 = New System.Windows.Forms.Panel()
        Me.dtg_pf = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pnl9 = New System.Windows.Forms.Panel()
        Me.dtg_tds = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_tds_total = New System.Windows.Forms.TextBox()
        Me.txt_pf_tot = New System.Windows.Forms.TextBox()
        Me.chk_Cut_ESI_on_Arrear = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_epf_covid_sch = New System.Windows.Forms.Label()
        Me.lbl_doj = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.pnl6.SuspendLayout()
        Me.pnl5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.pnl3.SuspendLayout()
        CType(Me.dtg_deduc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.pnl2.SuspendLayout()
        CType(Me.dtg_allow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl7.SuspendLayout()
        Me.pnl4.SuspendLayout()
        CType(Me.dtg_loan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.pnl8.SuspendLayout()
        CType(Me.dtg_pf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.pnl9.SuspendLayout()
        CType(Me.dtg_tds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Month"
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Location = New System.Drawing.Point(107, 78)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.ReadOnly = True
        Me.txt_name.Size = New System.Drawing.Size(153, 22)
        Me.txt_name.TabIndex = 2
        Me.txt_name.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Name"
        '
        'txt_f_name
        '
        Me.txt_f_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_f_name.Location = New System.Drawing.Point(107, 103)
        Me.txt_f_name.Name = "txt_f_name"
        Me.txt_f_name.ReadOnly = True
        Me.txt_f_name.Size = New System.Drawing.Size(153, 22)
        Me.txt_f_name.TabIndex = 2
        Me.txt_f_name.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Father"
        '
        'txt_desi
        '
        Me.txt_desi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_desi.Location = New System.Drawing.Point(377, 78)
        Me.txt_desi.Name = "txt_desi"
        Me.txt_desi.ReadOnly = True
        Me.txt_desi.Size = New System.Drawing.Size(131, 22)
        Me.txt_desi.TabIndex = 2
        Me.txt_desi.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(273, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Designation"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(274, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Department"
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.FormattingEnabled = True
        Me.cmb_month.Items.AddRange(New Object() {"--Select Any--", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmb_month.Location = New System.Drawing.Point(107, 27)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(139, 22)
        Me.cmb_month.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(485, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 14)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Month Days"
        '
        'pnl6
        '
        Me.pnl6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnl6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl6.Controls.Add(Me.txt_lic_amount)
        Me.pnl6.Controls.Add(Me.Label25)
        Me.pnl6.Controls.Add(Me.lbl_ctc)
        Me.pnl6.Controls.Add(Me.txt_ctc)
        Me.pnl6.Controls.Add(Me.pnl5)
        Me.pnl6.Controls.Add(Me.Label19)
        Me.pnl6.Controls.Add(Me.txt_adv_bonus)
        Me.pnl6.Controls.Add(Me.txt_net_pay)
        Me.pnl6.Controls.Add(Me.Panel10)
        Me.pnl6.Controls.Add(Me.Label18)
        Me.pnl6.Controls.Add(Me.txt_ot_amt)
        Me.pnl6.Controls.Add(Me.txt_gross_sal)
        Me.pnl6.Controls.Add(Me.Label38)
        Me.pnl6.Controls.Add(Me.Label30)
        Me.pnl6.Controls.Add(Me.lbl_gross)
        Me.pnl6.Controls.Add(Me.txt_tot_ded)
        Me.pnl6.Location = New System.Drawing.Point(551, 281)
        Me.pnl6.Name = "pnl6"
        Me.pnl6.Size = New System.Drawing.Size(231, 266)
        Me.pnl6.TabIndex = 88
        '
        'txt_lic_amount
        '
        Me.txt_lic_amount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_lic_amount.Location = New System.Drawing.Point(114, 130)
        Me.txt_lic_amount.Name = "txt_lic_amount"
        Me.txt_lic_amount.ReadOnly = True
        Me.txt_lic_amount.Size = New System.Drawing.Size(97, 22)
        Me.txt_lic_amount.TabIndex = 55
        Me.txt_lic_amount.TabStop = False
        Me.txt_lic_amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(14, 132)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 14)
        Me.Label25.TabIndex = 56
        Me.Label25.Text = "LI Amount"
        '
        'lbl_ctc
        '
        Me.lbl_ctc.AutoSize = True
        Me.lbl_ctc.Location = New System.Drawing.Point(14, 82)
        Me.lbl_ctc.Name = "lbl_ctc"
        Me.lbl_ctc.Size = New System.Drawing.Size(25, 14)
        Me.lbl_ctc.TabIndex = 54
        Me.lbl_ctc.Text = "CTC"
        '
        'txt_ctc
        '
        Me.txt_ctc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ctc.Location = New System.Drawing.Point(114, 80)
        Me.txt_ctc.Name = "txt_ctc"
        Me.txt_ctc.ReadOnly = True
        Me.txt_ctc.Size = New System.Drawing.Size(97, 22)
        Me.txt_ctc.TabIndex = 53
        Me.txt_ctc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl5
        '
        Me.pnl5.Controls.Add(Me.txt_exp)
        Me.pnl5.Controls.Add(Me.lbl_ex)
        Me.pnl5.Controls.Add(Me.txt_sp)
        Me.pnl5.Controls.Add(Me.Label32)
        Me.pnl5.Location = New System.Drawing.Point(0, 25)
        Me.pnl5.Name = "pnl5"
        Me.pnl5.Size = New System.Drawing.Size(237, 51)
        Me.pnl5.TabIndex = 52
        '
        'txt_exp
        '
        Me.txt_exp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_exp.Location = New System.Drawing.Point(113, 28)
        Me.txt_exp.Name = "txt_exp"
        Me.txt_exp.Size = New System.Drawing.Size(97, 22)
        Me.txt_exp.TabIndex = 51
        Me.txt_exp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_ex
        '
        Me.lbl_ex.AutoSize = True
        Me.lbl_ex.Location = New System.Drawing.Point(14, 30)
        Me.lbl_ex.Name = "lbl_ex"
        Me.lbl_ex.Size = New System.Drawing.Size(58, 14)
        Me.lbl_ex.TabIndex = 49
        Me.lbl_ex.Text = "Expenses"
        '
        'txt_sp
        '
        Me.txt_sp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sp.Location = New System.Drawing.Point(113, 3)
        Me.txt_sp.Name = "txt_sp"
        Me.txt_sp.Size = New System.Drawing.Size(97, 22)
        Me.txt_sp.TabIndex = 50
        Me.txt_sp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(14, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 14)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "Sp. Ince."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 14)
        Me.Label19.TabIndex = 47
        Me.Label19.Text = "Advance Bonus"
        '
        'txt_adv_bonus
        '
        Me.txt_adv_bonus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_adv_bonus.Location = New System.Drawing.Point(114, 105)
        Me.txt_adv_bonus.Name = "txt_adv_bonus"
        Me.txt_adv_bonus.Size = New System.Drawing.Size(97, 22)
        Me.txt_adv_bonus.TabIndex = 46
        Me.txt_adv_bonus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_net_pay
        '
        Me.txt_net_pay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_net_pay.Location = New System.Drawing.Point(114, 230)
        Me.txt_net_pay.Name = "txt_net_pay"
        Me.txt_net_pay.ReadOnly = True
        Me.txt_net_pay.Size = New System.Drawing.Size(97, 22)
        Me.txt_net_pay.TabIndex = 29
        Me.txt_net_pay.TabStop = False
        Me.txt_net_pay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(229, 26)
        Me.Panel10.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(2, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 20)
        Me.Label14.TabIndex = 104
        Me.Label14.Text = "SUMMARY"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 233)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 14)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Net Pay"
        '
        'txt_ot_amt
        '
        Me.txt_ot_amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_amt.Location = New System.Drawing.Point(114, 155)
        Me.txt_ot_amt.Name = "txt_ot_amt"
        Me.txt_ot_amt.ReadOnly = True
        Me.txt_ot_amt.Size = New System.Drawing.Size(97, 22)
        Me.txt_ot_amt.TabIndex = 12
        Me.txt_ot_amt.TabStop = False
        Me.txt_ot_amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_gross_sal
        '
        Me.txt_gross_sal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gross_sal.Location = New System.Drawing.Point(114, 180)
        Me.txt_gross_sal.Name = "txt_gross_sal"
        Me.txt_gross_sal.ReadOnly = True
        Me.txt_gross_sal.Size = New System.Drawing.Size(97, 22)
        Me.txt_gross_sal.TabIndex = 24
        Me.txt_gross_sal.TabStop = False
        Me.txt_gross_sal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(14, 157)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(79, 14)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Overtime Amt"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(14, 208)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 14)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "Deductions"
        '
        'lbl_gross
        '
        Me.lbl_gross.AutoSize = True
        Me.lbl_gross.Location = New System.Drawing.Point(14, 183)
        Me.lbl_gross.Name = "lbl_gross"
        Me.lbl_gross.Size = New System.Drawing.Size(74, 14)
        Me.lbl_gross.TabIndex = 3
        Me.lbl_gross.Text = "Gross Salary"
        '
        'txt_tot_ded
        '
        Me.txt_tot_ded.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tot_ded.Location = New System.Drawing.Point(114, 205)
        Me.txt_tot_ded.Name = "txt_tot_ded"
        Me.txt_tot_ded.ReadOnly = True
        Me.txt_tot_ded.Size = New System.Drawing.Size(97, 22)
        Me.txt_tot_ded.TabIndex = 28
        Me.txt_tot_ded.TabStop = False
        Me.txt_tot_ded.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl3
        '
        Me.pnl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnl3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl3.Controls.Add(Me.dtg_deduc)
        Me.pnl3.Controls.Add(Me.Panel8)
        Me.pnl3.Location = New System.Drawing.Point(362, 132)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(186, 418)
        Me.pnl3.TabIndex = 87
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
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_deduc.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dtg_deduc.RowHeadersVisible = False
        Me.dtg_deduc.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_deduc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_deduc.Size = New System.Drawing.Size(184, 390)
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn5.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(184, 26)
        Me.Panel8.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(2, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(114, 20)
        Me.Label12.TabIndex = 104
        Me.Label12.Text = "DEDUCTIONS"
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl2.Controls.Add(Me.dtg_allow)
        Me.pnl2.Controls.Add(Me.Panel6)
        Me.pnl2.Location = New System.Drawing.Point(171, 131)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(188, 418)
        Me.pnl2.TabIndex = 86
        '
        'dtg_allow
        '
        Me.dtg_allow.AllowUserToAddRows = False
        Me.dtg_allow.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_allow.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_allow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtg_allow.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_allow.ColumnHeadersVisible = False
        Me.dtg_allow.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Column2, Me.Column3})
        Me.dtg_allow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg_allow.Location = New System.Drawing.Point(0, 26)
        Me.dtg_allow.MultiSelect = False
        Me.dtg_allow.Name = "dtg_allow"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_allow.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dtg_allow.RowHeadersVisible = False
        Me.dtg_allow.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_allow.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_allow.Size = New System.Drawing.Size(186, 390)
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
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn2.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'Column2
        '
        Me.Column2.HeaderText = "esi_status"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "epf_status"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(186, 26)
        Me.Panel6.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(2, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(91, 20)
        Me.Label13.TabIndex = 104
        Me.Label13.Text = "EARNINGS"
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl1.Controls.Add(Me.txt_lic)
        Me.pnl1.Controls.Add(Me.Label24)
        Me.pnl1.Controls.Add(Me.Label54)
        Me.pnl1.Controls.Add(Me.Panel4)
        Me.pnl1.Controls.Add(Me.txt_fl)
        Me.pnl1.Controls.Add(Me.Label8)
        Me.pnl1.Controls.Add(Me.txt_remarks)
        Me.pnl1.Controls.Add(Me.Label42)
        Me.pnl1.Controls.Add(Me.txt_el)
        Me.pnl1.Controls.Add(Me.txt_ot_hour)
        Me.pnl1.Controls.Add(Me.txt_ot_rate)
        Me.pnl1.Controls.Add(Me.Label49)
        Me.pnl1.Controls.Add(Me.Label10)
        Me.pnl1.Controls.Add(Me.txt_cl)
        Me.pnl1.Controls.Add(Me.Label44)
        Me.pnl1.Controls.Add(Me.Label47)
        Me.pnl1.Controls.Add(Me.txt_w_off)
        Me.pnl1.Controls.Add(Me.txt_ot_days)
        Me.pnl1.Controls.Add(Me.txt_p_days)
        Me.pnl1.Controls.Add(Me.lbl_lwi)
        Me.pnl1.Controls.Add(Me.Label9)
        Me.pnl1.Controls.Add(Me.txt_lwi)
        Me.pnl1.Controls.Add(Me.Label11)
        Me.pnl1.Controls.Add(Me.lnk1)
        Me.pnl1.Controls.Add(Me.txt_w_days)
        Me.pnl1.Controls.Add(Me.Label55)
        Me.pnl1.Controls.Add(Me.Label64)
        Me.pnl1.Controls.Add(Me.txt_sl)
        Me.pnl1.Location = New System.Drawing.Point(1, 129)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(167, 418)
        Me.pnl1.TabIndex = 1
        '
        'txt_lic
        '
        Me.txt_lic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_lic.Location = New System.Drawing.Point(72, 233)
        Me.txt_lic.MaxLength = 4
        Me.txt_lic.Name = "txt_lic"
        Me.txt_lic.Size = New System.Drawing.Size(71, 22)
        Me.txt_lic.TabIndex = 8
        Me.txt_lic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 237)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 14)
        Me.Label24.TabIndex = 105
        Me.Label24.Text = "LI"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(3, 360)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(54, 14)
        Me.Label54.TabIndex = 100
        Me.Label54.Text = "Remarks"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(165, 26)
        Me.Panel4.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(2, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 20)
        Me.Label1.TabIndex = 104
        Me.Label1.Text = "LEAVES"
        '
        'txt_fl
        '
        Me.txt_fl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fl.Location = New System.Drawing.Point(72, 183)
        Me.txt_fl.MaxLength = 4
        Me.txt_fl.Name = "txt_fl"
        Me.txt_fl.Size = New System.Drawing.Size(71, 22)
        Me.txt_fl.TabIndex = 6
        Me.txt_fl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 14)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "W.Days"
        '
        'txt_remarks
        '
        Me.txt_remarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_remarks.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txt_remarks.Location = New System.Drawing.Point(0, 382)
        Me.txt_remarks.Multiline = True
        Me.txt_remarks.Name = "txt_remarks"
        Me.txt_remarks.ReadOnly = True
        Me.txt_remarks.Size = New System.Drawing.Size(165, 34)
        Me.txt_remarks.TabIndex = 18
        Me.txt_remarks.TabStop = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 287)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 14)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "OT Hours"
        '
        'txt_el
        '
        Me.txt_el.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_el.Location = New System.Drawing.Point(72, 82)
        Me.txt_el.MaxLength = 4
        Me.txt_el.Name = "txt_el"
        Me.txt_el.Size = New System.Drawing.Size(72, 22)
        Me.txt_el.TabIndex = 2
        Me.txt_el.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_ot_hour
        '
        Me.txt_ot_hour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_hour.Location = New System.Drawing.Point(70, 285)
        Me.txt_ot_hour.Name = "txt_ot_hour"
        Me.txt_ot_hour.Size = New System.Drawing.Size(70, 22)
        Me.txt_ot_hour.TabIndex = 9
        Me.txt_ot_hour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_ot_rate
        '
        Me.txt_ot_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_rate.Location = New System.Drawing.Point(70, 337)
        Me.txt_ot_rate.Name = "txt_ot_rate"
        Me.txt_ot_rate.Size = New System.Drawing.Size(70, 22)
        Me.txt_ot_rate.TabIndex = 11
        Me.txt_ot_rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(19, 113)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(18, 14)
        Me.Label49.TabIndex = 41
        Me.Label49.Text = "CL"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 14)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "EL"
        '
        'txt_cl
        '
        Me.txt_cl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cl.Location = New System.Drawing.Point(72, 108)
        Me.txt_cl.MaxLength = 4
        Me.txt_cl.Name = "txt_cl"
        Me.txt_cl.Size = New System.Drawing.Size(71, 22)
        Me.txt_cl.TabIndex = 3
        Me.txt_cl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(11, 339)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(49, 14)
        Me.Label44.TabIndex = 103
        Me.Label44.Text = "OT Rate"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(12, 313)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 14)
        Me.Label47.TabIndex = 40
        Me.Label47.Text = "OT Days"
        '
        'txt_w_off
        '
        Me.txt_w_off.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_w_off.Location = New System.Drawing.Point(72, 56)
        Me.txt_w_off.MaxLength = 4
        Me.txt_w_off.Name = "txt_w_off"
        Me.txt_w_off.Size = New System.Drawing.Size(72, 22)
        Me.txt_w_off.TabIndex = 1
        Me.txt_w_off.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_ot_days
        '
        Me.txt_ot_days.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ot_days.Location = New System.Drawing.Point(70, 311)
        Me.txt_ot_days.Name = "txt_ot_days"
        Me.txt_ot_days.Size = New System.Drawing.Size(70, 22)
        Me.txt_ot_days.TabIndex = 10
        Me.txt_ot_days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_p_days
        '
        Me.txt_p_days.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_p_days.Location = New System.Drawing.Point(72, 208)
        Me.txt_p_days.MaxLength = 2
        Me.txt_p_days.Name = "txt_p_days"
        Me.txt_p_days.ReadOnly = True
        Me.txt_p_days.Size = New System.Drawing.Size(71, 22)
        Me.txt_p_days.TabIndex = 7
        Me.txt_p_days.TabStop = False
        Me.txt_p_days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_lwi
        '
        Me.lbl_lwi.AutoSize = True
        Me.lbl_lwi.Location = New System.Drawing.Point(19, 138)
        Me.lbl_lwi.Name = "lbl_lwi"
        Me.lbl_lwi.Size = New System.Drawing.Size(26, 14)
        Me.lbl_lwi.TabIndex = 45
        Me.lbl_lwi.Text = "LWI"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(18, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 14)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "W.Off"
        '
        'txt_lwi
        '
        Me.txt_lwi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_lwi.Location = New System.Drawing.Point(72, 133)
        Me.txt_lwi.MaxLength = 4
        Me.txt_lwi.Name = "txt_lwi"
        Me.txt_lwi.Size = New System.Drawing.Size(71, 22)
        Me.txt_lwi.TabIndex = 4
        Me.txt_lwi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 14)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "P Days"
        '
        'lnk1
        '
        Me.lnk1.AutoSize = True
        Me.lnk1.Location = New System.Drawing.Point(19, 264)
        Me.lnk1.Name = "lnk1"
        Me.lnk1.Size = New System.Drawing.Size(112, 14)
        Me.lnk1.TabIndex = 99
        Me.lnk1.TabStop = True
        Me.lnk1.Text = "Calculate Day Wise"
        '
        'txt_w_days
        '
        Me.txt_w_days.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_w_days.Location = New System.Drawing.Point(72, 30)
        Me.txt_w_days.MaxLength = 4
        Me.txt_w_days.Name = "txt_w_days"
        Me.txt_w_days.Size = New System.Drawing.Size(72, 22)
        Me.txt_w_days.TabIndex = 0
        Me.txt_w_days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(19, 163)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(18, 14)
        Me.Label55.TabIndex = 101
        Me.Label55.Text = "SL"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(19, 187)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(18, 14)
        Me.Label64.TabIndex = 101
        Me.Label64.Text = "FL"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_sl
        '
        Me.txt_sl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sl.Location = New System.Drawing.Point(72, 158)
        Me.txt_sl.MaxLength = 4
        Me.txt_sl.Name = "txt_sl"
        Me.txt_sl.Size = New System.Drawing.Size(71, 22)
        Me.txt_sl.TabIndex = 5
        Me.txt_sl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_emp_code
        '
        Me.txt_emp_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_code.Location = New System.Drawing.Point(107, 53)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.ReadOnly = True
        Me.txt_emp_code.Size = New System.Drawing.Size(139, 22)
        Me.txt_emp_code.TabIndex = 60
        Me.txt_emp_code.TabStop = False
        '
        'txt_epf_tmp
        '
        Me.txt_epf_tmp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_epf_tmp.Location = New System.Drawing.Point(867, 37)
        Me.txt_epf_tmp.Name = "txt_epf_tmp"
        Me.txt_epf_tmp.ReadOnly = True
        Me.txt_epf_tmp.Size = New System.Drawing.Size(69, 22)
        Me.txt_epf_tmp.TabIndex = 59
        Me.txt_epf_tmp.TabStop = False
        Me.txt_epf_tmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(821, 40)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 14)
        Me.Label36.TabIndex = 39
        Me.Label36.Text = "PF No."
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
        Me.Panel1.Location = New System.Drawing.Point(0, 547)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 42)
        Me.Panel1.TabIndex = 65
        '
        'btn_find
        '
        Me.btn_find.BackColor = System.Drawing.Color.Transparent
        Me.btn_find.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_find.ImageKey = "mail_find.png"
        Me.btn_find.ImageList = Me.ImageList1
        Me.btn_find.Location = New System.Drawing.Point(141, 4)
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_find.Size = New System.Drawing.Size(132, 32)
        Me.btn_find.TabIndex = 1
        Me.btn_find.Text = "Select Employee"
        Me.btn_find.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_find.UseVisualStyleBackColor = False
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
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_cancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.ImageKey = "undo icon.png"
        Me.btn_cancel.ImageList = Me.ImageList1
        Me.btn_cancel.Location = New System.Drawing.Point(274, 4)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_cancel.Size = New System.Drawing.Size(77, 32)
        Me.btn_cancel.TabIndex = 2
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
        Me.btn_save.Location = New System.Drawing.Point(352, 4)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_save.Size = New System.Drawing.Size(77, 32)
        Me.btn_save.TabIndex = 0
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
        Me.btn_add.Location = New System.Drawing.Point(430, 4)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_add.Size = New System.Drawing.Size(77, 32)
        Me.btn_add.TabIndex = 3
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
        Me.btn_edit.Location = New System.Drawing.Point(508, 4)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_edit.Size = New System.Drawing.Size(77, 32)
        Me.btn_edit.TabIndex = 4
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
        Me.btn_delete.Location = New System.Drawing.Point(586, 4)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_delete.Size = New System.Drawing.Size(77, 32)
        Me.btn_delete.TabIndex = 5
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
        Me.btn_exit.Location = New System.Drawing.Point(664, 4)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_exit.Size = New System.Drawing.Size(77, 32)
        Me.btn_exit.TabIndex = 6
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'lbl_t_emp
        '
        Me.lbl_t_emp.AutoSize = True
        Me.lbl_t_emp.ForeColor = System.Drawing.Color.Navy
        Me.lbl_t_emp.Location = New System.Drawing.Point(404, 29)
        Me.lbl_t_emp.Name = "lbl_t_emp"
        Me.lbl_t_emp.Size = New System.Drawing.Size(42, 14)
        Me.lbl_t_emp.TabIndex = 37
        Me.lbl_t_emp.Text = "Month"
        '
        'lbl_leave
        '
        Me.lbl_leave.AutoSize = True
        Me.lbl_leave.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_leave.ForeColor = System.Drawing.Color.Red
        Me.lbl_leave.Location = New System.Drawing.Point(36, 5)
        Me.lbl_leave.Name = "lbl_leave"
        Me.lbl_leave.Size = New System.Drawing.Size(66, 23)
        Me.lbl_leave.TabIndex = 37
        Me.lbl_leave.Text = "Leaved"
        Me.lbl_leave.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(273, 29)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(107, 14)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "No. of Employees :"
        '
        'pnl7
        '
        Me.pnl7.Controls.Add(Me.txt_daily_salary)
        Me.pnl7.Controls.Add(Me.Label28)
        Me.pnl7.Controls.Add(Me.Label17)
        Me.pnl7.Location = New System.Drawing.Point(696, 61)
        Me.pnl7.Name = "pnl7"
        Me.pnl7.Size = New System.Drawing.Size(238, 64)
        Me.pnl7.TabIndex = 30
        Me.pnl7.Visible = False
        '
        'txt_daily_salary
        '
        Me.txt_daily_salary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_daily_salary.Location = New System.Drawing.Point(123, 36)
        Me.txt_daily_salary.Name = "txt_daily_salary"
        Me.txt_daily_salary.Size = New System.Drawing.Size(79, 22)
        Me.txt_daily_salary.TabIndex = 35
        Me.txt_daily_salary.TabStop = False
        Me.txt_daily_salary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(23, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 14)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "Daily Wages"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(20, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 14)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Cut EPF To Salary"
        Me.Label17.Visible = False
        '
        'btn_last
        '
        Me.btn_last.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_last.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_last.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_last.ForeColor = System.Drawing.Color.White
        Me.btn_last.Location = New System.Drawing.Point(720, 3)
        Me.btn_last.Name = "btn_last"
        Me.btn_last.Size = New System.Drawing.Size(35, 28)
        Me.btn_last.TabIndex = 6
        Me.btn_last.Text = ">|"
        Me.btn_last.UseVisualStyleBackColor = False
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_next.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_next.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.ForeColor = System.Drawing.Color.White
        Me.btn_next.Location = New System.Drawing.Point(686, 3)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(35, 28)
        Me.btn_next.TabIndex = 5
        Me.btn_next.Text = ">"
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'btn_pre
        '
        Me.btn_pre.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_pre.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_pre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pre.ForeColor = System.Drawing.Color.White
        Me.btn_pre.Location = New System.Drawing.Point(652, 3)
        Me.btn_pre.Name = "btn_pre"
        Me.btn_pre.Size = New System.Drawing.Size(35, 28)
        Me.btn_pre.TabIndex = 4
        Me.btn_pre.Text = "<"
        Me.btn_pre.UseVisualStyleBackColor = False
        '
        'btn_first
        '
        Me.btn_first.BackColor = System.Drawing.Color.SteelBlue
        Me.btn_first.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_first.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_first.ForeColor = System.Drawing.Color.White
        Me.btn_first.Location = New System.Drawing.Point(618, 3)
        Me.btn_first.Name = "btn_first"
        Me.btn_first.Size = New System.Drawing.Size(35, 28)
        Me.btn_first.TabIndex = 3
        Me.btn_first.Text = "|<"
        Me.btn_first.UseVisualStyleBackColor = False
        '
        'txt_emp_id
        '
        Me.txt_emp_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_id.Location = New System.Drawing.Point(107, 53)
        Me.txt_emp_id.Name = "txt_emp_id"
        Me.txt_emp_id.ReadOnly = True
        Me.txt_emp_id.Size = New System.Drawing.Size(139, 22)
        Me.txt_emp_id.TabIndex = 7
        Me.txt_emp_id.TabStop = False
        '
        'txt_chk_epf_status
        '
        Me.txt_chk_epf_status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_chk_epf_status.Location = New System.Drawing.Point(159, 27)
        Me.txt_chk_epf_status.Name = "txt_chk_epf_status"
        Me.txt_chk_epf_status.Size = New System.Drawing.Size(81, 22)
        Me.txt_chk_epf_status.TabIndex = 33
        Me.txt_chk_epf_status.TabStop = False
        Me.txt_chk_epf_status.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_chk_esi_status
        '
        Me.txt_chk_esi_status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_chk_esi_status.Location = New System.Drawing.Point(149, 27)
        Me.txt_chk_esi_status.Name = "txt_chk_esi_status"
        Me.txt_chk_esi_status.Size = New System.Drawing.Size(81, 22)
        Me.txt_chk_esi_status.TabIndex = 32
        Me.txt_chk_esi_status.TabStop = False
        Me.txt_chk_esi_status.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(13, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 14)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Employee Code"
        '
        'lbl_days
        '
        Me.lbl_days.AutoSize = True
        Me.lbl_days.Location = New System.Drawing.Point(575, 30)
        Me.lbl_days.Name = "lbl_days"
        Me.lbl_days.Size = New System.Drawing.Size(11, 14)
        Me.lbl_days.TabIndex = 3
        Me.lbl_days.Text = "-"
        '
        'txt_dept
        '
        Me.txt_dept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_dept.Location = New System.Drawing.Point(378, 103)
        Me.txt_dept.Name = "txt_dept"
        Me.txt_dept.ReadOnly = True
        Me.txt_dept.Size = New System.Drawing.Size(131, 22)
        Me.txt_dept.TabIndex = 2
        Me.txt_dept.TabStop = False
        '
        'txt_basic
        '
        Me.txt_basic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_basic.Location = New System.Drawing.Point(706, 37)
        Me.txt_basic.Name = "txt_basic"
        Me.txt_basic.Size = New System.Drawing.Size(95, 22)
        Me.txt_basic.TabIndex = 7
        Me.txt_basic.TabStop = False
        Me.txt_basic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(618, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 14)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Basic Salary"
        '
        'txt_dol
        '
        Me.txt_dol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_dol.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dol.Location = New System.Drawing.Point(437, 78)
        Me.txt_dol.Name = "txt_dol"
        Me.txt_dol.Size = New System.Drawing.Size(43, 22)
        Me.txt_dol.TabIndex = 35
        Me.txt_dol.TabStop = False
        Me.txt_dol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_epf_no
        '
        Me.txt_epf_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_epf_no.Location = New System.Drawing.Point(608, 78)
        Me.txt_epf_no.Name = "txt_epf_no"
        Me.txt_epf_no.ReadOnly = True
        Me.txt_epf_no.Size = New System.Drawing.Size(47, 22)
        Me.txt_epf_no.TabIndex = 36
        Me.txt_epf_no.TabStop = False
        Me.txt_epf_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_type
        '
        Me.txt_type.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_type.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_type.Location = New System.Drawing.Point(391, 78)
        Me.txt_type.Name = "txt_type"
        Me.txt_type.Size = New System.Drawing.Size(60, 22)
        Me.txt_type.TabIndex = 38
        Me.txt_type.TabStop = False
        Me.txt_type.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_id
        '
        Me.txt_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_id.Location = New System.Drawing.Point(603, 78)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.Size = New System.Drawing.Size(74, 22)
        Me.txt_id.TabIndex = 40
        Me.txt_id.TabStop = False
        Me.txt_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_emp_type
        '
        Me.txt_emp_type.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_type.Location = New System.Drawing.Point(378, 79)
        Me.txt_emp_type.Name = "txt_emp_type"
        Me.txt_emp_type.ReadOnly = True
        Me.txt_emp_type.Size = New System.Drawing.Size(101, 22)
        Me.txt_emp_type.TabIndex = 41
        Me.txt_emp_type.TabStop = False
        '
        'txt_epf_basic
        '
        Me.txt_epf_basic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_epf_basic.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_epf_basic.Location = New System.Drawing.Point(392, 78)
        Me.txt_epf_basic.Name = "txt_epf_basic"
        Me.txt_epf_basic.ReadOnly = True
        Me.txt_epf_basic.Size = New System.Drawing.Size(59, 22)
        Me.txt_epf_basic.TabIndex = 55
        Me.txt_epf_basic.TabStop = False
        '
        'txt_cate
        '
        Me.txt_cate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cate.Location = New System.Drawing.Point(122, 27)
        Me.txt_cate.Name = "txt_cate"
        Me.txt_cate.Size = New System.Drawing.Size(119, 22)
        Me.txt_cate.TabIndex = 58
        Me.txt_cate.TabStop = False
        Me.txt_cate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_da_st
        '
        Me.txt_da_st.Location = New System.Drawing.Point(126, 27)
        Me.txt_da_st.Name = "txt_da_st"
        Me.txt_da_st.Size = New System.Drawing.Size(62, 22)
        Me.txt_da_st.TabIndex = 68
        Me.txt_da_st.TabStop = False
        '
        'txt_op_loan_pb_inst
        '
        Me.txt_op_loan_pb_inst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_op_loan_pb_inst.Location = New System.Drawing.Point(126, 27)
        Me.txt_op_loan_pb_inst.Name = "txt_op_loan_pb_inst"
        Me.txt_op_loan_pb_inst.ReadOnly = True
        Me.txt_op_loan_pb_inst.Size = New System.Drawing.Size(108, 22)
        Me.txt_op_loan_pb_inst.TabIndex = 3
        Me.txt_op_loan_pb_inst.TabStop = False
        Me.txt_op_loan_pb_inst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_op_adv_pb
        '
        Me.txt_op_adv_pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_op_adv_pb.Location = New System.Drawing.Point(126, 27)
        Me.txt_op_adv_pb.Name = "txt_op_adv_pb"
        Me.txt_op_adv_pb.ReadOnly = True
        Me.txt_op_adv_pb.Size = New System.Drawing.Size(108, 22)
        Me.txt_op_adv_pb.TabIndex = 3
        Me.txt_op_adv_pb.TabStop = False
        Me.txt_op_adv_pb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_op_loan_inst
        '
        Me.txt_op_loan_inst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_op_loan_inst.Location = New System.Drawing.Point(126, 27)
        Me.txt_op_loan_inst.Name = "txt_op_loan_inst"
        Me.txt_op_loan_inst.ReadOnly = True
        Me.txt_op_loan_inst.Size = New System.Drawing.Size(106, 22)
        Me.txt_op_loan_inst.TabIndex = 3
        Me.txt_op_loan_inst.TabStop = False
        Me.txt_op_loan_inst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_op_adv
        '
        Me.txt_op_adv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_op_adv.Location = New System.Drawing.Point(126, 27)
        Me.txt_op_adv.Name = "txt_op_adv"
        Me.txt_op_adv.ReadOnly = True
        Me.txt_op_adv.Size = New System.Drawing.Size(106, 22)
        Me.txt_op_adv.TabIndex = 3
        Me.txt_op_adv.TabStop = False
        Me.txt_op_adv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_pan
        '
        Me.txt_pan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pan.Location = New System.Drawing.Point(890, 37)
        Me.txt_pan.Name = "txt_pan"
        Me.txt_pan.ReadOnly = True
        Me.txt_pan.Size = New System.Drawing.Size(20, 22)
        Me.txt_pan.TabIndex = 69
        Me.txt_pan.TabStop = False
        Me.txt_pan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Esi_gross
        '
        Me.txt_Esi_gross.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Esi_gross.Location = New System.Drawing.Point(153, 27)
        Me.txt_Esi_gross.Name = "txt_Esi_gross"
        Me.txt_Esi_gross.Size = New System.Drawing.Size(81, 22)
        Me.txt_Esi_gross.TabIndex = 89
        Me.txt_Esi_gross.TabStop = False
        Me.txt_Esi_gross.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl4
        '
        Me.pnl4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnl4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl4.Controls.Add(Me.dtg_loan)
        Me.pnl4.Controls.Add(Me.Panel12)
        Me.pnl4.Location = New System.Drawing.Point(551, 131)
        Me.pnl4.Name = "pnl4"
        Me.pnl4.Size = New System.Drawing.Size(231, 154)
        Me.pnl4.TabIndex = 88
        '
        'dtg_loan
        '
        Me.dtg_loan.AllowUserToAddRows = False
        Me.dtg_loan.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_loan.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_loan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtg_loan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_loan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.dtg_loan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg_loan.Location = New System.Drawing.Point(0, 26)
        Me.dtg_loan.MultiSelect = False
        Me.dtg_loan.Name = "dtg_loan"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_loan.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dtg_loan.RowHeadersVisible = False
        Me.dtg_loan.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_loan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_loan.Size = New System.Drawing.Size(229, 126)
        Me.dtg_loan.TabIndex = 0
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
        Me.DataGridViewTextBoxColumn7.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn8.HeaderText = "Loan Inst."
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn9.HeaderText = "Addition"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label16)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(229, 26)
        Me.Panel12.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(2, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 20)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "LOAN SUMMARY"
        '
        'lbl_p_no
        '
        Me.lbl_p_no.AutoSize = True
        Me.lbl_p_no.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_p_no.ForeColor = System.Drawing.Color.Navy
        Me.lbl_p_no.Location = New System.Drawing.Point(857, 5)
        Me.lbl_p_no.Name = "lbl_p_no"
        Me.lbl_p_no.Size = New System.Drawing.Size(47, 19)
        Me.lbl_p_no.TabIndex = 90
        Me.lbl_p_no.Text = "PAGE"
        '
        'txt_age
        '
        Me.txt_age.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_age.Location = New System.Drawing.Point(391, 78)
        Me.txt_age.Name = "txt_age"
        Me.txt_age.Size = New System.Drawing.Size(55, 22)
        Me.txt_age.TabIndex = 91
        Me.txt_age.TabStop = False
        Me.txt_age.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(521, 81)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 14)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "TDS Previous"
        '
        'txt_tds_prev
        '
        Me.txt_tds_prev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tds_prev.Location = New System.Drawing.Point(599, 78)
        Me.txt_tds_prev.Name = "txt_tds_prev"
        Me.txt_tds_prev.ReadOnly = True
        Me.txt_tds_prev.Size = New System.Drawing.Size(79, 22)
        Me.txt_tds_prev.TabIndex = 36
        Me.txt_tds_prev.TabStop = False
        Me.txt_tds_prev.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_tds_less
        '
        Me.txt_tds_less.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tds_less.Location = New System.Drawing.Point(599, 104)
        Me.txt_tds_less.Name = "txt_tds_less"
        Me.txt_tds_less.Size = New System.Drawing.Size(79, 22)
        Me.txt_tds_less.TabIndex = 93
        Me.txt_tds_less.TabStop = False
        Me.txt_tds_less.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(521, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(74, 14)
        Me.Label21.TabIndex = 94
        Me.Label21.Text = "TDS Forward"
        '
        'pnl8
        '
        Me.pnl8.BackColor = System.Drawing.Color.White
        Me.pnl8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl8.Controls.Add(Me.dtg_pf)
        Me.pnl8.Controls.Add(Me.Panel3)
        Me.pnl8.Location = New System.Drawing.Point(785, 130)
        Me.pnl8.Name = "pnl8"
        Me.pnl8.Size = New System.Drawing.Size(162, 187)
        Me.pnl8.TabIndex = 87
        '
        'dtg_pf
        '
        Me.dtg_pf.AllowUserToAddRows = False
        Me.dtg_pf.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_pf.BackgroundColor = System.Drawing.Color.White
        Me.dtg_pf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtg_pf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_pf.ColumnHeadersVisible = False
        Me.dtg_pf.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.dtg_pf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg_pf.Location = New System.Drawing.Point(0, 26)
        Me.dtg_pf.MultiSelect = False
        Me.dtg_pf.Name = "dtg_pf"
        Me.dtg_pf.ReadOnly = True
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_pf.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.dtg_pf.RowHeadersVisible = False
        Me.dtg_pf.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_pf.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_pf.Size = New System.Drawing.Size(160, 159)
        Me.dtg_pf.TabIndex = 0
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn11.HeaderText = "Month"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn12.HeaderText = "Amount"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(160, 26)
        Me.Panel3.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(2, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(109, 19)
        Me.Label22.TabIndex = 104
        Me.Label22.Text = "PF SUMMARY"
        '
        'pnl9
        '
        Me.pnl9.BackColor = System.Drawing.Color.White
        Me.pnl9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl9.Controls.Add(Me.dtg_tds)
        Me.pnl9.Controls.Add(Me.Panel7)
        Me.pnl9.Location = New System.Drawing.Point(785, 339)
        Me.pnl9.Name = "pnl9"
        Me.pnl9.Size = New System.Drawing.Size(162, 184)
        Me.pnl9.TabIndex = 88
        '
        'dtg_tds
        '
        Me.dtg_tds.AllowUserToAddRows = False
        Me.dtg_tds.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dtg_tds.BackgroundColor = System.Drawing.Color.White
        Me.dtg_tds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtg_tds.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtg_tds.ColumnHeadersVisible = False
        Me.dtg_tds.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17})
        Me.dtg_tds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtg_tds.Location = New System.Drawing.Point(0, 26)
        Me.dtg_tds.MultiSelect = False
        Me.dtg_tds.Name = "dtg_tds"
        Me.dtg_tds.ReadOnly = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtg_tds.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dtg_tds.RowHeadersVisible = False
        Me.dtg_tds.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dtg_tds.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dtg_tds.Size = New System.Drawing.Size(160, 156)
        Me.dtg_tds.TabIndex = 0
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Month"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn16.HeaderText = "TDS"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "TDS Forw"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Silver
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(160, 26)
        Me.Panel7.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Cambria", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(2, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 20)
        Me.Label23.TabIndex = 104
        Me.Label23.Text = "TDS SUMMARY"
        '
        'txt_tds_total
        '
        Me.txt_tds_total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tds_total.Location = New System.Drawing.Point(865, 522)
        Me.txt_tds_total.Name = "txt_tds_total"
        Me.txt_tds_total.ReadOnly = True
        Me.txt_tds_total.Size = New System.Drawing.Size(82, 22)
        Me.txt_tds_total.TabIndex = 95
        Me.txt_tds_total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_pf_tot
        '
        Me.txt_pf_tot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pf_tot.Location = New System.Drawing.Point(866, 316)
        Me.txt_pf_tot.Name = "txt_pf_tot"
        Me.txt_pf_tot.ReadOnly = True
        Me.txt_pf_tot.Size = New System.Drawing.Size(82, 22)
        Me.txt_pf_tot.TabIndex = 96
        Me.txt_pf_tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk_Cut_ESI_on_Arrear
        '
        Me.chk_Cut_ESI_on_Arrear.AutoSize = True
        Me.chk_Cut_ESI_on_Arrear.Location = New System.Drawing.Point(524, 57)
        Me.chk_Cut_ESI_on_Arrear.Name = "chk_Cut_ESI_on_Arrear"
        Me.chk_Cut_ESI_on_Arrear.Size = New System.Drawing.Size(115, 18)
        Me.chk_Cut_ESI_on_Arrear.TabIndex = 97
        Me.chk_Cut_ESI_on_Arrear.Text = "Cut ESI on Arrear" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chk_Cut_ESI_on_Arrear.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Maroon
        Me.Label26.Location = New System.Drawing.Point(274, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 14)
        Me.Label26.TabIndex = 98
        Me.Label26.Text = "EPF Covid Scheme :"
        '
        'lbl_epf_covid_sch
        '
        Me.lbl_epf_covid_sch.AutoSize = True
        Me.lbl_epf_covid_sch.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_epf_covid_sch.Location = New System.Drawing.Point(404, 57)
        Me.lbl_epf_covid_sch.Name = "lbl_epf_covid_sch"
        Me.lbl_epf_covid_sch.Size = New System.Drawing.Size(11, 14)
        Me.lbl_epf_covid_sch.TabIndex = 99
        Me.lbl_epf_covid_sch.Text = "-"
        '
        'lbl_doj
        '
        Me.lbl_doj.AutoSize = True
        Me.lbl_doj.ForeColor = System.Drawing.Color.Navy
        Me.lbl_doj.Location = New System.Drawing.Point(404, 7)
        Me.lbl_doj.Name = "lbl_doj"
        Me.lbl_doj.Size = New System.Drawing.Size(11, 14)
        Me.lbl_doj.TabIndex = 101
        Me.lbl_doj.Text = "-"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(272, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(95, 14)
        Me.Label31.TabIndex = 100
        Me.Label31.Text = "Date of Joining :"
        '
        'Salary_generation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(948, 589)
        Me.Controls.Add(Me.lbl_doj)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.lbl_epf_covid_sch)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.chk_Cut_ESI_on_Arrear)
        Me.Controls.Add(Me.txt_pf_tot)
        Me.Controls.Add(Me.txt_tds_total)
        Me.Controls.Add(Me.pnl9)
        Me.Controls.Add(Me.pnl8)
        Me.Controls.Add(Me.txt_tds_less)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txt_tds_prev)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lbl_p_no)
        Me.Controls.Add(Me.txt_epf_tmp)
        Me.Controls.Add(Me.txt_basic)
        Me.Controls.Add(Me.txt_desi)
        Me.Controls.Add(Me.cmb_month)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnl4)
        Me.Controls.Add(Me.pnl6)
        Me.Controls.Add(Me.lbl_leave)
        Me.Controls.Add(Me.pnl3)
        Me.Controls.Add(Me.txt_Esi_gross)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.txt_pan)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.txt_op_adv)
        Me.Controls.Add(Me.txt_emp_code)
        Me.Controls.Add(Me.txt_op_loan_inst)
        Me.Controls.Add(Me.txt_op_adv_pb)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txt_op_loan_pb_inst)
        Me.Controls.Add(Me.txt_da_st)
        Me.Controls.Add(Me.lbl_t_emp)
        Me.Controls.Add(Me.txt_cate)
        Me.Controls.Add(Me.txt_epf_basic)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txt_emp_type)
        Me.Controls.Add(Me.pnl7)
        Me.Controls.Add(Me.txt_id)
        Me.Controls.Add(Me.txt_type)
        Me.Controls.Add(Me.btn_last)
        Me.Controls.Add(Me.txt_epf_no)
        Me.Controls.Add(Me.btn_next)
        Me.Controls.Add(Me.txt_dol)
        Me.Controls.Add(Me.btn_pre)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.btn_first)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txt_emp_id)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_f_name)
        Me.Controls.Add(Me.txt_chk_epf_status)
        Me.Controls.Add(Me.txt_dept)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_chk_esi_status)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_days)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txt_age)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Salary_generation"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SALARY GENERATION"
        Me.pnl6.ResumeLayout(False)
        Me.pnl6.PerformLayout()
        Me.pnl5.ResumeLayout(False)
        Me.pnl5.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.pnl3.ResumeLayout(False)
        CType(Me.dtg_deduc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.pnl2.ResumeLayout(False)
        CType(Me.dtg_allow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnl7.ResumeLayout(False)
        Me.pnl7.PerformLayout()
        Me.pnl4.ResumeLayout(False)
        CType(Me.dtg_loan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.pnl8.ResumeLayout(False)
        CType(Me.dtg_pf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnl9.ResumeLayout(False)
        CType(Me.dtg_tds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
