<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bank_detail_new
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(bank_detail_new))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txt_che_date = New System.Windows.Forms.MaskedTextBox
        Me.cmb_paid = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_d_bank_name = New System.Windows.Forms.TextBox
        Me.txt_che_no = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.btn_save = New System.Windows.Forms.Button
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "exit.png")
        Me.ImageList1.Images.SetKeyName(1, "report.png")
        '
        'txt_che_date
        '
        Me.txt_che_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_che_date.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.txt_che_date.Location = New System.Drawing.Point(187, 131)
        Me.txt_che_date.Mask = "00/00/0000"
        Me.txt_che_date.Name = "txt_che_date"
        Me.txt_che_date.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_che_date.Size = New System.Drawing.Size(100, 23)
        Me.txt_che_date.TabIndex = 30
        Me.txt_che_date.ValidatingType = GetType(Date)
        '
        'cmb_paid
        '
        Me.cmb_paid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_paid.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.cmb_paid.FormattingEnabled = True
        Me.cmb_paid.Items.AddRange(New Object() {"Cheque", "Demand Draft", "Cash"})
        Me.cmb_paid.Location = New System.Drawing.Point(187, 73)
        Me.cmb_paid.Name = "cmb_paid"
        Me.cmb_paid.Size = New System.Drawing.Size(174, 23)
        Me.cmb_paid.TabIndex = 28
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(9, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(170, 15)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Cheque/DD drawn bank Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(9, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 15)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Cheque/DD Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(9, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Cheque/DD No."
        '
        'txt_d_bank_name
        '
        Me.txt_d_bank_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_d_bank_name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_d_bank_name.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.txt_d_bank_name.Location = New System.Drawing.Point(187, 158)
        Me.txt_d_bank_name.Name = "txt_d_bank_name"
        Me.txt_d_bank_name.Size = New System.Drawing.Size(174, 23)
        Me.txt_d_bank_name.TabIndex = 31
        '
        'txt_che_no
        '
        Me.txt_che_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_che_no.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.txt_che_no.Location = New System.Drawing.Point(187, 103)
        Me.txt_che_no.Name = "txt_che_no"
        Me.txt_che_no.Size = New System.Drawing.Size(174, 23)
        Me.txt_che_no.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(9, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Payment Mode"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 221)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(373, 41)
        Me.Panel1.TabIndex = 63
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.ImageKey = "exit.png"
        Me.Button1.ImageList = Me.ImageList2
        Me.Button1.Location = New System.Drawing.Point(217, 4)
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
        Me.btn_save.ImageList = Me.ImageList3
        Me.btn_save.Location = New System.Drawing.Point(85, 3)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(126, 32)
        Me.btn_save.TabIndex = 1
        Me.btn_save.Text = "Show &Report"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "exit.png")
        Me.ImageList3.Images.SetKeyName(1, "report.png")
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(373, 50)
        Me.Panel3.TabIndex = 64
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
        'bank_detail_new
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(373, 262)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txt_che_date)
        Me.Controls.Add(Me.cmb_paid)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_d_bank_name)
        Me.Controls.Add(Me.txt_che_no)
        Me.Controls.Add(Me.Label5)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "bank_detail_new"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Details"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txt_che_date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cmb_paid As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_d_bank_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_che_no As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
End Class
