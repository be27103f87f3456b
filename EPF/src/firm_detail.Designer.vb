<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class firm_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(firm_detail))
        Me.txt_c_id = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_c_name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_address = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_city = New System.Windows.Forms.TextBox()
        Me.txt_district = New System.Windows.Forms.TextBox()
        Me.txt_pin = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_phone = New System.Windows.Forms.TextBox()
        Me.txt_fax = New System.Windows.Forms.TextBox()
        Me.txt_tan = New System.Windows.Forms.TextBox()
        Me.txt_pan = New System.Windows.Forms.TextBox()
        Me.txt_esi = New System.Windows.Forms.TextBox()
        Me.txt_epf = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txt_to = New System.Windows.Forms.MaskedTextBox()
        Me.txt_from = New System.Windows.Forms.MaskedTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_exe = New System.Windows.Forms.CheckBox()
        Me.chk_brick = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_add = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.cmb_status = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmb_state = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_sign_name = New System.Windows.Forms.TextBox()
        Me.txt_sign_desi = New System.Windows.Forms.TextBox()
        Me.txt_sign_mob = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.PIC = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_head = New System.Windows.Forms.Label()
        Me.txt_epfoffice = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txt_bank = New System.Windows.Forms.TextBox()
        Me.txt_branch = New System.Windows.Forms.TextBox()
        Me.txt_acc_no = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PIC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_c_id
        '
        Me.txt_c_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_c_id.Location = New System.Drawing.Point(136, 14)
        Me.txt_c_id.Name = "txt_c_id"
        Me.txt_c_id.Size = New System.Drawing.Size(163, 22)
        Me.txt_c_id.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Company Code"
        '
        'txt_c_name
        '
        Me.txt_c_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_c_name.Location = New System.Drawing.Point(136, 43)
        Me.txt_c_name.Name = "txt_c_name"
        Me.txt_c_name.Size = New System.Drawing.Size(163, 22)
        Me.txt_c_name.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "* Company Name"
        '
        'txt_address
        '
        Me.txt_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address.Location = New System.Drawing.Point(136, 130)
        Me.txt_address.Multiline = True
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(163, 54)
        Me.txt_address.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 14)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Address"
        '
        'txt_city
        '
        Me.txt_city.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_city.Location = New System.Drawing.Point(136, 191)
        Me.txt_city.Name = "txt_city"
        Me.txt_city.Size = New System.Drawing.Size(163, 22)
        Me.txt_city.TabIndex = 5
        '
        'txt_district
        '
        Me.txt_district.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_district.Location = New System.Drawing.Point(136, 251)
        Me.txt_district.Name = "txt_district"
        Me.txt_district.Size = New System.Drawing.Size(163, 22)
        Me.txt_district.TabIndex = 7
        '
        'txt_pin
        '
        Me.txt_pin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pin.Location = New System.Drawing.Point(136, 309)
        Me.txt_pin.Name = "txt_pin"
        Me.txt_pin.Size = New System.Drawing.Size(155, 22)
        Me.txt_pin.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "District"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 311)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 14)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Pin Code"
        '
        'txt_phone
        '
        Me.txt_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone.Location = New System.Drawing.Point(444, 18)
        Me.txt_phone.Name = "txt_phone"
        Me.txt_phone.Size = New System.Drawing.Size(143, 22)
        Me.txt_phone.TabIndex = 10
        '
        'txt_fax
        '
        Me.txt_fax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_fax.Location = New System.Drawing.Point(444, 47)
        Me.txt_fax.Name = "txt_fax"
        Me.txt_fax.Size = New System.Drawing.Size(143, 22)
        Me.txt_fax.TabIndex = 11
        '
        'txt_tan
        '
        Me.txt_tan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tan.Location = New System.Drawing.Point(444, 134)
        Me.txt_tan.MaxLength = 10
        Me.txt_tan.Name = "txt_tan"
        Me.txt_tan.Size = New System.Drawing.Size(143, 22)
        Me.txt_tan.TabIndex = 14
        '
        'txt_pan
        '
        Me.txt_pan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pan.Location = New System.Drawing.Point(444, 105)
        Me.txt_pan.MaxLength = 10
        Me.txt_pan.Name = "txt_pan"
        Me.txt_pan.Size = New System.Drawing.Size(143, 22)
        Me.txt_pan.TabIndex = 13
        '
        'txt_esi
        '
        Me.txt_esi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_esi.Location = New System.Drawing.Point(136, 72)
        Me.txt_esi.Name = "txt_esi"
        Me.txt_esi.Size = New System.Drawing.Size(163, 22)
        Me.txt_esi.TabIndex = 2
        '
        'txt_epf
        '
        Me.txt_epf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_epf.Location = New System.Drawing.Point(136, 101)
        Me.txt_epf.Name = "txt_epf"
        Me.txt_epf.Size = New System.Drawing.Size(163, 22)
        Me.txt_epf.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(348, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 14)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Phone"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(348, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 14)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "TAN"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(348, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 14)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Fax"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 14)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "ESI Code"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(348, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 14)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "PAN"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 14)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "EPF Code"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.txt_to)
        Me.GroupBox4.Controls.Add(Me.txt_from)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(605, 223)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(183, 89)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Session"
        '
        'txt_to
        '
        Me.txt_to.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_to.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_to.Location = New System.Drawing.Point(56, 48)
        Me.txt_to.Mask = "00/00/0000"
        Me.txt_to.Name = "txt_to"
        Me.txt_to.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_to.Size = New System.Drawing.Size(100, 23)
        Me.txt_to.TabIndex = 1
        Me.txt_to.ValidatingType = GetType(Date)
        '
        'txt_from
        '
        Me.txt_from.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_from.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_from.Location = New System.Drawing.Point(56, 22)
        Me.txt_from.Mask = "00/00/0000"
        Me.txt_from.Name = "txt_from"
        Me.txt_from.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_from.Size = New System.Drawing.Size(100, 23)
        Me.txt_from.TabIndex = 0
        Me.txt_from.ValidatingType = GetType(Date)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(15, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 15)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "To"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(15, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 15)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "From"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(418, 315)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(75, 14)
        Me.LinkLabel1.TabIndex = 19
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Browse Logo"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_exe)
        Me.GroupBox1.Controls.Add(Me.chk_brick)
        Me.GroupBox1.Location = New System.Drawing.Point(356, 187)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(237, 50)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Type"
        '
        'chk_exe
        '
        Me.chk_exe.AutoSize = True
        Me.chk_exe.Location = New System.Drawing.Point(131, 19)
        Me.chk_exe.Name = "chk_exe"
        Me.chk_exe.Size = New System.Drawing.Size(79, 18)
        Me.chk_exe.TabIndex = 17
        Me.chk_exe.Text = "Exempted"
        Me.chk_exe.UseVisualStyleBackColor = True
        '
        'chk_brick
        '
        Me.chk_brick.AutoSize = True
        Me.chk_brick.Location = New System.Drawing.Point(21, 19)
        Me.chk_brick.Name = "chk_brick"
        Me.chk_brick.Size = New System.Drawing.Size(92, 18)
        Me.chk_brick.TabIndex = 16
        Me.chk_brick.Text = "Bricks Made"
        Me.chk_brick.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_cancel)
        Me.Panel1.Controls.Add(Me.btn_add)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.btn_delete)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.btn_exit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 425)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(811, 45)
        Me.Panel1.TabIndex = 17
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_cancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.ImageKey = "undo icon.png"
        Me.btn_cancel.ImageList = Me.ImageList1
        Me.btn_cancel.Location = New System.Drawing.Point(244, 4)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_cancel.Size = New System.Drawing.Size(79, 34)
        Me.btn_cancel.TabIndex = 1
        Me.btn_cancel.Text = "&Undo"
        Me.btn_cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_cancel.UseVisualStyleBackColor = False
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
        'btn_add
        '
        Me.btn_add.BackColor = System.Drawing.Color.Transparent
        Me.btn_add.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ImageKey = "plus png.png"
        Me.btn_add.ImageList = Me.ImageList1
        Me.btn_add.Location = New System.Drawing.Point(324, 4)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_add.Size = New System.Drawing.Size(79, 34)
        Me.btn_add.TabIndex = 2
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
        Me.btn_edit.Location = New System.Drawing.Point(404, 4)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_edit.Size = New System.Drawing.Size(79, 34)
        Me.btn_edit.TabIndex = 3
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
        Me.btn_delete.Location = New System.Drawing.Point(484, 4)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_delete.Size = New System.Drawing.Size(79, 34)
        Me.btn_delete.TabIndex = 4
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
        Me.btn_save.Location = New System.Drawing.Point(164, 4)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_save.Size = New System.Drawing.Size(79, 34)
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
        Me.btn_exit.Location = New System.Drawing.Point(564, 4)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_exit.Size = New System.Drawing.Size(79, 34)
        Me.btn_exit.TabIndex = 5
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.FormattingEnabled = True
        Me.cmb_status.Items.AddRange(New Object() {"COMPANY", "INDIVIDUAL", "FIRM"})
        Me.cmb_status.Location = New System.Drawing.Point(136, 279)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(155, 22)
        Me.cmb_status.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(17, 282)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 14)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Status"
        '
        'cmb_state
        '
        Me.cmb_state.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_state.FormattingEnabled = True
        Me.cmb_state.Items.AddRange(New Object() {"--Select Any--", "Andra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chhattisgarh", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Madya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttaranchal", "Uttar Pradesh", "West Bengal", "Andaman and Nicobar Islands", "Chandigarh", "Dadar and Nagar Haveli", "Daman and Diu", "Delhi", "Lakshadeep", "Pondicherry"})
        Me.cmb_state.Location = New System.Drawing.Point(136, 220)
        Me.cmb_state.Name = "cmb_state"
        Me.cmb_state.Size = New System.Drawing.Size(195, 22)
        Me.cmb_state.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 223)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 14)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "State"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.txt_sign_name)
        Me.GroupBox3.Controls.Add(Me.txt_sign_desi)
        Me.GroupBox3.Controls.Add(Me.txt_sign_mob)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.GroupBox3.Location = New System.Drawing.Point(605, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(188, 205)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Authorised Signatory"
        '
        'txt_sign_name
        '
        Me.txt_sign_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sign_name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_sign_name.Location = New System.Drawing.Point(7, 48)
        Me.txt_sign_name.Name = "txt_sign_name"
        Me.txt_sign_name.Size = New System.Drawing.Size(175, 23)
        Me.txt_sign_name.TabIndex = 0
        '
        'txt_sign_desi
        '
        Me.txt_sign_desi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sign_desi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_sign_desi.Location = New System.Drawing.Point(7, 98)
        Me.txt_sign_desi.Name = "txt_sign_desi"
        Me.txt_sign_desi.Size = New System.Drawing.Size(175, 23)
        Me.txt_sign_desi.TabIndex = 1
        '
        'txt_sign_mob
        '
        Me.txt_sign_mob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_sign_mob.Location = New System.Drawing.Point(7, 150)
        Me.txt_sign_mob.MaxLength = 13
        Me.txt_sign_mob.Name = "txt_sign_mob"
        Me.txt_sign_mob.Size = New System.Drawing.Size(175, 23)
        Me.txt_sign_mob.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 130)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 15)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Mobile No."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 15)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Designation"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 15)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(348, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Email Id"
        '
        'txt_email
        '
        Me.txt_email.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_email.Location = New System.Drawing.Point(444, 76)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(143, 22)
        Me.txt_email.TabIndex = 12
        '
        'PIC
        '
        Me.PIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PIC.Location = New System.Drawing.Point(421, 239)
        Me.PIC.Name = "PIC"
        Me.PIC.Size = New System.Drawing.Size(172, 73)
        Me.PIC.TabIndex = 36
        Me.PIC.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl_head)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(811, 46)
        Me.Panel2.TabIndex = 41
        '
        'lbl_head
        '
        Me.lbl_head.AutoSize = True
        Me.lbl_head.Font = New System.Drawing.Font("Cambria", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_head.ForeColor = System.Drawing.Color.White
        Me.lbl_head.Location = New System.Drawing.Point(11, 8)
        Me.lbl_head.Name = "lbl_head"
        Me.lbl_head.Size = New System.Drawing.Size(173, 25)
        Me.lbl_head.TabIndex = 17
        Me.lbl_head.Text = "Create Employer"
        '
        'txt_epfoffice
        '
        Me.txt_epfoffice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_epfoffice.Location = New System.Drawing.Point(445, 162)
        Me.txt_epfoffice.MaxLength = 10
        Me.txt_epfoffice.Name = "txt_epfoffice"
        Me.txt_epfoffice.Size = New System.Drawing.Size(143, 22)
        Me.txt_epfoffice.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(341, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 14)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "EPF Office/PF Trust"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(811, 376)
        Me.TabControl1.TabIndex = 43
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txt_epfoffice)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.PIC)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txt_c_id)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.txt_epf)
        Me.TabPage1.Controls.Add(Me.txt_phone)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txt_c_name)
        Me.TabPage1.Controls.Add(Me.txt_pin)
        Me.TabPage1.Controls.Add(Me.txt_fax)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.cmb_status)
        Me.TabPage1.Controls.Add(Me.txt_esi)
        Me.TabPage1.Controls.Add(Me.txt_city)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.txt_district)
        Me.TabPage1.Controls.Add(Me.txt_tan)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cmb_state)
        Me.TabPage1.Controls.Add(Me.txt_email)
        Me.TabPage1.Controls.Add(Me.txt_address)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txt_pan)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(803, 349)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Company Detail"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txt_bank)
        Me.TabPage2.Controls.Add(Me.txt_branch)
        Me.TabPage2.Controls.Add(Me.txt_acc_no)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(803, 349)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Other Detail"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txt_bank
        '
        Me.txt_bank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_bank.Location = New System.Drawing.Point(161, 28)
        Me.txt_bank.Name = "txt_bank"
        Me.txt_bank.Size = New System.Drawing.Size(175, 22)
        Me.txt_bank.TabIndex = 70
        '
        'txt_branch
        '
        Me.txt_branch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_branch.Location = New System.Drawing.Point(161, 57)
        Me.txt_branch.Name = "txt_branch"
        Me.txt_branch.Size = New System.Drawing.Size(175, 22)
        Me.txt_branch.TabIndex = 71
        '
        'txt_acc_no
        '
        Me.txt_acc_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_acc_no.Location = New System.Drawing.Point(161, 86)
        Me.txt_acc_no.Name = "txt_acc_no"
        Me.txt_acc_no.Size = New System.Drawing.Size(175, 22)
        Me.txt_acc_no.TabIndex = 72
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(61, 35)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(34, 14)
        Me.Label71.TabIndex = 74
        Me.Label71.Text = "Bank"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Location = New System.Drawing.Point(61, 65)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(44, 14)
        Me.Label72.TabIndex = 73
        Me.Label72.Text = "Branch"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Location = New System.Drawing.Point(61, 94)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(100, 14)
        Me.Label73.TabIndex = 75
        Me.Label73.Text = "Bank Account No."
        '
        'firm_detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(811, 470)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "firm_detail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EMPLOYER DETAIL"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PIC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_c_id As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_c_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_city As System.Windows.Forms.TextBox
    Friend WithEvents txt_district As System.Windows.Forms.TextBox
    Friend WithEvents txt_pin As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_phone As System.Windows.Forms.TextBox
    Friend WithEvents txt_fax As System.Windows.Forms.TextBox
    Friend WithEvents txt_tan As System.Windows.Forms.TextBox
    Friend WithEvents txt_pan As System.Windows.Forms.TextBox
    Friend WithEvents txt_esi As System.Windows.Forms.TextBox
    Friend WithEvents txt_epf As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_email As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmb_status As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmb_state As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_exe As System.Windows.Forms.CheckBox
    Friend WithEvents chk_brick As System.Windows.Forms.CheckBox
    Friend WithEvents PIC As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_sign_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_sign_desi As System.Windows.Forms.TextBox
    Friend WithEvents txt_sign_mob As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_to As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_from As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_head As System.Windows.Forms.Label
    Friend WithEvents txt_epfoffice As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txt_bank As System.Windows.Forms.TextBox
    Friend WithEvents txt_branch As System.Windows.Forms.TextBox
    Friend WithEvents txt_acc_no As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
End Class
