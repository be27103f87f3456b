<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Employee_Report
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Employee_Report))
        Me.cmb_month = New System.Windows.Forms.ComboBox()
        Me.lbl_mon = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_head = New System.Windows.Forms.Label()
        Me.cmb_type = New System.Windows.Forms.ComboBox()
        Me.lbl_type = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.cmd_dept = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.cmb_status = New System.Windows.Forms.ComboBox()
        Me.chk_without_detail = New System.Windows.Forms.CheckBox()
        Me.txt_from = New System.Windows.Forms.MaskedTextBox()
        Me.txt_to = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmb_year = New System.Windows.Forms.ComboBox()
        Me.lbl_year = New System.Windows.Forms.Label()
        Me.CMB_Type_Labour = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_add_line = New System.Windows.Forms.Label()
        Me.txt_add_line = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb_month
        '
        Me.cmb_month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.cmb_month.FormattingEnabled = True
        Me.cmb_month.Location = New System.Drawing.Point(106, 125)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(153, 23)
        Me.cmb_month.TabIndex = 0
        '
        'lbl_mon
        '
        Me.lbl_mon.AutoSize = True
        Me.lbl_mon.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_mon.Location = New System.Drawing.Point(11, 129)
        Me.lbl_mon.Name = "lbl_mon"
        Me.lbl_mon.Size = New System.Drawing.Size(43, 15)
        Me.lbl_mon.TabIndex = 14
        Me.lbl_mon.Text = "Month"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "exit.png")
        Me.ImageList1.Images.SetKeyName(1, "report.png")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 260)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(389, 46)
        Me.Panel1.TabIndex = 15
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button3.ImageKey = "report.png"
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(88, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 37)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Show &Report"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button1.ImageKey = "exit.png"
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(207, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 37)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "E&xit"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "exit.png")
        Me.ImageList2.Images.SetKeyName(1, "report.png")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl_head)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(389, 46)
        Me.Panel2.TabIndex = 16
        '
        'lbl_head
        '
        Me.lbl_head.AutoSize = True
        Me.lbl_head.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_head.ForeColor = System.Drawing.Color.White
        Me.lbl_head.Location = New System.Drawing.Point(11, 8)
        Me.lbl_head.Name = "lbl_head"
        Me.lbl_head.Size = New System.Drawing.Size(68, 22)
        Me.lbl_head.TabIndex = 17
        Me.lbl_head.Text = "Label1"
        '
        'cmb_type
        '
        Me.cmb_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_type.FormattingEnabled = True
        Me.cmb_type.Items.AddRange(New Object() {"Half Year", "Full Year"})
        Me.cmb_type.Location = New System.Drawing.Point(106, 151)
        Me.cmb_type.Name = "cmb_type"
        Me.cmb_type.Size = New System.Drawing.Size(121, 23)
        Me.cmb_type.TabIndex = 1
        Me.cmb_type.Visible = False
        '
        'lbl_type
        '
        Me.lbl_type.AutoSize = True
        Me.lbl_type.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_type.Location = New System.Drawing.Point(21, 154)
        Me.lbl_type.Name = "lbl_type"
        Me.lbl_type.Size = New System.Drawing.Size(31, 15)
        Me.lbl_type.TabIndex = 18
        Me.lbl_type.Text = "Type"
        Me.lbl_type.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(264, 150)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(95, 19)
        Me.CheckBox1.TabIndex = 19
        Me.CheckBox1.Text = "With Details"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'cmd_dept
        '
        Me.cmd_dept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmd_dept.FormattingEnabled = True
        Me.cmd_dept.Location = New System.Drawing.Point(106, 93)
        Me.cmd_dept.Name = "cmd_dept"
        Me.cmd_dept.Size = New System.Drawing.Size(153, 23)
        Me.cmd_dept.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(11, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Department"
        '
        'lbl_status
        '
        Me.lbl_status.AutoSize = True
        Me.lbl_status.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_status.Location = New System.Drawing.Point(21, 183)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(41, 15)
        Me.lbl_status.TabIndex = 23
        Me.lbl_status.Text = "Status"
        Me.lbl_status.Visible = False
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.FormattingEnabled = True
        Me.cmb_status.Items.AddRange(New Object() {"All", "Join Worker List", "Left Worker List"})
        Me.cmb_status.Location = New System.Drawing.Point(106, 180)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(121, 23)
        Me.cmb_status.TabIndex = 22
        Me.cmb_status.Visible = False
        '
        'chk_without_detail
        '
        Me.chk_without_detail.AutoSize = True
        Me.chk_without_detail.Location = New System.Drawing.Point(264, 125)
        Me.chk_without_detail.Name = "chk_without_detail"
        Me.chk_without_detail.Size = New System.Drawing.Size(113, 19)
        Me.chk_without_detail.TabIndex = 24
        Me.chk_without_detail.Text = "Without Details"
        Me.chk_without_detail.UseVisualStyleBackColor = True
        Me.chk_without_detail.Visible = False
        '
        'txt_from
        '
        Me.txt_from.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_from.Location = New System.Drawing.Point(106, 159)
        Me.txt_from.Mask = "00/00/0000"
        Me.txt_from.Name = "txt_from"
        Me.txt_from.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_from.Size = New System.Drawing.Size(153, 23)
        Me.txt_from.TabIndex = 62
        Me.txt_from.ValidatingType = GetType(Date)
        Me.txt_from.Visible = False
        '
        'txt_to
        '
        Me.txt_to.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_to.Location = New System.Drawing.Point(106, 188)
        Me.txt_to.Mask = "00/00/0000"
        Me.txt_to.Name = "txt_to"
        Me.txt_to.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_to.Size = New System.Drawing.Size(153, 23)
        Me.txt_to.TabIndex = 63
        Me.txt_to.ValidatingType = GetType(Date)
        Me.txt_to.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 162)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Starting Date"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 190)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 15)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "Ending Date"
        Me.Label6.Visible = False
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.FormattingEnabled = True
        Me.cmb_year.Location = New System.Drawing.Point(288, 212)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(139, 23)
        Me.cmb_year.TabIndex = 66
        Me.cmb_year.Visible = False
        '
        'lbl_year
        '
        Me.lbl_year.AutoSize = True
        Me.lbl_year.Location = New System.Drawing.Point(285, 185)
        Me.lbl_year.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_year.Name = "lbl_year"
        Me.lbl_year.Size = New System.Drawing.Size(30, 15)
        Me.lbl_year.TabIndex = 67
        Me.lbl_year.Text = "Year"
        Me.lbl_year.Visible = False
        '
        'CMB_Type_Labour
        '
        Me.CMB_Type_Labour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Type_Labour.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.CMB_Type_Labour.FormattingEnabled = True
        Me.CMB_Type_Labour.Items.AddRange(New Object() {"All", "Only Deduction", "Only Allowance"})
        Me.CMB_Type_Labour.Location = New System.Drawing.Point(106, 219)
        Me.CMB_Type_Labour.Name = "CMB_Type_Labour"
        Me.CMB_Type_Labour.Size = New System.Drawing.Size(153, 23)
        Me.CMB_Type_Labour.TabIndex = 68
        Me.CMB_Type_Labour.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(11, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = " Type"
        Me.Label2.Visible = False
        '
        'lbl_add_line
        '
        Me.lbl_add_line.AutoSize = True
        Me.lbl_add_line.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_add_line.Location = New System.Drawing.Point(11, 65)
        Me.lbl_add_line.Name = "lbl_add_line"
        Me.lbl_add_line.Size = New System.Drawing.Size(92, 15)
        Me.lbl_add_line.TabIndex = 71
        Me.lbl_add_line.Text = "Add Line At Last"
        Me.lbl_add_line.Visible = False
        '
        'txt_add_line
        '
        Me.txt_add_line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txt_add_line.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.txt_add_line.FormattingEnabled = True
        Me.txt_add_line.Items.AddRange(New Object() {"Yes", "No"})
        Me.txt_add_line.Location = New System.Drawing.Point(106, 62)
        Me.txt_add_line.Name = "txt_add_line"
        Me.txt_add_line.Size = New System.Drawing.Size(153, 23)
        Me.txt_add_line.TabIndex = 72
        Me.txt_add_line.Visible = False
        '
        'Employee_Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(389, 306)
        Me.Controls.Add(Me.txt_add_line)
        Me.Controls.Add(Me.lbl_add_line)
        Me.Controls.Add(Me.CMB_Type_Labour)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_year)
        Me.Controls.Add(Me.lbl_year)
        Me.Controls.Add(Me.txt_from)
        Me.Controls.Add(Me.txt_to)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chk_without_detail)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.cmb_status)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_dept)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lbl_type)
        Me.Controls.Add(Me.cmb_type)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmb_month)
        Me.Controls.Add(Me.lbl_mon)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Employee_Report"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employer_Report"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_month As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_mon As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_head As System.Windows.Forms.Label
    Friend WithEvents cmb_type As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_type As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_dept As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents cmb_status As System.Windows.Forms.ComboBox
    Friend WithEvents chk_without_detail As System.Windows.Forms.CheckBox
    Friend WithEvents txt_from As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_to As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_year As System.Windows.Forms.Label
    Friend WithEvents CMB_Type_Labour As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_add_line As System.Windows.Forms.Label
    Friend WithEvents txt_add_line As System.Windows.Forms.ComboBox
End Class
