<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class nominee_master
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(nominee_master))
        Me.txt_nom_add = New System.Windows.Forms.TextBox()
        Me.txt_nom_dob = New System.Windows.Forms.MaskedTextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txt_nom_rel = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_last = New System.Windows.Forms.Button()
        Me.btn_first = New System.Windows.Forms.Button()
        Me.btn_pre = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.txt_nominee = New System.Windows.Forms.TextBox()
        Me.txt_id = New System.Windows.Forms.TextBox()
        Me.lbl_p_no = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txt_branch_add = New System.Windows.Forms.TextBox()
        Me.txt_bank = New System.Windows.Forms.TextBox()
        Me.txt_branch = New System.Windows.Forms.TextBox()
        Me.txt_acc_no = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_bank_ifs = New System.Windows.Forms.TextBox()
        Me.txt_guardian = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_guardian_rel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmb_sex = New System.Windows.Forms.ComboBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_nom_add
        '
        Me.txt_nom_add.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_nom_add.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nom_add.Location = New System.Drawing.Point(356, 93)
        Me.txt_nom_add.Multiline = True
        Me.txt_nom_add.Name = "txt_nom_add"
        Me.txt_nom_add.Size = New System.Drawing.Size(175, 40)
        Me.txt_nom_add.TabIndex = 1
        '
        'txt_nom_dob
        '
        Me.txt_nom_dob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_nom_dob.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nom_dob.Location = New System.Drawing.Point(356, 166)
        Me.txt_nom_dob.Mask = "00/00/0000"
        Me.txt_nom_dob.Name = "txt_nom_dob"
        Me.txt_nom_dob.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_nom_dob.Size = New System.Drawing.Size(100, 22)
        Me.txt_nom_dob.TabIndex = 3
        Me.txt_nom_dob.ValidatingType = GetType(Date)
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(148, 168)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 14)
        Me.Label36.TabIndex = 52
        Me.Label36.Text = "Nominee D.O.B"
        '
        'txt_nom_rel
        '
        Me.txt_nom_rel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_nom_rel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nom_rel.Location = New System.Drawing.Point(356, 139)
        Me.txt_nom_rel.Name = "txt_nom_rel"
        Me.txt_nom_rel.Size = New System.Drawing.Size(176, 22)
        Me.txt_nom_rel.TabIndex = 2
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(148, 96)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(104, 14)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "Nominee Address"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(148, 139)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(145, 14)
        Me.Label39.TabIndex = 49
        Me.Label39.Text = "Relatioship with member"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(148, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 14)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Name of the nominee"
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
        Me.Label37.Size = New System.Drawing.Size(234, 35)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Nominee Master"
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.Color.Transparent
        Me.btn_next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_next.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.ImageKey = "go_right.png"
        Me.btn_next.Location = New System.Drawing.Point(560, 10)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_next.Size = New System.Drawing.Size(63, 28)
        Me.btn_next.TabIndex = 2
        Me.btn_next.Text = "Next"
        Me.btn_next.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_next.UseVisualStyleBackColor = False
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
        Me.Panel2.Size = New System.Drawing.Size(731, 49)
        Me.Panel2.TabIndex = 8
        '
        'btn_last
        '
        Me.btn_last.BackColor = System.Drawing.Color.Transparent
        Me.btn_last.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_last.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_last.ImageKey = "go_last.png"
        Me.btn_last.Location = New System.Drawing.Point(623, 10)
        Me.btn_last.Name = "btn_last"
        Me.btn_last.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_last.Size = New System.Drawing.Size(63, 28)
        Me.btn_last.TabIndex = 3
        Me.btn_last.Text = "Last"
        Me.btn_last.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_last.UseVisualStyleBackColor = False
        '
        'btn_first
        '
        Me.btn_first.BackColor = System.Drawing.Color.Transparent
        Me.btn_first.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_first.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_first.ImageKey = "first.png"
        Me.btn_first.Location = New System.Drawing.Point(434, 10)
        Me.btn_first.Name = "btn_first"
        Me.btn_first.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_first.Size = New System.Drawing.Size(63, 28)
        Me.btn_first.TabIndex = 0
        Me.btn_first.Text = "First"
        Me.btn_first.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_first.UseVisualStyleBackColor = False
        '
        'btn_pre
        '
        Me.btn_pre.BackColor = System.Drawing.Color.Transparent
        Me.btn_pre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pre.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pre.ImageKey = "left.png"
        Me.btn_pre.Location = New System.Drawing.Point(497, 10)
        Me.btn_pre.Name = "btn_pre"
        Me.btn_pre.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_pre.Size = New System.Drawing.Size(63, 28)
        Me.btn_pre.TabIndex = 1
        Me.btn_pre.Text = "Prev"
        Me.btn_pre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_pre.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_add)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.btn_cancel)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.btn_delete)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 469)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(731, 52)
        Me.Panel1.TabIndex = 5
        '
        'btn_add
        '
        Me.btn_add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_add.BackColor = System.Drawing.Color.Transparent
        Me.btn_add.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ImageKey = "plus png.png"
        Me.btn_add.ImageList = Me.ImageList1
        Me.btn_add.Location = New System.Drawing.Point(309, 6)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_add.Size = New System.Drawing.Size(80, 38)
        Me.btn_add.TabIndex = 0
        Me.btn_add.Text = "&Add"
        Me.btn_add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_add.UseVisualStyleBackColor = False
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
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button9.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ImageKey = "exit.png"
        Me.Button9.ImageList = Me.ImageList1
        Me.Button9.Location = New System.Drawing.Point(550, 6)
        Me.Button9.Name = "Button9"
        Me.Button9.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Button9.Size = New System.Drawing.Size(80, 38)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "E&xit"
        Me.Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageKey = "excel.png"
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(645, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Button2.Size = New System.Drawing.Size(80, 38)
        Me.Button2.TabIndex = 66
        Me.Button2.TabStop = False
        Me.Button2.Text = "Export"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ImageKey = "mail_find.png"
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(66, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Button3.Size = New System.Drawing.Size(80, 38)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "&Find"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btn_cancel
        '
        Me.btn_cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_cancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.ImageKey = "undo icon.png"
        Me.btn_cancel.ImageList = Me.ImageList1
        Me.btn_cancel.Location = New System.Drawing.Point(229, 6)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_cancel.Size = New System.Drawing.Size(80, 38)
        Me.btn_cancel.TabIndex = 60
        Me.btn_cancel.Text = "&Undo"
        Me.btn_cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_edit
        '
        Me.btn_edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_edit.BackColor = System.Drawing.Color.Transparent
        Me.btn_edit.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.ImageKey = "editPNG.png"
        Me.btn_edit.ImageList = Me.ImageList1
        Me.btn_edit.Location = New System.Drawing.Point(390, 6)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_edit.Size = New System.Drawing.Size(80, 38)
        Me.btn_edit.TabIndex = 5
        Me.btn_edit.Text = "&Edit"
        Me.btn_edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_edit.UseVisualStyleBackColor = False
        '
        'btn_delete
        '
        Me.btn_delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_delete.BackColor = System.Drawing.Color.Transparent
        Me.btn_delete.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.ImageKey = "delete icon.png"
        Me.btn_delete.ImageList = Me.ImageList1
        Me.btn_delete.Location = New System.Drawing.Point(470, 6)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_delete.Size = New System.Drawing.Size(80, 38)
        Me.btn_delete.TabIndex = 7
        Me.btn_delete.Text = "&Delete"
        Me.btn_delete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_delete.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_save.BackColor = System.Drawing.Color.Transparent
        Me.btn_save.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ImageKey = "Save icon PNG.png"
        Me.btn_save.ImageList = Me.ImageList1
        Me.btn_save.Location = New System.Drawing.Point(148, 6)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_save.Size = New System.Drawing.Size(80, 38)
        Me.btn_save.TabIndex = 0
        Me.btn_save.Text = "&Save"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'txt_nominee
        '
        Me.txt_nominee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_nominee.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nominee.Location = New System.Drawing.Point(356, 66)
        Me.txt_nominee.Name = "txt_nominee"
        Me.txt_nominee.Size = New System.Drawing.Size(175, 22)
        Me.txt_nominee.TabIndex = 0
        '
        'txt_id
        '
        Me.txt_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_id.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_id.Location = New System.Drawing.Point(420, 66)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.Size = New System.Drawing.Size(84, 22)
        Me.txt_id.TabIndex = 1
        Me.txt_id.TabStop = False
        '
        'lbl_p_no
        '
        Me.lbl_p_no.AutoSize = True
        Me.lbl_p_no.BackColor = System.Drawing.Color.Transparent
        Me.lbl_p_no.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_p_no.ForeColor = System.Drawing.Color.Blue
        Me.lbl_p_no.Location = New System.Drawing.Point(615, 69)
        Me.lbl_p_no.Name = "lbl_p_no"
        Me.lbl_p_no.Size = New System.Drawing.Size(58, 16)
        Me.lbl_p_no.TabIndex = 69
        Me.lbl_p_no.Text = "Label30"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(151, 427)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(113, 13)
        Me.Label70.TabIndex = 80
        Me.Label70.Text = "Full Address of Branch"
        '
        'txt_branch_add
        '
        Me.txt_branch_add.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_branch_add.Location = New System.Drawing.Point(360, 425)
        Me.txt_branch_add.Name = "txt_branch_add"
        Me.txt_branch_add.Size = New System.Drawing.Size(175, 20)
        Me.txt_branch_add.TabIndex = 9
        '
        'txt_bank
        '
        Me.txt_bank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_bank.Location = New System.Drawing.Point(360, 314)
        Me.txt_bank.Name = "txt_bank"
        Me.txt_bank.Size = New System.Drawing.Size(175, 20)
        Me.txt_bank.TabIndex = 5
        '
        'txt_branch
        '
        Me.txt_branch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_branch.Location = New System.Drawing.Point(360, 343)
        Me.txt_branch.Name = "txt_branch"
        Me.txt_branch.Size = New System.Drawing.Size(175, 20)
        Me.txt_branch.TabIndex = 6
        '
        'txt_acc_no
        '
        Me.txt_acc_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_acc_no.Location = New System.Drawing.Point(360, 372)
        Me.txt_acc_no.Name = "txt_acc_no"
        Me.txt_acc_no.Size = New System.Drawing.Size(175, 20)
        Me.txt_acc_no.TabIndex = 7
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(151, 315)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(32, 13)
        Me.Label71.TabIndex = 78
        Me.Label71.Text = "Bank"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Location = New System.Drawing.Point(151, 345)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(41, 13)
        Me.Label72.TabIndex = 77
        Me.Label72.Text = "Branch"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Location = New System.Drawing.Point(151, 374)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(95, 13)
        Me.Label73.TabIndex = 79
        Me.Label73.Text = "Bank Account No."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(152, 401)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(79, 13)
        Me.Label31.TabIndex = 76
        Me.Label31.Text = "Bank IFS Code"
        '
        'txt_bank_ifs
        '
        Me.txt_bank_ifs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_bank_ifs.Location = New System.Drawing.Point(360, 399)
        Me.txt_bank_ifs.Name = "txt_bank_ifs"
        Me.txt_bank_ifs.Size = New System.Drawing.Size(175, 20)
        Me.txt_bank_ifs.TabIndex = 8
        '
        'txt_guardian
        '
        Me.txt_guardian.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_guardian.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_guardian.Location = New System.Drawing.Point(232, 21)
        Me.txt_guardian.Name = "txt_guardian"
        Me.txt_guardian.Size = New System.Drawing.Size(175, 22)
        Me.txt_guardian.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 14)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "Guardian Name"
        '
        'txt_guardian_rel
        '
        Me.txt_guardian_rel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_guardian_rel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_guardian_rel.Location = New System.Drawing.Point(231, 49)
        Me.txt_guardian_rel.Name = "txt_guardian_rel"
        Me.txt_guardian_rel.Size = New System.Drawing.Size(176, 22)
        Me.txt_guardian_rel.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 14)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Guardian Relationship"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_guardian_rel)
        Me.GroupBox1.Controls.Add(Me.txt_guardian)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(128, 220)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(417, 88)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Guardian Detail"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(148, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 14)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Sex"
        '
        'cmb_sex
        '
        Me.cmb_sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_sex.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_sex.FormattingEnabled = True
        Me.cmb_sex.Items.AddRange(New Object() {" --Select Any-- ", "Male", "Female", "Transgender"})
        Me.cmb_sex.Location = New System.Drawing.Point(356, 194)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.Size = New System.Drawing.Size(175, 22)
        Me.cmb_sex.TabIndex = 4
        '
        'nominee_master
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 521)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmb_sex)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.txt_branch_add)
        Me.Controls.Add(Me.txt_bank)
        Me.Controls.Add(Me.txt_branch)
        Me.Controls.Add(Me.txt_acc_no)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txt_bank_ifs)
        Me.Controls.Add(Me.lbl_p_no)
        Me.Controls.Add(Me.txt_nominee)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_nom_add)
        Me.Controls.Add(Me.txt_nom_dob)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txt_nom_rel)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txt_id)
        Me.Name = "nominee_master"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nominee Master"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_nom_add As System.Windows.Forms.TextBox
    Friend WithEvents txt_nom_dob As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txt_nom_rel As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents btn_next As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn_last As System.Windows.Forms.Button
    Friend WithEvents btn_first As System.Windows.Forms.Button
    Friend WithEvents btn_pre As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents txt_nominee As System.Windows.Forms.TextBox
    Friend WithEvents txt_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_p_no As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txt_branch_add As System.Windows.Forms.TextBox
    Friend WithEvents txt_bank As System.Windows.Forms.TextBox
    Friend WithEvents txt_branch As System.Windows.Forms.TextBox
    Friend WithEvents txt_acc_no As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txt_bank_ifs As System.Windows.Forms.TextBox
    Friend WithEvents txt_guardian As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_guardian_rel As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmb_sex As System.Windows.Forms.ComboBox
End Class
