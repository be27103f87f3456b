<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Employee_Report_bonus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Employee_Report_bonus))
        Me.cmb_month_from = New System.Windows.Forms.ComboBox()
        Me.lbl_mon = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_head = New System.Windows.Forms.Label()
        Me.cmb_mon_to = New System.Windows.Forms.ComboBox()
        Me.lbl_type = New System.Windows.Forms.Label()
        Me.chk_on_b = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.chk_seven = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb_month_from
        '
        Me.cmb_month_from.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_month_from.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.cmb_month_from.FormattingEnabled = True
        Me.cmb_month_from.Items.AddRange(New Object() {"--Select Any--", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmb_month_from.Location = New System.Drawing.Point(150, 70)
        Me.cmb_month_from.Name = "cmb_month_from"
        Me.cmb_month_from.Size = New System.Drawing.Size(121, 23)
        Me.cmb_month_from.TabIndex = 0
        '
        'lbl_mon
        '
        Me.lbl_mon.AutoSize = True
        Me.lbl_mon.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_mon.Location = New System.Drawing.Point(67, 73)
        Me.lbl_mon.Name = "lbl_mon"
        Me.lbl_mon.Size = New System.Drawing.Size(74, 15)
        Me.lbl_mon.TabIndex = 14
        Me.lbl_mon.Text = "From Month"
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
        Me.Panel1.Location = New System.Drawing.Point(0, 207)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 46)
        Me.Panel1.TabIndex = 15
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button3.ImageKey = "report.png"
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(101, 4)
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
        Me.Button1.Location = New System.Drawing.Point(228, 4)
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
        Me.Panel2.Size = New System.Drawing.Size(394, 46)
        Me.Panel2.TabIndex = 16
        '
        'lbl_head
        '
        Me.lbl_head.AutoSize = True
        Me.lbl_head.Font = New System.Drawing.Font("Cambria", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_head.ForeColor = System.Drawing.Color.White
        Me.lbl_head.Location = New System.Drawing.Point(11, 8)
        Me.lbl_head.Name = "lbl_head"
        Me.lbl_head.Size = New System.Drawing.Size(68, 23)
        Me.lbl_head.TabIndex = 17
        Me.lbl_head.Text = "Label1"
        '
        'cmb_mon_to
        '
        Me.cmb_mon_to.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_mon_to.FormattingEnabled = True
        Me.cmb_mon_to.Items.AddRange(New Object() {"--Select Any--", "January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmb_mon_to.Location = New System.Drawing.Point(150, 99)
        Me.cmb_mon_to.Name = "cmb_mon_to"
        Me.cmb_mon_to.Size = New System.Drawing.Size(121, 23)
        Me.cmb_mon_to.TabIndex = 1
        '
        'lbl_type
        '
        Me.lbl_type.AutoSize = True
        Me.lbl_type.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_type.Location = New System.Drawing.Point(67, 101)
        Me.lbl_type.Name = "lbl_type"
        Me.lbl_type.Size = New System.Drawing.Size(58, 15)
        Me.lbl_type.TabIndex = 18
        Me.lbl_type.Text = "To Month"
        '
        'chk_on_b
        '
        Me.chk_on_b.AutoSize = True
        Me.chk_on_b.Checked = True
        Me.chk_on_b.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_on_b.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.chk_on_b.Location = New System.Drawing.Point(150, 159)
        Me.chk_on_b.Name = "chk_on_b"
        Me.chk_on_b.Size = New System.Drawing.Size(205, 19)
        Me.chk_on_b.TabIndex = 3
        Me.chk_on_b.Text = "Calculate Bonus On Basic Salary"
        Me.chk_on_b.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(67, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 15)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Rate"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(150, 128)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(57, 23)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = "10.33"
        '
        'chk_seven
        '
        Me.chk_seven.AutoSize = True
        Me.chk_seven.Checked = True
        Me.chk_seven.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_seven.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.chk_seven.Location = New System.Drawing.Point(150, 182)
        Me.chk_seven.Name = "chk_seven"
        Me.chk_seven.Size = New System.Drawing.Size(230, 19)
        Me.chk_seven.TabIndex = 45
        Me.chk_seven.Text = "Minimun and Maxumum Cal on 7000"
        Me.chk_seven.UseVisualStyleBackColor = True
        '
        'Employee_Report_bonus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(394, 253)
        Me.Controls.Add(Me.chk_seven)
        Me.Controls.Add(Me.chk_on_b)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lbl_type)
        Me.Controls.Add(Me.cmb_mon_to)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmb_month_from)
        Me.Controls.Add(Me.lbl_mon)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Employee_Report_bonus"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employer_Report"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_month_from As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_mon As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_head As System.Windows.Forms.Label
    Friend WithEvents cmb_mon_to As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_type As System.Windows.Forms.Label
    Friend WithEvents chk_on_b As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents chk_seven As System.Windows.Forms.CheckBox
End Class
