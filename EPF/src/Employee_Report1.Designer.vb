<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Employee_Report1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Employee_Report1))
        Me.cmb_dept = New System.Windows.Forms.ComboBox()
        Me.lbl_mon = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_head = New System.Windows.Forms.Label()
        Me.cmb_desi = New System.Windows.Forms.ComboBox()
        Me.lbl_type = New System.Windows.Forms.Label()
        Me.cmd_branch = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb_dept
        '
        Me.cmb_dept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_dept.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.cmb_dept.FormattingEnabled = True
        Me.cmb_dept.Location = New System.Drawing.Point(106, 101)
        Me.cmb_dept.Name = "cmb_dept"
        Me.cmb_dept.Size = New System.Drawing.Size(153, 23)
        Me.cmb_dept.TabIndex = 0
        '
        'lbl_mon
        '
        Me.lbl_mon.AutoSize = True
        Me.lbl_mon.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_mon.Location = New System.Drawing.Point(24, 105)
        Me.lbl_mon.Name = "lbl_mon"
        Me.lbl_mon.Size = New System.Drawing.Size(71, 15)
        Me.lbl_mon.TabIndex = 14
        Me.lbl_mon.Text = "Department"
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
        Me.Panel1.Size = New System.Drawing.Size(389, 46)
        Me.Panel1.TabIndex = 15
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
        Me.lbl_head.Size = New System.Drawing.Size(68, 23)
        Me.lbl_head.TabIndex = 17
        Me.lbl_head.Text = "Label1"
        '
        'cmb_desi
        '
        Me.cmb_desi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_desi.FormattingEnabled = True
        Me.cmb_desi.Items.AddRange(New Object() {"Half Year", "Full Year"})
        Me.cmb_desi.Location = New System.Drawing.Point(106, 130)
        Me.cmb_desi.Name = "cmb_desi"
        Me.cmb_desi.Size = New System.Drawing.Size(151, 23)
        Me.cmb_desi.TabIndex = 1
        Me.cmb_desi.Visible = False
        '
        'lbl_type
        '
        Me.lbl_type.AutoSize = True
        Me.lbl_type.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_type.Location = New System.Drawing.Point(24, 133)
        Me.lbl_type.Name = "lbl_type"
        Me.lbl_type.Size = New System.Drawing.Size(72, 15)
        Me.lbl_type.TabIndex = 18
        Me.lbl_type.Text = "Designation"
        Me.lbl_type.Visible = False
        '
        'cmd_branch
        '
        Me.cmd_branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmd_branch.FormattingEnabled = True
        Me.cmd_branch.Location = New System.Drawing.Point(106, 72)
        Me.cmd_branch.Name = "cmd_branch"
        Me.cmd_branch.Size = New System.Drawing.Size(153, 23)
        Me.cmd_branch.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(24, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Branch"
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button3.ImageKey = "report.png"
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(98, 4)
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
        Me.Button1.Location = New System.Drawing.Point(225, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(63, 37)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "E&xit"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Employee_Report1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(389, 253)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_branch)
        Me.Controls.Add(Me.lbl_type)
        Me.Controls.Add(Me.cmb_desi)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmb_dept)
        Me.Controls.Add(Me.lbl_mon)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Employee_Report1"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employer_Report"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_dept As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_mon As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_head As System.Windows.Forms.Label
    Friend WithEvents cmb_desi As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_type As System.Windows.Forms.Label
    Friend WithEvents cmd_branch As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
