<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Employee_Report_left_join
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Employee_Report_left_join))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbl_head = New System.Windows.Forms.Label
        Me.cmb_type = New System.Windows.Forms.ComboBox
        Me.lbl_type = New System.Windows.Forms.Label
        Me.lbl_mm = New System.Windows.Forms.Label
        Me.d2 = New System.Windows.Forms.Label
        Me.txt_to = New System.Windows.Forms.MaskedTextBox
        Me.txt_from = New System.Windows.Forms.MaskedTextBox
        Me.pnl_dt = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnl_dt.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(378, 46)
        Me.Panel1.TabIndex = 2
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.Button3.ImageKey = "report.png"
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(93, 4)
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
        Me.Button1.Location = New System.Drawing.Point(220, 4)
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
        Me.Panel2.Size = New System.Drawing.Size(378, 46)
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
        'cmb_type
        '
        Me.cmb_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_type.FormattingEnabled = True
        Me.cmb_type.Items.AddRange(New Object() {"All", "Join Worker List", "Left Worker List", "Present Worker List"})
        Me.cmb_type.Location = New System.Drawing.Point(141, 75)
        Me.cmb_type.Name = "cmb_type"
        Me.cmb_type.Size = New System.Drawing.Size(143, 23)
        Me.cmb_type.TabIndex = 0
        '
        'lbl_type
        '
        Me.lbl_type.AutoSize = True
        Me.lbl_type.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_type.Location = New System.Drawing.Point(74, 78)
        Me.lbl_type.Name = "lbl_type"
        Me.lbl_type.Size = New System.Drawing.Size(31, 15)
        Me.lbl_type.TabIndex = 18
        Me.lbl_type.Text = "Type"
        '
        'lbl_mm
        '
        Me.lbl_mm.AutoSize = True
        Me.lbl_mm.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.lbl_mm.Location = New System.Drawing.Point(21, 7)
        Me.lbl_mm.Name = "lbl_mm"
        Me.lbl_mm.Size = New System.Drawing.Size(35, 15)
        Me.lbl_mm.TabIndex = 54
        Me.lbl_mm.Text = "From"
        '
        'd2
        '
        Me.d2.AutoSize = True
        Me.d2.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.d2.Location = New System.Drawing.Point(21, 40)
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(19, 15)
        Me.d2.TabIndex = 53
        Me.d2.Text = "To"
        '
        'txt_to
        '
        Me.txt_to.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_to.Location = New System.Drawing.Point(88, 38)
        Me.txt_to.Mask = "00/00/0000"
        Me.txt_to.Name = "txt_to"
        Me.txt_to.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_to.Size = New System.Drawing.Size(102, 23)
        Me.txt_to.TabIndex = 1
        Me.txt_to.ValidatingType = GetType(Date)
        '
        'txt_from
        '
        Me.txt_from.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_from.Location = New System.Drawing.Point(88, 4)
        Me.txt_from.Mask = "00/00/0000"
        Me.txt_from.Name = "txt_from"
        Me.txt_from.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_from.Size = New System.Drawing.Size(102, 23)
        Me.txt_from.TabIndex = 0
        Me.txt_from.ValidatingType = GetType(Date)
        '
        'pnl_dt
        '
        Me.pnl_dt.Controls.Add(Me.lbl_mm)
        Me.pnl_dt.Controls.Add(Me.d2)
        Me.pnl_dt.Controls.Add(Me.txt_to)
        Me.pnl_dt.Controls.Add(Me.txt_from)
        Me.pnl_dt.Location = New System.Drawing.Point(53, 105)
        Me.pnl_dt.Name = "pnl_dt"
        Me.pnl_dt.Size = New System.Drawing.Size(216, 71)
        Me.pnl_dt.TabIndex = 1
        '
        'Employee_Report_left_join
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(378, 253)
        Me.Controls.Add(Me.pnl_dt)
        Me.Controls.Add(Me.lbl_type)
        Me.Controls.Add(Me.cmb_type)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Employee_Report_left_join"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employer_Report"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnl_dt.ResumeLayout(False)
        Me.pnl_dt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_head As System.Windows.Forms.Label
    Friend WithEvents cmb_type As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_type As System.Windows.Forms.Label
    Friend WithEvents lbl_mm As System.Windows.Forms.Label
    Friend WithEvents d2 As System.Windows.Forms.Label
    Friend WithEvents txt_to As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txt_from As System.Windows.Forms.MaskedTextBox
    Friend WithEvents pnl_dt As System.Windows.Forms.Panel
End Class
