<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class allowance_master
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allowance_master))
        Me.cmb_type = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn_cancel = New System.Windows.Forms.Button
        Me.btn_add = New System.Windows.Forms.Button
        Me.btn_edit = New System.Windows.Forms.Button
        Me.btn_delete = New System.Windows.Forms.Button
        Me.btn_exit = New System.Windows.Forms.Button
        Me.btn_find = New System.Windows.Forms.Button
        Me.btn_save = New System.Windows.Forms.Button
        Me.btn_last = New System.Windows.Forms.Button
        Me.btn_next = New System.Windows.Forms.Button
        Me.btn_pre = New System.Windows.Forms.Button
        Me.btn_first = New System.Windows.Forms.Button
        Me.txt_code = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.txt_amt = New System.Windows.Forms.TextBox
        Me.txt_rate = New System.Windows.Forms.TextBox
        Me.cmb_cal = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.chk_esi = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb_link = New System.Windows.Forms.ComboBox
        Me.cmb_cal_type = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chk_epf = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb_type
        '
        Me.cmb_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_type.FormattingEnabled = True
        Me.cmb_type.Items.AddRange(New Object() {"Allowance", "Deduction"})
        Me.cmb_type.Location = New System.Drawing.Point(278, 162)
        Me.cmb_type.Name = "cmb_type"
        Me.cmb_type.Size = New System.Drawing.Size(163, 26)
        Me.cmb_type.TabIndex = 2
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(157, 165)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 18)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "Type"
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Location = New System.Drawing.Point(278, 79)
        Me.txt_name.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(259, 26)
        Me.txt_name.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(157, 81)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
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
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_cancel)
        Me.Panel1.Controls.Add(Me.btn_add)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.btn_delete)
        Me.Panel1.Controls.Add(Me.btn_exit)
        Me.Panel1.Controls.Add(Me.btn_find)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 307)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(705, 41)
        Me.Panel1.TabIndex = 5
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_cancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_cancel.ImageKey = "undo icon.png"
        Me.btn_cancel.ImageList = Me.ImageList1
        Me.btn_cancel.Location = New System.Drawing.Point(248, 3)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(68, 32)
        Me.btn_cancel.TabIndex = 2
        Me.btn_cancel.Text = "&Undo"
        Me.btn_cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_add
        '
        Me.btn_add.BackColor = System.Drawing.Color.Transparent
        Me.btn_add.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_add.ImageKey = "plus png.png"
        Me.btn_add.ImageList = Me.ImageList1
        Me.btn_add.Location = New System.Drawing.Point(110, 3)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(68, 32)
        Me.btn_add.TabIndex = 0
        Me.btn_add.Text = "&Add"
        Me.btn_add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_add.UseVisualStyleBackColor = False
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.Transparent
        Me.btn_edit.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_edit.ImageKey = "editPNG.png"
        Me.btn_edit.ImageList = Me.ImageList1
        Me.btn_edit.Location = New System.Drawing.Point(317, 3)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(68, 32)
        Me.btn_edit.TabIndex = 3
        Me.btn_edit.Text = "&Edit"
        Me.btn_edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_edit.UseVisualStyleBackColor = False
        '
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.Color.Transparent
        Me.btn_delete.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_delete.ImageKey = "delete icon.png"
        Me.btn_delete.ImageList = Me.ImageList1
        Me.btn_delete.Location = New System.Drawing.Point(386, 3)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(68, 32)
        Me.btn_delete.TabIndex = 4
        Me.btn_delete.Text = "&Delete"
        Me.btn_delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'btn_exit
        '
        Me.btn_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_exit.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_exit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_exit.ImageKey = "exit.png"
        Me.btn_exit.ImageList = Me.ImageList1
        Me.btn_exit.Location = New System.Drawing.Point(524, 3)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(68, 32)
        Me.btn_exit.TabIndex = 6
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'btn_find
        '
        Me.btn_find.BackColor = System.Drawing.Color.Transparent
        Me.btn_find.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_find.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_find.ImageKey = "mail_find.png"
        Me.btn_find.ImageList = Me.ImageList1
        Me.btn_find.Location = New System.Drawing.Point(455, 3)
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Size = New System.Drawing.Size(68, 32)
        Me.btn_find.TabIndex = 5
        Me.btn_find.Text = "&Find"
        Me.btn_find.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_find.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.Transparent
        Me.btn_save.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.Color.Black
        Me.btn_save.ImageKey = "Save icon PNG.png"
        Me.btn_save.ImageList = Me.ImageList1
        Me.btn_save.Location = New System.Drawing.Point(179, 3)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(68, 32)
        Me.btn_save.TabIndex = 1
        Me.btn_save.Text = "&Save"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'btn_last
        '
        Me.btn_last.BackColor = System.Drawing.Color.Transparent
        Me.btn_last.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_last.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_last.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_last.ForeColor = System.Drawing.Color.White
        Me.btn_last.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_last.ImageKey = "go_last.png"
        Me.btn_last.Location = New System.Drawing.Point(653, 13)
        Me.btn_last.Name = "btn_last"
        Me.btn_last.Size = New System.Drawing.Size(49, 25)
        Me.btn_last.TabIndex = 28
        Me.btn_last.TabStop = False
        Me.btn_last.Text = "Last"
        Me.btn_last.UseVisualStyleBackColor = False
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.Color.Transparent
        Me.btn_next.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_next.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.ForeColor = System.Drawing.Color.White
        Me.btn_next.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_next.ImageKey = "go_right.png"
        Me.btn_next.Location = New System.Drawing.Point(605, 13)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(49, 25)
        Me.btn_next.TabIndex = 27
        Me.btn_next.TabStop = False
        Me.btn_next.Text = "Next"
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'btn_pre
        '
        Me.btn_pre.BackColor = System.Drawing.Color.Transparent
        Me.btn_pre.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_pre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pre.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pre.ForeColor = System.Drawing.Color.White
        Me.btn_pre.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_pre.ImageKey = "left.png"
        Me.btn_pre.Location = New System.Drawing.Point(557, 13)
        Me.btn_pre.Name = "btn_pre"
        Me.btn_pre.Size = New System.Drawing.Size(49, 25)
        Me.btn_pre.TabIndex = 26
        Me.btn_pre.TabStop = False
        Me.btn_pre.Text = "Pre"
        Me.btn_pre.UseVisualStyleBackColor = False
        '
        'btn_first
        '
        Me.btn_first.BackColor = System.Drawing.Color.Transparent
        Me.btn_first.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn_first.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_first.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_first.ForeColor = System.Drawing.Color.White
        Me.btn_first.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_first.ImageKey = "first.png"
        Me.btn_first.Location = New System.Drawing.Point(509, 13)
        Me.btn_first.Name = "btn_first"
        Me.btn_first.Size = New System.Drawing.Size(49, 25)
        Me.btn_first.TabIndex = 25
        Me.btn_first.TabStop = False
        Me.btn_first.Text = "First"
        Me.btn_first.UseVisualStyleBackColor = False
        '
        'txt_code
        '
        Me.txt_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_code.Location = New System.Drawing.Point(322, 79)
        Me.txt_code.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_code.Name = "txt_code"
        Me.txt_code.Size = New System.Drawing.Size(215, 26)
        Me.txt_code.TabIndex = 45
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.btn_last)
        Me.Panel3.Controls.Add(Me.btn_next)
        Me.Panel3.Controls.Add(Me.btn_first)
        Me.Panel3.Controls.Add(Me.btn_pre)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(705, 50)
        Me.Panel3.TabIndex = 6
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Cambria", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(10, 8)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(405, 34)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Allowance/Deduction Master"
        '
        'txt_amt
        '
        Me.txt_amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_amt.Location = New System.Drawing.Point(584, 284)
        Me.txt_amt.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_amt.Name = "txt_amt"
        Me.txt_amt.Size = New System.Drawing.Size(108, 26)
        Me.txt_amt.TabIndex = 3
        Me.txt_amt.Visible = False
        '
        'txt_rate
        '
        Me.txt_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_rate.Location = New System.Drawing.Point(584, 284)
        Me.txt_rate.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_rate.Name = "txt_rate"
        Me.txt_rate.Size = New System.Drawing.Size(108, 26)
        Me.txt_rate.TabIndex = 4
        Me.txt_rate.Visible = False
        '
        'cmb_cal
        '
        Me.cmb_cal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cal.FormattingEnabled = True
        Me.cmb_cal.Items.AddRange(New Object() {"Monthly", "Days Wise"})
        Me.cmb_cal.Location = New System.Drawing.Point(278, 204)
        Me.cmb_cal.Name = "cmb_cal"
        Me.cmb_cal.Size = New System.Drawing.Size(163, 26)
        Me.cmb_cal.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(157, 208)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 18)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Calculate"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(518, 272)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 18)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Amount"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(570, 242)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 18)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Rate"
        Me.Label4.Visible = False
        '
        'chk_esi
        '
        Me.chk_esi.AutoSize = True
        Me.chk_esi.Location = New System.Drawing.Point(471, 164)
        Me.chk_esi.Name = "chk_esi"
        Me.chk_esi.Size = New System.Drawing.Size(105, 22)
        Me.chk_esi.TabIndex = 4
        Me.chk_esi.Text = "Calculate ESI"
        Me.chk_esi.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(156, 125)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 18)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Link With"
        '
        'cmb_link
        '
        Me.cmb_link.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_link.FormattingEnabled = True
        Me.cmb_link.Items.AddRange(New Object() {"Other Allowance", "LWF", "HRA", "Medical", "Conveyance", "Bouns", "Professional Tax"})
        Me.cmb_link.Location = New System.Drawing.Point(278, 122)
        Me.cmb_link.Name = "cmb_link"
        Me.cmb_link.Size = New System.Drawing.Size(163, 26)
        Me.cmb_link.TabIndex = 1
        '
        'cmb_cal_type
        '
        Me.cmb_cal_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_cal_type.FormattingEnabled = True
        Me.cmb_cal_type.Items.AddRange(New Object() {"Additon/Subtraction", "Percentage"})
        Me.cmb_cal_type.Location = New System.Drawing.Point(278, 246)
        Me.cmb_cal_type.Name = "cmb_cal_type"
        Me.cmb_cal_type.Size = New System.Drawing.Size(163, 26)
        Me.cmb_cal_type.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(157, 250)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 18)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "Calculation Type"
        '
        'chk_epf
        '
        Me.chk_epf.AutoSize = True
        Me.chk_epf.Location = New System.Drawing.Point(471, 192)
        Me.chk_epf.Name = "chk_epf"
        Me.chk_epf.Size = New System.Drawing.Size(109, 22)
        Me.chk_epf.TabIndex = 72
        Me.chk_epf.Text = "Calculate EPF"
        Me.chk_epf.UseVisualStyleBackColor = True
        '
        'allowance_master
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(705, 348)
        Me.Controls.Add(Me.chk_epf)
        Me.Controls.Add(Me.cmb_cal_type)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chk_esi)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmb_link)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmb_cal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_rate)
        Me.Controls.Add(Me.txt_amt)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.cmb_type)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt_code)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "allowance_master"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Allowance/Deduction Master"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmb_type As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents btn_last As System.Windows.Forms.Button
    Friend WithEvents btn_next As System.Windows.Forms.Button
    Friend WithEvents btn_pre As System.Windows.Forms.Button
    Friend WithEvents btn_first As System.Windows.Forms.Button
    Friend WithEvents txt_code As System.Windows.Forms.TextBox
    Friend WithEvents btn_find As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txt_amt As System.Windows.Forms.TextBox
    Friend WithEvents txt_rate As System.Windows.Forms.TextBox
    Friend WithEvents cmb_cal As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk_esi As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_link As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_cal_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chk_epf As System.Windows.Forms.CheckBox
End Class
