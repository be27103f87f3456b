<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class branch_master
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(branch_master))
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btn_last = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_first = New System.Windows.Forms.Button()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.btn_pre = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_address = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_abb = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_phone = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_id = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Label37.Size = New System.Drawing.Size(211, 35)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "Branch Master"
        '
        'btn_last
        '
        Me.btn_last.BackColor = System.Drawing.Color.Transparent
        Me.btn_last.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_last.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_last.ImageKey = "go_last.png"
        Me.btn_last.Location = New System.Drawing.Point(672, 9)
        Me.btn_last.Name = "btn_last"
        Me.btn_last.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_last.Size = New System.Drawing.Size(63, 28)
        Me.btn_last.TabIndex = 39
        Me.btn_last.Text = "Last"
        Me.btn_last.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_last.UseVisualStyleBackColor = False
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
        Me.Panel2.Size = New System.Drawing.Size(758, 49)
        Me.Panel2.TabIndex = 3
        '
        'btn_first
        '
        Me.btn_first.BackColor = System.Drawing.Color.Transparent
        Me.btn_first.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_first.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_first.ImageKey = "first.png"
        Me.btn_first.Location = New System.Drawing.Point(483, 9)
        Me.btn_first.Name = "btn_first"
        Me.btn_first.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_first.Size = New System.Drawing.Size(63, 28)
        Me.btn_first.TabIndex = 36
        Me.btn_first.Text = "First"
        Me.btn_first.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_first.UseVisualStyleBackColor = False
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.Color.Transparent
        Me.btn_next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_next.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_next.ImageKey = "go_right.png"
        Me.btn_next.Location = New System.Drawing.Point(609, 9)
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
        Me.btn_pre.Location = New System.Drawing.Point(546, 9)
        Me.btn_pre.Name = "btn_pre"
        Me.btn_pre.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_pre.Size = New System.Drawing.Size(63, 28)
        Me.btn_pre.TabIndex = 37
        Me.btn_pre.Text = "Prev"
        Me.btn_pre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_pre.UseVisualStyleBackColor = False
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
        'btn_delete
        '
        Me.btn_delete.BackColor = System.Drawing.Color.Transparent
        Me.btn_delete.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.ImageKey = "delete icon.png"
        Me.btn_delete.ImageList = Me.ImageList1
        Me.btn_delete.Location = New System.Drawing.Point(463, 6)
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
        Me.btn_save.Location = New System.Drawing.Point(139, 6)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_save.Size = New System.Drawing.Size(80, 38)
        Me.btn_save.TabIndex = 29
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
        Me.btn_exit.Location = New System.Drawing.Point(544, 6)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_exit.Size = New System.Drawing.Size(80, 38)
        Me.btn_exit.TabIndex = 34
        Me.btn_exit.Text = "E&xit"
        Me.btn_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'btn_add
        '
        Me.btn_add.BackColor = System.Drawing.Color.Transparent
        Me.btn_add.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ImageKey = "plus png.png"
        Me.btn_add.ImageList = Me.ImageList1
        Me.btn_add.Location = New System.Drawing.Point(301, 6)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_add.Size = New System.Drawing.Size(80, 38)
        Me.btn_add.TabIndex = 31
        Me.btn_add.Text = "&Add"
        Me.btn_add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_add.UseVisualStyleBackColor = False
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
        Me.Panel1.Location = New System.Drawing.Point(0, 243)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(758, 52)
        Me.Panel1.TabIndex = 4
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_cancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.ImageKey = "undo icon.png"
        Me.btn_cancel.ImageList = Me.ImageList1
        Me.btn_cancel.Location = New System.Drawing.Point(220, 6)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_cancel.Size = New System.Drawing.Size(80, 38)
        Me.btn_cancel.TabIndex = 30
        Me.btn_cancel.Text = "&Undo"
        Me.btn_cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.Transparent
        Me.btn_edit.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.ImageKey = "editPNG.png"
        Me.btn_edit.ImageList = Me.ImageList1
        Me.btn_edit.Location = New System.Drawing.Point(382, 6)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.btn_edit.Size = New System.Drawing.Size(80, 38)
        Me.btn_edit.TabIndex = 32
        Me.btn_edit.Text = "&Edit"
        Me.btn_edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_edit.UseVisualStyleBackColor = False
        '
        'txt_name
        '
        Me.txt_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_name.Location = New System.Drawing.Point(283, 87)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(280, 20)
        Me.txt_name.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(167, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "Name"
        '
        'txt_address
        '
        Me.txt_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address.Location = New System.Drawing.Point(283, 113)
        Me.txt_address.Multiline = True
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(280, 53)
        Me.txt_address.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(167, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Address"
        '
        'txt_abb
        '
        Me.txt_abb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_abb.Location = New System.Drawing.Point(283, 172)
        Me.txt_abb.Name = "txt_abb"
        Me.txt_abb.Size = New System.Drawing.Size(280, 20)
        Me.txt_abb.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(167, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Abb"
        '
        'txt_phone
        '
        Me.txt_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone.Location = New System.Drawing.Point(283, 198)
        Me.txt_phone.Name = "txt_phone"
        Me.txt_phone.Size = New System.Drawing.Size(280, 20)
        Me.txt_phone.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(167, 202)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Phone No"
        '
        'txt_id
        '
        Me.txt_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_id.Location = New System.Drawing.Point(283, 87)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.Size = New System.Drawing.Size(48, 20)
        Me.txt_id.TabIndex = 37
        '
        'branch_master
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 295)
        Me.Controls.Add(Me.txt_phone)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_abb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_address)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txt_id)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "branch_master"
        Me.Text = "Branch Master"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents btn_last As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn_first As System.Windows.Forms.Button
    Friend WithEvents btn_next As System.Windows.Forms.Button
    Friend WithEvents btn_pre As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents btn_add As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_abb As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_phone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_id As System.Windows.Forms.TextBox
End Class
