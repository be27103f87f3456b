<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bank_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(bank_detail))
        Me.txt_bank_name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_address = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_che_no = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmb_paid = New System.Windows.Forms.ComboBox
        Me.txt_d_name = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_mob_no = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_d_bank_name = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt_che_date = New System.Windows.Forms.MaskedTextBox
        Me.txt_d_date = New System.Windows.Forms.MaskedTextBox
        Me.txt_re_date = New System.Windows.Forms.MaskedTextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_save = New System.Windows.Forms.Button
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_bank_name
        '
        Me.txt_bank_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_bank_name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_bank_name.Location = New System.Drawing.Point(213, 62)
        Me.txt_bank_name.Name = "txt_bank_name"
        Me.txt_bank_name.Size = New System.Drawing.Size(152, 23)
        Me.txt_bank_name.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Bank Name (Amonunt Remitted)"
        '
        'txt_address
        '
        Me.txt_address.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_address.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_address.Location = New System.Drawing.Point(213, 89)
        Me.txt_address.Multiline = True
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(152, 65)
        Me.txt_address.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Remittance Date"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Paid By"
        '
        'txt_che_no
        '
        Me.txt_che_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_che_no.Location = New System.Drawing.Point(213, 214)
        Me.txt_che_no.Name = "txt_che_no"
        Me.txt_che_no.Size = New System.Drawing.Size(152, 23)
        Me.txt_che_no.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Cheque/DD No."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Cheque/DD Date"
        '
        'cmb_paid
        '
        Me.cmb_paid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_paid.FormattingEnabled = True
        Me.cmb_paid.Items.AddRange(New Object() {"Cheque", "Demand Draft", "Cash"})
        Me.cmb_paid.Location = New System.Drawing.Point(213, 186)
        Me.cmb_paid.Name = "cmb_paid"
        Me.cmb_paid.Size = New System.Drawing.Size(153, 23)
        Me.cmb_paid.TabIndex = 4
        '
        'txt_d_name
        '
        Me.txt_d_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_d_name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_d_name.Location = New System.Drawing.Point(213, 292)
        Me.txt_d_name.Name = "txt_d_name"
        Me.txt_d_name.Size = New System.Drawing.Size(152, 23)
        Me.txt_d_name.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 294)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Name of Depositer"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 320)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Date of Depositer"
        '
        'txt_mob_no
        '
        Me.txt_mob_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_mob_no.Location = New System.Drawing.Point(214, 345)
        Me.txt_mob_no.Name = "txt_mob_no"
        Me.txt_mob_no.Size = New System.Drawing.Size(152, 23)
        Me.txt_mob_no.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 347)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Mobile No."
        '
        'txt_d_bank_name
        '
        Me.txt_d_bank_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_d_bank_name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_d_bank_name.Location = New System.Drawing.Point(213, 266)
        Me.txt_d_bank_name.Name = "txt_d_bank_name"
        Me.txt_d_bank_name.Size = New System.Drawing.Size(152, 23)
        Me.txt_d_bank_name.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 268)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Cheque/DD drawn bank Name"
        '
        'txt_che_date
        '
        Me.txt_che_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_che_date.Location = New System.Drawing.Point(213, 241)
        Me.txt_che_date.Mask = "00/00/0000"
        Me.txt_che_date.Name = "txt_che_date"
        Me.txt_che_date.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_che_date.Size = New System.Drawing.Size(88, 23)
        Me.txt_che_date.TabIndex = 6
        Me.txt_che_date.ValidatingType = GetType(Date)
        '
        'txt_d_date
        '
        Me.txt_d_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_d_date.Location = New System.Drawing.Point(213, 318)
        Me.txt_d_date.Mask = "00/00/0000"
        Me.txt_d_date.Name = "txt_d_date"
        Me.txt_d_date.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_d_date.Size = New System.Drawing.Size(88, 23)
        Me.txt_d_date.TabIndex = 9
        Me.txt_d_date.ValidatingType = GetType(Date)
        '
        'txt_re_date
        '
        Me.txt_re_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_re_date.Location = New System.Drawing.Point(213, 159)
        Me.txt_re_date.Mask = "00/00/0000"
        Me.txt_re_date.Name = "txt_re_date"
        Me.txt_re_date.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_re_date.Size = New System.Drawing.Size(88, 23)
        Me.txt_re_date.TabIndex = 3
        Me.txt_re_date.ValidatingType = GetType(Date)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "exit.png")
        Me.ImageList1.Images.SetKeyName(1, "report.png")
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(387, 50)
        Me.Panel3.TabIndex = 62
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
        Me.Label37.Size = New System.Drawing.Size(184, 35)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "Bank Details"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 386)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(387, 41)
        Me.Panel1.TabIndex = 61
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.ImageKey = "exit.png"
        Me.Button1.ImageList = Me.ImageList2
        Me.Button1.Location = New System.Drawing.Point(224, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 32)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "E&xit"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "delete icon.png")
        Me.ImageList2.Images.SetKeyName(1, "editPNG.png")
        Me.ImageList2.Images.SetKeyName(2, "exit.png")
        Me.ImageList2.Images.SetKeyName(3, "plus png.png")
        Me.ImageList2.Images.SetKeyName(4, "undo icon.png")
        Me.ImageList2.Images.SetKeyName(5, "Save icon PNG.png")
        Me.ImageList2.Images.SetKeyName(6, "mail_find.png")
        Me.ImageList2.Images.SetKeyName(7, "first.png")
        Me.ImageList2.Images.SetKeyName(8, "go_last.png")
        Me.ImageList2.Images.SetKeyName(9, "go_right.png")
        Me.ImageList2.Images.SetKeyName(10, "left.png")
        Me.ImageList2.Images.SetKeyName(11, "pages-brown-icon.png")
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.Transparent
        Me.btn_save.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.Color.Black
        Me.btn_save.ImageKey = "report.png"
        Me.btn_save.ImageList = Me.ImageList1
        Me.btn_save.Location = New System.Drawing.Point(92, 3)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(126, 32)
        Me.btn_save.TabIndex = 1
        Me.btn_save.Text = "Show &Report"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'bank_detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(387, 427)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txt_re_date)
        Me.Controls.Add(Me.txt_d_date)
        Me.Controls.Add(Me.txt_che_date)
        Me.Controls.Add(Me.cmb_paid)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_mob_no)
        Me.Controls.Add(Me.txt_d_name)
        Me.Controls.Add(Me.txt_d_bank_name)
        Me.Controls.Add(Me.txt_che_no)
        Me.Controls.Add(Me.txt_address)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_bank_name)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "bank_detail"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fill Bank Details"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_bank_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_che_no As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_paid As System.Windows.Forms.ComboBox
    Friend WithEvents txt_d_name As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_mob_no As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_d_bank_name As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_che_date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_d_date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_re_date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btn_save As System.Windows.Forms.Button

End Class
