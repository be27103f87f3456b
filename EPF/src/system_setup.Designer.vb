<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class system_setup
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbl_date1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.clr2 = New System.Windows.Forms.PictureBox()
        Me.clr1 = New System.Windows.Forms.PictureBox()
        Me.chk_tds = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk_all = New System.Windows.Forms.CheckBox()
        Me.chk_tss = New System.Windows.Forms.CheckBox()
        Me.txt_cl = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_sl = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_fl = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_arrear = New System.Windows.Forms.CheckBox()
        Me.chk_da = New System.Windows.Forms.CheckBox()
        Me.chk_ovt = New System.Windows.Forms.CheckBox()
        Me.chk_exp = New System.Windows.Forms.CheckBox()
        Me.chk_tss_bal = New System.Windows.Forms.CheckBox()
        Me.chk_ctc = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_pay_slip = New System.Windows.Forms.TextBox()
        Me.chk_hra = New System.Windows.Forms.CheckBox()
        Me.chk_basic_day = New System.Windows.Forms.CheckBox()
        Me.chk_esi = New System.Windows.Forms.CheckBox()
        Me.chk_sgrd = New System.Windows.Forms.CheckBox()
        Me.chk_esi_cut = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_sl_leave = New System.Windows.Forms.TextBox()
        Me.txt_cl_leave = New System.Windows.Forms.TextBox()
        Me.txt_el_leave = New System.Windows.Forms.TextBox()
        Me.chk_bio = New System.Windows.Forms.CheckBox()
        Me.chk_bouns = New System.Windows.Forms.CheckBox()
        Me.chk_lic = New System.Windows.Forms.CheckBox()
        Me.chk_basic_pay_excel = New System.Windows.Forms.CheckBox()
        Me.chk_epf_10_per = New System.Windows.Forms.CheckBox()
        Me.chk_ot_esi = New System.Windows.Forms.CheckBox()
        Me.chk_day_wise_option = New System.Windows.Forms.CheckBox()
        CType(Me.clr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(113, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "System Setup"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button1.Location = New System.Drawing.Point(217, 528)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 27)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Button2.Location = New System.Drawing.Point(297, 528)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 27)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lbl_date1
        '
        Me.lbl_date1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_date1.AutoSize = True
        Me.lbl_date1.ForeColor = System.Drawing.Color.Gray
        Me.lbl_date1.Location = New System.Drawing.Point(324, 562)
        Me.lbl_date1.Name = "lbl_date1"
        Me.lbl_date1.Size = New System.Drawing.Size(133, 15)
        Me.lbl_date1.TabIndex = 42
        Me.lbl_date1.Text = "23/Apr/2015 06:00 PM"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(217, 562)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 15)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Last Updated On - "
        '
        'clr2
        '
        Me.clr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.clr2.Location = New System.Drawing.Point(270, 25)
        Me.clr2.Name = "clr2"
        Me.clr2.Size = New System.Drawing.Size(28, 24)
        Me.clr2.TabIndex = 47
        Me.clr2.TabStop = False
        '
        'clr1
        '
        Me.clr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.clr1.Location = New System.Drawing.Point(236, 25)
        Me.clr1.Name = "clr1"
        Me.clr1.Size = New System.Drawing.Size(28, 24)
        Me.clr1.TabIndex = 46
        Me.clr1.TabStop = False
        '
        'chk_tds
        '
        Me.chk_tds.AutoSize = True
        Me.chk_tds.Checked = True
        Me.chk_tds.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_tds.Location = New System.Drawing.Point(12, 52)
        Me.chk_tds.Name = "chk_tds"
        Me.chk_tds.Size = New System.Drawing.Size(180, 19)
        Me.chk_tds.TabIndex = 48
        Me.chk_tds.Text = "Calculate TDS Automatically"
        Me.chk_tds.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(213, 465)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(72, 23)
        Me.TextBox1.TabIndex = 49
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 468)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 15)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Leave Without Intimation (LWI) Rate"
        '
        'chk_all
        '
        Me.chk_all.AutoSize = True
        Me.chk_all.Checked = True
        Me.chk_all.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_all.Location = New System.Drawing.Point(12, 102)
        Me.chk_all.Name = "chk_all"
        Me.chk_all.Size = New System.Drawing.Size(275, 19)
        Me.chk_all.TabIndex = 51
        Me.chk_all.Text = "Calculate Allowances Automatically in Salary"
        Me.chk_all.UseVisualStyleBackColor = True
        '
        'chk_tss
        '
        Me.chk_tss.AutoSize = True
        Me.chk_tss.Checked = True
        Me.chk_tss.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_tss.Location = New System.Drawing.Point(12, 127)
        Me.chk_tss.Name = "chk_tss"
        Me.chk_tss.Size = New System.Drawing.Size(195, 19)
        Me.chk_tss.TabIndex = 52
        Me.chk_tss.Text = "Calculate 3.67 On Basic Salary"
        Me.chk_tss.UseVisualStyleBackColor = True
        '
        'txt_cl
        '
        Me.txt_cl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_cl.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cl.ForeColor = System.Drawing.Color.Black
        Me.txt_cl.Location = New System.Drawing.Point(52, 24)
        Me.txt_cl.Name = "txt_cl"
        Me.txt_cl.Size = New System.Drawing.Size(38, 22)
        Me.txt_cl.TabIndex = 49
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(27, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 14)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "CL"
        '
        'txt_sl
        '
        Me.txt_sl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sl.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sl.ForeColor = System.Drawing.Color.Black
        Me.txt_sl.Location = New System.Drawing.Point(120, 24)
        Me.txt_sl.Name = "txt_sl"
        Me.txt_sl.Size = New System.Drawing.Size(38, 22)
        Me.txt_sl.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(95, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 14)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "SL"
        '
        'txt_fl
        '
        Me.txt_fl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fl.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_fl.ForeColor = System.Drawing.Color.Black
        Me.txt_fl.Location = New System.Drawing.Point(190, 24)
        Me.txt_fl.Name = "txt_fl"
        Me.txt_fl.Size = New System.Drawing.Size(38, 22)
        Me.txt_fl.TabIndex = 49
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(165, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 14)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "FL"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txt_fl)
        Me.GroupBox1.Controls.Add(Me.txt_sl)
        Me.GroupBox1.Controls.Add(Me.txt_cl)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(59, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(10, 19)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Total leaves in a year"
        Me.GroupBox1.Visible = False
        '
        'chk_arrear
        '
        Me.chk_arrear.AutoSize = True
        Me.chk_arrear.Checked = True
        Me.chk_arrear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_arrear.Location = New System.Drawing.Point(12, 77)
        Me.chk_arrear.Name = "chk_arrear"
        Me.chk_arrear.Size = New System.Drawing.Size(184, 19)
        Me.chk_arrear.TabIndex = 54
        Me.chk_arrear.Text = "Add Arrear in PF of Employee"
        Me.chk_arrear.UseVisualStyleBackColor = True
        '
        'chk_da
        '
        Me.chk_da.AutoSize = True
        Me.chk_da.Checked = True
        Me.chk_da.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_da.Location = New System.Drawing.Point(12, 152)
        Me.chk_da.Name = "chk_da"
        Me.chk_da.Size = New System.Drawing.Size(170, 19)
        Me.chk_da.TabIndex = 55
        Me.chk_da.Text = "Show DA Calculation Form"
        Me.chk_da.UseVisualStyleBackColor = True
        '
        'chk_ovt
        '
        Me.chk_ovt.AutoSize = True
        Me.chk_ovt.Checked = True
        Me.chk_ovt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ovt.Location = New System.Drawing.Point(12, 177)
        Me.chk_ovt.Name = "chk_ovt"
        Me.chk_ovt.Size = New System.Drawing.Size(255, 19)
        Me.chk_ovt.TabIndex = 56
        Me.chk_ovt.Text = "Show Different Overtime Calculation Form"
        Me.chk_ovt.UseVisualStyleBackColor = True
        '
        'chk_exp
        '
        Me.chk_exp.AutoSize = True
        Me.chk_exp.Checked = True
        Me.chk_exp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_exp.Location = New System.Drawing.Point(12, 201)
        Me.chk_exp.Name = "chk_exp"
        Me.chk_exp.Size = New System.Drawing.Size(164, 19)
        Me.chk_exp.TabIndex = 57
        Me.chk_exp.Text = "Show Expense Entry Form"
        Me.chk_exp.UseVisualStyleBackColor = True
        '
        'chk_tss_bal
        '
        Me.chk_tss_bal.AutoSize = True
        Me.chk_tss_bal.Checked = True
        Me.chk_tss_bal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_tss_bal.Location = New System.Drawing.Point(12, 226)
        Me.chk_tss_bal.Name = "chk_tss_bal"
        Me.chk_tss_bal.Size = New System.Drawing.Size(210, 19)
        Me.chk_tss_bal.TabIndex = 58
        Me.chk_tss_bal.Text = "PF Formula [3.67% = 12% - 8.33%]"
        Me.chk_tss_bal.UseVisualStyleBackColor = True
        '
        'chk_ctc
        '
        Me.chk_ctc.AutoSize = True
        Me.chk_ctc.Checked = True
        Me.chk_ctc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ctc.Location = New System.Drawing.Point(12, 251)
        Me.chk_ctc.Name = "chk_ctc"
        Me.chk_ctc.Size = New System.Drawing.Size(170, 19)
        Me.chk_ctc.TabIndex = 59
        Me.chk_ctc.Text = "Calculate Salary CTC Wise"
        Me.chk_ctc.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 497)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 15)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Pay Slip Records"
        '
        'txt_pay_slip
        '
        Me.txt_pay_slip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pay_slip.Location = New System.Drawing.Point(106, 495)
        Me.txt_pay_slip.Name = "txt_pay_slip"
        Me.txt_pay_slip.Size = New System.Drawing.Size(72, 23)
        Me.txt_pay_slip.TabIndex = 60
        '
        'chk_hra
        '
        Me.chk_hra.AutoSize = True
        Me.chk_hra.Checked = True
        Me.chk_hra.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_hra.Location = New System.Drawing.Point(12, 276)
        Me.chk_hra.Name = "chk_hra"
        Me.chk_hra.Size = New System.Drawing.Size(262, 19)
        Me.chk_hra.TabIndex = 62
        Me.chk_hra.Text = "Auto HRA ,Bouns && Conveyance Calculation"
        Me.chk_hra.UseVisualStyleBackColor = True
        '
        'chk_basic_day
        '
        Me.chk_basic_day.AutoSize = True
        Me.chk_basic_day.Checked = True
        Me.chk_basic_day.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_basic_day.Location = New System.Drawing.Point(12, 301)
        Me.chk_basic_day.Name = "chk_basic_day"
        Me.chk_basic_day.Size = New System.Drawing.Size(198, 19)
        Me.chk_basic_day.TabIndex = 63
        Me.chk_basic_day.Text = "Calculate Days Using Basic Pay"
        Me.chk_basic_day.UseVisualStyleBackColor = True
        '
        'chk_esi
        '
        Me.chk_esi.AutoSize = True
        Me.chk_esi.Checked = True
        Me.chk_esi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_esi.Location = New System.Drawing.Point(12, 326)
        Me.chk_esi.Name = "chk_esi"
        Me.chk_esi.Size = New System.Drawing.Size(245, 19)
        Me.chk_esi.TabIndex = 64
        Me.chk_esi.Text = "Calculate ESI on Gross pay(Northfield Mills)"
        Me.chk_esi.UseVisualStyleBackColor = True
        '
        'chk_sgrd
        '
        Me.chk_sgrd.AutoSize = True
        Me.chk_sgrd.Checked = True
        Me.chk_sgrd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_sgrd.Location = New System.Drawing.Point(12, 351)
        Me.chk_sgrd.Name = "chk_sgrd"
        Me.chk_sgrd.Size = New System.Drawing.Size(160, 19)
        Me.chk_sgrd.TabIndex = 65
        Me.chk_sgrd.Text = "Export From Excel(SGRD)"
        Me.chk_sgrd.UseVisualStyleBackColor = True
        '
        'chk_esi_cut
        '
        Me.chk_esi_cut.AutoSize = True
        Me.chk_esi_cut.Checked = True
        Me.chk_esi_cut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_esi_cut.Location = New System.Drawing.Point(12, 376)
        Me.chk_esi_cut.Name = "chk_esi_cut"
        Me.chk_esi_cut.Size = New System.Drawing.Size(300, 19)
        Me.chk_esi_cut.TabIndex = 66
        Me.chk_esi_cut.Text = "ESI Not Calculate if Basic is Less Than 176 per day"
        Me.chk_esi_cut.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(312, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 15)
        Me.Label11.TabIndex = 72
        Me.Label11.Text = "SL"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(312, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "CL"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(312, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 15)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "EL"
        '
        'txt_sl_leave
        '
        Me.txt_sl_leave.Location = New System.Drawing.Point(348, 112)
        Me.txt_sl_leave.Name = "txt_sl_leave"
        Me.txt_sl_leave.Size = New System.Drawing.Size(100, 23)
        Me.txt_sl_leave.TabIndex = 70
        '
        'txt_cl_leave
        '
        Me.txt_cl_leave.Location = New System.Drawing.Point(348, 83)
        Me.txt_cl_leave.Name = "txt_cl_leave"
        Me.txt_cl_leave.Size = New System.Drawing.Size(100, 23)
        Me.txt_cl_leave.TabIndex = 69
        '
        'txt_el_leave
        '
        Me.txt_el_leave.Location = New System.Drawing.Point(348, 54)
        Me.txt_el_leave.Name = "txt_el_leave"
        Me.txt_el_leave.Size = New System.Drawing.Size(100, 23)
        Me.txt_el_leave.TabIndex = 71
        '
        'chk_bio
        '
        Me.chk_bio.AutoSize = True
        Me.chk_bio.Checked = True
        Me.chk_bio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_bio.Location = New System.Drawing.Point(12, 400)
        Me.chk_bio.Name = "chk_bio"
        Me.chk_bio.Size = New System.Drawing.Size(150, 19)
        Me.chk_bio.TabIndex = 66
        Me.chk_bio.Text = "Import From Biometric"
        Me.chk_bio.UseVisualStyleBackColor = True
        '
        'chk_bouns
        '
        Me.chk_bouns.AutoSize = True
        Me.chk_bouns.Checked = True
        Me.chk_bouns.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_bouns.Location = New System.Drawing.Point(12, 423)
        Me.chk_bouns.Name = "chk_bouns"
        Me.chk_bouns.Size = New System.Drawing.Size(219, 19)
        Me.chk_bouns.TabIndex = 66
        Me.chk_bouns.Text = "Calculate Bouns on 7000 Condition"
        Me.chk_bouns.UseVisualStyleBackColor = True
        '
        'chk_lic
        '
        Me.chk_lic.AutoSize = True
        Me.chk_lic.Checked = True
        Me.chk_lic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_lic.Location = New System.Drawing.Point(12, 446)
        Me.chk_lic.Name = "chk_lic"
        Me.chk_lic.Size = New System.Drawing.Size(147, 19)
        Me.chk_lic.TabIndex = 75
        Me.chk_lic.Text = "Cal EPF and ESI On LIC"
        Me.chk_lic.UseVisualStyleBackColor = True
        '
        'chk_basic_pay_excel
        '
        Me.chk_basic_pay_excel.AutoSize = True
        Me.chk_basic_pay_excel.Checked = True
        Me.chk_basic_pay_excel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_basic_pay_excel.Location = New System.Drawing.Point(348, 301)
        Me.chk_basic_pay_excel.Name = "chk_basic_pay_excel"
        Me.chk_basic_pay_excel.Size = New System.Drawing.Size(194, 19)
        Me.chk_basic_pay_excel.TabIndex = 76
        Me.chk_basic_pay_excel.Text = "Calculate Basic Pay from Excel"
        Me.chk_basic_pay_excel.UseVisualStyleBackColor = True
        '
        'chk_epf_10_per
        '
        Me.chk_epf_10_per.AutoSize = True
        Me.chk_epf_10_per.Checked = True
        Me.chk_epf_10_per.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_epf_10_per.Location = New System.Drawing.Point(348, 326)
        Me.chk_epf_10_per.Name = "chk_epf_10_per"
        Me.chk_epf_10_per.Size = New System.Drawing.Size(253, 19)
        Me.chk_epf_10_per.TabIndex = 77
        Me.chk_epf_10_per.Text = "Epf Calculation on 10%  As per Govt Rules"
        Me.chk_epf_10_per.UseVisualStyleBackColor = True
        '
        'chk_ot_esi
        '
        Me.chk_ot_esi.AutoSize = True
        Me.chk_ot_esi.Checked = True
        Me.chk_ot_esi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ot_esi.Location = New System.Drawing.Point(348, 351)
        Me.chk_ot_esi.Name = "chk_ot_esi"
        Me.chk_ot_esi.Size = New System.Drawing.Size(177, 19)
        Me.chk_ot_esi.TabIndex = 78
        Me.chk_ot_esi.Text = "Calculation esi on Overtime"
        Me.chk_ot_esi.UseVisualStyleBackColor = True
        '
        'chk_day_wise_option
        '
        Me.chk_day_wise_option.AutoSize = True
        Me.chk_day_wise_option.Checked = True
        Me.chk_day_wise_option.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_day_wise_option.Location = New System.Drawing.Point(348, 376)
        Me.chk_day_wise_option.Name = "chk_day_wise_option"
        Me.chk_day_wise_option.Size = New System.Drawing.Size(259, 19)
        Me.chk_day_wise_option.TabIndex = 79
        Me.chk_day_wise_option.Text = "Show Day Wise Option in Salary Genration"
        Me.chk_day_wise_option.UseVisualStyleBackColor = True
        '
        'system_setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(620, 571)
        Me.Controls.Add(Me.chk_day_wise_option)
        Me.Controls.Add(Me.chk_ot_esi)
        Me.Controls.Add(Me.chk_epf_10_per)
        Me.Controls.Add(Me.chk_basic_pay_excel)
        Me.Controls.Add(Me.chk_lic)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_sl_leave)
        Me.Controls.Add(Me.txt_cl_leave)
        Me.Controls.Add(Me.txt_el_leave)
        Me.Controls.Add(Me.chk_bouns)
        Me.Controls.Add(Me.chk_bio)
        Me.Controls.Add(Me.chk_esi_cut)
        Me.Controls.Add(Me.chk_sgrd)
        Me.Controls.Add(Me.chk_esi)
        Me.Controls.Add(Me.chk_basic_day)
        Me.Controls.Add(Me.chk_hra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_pay_slip)
        Me.Controls.Add(Me.chk_ctc)
        Me.Controls.Add(Me.chk_tss_bal)
        Me.Controls.Add(Me.chk_exp)
        Me.Controls.Add(Me.chk_ovt)
        Me.Controls.Add(Me.chk_da)
        Me.Controls.Add(Me.chk_arrear)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk_tss)
        Me.Controls.Add(Me.chk_all)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.chk_tds)
        Me.Controls.Add(Me.clr2)
        Me.Controls.Add(Me.clr1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_date1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "system_setup"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Setup"
        CType(Me.clr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lbl_date1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents clr2 As System.Windows.Forms.PictureBox
    Friend WithEvents clr1 As System.Windows.Forms.PictureBox
    Friend WithEvents chk_tds As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_all As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tss As System.Windows.Forms.CheckBox
    Friend WithEvents txt_cl As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_sl As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_fl As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_arrear As System.Windows.Forms.CheckBox
    Friend WithEvents chk_da As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ovt As System.Windows.Forms.CheckBox
    Friend WithEvents chk_exp As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tss_bal As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ctc As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_pay_slip As System.Windows.Forms.TextBox
    Friend WithEvents chk_hra As System.Windows.Forms.CheckBox
    Friend WithEvents chk_basic_day As System.Windows.Forms.CheckBox
    Friend WithEvents chk_esi As System.Windows.Forms.CheckBox
    Friend WithEvents chk_sgrd As System.Windows.Forms.CheckBox
    Friend WithEvents chk_esi_cut As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_sl_leave As System.Windows.Forms.TextBox
    Friend WithEvents txt_cl_leave As System.Windows.Forms.TextBox
    Friend WithEvents txt_el_leave As System.Windows.Forms.TextBox
    Friend WithEvents chk_bio As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bouns As System.Windows.Forms.CheckBox
    Friend WithEvents chk_lic As System.Windows.Forms.CheckBox
    Friend WithEvents chk_basic_pay_excel As System.Windows.Forms.CheckBox
    Friend WithEvents chk_epf_10_per As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ot_esi As System.Windows.Forms.CheckBox
    Friend WithEvents chk_day_wise_option As System.Windows.Forms.CheckBox
End Class
